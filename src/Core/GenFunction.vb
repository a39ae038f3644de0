Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Stateless helpers: instances hold no fields, so callers such as the print preview create one
    ''' wherever they need it.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' The invariant culture keeps '/' in "dd/MM/yyyy" as a literal slash whatever the server
        ''' culture is, so 5 December 2026 becomes "05/12/2026".
        ''' </summary>
        Public Function GetDateString(ByVal dtDate As Date, ByVal strFormat As String) As String
            Return dtDate.ToString(strFormat, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Returns False when strDate doesn't match strFormat exactly, and dtDate then holds
        ''' Date.MinValue.
        ''' </summary>
        Public Function ConvertToDate(ByVal strDate As String, ByRef dtDate As Date, ByVal strFormat As String) As Boolean
            Return Date.TryParseExact(strDate, strFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dtDate)
        End Function

        Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strUserCode As String, ByVal strHoCode As String)
            Dim strPath As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            ' ex.ToString() is called, so ex must not be Nothing.
            File.AppendAllText(strPath, DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & strUserCode & " " & strHoCode & " " & strMessage & vbCrLf & ex.ToString() & vbCrLf)
        End Sub

    End Class

End Namespace
