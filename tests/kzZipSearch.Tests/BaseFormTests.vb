Imports kzZipSearch
Imports welteren.kzZipCodeLibrary

Public Class BaseFormTests

    <Fact>
    Public Sub 閉じた位置と大きさで次に開く()
        ' Resetting first keeps bounds saved by an earlier test from deciding where the form
        ' opens.
        kzUserConfig.Reset()
        Using objForm As FormMain = ShowFormMain()
            objForm.Bounds = New Rectangle(40, 50, 700, 500)
            ' Closing saves the bounds under the form's Name in BaseForm.OnFormClosed, and the
            ' second FormMain reads them back in OnLoad.
            objForm.Close()
        End Using
        Using objForm As FormMain = ShowFormMain()
            Assert.Equal(New Rectangle(40, 50, 700, 500), objForm.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub 設定クリアの後は既定の位置で開く()
        kzUserConfig.Reset()
        Dim objDefault As Rectangle
        Using objForm As FormMain = ShowFormMain()
            objDefault = objForm.Bounds
            objForm.Bounds = New Rectangle(objDefault.X + 30, objDefault.Y + 30, 600, 400)
            objForm.Close()
        End Using
        ' With nothing saved, OnLoad leaves StartPosition as the form sets it.
        kzUserConfig.Reset()
        Using objForm As FormMain = ShowFormMain()
            ' The default place is the system's; the size is the form's own.
            Assert.NotEqual(New Point(objDefault.X + 30, objDefault.Y + 30), objForm.Location)
            Assert.Equal(objDefault.Size, objForm.Size)
        End Using
    End Sub

End Class
