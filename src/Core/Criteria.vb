Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>Conditions (field, operator, value) that a Retrieve applies to its rows.</summary>
    Public Class Criteria

        Private ReadOnly _conditions As New List(Of String())
        Private ReadOnly _values As New List(Of Object)

        Public Sub Add(ByVal field As String, ByVal op As String, ByVal value As Object)
            _conditions.Add(New String() {field, op})
            _values.Add(value)
        End Sub

        Public Sub Clear()
            _conditions.Clear()
            _values.Clear()
        End Sub

        ''' <summary>Runs the select with these conditions as its WHERE clause.</summary>
        Friend Function Apply(ByVal selectSql As String) As DataTable
            Dim where As New List(Of String)
            For i As Integer = 0 To _conditions.Count - 1
                where.Add(_conditions(i)(0) & " " & _conditions(i)(1) & " @p" & i)
            Next
            If where.Count > 0 Then selectSql &= " WHERE " & String.Join(" AND ", where)
            Return New ClassDbFunctions().GetDataTable(selectSql, _values.ToArray())
        End Function

    End Class

End Namespace
