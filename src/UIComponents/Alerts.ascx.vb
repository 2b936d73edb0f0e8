''' <summary>
''' The page's alert box, shown by the client function ShowError(title, message). With a
''' PingInterval (minutes) above 0 the page is requested again at that interval to keep the
''' session alive; when that request ends on the sign-in page, the box says so and the page
''' goes there.
''' </summary>
Public Class Alerts
    Inherits System.Web.UI.UserControl

    Public Property CurrentModule As String
    Public Property PingInterval As Integer

    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        MyBase.OnInit(e)
        ' Registered first, so that the scripts that the page registers later can call it.
        Page.ClientScript.RegisterClientScriptBlock(GetType(Alerts), "ShowError",
            "function ShowError(title, message) { $(function () { $('#AlertTitle').text(title); $('#AlertMessage').text(message); $('#AlertBox').show(); }); }", True)
    End Sub

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        If PingInterval > 0 Then
            ScriptManager.RegisterStartupScript(Me, GetType(Alerts), "Ping",
                "var pingMinutes = " & PingInterval & ";" &
                "setInterval(function () { var x = new XMLHttpRequest(); x.open('GET', location.href); x.onload = function () {" &
                " if (/login\.aspx/i.test(x.responseURL)) { ShowError('Session', 'Your session has ended. Please sign in again.');" &
                " $('#AlertClose').one('click', function () { location.href = '" & ResolveUrl("~/Login.aspx") & "'; }); } }; x.send(); }, pingMinutes * 60000);", True)
        End If
    End Sub

End Class
