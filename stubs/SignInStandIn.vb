' Stand-in for the hospital system's sign-in (not part of this page): it trusts the user code it is
' given, keeps it in Session("UserCode") and sends the user back to ReturnUrl. No password is checked.
Option Explicit On

Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userCode As String = context.Request("UserCode")
        Dim returnUrl As String = context.Request("ReturnUrl")
        If String.IsNullOrEmpty(userCode) Then
            context.Response.Write("<form method=""get"">User code <input name=""UserCode"" /><input type=""hidden"" name=""ReturnUrl"" value=""" &
                                   HttpUtility.HtmlAttributeEncode(returnUrl) & """ /><input type=""submit"" value=""Sign in"" /></form>")
            Return
        End If
        context.Session("UserCode") = userCode
        context.Response.Redirect(returnUrl)
    End Sub

End Class
