Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Data
Imports System.Web
Imports System.Web.UI

Public Class EMR_PendingSpectacleIssue
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' On the first request both date boxes default to today in dd/MM/yyyy form, so the initial
    ''' list covers a single day. Every request, postbacks included, registers the date-picker setup
    ''' script again.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim gen As New GenFunction
            gen.CheckSession()
            txtReqFrom.Value = DateTime.Now.ToString("dd/MM/yyyy")
            txtReqTo.Value = DateTime.Now.ToString("dd/MM/yyyy")
            Load_EmrRequest()
            RunScript("setdatepicker();")
        End If
        RunScript("setdatepicker();")
    End Sub
    ''' <summary>
    ''' Maps the radio options to the three Y/N filters passed to GetspectacleRequestList. For
    ''' example, with optdelivered checked it sends outstandingorder="N", billed="N" and
    ''' delivered="Y". The list is queried only when the To date is on or after the From date.
    ''' </summary>
    Private Sub Load_EmrRequest()
        Dim gen As New GenFunction
        Dim SBO As New SpectacleBLL
        Dim dt As DataTable
        Dim billed As String = "N"
        Dim delivered As String = "N"
        Dim outstandingorder As String = "N"
        Dim All As String = "N"
        Try

            If optbilled.Checked Then
                billed = "Y"
            Else
                billed = "N"
            End If

            If optdelivered.Checked Then
                delivered = "Y"
            Else
                delivered = "N"
            End If

            If optpending.Checked Then
                outstandingorder = "Y"
            Else
                outstandingorder = "N"
            End If

            ' optall overrides whatever the other options set and sends all three filters as "N".
            If optall.Checked Then
                billed = "N"
                delivered = "N"
                outstandingorder = "N"
            End If


            Dim datfrom As DateTime
            Dim datTo As DateTime
            gen.ConvertToDate(txtReqFrom.Value, datfrom, "dd/MM/yyyy")
            gen.ConvertToDate(txtReqTo.Value, datTo, "dd/MM/yyyy")

            ' Equal dates pass, so a single-day range works. If From is 05/03/2024 and To is
            ' 04/03/2024, the grid is not rebound and keeps its previous rows.
            If datTo >= datfrom Then
                ' The branch code is read from the request's HoCode value, not from a control on
                ' this page.
                dt = SBO.GetspectacleRequestList(datfrom, datTo, outstandingorder, billed, delivered, Request("HoCode"))
                Rptrpatientlist.DataSource = dt
                Rptrpatientlist.DataBind()
                ' The client scripts run only after a successful bind, so they see the new rows.
                RunScript("scrolltbl();GetCheckedRows();")
            Else
                RunScript("ShowError('Warning','To date must be greater than from date')")
                RunScript("scrolltbl();")
            End If

        Catch ex As Exception
            gen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Data not loaded');")
        End Try

    End Sub

    ''' <summary>
    ''' The key is a timestamp plus a random fraction. ScriptManager drops a second block registered
    ''' under an existing key, so several calls in one request each need a different key.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

    Protected Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Load_EmrRequest()
    End Sub

    ''' <summary>
    ''' Collects one SpectacleDto for each repeater row whose hidden hdnchange field is "Y", then
    ''' saves them in one call. A thrown exception abandons the whole batch and returns False.
    ''' </summary>
    Public Function SaveStatus() As Boolean
        Dim spectacles As New List(Of SpectacleDto)
        Dim BL As New SpectacleBLL
        Dim gen As New GenFunction
        Try
            Dim counter As Integer
            Dim Obj As SpectacleDto
            ' Each row's controls are found by ID, so the repeater template must contain every ID
            ' named below.
            For counter = 0 To Rptrpatientlist.Items.Count - 1
                Obj = New SpectacleDto
                Dim Chkbilled As HtmlControls.HtmlInputCheckBox
                Dim Chkdelivered As HtmlControls.HtmlInputCheckBox
                Dim billremark As String = ""
                Dim deliveredremark As String = ""
                Dim sts As String = ""
                Dim change As String = ""
                Dim loggedUser As String = Request("UserCode")
                Chkbilled = CType(Rptrpatientlist.Items(counter).FindControl("Chkbilled"), HtmlControls.HtmlInputCheckBox)
                Chkdelivered = CType(Rptrpatientlist.Items(counter).FindControl("Chkdelivered"), HtmlControls.HtmlInputCheckBox)
                billremark = CType(Rptrpatientlist.Items(counter).FindControl("txtbilledremark"), HtmlControls.HtmlTextArea).Value.Trim()
                deliveredremark = CType(Rptrpatientlist.Items(counter).FindControl("txtdeliveredremark"), HtmlControls.HtmlTextArea).Value.Trim()
                change = CType(Rptrpatientlist.Items(counter).FindControl("hdnchange"), HtmlControls.HtmlInputHidden).Value.Trim()

                If change.Trim = "Y" Then
                    Try
                        sts = CType(Rptrpatientlist.Items(counter).FindControl("hdnstatus"), HtmlControls.HtmlInputHidden).Value.Trim()
                    Catch ex As Exception
                        sts = ""
                    End Try

                    ' When both boxes are ticked, the delivered check runs second and its "D"
                    ' replaces "B", but both remarks are kept. When neither is ticked, status
                    ' keeps the DTO's default.
                    If Chkbilled.Checked Then
                        Obj.status = "B"
                        Obj.billremark = billremark
                    End If

                    If Chkdelivered.Checked Then
                        Obj.status = "D"
                        Obj.deliveredremark = deliveredremark
                    End If

                    Obj.vsc_slno = CType(Rptrpatientlist.Items(counter).FindControl("hdnvisitno"), HtmlControls.HtmlInputHidden).Value.Trim()
                    Obj.opn_key = CType(Rptrpatientlist.Items(counter).FindControl("hdnopnkey"), HtmlControls.HtmlInputHidden).Value.Trim()
                    Obj.billuscode = CType(Rptrpatientlist.Items(counter).FindControl("hdnbuscode"), HtmlControls.HtmlInputHidden).Value.Trim()
                    Obj.delivereduscode = CType(Rptrpatientlist.Items(counter).FindControl("hdnduscode"), HtmlControls.HtmlInputHidden).Value.Trim()
                    ' CInt throws on an empty or non-numeric eye code. The outer Catch handles it,
                    ' and no row in the batch is saved.
                    Obj.eye_code = CInt(CType(Rptrpatientlist.Items(counter).FindControl("hdneyecode"), HtmlControls.HtmlInputHidden).Value.Trim())
                    spectacles.Add(Obj)
                End If
            Next

            ' An empty list skips the business call and shows "No changes found." instead.
            If spectacles.Count <> 0 Then
                If BL.SaveStatus(spectacles) Then
                    RunScript("ShowSuccess('Error','Data Saved');")
                    ' Clicking btnShow on the client posts back and reloads the list, so the saved
                    ' statuses appear with the current filters.
                    RunScript("$('#btnShow').click();setdatepicker();")
                End If
            Else
                RunScript("ShowError('Error','No changes found.');")
                RunScript("$('#btnShow').click();setdatepicker();")
            End If
            ' The .btnsav buttons are re-enabled on every completed path, including the catch
            ' below.
            RunScript("$('.btnsav').removeAttr('disabled');")
            Return True

        Catch ex As Exception
            gen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Data not saved');")
            RunScript("$('.btnsav').removeAttr('disabled');")
            Return False
        End Try
    End Function

    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        SaveStatus()
    End Sub
End Class
