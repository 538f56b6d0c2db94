' ~/EMR/SpectaclePrescription.aspx: the spectacle prescription written at one examination, opened from the
' View Prescription button of a row of the Pending Spectacle Issue list.
Public Class SpectaclePrescription
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim gen As New GenFunction
        ' This check runs before the Try: without a UserCode the response ends with "Session
        ' expired", and none of the HTML below is sent.
        gen.CheckSession()
        Dim html As New StringBuilder("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Spectacle Prescription</title></head><body>" & vbCrLf)
        Try
            Dim eyeCode As Integer
            Dim dt As DataTable = Nothing
            ' A missing or non-numeric EyeCode leaves dt as Nothing, so it gets the same not-found
            ' message as an eye code with no row.
            If Integer.TryParse(context.Request("EyeCode"), eyeCode) Then
                dt = New SpectacleBLL().GetSpectaclePrescription(eyeCode)
            End If
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                html.Append("<p>No prescription found.</p>" & vbCrLf)
            Else
                Dim row As DataRow = dt.Rows(0)
                ' Text fields are HTML-encoded before they go into the page, and the date is
                ' written day/month/year whatever the server's culture.
                html.AppendFormat("<h3>Spectacle Prescription</h3>" & vbCrLf & "<p>Patient: {0} ({1})<br />Doctor: Dr. {2}<br />Date: {3}</p>" & vbCrLf,
                                  HttpUtility.HtmlEncode(row("pt_name")), HttpUtility.HtmlEncode(row("pt_no")), HttpUtility.HtmlEncode(row("doc_name")),
                                  CDate(row("eye_date")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
                html.Append("<table border=""1"" cellpadding=""4"">" & vbCrLf & "<tr><th>Eye</th><th>Sph</th><th>Cyl</th><th>Axis</th><th>Add</th></tr>" & vbCrLf)
                ' Each pair is a row label and a column prefix; for "re" the cells come from
                ' re_sph, re_cyl, re_axis and re_add.
                For Each eye As String() In {New String() {"Right", "re"}, New String() {"Left", "le"}}
                    ' The invariant culture keeps a decimal point in the values, so a stored -1.25
                    ' shows as -1.25 on any server.
                    html.AppendFormat(CultureInfo.InvariantCulture, "<tr><td>{0}</td><td>{1}</td><td>{2}</td><td>{3}</td><td>{4}</td></tr>" & vbCrLf,
                                      eye(0), row(eye(1) & "_sph"), row(eye(1) & "_cyl"), row(eye(1) & "_axis"), row(eye(1) & "_add"))
                Next
                html.Append("</table>" & vbCrLf)
            End If
        Catch ex As Exception
            ' Any failure, a database error included, is logged with the method name and request
            ' URL, with empty page and user. The page still goes out, with a short message where
            ' the table would be.
            gen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            html.Append("<p>Prescription not loaded.</p>" & vbCrLf)
        End Try
        html.Append("</body></html>")
        context.Response.ContentType = "text/html"
        context.Response.Write(html.ToString())
    End Sub

End Class
