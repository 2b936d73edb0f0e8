' STAND-IN for the larger system's sign-in page (~/Login.aspx), which this part does not have.
' It checks no password: it copies the signed-in values from the query string into the session
' and redirects to ReturnUrl or ~/Dietary/Default.aspx. With no UserCode in the query it shows a
' plain form that asks for those values.
Option Strict Off
Option Explicit On

Namespace ASP

    Public Class login_aspx
        Inherits System.Web.UI.Page
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared ReadOnly Keys() As String = {"UserCode", "UserName", "UserRealName", "Designation", "HoCode", "DoCode"}

        Public Sub New()
            MyBase.New
            Me.AppRelativeVirtualPath = "~/Login.aspx"
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If String.IsNullOrEmpty(Request.QueryString("UserCode")) Then Return
            For Each key As String In Keys
                Session(key) = If(Request.QueryString(key), "")
            Next
            If Request.QueryString("OutletCode") IsNot Nothing Then Session("OutletCode") = Request.QueryString("OutletCode")
            Dim returnUrl As String = Request.QueryString("ReturnUrl")
            Response.Redirect(If(String.IsNullOrEmpty(returnUrl), "~/Dietary/Default.aspx", returnUrl), True)
        End Sub

        Protected Overrides Sub Render(ByVal w As System.Web.UI.HtmlTextWriter)
            w.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h1>Sign in</h1><form method=""get"" action=""Login.aspx"">")
            For Each key As String In Keys
                w.Write("<p><label>" & key & " <input name=""" & key & """ /></label></p>")
            Next
            w.Write("<p><label>OutletCode <input name=""OutletCode"" /></label></p><input type=""hidden"" name=""ReturnUrl"" value=""" &
                    HttpUtility.HtmlAttributeEncode(Request.QueryString("ReturnUrl")) & """ /><input type=""submit"" value=""Sign in"" /></form></body></html>")
        End Sub
    End Class
End Namespace
