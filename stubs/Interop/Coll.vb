' Stands in for the host API's collection objects (Mindjet.MindManager.Interop): a 1-based list walked with For Each.
Namespace Mindjet.MindManager.Interop
    Public Class Coll(Of T)
        Implements IEnumerable(Of T)
        Friend L As New List(Of T)
        Public Overridable ReadOnly Property Count As Integer
            Get
                Return L.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return L(index - 1)
            End Get
        End Property
        Public Overridable Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return L.ToList().GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
End Namespace
