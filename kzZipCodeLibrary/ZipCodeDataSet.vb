' A typed DataSet with one table, ZipCode, of the rows that FormMain's grid shows.
Public Class ZipCodeDataSet
    Inherits DataSet

    Public Sub New()
        ' The table names itself "ZipCode" in its constructor, and the ZipCode property looks it
        ' up by that same name.
        Me.Tables.Add(New ZipCodeDataTable())
    End Sub

    Public ReadOnly Property ZipCode() As ZipCodeDataTable
        Get
            Return CType(Me.Tables("ZipCode"), ZipCodeDataTable)
        End Get
    End Property

    Public Class ZipCodeDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("ZipCode")
            ' Columns go in the order postal code, address, address kana; ZipCodeFinder.Load
            ' passes its values by position in this order, and the grid's cells come out in it
            ' too.
            Me.Columns.Add("郵便番号", GetType(String))
            Me.Columns.Add("住所", GetType(String))
            Me.Columns.Add("住所カナ", GetType(String))
        End Sub

        ''' <summary>
        ''' This override makes each row the table builds a ZipCodeRow, so its rows can be cast to
        ''' that type.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZipCodeRow(builder)
        End Function

    End Class

    Public Class ZipCodeRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property 郵便番号() As String
            Get
                ' CStr throws on DBNull, so these getters need each column to hold a string.
                Return CStr(Me("郵便番号"))
            End Get
        End Property

        Public ReadOnly Property 住所() As String
            Get
                Return CStr(Me("住所"))
            End Get
        End Property

        Public ReadOnly Property 住所カナ() As String
            Get
                Return CStr(Me("住所カナ"))
            End Get
        End Property

    End Class

End Class
