''' <summary>
''' End-to-end checks of the doctor panel on the Dietary start page. Each test empties the tables
''' through Db.Reset, inserts its own rows and signs in through Browser. It then asserts on the
''' rendered HTML, or on the delta of a postback sent through btnChangeDoctor with hidden fields
''' such as hdnDocCode, hdnOPIP and hdnDocCodeTemp changed. The tests share one database, and the
''' assembly disables test parallelization, so they run one at a time.
''' </summary>
Public Class DoctorTests

    <Fact>
    Public Sub OutPatientDoctorIsShownAndCanBeChanged()
        Reset()
        ' D2 with a NULL useropip counts for out-patients too, so it appears in the Change Doctor
        ' list beside the default doctor D1.
        Insert("userdoctor", "U1", "H1", "D2", Nothing)
        Dim browser As New Browser()
        Dim page As String = browser.SignIn()
        ' The page is expected to show names in title case after the salutation: JOHN SMITH
        ' becomes Dr. John Smith.
        Assert.Equal("Dr. John Smith", Browser.Text(page, "lblDocName"))
        Assert.Equal("MBBS", Browser.Text(page, "lblDocQualification"))
        Assert.Equal("General Medicine", Browser.Text(page, "lblDocSpeciality"))
        Assert.Equal("99999", Browser.Text(page, "lblDocMobile"))
        Assert.Contains("Change Doctor</span>", page)
        Assert.Contains("<li data-docode=D2><a href='#'  >Dr. Anna Lee</a></li>", page)

        ' An async postback with hdnDocCode D2 returns an UpdatePanel delta whose labels show D2's
        ' details.
        Dim delta As String = browser.PostBack(page, New Dictionary(Of String, String) From {{"hdnDocCode", "D2"}})
        Assert.Contains("|updatePanel|Updatepanel_Master1|", delta)
        Assert.Equal("Dr. Anna Lee", Browser.Text(delta, "lblDocName"))
        Assert.Equal("MD", Browser.Text(delta, "lblDocQualification"))

        ' An empty DoCode in the session gives this message in place of a doctor.
        Dim noDefault As String = New Browser().SignIn(Browser.DefaultUser.Replace("DoCode=D1", "DoCode="))
        Assert.Equal("Default Doctor is not set for this user. Go to settings menu to set it.", Browser.Text(noDefault, "lblDocName"))
    End Sub

    <Fact>
    Public Sub InPatientDoctorsAreListedWithTheSelectedOnesMarked()
        Reset()
        Insert("doctor", "D3", "Dr.", "PAUL KING", "MS", "77777", "S1")
        Insert("doctor", "D4", "Dr.", "RITA WEST", "MS", "66666", "S1")
        ' D2 and D4 are marked for in-patients and D3 for both. D1 is marked only "O" by Reset, so
        ' it must not appear.
        Insert("userdoctor", "U1", "H1", "D2", "I")
        Insert("userdoctor", "U1", "H1", "D3", Nothing)
        Insert("userdoctor", "U1", "H1", "D4", "I")
        Dim browser As New Browser()
        Dim page As String = browser.SignIn()
        ' hdnOPIP Ip switches to in-patients, and hdnDocCodeTemp lists the selected codes joined
        ' by commas. Those two doctors get class Active, and D4 does not.
        Dim delta As String = browser.PostBack(page, New Dictionary(Of String, String) From {{"hdnOPIP", "Ip"}, {"hdnDocCodeTemp", "D2,D3"}})
        Assert.Equal("Selected Doctor's", Browser.Text(delta, "lblDocName"))
        Assert.Contains("<li data-docode=D2 data-docname='Anna Lee'><a href='#'  class='Active'  >", delta)
        Assert.Contains("<li data-docode=D3 data-docname='Paul King'><a href='#'  class='Active'  >", delta)
        Assert.Contains("<li data-docode=D4 data-docname='Rita West'><a href='#'  >", delta)
        Assert.DoesNotContain("data-docode=D1", delta)
    End Sub

    <Fact>
    Public Sub DoctorsThatAreNotFoundShowTheirMessagesWithoutTheErrorBox()
        Reset()
        Dim browser As New Browser()
        Dim logBefore As Integer = Browser.ErrorLog().Length
        ' Sent without the async fields, so the whole page comes back. Reset marks no in-patient
        ' doctors for U1, so the message is shown.
        Dim page As String = browser.PostBack(browser.SignIn(), New Dictionary(Of String, String) From {{"hdnOPIP", "Ip"}}, False)
        Assert.Equal("No Doctors Set for this user", Browser.Text(page, "lblDocName"))
        Assert.DoesNotContain("ShowError('Error'", page)

        ' A DoCode with no doctor row shows All.
        Dim unknown As String = New Browser().SignIn(Browser.DefaultUser.Replace("DoCode=D1", "DoCode=DX"))
        Assert.Equal("All", Browser.Text(unknown, "lblDocName"))
        Assert.DoesNotContain("ShowError('Error'", unknown)
        ' Neither case may write to the error log, so its length must be unchanged.
        Assert.Equal(logBefore, Browser.ErrorLog().Length)
    End Sub

    <Fact>
    Public Sub NursingStationsFollowTheDoctor()
        Reset()
        ' The outlets have sort orders 1 and 2. D1 links to N1 and N2 under O1, and D2 to N3 under
        ' O2. The doctorsettings row turns nslistselect on for D1.
        Insert("outlet", "O1", "Main Kitchen", "D", "DT", 1)
        Insert("outlet", "O2", "Annex Kitchen", "D", "DT", 2)
        Insert("nursestation", "N1", "WARD ONE", "O1")
        Insert("nursestation", "N2", "WARD TWO", "O1")
        Insert("nursestation", "N3", "WARD THREE", "O2")
        Insert("doctornursestation", "D1", "N1")
        Insert("doctornursestation", "D1", "N2")
        Insert("doctornursestation", "D2", "N3")
        Insert("doctorsettings", "D1", True)
        Dim browser As New Browser()
        Dim page As String = browser.SignIn()
        Assert.Contains("<div id=""DivNurseStation"">", page)
        ' Before any change, the stations of both outlets are listed in title case, with their
        ' codes in data-nscode.
        Assert.Contains("> Ward One</td><td data-nscode=N1 ", page)
        Assert.Contains("> Ward Three</td><td data-nscode=N3 ", page)

        ' After choosing D1, only Main Kitchen is listed, marked Active, with both its stations
        ' joined as N1,N2.
        Dim delta As String = browser.PostBack(page, New Dictionary(Of String, String) From {{"hdnDocCode", "D1"}})
        Assert.Contains("<li data-Nscode=N1,N2><a href='#'  class='Active'  >Main Kitchen<", delta)
        Assert.DoesNotContain("Annex Kitchen<input", delta)
        ' The same page is posted again with D2, so only Annex Kitchen with N3 is listed.
        delta = browser.PostBack(page, New Dictionary(Of String, String) From {{"hdnDocCode", "D2"}})
        Assert.Contains("<li data-Nscode=N3><a href='#'  >Annex Kitchen<", delta)
    End Sub

End Class
