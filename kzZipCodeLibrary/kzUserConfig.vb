Imports System.IO

' The user's own settings, as lines of "key=value" in one file under the application data folder.
Public Class kzUserConfig

    Private Shared ReadOnly Property FilePath() As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName, "kzUserConfig.txt")
        End Get
    End Property

    Public Shared Function GetValue(ByVal strKey As String) As String

        If File.Exists(FilePath) = False Then Return ""

        For Each strLine As String In File.ReadAllLines(FilePath)
            If strLine.StartsWith(strKey & "=") Then Return strLine.Substring(strKey.Length + 1)
        Next

        Return ""

    End Function

    Public Shared Sub SetValue(ByVal strKey As String, ByVal strValue As String)

        Dim objLines As New List(Of String)

        If File.Exists(FilePath) Then
            objLines.AddRange(File.ReadAllLines(FilePath).Where(Function(strLine) strLine.StartsWith(strKey & "=") = False))
        End If
        objLines.Add(strKey & "=" & strValue)

        Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
        File.WriteAllLines(FilePath, objLines)

    End Sub

    ' Removes all settings, so that the next start opens at the default place.
    Public Shared Sub Reset()

        If File.Exists(FilePath) Then File.Delete(FilePath)

    End Sub

End Class
