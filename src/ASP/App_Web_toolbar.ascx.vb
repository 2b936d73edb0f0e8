Option Strict Off
Option Explicit On

Imports System
Imports System.Web
Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' This is the user control for ~/UIComponents/ToolBar.ascx. It writes one link a button of
    ''' ToolButtonList, and nothing when the list is empty. With Autohide the bar stays collapsed
    ''' until the pointer is over it.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class uicomponents_toolbar_ascx
        Inherits Global.UIComponents_ToolBar

        ''' <summary>
        ''' Ties the class to ~/UIComponents/ToolBar.ascx. ToolButtonList, Autohide and ShowCaption
        ''' come from UIComponents_ToolBar and must be set before rendering.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.AppRelativeVirtualPath = "~/UIComponents/ToolBar.ascx"
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' An empty list writes nothing, not even the style block, so a page with no tool
            ' buttons gets no bar at all.
            If Me.ToolButtonList.Count = 0 Then Return
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<style>.ToolBar { position: fixed; right: 0; top: 40%; z-index: 900; background: #645d5d; padding: 4px; }"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" .ToolBar a { display: block; color: #fff; margin: 3px; min-width: 16px; min-height: 16px; } .ToolBar.Autohide { width: 6px; overflow: hidden; } .ToolBar.Autohide:hover { width: auto; }</style>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<div id=""divToolBar"" class=""ToolBar")
            ' The Autohide class narrows the bar to 6px with overflow hidden, and its :hover rule
            ' widens it to auto while the pointer is over it.
            If Me.Autohide Then __w.Write(" Autohide")
            __w.Write(""">")
            ' One anchor per button, in list order.
            For Each btn As ToolBarButton In Me.ToolButtonList
                __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <a id=""tbtn")
                ' Each attribute value is attribute-encoded before it is written. The id is the
                ' button id prefixed with tbtn, so ButtonId SAVE gives tbtnSAVE.
                __w.Write(HttpUtility.HtmlAttributeEncode(btn.ButtonId))
                __w.Write(""" title=""")
                __w.Write(HttpUtility.HtmlAttributeEncode(btn.ButtonTooltip))
                __w.Write(""" href=""")
                __w.Write(HttpUtility.HtmlAttributeEncode(btn.ButtonUrl))
                __w.Write(""">")
                ' Without ShowCaption the anchor has no text and shows only through its 16px
                ' minimum size and its tooltip. The caption is HTML-encoded as text.
                If Me.ShowCaption Then __w.Write(HttpUtility.HtmlEncode(btn.ButtonCaption))
                __w.Write("</a>")
            Next
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControlTree(ByVal __ctrl As uicomponents_toolbar_ascx)
            ' Installs the render method as the render delegate.
            __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            ' Calls the base first, then sets the render delegate before rendering.
            MyBase.FrameworkInitialize
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
