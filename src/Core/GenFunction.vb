Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Security

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' General functions that the pages call on every request: the session check, the device check
    ''' and the error log.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Without a UserCode in the session the request ends here, and the browser is sent to the
        ''' sign-in page with the current URL as ReturnUrl.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If Len(context.Session("UserCode")) <= 0 Then
                context.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>
        ''' True for a phone or tablet browser. Mono's Browser.IsMobileDevice misses Android and
        ''' iPhone browsers, so the user agent is checked too.
        ''' </summary>
        Public ReadOnly Property IsDeviceMobile() As Boolean
            Get
                Dim request As HttpRequest = HttpContext.Current.Request
                Return request.Browser.IsMobileDevice OrElse Regex.IsMatch(request.UserAgent & "", "Android|iPhone|iPad|iPod|Mobile|BlackBerry|Opera Mini|IEMobile", RegexOptions.IgnoreCase)
            End Get
        End Property

        ''' <summary>
        ''' Appends one line to App_Data/ErrorLog.txt: the date and time, the message, the
        ''' exception's text and the two notes when they are not empty. It never throws, since its
        ''' callers are in Catch blocks.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal note1 As String, ByVal note2 As String)
            Try
                Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message
                If ex IsNot Nothing Then line &= " | " & ex.ToString()
                If Len(note1) > 0 Then line &= " | " & note1
                If Len(note2) > 0 Then line &= " | " & note2
                File.AppendAllText(Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data", "ErrorLog.txt"), Regex.Replace(line, "\s*[\r\n]+\s*", " ") & Environment.NewLine)
            Catch
            End Try
        End Sub

    End Class

End Namespace
