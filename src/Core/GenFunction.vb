Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction

        ' Where the browser goes when the session holds no hospital code.
        Private Const SignInUrl As String = "~/Login.aspx"

        Public Sub CheckSession()
            If HttpContext.Current.Session("HoCode") Is Nothing Then
                HttpContext.Current.Response.Redirect(SignInUrl)
            End If
        End Sub

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ' Exact parse against the mask; False, and value Date.MinValue, for text that does not fit.
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() { " & "  " & script & "});"
            End If
            ' A repeated type and key pair is ignored, so the key differs per call.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), script, True)
        End Sub

        ' Appends the message and the exception's detail to App_Data/ErrorLog.txt of the site.
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal formName As String)
            Dim folder As String = HttpContext.Current.Server.MapPath("~/App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                               DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & userName & " " & formName & " " & message & Environment.NewLine &
                               If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub
    End Class
End Namespace
