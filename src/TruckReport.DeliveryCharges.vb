Imports System.Data.OleDb
Partial Public Class TruckReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the godown-wise lifting grid in dg1 and the print rows in RateAmtTemp from the same
    ''' filter. When cb1 is checked, both the grid and the print rows are limited to the truck in
    ''' ltno. Grouping also by the three rates gives one row per godown and rate combination. The
    ''' inner join to RateGodown drops godowns that have no rate row.
    ''' </summary>
    Private Sub godownwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles godownwise.Click

        l1.Text = "Lifted Qty from Godown :"
        Try
            Dim sum, charge, srate, loadRate, unloadRate, diff, total As Double
            Dim name As String
            If cb1.Checked = False Then
                st = "select dm.GoDown as Godown_Name,format(sum(QtyLifted),'0.00000') as LiftedQty,FreightRate,format(sum(QtyLifted*FreightRate),'0.00') as FreightCharge,LoadingRate,format(sum(QtyLifted*LoadingRate),'0.00') as LoadCharge,UnloadingRate,format(sum(QtyLifted*UnloadingRate),'0.00') as UnloadCharge  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  AND  di.DOno=dm.dono group by dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
            Else
                ' With cb1 checked and no truck number given, the sub leaves before any query
                ' runs. The Finally block still closes cn.
                If Not ltno.Text = "" Then
                    st = "select dm.GoDown as Godown_Name,format(sum(QtyLifted),'0.00000') as LiftedQty,FreightRate,format(sum(QtyLifted*FreightRate),'0.00') as FreightCharge,LoadingRate,format(sum(QtyLifted*LoadingRate),'0.00')  as LoadCharge,UnloadingRate,format(sum(QtyLifted*UnloadingRate),'0.00') as UnloadCharge from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and truck=? AND  di.DOno=dm.dono group by dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            ' The dates are written into the SQL text, so the truck is the only placeholder.
            ' Exactly one parameter is added, and only when cb1 is checked.
            adp = New OleDbDataAdapter(st, cn)
            If cb1.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            End If
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            ' Fill opens the closed connection itself and closes it again. r is the number of
            ' grouped rows and bounds the loop below.
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 200
            sum = 0
            For i = 0 To r - 1
                ' Column 1 is LiftedQty, which format() returns as text. It is added to the Double
                ' through implicit conversion. A non-numeric value throws into the catch.
                sum = sum + dsDepo.Tables("cha").Rows(i)(1).ToString

            Next
            ' Splits the total into a whole part, two digits and three digits. For 3.5, diff is
            ' 350000, which gives 3, "50" and "000".
            diff = Math.Round(100000 * sum)
            totqty11.Text = Format(Int(diff / 100000), "0")
            totqty21.Text = Format(Int(diff / 1000) Mod 100, "00")
            totqty31.Text = Format(diff Mod 1000, "000")
            type = "Godown"
            ' The commands below do not open the connection the way Fill does, so it is opened
            ' here and closed in Finally.
            cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            If cb1.Checked = False Then
                ' iName is the godown followed by a bare '*', which keeps the name-star shape of
                ' the other print rows. Sorting by iName therefore orders the print by godown.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) " & _
                     "select dm.GoDown&'*', format(sum(QtyLifted),'0.00000'), FreightRate, " & _
                     "format(sum(QtyLifted*FreightRate),'0.00'), LoadingRate, " & _
                     "format(sum(QtyLifted*LoadingRate),'0.00'), UnloadingRate, " & _
                     "format(sum(QtyLifted*UnloadingRate),'0.00')  from DoQtyLifted di,DoMaster dm,RateGodown " & _
                     "where dm.Godown=RateGodown.Godown " & _
                     "and cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') " & _
                     " AND  di.dono=dm.dono group by dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
            Else
                If Not ltno.Text = "" Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) " & _
                         "select dm.GoDown&'*',format(sum(QtyLifted),'0.00000') ,FreightRate,format(sum(QtyLifted*FreightRate),'0.00')," & _
                         "LoadingRate,format(sum(QtyLifted*LoadingRate),'0.00'),UnloadingRate,format(sum(QtyLifted*UnloadingRate),'0.00') " & _
                         "from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and truck=? AND  di.DOno=dm.dono group by dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            cmd = New OleDbCommand(st, cn)
            If cb1.Checked Then
                ' Binds the truck to the single placeholder in the insert, matching the grid
                ' query.
                cmd.Parameters.AddWithValue("?", ltno.Text)
            End If
            cmd.ExecuteNonQuery()
            ' The table was emptied above, so this stamps the range and titles on this run's rows
            ' only.
            name = "update RateAmtTemp set FromDate='" & dp1.Text & "',ToDate='" & dp2.Text & _
                "',Title='Godown Name',Remark=' Godown Report '"
            cmd = New OleDbCommand(name, cn)
            cmd.ExecuteNonQuery()
            stPrint = "select * from RateAmtTemp order by iName"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the print form without setting type or stPrint, so both keep the values left by the
    ''' last report button that ran.
    ''' </summary>
    Private Sub printDist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printDist.Click
        Dim obj As New SaleReg_PRINT
        obj.Show()

    End Sub

    ''' <summary>
    ''' Builds the dealer-wise distribution grid in dg2 and the matching print rows. The query joins
    ''' memo items to their memo, the dealer's rate row and the dealer record. It groups by dealer
    ''' name, address and the three rates.
    ''' </summary>
    Private Sub dealerwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealerwise.Click
        l2.Text = "Distributed Qty :"
        Try
            Dim sum, charge, srate, loadRate, unloadRate, diff, total As Double
            Dim name As String
            st = "select dd.Dname as Dealer_Name, dd.Daddress as Address, " & _
                 "format(sum(mi.Qty),'0.00000') as TotalQty, FreightRate, " & _
                 "format(sum(mi.Qty*FreightRate),'0.00') as FreightCharge,LoadingRate," & _
                 "format(sum(mi.Qty*LoadingRate),'0.00') as LoadCharge,UnloadingRate," & _
                 "format(sum(mi.Qty*UnloadingRate),'0.00') as UnloadCharge  from MemoItem mi, MemoMaster mm, " & _
                 "RateDealer rd, dealer dd " & _
                 "where mm.DealerCode=rd.DealerCode " & _
                 "and cdate(MemoDate) between cdate('" & dp1.Text & "') " & _
                 "and cdate('" & dp2.Text & "') " & _
                 " AND  mi.MemoNo=mm.MemoNo and mm.DealerCode=dd.DealerCode " & _
                 "group by dd.Dname,dd.Daddress,FreightRate,LoadingRate,UnloadingRate"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            ' Fill opens and closes cn itself. The lower grid, count and total boxes are used
            ' here, not the lifting ones.
            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"
            dg2.Columns(0).Width = 200
            sum = 0
            For i = 0 To r - 1
                ' TotalQty is column 2 in this query, after name and address.
                sum = sum + dsDepo.Tables("cha").Rows(i)(2).ToString
            Next
            diff = Math.Round(100000 * sum)
            dtotqty11.Text = Format(Int(diff / 100000), "0")
            dtotqty21.Text = Format(Int(diff / 1000) Mod 100, "00")
            dtotqty31.Text = Format(diff Mod 1000, "000")

            type = "Distribu"
            cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' iName is the address, a '*', then the dealer name. This lets the print sort below
            ' order rows by the text from the star onward, that is, by dealer name.
            st = "insert into RateAmtTemp(iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) " & _
                 "select dd.Daddress&'*'&dd.Dname,format(sum(mi.Qty),'0.00000')," & _
                 "FreightRate,format(sum(mi.Qty*FreightRate),'0.00') ," & _
                 "LoadingRate,format(sum(mi.Qty*LoadingRate),'0.00') ,UnloadingRate," & _
                 "format(sum(mi.Qty*UnloadingRate),'0.00')  from MemoItem mi, MemoMaster mm, " & _
                 "RateDealer rd, dealer dd " & _
                 "where mm.DealerCode=rd.DealerCode " & _
                 "and cdate(MemoDate) between cdate('" & dp1.Text & "') " & _
                 "and cdate('" & dp2.Text & "') " & _
                 " AND  mi.MemoNo=mm.MemoNo and mm.DealerCode=dd.DealerCode " & _
                 "group by dd.Dname,dd.Daddress,FreightRate,LoadingRate,UnloadingRate"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            name = "update RateAmtTemp set FromDate='" & dp1.Text & "',ToDate='" & dp2.Text & _
                 "',Title='Address',Remark=' Dealerwise Distribution '"
            cmd = New OleDbCommand(name, cn)
            cmd.ExecuteNonQuery()
            ' For "Town*Ram" the sort key is "*Ram".
            stPrint = "select * from RateAmtTemp order by mid(iName,Instr(iName,'*'))"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds SaleRegTemp from scratch with one row per memo in the date range that has a dealer
    ''' rate row and at least one item. DeliverySummMonth and summa_Click read their rows from this
    ''' table.
    ''' </summary>
    Public Sub DeliveryRepoTable()
        Try
            Dim s As String
            ds1 = New DataSet
            ' An open connection is closed and reopened, so every path continues with one freshly
            ' opened connection.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            ' The drop fails when the table does not exist yet. That error is swallowed so the
            ' create always runs.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            s = ""
            s = "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, Truck text,DealerName text, DealerAddress text,Qnt number,Amt number,Rat number,LRat number,URat number,Cha number)"
            cmd = New OleDbCommand(s, cn)
            cmd.ExecuteNonQuery()
            st = "select m.*,d.FreightRate,d.LoadingRate,d.UnloadingRate from MemoMaster m,RateDealer d where m.DealerCode=d.DealerCode and  cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsMemo As New DataSet
            Dim mm, nm, mdate, sdealer, dnm, daddr, qty, n, amt, rate, lrate, urate As String
            Dim m, memoCount As Integer
            ' The indexes below rely on MemoMaster's column order under m.*, followed by the three
            ' rate columns appended in the select list.
            memoCount = adp.Fill(dsMemo, "cha")
            For i = 0 To memoCount - 1
                mm = dsMemo.Tables("cha").Rows(i)(0).ToString
                mdate = dsMemo.Tables("cha").Rows(i)(1).ToString
                sdealer = dsMemo.Tables("cha").Rows(i)(4).ToString
                dnm = dsMemo.Tables("cha").Rows(i)(7).ToString
                daddr = dsMemo.Tables("cha").Rows(i)(12).ToString
                amt = dsMemo.Tables("cha").Rows(i)(13).ToString
                rate = dsMemo.Tables("cha").Rows(i)(14).ToString
                lrate = dsMemo.Tables("cha").Rows(i)(15).ToString
                urate = dsMemo.Tables("cha").Rows(i)(16).ToString
                ' An empty rate becomes "0", so the insert always gets a numeric literal in that
                ' position.
                If rate = "" Then
                    rate = 0
                End If
                If lrate = "" Then
                    lrate = 0
                End If
                If urate = "" Then
                    urate = 0
                End If
                ' A sum with no matching items still returns one row, holding nulls. Rows(0)
                ' therefore exists, and its empty text marks a memo with no items, which is then
                ' skipped.
                st = "select format(sum(Qty),'0.00000'),sum(Amount) from MemoItem where MemoNo=" & mm
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                m = adp.Fill(dsDepo, "cha")
                If dsDepo.Tables("cha").Rows(0)(0).ToString = "" Then
                Else
                    n = dsDepo.Tables("cha").Rows(0)(0).ToString
                    ' n holds the quantity sum. The variable named qty holds the amount sum,
                    ' rounded to two places.
                    qty = Format(Val(dsDepo.Tables("cha").Rows(0)(1).ToString), "0.00")
                    ' The values bind by position to the CREATE TABLE columns, so their order
                    ' decides which column each lands in. Cha starts at 0 and is filled by the
                    ' update below.
                    st = "Insert into SaleRegTemp values('" & Replace(mdate, "'", "''") & "'," & mm & ",'" & Replace(sdealer, "'", "''") & "','" & Replace(dnm, "'", "''") & "','" & Replace(daddr, "'", "''") & "','" & Replace(amt, "'", "''") & "'," & n & "," & qty & "," & rate & "," & lrate & "," & urate & ",0)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Computes the charge as quantity times the sum of the three rates. For Qnt 2 with
            ' rates 10, 1 and 1, Cha is 24.00.
            st = "update SaleRegTemp set cha=Format(qnt*rat+qnt*LRat+qnt*URat, '0.00')"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The caller is not told of a failure. Exit Sub still runs the Finally block, which
            ' closes cn.
            MsgBox("Rate of All Items Not Set." + ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Turns SaleRegTemp into one RateAmtTemp row per month, using a control break. This depends on
    ''' the rows being sorted by date, so that each month's rows are next to each other.
    ''' </summary>
    Public Sub DeliverySummMonth()
        Dim sls, dt, paydt As Date
        Dim i, dly, olddly As Integer
        Dim uname As String
        Dim qty, amt, rate, mont, lrate, urate, lssrate As Double
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim dsInv As DataSet = New DataSet
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(dsInv, "INV")
            ' The temp table has already been emptied, so with no rows nothing is left to print.
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub
            End If
            ' The first row's MemoDate text is converted to a Date to start the first group. Its
            ' label is smonth of the month number joined to the year.
            dt = dsInv.Tables("INV").Rows(0)(0).ToString
            olddly = dt.Month
            uname = smonth(olddly) & dt.Year
            qty = 0
            amt = 0
            lssrate = 0
            For p = 0 To r - 1
                paydt = dsInv.Tables("INV").Rows(p)(0).ToString
                dly = paydt.Month
                ' A month change flushes the totals gathered so far under the previous month's
                ' label, then resets them.
                If olddly <> dly Then
                    ' The values are positional, so they must follow RateAmtTemp's column order.
                    ' The '*' after the label matches the iName shape of the other reports.
                    st = "insert into RateAmtTemp values('" & uname & "*'," & qty & "," & amt & ",0," & _
                         lssrate & ",0,0,0,0,'','','','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    qty = 0
                    amt = 0
                    lssrate = 0
                End If
                ' Columns 6, 7 and 11 of SaleRegTemp are Qnt, Amt and Cha. Val turns empty text
                ' into 0.
                qty = qty + Val(dsInv.Tables("INV").Rows(p)(6).ToString)
                amt = amt + Val(dsInv.Tables("INV").Rows(p)(7).ToString)
                lssrate = lssrate + Val(dsInv.Tables("INV").Rows(p)(11).ToString)
                olddly = dly
                ' The label is updated after each row, so it always names the group now being
                ' accumulated.
                uname = smonth(olddly) & paydt.Year
            Next
            ' The loop only writes when the month changes, so the last month is flushed here.
            ' Since r is at least 1, at least one row is always written.
            st = "insert into RateAmtTemp values('" & uname & "*'," & qty & "," & amt & ",0," & _
                 lssrate & ",0,0,0,0,'','','','')"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp set FromDate='" & dp1.Text & "',ToDate='" & dp2.Text & "',Title='Month, Year',Remark='Delivery Charges'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub


    ''' <summary>
    ''' Runs DeliveryRepoTable and then DeliverySummMonth, since the summary reads the table the
    ''' first call builds. Each helper catches and reports its own errors, so a failure in the first
    ''' does not stop the second.
    ''' </summary>
    Private Sub monthwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthwise.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            DeliveryRepoTable()
            DeliverySummMonth()
            ds = New DataSet
            st = "select * from RateAmtTemp"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co2.Text = r
            dg2.DataSource = ds
            dg2.DataMember = "INV"
            ' Sets type and stPrint so a later print uses the monthly rows now in RateAmtTemp.
            type = "Distribu"
            stPrint = "select * from RateAmtTemp"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds SaleRegTemp, then shows either all of its rows or only those whose Truck column
    ''' matches ltno. The quantity total goes into the lower boxes.
    ''' </summary>
    Private Sub summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summa.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sum, total As Double
            DeliveryRepoTable()
            If cb2.Checked = False Then
                st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"
                adp = New OleDbDataAdapter(st, cn)
            Else
                If Not ltno.Text = "" Then
                    st = "select * from SaleRegTemp where Truck=?  order by cdate(MemoDate),MemoNo"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
                Else
                    MsgBox("Truck No. Not Given.")
                    ' Exit Sub inside the Try still runs Finally, which closes cn and restores the
                    ' cursor.
                    Exit Sub
                End If
            End If
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co2.Text = r
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
            sum = 0
            For i = 0 To r - 1
                ' Column 6 of SaleRegTemp is Qnt.
                sum = sum + ds1.Tables("cha").Rows(i)(6).ToString
            Next
            total = Math.Round(100000 * sum)
            dtotqty11.Text = Format(Int(total / 100000), "0")
            dtotqty21.Text = Format(Int(total / 1000) Mod 100, "00")
            dtotqty31.Text = Format(total Mod 1000, "000")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Loads the distinct trucks that have liftings in the date range. "order by 1" sorts on the
    ''' first select column, Truck.
    ''' </summary>
    Private Sub liftTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles liftTruck.Click
        st = "select distinct Truck from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & _
            dp2.Text & "')   order by 1"

        loadTruck(st)

    End Sub
End Class
