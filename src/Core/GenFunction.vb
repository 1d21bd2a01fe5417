Imports System.Configuration
Imports System.Globalization
Imports System.IO

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction

        ' Sends a visitor who has not signed in to the sign-in page.
        Public Sub CheckSession()
            If HttpContext.Current.Session("UserCode") Is Nothing Then
                HttpContext.Current.Response.Redirect("~/Login.aspx")
            End If
        End Sub

        ' Appends a dated line with the message and the exception to the log file named by the LogFile setting.
        Public Sub AddToLogFile(ByVal Message As String, ByVal ex As Exception, ByVal UserCode As String, ByVal FormName As String)
            Dim LogFile As String = ConfigurationManager.AppSettings("LogFile")

            If LogFile.StartsWith("~") Then
                LogFile = Hosting.HostingEnvironment.MapPath(LogFile)
            End If
            File.AppendAllText(LogFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & UserCode & " " & FormName & " " & Message & " " & ex.ToString & Environment.NewLine)
        End Sub

        ' Reads a date written exactly in the given format; returns False and leaves Date.MinValue when it is not.
        Public Function ConvertToDate(ByVal DateText As String, ByRef Result As Date, ByVal Format As String) As Boolean
            Return Date.TryParseExact(DateText.Trim, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, Result)
        End Function

    End Class
End Namespace
