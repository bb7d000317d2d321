Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' The alert box of a module's pages. With a PingInterval above 0 it also writes a script that
    ''' requests the page's own URL every PingInterval minutes, so that the signed-in session stays
    ''' alive while the page is open.
    ''' </summary>
    Public Class uicomponents_alerts_ascx
        Inherits UserControl

        Public Property CurrentModule As String

        ''' <summary>Minutes between two pings; 0 writes no ping.</summary>
        Public Property PingInterval As Integer

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "AlertBox")
            writer.AddAttribute("data-module", CurrentModule)
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            writer.RenderEndTag()
            If PingInterval > 0 Then
                writer.Write("<script type=""text/javascript"">setInterval(function () { var ping = new XMLHttpRequest(); ping.open('GET', window.location.href, true); ping.send(); }, " & PingInterval & " * 60000);</script>")
            End If
        End Sub

    End Class

End Namespace
