Imports System.Web.SessionState
Imports System.Web.UI

''' <summary>
''' Stand-in for the larger program's sign-in page, which is not part of this module; it is
''' registered for stubs/Login.aspx by bin/login.aspx.compiled. It checks no password: it puts the
''' request's UserCode, UserName, UserRealName, Designation, HoCode and DoCode into the session and
''' redirects to ReturnUrl, else to PF/Default.aspx.
''' </summary>
Public Class LoginStub
    Inherits Page
    Implements IRequiresSessionState

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        For Each key As String In {"UserCode", "UserName", "UserRealName", "Designation", "HoCode", "DoCode"}
            Session(key) = Request(key) & ""
        Next
        Dim returnUrl As String = Request("ReturnUrl")
        Response.Redirect(If(String.IsNullOrEmpty(returnUrl), "~/PF/Default.aspx", returnUrl), False)
    End Sub

End Class
