' Orders ListView rows by the text of one column. A ListView given this as its item sorter calls
' Compare on pairs of rows, and SortColumn and Order choose the column and the direction before
' each sort.
Option Explicit On
Imports System.Collections
Imports System.Windows.Forms
Public Class ListViewColumnSorter
    Implements IComparer

    Private ColumnToSort As Integer
    Private OrderOfSort As System.Windows.Forms.SortOrder
    ''' <summary>
    ''' Compares strings without regard to case, so numbers held as text sort as text: "10" comes
    ''' before "9".
    ''' </summary>
    Private ObjectCompare As System.Collections.CaseInsensitiveComparer

    Public Sub New()
        ColumnToSort = 0
        ' Order starts as None, so until it is set Compare reports every pair as equal.
        OrderOfSort = System.Windows.Forms.SortOrder.None
        ObjectCompare = New System.Collections.CaseInsensitiveComparer()
    End Sub

    ''' <summary>
    ''' Both arguments must be ListViewItems with a sub-item at SortColumn, where index 0 is the
    ''' row's own text; a shorter row makes the SubItems lookup throw.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim CompareResult As Integer

        Dim listviewX As System.Windows.Forms.ListViewItem
        Dim listviewY As System.Windows.Forms.ListViewItem

        listviewX = x
        listviewY = y

        ' Compare the two items
        CompareResult = Me.ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

        ' Calculate correct return value based on object comparison
        If Me.OrderOfSort = Windows.Forms.SortOrder.Ascending Then
            Return CompareResult
        ElseIf Me.OrderOfSort = Windows.Forms.SortOrder.Descending Then
            ' Negating flips the direction: "b" against "a" gives 1 ascending and -1 here, so "b"
            ' sorts first.
            Return (-CompareResult)
        Else
            ' Return '0' to indicate they are equal
            Return 0
        End If
    End Function

    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    Public Property Order() As System.Windows.Forms.SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As System.Windows.Forms.SortOrder)
            OrderOfSort = Value
        End Set
    End Property

End Class
