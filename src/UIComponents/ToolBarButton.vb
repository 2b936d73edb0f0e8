''' <summary>
''' One link of the tool bar. The toolbar encodes each of these values when it writes them.
''' </summary>
Public Class ToolBarButton
    Public Property ButtonCaption As String
    Public Property ButtonUrl As String
    Public Property ButtonId As String
    Public Property ButtonTooltip As String
End Class
