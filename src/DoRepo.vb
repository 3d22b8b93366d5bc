Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Text
Public Class DoRepo
    ''' <summary>
    ''' Releases the COM reference held by obj through Marshal.ReleaseComObject, ignores any
    ''' exception from the release, and then runs GC.Collect in every case. obj is passed ByVal, so
    ''' setting it to Nothing clears only this local copy. The caller's variable still points at the
    ''' released object.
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
    ''' Lists every lift row for the D.O. number typed in dNo. Each row is joined to DoMaster to add
    ''' the D.O. date, godown and commodity, and the result is bound to dg1. The row count goes to
    ''' co and the summed quantity to totqty11. An empty dNo returns before any query runs.
    ''' </summary>
    Private Sub lifted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lifted.Click
        l1.Text = "Lifted Qty By Truck :"
        Try
            If dNo.Text = "" Then
                MsgBox("Empty Data: D.O.No.")
                Return
            End If
            ' "order by 2" sorts on the second select column, LiftDate. OleDb binds ? placeholders
            ' by position, in the order parameters are added, not by name.
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.DOdate,dm.GoDown,dm.Commodity,di.Truck from DoQtyLifted di,DoMaster dm where di.DOno=?  AND  di.DOno=dm.dono order by 2"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dNo.Text)
            dsDepo = New DataSet
            ' DataSource is set before Fill and again after it. DataMember "cha" then points the
            ' grid at the table Fill just created.
            dg1.DataSource = dsDepo
            ' Fill returns the number of rows it added, and that count bounds the total loop
            ' below.
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                ' Column 3 is LiftedQty, which the query already formatted as text with five
                ' decimals. Adding it to a Double relies on VB converting the string to a number.
                ' For example, "1.50000" plus "2.25000" gives tot = 3.75. Text that will not
                ' convert throws and lands in the Catch.
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same grid-and-total flow as lifted_Click, but keeps only lifts dated between dp1
    ''' and dp2 for the chosen godown and truck. Both dGod and ltno must be non-empty or the handler
    ''' returns early.
    ''' </summary>
    Private Sub godownComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles godownComm.Click
        l1.Text = "Lifted Qty By Truck of Commodity from Godown :"
        If dGod.Text = "" Or ltno.Text = "" Then
            MsgBox("Empty Data: Godown/Truck No./Commodity.")
            Return
        End If
        Try
            ' The dp1 and dp2 texts are spliced into the SQL. cdate is applied on both sides, so
            ' LiftDate is compared as a date rather than as text. GoDown and truck come from the
            ' two ? placeholders.
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.GoDown,di.Truck,dm.Commodity,dm.DOdate from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and GoDown=? and truck=?  AND  di.DOno=dm.dono"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' The parameter order must match the placeholder order: godown first, then truck.
            adp.SelectCommand.Parameters.AddWithValue("?", dGod.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sums lifted quantity per commodity over the date range. The result has only two columns,
    ''' Commodity and LiftedQty, which is why the total loop reads column 1.
    ''' </summary>
    Private Sub truckComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles truckComm.Click
        l1.Text = "Lifted Qty By Truck of Commodity :"
        Try
            st = "select Commodity,format(sum(QtyLifted),'0.00000') as LiftedQty from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  di.DOno=dm.dono group by Commodity order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                ' Each row here is already a per-commodity sum, so adding the rows gives the grand
                ' total for the whole range.
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(1).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Starts Excel through interop and writes dg1's header texts into row 1, with cell texts in
    ''' the rows below. It saves report.xls in the current directory, quits Excel, and then launches
    ''' excel.exe on the saved file.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim appXL As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wbXl As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim shXl As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim c, d As Integer
            ' Missing.Value passed to Workbooks.Add leaves the template argument at Excel's
            ' default.
            Dim no As Object = System.Reflection.Missing.Value
            appXL = New Microsoft.Office.Interop.Excel.Application
            wbXl = appXL.Workbooks.Add(no)
            ' This relies on the new workbook containing a sheet named "sheet1".
            shXl = wbXl.Sheets("sheet1")
            For c = 0 To dg1.ColumnCount - 1
                shXl.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            ' The loop stops one row before RowCount, so the grid's last row (the new-row entry
            ' when adding rows is allowed) is not written. Data goes to spreadsheet row c + 2
            ' because row 1 holds the headers.
            For c = 0 To dg1.RowCount - 2
                For d = 0 To dg1.ColumnCount - 1
                    ' dg1(d, c) takes the column index first and the row index second. A cell
                    ' whose Value is Nothing throws on ToString and jumps to the Catch.
                    shXl.Cells(c + 2, d + 1) = dg1(d, c).Value.ToString
                Next
            Next
            ' GetFullPath resolves the bare file name against the process's current directory, and
            ' the same path is used both to save and to open the file.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            shXl.SaveAs(reportPath)
            wbXl.Close()
            appXL.Quit()
            ' On the success path appXL is set to Nothing right after these releases. That makes
            ' the Finally block skip its cleanup, because the whole block there is guarded by
            ' appXL.
            releaseObject(appXL)
            releaseObject(wbXl)
            releaseObject(shXl)
            appXL = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so that spaces in the directory name stay one
            ' command-line argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' This runs only when an exception left appXL set. It closes the workbook without
            ' saving and quits Excel, ignoring errors from either call, then releases the sheet,
            ' workbook and application.
            If appXL IsNot Nothing Then
                Try
                    If wbXl IsNot Nothing Then wbXl.Close(False)
                    appXL.Quit()
                Catch
                End Try
                releaseObject(shXl)
                releaseObject(wbXl)
                releaseObject(appXL)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Counts the selected cells in dg1. If some but not all cells are selected, it lists each
    ''' value, adds them up, and shows the list and total in a new Sum_Display form. If every cell
    ''' is selected, only a message with the count is shown.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim intNumOfSelectedCells As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If intNumOfSelectedCells > 0 Then
            'inform the user how many cells are selected.
            MessageBox.Show("No of cells selected=" & intNumOfSelectedCells)

            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & intNumOfSelectedCells, "Selected Cells")
            Else
                'Loop through the selected Cells collection and display the value entered by the user
                Try
                    Dim selectedCellsValues As New StringBuilder
                    Dim sum As Double = 0
                    For index As Integer = 0 To intNumOfSelectedCells - 1
                        'print the item number and value 
                        selectedCellsValues.Append("Item " & index + 1 & " : " & dg1.SelectedCells(index).Value.ToString)
                        ' Adding 0.0 to the text makes VB convert the cell's string to a number. A
                        ' non-numeric cell throws and reaches the Catch, which shows "Invalid
                        ' Data." and opens no form.
                        sum += 0.0 + dg1.SelectedCells(index).Value.ToString
                        selectedCellsValues.Append(Environment.NewLine)

                    Next
                    ' Format returns a string rounded to five places, which is converted back into
                    ' the Double. For example, 1.234567 becomes 1.23457 before it is appended.
                    sum = Format(sum, "0.00000")
                    selectedCellsValues.Append("Total:" & "(" & intNumOfSelectedCells & ") = " & sum)
                    ' The whole text, one line per item plus the total line, goes into the form's
                    ' t1 box.
                    Dim f As New Sum_Display
                    f.t1.Text = selectedCellsValues.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()
                    f.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums lifted quantity per godown over the date range. As in truckComm_Click, the total reads
    ''' column 1, because the query returns just GoDown and LiftedQty.
    ''' </summary>
    Private Sub godown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles godown.Click
        l1.Text = "Lifted Qty By Truck from Godown :"
        Try
            st = "select GoDown,format(sum(QtyLifted),'0.00000') as LiftedQty from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  di.DOno=dm.dono group by GoDown order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(1).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the DoMaster row for the chosen D.O. number, trimmed. It fills ddat, dGod and dnam
    ''' from columns 1, 3 and 4 of the first match, by position, so reordering DoMaster's columns
    ''' changes what lands in each box. If nothing matches, the boxes keep their old text.
    ''' </summary>
    Private Sub dNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNo.SelectedIndexChanged
        Try
            Dim data As New DataSet
            st = "select * from doMaster where DOno=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dNo.Text.Trim)
            r = adp.Fill(data, "com")
            If r <> 0 Then
                ddat.Text = data.Tables("com").Rows(0).Item(1).ToString
                dGod.Text = data.Tables("com").Rows(0).Item(3).ToString
                dnam.Text = data.Tables("com").Rows(0).Item(4).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refills every pick list. ltno and ltno1 get trucks from both DoQtyLifted and MemoMaster, dNo
    ''' gets all D.O. numbers, dnam gets the commodities, and dGod gets the distinct godowns.
    ''' Button1 runs this again by calling the handler directly.
    ''' </summary>
    Private Sub DoRepo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' UNION removes duplicates across the two tables, and "order by 1" sorts the combined
            ' truck list.
            st = "select distinct Truck from DoQtyLifted union select distinct Truck from MemoMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ltno.Items.Clear()
            ltno1.Items.Clear()
            For i = 0 To r - 1
                ltno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                ltno1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select  DOno from DoMaster order by DOno"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNo.Items.Clear()
            For i = 0 To r - 1
                dNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next
            st = "select Commodity from Commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dnam.Items.Clear()
            ' Clearing Text leaves no commodity chosen, so commBased_Click reports empty data
            ' until one is picked.
            dnam.Text = ""
            For i = 0 To r - 1
                dnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next
            st = "select distinct GoDown from DoMaster order by GoDown"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "com")
            dGod.Items.Clear()
            dGod.Text = ""
            For i = 0 To r - 1
                dGod.Items.Add(ds1.Tables("com").Rows(i).Item(0))
            Next
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads all pick lists, then binds dg1 to a fresh, empty DataSet so the grid no longer shows
    ''' the last report.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoRepo_Load(sender, e)
        ds = New DataSet
        dg1.DataSource = ds
    End Sub
    ''' <summary>
    ''' Runs the query in ss and binds each extra argument, in order, to the next ? placeholder. It
    ''' then replaces both truck lists with the first column of the result and reports how many were
    ''' loaded. The number of args must equal the number of placeholders; Button4 passes none.
    ''' </summary>
    Private Sub loadTruck(ByVal ss As String, ByVal ParamArray args() As String)
        Try
            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            For Each arg As String In args
                adp.SelectCommand.Parameters.AddWithValue("?", arg)
            Next
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ltno.Items.Clear()
            ltno1.Items.Clear()
            Dim j As Integer = 0
            For i = 0 To r - 1
                ltno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                ' j counts every row added, so it ends equal to r.
                j = j + 1
                ltno1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            MsgBox("Loading Completed. No. of Truck=" & j)
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces dNo with the distinct D.O. numbers lifted by the truck in ltno. Blank D.O. numbers
    ''' are neither added nor counted, so the reported count can be lower than r.
    ''' </summary>
    Private Sub loadDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadDO.Click
        Try
            st = "select distinct DOno from DoQtyLifted where Truck=? order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNo.Items.Clear()
            Dim j As Integer = 0
            For i = 0 To r - 1
                If ds1.Tables("cha").Rows(i).Item(0).ToString <> "" Then
                    dNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                    j = j + 1
                End If

            Next
            MsgBox("Loading Completed. No. of D.O.=" & j)
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the truck lists to trucks that lifted against the D.O. in dNo. An empty dNo only
    ''' shows a message.
    ''' </summary>
    Private Sub loadTruckDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadTruckDo.Click
        If dNo.Text = "" Then
            MsgBox("Empty D.O.No.")
        Else
            st = "select distinct Truck from DoQtyLifted  where dono=? order by 1"
            loadTruck(st, dNo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Narrows the truck lists to trucks with lifts between dp1 and dp2. The dates are inside the
    ''' SQL text, so loadTruck gets no arguments.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        st = "select distinct Truck from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by 1"
        loadTruck(st)
    End Sub
    ''' <summary>
    ''' Rebuilds SaleRegTemp from scratch: drop, create, then one row per memo in the date range
    ''' that has items, and finally Cha is computed for all rows. DeliverySummMonth reads this
    ''' table, so this method has to run first. The connection is closed in Finally.
    ''' </summary>
    Public Sub DeliveryRepoTable()
        Try
            ds1 = New DataSet
            ' If the connection is already open, it is closed and reopened, so this method always
            ' starts with a freshly opened connection.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            ' The drop has its own empty Catch, so a missing table does not stop the rebuild.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Dim cm As String = ""
            cm = "" & _
        "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, Truck text,DealerName text, DealerAddress text,Qnt number,Amt number,Rat number,Cha number)"
            cmd = New OleDb.OleDbCommand(cm, cn)
            cmd.ExecuteNonQuery()
            ' Each memo is joined to its dealer's RatePerQtl, which comes after all MemoMaster
            ' columns and is read below at index 14. Rows are ordered by memo date, then memo
            ' number.
            st = "select m.*,d.RatePerQtl from MemoMaster m,RateDealer d where m.DealerCode=d.DealerCode and  cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")
            For i = 0 To r1 - 1
                ' Fields are taken by position from m.*: 0, 1, 4, 7, 12 and 13 from MemoMaster,
                ' plus 14 for the rate. Changing MemoMaster's column order shifts what each
                ' variable holds.
                Dim m As String = ds.Tables("cha").Rows(i).Item(0).ToString
                Dim date1 As String = ds.Tables("cha").Rows(i).Item(1).ToString
                Dim dealer As String = ds.Tables("cha").Rows(i).Item(4).ToString
                Dim truck As String = ds.Tables("cha").Rows(i).Item(7).ToString
                Dim dealeraddr As String = ds.Tables("cha").Rows(i).Item(12).ToString
                Dim dealerph As String = ds.Tables("cha").Rows(i).Item(13).ToString
                Dim rat As String = ds.Tables("cha").Rows(i).Item(14).ToString
                ' m is spliced in without quotes, so MemoNo is matched as a number.
                st = "select format(sum(Qty),'0.00000'),sum(Amount) from MemoItem where MemoNo=" & m
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r11 As Integer = adp.Fill(dsDepo, "cha")
                ' A memo with no MemoItem rows makes SUM return NULL, which turns into empty text
                ' here. The GoTo then skips the insert and continues with the next memo. An
                ' aggregate without GROUP BY always returns one row, so Rows(0) exists.
                If dsDepo.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    GoTo line12
                End If
                Dim qty1 As String = dsDepo.Tables("cha").Rows(0).Item(0).ToString
                ' Val turns an empty amount into 0, and the result is formatted to two decimals.
                Dim amt As String = Format(Val(dsDepo.Tables("cha").Rows(0).Item(1).ToString), "0.00")
                ' Values are matched to the CREATE TABLE order: MemoDate, MemoNo, DealerCode,
                ' Truck, DealerName, DealerAddress, Qnt, Amt, Rat, Cha. The five text fields go
                ' through ? in that order, the numbers are spliced in as text, and Cha starts at
                ' 0.
                st = "Insert into SaleRegTemp values(?," & m & ",?,?,?,?," & qty1 & "," & amt & "," & rat & ",0)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", date1)
                cmd.Parameters.AddWithValue("?", dealer)
                cmd.Parameters.AddWithValue("?", truck)
                cmd.Parameters.AddWithValue("?", dealeraddr)
                cmd.Parameters.AddWithValue("?", dealerph)
                cmd.ExecuteNonQuery()
