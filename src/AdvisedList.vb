' Lists, shows, deletes and summarises weekly advice-list rows of the MemoAdvItem table over
' OleDb, identified by a month label such as "Apr." plus a year, a week and a block. Every handler
' reuses the same connection `cn`, query text `st`, adapter `adp` and command `cmd`, and each one
' rebuilds them before use. Each handler also rebinds the single grid `dg1`. The listing handlers
' show "month-week" and block pairs, and clicking one copies them into the month, week and block
' boxes. The show, delete and pivot handlers read those boxes. The pivot handlers rebuild a
' scratch table, MemoAdvItemTem, with one column per commodity and then add totals in the grid.
' The last-report handler and the Excel export reuse whatever those handlers left behind.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class AdvisedList
    ''' <summary>
    ''' `r` holds the row count of the latest Fill and is overwritten by every handler. `i` is a
    ''' form-level field that many of the loops below use as their counter.
    ''' </summary>
    Dim r, i As Integer
    ''' <summary>
    ''' Only `mon` is filled, at indices 1 to 12 and in financial-year order from April to March;
    ''' index 0 stays empty.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String

    ''' <summary>
    ''' Fills the month combo with the twelve months of the current April-to-March year. Each item
    ''' is the month label followed by its four-digit year.
    ''' </summary>
    Private Sub AdvisedList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Dim yr, m As Integer
        ' Format returns text, and the implicit conversion turns it back into an Integer, so `yr`
        ' is the calendar year and `m` is the month number.
        yr = Format(Now.Date.Year, "0000")
        m = Format(Now.Date.Month, "00")
        ' January to March belong to the year that began the previous April. For example, in
        ' February of year Y, m=2, so `yr` becomes Y-1 and the items run from Apr.Y-1 to Mar.Y.
        If (m < 4) Then
            yr = yr - 1
        End If
        For i = 1 To 12
            ' Index 10 is January, so the year steps up by one for January, February and March.
            If (i = 10) Then
                yr = yr + 1
            End If
            ' Every item is exactly 8 characters, 4 for the label and 4 for the year.
            ' dg1_CellClick depends on this when it splits the listing text.
            cMon.Items.Add(mon(i) & yr)

        Next
    End Sub
    ''' <summary>
    ''' Loads the items of one week, month and block into the grid, joined to dealer names, and
    ''' optionally narrows them to a single dealer code.
    ''' </summary>
    Sub showItem(ByVal cmo As String, ByVal cwe As String, ByVal dco As String, ByVal bl As String)

        Try


            ' An empty dealer code picks the query without the DealerCode condition. Button2_Click
            ' always passes an empty code.
            If (dco = "") Then
                st = "select m.DealerCode,Dname,  Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from MemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  forWeek=? and forMonth=? and m.Block=? order by 1"
            Else
                st = "select m.DealerCode,Dname, Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from MemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  m.DealerCode=? and forWeek=? and forMonth=? and m.Block=? order by 1"
            End If
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb binds "?" placeholders by position, so the dealer code must be added first and
            ' then week, month and block, in the order the chosen query names them.
            If (dco <> "") Then
                adp.SelectCommand.Parameters.AddWithValue("?", dco)
            End If
            adp.SelectCommand.Parameters.AddWithValue("?", cwe)
            adp.SelectCommand.Parameters.AddWithValue("?", cmo)
            adp.SelectCommand.Parameters.AddWithValue("?", bl)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            ' Column 7 is FromDate. When no rows come back, Rows(0) throws and the catch shows "No
            ' Advice List Available.", so an empty week always ends in that message.
            cSCF.Text = dsDepo.Tables("cha").Rows(0).Item(7).ToString
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"

        Catch ex As Exception
            MsgBox("No Advice List Available." & Environment.NewLine & ex.ToString)

        End Try
    End Sub

    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        ' Adds up the selected grid cells and lists them one by one in a Sum_Display form. When
        ' every cell is selected it only reports the count.
        Dim NumCellsSelected As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If NumCellsSelected > 0 Then
            MessageBox.Show("No of cells selected=" & NumCellsSelected)
            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & NumCellsSelected, "Selected Cells")
            Else
                Try
                    Dim count As Integer
                    Dim buildString As New System.Text.StringBuilder

                    Dim sum As Double = 0
                    For count = 0 To NumCellsSelected - 1

                        buildString.Append("Item " & count + 1 & " : " & dg1.SelectedCells(count).Value.ToString)
                        ' The cell text is converted implicitly to Double. Text that is not
                        ' numeric, or a cell whose value is Nothing, throws, and the catch reports
                        ' "Invalid Data.".
                        sum = sum + dg1.SelectedCells(count).Value.ToString
                        buildString.Append(Environment.NewLine)

                    Next
                    ' Format gives back text, which is converted back to Double, so the sum is
                    ' rounded to five decimals before it is shown.
                    sum = Format(sum, "0.00000")
                    buildString.Append("Total:(" & NumCellsSelected & ") = " & sum)
                    Dim message As New Sum_Display()
                    message.t1.Text = buildString.ToString
                    message.Text = "Selected Cells Values."
                    message.Show()
                    'Show the message dialog box
                    message.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If

        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binding an empty DataSet clears the grid, and blanking the month and week forces the user to
    ''' pick a list again.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Dim ds As DataSet = New DataSet()
        dg1.DataSource = ds
        cMon.Text = ""
        cWee.Text = ""
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog blocks until the dialog closes, so Dispose runs only after the user has
        ' finished with it.
        Dim f As SetOpening = New SetOpening()
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' All three of month, week and block are required, because showItem filters on each of
            ' them.
            If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then
                MsgBox("Empty Week Data.")
                Exit Sub
            End If

            ' The empty dealer argument makes showItem list the whole block for that week.
            showItem(cMon.Text, cWee.Text, "", dblo.Text)

        Catch ex As Exception
            MsgBox("Duplicate Week or Empty Data or Improper Data Enter. Check Properly.")
        Finally

        End Try
    End Sub

    Private Sub advLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advLoad.Click

        Try
            ' The Week column is the month label, a hyphen and the week, the same text
            ' dg1_CellClick later splits. Both FromDate and the two picker texts go through cdate,
            ' so the range is compared as dates, not as text.
            st = "select distinct(forMonth&'-'&forWeek) as Week,Block  from MemoAdvItem where cdate(FromDate) between cdate(?) and cdate(?)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' The grid is already bound, so an empty result still shows the column headers
            ' together with the message.
            If (r = 0) Then
                MsgBox("No Record Available.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Releases the COM object behind an interop reference so the Excel process can end.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing

        Finally
            ' The forced collection runs whether or not ReleaseComObject succeeded.
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Wraps a commodity name in brackets so it can serve as a column identifier in generated SQL,
    ''' since column names cannot be passed as parameters. For example, RICE becomes [RICE]. A name
    ''' that contains a bracket would end the identifier early, so it is refused; inside
    ''' ShowAL_Click or showAll_Click this exception lands in their "Selection Error" catch.
    ''' </summary>
    Private Function QuoteColumn(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid commodity name: " & name)
        End If
        Return "[" & name & "]"
    End Function
    ''' <summary>
    ''' Copies the grid's header texts and cell texts into a new workbook and saves it as
    ''' report.xls. It then closes Excel and opens the saved file in a fresh Excel process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim iColumn As Integer
        Dim iRow As Integer
        Dim missValue As Object = System.Reflection.Missing.Value
        Dim excel As excel.Application
        Dim wBook As excel.Workbook = Nothing
        Dim wSheet As excel.Worksheet = Nothing
        ' The file name is resolved against the process's current working directory, and the final
        ' message and the launch use that same path.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")

        excel = New excel.Application()
        Try
        wBook = excel.Workbooks.Add(missValue)
        wSheet = wBook.Sheets("sheet1")

        'header
        For iColumn = 0 To dg1.ColumnCount - 1

            ' Excel cells are 1-based, so grid column 0 goes to sheet column 1, and row 1 holds
            ' the headers.
            wSheet.Cells(1, iColumn + 1) = dg1.Columns(iColumn).HeaderText
        Next
        'rows
        For iRow = 0 To dg1.RowCount - 2
            For iColumn = 0 To dg1.ColumnCount - 1
                ' Data starts at sheet row 2. The outer loop stops at RowCount - 2, which leaves
                ' out the grid's new-row line; its cells hold Nothing and would throw on ToString.
                wSheet.Cells(iRow + 2, iColumn + 1) = dg1.Item(iColumn, iRow).Value.ToString
            Next
        Next
        ' Missing.Value fills every optional SaveAs argument with its default.
        wSheet.SaveAs(reportPath, missValue, missValue, missValue, missValue, missValue, missValue, missValue, missValue, missValue)
        Finally
            ' The workbook is closed without saving again and Excel is quit before the references
            ' are released. This runs even when filling or saving throws, and in that case the
            ' exception still leaves the handler afterwards, skipping the message and the launch.
            If wBook IsNot Nothing Then wBook.Close(False)
            excel.Quit()

            releaseObject(excel)
            releaseObject(wBook)
            releaseObject(wSheet)
        End Try

        MsgBox("You can find the file report.xls")
        ' The path is wrapped in quotes so that a folder name containing spaces reaches Excel as a
        ' single argument.
        Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

    End Sub

    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        Try
            ' Lists every distinct month-week and block pair with no date filter.
            ' deleAdvList_Click also calls this to refresh the listing after a delete.
            st = "select distinct(forMonth&'-'&forWeek) as Week,Block   from MemoAdvItem"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"

            If (r = 0) Then
                MsgBox("No Record Available.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim f As AdvisedEntry = New AdvisedEntry()
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub deleAdvList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleAdvList.Click

        ' The confirmation comes before the empty-field check, so a confirmed delete with missing
        ' data still stops without touching the table.
        If MessageBox.Show(" Confirm Delete Advice List? Master and Item data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
          MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If

        Try
            cn.Open()

            ' Removes every MemoAdvItem row of that week, month and block. The parameters are
            ' added as week, month, block to match the placeholder order.
            st = "delete from  MemoAdvItem where forWeek=? and forMonth=? and Block=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cWee.Text)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.ExecuteNonQuery()
            MsgBox("Deleted Successfully.")
            ' Reuses the full listing so the deleted pair disappears from the grid. The Fill there
            ' runs on the connection that is already open, which the Finally closes.
            allMemo_Click(sender, e)

        Catch ex As Exception
            MsgBox("Duplicate Week or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a dealer-by-commodity table for one week, month and block in MemoAdvItemTem and shows
    ''' it with column totals and per-dealer totals. Per-dealer totals are split into all items,
    ''' ATTA, RICE and WHEAT.
    ''' </summary>
    Private Sub ShowAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAL.Click
        Try
            If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then
                MsgBox("Empty Week Data.")
                Exit Sub
            End If

            Dim dsDealer As DataSet
            Dim nCom, nDea As Integer

            dsDealer = New DataSet
            ds1 = New DataSet
            dg1.DataSource = ds1
            dg1.Refresh()

            cn.Open()
            Try
                ' The scratch table is rebuilt on every run. A failed drop, for example when the
                ' table does not exist yet, is ignored on purpose.
                st = "drop table MemoAdvItemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' The sorted distinct commodities become the scratch table's columns, in alphabetical
            ' order after the five fixed columns.
            st = "select  distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
            ds1 = New DataSet
            nCom = adp.Fill(ds1, "cha")

            ' With no commodities there is nothing to pivot; the Finally closes the connection
            ' again, which is harmless.
            If nCom = 0 Then
                MsgBox(" No Advice List of this week.")
                cn.Close()
                Exit Sub
            End If
            Dim arr(nCom), sr, srD, srdN, br, sDT, qt, kd, bl As String

            sr = ""
            ' With commodities ATTA and RICE, the statement ends as "..., DealerName text, [ATTA]
            ' text, [RICE] text)".
            sr = "CREATE TABLE MemoAdvItemTem(forMonth  text, forWeek text(10), Block text, DealerCode text, DealerName text"

            For i = 0 To nCom - 1
                qt = ds1.Tables("cha").Rows(i).Item(0).ToString
                arr(i) = ds1.Tables("cha").Rows(i).Item(0).ToString

                sr = sr & ", " & QuoteColumn(qt) & " text"
            Next
            sr = sr & ")"

            cmd = New OleDbCommand(sr, cn)
            cmd.ExecuteNonQuery()

            ' Each distinct dealer of the week becomes one row of the scratch table.
            st = "select  distinct DealerCode from MemoAdvItem where forWeek=? and forMonth=? and Block=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
            ds1 = New DataSet
            nDea = adp.Fill(ds1, "cha")

            For i = 0 To nDea - 1
                kd = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' The inner join with Dealer drops items whose dealer code has no Dealer row. A
                ' dealer left with no rows is skipped.
                st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? and MemoAdvItem.Block=? order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", kd)
                adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
                dsDealer = New DataSet
                r = adp.Fill(dsDealer, "cha")
                If r = 0 Then
                    Continue For
                End If
                ' Columns 7 and 8 are NoOfWeek and FromDate. They are overwritten for each dealer,
                ' so the boxes end up showing the values of the last dealer that had rows.
                noWee.Text = dsDealer.Tables("cha").Rows(0).Item(7).ToString
                cSCF.Text = dsDealer.Tables("cha").Rows(0).Item(8).ToString

                br = dsDealer.Tables("cha").Rows(0).Item(0).ToString
                sDT = dsDealer.Tables("cha").Rows(0).Item(1).ToString
                bl = dsDealer.Tables("cha").Rows(0).Item(2).ToString
                srdN = dsDealer.Tables("cha").Rows(0).Item(4).ToString
                ' Month, week, block and name are taken from the dealer's first item row, and the
                ' commodity columns stay null until the update below.
                st = "insert into MemoAdvItemTem(forMonth, forWeek, Block, DealerCode, DealerName) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", br)
                cmd.Parameters.AddWithValue("?", sDT)
                cmd.Parameters.AddWithValue("?", bl)
                cmd.Parameters.AddWithValue("?", kd)
                cmd.Parameters.AddWithValue("?", srdN)
                cmd.ExecuteNonQuery()

                ' `sr` is empty before the first assignment and ", " after it, which yields for
                ' example "update MemoAdvItemTem set [ATTA]='2.50000', [RICE]='1.00000' where
                ' DealerCode=?".
                st = "update MemoAdvItemTem set "
                sr = ""
                For k = 0 To r - 1
                    srD = dsDealer.Tables("cha").Rows(k).Item(5).ToString
                    srdN = dsDealer.Tables("cha").Rows(k).Item(6).ToString
                    ' Val reads the leading numeric part of the quantity text, or 0 if there is
                    ' none. The five-decimal result is written as a quoted literal because the
                    ' commodity columns are text.
                    st = st & sr & QuoteColumn(srD) & "='" & Format(Val(srdN), "0.00000") & "'"
                    sr = ", "
                Next

                st = st & " where DealerCode=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", kd)
                cmd.ExecuteNonQuery()
            Next

            ' The four total columns are appended after the commodity columns. The row-total loop
            ' below finds them by counting back from the last column.
            st = "alter table MemoAdvItemTem add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "alter table MemoAdvItemTem add column TotalAtta number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "alter table MemoAdvItemTem add column TotalRice number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "alter table MemoAdvItemTem add column TotalWheat number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The fixed columns come first: forMonth, forWeek, Block, DealerCode, DealerName. The
            ' commodity columns start at index 5.
            st = "select * from MemoAdvItemTem order by DealerName"

            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            If (r = 0) Then
                MsgBox("No Record Available.")
            End If

            ' The blank row added after the fill shows the column totals.
            Dim newRow As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim tA, tV As Double
            ' Column 4 is DealerName, so the label sits just left of the first commodity total.
            newRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55
            dg1.Columns(1).Width = 55
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Font("Tahoma", 9)


            ' Each column from the first commodity onward is summed over every grid row, including
            ' the blank totals row, whose cells are still empty at this point.
            For i = 5 To dg1.ColumnCount - 1
                tV = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        ' Commodity cells a dealer has no quantity for hold DBNull, whose text is
                        ' empty. Cells of the grid's new-row line hold Nothing, and the empty catch
                        ' skips them.
                        If Not dg1.Rows(p).Cells(i).Value.ToString = "" Then
                            tV = tV + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' The total is stored as five-decimal text, which the next loop reads back through
                ' Val like any other cell.
                newRow.Cells(i).Value = Format(tV, "0.00000")

            Next
            tA = 0
            tV = 0
            Dim tR, tW As Double
            ' The range runs through RowCount - 2, so the totals row is included too. Its total
            ' cells, set to zero by the column pass, are replaced here by the sum of its commodity
            ' totals.
            For i = 0 To dg1.RowCount - 2
                tA = 0
                tV = 0
                tR = 0
                tW = 0
                ' With 5 fixed columns, 3 commodities and 4 totals there are 12 columns.
                ' ColumnCount - 5 = 7, so p covers 5, 6 and 7, exactly the commodities.
                For p = 5 To dg1.ColumnCount - 5
                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then
                            tA = tA + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            ' Contains is case-sensitive, and a commodity whose header holds more
                            ' than one of ATTA, RICE or WHEAT adds into each of the matching
                            ' totals.
                            If dg1.Columns(p).HeaderText.ToString.Contains("ATTA") Then
                                tV = tV + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                            If dg1.Columns(p).HeaderText.ToString.Contains("RICE") Then
                                tR = tR + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                            If dg1.Columns(p).HeaderText.ToString.Contains("WHEAT") Then
                                tW = tW + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' A VB For loop leaves its counter one past the end, so p now points at TotalQty;
                ' p+1 to p+3 are TotalAtta, TotalRice and TotalWheat.
                dg1.Rows(i).Cells(p).Value = Format(tA, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(i).Cells(p + 1).Value = Format(tV, "0.00000")
                dg1.Rows(i).Cells(p + 2).Value = Format(tR, "0.00000")
                dg1.Rows(i).Cells(p + 3).Value = Format(tW, "0.00000")

            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Copies a clicked listing entry into the month, week and block boxes. This only makes sense
    ''' while the grid shows the advLoad or allMemo listing.
    ''' </summary>
    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles dg1.CellClick

        Try
            ' Row -1 is the header, and the last row is the grid's new-row line; both have no
            ' entry to copy.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            Dim x As String
            x = dg1.Rows(e.RowIndex).Cells(0).Value
            ' The Week text is the 8-character month label, a hyphen and the week. For example
            ' "Apr.Y-2" gives month "Apr.Y" and week "2". On other grid layouts the cast or
            ' Substring can throw into the catch.
            cMon.Text = x.Substring(0, 8)
            cWee.Text = x.Substring(9)
            dblo.Text = dg1.Rows(e.RowIndex).Cells(1).Value
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally
        End Try



    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Builds the same kind of pivot as ShowAL_Click for a week and month across all blocks, with
    ''' only a TotalQty column added.
    ''' </summary>
    Private Sub showAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showAll.Click
        If MessageBox.Show("5 minutes Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub

        ' The wait cursor is set before the Try, so the Finally restores it on every path,
        ' including the early exits inside.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Block is not required here, because no query below filters on it.
            If cMon.Text = "" Or cWee.Text = "" Then
                MsgBox("Empty Week Data.")
                Exit Sub
            End If

            Dim dsDealer As DataSet
            Dim nCom, nDea As Integer

            dsDealer = New DataSet
            ds1 = New DataSet
            dg1.DataSource = ds1
            dg1.Refresh()

            cn.Open()
            Try
                st = "drop table MemoAdvItemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' The missing Block condition makes the commodity columns cover every block of that
            ' week.
            st = "select  distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            ds1 = New DataSet
            nCom = adp.Fill(ds1, "cha")

            If nCom = 0 Then
                MsgBox(" No Advice List of this week.")
                cn.Close()
                Exit Sub
            End If
            Dim arr(nCom), sr, srD, srdN, br, sDT, qt, kd, bl As String

            sr = ""
            sr = "CREATE TABLE MemoAdvItemTem(forMonth  text, forWeek text(10), Block text, DealerCode text, DealerName text"

            For i = 0 To nCom - 1
                qt = ds1.Tables("cha").Rows(i).Item(0).ToString
                arr(i) = ds1.Tables("cha").Rows(i).Item(0).ToString

                sr = sr & ", " & QuoteColumn(qt) & " text"
            Next
            sr = sr & ")"

            cmd = New OleDbCommand(sr, cn)
            cmd.ExecuteNonQuery()

            st = "select  distinct DealerCode from MemoAdvItem where forWeek=? and forMonth=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            ds1 = New DataSet
            nDea = adp.Fill(ds1, "cha")

            For i = 0 To nDea - 1
                kd = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' Rows of every block are returned, so the Block value written for a dealer comes
                ' from the first of its rows in commodity order.
                st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", kd)
                adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                dsDealer = New DataSet
                r = adp.Fill(dsDealer, "cha")
                If r = 0 Then
                    Continue For
                End If
                noWee.Text = dsDealer.Tables("cha").Rows(0).Item(7).ToString
                cSCF.Text = dsDealer.Tables("cha").Rows(0).Item(8).ToString

                br = dsDealer.Tables("cha").Rows(0).Item(0).ToString
                sDT = dsDealer.Tables("cha").Rows(0).Item(1).ToString
                bl = dsDealer.Tables("cha").Rows(0).Item(2).ToString
                srdN = dsDealer.Tables("cha").Rows(0).Item(4).ToString
                st = "insert into MemoAdvItemTem(forMonth, forWeek, Block, DealerCode, DealerName) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", br)
                cmd.Parameters.AddWithValue("?", sDT)
                cmd.Parameters.AddWithValue("?", bl)
                cmd.Parameters.AddWithValue("?", kd)
                cmd.Parameters.AddWithValue("?", srdN)
                cmd.ExecuteNonQuery()

                st = "update MemoAdvItemTem set "
                sr = ""
                For k = 0 To r - 1
                    srD = dsDealer.Tables("cha").Rows(k).Item(5).ToString
                    srdN = dsDealer.Tables("cha").Rows(k).Item(6).ToString
                    st = st & sr & QuoteColumn(srD) & "='" & Format(Val(srdN), "0.00000") & "'"
                    sr = ", "
                Next

                st = st & " where DealerCode=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", kd)
                cmd.ExecuteNonQuery()
            Next


            ' Only one total column is appended, so the row-total range below stops one column
            ' earlier than in ShowAL_Click.
            st = "alter table MemoAdvItemTem add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from MemoAdvItemTem order by DealerName"

            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            If (r = 0) Then
                MsgBox("No Record Available.")
            End If

            Dim newRow As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim tA, tV As Double
            newRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55
            dg1.Columns(1).Width = 55
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Font("Tahoma", 9)


            For i = 5 To dg1.ColumnCount - 1
                tV = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If Not dg1.Rows(p).Cells(i).Value.ToString = "" Then
                            tV = tV + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                newRow.Cells(i).Value = Format(tV, "0.00000")

            Next
            tA = 0
            tV = 0

            For i = 0 To dg1.RowCount - 2
                tA = 0
                tV = 0

                ' ColumnCount - 2 is the last commodity column; after the loop p equals the index
                ' of TotalQty.
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then
                            tA = tA + Val(dg1.Rows(i).Cells(p).Value.ToString)

                        End If
                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tA, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink


            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Shows MemoAdvItemTem as the last ShowAL_Click or showAll_Click left it, without rebuilding
    ''' it, and recomputes the totals row and TotalQty in the grid.
    ''' </summary>
    Private Sub lastRepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lastRepo.Click
        Try
            st = "select * from MemoAdvItemTem order by DealerName"

            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            ' The connection is not opened here, and Fill opens and closes a closed connection by
            ' itself. If the scratch table is missing, Fill throws into the "Selection Error"
            ' catch.
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            If (r = 0) Then
                MsgBox("No Record Available.")
            End If

            Dim newRow As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim tA, tV As Double
            newRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55
            dg1.Columns(1).Width = 55
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Font("Tahoma", 9)


            For i = 5 To dg1.ColumnCount - 1
                tV = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If Not dg1.Rows(p).Cells(i).Value.ToString = "" Then
                            tV = tV + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                newRow.Cells(i).Value = Format(tV, "0.00000")

            Next
            tA = 0
            tV = 0

            For i = 0 To dg1.RowCount - 2
                tA = 0
                tV = 0

                ' The end of the commodity range is found by name, so this works for both
                ' scratch-table layouts, with four total columns or with one.
                For p = 5 To dg1.Columns("TotalQty").Index - 1
                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then
                            tA = tA + Val(dg1.Rows(i).Cells(p).Value.ToString)

                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' After the loop p is TotalQty's index, so the per-row sum lands there.
                dg1.Rows(i).Cells(p).Value = Format(tA, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink


            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub

    Private Sub dblo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblo.Click
        ' The block list is reloaded from Dealer on every click of the combo.
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' Clearing first keeps repeated clicks from piling up duplicate blocks.
        dblo.Items.Clear()

        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub


End Class
