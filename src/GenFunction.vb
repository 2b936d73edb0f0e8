Imports System.IO

''' <summary>Functions shared by the site's pages: the session check, the error log and client scripts.</summary>
Public Class GenFunction

    ''' <summary>Sends a visitor who has not signed in to the sign-in page.</summary>
    Public Sub CheckSession()
        If HttpContext.Current.Session("UserCode") Is Nothing Then
            HttpContext.Current.Response.Redirect("~/Login.aspx", True)
        End If
    End Sub

    ''' <summary>Appends a dated entry to the error log in App_Data (ErrorLog.txt when fileName is "").</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, Optional ByVal details As String = "", Optional ByVal fileName As String = "")
        If fileName = "" Then fileName = "ErrorLog.txt"
        Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine
        If details <> "" Then entry &= details & Environment.NewLine
        If ex IsNot Nothing Then entry &= ex.ToString & Environment.NewLine
        File.AppendAllText(HttpContext.Current.Server.MapPath("~/App_Data/" & fileName), entry & Environment.NewLine)
    End Sub

    ''' <summary>Runs the script when the page, or the async postback's response, has loaded.</summary>
    Public Sub RunScript(ByVal control As Control, ByVal script As String)
        ScriptManager.RegisterStartupScript(control, control.GetType, script, script, True)
    End Sub

End Class
