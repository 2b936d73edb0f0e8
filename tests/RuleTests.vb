Imports Cylaza.Sysatro.CAS.Core

''' <summary>The reads that the jobs rest on, called as the code-behind calls them.</summary>
Public Class RuleTests

    <Fact>
    Public Sub CriteriaMatchWithEqualsAndLike()
        Reset()
        Dim cri As New Criteria
        ' An empty Criteria applies no filter and returns every doctor, which is two after
        ' Reset().
        Assert.Equal(2, New DoctorBLL().Retrieve(cri).Count)
        cri.Add("DoCode", "=", "D2")
        Assert.Equal("ANNA LEE", New DoctorBLL().Retrieve(cri).Single.DocName)
        ' The same Criteria object is reused, so it is cleared before each new condition.
        cri.Clear()
        cri.Add("DoCode", "like", "D%")
        Assert.Equal(2, New DoctorBLL().Retrieve(cri).Count)
        cri.Clear()
        ' With "like", a comma-joined list is used as one literal pattern and matches nothing,
        ' unlike GetDrwiseNurseStations, which accepts "D1,D2" as two doctors.
        cri.Add("DoCode", "like", "D1,D2")
        Assert.Empty(New DoctorBLL().Retrieve(cri))
    End Sub

    <Fact>
    Public Sub UserMenusAreFilteredByHospitalUserModuleTypeAndSubType()
        Reset()
        AddMenu(1, "Top", "", 1, "S", "", Nothing, "DB")
        AddMenu(2, "Report B", "", 2, "R", "MM", Nothing, Nothing)
        ' Report A is in group 1 and Report B in group 2, so the expected order A then B agrees
        ' with ordering by group number as well as by name.
        AddMenu(3, "Report A", "", 1, "R", "MM", Nothing, Nothing)
        AddMenu(4, "Other sub-type", "", 1, "R", "XX", Nothing, Nothing)
        ' The extra "MD" argument puts this menu in another module, so the DT query excludes it
        ' even though U1 holds it at H1.
        AddMenu(5, "Other module", "", 1, "R", "MM", Nothing, Nothing, "N", "MD")
        AddMenu(6, "Other hospital", "", 1, "R", "MM", Nothing, Nothing)
        AddMenu(7, "Other user", "", 1, "R", "MM", Nothing, Nothing)
        For id As Integer = 1 To 5
            Insert("usermenu", "H1", "U1", id)
        Next
        ' Menus 6 and 7 are granted only for H2/U1 and H1/U2, so they are dropped by the hospital
        ' filter and the user filter respectively.
        Insert("usermenu", "H2", "U1", 6)
        Insert("usermenu", "H1", "U2", 7)
        Dim dt As DataTable = New MenuBLL().GetUserMenuData("H1", "U1", "NURSE", "DT", "R", "MM")
        Assert.Equal({"Report A", "Report B"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("MenuName").ToString))
        ' Report A was added with Nothing as its code, and the query returns that as 0 rather than
        ' DBNull.
        Assert.Equal(0, dt.Rows(0)("ReportCode"))
        Assert.Equal("Top", New MenuBLL().GetUserMenuData("H1", "U1", "NURSE", "DT", "S", "").Rows(0)("MenuName"))
    End Sub

    <Fact>
    Public Sub NursingStationsOfCommaJoinedDoctorsAndNone()
        Reset()
        Insert("outlet", "O1", "Main Kitchen", "D", "DT", 2)
        Insert("outlet", "O2", "Annex Kitchen", "D", "DT", 1)
        Insert("nursestation", "N1", "WARD ONE", "O1")
        Insert("nursestation", "N2", "WARD TWO", "O2")
        Insert("doctornursestation", "D1", "N1")
        Insert("doctornursestation", "D2", "N1")
        Insert("doctornursestation", "D2", "N2")
        ' D2 is linked to both stations and D1 to N1, yet N1 comes back only once; the order N2
        ' then N1 is consistent with the outlets' last values, 1 for O2 and 2 for O1.
        Dim dt As DataTable = New NurseStationBLL().GetDrwiseNurseStations("D1,D2")
        Assert.Equal({"N2", "N1"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("NS_CODE").ToString))
        Assert.Equal("O2", dt.Rows(0)("outletcode"))
        Assert.Equal(1, New NurseStationBLL().GetDrwiseNurseStations("D1").Rows.Count)
        Assert.Equal(0, New NurseStationBLL().GetDrwiseNurseStations("X").Rows.Count)
        ' An empty doctor list gives no rows, the same as an unknown code.
        Assert.Equal(0, New NurseStationBLL().GetDrwiseNurseStations("").Rows.Count)
    End Sub

    <Fact>
    Public Sub MarkedDoctorsForOpIpIncludeThoseMarkedForBoth()
        Reset()
        ' The H1 row has no OP/IP type and is still returned for both "O" and "I", while the H2
        ' row typed "O" cannot affect queries for H1.
        Insert("userdoctor", "U1", "H1", "D2", Nothing)
        Insert("userdoctor", "U1", "H2", "D2", "O")
        Dim op As DataTable = New SettingsBLL().GetMarkedDoctors("U1", "H1", "O")
        ' The codes are sorted before comparison because the method's row order is not pinned
        ' here.
        Assert.Equal({"D1", "D2"}, op.Rows.Cast(Of DataRow).Select(Function(r) r("DO_CODE").ToString).OrderBy(Function(c) c))
        Dim ip As DataTable = New SettingsBLL().GetMarkedDoctors("U1", "H1", "I")
        Assert.Equal("D2", ip.Rows.Cast(Of DataRow).Single()("DO_CODE"))
        ' The salutation alias is joined onto each returned doctor row.
        Assert.Equal("Dr.", ip.Rows(0)("DocSalutAlias"))
    End Sub

    <Fact>
    Public Sub DoctorWithoutSettingsRowDoesNotSelectTheList()
        Reset()
        Insert("doctorsettings", "D1", True)
        Assert.True(New SettingsBLL().GetDoctorSettings("D1").NsListSelect)
        ' D2 has no doctorsettings row, so the result is expected to default to False rather than
        ' fail.
        Assert.False(New SettingsBLL().GetDoctorSettings("D2").NsListSelect)
    End Sub

    <Fact>
    Public Sub OutletsAreFilteredByTypeModuleAndCode()
        Reset()
        Insert("outlet", "O1", "Main Kitchen", "D", "DT", 2)
        Insert("outlet", "O2", "Annex Kitchen", "D", "DT", 1)
        Insert("outlet", "O3", "Pharmacy", "P", "DT", 3)
        Insert("outlet", "O4", "Canteen", "D", "CT", 4)
        Dim all As DataTable = New DiataryBLL().GetOutlets("", "D", "DT")
        ' O3 has type "P" and O4 has module "CT", so only the D/DT outlets remain, in the order of
        ' their last value (1 before 2).
        Assert.Equal({"O2", "O1"}, all.Rows.Cast(Of DataRow).Select(Function(r) r("OU_Code").ToString))
        Assert.Equal("Main Kitchen", New DiataryBLL().GetOutlets("O1", "D", "DT").Rows.Cast(Of DataRow).Single()("OUC_DESC"))
        ' A matching code alone is not enough: O3 is still excluded by the type filter.
        Assert.Equal(0, New DiataryBLL().GetOutlets("O3", "D", "DT").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerifyRightsAnswerYesOnlyForTheHeldRight()
        Reset()
        Insert("userright", "H1", "U1", "MD", "MRDVF")
        Assert.Equal("Y", New MRDBLL().CheckVerifyRights("H1", "U1", "MD", "MRDVF"))
        ' The right is held only for H1 and module MD, so changing either the hospital or the
        ' module gives "N".
        Assert.Equal("N", New MRDBLL().CheckVerifyRights("H2", "U1", "MD", "MRDVF"))
        Assert.Equal("N", New MRDBLL().CheckVerifyRights("H1", "U1", "DT", "MRDVF"))
    End Sub

End Class
