Imports System.Windows.Forms
''' <summary>
''' Compares ListView rows by the text of one column. Assign it to ListView.ListViewItemSorter and
''' set SortColumn and Order before sorting.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    Dim ColumnToSort As Int32
    Dim OrderOfSort As SortOrder
    Dim ObjectCompare As System.Collections.CaseInsensitiveComparer

    Public Sub New()

        ' Inicializar la columna a '0'.
        ColumnToSort = 0

        ' Inicializar el tipo de orden como 'ninguno'.
        OrderOfSort = SortOrder.None

        ' Inicializar el objeto CaseIntensiveComparer.
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim compareResult As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        ' Convertir los objetos a ListViewItem.
        listviewX = CType(x, ListViewItem)
        ' Both arguments must be ListViewItem; anything else throws InvalidCastException.
        listviewY = CType(y, ListViewItem)

        ' Comparar los dos elementos.
        compareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

        ' Calcular el valor. Dependiendo de 'SortOrder' el valor creciente/decreciente es retornado.
        If OrderOfSort = SortOrder.Ascending Then
            ' Orden ascendente: se retorna el resultado tal cual.
            Return compareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Orden descendente: se retorna el resultado invertido.
            Return (-compareResult)
        Else
            ' Retornar '0' para decir que son iguales.
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Zero-based column index; 0 is the item's own text.
    ''' </summary>
    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)

            ColumnToSort = Value
        End Set
        Get
            Return ColumnToSort
        End Get
    End Property
    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)

            OrderOfSort = Value
        End Set

        Get
            Return OrderOfSort
        End Get

    End Property
End Class
