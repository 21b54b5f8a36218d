Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ' General functions the pages share.
    Public Class GenFunction

        ' Sends a request with no signed-in user to the sign-in page, which comes back to this address.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        ' Registers a script for the page, also in a partial postback; addScriptTag runs it once the document is ready.
        Public Sub RunScript(ByVal page As Page, ByVal [Script] As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                [Script] = "$(document).ready(function() {   " & [Script] + "});" & "$('#rmbType').trigger('change');"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), [Script], True)
        End Sub

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ' Parses text written in exactly that format; False when it is not.
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ' Appends the message and the exception to the log file (App_Data\ErrorLog.txt unless named).
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal fileName As String, ByVal folder As String)
            If folder = "" Then folder = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
            If fileName = "" Then fileName = "ErrorLog.txt"
            File.AppendAllText(Path.Combine(folder, fileName), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

    End Class

End Namespace
