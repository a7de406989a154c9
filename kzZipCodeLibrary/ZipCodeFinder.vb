Imports Microsoft.VisualBasic.FileIO

' Loads Japan Post's KEN_ALL.CSV and finds its rows by postal code or by address.
Public Class ZipCodeFinder

    Public Enum enmFindTarget
        ZipCode
        Address
    End Enum

    Public Enum enmFuzzyType
        前方一致
        部分一致
    End Enum

    Private mobjDataSet As New ZipCodeDataSet()
    Private mblnIsLoaded As Boolean = False
    Private mdtmZipDataUpdDate As Date = Date.MinValue

    Public ReadOnly Property IsLoaded() As Boolean
        Get
            Return mblnIsLoaded
        End Get
    End Property

    Public ReadOnly Property ZipDataUpdDate() As Date
        Get
            Return mdtmZipDataUpdDate
        End Get
    End Property

    Public Sub Load(ByVal strPath As String)

        Try

            ' Shift_JIS, quoted fields: 2 postal code, 3-5 kana, 6-8 kanji.
            Using objParser As New TextFieldParser(strPath, System.Text.Encoding.GetEncoding("Shift_JIS"))

                objParser.SetDelimiters(",")
                objParser.HasFieldsEnclosedInQuotes = True

                Do Until objParser.EndOfData
                    Dim strFields() As String = objParser.ReadFields()
                    mobjDataSet.ZipCode.Rows.Add(strFields(2), strFields(6) & strFields(7) & strFields(8), strFields(3) & strFields(4) & strFields(5))
                Loop

            End Using

            mdtmZipDataUpdDate = System.IO.File.GetLastWriteTime(strPath)

        Finally

            ' Set even when loading fails, so that a search waiting for the load ends.
            mblnIsLoaded = True

        End Try

    End Sub

    ' The condition comes escaped for a filter expression, as FormMain.SanitizeSQL does it.
    Public Function Find(ByVal target As enmFindTarget, ByVal condition As String, ByVal fuzzyType As enmFuzzyType) As ZipCodeDataSet.ZipCodeDataTable

        Dim strColumn As String = If(target = enmFindTarget.ZipCode, "郵便番号", "住所")
        Dim strPattern As String = If(fuzzyType = enmFuzzyType.前方一致, "{0} LIKE '{1}%'", "{0} LIKE '%{1}%'")
        Dim objResult As New ZipCodeDataSet.ZipCodeDataTable()

        For Each objRow As DataRow In mobjDataSet.ZipCode.Select(String.Format(strPattern, strColumn, condition))
            objResult.ImportRow(objRow)
        Next

        Return objResult

    End Function

End Class
