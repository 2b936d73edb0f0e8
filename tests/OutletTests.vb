''' <summary>
''' Checks that the chosen outlet is stored in the session and read back on a later GET of
''' Default.aspx. With a single outlet it is preselected and stored at once. With two outlets the
''' list starts at --Select-- and the session code stays empty until a postback of hidoutCode sets
''' it to O2 and updates the name label.
''' </summary>
Public Class OutletTests

    <Fact>
    Public Sub OutletIsChosenAndKeptInTheSession()
        Reset()
        Insert("outlet", "O1", "Main Kitchen", "D", "DT", 1)
        Dim browser As New Browser()
        Dim page As String = browser.SignIn()
        Assert.Contains("<option selected=""selected"" value=""O1"">Main Kitchen</option>", page)
        Assert.Contains("if ('O1'.length != 0)", browser.Get("/Dietary/Default.aspx"))

        Insert("outlet", "O2", "Annex Kitchen", "D", "DT", 2)
        browser = New Browser()
        page = browser.SignIn()
        Assert.Matches("<select[^>]*id=""DdlOutLet""[^>]*>\s*<option( selected=""selected"")? value=""0"">--Select--</option>\s*<option value=""O1"">", page)
        Assert.Contains("if (''.length != 0)", page)
        Dim delta As String = browser.PostBack(page, New Dictionary(Of String, String) From {{"hidoutCode", "O2"}})
        Assert.Equal("Annex Kitchen", Browser.Text(delta, "lbloutletName"))
        Assert.Contains("if ('O2'.length != 0)", browser.Get("/Dietary/Default.aspx"))
    End Sub

End Class
