''' <summary>
''' Fills the About dialog's window title and labels from the program's assembly information when it
''' loads, wrapping the title and the version number in fixed Japanese text and copying the other
''' values as they are.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows the program's assembly attributes.
        Me.Text = String.Format("{0} のバージョン情報", My.Application.Info.Title)
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString())
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.LabelDescription.Text = My.Application.Info.Description

    End Sub

End Class