line12:
            Next
            ' After all inserts, every row gets Cha = Qnt * Rat rounded to two places. For
            ' example, Qnt 12.5 with Rat 40 gives 500.00.
            st = "update SaleRegTemp set cha=Format(qnt*rat, '0.00')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads SaleRegTemp in date order and totals its rows per run of consecutive rows with the
    ''' same month number. It writes one RateAmtTemp row per run, then stamps the date range and
    ''' titles on every row. It depends on DeliveryRepoTable having filled SaleRegTemp.
    ''' </summary>
    Public Sub DeliverySummMonth()

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim Rate As Double
            Dim iqty, iamt As Double
            Dim dsd As New DataSet
            Dim date1 As Date
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(dsd, "INV")
            ' If SaleRegTemp is empty, a message is shown and the method returns with RateAmtTemp
            ' left empty by the delete above.
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Return
            End If
            Dim strfr As String
            Dim date2 As Date
            Dim monthint1, monthint2 As Integer
            ' The first row sets the starting month. The label is smonth's result for that month
            ' number followed by the year.
            date1 = CDate(dsd.Tables("INV").Rows(0).Item(0).ToString)
            monthint1 = date1.Month
            strfr = smonth(monthint1) & CStr(date1.Year)
            Rate = 0
            iqty = 0
            iamt = 0
            ' This is a control-break loop. When a row's month number differs from the previous
            ' row's, the running totals are inserted as one row and reset before this row is
            ' added. For example, months 1, 1, 2 insert the month-1 totals at the third row, and
            ' the month-2 totals are inserted after the loop.
            For p = 0 To r - 1
                date2 = CDate(dsd.Tables("INV").Rows(p).Item(0).ToString)
                monthint2 = date2.Month
                If monthint1 <> monthint2 Then
                    ' The insert relies on RateAmtTemp's column order. The literal 0 and the four
                    ' empty strings fill the remaining columns, some of which the final update
                    ' overwrites.
                    st = "insert into RateAmtTemp values('" & strfr & "'," & Rate & "," & iqty & ",0," & iamt & ",'','','','')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    Rate = 0
                    iqty = 0
                    iamt = 0
                End If
                ' By SaleRegTemp's column order, index 6 is Qnt, 7 is Amt and 9 is Cha. So Rate
                ' accumulates Qnt, iqty accumulates Amt, and iamt accumulates Cha.
                Rate = Rate + Val(dsd.Tables("INV").Rows(p).Item(6).ToString)
                iqty = iqty + Val(dsd.Tables("INV").Rows(p).Item(7).ToString)
                iamt = iamt + Val(dsd.Tables("INV").Rows(p).Item(9).ToString)
                monthint1 = monthint2
                strfr = smonth(monthint1) & CStr(date2.Year)
            Next
            ' The loop inserts only when the month changes, so this insert writes the last group.
            st = "insert into RateAmtTemp values('" & strfr & "'," & Rate & "," & iqty & ",0," & iamt & ",'','','','')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' There is no WHERE clause, so every row in RateAmtTemp gets the same range, title and
            ' remark.
            st = "update RateAmtTemp set FromDate='" & dp1.Text & "',ToDate='" & dp2.Text & "',Title='Month, Year',Remark='Delivery Charges'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every lift between dp1 and dp2, with D.O. details, sorted by lift date. Column 3 is
    ''' totalled as in lifted_Click.
    ''' </summary>
    Private Sub periodBased_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles periodBased.Click
        l1.Text = "Lifted Qty By Truck :"
        Try
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.DOdate,dm.GoDown,dm.Commodity,di.Truck from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  AND  di.DOno=dm.dono order by 2"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Like periodBased_Click, but keeps only lifts from the godown in dGod. An empty dGod returns
    ''' before any query runs.
    ''' </summary>
    Private Sub godBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles godBase.Click
        l1.Text = "Lifted Qty By Truck from Godown :"
        If dGod.Text = "" Then
            MsgBox("Empty Data: Godown.")
            Return
        End If
        Try
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.Commodity,di.Truck,dm.GoDown,dm.DOdate from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and GoDown=?  AND  di.DOno=dm.dono order by 2"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dGod.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Like godBase_Click, but filters on the commodity in dnam instead of the godown.
    ''' </summary>
    Private Sub commBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles commBased.Click
        l1.Text = "Lifted Qty By Truck from Godown :"
        If dnam.Text = "" Then
            MsgBox("Empty Data: Commodity.")
            Return
        End If
        Try
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.GoDown,di.Truck,dm.Commodity,dm.DOdate from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and Commodity=?  AND  di.DOno=dm.dono order by 2"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When a godown is picked, the truck lists are narrowed to trucks that lifted from it between
    ''' dp1 and dp2, and a count message is shown.
    ''' </summary>
    Private Sub dGod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dGod.SelectedIndexChanged
        st = "select distinct Truck from DoQtyLifted di,DoMaster dm where di.DOno=dm.dono and cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and GoDown=?  order by 1"
        loadTruck(st, dGod.Text)
    End Sub

    ''' <summary>
    ''' Groups lifts by commodity, lift date and D.O., giving summed quantity and bags next to the
    ''' D.O. date, godown and allotted quantity. The total reads column 2, the summed quantity.
    ''' </summary>
    Private Sub ArrDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrDisp.Click
        l1.Text = "Arrival Report :"
        Try
            st = "select dm.Commodity,LiftDate,format(sum(QtyLifted),'0.00000') as LiftedQty,format(sum(NoOfBag),'0.00000') as LiftedBag,dm.DOno,dm.DOdate,dm.GoDown,dm.QtyAlloted from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  di.DOno=dm.dono group by dm.Commodity,LiftDate,dm.DOno,dm.DOdate,dm.GoDown,dm.QtyAlloted order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(2).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets type to "ArrivalReport", refills RateAmtTemp with one grouped row per commodity, lift
    ''' date and D.O. in the range, then opens SaleReg_PRINT using stPrint. The connection is closed
    ''' in Finally after the form is shown.
    ''' </summary>
    Private Sub ArrPrin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrPrin.Click
        Try
            type = "ArrivalReport"
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select dm.Commodity,LiftDate,format(sum(QtyLifted),'0.00000') as LiftedQty,format(sum(NoOfBag),'0') as LiftedBag,dm.DOno&', '&dm.DOdate,SCFSOrderNo,dm.GoDown,dm.QtyAlloted from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  di.DOno=dm.dono group by dm.Commodity,LiftDate,dm.DOno,dm.DOdate,dm.GoDown,SCFSOrderNo,dm.QtyAlloted"
            ' INSERT ... SELECT maps columns by position: commodity to iName, LiftDate to
            ' FromDate, quantity to Qty, and bags to Amount. The D.O. number and date joined with
            ' ", " go to ToDate, SCFSOrderNo to Title, GoDown to Remark, and QtyAlloted to Rate.
            st = "insert into RateAmtTemp(iName,FromDate,Qty,Amount,ToDate,Title,Remark,Rate) " & st
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' type and stPrint are set before SaleReg_PRINT is created. The form is shown without
            ' waiting for it to close.
            stPrint = "select * from RateAmtTemp order by iName"
            Dim submit As SaleReg_PRINT = New SaleReg_PRINT()
            submit.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as godownComm_Click but filtered only by the truck in ltno and the date range. The rows
    ''' are not sorted.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        l1.Text = "Lifted Qty By Truck of Commodity from Godown :"
        If ltno.Text = "" Then
            MsgBox("Empty Data: Godown/Truck No./Commodity.")
            Return
        End If
        Try
            st = "select di.DOno,LiftDate,LiftTime,format(QtyLifted,'0.00000') as LiftedQty,dm.GoDown,di.Truck,dm.Commodity,dm.DOdate from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and  truck=?  AND  di.DOno=dm.dono"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + dsDepo.Tables("cha").Rows(i).Item(3).ToString
            Next i
            totqty11.Text = tot
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same steps as ArrPrin_Click with type "NonArrivalReport", filling RateAmtTemp from
    ''' NonPurItem and NonPurMaster purchases in the range.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            type = "NonArrivalReport"
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The commodity and its unit are joined as "X(in Y)". The summed Qty is used three
            ' times: five decimals for Qty, whole units for Amount, and five decimals again for
            ' Rate. The GROUP BY repeats each non-aggregated select expression.
            st = "select Commodity&'(in '&Unit&')',PurchaseDate,format(sum(Qty),'0.00000') as LiftedQty,format(sum(Qty),'0') as LiftedBag,dm.RecMemoNo&', '&dm.RecMemoDate,MemoRemark,dm.Supplier,format(sum(Qty),'0.00000') from NonPurItem di,NonPurMaster dm where cdate(PurchaseDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  di.PurchaseNo=dm.PurchaseNo group by Commodity&'(in '&Unit&')',PurchaseDate,dm.RecMemoNo&', '&dm.RecMemoDate,MemoRemark,dm.Supplier"

            st = "insert into RateAmtTemp(iName,FromDate,Qty,Amount,ToDate,Title,Remark,Rate) " & st
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            stPrint = "select * from RateAmtTemp order by iName"
            Dim submit As SaleReg_PRINT = New SaleReg_PRINT()
            submit.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
