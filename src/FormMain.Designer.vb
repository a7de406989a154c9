<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits welteren.kzZipCodeLibrary.UI.BaseForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox郵便番号 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button検索 = New System.Windows.Forms.Button()
        Me.BackgroundWorkerDataLoad = New System.ComponentModel.BackgroundWorker()
        Me.DataGridView一覧 = New System.Windows.Forms.DataGridView()
        Me.郵便番号Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.住所Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.住所カナColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button住所検索 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox住所 = New System.Windows.Forms.TextBox()
        Me.BackgroundWorkerSearch = New System.ComponentModel.BackgroundWorker()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabelZipFileUpdDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オンラインヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定クリアButton = New System.Windows.Forms.Button()
        CType(Me.DataGridView一覧, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox郵便番号
        '
        Me.TextBox郵便番号.Location = New System.Drawing.Point(90, 28)
        Me.TextBox郵便番号.Name = "TextBox郵便番号"
        Me.TextBox郵便番号.Size = New System.Drawing.Size(68, 23)
        Me.TextBox郵便番号.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "郵便番号"
        '
        'Button検索
        '
        Me.Button検索.Location = New System.Drawing.Point(164, 28)
        Me.Button検索.Name = "Button検索"
        Me.Button検索.Size = New System.Drawing.Size(75, 23)
        Me.Button検索.TabIndex = 1
        Me.Button検索.Text = "検索"
        Me.Button検索.UseVisualStyleBackColor = True
        '
        'BackgroundWorkerDataLoad
        '
        '
        'DataGridView一覧
        '
        Me.DataGridView一覧.AllowUserToAddRows = False
        Me.DataGridView一覧.AllowUserToDeleteRows = False
        Me.DataGridView一覧.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView一覧.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView一覧.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.郵便番号Column, Me.住所Column, Me.住所カナColumn})
        Me.DataGridView一覧.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView一覧.Location = New System.Drawing.Point(12, 57)
        Me.DataGridView一覧.MultiSelect = False
        Me.DataGridView一覧.Name = "DataGridView一覧"
        Me.DataGridView一覧.RowTemplate.Height = 21
        Me.DataGridView一覧.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView一覧.Size = New System.Drawing.Size(768, 473)
        Me.DataGridView一覧.TabIndex = 4
        '
        '郵便番号Column
        '
        Me.郵便番号Column.DataPropertyName = "郵便番号"
        Me.郵便番号Column.HeaderText = "郵便番号"
        Me.郵便番号Column.Name = "郵便番号Column"
        '
        '住所Column
        '
        Me.住所Column.DataPropertyName = "住所"
        Me.住所Column.HeaderText = "住所"
        Me.住所Column.Name = "住所Column"
        Me.住所Column.Width = 400
        '
        '住所カナColumn
        '
        Me.住所カナColumn.DataPropertyName = "住所カナ"
        Me.住所カナColumn.HeaderText = "住所カナ"
        Me.住所カナColumn.Name = "住所カナColumn"
        Me.住所カナColumn.Width = 400
        '
        'Button住所検索
        '
        Me.Button住所検索.Location = New System.Drawing.Point(555, 28)
        Me.Button住所検索.Name = "Button住所検索"
        Me.Button住所検索.Size = New System.Drawing.Size(75, 23)
        Me.Button住所検索.TabIndex = 3
        Me.Button住所検索.Text = "検索"
        Me.Button住所検索.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(268, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "住所"
        '
        'TextBox住所
        '
        Me.TextBox住所.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox住所.Location = New System.Drawing.Point(314, 28)
        Me.TextBox住所.Name = "TextBox住所"
        Me.TextBox住所.Size = New System.Drawing.Size(235, 23)
        Me.TextBox住所.TabIndex = 2
        '
        'BackgroundWorkerSearch
        '
        Me.BackgroundWorkerSearch.WorkerReportsProgress = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelMsg, Me.ToolStripProgressBar, Me.ToolStripStatusLabelZipFileUpdDate})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 544)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelMsg
        '
        Me.ToolStripStatusLabelMsg.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabelMsg.Name = "ToolStripStatusLabelMsg"
        Me.ToolStripStatusLabelMsg.Size = New System.Drawing.Size(117, 17)
        Me.ToolStripStatusLabelMsg.Text = "ToolStripStatusLabel1"
        '
        'ToolStripProgressBar
        '
        Me.ToolStripProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripProgressBar.Name = "ToolStripProgressBar"
        Me.ToolStripProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabelZipFileUpdDate
        '
        Me.ToolStripStatusLabelZipFileUpdDate.AutoSize = False
        Me.ToolStripStatusLabelZipFileUpdDate.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabelZipFileUpdDate.IsLink = True
        Me.ToolStripStatusLabelZipFileUpdDate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.ToolStripStatusLabelZipFileUpdDate.Name = "ToolStripStatusLabelZipFileUpdDate"
        Me.ToolStripStatusLabelZipFileUpdDate.Size = New System.Drawing.Size(558, 17)
        Me.ToolStripStatusLabelZipFileUpdDate.Spring = True
        Me.ToolStripStatusLabelZipFileUpdDate.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabelZipFileUpdDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オンラインヘルプHToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'オンラインヘルプHToolStripMenuItem
        '
        Me.オンラインヘルプHToolStripMenuItem.Name = "オンラインヘルプHToolStripMenuItem"
        Me.オンラインヘルプHToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.オンラインヘルプHToolStripMenuItem.Text = "オンラインヘルプ(&H)..."
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報(&A)..."
        '
        '設定クリアButton
        '
        Me.設定クリアButton.Location = New System.Drawing.Point(636, 27)
        Me.設定クリアButton.Name = "設定クリアButton"
        Me.設定クリアButton.Size = New System.Drawing.Size(144, 23)
        Me.設定クリアButton.TabIndex = 10
        Me.設定クリアButton.Text = "設定クリア"
        Me.設定クリアButton.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.設定クリアButton)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button住所検索)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox住所)
        Me.Controls.Add(Me.DataGridView一覧)
        Me.Controls.Add(Me.Button検索)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox郵便番号)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "kz郵便番号検索"
        CType(Me.DataGridView一覧, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button検索 As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorkerDataLoad As System.ComponentModel.BackgroundWorker
    Friend WithEvents DataGridView一覧 As System.Windows.Forms.DataGridView
    Friend WithEvents Button住所検索 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox住所 As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorkerSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents 郵便番号Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 住所Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 住所カナColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オンラインヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定クリアButton As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabelZipFileUpdDate As System.Windows.Forms.ToolStripStatusLabel
End Class
