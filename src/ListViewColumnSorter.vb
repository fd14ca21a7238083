' Provides IComparer classes that sort ListView rows on one column as text, numbers or dates. Each
' stores a column index and a direction when constructed. Compare reads column 0 from the item's
' Text and any other column from SubItems, then negates the result for descending order.
' ListViewColumnSorter and ListViewDateSort compare the same way, by date.
Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewColumnSorter
    Implements IComparer
    ''' <summary>
    ''' Nested, so only ListViewColumnSorter uses these values; the SortOrder named in the other
    ''' classes resolves to System.Windows.Forms.SortOrder through the Imports.
    ''' </summary>
    Public Enum SortOrder As Integer
        Ascending = 0
        Descending = 1
    End Enum

    Private mSortColumn As Integer
    Private mSortOrder As SortOrder

    Public Sub New(ByVal sortColumn As Integer, ByVal sortOrder As SortOrder)
        Me.mSortColumn = sortColumn
        Me.mSortOrder = sortOrder
    End Sub

    ''' <summary>
    ''' Both arguments are cast to ListViewItem, and the column text must convert with CDate or an
    ''' InvalidCastException ends the sort; the column index must exist in SubItems.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim itemX As ListViewItem = x
        Dim itemY As ListViewItem = y
        Dim cmp As Integer
        If Me.mSortColumn = 0 Then
            cmp = CDate(itemX.Text).CompareTo(CDate(itemY.Text))
        Else
            cmp = CDate(itemX.SubItems(Me.mSortColumn).Text).CompareTo(CDate(itemY.SubItems(Me.mSortColumn).Text))
        End If
        ' Negating reverses the order: a comparison of 1 becomes -1, so the later date comes
        ' first.
        If Me.mSortOrder = SortOrder.Descending Then
            cmp *= -1
        End If
        Return cmp
    End Function
End Class

Public Class ListViewStringSort
    Implements IComparer

    Private mSortColumn As Integer
    Private mSortOrder As SortOrder

    Public Sub New(ByVal sortColumn As Integer, ByVal sortOrder As SortOrder)
        mSortColumn = sortColumn
        mSortOrder = sortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim itemX As ListViewItem = x
        Dim itemY As ListViewItem = y
        Dim cmp As Integer
        If mSortColumn = 0 Then
            ' String.CompareTo uses the current culture's rules, not character codes, so "b" and
            ' "B" sort next to each other.
            cmp = itemX.Text.CompareTo(itemY.Text)
        Else
            cmp = itemX.SubItems(mSortColumn).Text.CompareTo(itemY.SubItems(mSortColumn).Text)
        End If
        If mSortOrder = SortOrder.Descending Then
            cmp *= -1
        End If
        Return cmp
    End Function

End Class

Public Class ListViewNumericSort
    Implements IComparer

    Private mSortColumn As Integer
    Private mSortOrder As SortOrder

    Public Sub New(ByVal sortColumn As Integer, ByVal sortOrder As SortOrder)
        mSortColumn = sortColumn
        mSortOrder = sortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim itemX As ListViewItem = x
        Dim itemY As ListViewItem = y
        Dim cmp As Integer
        ' Column 0 uses CDec directly and throws on non-numeric text, while other columns go
        ' through Val first, which reads only the leading number and gives 0 when there is none,
        ' so "12 kg" sorts as 12 and "n/a" as 0.
        If mSortColumn = 0 Then
            cmp = CDec(itemX.Text).CompareTo(CDec(itemY.Text))
        Else
            cmp = CDec(Val(itemX.SubItems(mSortColumn).Text)).CompareTo(CDec(Val(itemY.SubItems(mSortColumn).Text)))
        End If
        If mSortOrder = SortOrder.Descending Then
            cmp *= -1
        End If
        Return cmp
    End Function

End Class

Public Class ListViewDateSort
    Implements IComparer

    Private mSortColumn As Integer
    Private mSortOrder As SortOrder

    Public Sub New(ByVal sortColumn As Integer, ByVal sortOrder As SortOrder)
        Me.mSortColumn = sortColumn
        Me.mSortOrder = sortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim itemX As ListViewItem = x
        Dim itemY As ListViewItem = y
        Dim cmp As Integer
        ' Dates are parsed with the current culture, so "03/04" may mean March or April depending
        ' on the machine.
        If Me.mSortColumn = 0 Then
            cmp = CDate(itemX.Text).CompareTo(CDate(itemY.Text))
        Else
            cmp = CDate(itemX.SubItems(Me.mSortColumn).Text).CompareTo(CDate(itemY.SubItems(Me.mSortColumn).Text))
        End If
        If Me.mSortOrder = SortOrder.Descending Then
            cmp *= -1
        End If
        Return cmp
    End Function
End Class
