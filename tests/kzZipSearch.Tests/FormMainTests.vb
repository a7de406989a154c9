Imports kzZipSearch

Public Class FormMainTests

    <Fact>
    Public Sub 起動するとデータを読み込みその日付を表示する()
        Using objForm As FormMain = ShowFormMain()
            ' Before any search, the status line shows a count of zero.
            Assert.Equal("該当件数 0 件", objForm.ToolStripStatusLabelMsg.Text)
            ' The data loads in the background, so the date label fills only after the load ends;
            ' WaitUntil pumps messages until then, for up to 10 seconds.
            Assert.True(WaitUntil(Function() objForm.ToolStripStatusLabelZipFileUpdDate.Text <> ""))
            ' The date is the data file's last write time, as ZipCodeFinder.ZipDataUpdDate keeps
            ' it, in yyyy/MM/dd form.
            Assert.Equal(String.Format("郵便番号データ:{0}版", IO.File.GetLastWriteTime(mstrZipFilePath).ToString("yyyy/MM/dd")), objForm.ToolStripStatusLabelZipFileUpdDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub データファイルがないか読めないと警告して検索は待たない()
        Dim strMessage As String = Nothing
        ' Moving the file aside makes it missing; the Finally block puts it back even when an
        ' assertion fails, first deleting whatever the test wrote in its place.
        IO.File.Move(mstrZipFilePath, mstrZipFilePath & ".bak")
        Try
            Dim objForm As FormMain = Nothing
            ' Mono's message box keeps its text in the field msgbox_text.
            Dim objDialog As Form = WithDialog(Sub() objForm = ShowFormMain(),
                                               Sub(f) strMessage = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
            Using objForm
                ' The message gives the missing file's full path on its second line.
                Assert.Equal("郵便番号データファイルが見つかりません。" & vbCrLf & mstrZipFilePath, strMessage)
                Assert.Equal(kzZipSearch.My.Application.Info.Title, objDialog.Text)
                ' The warning does not stop the main window from showing.
                Assert.True(objForm.Visible)

                ' With no load to wait for, a search ends at once; the timer frees a search that waits.
                Dim blnWaited As Boolean = False
                ' If the search waited for a load, this timer would start one after 3 seconds to
                ' free it and set blnWaited, so blnWaited staying False shows that the click
                ' returned at once.
                Using objTimer As New Timer With {.Interval = 3000}
                    AddHandler objTimer.Tick, Sub()
                                                  objTimer.Stop()
                                                  blnWaited = True
                                                  objForm.BackgroundWorkerDataLoad.RunWorkerAsync()
                                              End Sub
                    objTimer.Start()
                    WithDialog(Sub() objForm.Button検索.PerformClick())
                End Using
                Assert.False(blnWaited)
                Assert.Equal("該当件数 0 件", objForm.ToolStripStatusLabelMsg.Text)
            End Using

            ' A file that cannot be read is reported when the load fails.
            IO.File.WriteAllText(mstrZipFilePath, "13101,""100  "",""1000000""" & vbCrLf)
            objDialog = WithDialog(Sub()
                                       objForm = ShowFormMain()
                                       ' Waiting until the worker is idle keeps WithDialog running
                                       ' until the failed load has been reported.
                                       WaitUntil(Function() objForm.BackgroundWorkerDataLoad.IsBusy = False)
                                   End Sub)
            Using objForm
                Assert.NotNull(objDialog)
                Assert.Equal(kzZipSearch.My.Application.Info.Title, objDialog.Text)
            End Using
        Finally
            IO.File.Delete(mstrZipFilePath)
            IO.File.Move(mstrZipFilePath & ".bak", mstrZipFilePath)
        End Try
    End Sub

    <Fact>
    Public Sub 終了メニューでウィンドウを閉じてプログラムを終える()
        ' The form is not made by ShowFormMain, because Application.Run shows it and runs its
        ' message loop.
        Dim objForm As New FormMain()
        Dim blnClosed As Boolean = False
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick, Sub()
                                      objTimer.Stop()
                                      ' The click runs inside the running loop; if the form is not
                                      ' disposed afterwards, ExitThread ends the loop so the test
                                      ' cannot hang, and the assertion then fails.
                                      objForm.終了ToolStripMenuItem.PerformClick()
                                      blnClosed = objForm.IsDisposed
                                      If blnClosed = False Then Application.ExitThread()
                                  End Sub
        objTimer.Start()
        ' Application.Run returns when the main window closes, as the program ends.
        Application.Run(objForm)
        Assert.True(blnClosed)
    End Sub

    <Fact>
    Public Sub 郵便番号で前方一致検索する()
        Using objForm As FormMain = ShowFormMain()
            ' Clicking the button searches the postal code by prefix; with the data file beside
            ' the tests this gives 4 rows, and the first row's cells hold the three columns in
            ' order.
            objForm.TextBox郵便番号.Text = "100"
            objForm.Button検索.PerformClick()
            With objForm.DataGridView一覧
                Assert.Equal(4, .Rows.Count)
                Assert.Equal({"1000000", "東京都千代田区以下に掲載がない場合", "ﾄｳｷｮｳﾄﾁﾖﾀﾞｸｲｶﾆｹｲｻｲｶﾞﾅｲﾊﾞｱｲ"},
                             .Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))
            End With
            Assert.Equal("該当件数 4 件", objForm.ToolStripStatusLabelMsg.Text)

            objForm.TextBox郵便番号.Text = "999"
            ' Enter in the postal code box runs the same search as the button, and focus stays in
            ' the box afterwards.
            PressKey(objForm.TextBox郵便番号, Keys.Enter)
            ' An empty result clears the grid rather than keeping the previous rows.
            Assert.Equal(0, objForm.DataGridView一覧.Rows.Count)
            Assert.Equal("該当件数 0 件", objForm.ToolStripStatusLabelMsg.Text)
            Assert.Same(objForm.TextBox郵便番号, objForm.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub 住所で部分一致検索する()
        Using objForm As FormMain = ShowFormMain()
            objForm.TextBox住所.Text = "千代田"
            ' Enter in the address box searches by substring, so "千代田" matches anywhere in the
            ' address.
            PressKey(objForm.TextBox住所, Keys.Enter)
            Assert.Equal(6, objForm.DataGridView一覧.Rows.Count)
            Assert.Equal("該当件数 6 件", objForm.ToolStripStatusLabelMsg.Text)

            ' A single quote is escaped by SanitizeSQL, so no error shows.
            objForm.TextBox住所.Text = "O'Hara;"
            ' WithDialog returns Nothing when no modal form opened, so this shows that no error
            ' message appeared.
            Assert.Null(WithDialog(Sub() objForm.Button住所検索.PerformClick()))
            Assert.Equal("該当件数 0 件", objForm.ToolStripStatusLabelMsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub バージョン情報を表示してOKで閉じる()
        Using objForm As FormMain = ShowFormMain()
            Dim objAbout As AboutBox = Nothing
            ' The About box opens modally, so its checks run in WithDialog's handler while the box
            ' is still open.
            WithDialog(Sub() objForm.バージョン情報ToolStripMenuItem.PerformClick(),
                       Sub(f)
                           objAbout = CType(f, AboutBox)
                           ' The main form is the box's owner.
                           Assert.Same(objForm, objAbout.Owner)
                           Assert.Equal(kzZipSearch.My.Application.Info.Title, objAbout.LabelProductName.Text)
                           Assert.Contains(kzZipSearch.My.Application.Info.Version.ToString(), objAbout.LabelVersion.Text)
                           objAbout.OKButton.PerformClick()
                       End Sub)
            Assert.NotNull(objAbout)
            ' After OK, the box is no longer visible.
            Assert.False(objAbout.Visible)
        End Using
    End Sub

End Class
