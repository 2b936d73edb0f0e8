Option Strict Off
Option Explicit On

Imports System
Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' This is the user control for ~/UIComponents/Alerts.ascx. It writes the hidden alert box
    ''' that ShowError fills and shows.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class uicomponents_alerts_ascx
        Inherits Global.Alerts

        ''' <summary>
        ''' Gives the control its app-relative path, ~/UIComponents/Alerts.ascx, from which the
        ''' framework takes the control's template directory.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.AppRelativeVirtualPath = "~/UIComponents/Alerts.ascx"
        End Sub

        ''' <summary>
        ''' Writes the box hidden with display: none. ShowError finds AlertTitle, AlertMessage and
        ''' AlertBox by id, and the ping script binds to AlertClose, so these ids must stay in step
        ''' with the scripts in Alerts. Left 35% plus width 30% leaves 35% on the right, so the box
        ''' is centred across the page.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<div id=""AlertBox"" class=""LGShadow"" style=""display: none; position: fixed; z-index: 1000; top: 30%; left: 35%; width: 30%; padding: 10px; background: #fff; border: 2px solid #c00;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <b id=""AlertTitle""></b>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <p id=""AlertMessage""></p>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <input type=""button"" id=""AlertClose"" class=""NewButton"" value=""Close"" onclick=""$('#AlertBox').hide();"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        End Sub

        ''' <summary>
        ''' Installs the render method as the control's render delegate, so rendering writes that
        ''' fixed markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControlTree(ByVal __ctrl As uicomponents_alerts_ascx)
            __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
        End Sub

        ''' <summary>
        ''' Calls the base first and then builds the tree, so the delegate is in place before the
        ''' control renders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
