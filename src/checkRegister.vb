' Builds a check register of memos for one month and week or for a date range from an OleDb
' database, shows it in the dg1 grid with per-column and per-row totals, and can export, sum,
' print or convert it into a sales register. createCheckRegTable rebuilds SaleRegTemp with one
' text column per commodity, copies the same memo rows into SaleRegTemp and checkReg, writes each
' memo's commodity quantities, adds dealers without a memo, then loads SaleRegTemp into the grid.
' rd1 (month and week) and rd2 (date range) choose the filter in every query, and the combo boxes
' and date pickers switch them. Handlers reuse the st, adp, cmd and cn members, so each rebuilds
' its command before running it and closes the connection when done.
Imports System.Data.OleDb
Imports System.Text
Public Class checkRegister
    ''' <summary>
    ''' Month labels at indexes 1 to 12 in April-to-March order, filled in checkRegister_Load; index
    ''' 0 is not used.
    ''' </summary>
    Dim mon(12) As String
    ''' <summary>
    ''' Releases an Excel COM object and then forces a garbage collection so the Excel process can
    ''' end. A failed release is caught and ignored. Setting obj to Nothing clears only this ByVal
    ''' copy, not the caller's variable.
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
    ''' Exports the grid to a new Excel workbook. Headers go in row 1 and grid row j goes in sheet
    ''' row j+2. The file is saved as report.xls, resolved against the current working directory,
    ''' and is then opened in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim app As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
        wb = app.Workbooks.Add(misValue)
        ws = wb.Sheets("sheet1")
        Dim i, j As Integer
        For i = 0 To dg1.ColumnCount - 1
            ws.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next
        ' Stops at RowCount - 2 so the grid's trailing new-row line is left out. With 10 grid
        ' rows, j runs 0 to 8 and nine data rows are written.
        For j = 0 To dg1.RowCount - 2
            For k As Integer = 0 To dg1.ColumnCount - 1
                ws.Cells(j + 2, k + 1) = dg1(k, j).Value.ToString()
            Next
        Next
        ws.SaveAs(reportPath)
        Finally
            ' The Finally closes the workbook without saving again and quits Excel, even when a
            ' cell write fails, so no Excel instance is left running.
            If wb IsNot Nothing Then wb.Close(False)
            app.Quit()
            releaseObject(app)
            releaseObject(wb)
            releaseObject(ws)
        End Try
        ' Reached only when the export finished, because an exception leaves the handler after the
        ' Finally. The path is quoted so a folder name with spaces stays one argument.
        MsgBox("You can find the file report.xls")
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub
    ''' <summary>
    ''' Adds up the selected grid cells and lists each value with the total in a Sum_Display window.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        'Get the count of selected cells.
        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then
            'Display the number of selected cells.
            MessageBox.Show("No of cells selected=" & selectedCellCount)
            ' When every cell is selected, only the count is shown and nothing is summed.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try
                    'Iterate through the selected cells and display their values.
                    Dim SelectedCells As StringBuilder = New StringBuilder
                    Dim tSum As Double
                    tSum = 0.0
                    For i As Integer = 0 To selectedCellCount - 1
                        SelectedCells.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' CDbl throws on an empty or non-numeric cell. The Catch then shows
                        ' "Invalid Data." and no window opens.
                        tSum = tSum + CDbl(dg1.SelectedCells(i).Value.ToString)
                        SelectedCells.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals as text, and the text is converted back into
                    ' the Double. For example, 1.234567 becomes 1.23457.
                    tSum = Format(tSum, "0.00000")
                    SelectedCells.Append("Total:(" & selectedCellCount & ") = " &
                                         tSum)
                    Dim N As New Sum_Display
                    N.t1.Text = SelectedCells.ToString
                    N.Text = "Selected Cells Values."
                    N.Show()
                    N.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills cMon with the twelve months of the current April-to-March year, each label followed by
    ''' its calendar year.
    ''' </summary>
    Private Sub checkRegister_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mon(1) = "Apr."
        mon(2) = "May."
        mon(3) = "Jun."
        mon(4) = "Jul."
        mon(5) = "Aug."
        mon(6) = "Sep."
        mon(7) = "Oct."
        mon(8) = "Nov."
        mon(9) = "Dec."
        mon(10) = "Jan."
        mon(11) = "Feb."
        mon(12) = "Mar."
        cMon.Items.Clear()
        Dim y, m As Integer
        ' Format returns text that is converted back to Integer, so y and m end up as plain
        ' numbers.
        y = Format(Now.Date.Year, "0000")
        m = Format(Now.Date.Month, "00")
        ' January to March belong to the year that began the previous April. In month 2 of year Y,
        ' y becomes Y-1, so the list runs Apr.(Y-1) to Dec.(Y-1) and then Jan.Y to Mar.Y.
        If m < 4 Then y = y - 1
        For i = 1 To 12
            ' Index 10 is January, where the calendar year moves forward by one.
            If i = 10 Then y = y + 1

            cMon.Items.Add(mon(i) & y)

        Next

    End Sub

    ''' <summary>
    ''' Checks the inputs and rebuilds the register. Month-and-week mode needs both a month and a
    ''' week, and at least one mode must be chosen.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If rd1.Checked Then
                If cWee.Text = "" Or cMon.Text = "" Then MsgBox("  Month or Week Not Given.") : Exit Sub
            End If
            If rd1.Checked = False And rd2.Checked = False Then MsgBox(" Option Not Selected.") : Exit Sub

            Me.Cursor = Cursors.WaitCursor
            createCheckRegTable()
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            ' Runs even after an Exit Sub inside the Try, so the connection is closed and the
            ' cursor is restored on every path.
            cn.Close() : Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds SaleRegTemp and refills checkReg for the chosen period, then shows SaleRegTemp in
    ''' the grid with a totals row and a TotalQty column.
    ''' </summary>
    Sub createCheckRegTable()
        Try
            ds1 = New DataSet

            ' Binding an empty dataset first clears the previous report from the grid while the
            ' rebuild runs.
            dg1.DataSource = ds1
            Dim Xp As String
            ' Xp is the period label stored in every row's MonthWeek column, either "month, week"
            ' or "start to end".
            If rd1.Checked = True Then Xp = cMon.Text & ", " & cWee.Text Else Xp = dp1.Text & " to " & dp2.Text
            st = "select   Commodity from Commo  order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim nComm As Integer
            ' Every commodity name becomes a column of SaleRegTemp, so the register gets one
            ' column per commodity, in alphabetical order.
            nComm = adp.Fill(ds1, "cha")
            ' With no commodities there are no columns to build, so the rebuild stops here; the
            ' Finally still closes the connection.
            If nComm = 0 Then MsgBox(" Not Created Advise List.") : Exit Sub
            ' An open connection is closed and reopened, so the commands below always start on a
            ' freshly opened connection.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close() : cn.Open()
            End If
            Try
                ' Errors from the drop are ignored, so a SaleRegTemp that does not exist yet does
                ' not stop the rebuild.
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' checkReg is emptied, not dropped, so its columns stay as they are. The per-memo
            ' updates below write commodity columns into it and show a message for each memo that
            ' fails.
            st = "delete from checkReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim Sttt As String = ""
            ' The commodity columns are appended as text. For commodities Rice and Sugar the
            ' statement ends "MonthWeek text, Rice text, Sugar text)".
            Sttt = "CREATE TABLE SaleRegTemp(MemoDate  text,MemoNo  number, DealerCode text, Block text, DName text,  MonthWeek text"
            For i = 0 To nComm - 1
                Dim s1 As String
                s1 = ds1.Tables("cha").Rows(i)(0).ToString
                Sttt = Sttt + ", " & s1 & " text"
            Next
            Sttt = Sttt + ")"
            cmd = New OleDbCommand(Sttt, cn)
            cmd.ExecuteNonQuery()

            If rd1.Checked = True Then
                ' OleDb binds '?' markers by position in the order parameters are added: Xp for
                ' the selected label first, then month, then week.
                st = "select  MemoDate, MemoNo, DealerCode, DName, Block, ? from MemoMaster where forMonth=? and forWeek=? order by cdate(MemoDate),DName"
                Sttt = "Insert into SaleRegTemp(MemoDate, MemoNo, DealerCode, DName, Block, MonthWeek) " & st
            Else
                ' In range mode, MonthWeek holds the memo's own month and week, then '*' and the
                ' range. For example: "Apr.Y,2*start to end". The dates are written into the SQL
                ' text and parsed by cdate.
                st = "select  MemoDate, MemoNo, DealerCode, DName, Block,forMonth&','&forWeek&'*'&? from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),DName"
                Sttt = "Insert into SaleRegTemp(MemoDate, MemoNo, DealerCode, DName, Block, MonthWeek) " & st
            End If
            cmd = New OleDbCommand(Sttt, cn)
            cmd.Parameters.AddWithValue("?", Xp)
            If rd1.Checked = True Then
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
            End If
            cmd.ExecuteNonQuery()

            ' The same memo headers go into checkReg, which prin_Click later reads for printing.
            If rd1.Checked = True Then
                st = "select  MemoDate, MemoNo, DealerCode, DName, Block, ? from MemoMaster where forMonth=? and forWeek=? order by cdate(MemoDate),DName"
                Sttt = "Insert into checkReg(MemoDate, MemoNo, DealerCode, DName, Block, MonthWeek) " & st
            Else
                st = "select  MemoDate, MemoNo, DealerCode, DName, Block,forMonth&','&forWeek&'*'&? from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),DName"
                Sttt = "Insert into checkReg(MemoDate, MemoNo, DealerCode, DName, Block, MonthWeek) " & st
            End If
            cmd = New OleDbCommand(Sttt, cn)
            cmd.Parameters.AddWithValue("?", Xp)
            If rd1.Checked = True Then
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
            End If
            cmd.ExecuteNonQuery()
            ' Each memo number is handled once, even though a memo may later gain dealer rows.
            st = "select  distinct MemoNo from SaleRegTemp"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsMemo As New DataSet
            Dim r1 As Integer
            r1 = adp.Fill(dsMemo, "cha")

            For i = 0 To r1 - 1
                Dim mNo As String
                mNo = dsMemo.Tables("cha").Rows(i)(0).ToString
                ' Quantities are summed per commodity within one memo. MemoNo is inserted
                ' unquoted, so it is compared as a number.
                st = "select  Commodity,Sum(Qty),Max(Rate),Sum(Amount) from MemoItem where MemoNo=" & mNo & " group by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rrr As Integer
                rrr = adp.Fill(dsDepo, "cha")

                st = "update SaleRegTemp set "
                Dim cm As String
                cm = ""
                For k = 0 To rrr - 1
                    Dim Comm, qty As String
                    Comm = dsDepo.Tables("cha").Rows(k)(0).ToString
                    qty = dsDepo.Tables("cha").Rows(k)(1).ToString
                    ' Builds one SET clause per commodity. For example, Rice with a quantity of
                    ' 12.5 becomes Rice='12.50000', and clauses are joined with ", ".
                    st = st + cm + Comm + "='" & Format(Val(qty), "0.00000") & "'"
                    cm = ", "
                Next
                st = st + " where MemoNo=" & mNo
                cmd = New OleDbCommand(st, cn)
                Try
                    ' A memo with no items would give an empty SET list, so no update is run for
                    ' it. A failed update is reported, and the loop goes on to the next memo.
                    If rrr > 0 Then cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Memo No " & mNo & " not updated in SaleRegTemp: " & ex.Message)
                End Try
                st = "update checkReg set "
                cm = ""
                For k = 0 To rrr - 1
                    Dim Comm, qty As String
                    Comm = dsDepo.Tables("cha").Rows(k)(0).ToString
                    qty = dsDepo.Tables("cha").Rows(k)(1).ToString
                    st = st + cm + Comm + "='" & Format(Val(qty), "0.00000") & "'"
                    cm = ", "
                Next
                st = st + " where MemoNo=" & mNo
                cmd = New OleDbCommand(st, cn)
                Try
                    If rrr > 0 Then cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Memo No " & mNo & " not updated in checkReg: " & ex.Message)
                End Try
            Next

            If rd1.Checked = True Then
                ' Adds a row for each dealer who had advice items for the month and week but no
                ' memo. The row has MemoDate '*' and no memo number. The five markers take Xp,
                ' month, week, month and week, in that order.
                st = "select '*', DealerCode, Block , DName, ?  from dealer  where DealerCode in ( select DealerCode from MemoAdvItem  where forMonth=? and forWeek=?) and DealerCode not in(select DealerCode from MemoMaster where forMonth=? and forWeek=?)"
                Sttt = "Insert into SaleRegTemp (MemoDate,DealerCode, Block, DName,  MonthWeek) " & st
            Else
                ' In range mode, every dealer without a memo in the range is added, whether or not
                ' the dealer had advice items.
                st = "select '*', DealerCode, Block , DName, ?  from dealer  where DealerCode not in(select DealerCode from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"
                Sttt = "Insert into SaleRegTemp (MemoDate,DealerCode, Block, DName,  MonthWeek) " & st
            End If
            cmd = New OleDbCommand(Sttt, cn)
            cmd.Parameters.AddWithValue("?", Xp)
            If rd1.Checked = True Then
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
            End If
            cmd.ExecuteNonQuery()

            If rd1.Checked = True Then
                st = "select '*', DealerCode, Block , DName, ?  from dealer  where DealerCode in ( select DealerCode from MemoAdvItem  where forMonth=? and forWeek=?) and DealerCode not in(select DealerCode from MemoMaster where forMonth=? and forWeek=?)"
                Sttt = "Insert into checkReg (MemoDate,DealerCode, Block, DName,  MonthWeek) " & st
            Else
                st = "select '*', DealerCode, Block , DName, ?  from dealer  where DealerCode not in(select DealerCode from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"
                Sttt = "Insert into checkReg (MemoDate,DealerCode, Block, DName,  MonthWeek) " & st
            End If
            cmd = New OleDbCommand(Sttt, cn)
            cmd.Parameters.AddWithValue("?", Xp)
            If rd1.Checked = True Then
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
            End If
            cmd.ExecuteNonQuery()

            ' Only the displayed SaleRegTemp loses DealerCode. TotalQty becomes the last column,
            ' which the row-total loop below depends on. The columns are now MemoDate, MemoNo,
            ' Block, DName, MonthWeek, then the commodities from index 5.
            st = "alter table SaleRegTemp drop column DealerCode"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by block,DName"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            ds1.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            Dim roW As Integer
            ' The last grid row is the new-row line, so Rows.Count - 2 is the blank row just added
            ' for the totals.
            roW = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow
            lastRow = dg1.Rows(roW)
            Dim sum1 As Double = 0.0
            Dim sum2 As Double = 0.0
            ' Column 4 is MonthWeek, so the totals row shows its label there, before the commodity
            ' columns.
            lastRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55
            dg1.Columns(1).Width = 55

            lastRow.DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Per-column totals go into the blank row added after the fill. TotalQty is still
            ' empty here, so its total is 0.00000 until the row-total loop below overwrites it.
            For i = 5 To dg1.ColumnCount - 1
                sum1 = 0.0
                ' Cells that are empty or Nothing are skipped, including the new-row line, where
                ' ToString throws and the exception is caught. Val reads text without a leading
                ' number as 0.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            sum1 = sum1 + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next
                lastRow.Cells(i).Value = Format(sum1, "0.00000")
            Next
            sum2 = 0.0
            ' Rows 0 to RowCount-2 include the totals row, so its TotalQty becomes the sum of the
            ' column totals.
            For i = 0 To dg1.RowCount - 2
                sum2 = 0.0
                ' Stops one short of the last column so TotalQty is not added into its own sum.
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            sum2 = sum2 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                Dim xx As String
                xx = Format(sum2, "0.00000")
                ' After the inner loop, p holds its exit value, ColumnCount-1, which is the
                ' TotalQty column. With five commodities the columns are 0 to 10, p runs 5 to 9,
                ' and the sum goes into column 10.
                dg1.Rows(i).Cells(p).Value = xx
                dg1.Rows(i).Cells(p).Style.BackColor = System.Drawing.Color.LightPink
            Next

        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the SaleRegTemp left by the last rebuild without rebuilding it, and recomputes the
    ''' same totals row and TotalQty column. Any error is ignored without a message.
    ''' </summary>
    Private Sub lastRepo_Click(sender As System.Object, e As System.EventArgs) Handles lastRepo.Click
        Try
            st = "select * from SaleRegTemp order by block,DName"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            ds1.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            Dim roW As Integer
            roW = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow
            lastRow = dg1.Rows(roW)
            Dim sum1 As Double = 0.0
            Dim sum2 As Double = 0.0
            lastRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55
            dg1.Columns(1).Width = 55

            lastRow.DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            For i = 5 To dg1.ColumnCount - 1
                sum1 = 0.0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            sum1 = sum1 + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next
                lastRow.Cells(i).Value = Format(sum1, "0.00000")
            Next
            sum2 = 0.0
            For i = 0 To dg1.RowCount - 2
                sum2 = 0.0
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            sum2 = sum2 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' As in createCheckRegTable, p has stepped past the last commodity column onto
                ' TotalQty.
                dg1.Rows(i).Cells(p).Value = Format(sum2, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = System.Drawing.Color.LightPink
            Next

        Catch ex As Exception
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Loads checkReg into the grid and opens SaleReg_PRINT. type and stPrint record which report
    ''' and query are shown. checkReg keeps DealerCode and has no TotalQty or totals row.
    ''' </summary>
    Private Sub prin_Click(sender As System.Object, e As System.EventArgs) Handles prin.Click
        MsgBox(" Use 'Legal' Paper for this Printing.")
        Try
            type = "checkReg"
            Dim ds As New DataSet
            st = "select * from checkReg order by block,DName"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r

            dg1.DataSource = ds
            dg1.DataMember = "INV"
            Dim frm As New SaleReg_PRINT
            frm.Show()

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Choosing a week or a month switches to month-and-week mode, and changing either date
    ''' switches to range mode, so the radio buttons follow the last input used.
    ''' </summary>
    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged
        rd1.Checked = True
        rd2.Checked = False
    End Sub

    Private Sub cMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.SelectedIndexChanged
        rd1.Checked = True
        rd2.Checked = False
    End Sub

    Private Sub dp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp1.ValueChanged
        rd1.Checked = False
        rd2.Checked = True
    End Sub

    Private Sub dp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp2.ValueChanged
        rd1.Checked = False
        rd2.Checked = True
    End Sub

    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click

    End Sub

    ''' <summary>
    ''' Rebuilds SaleReg with one row per memo for the chosen period, fills its commodity quantity
    ''' and amount columns, and opens the print form on it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SaleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Block is stored in TrackNo, and the month and week are joined as "month,week" in
            ' MonthWeek.
            st = "INSERT INTO SaleReg(DealerCode,DealerName,DealerAddress,IndentNoDate,MonthWeek,TrackNo,MemoDate,MemoNo) "
            If rd2.Checked Then
                st = st + "select  DealerCode,Dname,Daddress,IndentNoDate,forMonth&','&forWeek,Block,MemoDate,MemoNo  from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),MemoNo"
            Else
                st = st + "select  DealerCode,Dname,Daddress,IndentNoDate,forMonth&','&forWeek,Block,MemoDate,MemoNo  from MemoMaster where forMonth=? and forWeek=? order by cdate(MemoDate),MemoNo"
            End If
            cmd = New OleDbCommand(st, cn)
            If Not rd2.Checked Then
                cmd.Parameters.AddWithValue("?", cMon.Text)
                cmd.Parameters.AddWithValue("?", cWee.Text)
            End If
            cmd.ExecuteNonQuery()

            ' Every commodity column is first set to 0, so commodities a memo lacks print as 0,
            ' not blank.
            st = "update SaleReg set PHH_RICE_Qty=0,PHH_RICE_Amount=0,PHH_ATTA_Qty=0,PHH_ATTA_Amount=0,PHH_WHEAT_Qty=0,PHH_WHEAT_Amount=0,SPHH_SUGAR_Qty=0,SPHH_SUGAR_Amount=0,AAY_RICE_Qty=0,AAY_RICE_Amount=0,AAY_ATTA_Qty=0,AAY_ATTA_Amount=0,AAY_WHEAT_Qty=0,AAY_WHEAT_Amount=0,AAY_SUGAR_Qty=0,AAY_SUGAR_Amount=0,RKSY_I_RICE_Qty=0,RKSY_I_RICE_Amount=0,RKSY_I_WHEAT_Qty=0,RKSY_I_WHEAT_Amount=0,RKSY_II_RICE_Qty=0,RKSY_II_RICE_Amount=0,RKSY_II_WHEAT_Qty=0,RKSY_II_WHEAT_Amount=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            If rd2.Checked Then
                ' Rows are grouped by memo and commodity and sorted by MemoNo, so each memo's rows
                ' are consecutive. The batching loop below depends on this order.
                st = "select  Commodity,Sum(Qty),Max(Rate),Sum(Amount),MemoNo from MemoItem where MemoNo in(select MemoNo from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) group by MemoNo,Commodity order by MemoNo"
            Else
                st = "select  Commodity,Sum(Qty),Max(Rate),Sum(Amount),MemoNo from MemoItem where MemoNo in(select MemoNo from MemoMaster where forMonth=? and forWeek=?) group by MemoNo,Commodity order by MemoNo"
            End If
            adp = New OleDbDataAdapter(st, cn)
            If Not rd2.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            End If
            dsDepo = New DataSet
            Dim kk As Integer
            kk = adp.Fill(dsDepo, "cha")
            MsgBox("No.of Records=" & kk)
            ' With no item rows the handler stops; the Finally closes the connection and restores
            ' the form.
            If kk = 0 Then MsgBox("No record found.") : Exit Sub
            Me.Cursor = Cursors.WaitCursor

            ' Mb starts at the first memo, so the first row does not flush an empty SET list.
            Dim Mm, Mb As Long
            Mm = dsDepo.Tables("cha").Rows(0)(4).ToString
            Mb = dsDepo.Tables("cha").Rows(0)(4).ToString
            Dim nst, mat As String
            nst = ""
            mat = ""
            For k = 0 To kk - 1
                ' The form stays disabled while the rows are processed, and DoEvents keeps the
                ' window responsive. The Finally enables it again.
                Me.Enabled = False
                System.Windows.Forms.Application.DoEvents()
                Dim comm, qty, amount As String
                comm = dsDepo.Tables("cha").Rows(k)(0).ToString
                qty = dsDepo.Tables("cha").Rows(k)(1).ToString
                amount = Format(Val(dsDepo.Tables("cha").Rows(k)(3).ToString), "0.00")
                Mm = dsDepo.Tables("cha").Rows(k)(4).ToString
                ' A change of memo flushes the SET list built for the previous memo. For rows
                ' (RICE, M1), (ATTA, M1), (RICE, M2), the third row runs one update for M1 with
                ' both commodities, then starts M2's list.
                If Mm <> Mb Then
                    st = "Update SaleReg set " & nst & " where MemoNo=" & Mb
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    mat = ""
                    nst = ""
                End If

                ' Commodity names form column names such as RICE_Qty and RICE_Amount, so a
                ' commodity needs matching _Qty and _Amount columns in SaleReg. Amounts are
                ' rounded to two decimals, and quantities are used as they are.
                nst = nst & mat & comm & "_Qty=" & qty & "," & comm & "_Amount=" & amount
                mat = ","
                Mb = Mm
            Next
            ' The last memo is never followed by a change of memo, so its list is flushed here.
            st = "Update SaleReg set " & nst & " where MemoNo=" & Mb
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.Default

            ' Keeps only the last four digits of each memo number. For example, 123456 becomes
            ' 3456.
            st = "Update SaleReg set MemoNo=(MemoNo mod 10000) "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            type = "newsale"
            ' The period text always comes from the date pickers, even in month-and-week mode.
            period = "From " & dp1.Text & " To " & dp2.Text

            Dim rbStr As String
            ' Every row gets the period text in NoOfHead, and its IndentNoDate is replaced by the
            ' month text.
            rbStr = "update SaleReg set NoOfHead=?,IndentNoDate=?"
            cmd = New OleDbCommand(rbStr, cn)
            cmd.Parameters.AddWithValue("?", period)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.ExecuteNonQuery()

            Dim ds As New DataSet
            st = "select * from SaleReg order by DealerName,MemoNo"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"

            Dim frm As New SaleReg_PRINT
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try
    End Sub

End Class
