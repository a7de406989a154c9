Namespace UI

    ' The base of the program's forms: the 12pt font their layout was drawn with, and the window's
    ' position and size, kept in kzUserConfig when it closes and taken back when it loads.
    Public Class BaseForm
        Inherits Form

        Private Shared ReadOnly mobjConverter As New RectangleConverter()

        Public Sub New()
            Me.Font = New Font("MS UI Gothic", 12.0!)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)

            Dim strBounds As String = kzUserConfig.GetValue(Me.Name)

            If strBounds <> "" Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Bounds = CType(mobjConverter.ConvertFromInvariantString(strBounds), Rectangle)
            End If

            MyBase.OnLoad(e)

        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)

            ' A maximized or minimized window keeps the size it had before.
            Dim objBounds As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)

            kzUserConfig.SetValue(Me.Name, mobjConverter.ConvertToInvariantString(objBounds))

            MyBase.OnFormClosed(e)

        End Sub

    End Class

End Namespace
