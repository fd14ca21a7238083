' Wraps one DataTable: InitTable builds its columns from a text spec and must run before AddData,
' which appends rows of strings.
Option Strict Off
Public Class clsDataTable

    Private _table As DataTable

    Public Property GetTable() As DataTable
        Get
            Return _table
        End Get
        Set(ByVal value As DataTable)
            _table = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False when disposal throws, such as on the first InitTable call when no table exists
    ''' yet; InitTable ignores the result.
    ''' </summary>
    Private Function DisposeTable() As Boolean
        Try
            _table.Dispose()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function InitTable(ByVal col_info As String) As Boolean
        Dim col_definition() As String

        DisposeTable()

        '新しいdatatableを作る
        _table = New DataTable()

        'Col1:Value1:String
        col_definition = Split(col_info, ",")
        Dim i As Integer
        For i = 0 To col_definition.Length - 1
            Dim information() As String
            Dim col_entry As String = col_definition(i)
            information = Split(col_entry, ":")
            Dim col_number As Integer = CInt(information(0))
            Dim col_value As String = information(1)
            Dim col_type As String = information(2)
            If col_type = "String" Then
                _table.Columns.Add(col_value, GetType(System.String))
            ElseIf col_type = "Decimal" Or col_type = "Numeric" Then
                _table.Columns.Add(col_value, GetType(System.Decimal))
            ElseIf col_type = "DateTime" Then
                _table.Columns.Add(col_value, GetType(System.DateTime))
            Else
                ' Unrecognised type names fall back to a column added by name only.
                _table.Columns.Add(col_value)
            End If
        Next
        Return True
    End Function

    Public Function AddData(ByVal a_value() As String) As Boolean
        ' Values fill columns in order, and the DataTable converts each string to its column type.
        _table.Rows.Add(a_value)
        Return True
    End Function

End Class
