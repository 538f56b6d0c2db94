' Drives the page that start.sh serves in headless Chromium, and seeds and reads its rows in PostgreSQL.
' Each test keeps to a HoCode of its own, so that no test sees another's rows.
Public Class PendingSpectacleIssueTests
    Implements IDisposable

    ''' <summary>
    ''' The base of every page URL the tests open.
    ''' </summary>
    Private Const Site As String = "http://127.0.0.1:8080/EMR/"
    Private Const Database As String = "Host=127.0.0.1;Database=emr;Username=emr;Password=emr"
    Private ReadOnly driver As ChromeDriver
    Private ReadOnly wait As WebDriverWait
    ''' <summary>
    ''' Taken once per test instance, so seeded times and the dates the test expects share one
    ''' midnight, even if the test runs past it.
    ''' </summary>
    Private ReadOnly today As DateTime = DateTime.Today

    Public Sub New()
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--window-size=1300,900")
        driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        wait = New WebDriverWait(driver, TimeSpan.FromSeconds(20))
        ' Partial postbacks rebuild the list, so an element found a moment ago can go stale or
        ' briefly vanish; the wait retries on those exceptions instead of failing.
        wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException), GetType(NoSuchElementException))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Quit closes every window of the browser, including a prescription window that a test
        ' opened.
        driver.Quit()
    End Sub

    ''' <summary>
    ''' Each value becomes a positional parameter, so the SQL uses $1, $2 and so on, in the order
    ''' the values are given.
    ''' </summary>
    Private Sub Execute(sql As String, ParamArray values As Object())
        Using conn As New NpgsqlConnection(Database)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For Each value As Object In values
                    cmd.Parameters.Add(New NpgsqlParameter With {.Value = value})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Starts the hospital afresh with one request a patient: ("name", examined at, status).
    Private Sub Seed(hoCode As String, firstEyeCode As Integer, ParamArray rows As Object())
        ' Clearing the hospital first lets a test run again on top of its own earlier rows.
        Execute("DELETE FROM emr_spectacle WHERE ho_code = $1", hoCode)
        ' rows comes in threes, and i \ 3 numbers the patients: with firstEyeCode 1000, the third
        ' patient gets eye_code 1002.
        For i As Integer = 0 To rows.Length - 1 Step 3
            ' vsc_slno, opn_key and pt_no are the eye code with V, K or P in front, so the first
            ' patient seeded from 1800 is P1800. Every row carries the same prescription values.
            Execute("INSERT INTO emr_spectacle (eye_code, ho_code, pt_name, eye_date, eec_status, vsc_slno, opn_key, pt_no, pt_sex, pt_age, do_code, doc_name, re_sph, re_cyl, re_axis, re_add, le_sph, le_cyl, le_axis, le_add)" &
                    " VALUES ($1, $2, $3, $4, $5, 'V' || $1, 'K' || $1, 'P' || $1, 'F', '40 Y', 'D1', 'Ravi Kumar', -1.25, -0.50, 180, 1.50, -2.00, -0.75, 90, 1.75)",
                    firstEyeCode + i \ 3, hoCode, rows(i), rows(i + 1), rows(i + 2))
        Next
    End Sub

    ' status|bill remark|delivered remark|bill user|delivered user, as stored.
    Private Function Stored(eyeCode As Integer) As String
        Using conn As New NpgsqlConnection(Database)
            conn.Open()
            ' coalesce turns NULLs into empty fields, so a row holding only status P reads
            ' "P||||".
            Using cmd As New NpgsqlCommand("SELECT concat_ws('|', eec_status, coalesce(eec_billremark, ''), coalesce(eec_deliveredremark, ''), coalesce(eec_billuscode, ''), coalesce(eec_delivereduscode, '')) FROM emr_spectacle WHERE eye_code = $1", conn)
                cmd.Parameters.Add(New NpgsqlParameter With {.Value = eyeCode})
                Return CStr(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ' The list opens with all statuses, while the page marks both All and Pending checked and the browser shows Pending:
    ' a test that saves picks All, so that the list that Save reloads keeps the saved row.
    Private Sub Open(hoCode As String, Optional userCode As String = "nurse1", Optional pickAll As Boolean = False)
        ' The user and the hospital go in the query string, which is where CheckSession looks for
        ' UserCode.
        driver.Navigate().GoToUrl(Site & "PendingSpectacleIssue.aspx?UserCode=" & userCode & "&HoCode=" & hoCode)
        wait.Until(Function(d) d.FindElement(By.Id("DivPatLst")))
        If pickAll Then driver.FindElement(By.Id("optall")).Click()
    End Sub

    Private Function Patients() As String()
        ' The fifth cell of each data row is the patient name. The names come in list order, which
        ' the query sets as examination time, then eye code.
        Return driver.FindElements(By.CssSelector("#DivPatLst tr.RwData td:nth-child(5)")).Select(Function(cell) cell.Text).ToArray()
    End Function

    Private Function Row(patient As String) As IWebElement
        ' Matches on the fifth cell with whitespace normalized. It throws while the row is absent,
        ' and the wait in WaitForRow ignores that.
        Return driver.FindElement(By.XPath("//tr[@class='RwData'][td[5][normalize-space()='" & patient & "']]"))
    End Function

    ' Waits until the list shows the patient's row bound with this status, its ticks set to match.
    Private Sub WaitForRow(patient As String, status As String)
        ' All three checks are read afresh on each poll. Billed must be ticked for B and D, and
        ' delivered only for D, so P means both are clear.
        wait.Until(Function(d) Row(patient).FindElement(By.CssSelector("input[name$='hdnstatus']")).GetDomProperty("value") = status AndAlso
                       Row(patient).FindElement(By.CssSelector(".billed")).Selected = (status <> "P") AndAlso
                       Row(patient).FindElement(By.CssSelector(".delivered")).Selected = (status = "D"))
    End Sub

    ' Picks a status, sets the dates when given and clicks Show, then waits for the list that comes back.
    Private Sub Show(statusRadio As String, Optional fromDate As DateTime? = Nothing, Optional toDate As DateTime? = Nothing)
        driver.FindElement(By.Id(statusRadio)).Click()
        ' The dates are set through jQuery in the page's day/month/year format rather than typed;
        ' when fromDate is given, toDate must be too.
        If fromDate.HasValue Then driver.ExecuteScript("$('#txtReqFrom').val(arguments[0]); $('#txtReqTo').val(arguments[1]);", fromDate.Value.ToString("dd/MM/yyyy"), toDate.Value.ToString("dd/MM/yyyy"))
        ' Marks the current list. The wait below ends only once a new list has replaced it and no
        ' partial postback is running, so the assertions read the new rows.
        driver.ExecuteScript("$('#DivPatLst').attr('data-old', 'Y');")
        driver.FindElement(By.Id("btnShow")).Click()
        wait.Until(Function(d) CBool(driver.ExecuteScript("return $('#DivPatLst[data-old]').length == 0 && !Sys.WebForms.PageRequestManager.getInstance().get_isInAsyncPostBack();")))
    End Sub

    ' Clicks Save and returns the message of the dialog that answers it.
    Private Function Save() As String
        driver.FindElement(By.Id("btSave")).Click()
        ' Reads only the dialog's content, leaving out its title and button.
        Return DialogText(".ui-dialog-content")
    End Function

    ' The text of the dialog's part (the whole dialog: title, message and button) once it shows.
    Private Function DialogText(Optional part As String = ".ui-dialog") As String
        ' FirstOrDefault gives Nothing while no dialog exists, which keeps the wait polling until
        ' one shows or 20 seconds pass.
        Return wait.Until(Function(d) d.FindElements(By.CssSelector(part)).Select(Function(dialog) dialog.Text).FirstOrDefault())
    End Function

    <Fact>
    Public Sub Open_ListsTheHospitalsRequestsOfToday()
        ' One row is a day old and OPEN-OTHER is another hospital, so only the two requests of
        ' OPEN from today should show, whatever their status.
        Seed("OPEN", 1000, "Asha", today.AddHours(9), "P", "Bina", today.AddHours(10), "D", "Chitra", today.AddDays(-1), "P")
        Seed("OPEN-OTHER", 1010, "Dev", today.AddHours(9), "P")
        Open("OPEN")
        Assert.Equal(today.ToString("dd/MM/yyyy"), driver.FindElement(By.Id("txtReqFrom")).GetDomProperty("value"))
        Assert.Equal(today.ToString("dd/MM/yyyy"), driver.FindElement(By.Id("txtReqTo")).GetDomProperty("value"))
        Assert.Equal({"Asha", "Bina"}, Patients())
    End Sub

    <Fact>
    Public Sub Show_FiltersTheListByStatus()
        Seed("SHOW", 1100, "Asha", today.AddHours(9), "P", "Bina", today.AddHours(10), "B", "Chitra", today.AddHours(11), "D")
        Open("SHOW")
        ' Billed keeps only status B: one row of the three.
        Show("optbilled")
        Assert.Equal({"Bina"}, Patients())
    End Sub

    <Fact>
    Public Sub Save_StoresTheTickedStatusAndShowsIt()
        Seed("SAVE", 1200, "Asha", today.AddHours(9), "P")
        Open("SAVE", pickAll:=True)
        Row("Asha").FindElement(By.CssSelector(".billed")).Click()
        Row("Asha").FindElement(By.CssSelector(".billr")).SendKeys("lens ordered")
        Assert.Equal("Data Saved", Save())
        ' Only the bill user is set, to the user who opened the page, and the delivered fields
        ' stay empty.
        Assert.Equal("B|lens ordered||nurse1|", Stored(1200))
        WaitForRow("Asha", "B")
    End Sub

    <Fact>
    Public Sub Show_KeepsEachStatusAndWholeDaysOfTheRange()
        Seed("RANGE", 1300, "Asha", today.AddHours(9), "P", "Bina", today.AddHours(10), "B", "Chitra", today.AddHours(11), "D",
             "Dev", today.AddDays(-2).AddHours(23.5), "P", "Esha", today.AddDays(-5), "P")
        Open("RANGE")
        Show("optpending")
        Assert.Equal({"Asha"}, Patients())
        Show("optdelivered")
        Assert.Equal({"Chitra"}, Patients())
        ' The row two days back was examined at 23:30, yet a range of just that day keeps it,
        ' because the query runs to the next midnight; the row five days back stays out.
        Show("optall", today.AddDays(-2), today.AddDays(-2))
        Assert.Equal({"Dev"}, Patients())
        Show("optall", today.AddDays(-2), today)
        ' The list is in examination order, so the row two days back comes before today's three.
        Assert.Equal({"Dev", "Asha", "Bina", "Chitra"}, Patients())
    End Sub

    <Fact>
    Public Sub Show_WarnsWhenToDateIsBeforeFromDate()
        Seed("WARN", 1400, "Asha", today.AddHours(9), "P")
        Open("WARN")
        Show("optall", today, today.AddDays(-1))
        ' The dialog's Close button text is dropped, so only the title, message and OK are
        ' compared.
        Assert.Equal("Warning" & vbLf & "To date must be greater than from date" & vbLf & "OK", DialogText().Replace("Close" & vbLf, ""))
    End Sub

    <Fact>
    Public Sub Save_BilledThenDelivered_KeepsBothRemarksAndUsers()
        Seed("BILLDELIVER", 1500, "Asha", today.AddHours(9), "B")
        ' Leaves the row as an earlier billing by nurse1 would have.
        Execute("UPDATE emr_spectacle SET eec_billremark = 'bill 42', eec_billuscode = 'nurse1' WHERE eye_code = $1", 1500)
        ' Opened as nurse2, so the delivered user can be told apart from the bill user.
        Open("BILLDELIVER", "nurse2", True)
        Row("Asha").FindElement(By.CssSelector(".delivered")).Click()
        Row("Asha").FindElement(By.CssSelector(".deliveredr")).SendKeys("handed over")
        Assert.Equal("Data Saved", Save())
        WaitForRow("Asha", "D")
        ' Delivery keeps the bill remark and bill user and adds its own.
        Assert.Equal("D|bill 42|handed over|nurse1|nurse2", Stored(1500))
    End Sub

    <Fact>
    Public Sub Save_UntickingASavedRowSetsItBackToPending()
        Seed("UNTICK", 1600, "Asha", today.AddHours(9), "D")
        Open("UNTICK")
        WaitForRow("Asha", "D")
        ' Clicking billed on a delivered row unticks it; once saved, the row is back at P with
        ' every remark and user cleared.
        Row("Asha").FindElement(By.CssSelector(".billed")).Click()
        Assert.Equal("Data Saved", Save())
        Assert.Equal("P||||", Stored(1600))
        WaitForRow("Asha", "P")
    End Sub

    <Fact>
    Public Sub Save_WithNothingChangedSaysSo()
        Seed("NOCHANGE", 1700, "Asha", today.AddHours(9), "P")
        Open("NOCHANGE")
        ' With no tick or remark changed, Save reports it and the row stays as seeded.
        Assert.Equal("No changes found.", Save())
        Assert.Equal("P||||", Stored(1700))
    End Sub

    <Fact>
    Public Sub Save_RefusedByTheDatabaseSaysSoAndLetsTheUserSaveAgain()
        Seed("REFUSED", 1900, "Asha", today.AddHours(9), "P")
        ' Rejects any status but P for this hospital only, so the update fails in the database
        ' without touching other tests' rows. It is dropped first in case an earlier run left it.
        Execute("ALTER TABLE emr_spectacle DROP CONSTRAINT IF EXISTS refused_in_test, ADD CONSTRAINT refused_in_test CHECK (ho_code <> 'REFUSED' OR eec_status = 'P')")
        Try
            Open("REFUSED", pickAll:=True)
            Row("Asha").FindElement(By.CssSelector(".billed")).Click()
            Assert.Equal("Data not saved", Save())
            ' After the refused save, the Save button must be usable again.
            wait.Until(Function(d) d.FindElement(By.Id("btSave")).Enabled)
        Finally
            ' Dropped in Finally so that a failed assertion does not leave the constraint on the
            ' shared table.
            Execute("ALTER TABLE emr_spectacle DROP CONSTRAINT refused_in_test")
        End Try
        ' The refused update leaves the row as seeded.
        Assert.Equal("P||||", Stored(1900))
    End Sub

    <Fact>
    Public Sub Open_WithoutUserCodeEndsTheSession()
        ' HoCode without UserCode stops the page at the session check.
        driver.Navigate().GoToUrl(Site & "PendingSpectacleIssue.aspx?HoCode=OPEN")
        Assert.Equal("Session expired", driver.FindElement(By.TagName("body")).Text)
    End Sub

    <Fact>
    Public Sub ViewPrescription_OpensTheRowsPrescriptionWithoutPostback()
        Seed("PRESCRIPTION", 1800, "Asha", today.AddHours(9), "P")
        Open("PRESCRIPTION")
        ' The marker survives on the list window only if the button opens a new window without
        ' reloading the list.
        driver.ExecuteScript("window.listMarker = 'kept';")
        Dim list As String = driver.WindowHandles(0)
        Row("Asha").FindElement(By.CssSelector("input[name$='btnview']")).Click()
        wait.Until(Function(d) d.WindowHandles.Count = 2)
        ' The prescription window is whichever handle is not the list's.
        driver.SwitchTo().Window(driver.WindowHandles.First(Function(handle) handle <> list))
        Dim text As String = wait.Until(Function(d) d.FindElement(By.TagName("table"))).Text
        ' The values are Seed's fixed prescription, as the handler prints them.
        Assert.Contains("Right -1.25 -0.50 180 1.50", text)
        Assert.Contains("Left -2.00 -0.75 90 1.75", text)
        Assert.Contains("Asha (P1800)", driver.FindElement(By.TagName("body")).Text)
        driver.SwitchTo().Window(list)
        Assert.Equal("kept", CStr(driver.ExecuteScript("return window.listMarker;")))
    End Sub

    <Fact>
    Public Sub Prescription_OfAnUnknownEyeCodeIsNotFound()
        ' An eye code that no test seeds, with a UserCode so the session check passes and the
        ' handler finds no row.
        driver.Navigate().GoToUrl(Site & "SpectaclePrescription.aspx?EyeCode=987654&UserCode=nurse1")
        Assert.Equal("No prescription found.", driver.FindElement(By.TagName("body")).Text)
    End Sub

End Class
