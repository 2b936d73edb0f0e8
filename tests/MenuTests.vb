''' <summary>
''' Checks how menu markup follows the usermenu rights rows: each test adds menus with AddMenu,
''' grants some of them to user U1 at hospital H1, signs in, and inspects the rendered links and
''' toolbar. A second sign-in with U1 replaced by U2, who holds no grants, checks the no-rights
''' output, which is a message in the report menu and the DivRights panel in the top menu. The
''' report test also shows how each data-url is built: existing query strings are extended with
''' "&amp;", placeholders are filled from the session, and the fixed parameters are added in order.
''' A dietaryparameter row with "Y" hides the menu that carries the "DTBILL" code.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub TopMenuShowsOnlyTheItemsTheUserHasRightsTo()
        Reset()
        AddMenu(1, "Dashboard", "", 1, "S", "", Nothing, "DB")
        AddMenu(2, "Out-Patients", "", 1, "S", "", Nothing, "OPLIST")
        AddMenu(3, "In-Patients", "", 1, "S", "", Nothing, "IPLIST")
        Insert("usermenu", "H1", "U1", 1)
        Insert("usermenu", "H1", "U1", 3)
        Dim page As String = New Browser().SignIn()
        Assert.Contains("id=""mnuDB""", page)
        Assert.Contains("id=""mnuInPatients""", page)
        Assert.DoesNotContain("id=""mnuOutPatient""", page)
        Assert.DoesNotContain("$('#DivRights').show();", page)

        Dim noRights As String = New Browser().SignIn(Browser.DefaultUser.Replace("U1", "U2"))
        Assert.DoesNotContain("id=""mnuDB""", noRights)
        Assert.Contains("$('#DivRights').show();", noRights)
    End Sub

    <Fact>
    Public Sub ReportMenuBuildsGroupsUrlsAndToolButtons()
        Reset()
        AddMenu(10, "Diet Report", "../Reports/DietReport.aspx", 1, "R", "MM", 7, Nothing, "Y")
        AddMenu(11, "Dyn Report", "../Reports/DynReportForm.aspx?x=1", 1, "R", "MM", Nothing, Nothing)
        AddMenu(12, "Pastry Bill", "../Billing/Bill.aspx", 2, "R", "MM", Nothing, "DTBILL")
        AddMenu(13, "Lab", "../Ext/Go.aspx?exturl=1&u=@usercode&n=@username", 2, "R", "MM", Nothing, Nothing)
        For id As Integer = 10 To 13
            Insert("usermenu", "H1", "U1", id)
        Next
        Dim page As String = New Browser().SignIn()
        Assert.Contains("<label class='GroupTitle' for='ac-1'>GROUP 1</label>", page)
        Assert.Contains("data-url='../Reports/DietReport.aspx?Nsubmenuid=10&amp;Code=7&amp;Submenuid=1&amp;Module=DT&amp;CModule=DT&amp;HoCode=H1' class='SMenu '>Diet Report<", page)
        Assert.Contains("data-url='../Reports/DynReportForm.aspx?x=1&amp;DirPage=Dynamic&amp;Nsubmenuid=11&amp;Submenuid=1&amp;", page)
        Assert.Contains("data-url='../Ext/Go.aspx?exturl=1&amp;u=U1&amp;n=NURSE&amp;Nsubmenuid=13&amp;Submenuid=2&amp;Module=DT&amp;CModule=DT&amp;HoCode=H1' class='SMenu ExtUrl'>Lab<", page)
        Assert.Contains(">Pastry Bill<", page)
        Assert.Contains("<a id=""tbtn10"" title=""Diet Report"" href=""../Reports/DietReport.aspx?Nsubmenuid=10&amp;Code=7&amp;", page)
        Assert.DoesNotContain("id=""tbtn11""", page)

        Insert("dietaryparameter", "Y")
        Assert.DoesNotContain(">Pastry Bill<", New Browser().SignIn())

        Dim noMenu As String = New Browser().SignIn(Browser.DefaultUser.Replace("U1", "U2"))
        Assert.Contains("There is no menu available for you. You have no rights !", noMenu)
        Assert.DoesNotContain("id=""divToolBar""", noMenu)
    End Sub

End Class
