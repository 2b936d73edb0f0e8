''' <summary>A bar of buttons, one a ToolBarButton; a click opens the button's URL.</summary>
Public Class UIComponents_ToolBar
    Inherits System.Web.UI.UserControl

    Public Property Autohide As Boolean
    Public Property ShowCaption As Boolean
    Public Property ToolButtonList As New List(Of ToolBarButton)

End Class
