Namespace Cylaza.Sysatro.CAS.Core

    Public Class NurseStationBLL

        ''' <summary>The nursing stations linked to any of the doctors (codes joined with commas), with their outlets.</summary>
        Public Function GetDrwiseNurseStations(ByVal doctorCodes As String) As DataTable
            Return New ClassDbFunctions().GetDataTable(
                "SELECT DISTINCT o.ou_code AS outletcode, o.ouc_desc AS OutletDesc, o.ou_sortorder AS OutletSortOrder, n.ns_code AS NS_CODE" &
                " FROM doctornursestation dn JOIN nursestation n ON n.ns_code = dn.ns_code JOIN outlet o ON o.ou_code = n.ou_code" &
                " WHERE dn.do_code = ANY(@p0) ORDER BY OutletSortOrder, outletcode, NS_CODE",
                New Object() {doctorCodes.Split(","c)})
        End Function

    End Class

End Namespace
