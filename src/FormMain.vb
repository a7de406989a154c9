' Main search window for a postal-code table: the constructor starts a background load of
' KEN_ALL.CSV from the application folder, and the two search buttons, or Enter in their text
' boxes, run 検索 against the loaded ZipCodeFinder. 検索 waits for the load to finish, then fills the
' grid and the count label. mblnSearchFlag is shared across searches so that only one runs at a
' time.
Imports welteren.kzZipCodeLibrary
Imports welteren.kzZipCodeLibrary.UI

Public Class FormMain

    Private Const cstrMsgSearch As String = "検索中..."

    ''' <summary>
    ''' Filled by the background worker and read by 検索 on the UI thread, which waits for IsLoaded
    ''' before it calls Find.
    ''' </summary>
    Private mobjZipCode As New ZipCodeFinder()
    Private mblnSearchFlag As Boolean = False

    Private mstrZipFilePath As String

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.DataGridView一覧.AutoGenerateColumns = False
        ' Both status texts are set before the load starts, so the count reads 0 and the date
        ' label is blank until loading completes.
        Me.ToolStripProgressBar.Visible = False

        Me.件数表示()
        Me.郵便番号データファイル更新日表示()

        mstrZipFilePath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KEN_ALL.CSV")
        ' If the file is missing the worker never starts, so IsLoaded stays False and 検索 runs Find
        ' without waiting.
        If System.IO.File.Exists(mstrZipFilePath) = False Then
            MessageBox.Show("郵便番号データファイルが見つかりません。" & vbCrLf & mstrZipFilePath, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Load runs on a worker thread; RunWorkerCompleted is raised back on the UI thread, where
        ' the labels can be updated.
        Me.BackgroundWorkerDataLoad.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorkerDataLoad_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDataLoad.DoWork

        mobjZipCode.Load(mstrZipFilePath)

    End Sub

    Private Sub BackgroundWorkerDataLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDataLoad.RunWorkerCompleted

        ' A load that failed is reported, as the search then finds nothing.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' Cancelled stays False when Load throws, so the date label is refreshed after an error
        ' too.
        If e.Cancelled = False Then
            郵便番号データファイル更新日表示()
        End If

    End Sub

    Private Sub Button検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button検索.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            検索(ZipCodeFinder.enmFindTarget.ZipCode, SanitizeSQL(TextBox郵便番号.Text), ZipCodeFinder.enmFuzzyType.前方一致)

        Catch ex As Exception

            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally

            Me.Cursor = Cursors.Default

        End Try


    End Sub

    Private Sub Button住所検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button住所検索.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            検索(ZipCodeFinder.enmFindTarget.Address, SanitizeSQL(TextBox住所.Text), ZipCodeFinder.enmFuzzyType.部分一致)

        Catch ex As Exception

            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Function 検索(ByVal target As ZipCodeFinder.enmFindTarget, ByVal condition As String, ByVal fuzzyType As ZipCodeFinder.enmFuzzyType) As Boolean

        ' A second call while one is running, for example an Enter key delivered by DoEvents
        ' below, returns False and does nothing.
        If mblnSearchFlag = True Then Return False

        mblnSearchFlag = True

        Me.DataGridView一覧.Rows.Clear()

        Me.件数表示()

        Me.Refresh()

        ' Pumps UI messages while the background load runs, so the window stays responsive; with
        ' no load running (the data file is missing) there is nothing to wait for.
        ' Because DoEvents can deliver another Enter key or click, the flag set above must already
        ' be True here.
        Do Until mobjZipCode.IsLoaded = True OrElse Me.BackgroundWorkerDataLoad.IsBusy = False
            Application.DoEvents()
        Loop

        Me.DataGridView一覧.SuspendLayout()

        Try

            With Me.DataGridView一覧

                ' Values are added by position, so their order must match the grid's designer
                ' columns, since AutoGenerateColumns is off.
                For Each objDataRow As ZipCodeDataSet.ZipCodeRow In mobjZipCode.Find(target, condition, fuzzyType).Rows

                    .Rows.Add(objDataRow.郵便番号, objDataRow.住所, objDataRow.住所カナ)

                Next

            End With

            Me.件数表示()

            If Me.DataGridView一覧.Rows.Count > 0 Then
                Me.DataGridView一覧.Focus()
            Else
                ' Focus returns to the postal-code box for either kind of search when nothing
                ' matched.
                Me.TextBox郵便番号.Focus()
            End If

            Return True

        Catch ex As Exception

            ' The exception is passed on to the button handler, which shows it; Finally still
            ' clears the flag so later searches are not blocked.
            Throw

        Finally

            mblnSearchFlag = False
            Me.DataGridView一覧.ResumeLayout()

        End Try


    End Function

    Private Function 件数表示() As Boolean

        ' The format "#,0" adds group separators, for example 12345 rows show as 12,345.
        Me.ToolStripStatusLabelMsg.Text = String.Format("該当件数 {0} 件", Me.DataGridView一覧.Rows.Count.ToString("#,0"))

    End Function

    Private Function 郵便番号データファイル更新日表示() As Boolean

        Dim strWork As String

        ' ZipDataUpdDate stays Date.MinValue until data is loaded, and the label is then left
        ' blank.
        If mobjZipCode.ZipDataUpdDate = Date.MinValue Then
            strWork = ""
        Else
            strWork = String.Format("郵便番号データ:{0}版", mobjZipCode.ZipDataUpdDate.ToString("yyyy/MM/dd"))
        End If

        Me.ToolStripStatusLabelZipFileUpdDate.Text = strWork

    End Function

    Private Sub TextBox郵便番号_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox郵便番号.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Both handler arguments are unused, so passing Nothing is enough to run the same
            ' search as the button.
            Button検索_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub TextBox住所_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox住所.KeyDown

        If e.KeyCode = Keys.Enter Then
            Button住所検索_Click(Nothing, Nothing)
        End If


    End Sub

    Public Shared Function SanitizeSQL(ByVal value As String) As String

        Dim str As String

        ' Quotes are doubled first and semicolons removed after, so "a'b;c" becomes "a''bc"; a
        ' Nothing value throws.
        str = value.Replace("'", "''")
        str = str.Replace(";", "")

        Return str

    End Function

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click

        Dim objFrm As New AboutBox

        objFrm.ShowDialog(Me)

    End Sub

    Private Sub オンラインヘルプHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オンラインヘルプHToolStripMenuItem.Click

        Const cstrUrl As String = "http://www.softhelp.example/soft/zipsearchmanual.aspx"

        System.Diagnostics.Process.Start(cstrUrl)

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub 設定クリアButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定クリアButton.Click

        ' End stops the process right after the reset, and FormMain_Load hides this button, so it
        ' runs only if something makes it visible again.
        kzUserConfig.Reset()
        End

    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        設定クリアButton.Visible = False

    End Sub

    Private Sub ToolStripStatusLabelZipFileUpdDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabelZipFileUpdDate.Click

        Const cstrUrl As String = "http://www.post.japanpost.jp/zipcode/download.html"

        ' Process.Start opens the address in the default browser through the shell.
        System.Diagnostics.Process.Start(cstrUrl)

    End Sub


End Class
