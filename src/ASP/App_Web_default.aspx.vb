Option Strict Off
Option Explicit On

Imports System

Namespace ASP

    ''' <summary>
    ''' This is the start page ~/Dietary/Default.aspx: a content page of the Dietary home master
    ''' with no content of its own.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class dietary_default_aspx
        Inherits System.Web.UI.Page
        Implements System.Web.SessionState.IRequiresSessionState

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.AppRelativeVirtualPath = "~/Dietary/Default.aspx"
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize
            Me.MasterPageFile = "~/Dietary/DietaryHome.master"
        End Sub
    End Class
End Namespace
