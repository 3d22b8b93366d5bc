' Builds the form's period sale reports from the MemoMaster, MemoItem and dealer tables for the
' date range in dp1 and dp2. Each report handler queries through the shared connection cn and
' shows the result in the grid dg1, with the row count in co and, for some reports, a total in
' toS. Each also sets the report key in type and a query in stPrint before opening SaleReg_PRINT,
' or leaves them for a later print click. The summary reports call createSaleRepoTable,
' saleRegCreate and saleConsol in that order, then a summary step, and only then read SaleRegSumm.
' Other reports empty or drop a work table (SaleRegTemp, SaleRegprint, saleReg, RateAmtTemp) and
' fill it again, so each run replaces the previous run's rows.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    Private Sub monthWise_Click(sender As System.Object, e As System.EventArgs) Handles monthWise.Click
        ' Answering No leaves before the cursor or any table is touched, so declining changes
        ' nothing.
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Monthwise Summary Sale Register"
        ' The order matters: the table is set up first, then filled, then consolidated, then
        ' summarised by month. SaleRegSumm is read below only after all four calls return.
        createSaleRepoTable("")
        ' Clears the previous report's total so a stale figure is not left beside the new grid.
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummMonth()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        Try
            ' This report only loads the grid; type and stPrint are left set for a later print
            ' click.
            type = "oneday"
            Dim ds1 As New DataSet
            st = "select * from SaleRegSumm"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        End Try
    End Sub
    Private Sub monthWisePr_Click(sender As System.Object, e As System.EventArgs) Handles monthWisePr.Click

    End Sub
    ''' <summary>
    ''' Runs the same build sequence as the monthly summary but ends with the day-by-day step, then
    ''' opens the print window right away.
    ''' </summary>
    Private Sub dayByDay_Click(sender As System.Object, e As System.EventArgs) Handles dayByDay.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day By Day Sale Register"
        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        MsgBox(" Use 'Legal' Paper for this Printing.")

        Try
            type = "sregister"
            Dim ds1 As New DataSet
            ' The rows are sorted by DealerName read as a date, so every DealerName value must be
            ' a date string that CDate accepts, or the query fails and the catch shows the error.
            st = "select * from SaleRegSumm order by cdate(DealerName)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"
            Dim pr As New SaleReg_PRINT
            pr.Show()
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        End Try

    End Sub
    Private Sub PrintDay_Click(sender As System.Object, e As System.EventArgs) Handles PrintDay.Click

    End Sub
    ''' <summary>
    ''' Lists each sale of one commodity in one block within the date range, and totals the
    ''' quantity.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If dblo.Text = "" Or cnam.Text = "" Then
                MsgBox(" Empty Data of Block/Dealer Code/Commodity.")
                Exit Sub
            End If
            ' The four ? markers are filled by position in the order the parameters are added
            ' below (block, commodity, from, to); the names given to them are not used for
            ' matching. The trailing 1 orders rows on the same date by MemoNo, the first selected
            ' column.
            st = "select m.MemoNo,m.MemoDate,m.forMonth,m.forWeek,m.IndentNoDate,m.Truck,i.Qty,i.Rate,i.Amount from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and m.Block=? and i.Commodity=?  and cdate(m.MemoDate) between cdate(?) and cdate(?) order by cdate(m.MemoDate),1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            Dim ds1 As New DataSet
            dg1.DataSource = ds1
            ' r is declared locally here, so the count shows in co but the r that the other
            ' handlers assign is left unchanged.
            Dim r As Integer = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            Dim su As Double = 0
            ' When the query finds nothing, r is 0 and the loop runs no times, so the total stays
            ' 0.
            For i = 0 To r - 1
                ' Item(6) is Qty. The text is turned back into a number by implicit conversion, so
                ' "2.5" adds 2.5. An empty Qty cannot be converted, and the catch then shows
                ' "Selection Error".
                su = su + ds1.Tables("cha").Rows(i).Item(6).ToString
            Next
            toS.Text = Format(su, "0.00000")
            If r = 0 Then MsgBox("No Sale for the block -" & dblo.Text)
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub
    Private Sub dayTotal_Click(sender As System.Object, e As System.EventArgs) Handles dayTotal.Click
        ' Copying the from-date into the to-date narrows the range to one day before the
        ' day-by-day pipeline runs.
        dp2.Text = dp1.Text
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day By Day Sale Register"
        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")

        Try
            type = "oneday"
            Dim ds1 As New DataSet
            st = "select * from SaleRegSumm order by cdate(DealerName)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"
            Dim pr As New SaleReg_PRINT
            pr.Show()
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        End Try
    End Sub
    Private Sub dayTotalPrint_Click(sender As System.Object, e As System.EventArgs) Handles dayTotalPrint.Click

    End Sub

    ''' <summary>
    ''' Opens the print window with whatever type and stPrint the last report handler left.
    ''' </summary>
    Private Sub Prin_Click(sender As System.Object, e As System.EventArgs) Handles Prin.Click
        Dim pr As New SaleReg_PRINT
        pr.Show()
    End Sub
    ''' <summary>
    ''' Lists each dealer's sugar quantities from SaleReg for the period, without the consolidation
    ''' or summary steps that the other summary reports use.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        ' detail is kept disabled only while the report table is being created.
        detail.Enabled = False
        ti.Text = "Periodic Summary Sale Register"
        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0
        saleRegCreate()
        Me.Cursor = Cursors.Default
        Try
            type = "sregister"
            Dim ds1 As New DataSet
            ' Columns by position: 0 Block, 1 MemoNo, 2 DealerName, 5 Total_Sugar. "order by 1,3"
            ' sorts by block, then dealer name. Total_Sugar comes back as text from format().
            st = "select d.Block,s.MemoNo,s.DealerName,SPHH_SUGAR_Qty,AAY_SUGAR_Qty,format(SPHH_SUGAR_Qty+AAY_SUGAR_Qty,'0.00000') as Total_Sugar" & _
            " from SaleReg s,dealer d where s.DealerCode=d.DealerCode order by 1,3"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"

            Dim sum As Double = 0
            For i = 0 To r - 1
                ' Adds the formatted Total_Sugar text as a number; for example, rows "1.50000" and
                ' "2.25000" give toS "3.75000".
                sum = sum + ds1.Tables("INV").Rows(i).Item(5).ToString
            Next
            toS.Text = Format(sum, "0.00000")
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one row per dealer holding that dealer's memo amounts for the period: the main source
    ''' goes into NFSA and the RationAddi source into Additional.
    ''' </summary>
    Private Sub dealerAccount_Click(sender As System.Object, e As System.EventArgs) Handles dealerAccount.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try

            dealerAccount.Enabled = False
            ' Commands need an open connection, unlike adapter fills; the Finally below closes it
            ' again.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' The drop fails when SaleRegTemp does not exist yet, and the empty catch ignores
                ' that so the create always runs.
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Dim sel As String = ""

            sel = "CREATE TABLE SaleRegTemp(DealerCode text,DName text, DAddress text, NFSA number, Additional number, Period text)"
            cmd = New OleDbCommand(sel, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            Dim ds3 As New DataSet
            Dim memoCount As Integer = adp.Fill(ds3, "cha")

            For i = 0 To memoCount - 1
                ' Column 0 of MemoMaster is used as the memo number and column 4 as the dealer
                ' code.
                Dim ro As String = ds3.Tables("cha").Rows(i).Item(0).ToString
                Dim dComp As String = ds3.Tables("cha").Rows(i).Item(4).ToString
                ' period is the same text for every memo and is stored only when a dealer's row is
                ' first inserted.
                period = dp1.Text & " - " & dp2.Text
                st = "select * from dealer where DealerCode=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dComp)
                ds1 = New DataSet
                Dim rfs As Integer = adp.Fill(ds1, "cha")
                Dim add As String = ""
                Dim nam As String = ""
                ' A memo whose dealer code is not in dealer still gets a row, with empty name and
                ' address text.
                If rfs <> 0 Then
                    add = ds1.Tables("cha").Rows(0).Item(2).ToString
                    nam = ds1.Tables("cha").Rows(0).Item(3).ToString
                End If

                ' The memo number is placed in the SQL unquoted. An aggregate with no GROUP BY
                ' returns one row even when the memo has no items; sum is then Null and Val("")
                ' gives 0, so depo becomes "0.00".
                st = "select format(sum(Qty*Rate),'0.00') from MemoItem where MemoNo=" & ro
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rd As Integer = adp.Fill(dsDepo, "cha")
                ' Example: items of 2 × 13.5 and 1 × 10 give "37.00".
                Dim depo As String = Format(Val(dsDepo.Tables("cha").Rows(0).Item(0).ToString), "0.00")

                ' OLE DB parameters are positional, so the single ? here is the dealer code. depo
                ' is pasted into the text as a number formatted "0.00" and added to the dealer's total.
                Dim st1 As String = "update SaleRegTemp set NFSA=NFSA+" & depo & " where DealerCode= ?"
                cmd = New OleDbCommand(st1, cn)
                cmd.Parameters.AddWithValue("@DealerCode", dComp)
                Dim rf As Integer = cmd.ExecuteNonQuery()
                ' rf is the number of rows updated. 0 means this is the dealer's first memo, so a
                ' row is inserted with this amount as NFSA; later memos for the same dealer add to
                ' that row.
                If rf = 0 Then
                    st1 = "Insert into SaleRegTemp values(?,?,?," & depo & ",0,?)"
                    cmd = New OleDbCommand(st1, cn)
                    cmd.Parameters.AddWithValue("@DealerCode", dComp)
                    cmd.Parameters.AddWithValue("@DName", add)
                    cmd.Parameters.AddWithValue("@DAddress", nam)
                    cmd.Parameters.AddWithValue("@Period", period)
                    cmd.ExecuteNonQuery()
                End If
            Next
            'for additional
            Try
                ' The adapter fills open and close this connection themselves; it is used only for
                ' reads. The SaleRegTemp writes below still go through cn.
                Dim cn1 As New OleDbConnection(("Dsn=RationAddi"))
                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
                adp = New OleDbDataAdapter(st, cn1)
                adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                ds3 = New DataSet
                memoCount = adp.Fill(ds3, "cha")

                For i = 0 To memoCount - 1
                    Dim ro As String = ds3.Tables("cha").Rows(i).Item(0).ToString
                    Dim dComp As String = ds3.Tables("cha").Rows(i).Item(4).ToString
                    period = dp1.Text & " - " & dp2.Text
                    st = "select * from dealer where DealerCode=?"
                    adp = New OleDbDataAdapter(st, cn1)
                    adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dComp)
                    ds1 = New DataSet
                    Dim rfs As Integer = adp.Fill(ds1, "cha")
                    Dim add As String = ""
                    Dim nam As String = ""
                    If rfs <> 0 Then
                        add = ds1.Tables("cha").Rows(0).Item(2).ToString
                        nam = ds1.Tables("cha").Rows(0).Item(3).ToString
                    End If

                    st = "select format(sum(Qty*Rate),'0.00') from MemoItem where MemoNo=" & ro
                    adp = New OleDbDataAdapter(st, cn1)
                    dsDepo = New DataSet
                    Dim rd As Integer = adp.Fill(dsDepo, "cha")
                    ' depo starts as "0", so the update adds nothing when the sum query returns no
                    ' row.
                    Dim depo As String = 0
                    If rd <> 0 Then depo = Format(Val(dsDepo.Tables("cha").Rows(0).Item(0).ToString), "0.00")

                    ' This is an update-then-insert keyed on DealerCode. This memo's amount is added
                    ' to Additional, and a new row is inserted only when no row exists yet for the
                    ' dealer, with NFSA 0.
                    Dim st1 As String = "update SaleRegTemp set Additional=Additional+" & depo & " where DealerCode=?"
                    cmd = New OleDbCommand(st1, cn)
                    cmd.Parameters.AddWithValue("@DealerCode", dComp)
                    Dim rf As Integer = cmd.ExecuteNonQuery()
                    If rf = 0 Then
                        st1 = "Insert into SaleRegTemp values(?,?,?,0," & depo & ",?)"
                        cmd = New OleDbCommand(st1, cn)
                        cmd.Parameters.AddWithValue("@DealerCode", dComp)
                        cmd.Parameters.AddWithValue("@DName", add)
                        cmd.Parameters.AddWithValue("@DAddress", nam)
                        cmd.Parameters.AddWithValue("@Period", period)
                        cmd.ExecuteNonQuery()
                    End If
                Next

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            ' The grid shows only name, NFSA and Additional; the print table gets every column.
            st = "select Dname,NFSA,Additional from SaleRegTemp order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            ' SaleRegprint is emptied and then refilled from SaleRegTemp, so stPrint below reads
            ' only this run's dealers.
            st = "delete from SaleRegprint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "Insert into SaleRegprint select * from SaleRegTemp order by Dname"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            type = "dAccount"
            st = "select * from SaleRegprint order by Dname"
            stPrint = st

            MsgBox("Loading Complete.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            dealerAccount.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the week list each time the box is clicked; clearing first keeps repeated clicks
    ''' from adding the same weeks twice.
    ''' </summary>
    Private Sub cWee_Click(sender As System.Object, e As System.EventArgs) Handles cWee.Click
        Try
            st = "select distinct forWeek from MemoMaster order by forWeek"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cWee.Items.Clear()
            For i = 0 To r - 1
                cWee.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
    End Sub
    Private Sub cWee_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub
    Private Sub dateWiseCommo_Click(sender As System.Object, e As System.EventArgs) Handles dateWiseCommo.Click
        Try
            ' Only the commodity box is checked; the date texts go straight to CDate in the query.
            If cnam.Text = "" Then
                MsgBox("Empty Date.")
                Exit Sub
            End If
            ' Opened for the commands below and closed in the Finally, even on error.
            cn.Open()
            st = "select  MemoDate,Format(sum(Qty),'0.00000') as Quantity,Format(sum(Qty*Rate),'0.00') as Amt from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) group by MemoDate  order by cdate(MemoDate)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            Dim ds3 As New DataSet
            Dim cnt As Integer = adp.Fill(ds3, "cha")
            co.Text = cnt
            dg1.DataSource = ds3
            dg1.DataMember = "cha"

            ' saleReg is emptied and reused as a print table for this report.
            st = "delete from saleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Columns are reused: PHH_RICE_Qty holds each day's quantity and PHH_RICE_Amount holds
            ' its amount, one row per MemoDate.
            st = "insert into saleReg(MemoDate,PHH_RICE_Qty,PHH_RICE_Amount) select  MemoDate,Format(sum(Qty),'0.00000') as Quantity,Format(sum(Qty*Rate),'0.00') as Amt from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) group by MemoDate  order by cdate(MemoDate)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()

            ' With no WHERE clause this stamps every row: NoOfHead gets the commodity, DealerName
            ' the from-date and DealerAddress the to-date.
            st = "update saleReg set NoOfHead=?,DealerName=?,DealerAddress=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@NoOfHead", cnam.Text)
            cmd.Parameters.AddWithValue("@DealerName", dp1.Text)
            cmd.Parameters.AddWithValue("@DealerAddress", dp2.Text)
            cmd.ExecuteNonQuery()

            type = "CommoSale"
            st = "select * from SaleReg order by cdate(MemoDate)"
            stPrint = st
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every sale of the picked commodity in the picked dates, memo by memo; toS is the total amount.
    ''' </summary>
    Private Sub dealCommBased_Click(sender As System.Object, e As System.EventArgs) Handles dealCommBased.Click
        Try
            If cnam.Text = "" Then
                MsgBox(" Empty Data of Commodity.")
                Exit Sub
            End If
            ' Column 7 is Amount, summed below. The trailing 3 orders rows on the same date by
            ' MemoNo.
            st = "select m.forMonth,m.forWeek,m.MemoNo,m.MemoDate,m.Dname,i.Qty,i.Rate,i.Amount from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and i.Commodity=? and cdate(m.MemoDate) between cdate(?) and cdate(?) order by cdate(m.MemoDate),3"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                ' CDbl fails on an empty Amount, and the catch then shows "Selection Error" with
                ' no total.
                tot = tot + CDbl(ds.Tables("cha").Rows(i).Item(7).ToString)
            Next
            toS.Text = Format(tot, "0.00")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Quantity and amount sold per block and commodity in the picked dates. The rows are kept in
    ''' RateAmtTemp (Block in iName, Commodity in Title) for the "block" print; toS is the total amount.
    ''' </summary>
    Private Sub blockr_Click(sender As System.Object, e As System.EventArgs) Handles blockr.Click
        Try
            ' Opened only if closed, because the delete and insert commands need an open
            ' connection.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The parameters go by position: the first two ? values are stored as FromDate and
            ' ToDate, and the last two bound the BETWEEN. That is why dp1 and dp2 are each added
            ' twice, in this order.
            st = "insert into RateAmtTemp(iName,Title,Qty,Amount,FromDate,ToDate) select m.Block,i.Commodity,sum(i.Qty),sum(i.Amount),?,? from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) group by m.Block,i.Commodity"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            type = "block"
            stPrint = "select * from RateAmtTemp order by iName,Title"
            ' Only the grid query renames and formats columns; the print query in stPrint reads
            ' the raw table.
            st = "select iName as Block,Title as Commodity,format(Qty,'0.00000') as Quantity,format(Amount,'0.00') as Amt from RateAmtTemp order by iName,Title"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                ' Val reads the "0.00" text in full because it has no thousands separators; for
                ' example, "1250.50" and "49.50" give toS "1300.00".
                tot = tot + Val(ds.Tables("cha").Rows(i).Item(3).ToString)
            Next
            toS.Text = Format(tot, "0.00")
            If r = 0 Then MsgBox("No Sale")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the RateAmtTemp rows left by the last block run without querying them again.
    ''' </summary>
    Private Sub blockRepo_Click(sender As System.Object, e As System.EventArgs) Handles blockRepo.Click
        type = "block"
        stPrint = "select * from RateAmtTemp order by iName,Title"
        Dim pr As New SaleReg_PRINT
        pr.Show()
    End Sub

    ''' <summary>
    ''' Sets only type; stPrint keeps the query from whichever report ran last.
    ''' </summary>
    Private Sub printDetail_Click(sender As System.Object, e As System.EventArgs) Handles printDetail.Click
        type = "register"
        Dim pr As New SaleReg_PRINT
        pr.Show()
    End Sub

    Private Sub printSumm_Click(sender As System.Object, e As System.EventArgs) Handles printSumm.Click
        type = "sregister"
        ' val() sorts DealerAddress by number, so "10" comes after "9" rather than before it.
        stPrint = "select * from SaleRegSumm order by val(DealerAddress)"
        Dim pr As New SaleReg_PRINT
        pr.Show()
    End Sub

    ''' <summary>
    ''' Lists the selected grid cells and their total in a Sum_Display window.
    ''' </summary>
    Private Sub dgSum_Click(sender As System.Object, e As System.EventArgs) Handles dgSum.Click
        ' Counts only the selected cells; with none selected, nothing happens.
        Dim selectCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectCount > 0 Then
            ' Passing True counts cells that are not shown as well; when every cell is selected,
            ' only the count is shown.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectCount, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim total_ As Double = 0
                    For i = 0 To selectCount - 1
                        sb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' Adding to 0 turns the cell text into a number. A cell with text that is
                        ' not a number, or with no value, raises an error, and the catch shows
                        ' "Invalid Data." instead.
                        total_ += (0 + dg1.SelectedCells(i).Value.ToString)
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns text, which is converted back to Double. So 1.23456 becomes
                    ' 1.235, and trailing zeros drop in the display, for example 15.5 rather than
                    ' 15.500.
                    total_ = Format(total_, "0.000")
                    sb.Append("Total:(" & selectCount & ") = " & total_)
                    Dim cc As New Sum_Display
                    cc.t1.Text = sb.ToString
                    cc.Text = "Selected Cells Values."
                    cc.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

End Class
