Imports System.Configuration
Imports Npgsql

''' <summary>
''' The site's database helper: opens the PostgreSQL connection named in web.config and runs
''' queries whose values are passed as parameters @p0, @p1, ...
''' </summary>
Public Class ClassDbFunctions

    Public Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Dietary").ConnectionString)
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                con.Open()
                Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                    dt.Load(rd)
                End Using
            End Using
        End Using
        Return dt
    End Function

End Class
