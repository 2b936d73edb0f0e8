Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class HeaderTests

    <Fact>
    Public Sub SignedInPageShowsHospitalUserDateAndFooter()
        ' The hospital name, address and user shown on this page come from whatever Reset() seeds
        ' by default, unlike the later tests, which call Reset(False) and insert their own
        ' hospital rows.
        Reset()
        Dim page As String = New Browser().SignIn()
        Assert.Equal("CITY HOSPITAL", Browser.Text(page, "lblHospital"))
        Assert.Equal("12 Main Rd, Springfield", Browser.Text(page, "lblHospitalAddress"))
        Assert.Equal("Dietary Services", Browser.Text(page, "lblModuleTitle"))
        Assert.Equal("Mary Jones", Browser.Text(page, "spnUserName"))
        Assert.Contains("Head Nurse", page)
        ' The page must show today's date in exactly this invariant-culture format, so a change to
        ' the page's date format breaks this assertion.
        Assert.Contains(Date.Today.ToString("dd dddd, MMM yyyy", CultureInfo.InvariantCulture), page)
        Assert.Contains("<div id=""FooterDiv"" class='Licensed'>", page)
        Assert.Contains("Dietary module", page)
        Assert.Contains("src=""../Img/ProductLogo.png""", page)
        ' This is the same alert call that the failure test expects exactly once, so its absence
        ' shows that the header loaded without error.
        Assert.DoesNotContain("ShowError('Error'", page)

        ' The default sign-in query is edited so that the real name becomes an encoded space and
        ' the role changes from NURSE to WARD CLERK; the header is then expected to show the role
        ' in title case in place of the blank name.
        Dim noRealName As String = New Browser().SignIn(Browser.DefaultUser.Replace("mary%20jones", "%20").Replace("NURSE&", "WARD%20CLERK&"))
        Assert.Equal("Ward Clerk", Browser.Text(noRealName, "spnUserName"))
    End Sub

    <Fact>
    Public Sub CentralHospitalShowsTheSessionHospitalsMultiHospitalRow()
        Reset(False)
        ' The CENTRAL hospital row only carries placeholder "x" fields, so the header values
        ' asserted below must come from the multihospital row for the session's hospital, H1.
        Insert("hospital", "CENTRAL", "x", "x", "x", "x", True, 0)
        Insert("multihospital", "H1", "NORTH WING", "1 North St", Nothing, "Lakeside", Nothing)
        Insert("multihospital", "H2", "SOUTH WING", "2 South St", Nothing, Nothing, Nothing)
        Dim page As String = New Browser().SignIn()
        Assert.Equal("NORTH WING", Browser.Text(page, "lblHospital"))
        ' The address joins street and city with ", ", so "1 North St" and "Lakeside" give "1
        ' North St, Lakeside"; the H2 row is never shown.
        Assert.Equal("1 North St, Lakeside", Browser.Text(page, "lblHospitalAddress"))
    End Sub

    <Fact>
    Public Sub WithoutSignInThePageGoesToLogin()
        Dim browser As New Browser()
        browser.Get("/Dietary/Default.aspx")
        ' LastPath holds the path reached after redirects, so an anonymous request must end on the
        ' login page.
        Assert.Equal("/Login.aspx", browser.LastPath)
    End Sub

    <Fact>
    Public Sub FailingLoadShowsTheAlertAndWritesTheErrorLog()
        Reset(False)
        ' The log length is taken first so that the check below only searches text appended by
        ' this sign-in.
        Dim logBefore As Integer = Browser.ErrorLog().Length
        Dim page As String = New Browser().SignIn()
        ' Assert.Single over the regex matches proves the alert script is emitted exactly once,
        ' not merely present.
        Assert.Single(Regex.Matches(page, Regex.Escape("ShowError('Error','Failed to Load FillHospitalInfo.');")))
        Assert.Contains("function ShowError(title, message)", page)
        Assert.Contains("id=""AlertBox""", page)
        Assert.Single(Regex.Matches(Browser.ErrorLog().Substring(logBefore), "Method : FillHospitalInfo"))
    End Sub

    <Fact>
    Public Sub AlertPingFollowsTheHospitalsValidityInterval()
        Reset(False)
        Insert("hospital", "CITY HOSPITAL", "", "", "", "", False, 7)
        ' The interval stored on the hospital row, 7 here, is written straight into the page
        ' script.
        Assert.Contains("var pingMinutes = 7;", New Browser().SignIn())
        Exec("UPDATE hospital SET userloginvalidityintervel = 0")
        ' With an interval of 0 the ping variable is left out of the page entirely rather than
        ' rendered as 0.
        Assert.DoesNotContain("pingMinutes", New Browser().SignIn())
    End Sub

End Class
