Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core

    Public Class SettingsBLL

        ''' <summary>The doctors marked for the user in the hospital for opIp ("O" or "I") or for both (NULL).</summary>
        Public Function GetMarkedDoctors(ByVal userCode As Object, ByVal hoCode As Object, ByVal opIp As String) As DataTable
            ' A NULL useropip matches both "O" and "I". In the tests, D3 with NULL is listed for
            ' in-patients beside D2 and D4, which are marked "I".
            Return New ClassDbFunctions().GetDataTable(
                "SELECT u.do_code AS DO_CODE, d.docname AS DOC_NAME, d.salutation AS DocSalutAlias, u.useropip AS UserOpIp" &
                " FROM userdoctor u JOIN doctor d ON d.docode = u.do_code" &
                " WHERE u.user_code = @p0 AND u.ho_code = @p1 AND (u.useropip = @p2 OR u.useropip IS NULL)",
                userCode, hoCode, opIp)
        End Function

        ''' <summary>
        ''' With no doctorsettings row, NsListSelect keeps its default, False.
        ''' </summary>
        Public Function GetDoctorSettings(ByVal doCode As Object) As DoctorSettingsDto
            Dim dto As New DoctorSettingsDto
            Dim dt As DataTable = New ClassDbFunctions().GetDataTable("SELECT nslistselect FROM doctorsettings WHERE do_code = @p0", doCode)
            ' If several rows match, the first one is used.
            If dt.Rows.Count > 0 Then dto.NsListSelect = dt.Rows(0)("nslistselect")
            Return dto
        End Function

    End Class

End Namespace
