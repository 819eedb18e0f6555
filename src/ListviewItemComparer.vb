Imports System.Collections
Public Class ListviewItemComparer
    Implements IComparer

    Private col As Integer

    Public Sub New()
        col = 0
    End Sub

    Public Sub New(ByVal column As Integer)
        col = column
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''Compares two objects and returns a value indicating whether one is less than, equal to, or greater than the other.
    ''' </summary>
    ''' <param name="x">First object to compare</param>
    ''' <param name="y">Second object to compare</param>
    ''' <returns>A signed number indicating the relative values of x and y.</returns>
    ''' -----------------------------------------------------------------------------
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim retval As Integer
        Try
            retval = [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        Catch e As Exception
            'Do nothing
        End Try

        Return retval
    End Function

End Class
