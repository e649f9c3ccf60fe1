' Pairs a list view item with a column index so that items can be sorted by that column's text.
' cSortComparer casts both arguments to cSortWrapper, so both must be wrappers. It compares the
' two subitem texts with String.CompareTo.
Imports System.Windows.Forms
Imports System.Collections

Public Class cSortWrapper

    Friend sortItem As ListViewItem
    Friend sortColumn As Integer

    Public Sub New(ByVal Item As ListViewItem, ByVal iColumn As Integer)
        sortItem = Item
        sortColumn = iColumn
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Return (sortItem.SubItems(sortColumn).Text)
        End Get
    End Property

    Public Class cSortComparer
        Implements IComparer

        Private ascending As Boolean

        Public Sub New(ByVal asc As Boolean)
            ascending = asc
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim Res As Integer
            Dim ascTmp As Integer
            Dim sStr1 As String
            Dim sStr2 As String
            Dim lSort1 As cSortWrapper
            Dim lSort2 As cSortWrapper

            lSort1 = DirectCast(x, cSortWrapper)
            lSort2 = DirectCast(y, cSortWrapper)

            sStr1 = lSort1.sortItem.SubItems(lSort1.sortColumn).Text
            sStr2 = lSort2.sortItem.SubItems(lSort2.sortColumn).Text

            ' IIf returns an Object, so CInt turns it into 1 or -1. If "a" is compared with "b" in
            ' descending order, CompareTo gives a negative value, and multiplying by -1 makes it
            ' positive.
            ascTmp = CInt(IIf(ascending, 1, -1))

            Res = sStr1.CompareTo(sStr2) * ascTmp

            Return (Res)

        End Function

    End Class

End Class
