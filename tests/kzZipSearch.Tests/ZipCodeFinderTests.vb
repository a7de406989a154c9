Imports welteren.kzZipCodeLibrary

Public Class ZipCodeFinderTests

    ''' <summary>
    ''' Each test loads its own finder from the data file beside the tests, so no test depends on
    ''' another's state.
    ''' </summary>
    Private Function LoadedFinder() As ZipCodeFinder
        Dim objFinder As New ZipCodeFinder()
        objFinder.Load(mstrZipFilePath)
        Return objFinder
    End Function

    <Fact>
    Public Sub 前方一致は先頭だけ部分一致はどこでも一致する()
        Dim objFinder As ZipCodeFinder = LoadedFinder()
        ' "00000" lies inside 4 postal codes but at the start of none: 前方一致 puts '%' only after
        ' the condition, while 部分一致 puts it on both sides.
        Assert.Equal(0, objFinder.Find(ZipCodeFinder.enmFindTarget.ZipCode, "00000", ZipCodeFinder.enmFuzzyType.前方一致).Rows.Count)
        Assert.Equal(4, objFinder.Find(ZipCodeFinder.enmFindTarget.ZipCode, "00000", ZipCodeFinder.enmFuzzyType.部分一致).Rows.Count)
    End Sub

    <Fact>
    Public Sub 検索対象で郵便番号か住所を選ぶ()
        Dim objFinder As ZipCodeFinder = LoadedFinder()
        Assert.Equal(6, objFinder.Find(ZipCodeFinder.enmFindTarget.Address, "東京都", ZipCodeFinder.enmFuzzyType.前方一致).Rows.Count)
        ' The target picks the column, so an address prefix finds nothing among the postal codes.
        Assert.Equal(0, objFinder.Find(ZipCodeFinder.enmFindTarget.ZipCode, "東京都", ZipCodeFinder.enmFuzzyType.前方一致).Rows.Count)
    End Sub

    <Fact>
    Public Sub 読み込んだファイルの日付を持つ()
        Dim objFinder As New ZipCodeFinder()
        ' Before any load, the date holds its field's initial value, Date.MinValue.
        Assert.Equal(Date.MinValue, objFinder.ZipDataUpdDate)
        objFinder.Load(mstrZipFilePath)
        Assert.True(objFinder.IsLoaded)
        Assert.Equal(IO.File.GetLastWriteTime(mstrZipFilePath), objFinder.ZipDataUpdDate)
    End Sub

    <Fact>
    Public Sub 読み込みに失敗しても読み込みは終わる()
        ' FormMain's search waits for IsLoaded; a failed load must not keep it waiting.
        Dim objFinder As New ZipCodeFinder()
        ' A path that does not exist makes Load throw, yet its Finally block still sets IsLoaded;
        ' the date is not set, because the line after the Using block is never reached.
        Assert.ThrowsAny(Of Exception)(Sub() objFinder.Load(mstrZipFilePath & ".none"))
        Assert.True(objFinder.IsLoaded)
        Assert.Equal(Date.MinValue, objFinder.ZipDataUpdDate)
    End Sub

End Class
