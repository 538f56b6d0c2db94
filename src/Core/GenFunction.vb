Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Helpers the pages share: a session gate that ends the response, exact-format date parsing,
    ''' and an error log kept under the application's App_Data folder.
    ''' </summary>
    Public Class GenFunction

        ' Each page checks its session on first load: the user is the request's UserCode, and without one the session has expired.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If String.IsNullOrEmpty(context.Request("UserCode")) Then
                context.Response.Write("Session expired")
                ' Ending the response here stops the request, so nothing the caller writes after
                ' CheckSession reaches the page and the body holds only this text.
                context.Response.End()
            End If
        End Sub

        Public Sub ConvertToDate(ByVal value As String, ByRef result As DateTime, ByVal format As String)
            Dim parsed As DateTime
            ' Only an exact match of format with the invariant culture parses; on failure result
            ' keeps whatever the caller put in it, so the caller's value acts as the default.
            If DateTime.TryParseExact(value, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
                result = parsed
            End If
        End Sub

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal pageName As String, ByVal userCode As String)
            Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
            Directory.CreateDirectory(folder)
            ' Each call appends one entry: timestamp, page, user and message on one line, then the
            ' exception's text, which is empty when ex is Nothing.
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & pageName & " " & userCode & " " & message & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

    End Class

End Namespace
