Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' The toolbar: one link per button. With Autohide it carries the class ToolBarAutoHide, which
    ''' the master's style keeps hidden until the pointer is over it. An empty list renders nothing.
    ''' </summary>
    Public Class uicomponents_toolbar_ascx
        Inherits UserControl

        Public Property Autohide As Boolean
        Public Property ShowCaption As Boolean
        Public Property ToolButtonList As New List(Of ToolBarButton)

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            If ToolButtonList.Count = 0 Then Return
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "ToolBar" & If(Autohide, " ToolBarAutoHide", ""))
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            For Each button As ToolBarButton In ToolButtonList
                writer.AddAttribute(HtmlTextWriterAttribute.Id, button.ButtonId)
                writer.AddAttribute(HtmlTextWriterAttribute.Href, button.ButtonUrl)
                writer.AddAttribute(HtmlTextWriterAttribute.Title, button.ButtonTooltip)
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                If ShowCaption Then writer.WriteEncodedText(button.ButtonCaption)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
