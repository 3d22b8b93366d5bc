' Records quantity transfers of a commodity from the database reached through cn into a commodity
' in a second database reached through the RationAddi ODBC DSN, and lists, deletes, totals and
' exports those transfers. Each transfer touches four places: the source commodity's per-date
' table (OutTransfer, ToCommo) and the TransferQty log on one side, and the target commodity's
' per-date table (InTransfer, FromCommo) and the ReceiveQty log on the other. Saving writes the
' receiving side first through addiUpdate and reverses it with addiUpdate("delete") if the sending
' side fails; deleting runs the pair in the opposite order and re-saves on failure. The methods
' share the st, adp, ds1, r and cmd fields, so each call overwrites what the previous one left
' there. Quantities are typed into three boxes, combined as whole + (middle*1000 + last)/100000,
' and split back the same way for display.
Imports System.Data.OleDb
Public Class TransferQ

    ''' <summary>
    ''' Drops the runtime-callable wrapper for a COM object so references held here don't keep the
    ''' Excel process alive. Any exception is swallowed so one failed release doesn't stop the next,
    ''' and GC.Collect runs after every call.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing

        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Brackets a commodity name for use as a table name in built SQL, e.g. "Rice" becomes
    ''' "[Rice]". Nothing, or a name holding [ or ], is refused with ArgumentException because a
    ''' bracket inside would end the quoted identifier early; the callers' Try blocks turn that into
    ''' a message.
    ''' </summary>
    Private Function QuoteTable(ByVal name As String) As String
        If name Is Nothing OrElse name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid commodity name.")
        End If
        Return "[" & name & "]"
    End Function
    ''' <summary>
    ''' Writes the grid's header texts into row 1 of a new workbook and each data row below it,
    ''' saves the workbook as report.xls in the current working directory, then opens it in Excel.
    ''' The Finally closes and quits Excel even when writing fails; in that case the exception
    ''' propagates and the message and launch after the Try are skipped.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim i As Integer
        Dim j As Integer

        xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        ' GetFullPath resolves against the current directory, so the same absolute path is used
        ' for saving and for the launch argument.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")

            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' RowCount - 2 stops before the grid's last row, the same row dg1_CellClick refuses.
            ' Worksheet rows and columns are 1-based, hence i + 2 (row 1 holds the headers) and j
            ' + 1.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                Next
            Next

            xlWorkSheet.SaveAs(reportPath)
        Finally
            ' Close(False) discards the workbook without a save prompt because SaveAs has already
            ' written the file. The check is needed because Add may have failed before xlWorkBook
            ' was assigned.
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
            xlApp.Quit()

            ' Each release is independent of the others because releaseObject catches its own
            ' exceptions.
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
        End Try

        MsgBox("You can find the file report.xls")
        ' The path is wrapped in double quotes so a directory containing spaces reaches Excel as
        ' one argument.
        Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    ''' <summary>
    ''' Checks that the RationAddi DSN points at a database whose directory contains "Addi". It then
    ''' fills the From list from Commo through cn and the To list from Commo through the RationAddi
    ''' DSN, and finally prepares a new entry via tnew_Click.
    ''' </summary>
    Private Sub TransferQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn1 As New OleDbConnection("Dsn=RationAddi")
        cn1.Open()
        st = cn1.Database
        cn1.Close()
        Dim tt = 0
        Dim lval As Integer
        ' Leaves lval at the index of the last backslash. For a Database value like
        ' C:\Soft\Addi\data.mdb, st1 becomes C:\Soft\Addi, which is the part that is tested for
        ' "Addi".
        For i = 0 To st.Length - 1
            If st.Substring(i, 1) = "\" Then
                tt = tt + 1
                lval = i
            End If
        Next
        Dim st1 As String
        st1 = st.Substring(0, lval)
        Dim st2 As String = Environment.CurrentDirectory
        If st1.Contains("Addi") = False Then
            MsgBox("Not Matching Additional Database with Program." & Environment.NewLine & "Please Read ODBC Manual and Change Additional DataBase Path from Control Panel." + Environment.NewLine & Environment.NewLine + "DataBase=" & st & Environment.NewLine & "Program Path=" & st2 & Environment.NewLine & "DataBase Path=" & st1)
            Close()
        End If
        ' Fill opens and closes a closed connection by itself, so cn can be closed before the
        ' adapters run.
        cn.Close()
        Try
            st = "select Commodity from Commo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' r holds the row count returned by Fill and bounds the loop that copies names into
            ' the list.
            r = adp.Fill(ds1, "cha")
            cnamF.Items.Clear()
            For i = 0 To r - 1
                cnamF.Items.Add(ds1.Tables("cha").Rows(i)(0))
            Next
            ' The second list is read through its own connection to the RationAddi DSN, so From
            ' names come from one database and To names from the other.
            Dim cn2 As New OleDbConnection("Dsn=RationAddi")
            Dim da2 As New OleDbDataAdapter
            st = "select Commodity from Commo order by commodity"
            da2 = New OleDbDataAdapter(st, cn2)
            ds1 = New DataSet
            r = da2.Fill(ds1, "cha")
            cnamT.Items.Clear()
            For i = 0 To r - 1
                cnamT.Items.Add(ds1.Tables("cha").Rows(i)(0))
            Next
            ' tnew_Click clears the inputs and proposes the next transfer number.
            tnew_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the current clock time as 24-hour HH:mm:ss whenever the date changes, e.g. 9:05:03
    ''' gives "09:05:03". This is the time stored with a saved transfer.
    ''' </summary>
    Private Sub tdat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdat.ValueChanged
        ttim.Text = Now.TimeOfDay.Hours.ToString("00") + ":" + Now.TimeOfDay.Minutes.ToString("00") + ":" + Now.TimeOfDay.Seconds.ToString("00")

    End Sub

    ''' <summary>
    ''' Clicking the time box refreshes it to the current time in the same format.
    ''' </summary>
    Private Sub ttim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ttim.Click
        ttim.Text = Now.TimeOfDay.Hours.ToString("00") + ":" + Now.TimeOfDay.Minutes.ToString("00") + ":" + Now.TimeOfDay.Seconds.ToString("00")
    End Sub

    Private Sub ttim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttim.TextChanged

    End Sub

    ''' <summary>
    ''' Clears the form, then sets the transfer number to one more than the largest TranNo. On an
    ''' empty table Max yields NULL, whose text matches "", so numbering starts at 1. Any error is
    ''' ignored and leaves the number cleared.
    ''' </summary>
    Private Sub tnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tnew.Click
        lrefresh_Click(sender, e)
        Try
            st = "select max(TranNo) from TransferQty"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0)(0).ToString() = "" Then
                tranNo.Text = 1
            Else
                ' The max value is added to 1 under late binding and stored as an Integer, e.g. 41
                ' gives 42.
                Dim tval As Integer = ds1.Tables("cha").Rows(0)(0) + 1
                tranNo.Text = tval
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads every TransferQty row by date into the grid, shows the row count, and totals column 5
    ''' (the quantity) into the three total boxes. Any failure, including unreadable quantity text,
    ''' shows the same message.
    ''' </summary>
    Private Sub lshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lshow.Click
        Try
            Dim tt, tt1, tt2, tt3 As Double
            ' cdate converts the stored date text inside the query, so rows are ordered by date
            ' rather than by string.
            st = "select * from TransferQty order by cdate(sdate)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            tt = 0
            For i = 0 To r - 1
                tt = tt + CDbl(ds1.Tables("cha").Rows(i)(5).ToString())
            Next
            ' Scales to a whole count of 1/100000 units and splits it: 5.12345 becomes 512345,
            ' giving 5, then 12 (Int(512.345) Mod 100), then 345 (Mod 1000). Rounding first keeps
            ' a value like 5.1234499999 from truncating to 344.
            tt1 = Math.Round(100000 * CDbl(tt))
            totqty11.Text = Format(Int(tt1 / 100000), "0")
            totqty21.Text = Format(Int(tt1 / 1000) Mod 100, "00")
            totqty31.Text = Format(tt1 Mod 1000, "000")
        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try

    End Sub

    ''' <summary>
    ''' Saves a transfer. It validates the inputs, checks that the source commodity is in commo and
    ''' that its own table has rows, and writes the receiving side through addiUpdate. It then
    ''' updates or inserts the source's row for the date and appends the TransferQty record in one
    ''' transaction on cn. addiDone marks the window in which the receiving side is written but the
    ''' sending side is not yet committed, so the catch can undo it.
    ''' </summary>
    Private Sub lsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsave.Click
        Try
            Dim qn1, qn2, qn3, qn4 As Double
            Dim qn As Integer
            Dim normTr As OleDbTransaction = Nothing
            Dim addiDone As Boolean = False
            Try
                ' And binds tighter than Or, so the check fails when the number or either name is
                ' empty, or when all three quantity boxes are empty; one filled quantity box is
                ' enough to pass.
                If tranNo.Text = "" Or cnamF.Text = "" Or cnamT.Text = "" Or qty11.Text = "" And qty21.Text = "" And qty31.Text = "" Then
                    MsgBox("Empty Commodity.")
                    Return
                End If
                st = "select * from commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                ' OLE DB parameters are positional: the "?" names are only placeholders, and the
                ' order of the AddWithValue calls must match the order of the ? marks.
                adp.SelectCommand.Parameters.AddWithValue("?", cnamF.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r = 0 Then
                    MsgBox(cnamF.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                    Return
                End If
                ' Selecting from a missing table throws, and that case is reported the same way as
                ' an empty one.
                Try
                    st = "select * from " & QuoteTable(cnamF.Text)
                    adp = New OleDbDataAdapter(st, cn)
                    ds1 = New DataSet
                    qn = adp.Fill(ds1, "cha")
                    If qn = 0 Then
                        MsgBox(cnamF.Text & "-Commodity has no Opening Balance. At first create.")
                        Return
                    End If
                Catch ex As Exception
                    MsgBox(cnamF.Text & "-Commodity has no Opening Balance. At first create.")
                    Return
                End Try
                qn2 = CDbl(IIf(qty11.Text = "", 0, qty11.Text))
                qn3 = CDbl(IIf(qty21.Text = "", 0, qty21.Text))
                qn4 = CDbl(IIf(qty31.Text = "", 0, qty31.Text))
                ' Combines the boxes into one value: 5, 12 and 345 give 5 + (12000 + 345)/100000 =
                ' 5.12345. The split in lshow_Click and dg1_CellClick only returns the same digits
                ' when the middle box is 0–99 and the last is 0–999.
                qn1 = qn2 + ((qn3 * 1000) + qn4) / 100000

                ' addiUpdate commits on its own connection before the source side starts, so from
                ' here on a failure must be undone explicitly rather than rolled back. It also
                ' overwrites st, ds1 and r, which is why they are rebuilt below.
                If addiUpdate("save", qn1) = 0 Then
                    MsgBox(cnamT.Text & "-Additional Commodity has no Opening Balance or still not created. At first check the Additional commodity.")
                    Return
                End If
                addiDone = True
                st = "select * from " & QuoteTable(cnamF.Text) & " where SDate=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", tdat.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                ' With no row for the date, a new row is inserted with SDate first, zero or empty
                ' balances, qn1 at index 8 (OutTransfer) and the target name at index 9 (ToCommo).
                ' Otherwise the day's OutTransfer is increased and ToCommo is replaced.
                ' ldelete_Click reads back these same two indexes.
                If r = 0 Then
                    st = "insert into " & QuoteTable(cnamF.Text) & " values(?,0,0,0,0,0,0,''," & qn1 & ",?)"
                Else
                    st = "update  " & QuoteTable(cnamF.Text) & "  set OutTransfer=OutTransfer+" & qn1 & ", ToCommo=? where SDate=?"
                End If
                cn.Open()
                normTr = cn.BeginTransaction()

                cmd = New OleDbCommand(st, cn, normTr)
                ' The two branches bind the date and the target name in opposite orders because
                ' the ? marks appear in opposite orders in the two statements.
                If r = 0 Then
                    cmd.Parameters.AddWithValue("?", tdat.Text)
                    cmd.Parameters.AddWithValue("?", cnamT.Text & "-Addi")
                Else
                    cmd.Parameters.AddWithValue("?", cnamT.Text & "-Addi")
                    cmd.Parameters.AddWithValue("?", tdat.Text)
                End If
                r = cmd.ExecuteNonQuery
                ' Zero affected rows means the source write did not happen, so the
                ' already-committed receiving side is reversed before returning, and normTr is
                ' left uncommitted.
                If r = 0 Then
                    MsgBox(cnamF.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                    addiUpdate("delete", qn1)
                    Return
                End If
                ' The log row's columns are TranNo, date, time, source, target and quantity, the
                ' order in which dg1_CellClick reads them back.
                st = "insert into TransferQty  values(?,?,?,?,?," & qn1 & ")"
                cmd = New OleDbCommand(st, cn, normTr)
                cmd.Parameters.AddWithValue("?", tranNo.Text)
                cmd.Parameters.AddWithValue("?", tdat.Text)
                cmd.Parameters.AddWithValue("?", ttim.Text)
                cmd.Parameters.AddWithValue("?", cnamF.Text)
                cmd.Parameters.AddWithValue("?", cnamT.Text)
                cmd.ExecuteNonQuery()
                normTr.Commit()
                ' Cleared right after Commit so that a later exception in this block does not
                ' reverse a transfer that is already committed.
                addiDone = False
                MsgBox(" Successfully Quantity  Transfer Saved.")
                lshow_Click(sender, e)
            Catch ex As Exception
                ' Only failures after the receiving side was written are compensated; earlier ones
                ' occur before this method has written anything.
                If addiDone Then
                    addiUpdate("delete", qn1)
                    MsgBox("Transfer not saved. Check Transfer Number and Commodity.")
                Else
                    MsgBox("Commodity already present.")
                End If
            End Try
        Finally
            ' Runs on every exit, including the early Returns, so cn is closed however the handler
            ' ends.
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies or reverses the receiving half of a transfer in the RationAddi database for cnamT on
    ''' date tdat. "save" adds qn to InTransfer, sets FromCommo and logs a ReceiveQty row in one
    ''' transaction; "delete" subtracts qn and removes the ReceiveQty row by TranNo without a
    ''' transaction. It returns 1 on success, and 0 when a check fails, the operation name is
    ''' unknown, or an exception is caught and shown. It reads the form's fields directly and
    ''' overwrites the shared st, ds1 and r.
    ''' </summary>
    Public Function addiUpdate(ByVal oper As String, ByVal qn As Double) As Integer
        Dim cn1 As New OleDbConnection("Dsn=RationAddi")
        Dim da1 As New OleDbDataAdapter
        Dim cmd1 As New OleDbCommand
        Dim r1 As Integer
        Try
            st = "select * from commo where Commodity=?"
            da1 = New OleDbDataAdapter(st, cn1)
            da1.SelectCommand.Parameters.AddWithValue("?", cnamT.Text)
            ds1 = New DataSet
            r = da1.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(cnamT.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                Return 0
            End If
            Try
                ' A missing table throws, and that case is reported as having no opening balance.
                st = "select * from " & QuoteTable(cnamT.Text)
                da1 = New OleDbDataAdapter(st, cn1)
                ds1 = New DataSet
                r1 = da1.Fill(ds1, "cha")
                If r1 = 0 Then
                    MsgBox(cnamT.Text & " Commodity has no Opening Balance. At first create.")
                    Return 0
                End If
            Catch ex As Exception
                MsgBox(cnamT.Text & " Commodity has no Opening Balance. At first create.")
                Return 0
            End Try
            st = "select * from " & QuoteTable(cnamT.Text) & " where SDate=?"
            da1 = New OleDbDataAdapter(st, cn1)
            da1.SelectCommand.Parameters.AddWithValue("?", tdat.Text)
            ds1 = New DataSet
            r = da1.Fill(ds1, "cha")
            ' The inserted row puts SDate first, five zeros, qn at index 6 (InTransfer), FromCommo
            ' at index 7, then 0 and empty text. The delete branch reads back indexes 6 and 7.
            If oper = "save" Then
                If r = 0 Then
                    st = "insert into " & QuoteTable(cnamT.Text) & " values(?,0,0,0,0,0," & qn & ",?,0,'')"
                Else
                    st = "update  " & QuoteTable(cnamT.Text) & "  set InTransfer=InTransfer+" & qn & ", FromCommo=? where SDate=?"
                End If
                cn1.Open()
                Dim tr1 As OleDbTransaction = cn1.BeginTransaction()
                cmd1 = New OleDbCommand(st, cn1, tr1)
                If r = 0 Then
                    cmd1.Parameters.AddWithValue("?", tdat.Text)
                    cmd1.Parameters.AddWithValue("?", cnamF.Text & "-NFSA")
                Else
                    cmd1.Parameters.AddWithValue("?", cnamF.Text & "-NFSA")
                    cmd1.Parameters.AddWithValue("?", tdat.Text)
                End If
                r = cmd1.ExecuteNonQuery
                ' Returning here skips Commit, so tr1's write is not kept.
                If r = 0 Then
                    MsgBox(cnamT.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                    cn1.Close()
                    Return 0
                End If
                st = "insert into ReceiveQty  values(?,?,?,?,?," & qn & ")"
                cmd1 = New OleDbCommand(st, cn1, tr1)
                cmd1.Parameters.AddWithValue("?", tranNo.Text)
                cmd1.Parameters.AddWithValue("?", tdat.Text)
                cmd1.Parameters.AddWithValue("?", ttim.Text)
                cmd1.Parameters.AddWithValue("?", cnamF.Text)
                cmd1.Parameters.AddWithValue("?", cnamT.Text)
                r = cmd1.ExecuteNonQuery
                ' Committing here makes the receiving side permanent before the caller writes the
                ' sending side.
                tr1.Commit()
                cn1.Close()
            ElseIf oper = "delete" Then
                ' Reversal needs the day's row to exist; without it nothing is changed.
                If r = 0 Then
                    MsgBox("Check Additional Commodity Properly.")
                    Return 0
                End If
                ' The new FromCommo is the stored value with "-NFSA" appended and every occurrence
                ' of the source name removed.
                Dim a As String = ds1.Tables("cha").Rows(0)(7).ToString() + "-NFSA"
                a = a.Replace(cnamF.Text, "")
                ' InTransfer is recomputed from the stored value instead of being decremented in
                ' SQL, e.g. stored 7.5 and qn 2.25 give 5.25. Val reads a leading number and gives
                ' 0 for non-numeric text.
                qn = Val(ds1.Tables("cha").Rows(0)(6).ToString()) - qn
                st = "update  " & QuoteTable(cnamT.Text) & "  set InTransfer=" & qn & ", FromCommo=? where SDate=?"
                cn1.Open()
                cmd1 = New OleDbCommand(st, cn1)
                cmd1.Parameters.AddWithValue("?", a)
                cmd1.Parameters.AddWithValue("?", tdat.Text)
                r = cmd1.ExecuteNonQuery
                If r = 0 Then
                    MsgBox("check Date and " & cnamT.Text)
                    Return 0
                End If
                ' Deleting by TranNo removes every ReceiveQty row with that number.
                st = "delete from ReceiveQty where TranNo=?"
                cmd1 = New OleDbCommand(st, cn1)
                cmd1.Parameters.AddWithValue("?", tranNo.Text.Trim)
                r = cmd1.ExecuteNonQuery
            Else
                ' Any operation other than "save" or "delete" is refused.
                Return 0
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            cn1.Close()
            Return 0
        End Try
        cn1.Close()
        Return 1
    End Function


    ''' <summary>
    ''' Loads the clicked transfer back into the inputs in TransferQty column order and locks the
    ''' quantity boxes, so ldelete_Click works on the stored quantity rather than an edited one.
    ''' </summary>
    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' Header clicks give a row index of -1, and the grid's last row is refused just as the
            ' export skips it.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Return
            End If
            tranNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            tdat.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            ttim.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            cnamF.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            cnamT.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            ' Splits the stored quantity as lshow_Click does, e.g. 2.0005 gives 200050, then 2,
            ' "00" and "050".
            Dim val As Double = 100000 * dg1.Rows(e.RowIndex).Cells(5).Value
            qty11.Text = Format(Int(val / 100000), "0")
            qty21.Text = Format(Int(val / 1000) Mod 100, "00")
            qty31.Text = Format(val Mod 1000, "000")
            qty11.Enabled = False
            qty21.Enabled = False
            qty31.Enabled = False
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub


    ''' <summary>
    ''' Reverses a transfer. After confirmation and the same input check as saving, it confirms that
    ''' the source table has rows and that the transfer number exists. It then reverses the
    ''' receiving side with addiUpdate("delete"), lowers the source day's OutTransfer and removes
    ''' the TransferQty row. If the source update fails, the receiving side is re-applied with
    ''' addiUpdate("save").
    ''' </summary>
    Private Sub ldelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ldelete.Click
        If MessageBox.Show(" Confirm Delete?", "Delete", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Return
        End If
        If tranNo.Text = "" Or cnamF.Text = "" Or cnamT.Text = "" Or qty11.Text = "" And qty21.Text = "" And qty31.Text = "" Then
            MsgBox("Empty Commodity.")
            Return
        End If
        Dim qn1, qn2, qn3, qn4 As Double
        Dim qn As Integer
        qn2 = CDbl(IIf(qty11.Text = "", 0, qty11.Text))
        qn3 = CDbl(IIf(qty21.Text = "", 0, qty21.Text))
        qn4 = CDbl(IIf(qty31.Text = "", 0, qty31.Text))
        qn1 = qn2 + ((qn3 * 1000) + qn4) / 100000
        Try
            st = "select * from " & QuoteTable(cnamF.Text)
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(cnamF.Text & " Opening Balance is not created. Use 'Opening Balance Entry' option to create Opening Balance.")
                Return
            End If
            st = "select * from TransferQty where TranNo=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", tranNo.Text.Trim)
            ds1 = New DataSet
            If adp.Fill(ds1, "cha") = 0 Then
                MsgBox("Transfer Number not found. Select the transfer from the list.")
                Return
            End If

        Catch ex As Exception
            MsgBox(cnamF.Text & " is not Created. Use 'New Commodity' Button to Create the Commodity." & ex.ToString)
            Return
        End Try
        ' qDel keeps the original quantity because qn1 is overwritten below with the new
        ' OutTransfer, and any compensating save must re-add the amount that was removed.
        Dim qDel As Double = qn1
        If addiUpdate("delete", qn1) = 0 Then
            MsgBox(cnamT.Text & "-Additional Commodity has no Opening Balance or still not created. At first check the Additional commodity.")
            Return
        End If
        Try

            st = "select * from " & QuoteTable(cnamF.Text) & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", tdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Check Data Properly.")
                ' Re-saving also writes a fresh ReceiveQty row with the same number, since the
                ' delete removed it.
                addiUpdate("save", qDel)
                Return
            End If
            ' Indexes 9 and 8 are ToCommo and OutTransfer as laid out by the insert in
            ' lsave_Click. The new ToCommo is the stored value with "-Addi" appended and the
            ' target name removed.
            Dim a As String = ds1.Tables("cha").Rows(0)(9).ToString() + "-Addi"
            a = a.Replace(cnamT.Text, "")
            ' For example, a stored OutTransfer of 7.5 minus 2.25 leaves 5.25.
            qn1 = Val(ds1.Tables("cha").Rows(0)(8).ToString()) - qn1
            st = "update  " & QuoteTable(cnamF.Text) & "  set OutTransfer=" & qn1 & ", ToCommo=? where SDate=?"
            ' The Fills above leave cn as they found it, so it is opened here only if it is still
            ' closed.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", a)
            cmd.Parameters.AddWithValue("?", tdat.Text)
            r = cmd.ExecuteNonQuery
            If r = 0 Then
                MsgBox("check Date and " & cnamF.Text)
                addiUpdate("save", qDel)
                Return
            End If
        Catch ex As Exception
            MsgBox(cnamF.Text & ex.ToString)
            addiUpdate("save", qDel)
            cn.Close()
            Return
        End Try
        ' Reached only after both balance updates succeeded; the Finally closes cn whether or not
        ' the log row is removed.
        Try
            st = "delete from TransferQty where TranNo=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", tranNo.Text.Trim)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Deleted.")
            lshow_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' Unlocks the quantity boxes that dg1_CellClick locked.
        qty11.Enabled = True
        qty21.Enabled = True
        qty31.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the inputs. The quantity boxes get "0", "00" and "000", which combine to 0 and pass
    ''' the empty check in saving and deleting.
    ''' </summary>
    Private Sub lrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lrefresh.Click
        tranNo.Text = ""
        ttim.Text = ""
        cnamF.Text = ""
        cnamT.Text = ""
        qty11.Text = "0"
        qty21.Text = "00"
        qty31.Text = "000"
        qty11.Enabled = True
        qty21.Enabled = True
        qty31.Enabled = True
    End Sub

    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        ' Counts only the cells currently selected; nothing happens when none are.
        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then
            If (dg1.AreAllCellsSelected(True)) Then

                ' When every cell is selected, only the count is shown, without a total.
                System.Windows.Forms.MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try

                    Dim sb As New System.Text.StringBuilder()
                    Dim sum As Double = 0
                    For i As Integer = 0 To selectedCellCount - 1
                        sb.Append("Item " & (i + 1).ToString & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' Adding the cell text to a number converts it to Double under late
                        ' binding; non-numeric text throws and lands in the "Invalid Data." catch.
                        sum = sum + 0 + dg1.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next

                    ' Format returns text that is converted back to Double, which rounds the total
                    ' to five decimals, e.g. 1.234567 becomes 1.23457.
                    sum = Format(sum, "0.00000")
                    sb.Append("Total:(" & selectedCellCount & ") = " & sum)

                    ' The itemised list and the total are shown in a new Sum_Display window.
                    Dim T = New Sum_Display
                    T.t1.Text = sb.ToString()
                    T.Text = "Selected Cells Values."
                    T.Show()
                    T.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Close()
    End Sub
End Class
