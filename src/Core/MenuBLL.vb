Namespace Cylaza.Sysatro.CAS.Core

    Public Class MenuBLL

        ''' <summary>
        ''' An unknown module code gives an empty table.
        ''' </summary>
        Public Function GetModuleName(ByVal moduleCode As String) As DataTable
            Return New ClassDbFunctions().GetDataTable("SELECT modl_name FROM module WHERE modl_code = @p0", moduleCode)
        End Function

        ''' <summary>The menus of a module, type and sub-type that the user has rights to in the hospital.</summary>
        Public Function GetUserMenuData(ByVal hoCode As Object, ByVal userCode As Object, ByVal userName As Object, ByVal moduleCode As String, ByVal menuType As String, ByVal menuSubType As String) As DataTable
            ' Both joins are inner, so a menu needs a usermenu row for this hospital and user and
            ' an existing menugroup. COALESCE turns a NULL report code into 0. The ordering keeps
            ' each group's menus together, by group order and then menu order.
            Return New ClassDbFunctions().GetDataTable(
                "SELECT m.menuid AS MenuId, m.menuname AS MenuName, m.menuurl AS MenuUrl, m.menugroupid AS MenuGroupId, g.menugroup AS MenuGroup," &
                " COALESCE(m.reportcode, 0) AS ReportCode, m.modl_code AS Module, m.cmenu_uniqueid, m.wmc_toolbutton" &
                " FROM menu m JOIN menugroup g ON g.menugroupid = m.menugroupid JOIN usermenu u ON u.menuid = m.menuid" &
                " WHERE u.ho_code = @p0 AND u.user_code = @p1 AND m.modl_code = @p2 AND m.menutype = @p3 AND m.menusubtype = @p4" &
                " ORDER BY g.grouporder, m.menugroupid, m.menuorder, m.menuid",
                hoCode, userCode, moduleCode, menuType, menuSubType)
        End Function

    End Class

End Namespace
