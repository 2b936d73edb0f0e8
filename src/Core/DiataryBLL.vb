Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Each method opens its own connection through ClassDbFunctions and returns the rows as a
    ''' DataTable.
    ''' </summary>
    Public Class DiataryBLL

        ''' <summary>The outlets of a type and module in their sort order: all when outletCode is "", else that one.</summary>
        Public Function GetOutlets(ByVal outletCode As String, ByVal outletType As String, ByVal moduleCode As String) As DataTable
            ' @p0 is bound once and tested twice. An empty outletCode makes the first test true
            ' for every row, so GetOutlets("", "D", "DT") returns O1 and O2 ordered by
            ' ou_sortorder.
            Return New ClassDbFunctions().GetDataTable(
                "SELECT ou_code AS OU_Code, ouc_desc AS OUC_DESC FROM outlet" &
                " WHERE (@p0 = '' OR ou_code = @p0) AND ou_type = @p1 AND modl_code = @p2 ORDER BY ou_sortorder, ou_code",
                outletCode, outletType, moduleCode)
        End Function

        Public Function LoadParameters() As DataTable
            ' No filter: every dietaryparameter row comes back, with only the pastry link column.
            Return New ClassDbFunctions().GetDataTable("SELECT dpc_dietarylink_pastry FROM dietaryparameter")
        End Function

        Public Function LoadNS() As DataTable
            Return New ClassDbFunctions().GetDataTable("SELECT ns_code, nsc_desc FROM nursestation ORDER BY nsc_desc")
        End Function

    End Class

End Namespace
