' Builds truck-wise lifting and sale reports for a date range and renames truck numbers in stored
' records. Each report handler picks a SQL query from a checkbox and the truck box, binds the date
' pickers' text and an optional truck as positional parameters, and fills a table named "cha" in a
' new DataSet bound to a grid. It then shows the row count and splits the summed quantity across
' three text boxes. All handlers reuse the form fields st, adp, cmd, r and cn, so each call
' overwrites the previous query, adapter and count. The commodity handlers also rebuild
' RateAmtTemp and leave a select in stPrint for printing.
Imports System.Data.OleDb
Partial Public Class TruckReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists each lifting in the date range joined to its DoMaster row; with cb1 checked, only rows
    ''' whose truck equals ltno are returned.
    ''' </summary>
    Private Sub liftAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles liftAll.Click
        l1.Text = "Lifted Qty By Truck :"
        Try
            ' The truck filter applies only when cb1 is checked, and an empty truck box ends the
            ' handler before any query runs.
            If cb1.Checked = False Then
                st = "select di.DOno,LiftDate,di.LiftTime,di.Truck,format(QtyLifted,'0.00000') as LiftedQty,dm.DOdate,dm.GoDown,dm.Commodity from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate(?) and cdate(?) AND  di.DOno=dm.dono"
            Else
                If ltno.Text <> "" Then
                    st = "select di.DOno,LiftDate,di.LiftTime,di.Truck,format(QtyLifted,'0.00000') as LiftedQty,dm.DOdate,dm.GoDown,dm.Commodity from DoQtyLifted di,DoMaster dm where cdate(LiftDate) between cdate(?) and cdate(?) and truck=? AND  di.DOno=dm.dono"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            ' OleDb binds "?" markers by position, not name, so parameters must be added in SQL
            ' order: start date, end date, then truck.
            adp = New OleDbDataAdapter(st, cn)
            ' The dates go in as plain text and cdate converts them inside the query, so the
            ' database's date parsing rules decide how dp1 and dp2 are read.
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            If cb1.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            End If
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            ' Fill returns the number of rows added; r bounds the total loop below and is shown in
            ' co.
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim res1 As Double = 0.0
            For i = 0 To r - 1
                ' Column 4 is LiftedQty, a string formatted to five decimals; adding it to a
                ' Double relies on VB's implicit string-to-number conversion, and a non-numeric
                ' value throws into the Catch below.
                res1 = res1 + dsDepo.Tables("cha").Rows(i).Item(4).ToString
            Next
            Dim no As Double
            ' The total is scaled to whole hundred-thousandths and rounded so floating residue
            ' does not leak into the split. Example: res1 = 12.34567 gives no = 1234567; the first
            ' box gets Int(12.34567) = 12, the second Int(1234.567) Mod 100 = 34, and the third
            ' 1234567 Mod 1000 = 567.
            no = Math.Round(100000 * res1)
            totqty11.Text = Format(Int(no / 100000), "0")
            totqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            totqty31.Text = Format(no Mod 1000, "000")
        Catch ex As Exception
            ' On any error the full exception text is shown and the total boxes keep their
            ' previous values.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Works like liftAll but joins RateGodown through the godown, so each lifting row also carries
    ''' freight, loading and unloading charges of quantity times rate to two decimals, ordered by
    ''' lift date. The inner join drops liftings whose godown has no RateGodown row.
    ''' </summary>
    Private Sub LiftDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiftDetail.Click
        l1.Text = "Lifted Qty By Truck :"
        Try
            If cb1.Checked = False Then
                st = "select di.LiftDate,di.LiftTime,di.Truck,dm.GoDown,format(di.QtyLifted,'0.00000') as LiftedQty,FreightRate,format(QtyLifted*FreightRate,'0.00') as Freight_Charge, LoadingRate, format(QtyLifted*LoadingRate,'0.00') as Loading_Charge, UnloadingRate, format(QtyLifted*UnloadingRate,'0.00') as Unloading_Charge  from DoQtyLifted di,DoMaster dm,RateGodown dr where cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono and dm.GoDown=dr.GoDown order by 1"
            Else
                If ltno.Text <> "" Then
                    st = "select di.LiftDate,di.LiftTime,di.Truck,dm.GoDown,format(di.QtyLifted,'0.00000') as LiftedQty,FreightRate,format(QtyLifted*FreightRate,'0.00') as Freight_Charge, LoadingRate, format(QtyLifted*LoadingRate,'0.00') as Loading_Charge, UnloadingRate, format(QtyLifted*UnloadingRate,'0.00') as Unloading_Charge from DoQtyLifted di,DoMaster dm,RateGodown dr where cdate(LiftDate) between cdate(?) and cdate(?) AND truck=? AND  di.DOno=dm.dono and dm.GoDown=dr.GoDown order by 1"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            If cb1.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            End If
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim res1 As Double = 0.0
            For i = 0 To r - 1
                ' Column 4 is again LiftedQty in this column list, so the same total logic
                ' applies.
                res1 = res1 + dsDepo.Tables("cha").Rows(i).Item(4).ToString
            Next
            Dim no As Double
            no = Math.Round(100000 * res1)
            totqty11.Text = Format(Int(no / 100000), "0")
            totqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            totqty31.Text = Format(no Mod 1000, "000")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Groups the filtered liftings by truck, giving one row per truck with summed quantity, the
    ''' three summed charges and Total_Charge as their combined sum.
    ''' </summary>
    Private Sub LifSumm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LifSumm.Click
        l1.Text = "Lifted Qty By Truck :"
        Try
            If cb1.Checked = False Then
                st = "select Truck,format(sum(QtyLifted),'0.00000') as LiftedQty,format(sum(QtyLifted*FreightRate),'0.00') as Freight_Charge, format(sum(QtyLifted*LoadingRate),'0.00') as Loading_Charge, format(sum(QtyLifted*UnloadingRate),'0.00') as Unloading_Charge, format(sum(QtyLifted*FreightRate+QtyLifted*LoadingRate+QtyLifted*UnloadingRate),'0.00') as Total_Charge  from DoQtyLifted di,DoMaster dm,RateGodown dr where cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono and dm.GoDown=dr.GoDown group by Truck"
            Else
                If ltno.Text <> "" Then
                    st = "select Truck,format(sum(QtyLifted),'0.00000') as LiftedQty,format(sum(QtyLifted*FreightRate),'0.00') as Freight_Charge, format(sum(QtyLifted*LoadingRate),'0.00') as Loading_Charge, format(sum(QtyLifted*UnloadingRate),'0.00') as Unloading_Charge, format(sum(QtyLifted*FreightRate+QtyLifted*LoadingRate+QtyLifted*UnloadingRate),'0.00') as Total_Charge  from DoQtyLifted di,DoMaster dm,RateGodown dr where cdate(LiftDate) between cdate(?) and cdate(?) and truck=?  AND  di.DOno=dm.dono and dm.GoDown=dr.GoDown group by Truck"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            If cb1.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            End If
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim res1 As Double = 0.0
            For i = 0 To r - 1
                ' Here LiftedQty is column 1, and summing the per-truck sums yields the same total
                ' as summing the individual liftings.
                res1 = res1 + dsDepo.Tables("cha").Rows(i).Item(1).ToString
            Next
            Dim no As Double
            no = Math.Round(100000 * res1)
            totqty11.Text = Format(Int(no / 100000), "0")
            totqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            totqty31.Text = Format(no Mod 1000, "000")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dGod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dGod.SelectedIndexChanged
        ' Values are concatenated into the SQL with single quotes doubled, not bound as
        ' parameters; the result is the distinct trucks that lifted from the selected godown in
        ' the date range.
        st = "select distinct Truck from DoQtyLifted di,DoMaster dm where di.DOno=dm.dono and cdate(LiftDate) between cdate('" & dp1.Text.Replace("'", "''") & "') and cdate('" & dp2.Text.Replace("'", "''") & "') and GoDown='" & dGod.Text.Replace("'", "''") & "'  order by 1"
        loadTruck(st)
    End Sub

    ''' <summary>
    ''' Same per-truck summary as LifSumm, but over sale memos priced with RateDealer through the
    ''' dealer code. It is filtered by cb2 while still taking the truck from ltno, and writes to
    ''' dg2, co2 and the dtotqty boxes.
    ''' </summary>
    Private Sub salTrucSumm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salTrucSumm.Click
        Try
            If cb2.Checked = False Then
                st = "select Truck,format(sum(Qty),'0.00000') as SaleQty,format(sum(Qty*FreightRate),'0.00') as Freight_Charge, format(sum(Qty*LoadingRate),'0.00') as Loading_Charge, format(sum(Qty*UnloadingRate),'0.00') as Unloading_Charge, format(sum(Qty*FreightRate+Qty*LoadingRate+Qty*UnloadingRate),'0.00') as Total_Charge  from MemoItem di,MemoMaster dm,RateDealer dr where cdate(MemoDate) between cdate(?) and cdate(?)  AND  di.MemoNo=dm.MemoNo and dm.DealerCode=dr.DealerCode group by Truck order by Truck"
            Else
                If ltno.Text <> "" Then
                    ' With a single truck the grouping yields at most one row, so this branch
                    ' needs no ORDER BY.
                    st = "select Truck,format(sum(Qty),'0.00000') as SaleQty,format(sum(Qty*FreightRate),'0.00') as Freight_Charge, format(sum(Qty*LoadingRate),'0.00') as Loading_Charge, format(sum(Qty*UnloadingRate),'0.00') as Unloading_Charge, format(sum(Qty*FreightRate+Qty*LoadingRate+Qty*UnloadingRate),'0.00') as Total_Charge  from MemoItem di,MemoMaster dm,RateDealer dr where cdate(MemoDate) between cdate(?) and cdate(?)  AND  di.MemoNo=dm.MemoNo and dm.DealerCode=dr.DealerCode and Truck=? group by Truck"
                Else
                    MsgBox("Truck No. Not Given.")
                    Exit Sub
                End If
            End If
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            If cb2.Checked Then
                adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            End If
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co2.Text = r
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
            Dim res As Double = 0.0
            For i = 0 To r - 1
                res = res + ds1.Tables("cha").Rows(i).Item(1).ToString
            Next
            Dim no1 As Double
            no1 = Math.Round(100000 * res)
            dtotqty11.Text = Format(Int(no1 / 100000), "0")
            dtotqty21.Text = Format(Int(no1 / 1000) Mod 100, "00")
            dtotqty31.Text = Format(no1 Mod 1000, "000")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Renames a truck in every MemoMaster row, with no date limit: rows whose Truck equals the
    ''' trimmed ltno text get the trimmed ltno1 text.
    ''' </summary>
    Private Sub replaceTruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles replaceTruck.Click
        Try
            cn.Open()
            st = "update MemoMaster set  Truck=? where  Truck=?"
            cmd = New OleDbCommand(st, cn)
            ' The new value is added first because SET's marker precedes WHERE's in the SQL text.
            cmd.Parameters.AddWithValue("?", ltno1.Text.Trim)
            cmd.Parameters.AddWithValue("?", ltno.Text.Trim)
            ' ExecuteNonQuery returns the affected row count, which is 0 when no memo has the old
            ' truck number.
            r = cmd.ExecuteNonQuery
            MsgBox("No. of updated Memos=" & r)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rename to DoQtyLifted rows, leaving MemoMaster untouched; renaming both
    ''' tables needs both buttons.
    ''' </summary>
    Private Sub doTruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles doTruck.Click
        Try
            cn.Open()
            st = "update DoQtyLifted set  Truck=? where  Truck=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", ltno1.Text.Trim)
            cmd.Parameters.AddWithValue("?", ltno.Text.Trim)
            r = cmd.ExecuteNonQuery
            MsgBox("No. of updated Liftings=" & r)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub ltno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Groups liftings in the range by commodity, godown and the three rates for display in dg1. It
    ''' then rebuilds RateAmtTemp with the same grouping so a print query can read it.
    ''' </summary>
    Private Sub commWiseLift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles commWiseLift.Click
        l1.Text = "Lifted Qty from Commodity :"
        Try
            st = "select dm.Commodity as Commodity_Name,dm.GoDown as Godown_Name,format(sum(QtyLifted),'0.00000') as LiftedQty,FreightRate,format(sum(QtyLifted*FreightRate),'0.00') as FreightCharge,LoadingRate,format(sum(QtyLifted*LoadingRate),'0.00') as LoadCharge,UnloadingRate,format(sum(QtyLifted*UnloadingRate),'0.00') as UnloadCharge  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono group by dm.Commodity,dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
            ' Fill opens and closes the connection itself when it is closed, so no explicit Open
            ' is needed before it.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Column widths can be set only after binding has created the grid's columns.
            dg1.Columns(0).Width = 200
            Dim res1 As Double = 0.0
            For i = 0 To r - 1
                res1 = res1 + dsDepo.Tables("cha").Rows(i).Item(2).ToString
            Next
            Dim no As Double
            no = Math.Round(100000 * res1)
            totqty11.Text = Format(Int(no / 100000), "0")
            totqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            totqty31.Text = Format(no Mod 1000, "000")
            type = "Godown"

            ' ExecuteNonQuery needs an open connection, unlike Fill, so cn is opened here and
            ' closed in Finally.
            cn.Open()
            ' RateAmtTemp holds one report at a time; clearing it first stops rows from an earlier
            ' report mixing into this one.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' iName packs the godown and commodity as "godown*commodity", which lets the print
            ' query sort on the commodity part.
            st = "insert into RateAmtTemp(iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) select dm.GoDown&'*'&dm.Commodity,format(sum(QtyLifted),'0.00000'),FreightRate,format(sum(QtyLifted*FreightRate),'0.00') ,LoadingRate,format(sum(QtyLifted*LoadingRate),'0.00') ,UnloadingRate,format(sum(QtyLifted*UnloadingRate),'0.00')  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono group by dm.Commodity,dm.GoDown,FreightRate,LoadingRate,UnloadingRate"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            Dim st1 As String
            ' Without a WHERE clause this stamps every inserted row with the date range, title and
            ' remark.
            st1 = "update RateAmtTemp set FromDate=?,ToDate=?,Title='Godown Name',Remark=' Godown Report '"
            cmd = New OleDbCommand(st1, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            ' mid from the position of '*' keeps the text from the star onward, so "G1*Rice" sorts
            ' as "*Rice", which orders rows by commodity. The query is only stored here, not run.
            stPrint = "select * from RateAmtTemp order by mid(iName,Instr(iName,'*'))"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses no date filter; it lists every memo's totals, limited to one commodity when dnam is
    ''' filled, then summarises distribution per commodity into dg2 and RateAmtTemp.
    ''' </summary>
    Private Sub commWiseDeli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles commWiseDeli.Click
        Try
            If dnam.Text = "" Then
                st = "select mi.MemoNo,mm.MemoDate,format(sum(Qty),'0.00000') as TotalQty, format(sum(Amount),'0.00') as TotalAmount from MemoItem mi, MemoMaster mm where mm.MemoNo=mi.MemoNo group by mi.MemoNo,mm.MemoDate order by 1"
            Else
                st = "select mi.MemoNo,mm.MemoDate,format(sum(Qty),'0.00000') as TotalQty, format(sum(Amount),'0.00') as TotalAmount from MemoItem mi, MemoMaster mm where mm.MemoNo=mi.MemoNo and mi.commodity=? group by mi.MemoNo,mm.MemoDate order by 1"
            End If
            adp = New OleDbDataAdapter(st, cn)
            If dnam.Text <> "" Then
                adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text)
            End If
            Dim ds As DataSet = New DataSet
            ' This local r hides the form-level r inside this handler.
            Dim r As Integer = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' The date pickers are overwritten with the dates of the first and last rows, which
            ' are ordered by memo number, not date. With zero rows Rows(0) throws, and the outer
            ' Catch reports it.
            dp1.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            dp2.Text = ds.Tables("cha").Rows(r - 1).Item(1).ToString
            Dim res1 As Double = 0.0
            For i = 0 To r - 1
                ' Column 2 is TotalQty in this query.
                res1 = res1 + ds.Tables("cha").Rows(i).Item(2).ToString
            Next
            Dim no As Double
            no = Math.Round(100000 * res1)
            totqty11.Text = Format(Int(no / 100000), "0")
            totqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            totqty31.Text = Format(no Mod 1000, "000")

            l1.Text = "All Distributed Memowise :"
            ' This second query ignores dnam and covers all commodities. Because rates are in the
            ' GROUP BY, a commodity sold to dealers on different rates shows as several rows.
            st = "select mi.Commodity ,format(sum(Qty),'0.00000') as TotalQty,FreightRate, format(sum(mi.Qty*FreightRate+mi.Qty*LoadingRate+mi.Qty*UnloadingRate),'0.00') as Distri_Charge from MemoMaster mm, MemoItem mi,RateDealer where mm.DealerCode=RateDealer.DealerCode and mm.MemoNo=mi.MemoNo group by mi.Commodity,FreightRate,LoadingRate,UnloadingRate"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds1 As DataSet = New DataSet
            r = adp.Fill(ds1, "cha")
            co2.Text = r
            dg2.DataSource = ds1
            dg2.DataMember = "cha"

            res1 = 0.0
            For i = 0 To r - 1
                ' Column 1 is TotalQty here, feeding the dtotqty boxes.
                res1 = res1 + ds1.Tables("cha").Rows(i).Item(1).ToString
            Next

            no = Math.Round(100000 * res1)
            dtotqty11.Text = Format(Int(no / 100000), "0")
            dtotqty21.Text = Format(Int(no / 1000) Mod 100, "00")
            dtotqty31.Text = Format(no Mod 1000, "000")
            l2.Text = "Distributed Commoditywise :"

            ' The inner Try reports failures in rebuilding RateAmtTemp separately, leaving both
            ' grids already filled.
            Try
                type = "CommDistribu"
                cn.Open()
                st = "delete from RateAmtTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' The sums are stored unformatted, and the commodity is given a trailing '*' so
                ' iName follows the same star-separated shape as the godown report.
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Charge) select mi.Commodity&'*',sum(mi.Qty),sum(mi.Amount),FreightRate,sum(mi.Qty*FreightRate+mi.Qty*LoadingRate+mi.Qty*UnloadingRate) from MemoMaster mm, MemoItem mi,RateDealer where mm.DealerCode=RateDealer.DealerCode and  mm.MemoNo=mi.MemoNo group by mi.Commodity ,FreightRate,LoadingRate,UnloadingRate"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                Dim st1 As String
                ' The dates stamped here are the ones just derived from the first and last memo
                ' rows.
                st1 = "update RateAmtTemp set FromDate=?,ToDate=?,Title='Commidity',Remark='" & "Distribution of Commodity" & "'"
                cmd = New OleDbCommand(st1, cn)
                cmd.Parameters.AddWithValue("?", dp1.Text)
                cmd.Parameters.AddWithValue("?", dp2.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
                stPrint = "select iName,Qty,Amount,Rate,Charge,FromDate,ToDate,Title,Remark from RateAmtTemp order by iName"
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try

        Catch ex As Exception
            ' Errors outside the inner block, such as an empty result at the date lookup, are
            ' shown with a read-error prefix.
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub
End Class
