Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>The rows that a Retrieve found: an index past the end gives Nothing, as its callers test for.</summary>
    Public Class DtoList(Of T)
        Inherits List(Of T)

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As T
            Get
                If index >= Count Then Return Nothing
                Return MyBase.Item(index)
            End Get
        End Property

    End Class

End Namespace
