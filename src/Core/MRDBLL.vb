Namespace Cylaza.Sysatro.CAS.Core

    Public Class MRDBLL

        ''' <summary>"Y" when the user holds the right of the module in the hospital, else "N".</summary>
        Public Function CheckVerifyRights(ByVal hoCode As Object, ByVal userCode As Object, ByVal moduleCode As String, ByVal rightCode As String) As String
            Dim dt As DataTable = New ClassDbFunctions().GetDataTable(
                "SELECT 1 FROM userright WHERE ho_code = @p0 AND user_code = @p1 AND modl_code = @p2 AND right_code = @p3",
                hoCode, userCode, moduleCode, rightCode)
            Return If(dt.Rows.Count > 0, "Y", "N")
        End Function

    End Class

End Namespace
