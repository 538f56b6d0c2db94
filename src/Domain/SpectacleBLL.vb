Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Data access for emr_spectacle over Npgsql: two readers that go through Fill, and one writer
    ''' that updates a list of rows in a single transaction.
    ''' </summary>
    Public Class SpectacleBLL

        ''' <summary>
        ''' Read once per instance from the "EMR" connection string; each call opens its own
        ''' connection from it.
        ''' </summary>
        Private ReadOnly connectionString As String = ConfigurationManager.ConnectionStrings("EMR").ConnectionString

        ' A hospital's spectacle requests examined from fromDate to toDate, whole days; "Y" in a status flag keeps only the flagged statuses.
        Public Function GetspectacleRequestList(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal outstandingOrder As String, ByVal billed As String, ByVal delivered As String, ByVal hoCode As String) As DataTable
            ' statuses gathers P, B and D for the flags equal to "Y"; any other value, Nothing
            ' included, adds no code.
            Dim statuses As New List(Of String)
            If outstandingOrder = "Y" Then statuses.Add("P")
            If billed = "Y" Then statuses.Add("B")
            If delivered = "Y" Then statuses.Add("D")
            ' An empty statuses array makes cardinality zero, so when no flag is set every status
            ' is kept; otherwise eec_status must be one of the gathered codes. Rows come back by
            ' examination time, then eye code.
            Using cmd As New NpgsqlCommand("SELECT eye_code AS ""EYE_CODE"", eye_date AS ""EYE_DATE"", doc_name, do_code, pt_no, pt_name AS ""ptName"", pt_sex AS ""ptSex"", pt_age AS ""ptAge"", vsc_slno, opn_key, eec_status AS ""EEC_STATUS"", eec_billremark AS ""EEC_BILLREMARK"", eec_deliveredremark AS ""EEC_DELIVEREDREMARK"", eec_billuscode, eec_delivereduscode FROM emr_spectacle" &
                                           " WHERE ho_code = @hoCode AND eye_date >= @fromDate AND eye_date < @toDate AND (cardinality(@statuses) = 0 OR eec_status = ANY(@statuses)) ORDER BY eye_date, eye_code")
                cmd.Parameters.AddWithValue("hoCode", If(hoCode, ""))
                cmd.Parameters.AddWithValue("fromDate", fromDate.Date)
                ' The upper bound is the midnight after toDate, compared with <. With both dates
                ' two days back, a row examined at 23:30 that day is kept, while one examined at
                ' the next midnight is not.
                cmd.Parameters.AddWithValue("toDate", toDate.Date.AddDays(1))
                cmd.Parameters.AddWithValue("statuses", statuses.ToArray())
                ' The command is built without a connection because Fill attaches one.
                Return Fill(cmd)
            End Using
        End Function

        ' Stores each row's status (P when none is given), remarks and user codes in one transaction.
        Public Function SaveStatus(ByVal rows As List(Of SpectacleDto)) As Boolean
            ' One connection and one transaction cover the whole list. If any update throws, the
            ' Using ends without Commit, disposing the transaction rolls every earlier update
            ' back, and the exception goes to the caller.
            Using conn As New NpgsqlConnection(connectionString)
                conn.Open()
                Using tran As NpgsqlTransaction = conn.BeginTransaction()
                    For Each row As SpectacleDto In rows
                        ' A row is found by vsc_slno, opn_key and eye_code together; a DTO that
                        ' matches no row changes nothing and raises no error.
                        Using cmd As New NpgsqlCommand("UPDATE emr_spectacle SET eec_status = @status, eec_billremark = @billremark, eec_deliveredremark = @deliveredremark, eec_billuscode = @billuscode, eec_delivereduscode = @delivereduscode" &
                                                       " WHERE vsc_slno = @vsc_slno AND opn_key = @opn_key AND eye_code = @eye_code", conn, tran)
                            ' An empty or Nothing status is stored as P, so a row with no tick
                            ' goes back to pending.
                            cmd.Parameters.AddWithValue("status", If(String.IsNullOrEmpty(row.status), "P", row.status))
                            ' CObj lets If fall back to DBNull.Value, so a Nothing remark or user
                            ' code sets the column to NULL instead of keeping its old value.
                            cmd.Parameters.AddWithValue("billremark", If(CObj(row.billremark), DBNull.Value))
                            cmd.Parameters.AddWithValue("deliveredremark", If(CObj(row.deliveredremark), DBNull.Value))
                            cmd.Parameters.AddWithValue("billuscode", If(CObj(row.billuscode), DBNull.Value))
                            cmd.Parameters.AddWithValue("delivereduscode", If(CObj(row.delivereduscode), DBNull.Value))
                            cmd.Parameters.AddWithValue("vsc_slno", row.vsc_slno)
                            cmd.Parameters.AddWithValue("opn_key", row.opn_key)
                            cmd.Parameters.AddWithValue("eye_code", row.eye_code)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    tran.Commit()
                End Using
            End Using
            Return True
        End Function

        ' The spectacle prescription written at one examination, with its patient, doctor and date.
        Public Function GetSpectaclePrescription(ByVal eyeCode As Integer) As DataTable
            ' The re_ and le_ columns are the right-eye and left-eye values that
            ' SpectaclePrescription lays out by those prefixes; an unknown eyeCode gives a table
            ' with no rows.
            Using cmd As New NpgsqlCommand("SELECT pt_no, pt_name, doc_name, eye_date, re_sph, re_cyl, re_axis, re_add, le_sph, le_cyl, le_axis, le_add FROM emr_spectacle WHERE eye_code = @eye_code")
                cmd.Parameters.AddWithValue("eye_code", eyeCode)
                Return Fill(cmd)
            End Using
        End Function

        ''' <summary>
        ''' The data adapter opens the closed connection for the fill and closes it again, so Fill
        ''' never opens it itself.
        ''' </summary>
        Private Function Fill(ByVal cmd As NpgsqlCommand) As DataTable
            Dim dt As New DataTable
            Using conn As New NpgsqlConnection(connectionString)
                cmd.Connection = conn
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

    End Class

End Namespace
