' Builds sales-register views for the SaleReg form from the MemoMaster and MemoItem tables through
' one shared OLE DB connection. Each button handler first clears or recreates a scratch table
' (SaleRegPrint, saleReg, RateAmtTemp or SaleRegTemp), then fills it with inserts and updates, and
' finally loads it into the grid dg1 with its row count in co. All handlers share the form-level
' cn, cmd, adp and st. Each one opens cn if needed and closes it in Finally, so no connection
' stays open between clicks. The date range comes from dp1 and dp2, and the month comes from cMon.
Imports System.Collections.Generic
Imports System.Data.OleDb
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a per-month total for the one commodity typed in cnam, over the dp1 to dp2 range, and
    ''' also copies those totals into saleReg with the commodity and dates stamped on every row.
    ''' </summary>
    Private Sub monthComm_Click(sender As Object, e As EventArgs) Handles monthComm.Click
        Dim ds As DataSet
        Dim dsTemp As DataSet
        Dim r As Integer

        Try
            ' An empty commodity name stops here; the Finally block still closes cn.
            If cnam.Text = "" Then
                MsgBox("Empty Date.")
                Exit Sub
            End If

            cn.Open()


            ' SaleRegPrint is emptied first, so the grouping below sees only this run's rows and
            ' never totals from an earlier click.
            st = "delete from SaleRegPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' One row is inserted per memo line, labelled by month text such as Mar,2024, with
            ' quantity in NFSA and rate in Additional; the three ? markers bind by position to
            ' cnam, dp1 and dp2.
            st = "insert into SaleRegPrint(Period,NFSA,Additional) select Format(cdate(MemoDate), 'mmm')&','&Format(cdate(MemoDate), 'yyyy'),qty,rate from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Grouping on the month label gives, for lines of 2 at rate 10 and 1 at rate 12 in the
            ' same month, Quantity 3.00000 and Amt 32.00.
            st = "select  Period,Format(sum(NFSA),'0.00000') as Quantity,Format(sum(NFSA*Additional),'0.00') as Amt from SaleRegPrint group by Period"

            adp = New OleDbDataAdapter(st, cn)
            dsTemp = New DataSet
            r = adp.Fill(dsTemp, "cha")

            co.Text = r
            dg1.DataSource = dsTemp
            dg1.DataMember = "cha"


            st = "delete from saleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The same aggregation as the grid query, stored in saleReg after that table is
            ' emptied.
            st = "insert into saleReg(MemoDate,PHH_RICE_Qty,PHH_RICE_Amount) select  Period,Format(sum(NFSA),'0.00000') as Quantity,Format(sum(NFSA*Additional),'0.00') as Amt from SaleRegPrint group by Period"


            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' With no WHERE clause, every saleReg row gets the commodity and the two date texts,
            ' so each row carries the report header values.
            st = "update saleReg set NoOfHead=?,DealerName=?,DealerAddress=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' The report kind and query are kept in form-level fields for use outside this method;
            ' ds is created but never filled here.
            type = "CommoSale"

            ds = New DataSet
            st = "select * from SaleReg"
            stPrint = st

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Empty handler, so changing a date runs nothing; the range is read only when a button is
    ''' clicked.
    ''' </summary>
    Private Sub dp1_ValueChanged(sender As Object, e As EventArgs) Handles dp1.ValueChanged

    End Sub

    Private Sub dp2_ValueChanged(sender As Object, e As EventArgs) Handles dp2.ValueChanged

    End Sub

    ''' <summary>
    ''' For the month in cMon, writes one RateAmtTemp row per dealer holding that dealer's summed
    ''' ATTA, RICE, WHEAT and SUGAR quantities.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If cMon.Text = "" Then
            MsgBox("Month Not Selected")
            Exit Sub
        End If


        ' Answering No leaves all tables untouched.
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' RateAmtTemp is cleared so the grid shows only dealers for this month.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Dim ds As DataSet
            Dim dsAtta As DataSet
            Dim dsRice As DataSet
            Dim dsSugar As DataSet
            Dim dsWheat As DataSet
            Dim rDealer As Integer
            Dim rAtta As Integer
            Dim rRice As Integer
            Dim rWheat As Integer
            Dim rSugar As Integer

            Dim dealerCode As String
            Dim ClientName As String
            Dim ClientAddress As String
            Dim Qty As Double
            Dim Charge As Double
            Dim LoadingCharge As Double
            Dim UnloadingCharge As Double
            Dim str As String

            ' Each distinct dealer with a memo in the month drives one pass of the loop, and so
            ' one inserted row.
            st = "select  distinct DealerCode from MemoMaster where forMonth=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            ds = New DataSet
            rDealer = adp.Fill(ds, "cha")
            For i = 0 To rDealer - 1
                dealerCode = ds.Tables("cha").Rows(i).Item(0).ToString

                ' The four totals are reset per dealer, so a commodity a dealer did not buy stays
                ' 0 and does not carry over from the previous dealer.
                Charge = 0
                Qty = 0
                UnloadingCharge = 0
                LoadingCharge = 0

                st = "select  * from MemoMaster where DealerCode=? and forMonth=? order by cdate(MemoDate),MemoNo"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealerCode)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                Dim ds1 As DataSet = New DataSet
                Dim r1 As Integer = adp.Fill(ds1, "cha")

                ' Name and address are taken from columns 12 and 13 of the dealer's earliest memo.
                ' The dealer came from the same table and month, so at least one row exists.
                ClientName = ds1.Tables("cha").Rows(0).Item(12).ToString
                ClientAddress = ds1.Tables("cha").Rows(0).Item(13).ToString

                ' Each commodity query matches by substring with LIKE, so any commodity name
                ' containing ATTA adds to this sum. With no matching lines the sum is null and
                ' ToString gives an empty string, which the check below skips, leaving 0.
                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%ATTA%'"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealerCode)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                dsAtta = New DataSet
                rAtta = adp.Fill(dsAtta, "cha")
                If dsAtta.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' The formatted text is converted implicitly to Double on assignment.
                    Charge = dsAtta.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%RICE%'"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealerCode)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                dsRice = New DataSet
                rRice = adp.Fill(dsRice, "cha")
                If dsRice.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    Qty = dsRice.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%WHEAT%'"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealerCode)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                dsWheat = New DataSet
                rWheat = adp.Fill(dsWheat, "cha")
                If dsWheat.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    LoadingCharge = dsWheat.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%SUGAR%'"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealerCode)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                dsSugar = New DataSet
                rSugar = adp.Fill(dsSugar, "cha")
                If dsSugar.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    UnloadingCharge = dsSugar.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' OLE DB parameters bind by position, not name, so the order of the AddWithValue
                ' calls below decides which column each sum lands in.
                st = "insert into RateAmtTemp(iName,Title,Qty,Charge,LoadingCharge,UnloadingCharge) values(?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ClientName)
                cmd.Parameters.AddWithValue("?", ClientAddress)
                cmd.Parameters.AddWithValue("?", Qty)
                cmd.Parameters.AddWithValue("?", LoadingCharge)
                cmd.Parameters.AddWithValue("?", UnloadingCharge)
                cmd.Parameters.AddWithValue("?", Charge)
                cmd.ExecuteNonQuery()
            Next

            ' The month text is stored in every row's FromDate and kept in period, with type, for
            ' use outside this method.
            type = "TotSale"
            period = cMon.Text
            str = "update RateAmtTemp set FromDate=?"

            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("?", period)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            st = "select * from RateAmtTemp"
            stPrint = st



            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills SaleReg with one row per memo in the date range, then spreads each memo's commodity
    ''' quantities and amounts into the matching per-commodity columns, and opens the print form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try
            Dim rMemo As Integer

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' SaleReg is emptied, then one row is inserted per memo with dealer details and
            ' month,week text.
            st = "delete from SaleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleReg(DealerCode,DealerName,DealerAddress,IndentNoDate,MonthWeek,TrackNo,MemoDate,MemoNo) "

            st = st + "select  DealerCode,Dname,Daddress,IndentNoDate,forMonth&','&forWeek,Block,MemoDate,MemoNo  from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Every commodity column is zeroed first, so a memo without a given commodity shows 0
            ' rather than null.
            st = "update SaleReg set PHH_RICE_Qty=0,PHH_RICE_Amount=0,PHH_ATTA_Qty=0,PHH_ATTA_Amount=0,PHH_WHEAT_Qty=0,PHH_WHEAT_Amount=0,SPHH_SUGAR_Qty=0,SPHH_SUGAR_Amount=0,AAY_RICE_Qty=0,AAY_RICE_Amount=0,AAY_ATTA_Qty=0,AAY_ATTA_Amount=0,AAY_WHEAT_Qty=0,AAY_WHEAT_Amount=0,AAY_SUGAR_Qty=0,AAY_SUGAR_Amount=0,RKSY_I_RICE_Qty=0,RKSY_I_RICE_Amount=0,RKSY_I_WHEAT_Qty=0,RKSY_I_WHEAT_Amount=0,RKSY_II_RICE_Qty=0,RKSY_II_RICE_Amount=0,RKSY_II_WHEAT_Qty=0,RKSY_II_WHEAT_Amount=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Lines are grouped per memo and commodity and ordered by MemoNo. This keeps all of
            ' one memo's rows adjacent, which the flush-on-change loop below depends on.
            st = "select  Commodity,Sum(Qty),Max(Rate),Sum(Amount),MemoNo from MemoItem where MemoNo in(select MemoNo from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?)) group by MemoNo,Commodity order by MemoNo"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            dsDepo = New DataSet
            rMemo = adp.Fill(dsDepo, "cha")

            MsgBox("No.of Records=" & rMemo)

            ' Exit Sub inside Try still runs Finally, which restores the form and closes cn.
            If rMemo = 0 Then
                MsgBox("No record found.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim trackNoNew As Long
            Dim trackNoOld As Long
            ' Both trackers start at the first MemoNo, so the first row does not trigger a flush
            ' of the still-empty clause.
            trackNoNew = dsDepo.Tables("cha").Rows(0).Item(4).ToString
            trackNoOld = dsDepo.Tables("cha").Rows(0).Item(4).ToString

            Dim update_name As String = ""
            Dim update_value As String = ""
            Dim update_params As New List(Of String)

            ' Builds one UPDATE per memo. Rows RICE/101, ATTA/101, RICE/102 give, at the third
            ' row, "set [RICE_Qty]=?,[RICE_Amount]=?,[ATTA_Qty]=?,[ATTA_Amount]=? where MemoNo=?"
            ' with four values plus 101. The commodity text plus _Qty or _Amount must match a
            ' SaleReg column name.
            For k = 0 To rMemo - 1
                Me.Enabled = False
                ' This lets the form repaint during the loop.
                Application.DoEvents()
                Dim commodity As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                Dim qty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                Dim amount As String = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                trackNoNew = dsDepo.Tables("cha").Rows(k).Item(4).ToString

                ' A change of MemoNo sends the accumulated clause for the previous memo, then
                ' starts a fresh clause and parameter list.
                If trackNoNew <> trackNoOld Then
                    st = "Update SaleReg set " & update_name & " where MemoNo=?"
                    cmd = New OleDbCommand(st, cn)
                    For Each v As String In update_params
                        cmd.Parameters.AddWithValue("?", v)
                    Next
                    cmd.Parameters.AddWithValue("?", trackNoOld)
                    cmd.ExecuteNonQuery()
                    update_value = ""
                    update_name = ""
                    update_params.Clear()
                End If

                ' update_value is empty for a memo's first commodity and a comma afterwards, so
                ' clauses join without a leading comma.
                update_name = update_name & update_value & QuoteName(commodity & "_Qty") & "=?," & QuoteName(commodity & "_Amount") & "=?"
                update_params.Add(qty)
                update_params.Add(amount)

                update_value = ","

                trackNoOld = trackNoNew

            Next

            ' The last memo never sees a following MemoNo change, so its clause is sent here after
            ' the loop.
            st = "Update SaleReg set " & update_name & " where MemoNo=?"
            cmd = New OleDbCommand(st, cn)
            For Each v As String In update_params
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.Parameters.AddWithValue("?", trackNoOld)
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.Default


            ' Keeps only the last four digits, so a MemoNo of 50017 becomes 17. This runs after
            ' all updates, which matched on the full number.
            st = "Update SaleReg set MemoNo=(MemoNo mod 10000) "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            type = "newsale"
            period = "From " & dp1.Text & " To " & dp2.Text

            Dim str As String
            ' Every row gets the date-range text in NoOfHead and the cMon text in IndentNoDate.
            str = "update SaleReg set NoOfHead=?,IndentNoDate=?"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("?", period)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.ExecuteNonQuery()
            Dim dss As DataSet

            dss = New DataSet
            st = "select * from SaleReg order by DealerName,MemoNo"
            stPrint = st

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(dss, "INV")

            co.Text = r
            dg1.DataSource = dss
            dg1.DataMember = "INV"
            Dim rpt As New SaleReg_PRINT

            rpt.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates SaleRegTemp with one numeric column per commodity sold in the range, fills each
    ''' memo's quantities into those columns, then adds a per-row total in the grid.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Dim ds As DataSet
            Dim rMemo As Integer
            Dim r1 As Integer
            Dim stg As String
            Dim stg1 As String

            ' The grid is bound to an empty DataSet before the table is dropped, so it shows
            ' nothing while the table is rebuilt.
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Dropping fails when the table does not exist yet; that error is ignored so the first
            ' run can proceed.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select distinct Commodity from MemoItem where MemoNo in(select MemoNo from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?))  order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            r = adp.Fill(ds1, "cha")
            stg = ""

            ' The first nine columns are fixed, DealerCode through MemoNo, so commodity columns
            ' start at index 9, which the total loop below depends on.
            stg = "CREATE TABLE SaleRegTemp(DealerCode text,DealerName text, DealerAddress text,IndentNoDate text,MonthWeek text, Truck text,Block text,MemoDate text,MemoNo NUMBER"

            For i = 0 To r - 1
                stg1 = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' Each distinct commodity becomes a bracketed NUMBER column. If two names collide,
                ' CREATE TABLE fails and the catch below reports it.
                stg = stg & ", " & QuoteName(stg1) & " NUMBER"
            Next

            stg = stg & ")"
            cmd = New OleDbCommand(stg, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(DealerCode,DealerName,DealerAddress,IndentNoDate,MonthWeek,Truck,Block,MemoDate,MemoNo) "

            st = st + "select  DealerCode,Dname,Daddress,IndentNoDate,forMonth&','&forWeek,Truck,Block,MemoDate,MemoNo from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()


            ' Column 0 of MemoMaster is read as the memo number for matching SaleRegTemp rows.
            st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            rMemo = adp.Fill(ds, "cha")

            Dim memoNo As String
            For i = 0 To rMemo - 1
                memoNo = ds.Tables("cha").Rows(i).Item(0).ToString

                st = "select  Commodity,Qty as Quantity,Rate,Amount from MemoItem where MemoNo=?"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", memoNo)
                dsDepo = New DataSet
                r1 = adp.Fill(dsDepo, "cha")
                For k = 0 To r1 - 1
                    Dim commodity As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim qty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim amount As String = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                    Dim amountDouble As Double = (qty)

                    ' If a memo lists the same commodity twice, the later quantity is added to the
                    ' earlier one.
                    st = "Update SaleRegTemp set " & QuoteName(commodity) & "=IIf(" & QuoteName(commodity) & " Is Null,0," & QuoteName(commodity) & ")+? where MemoNo=?"

                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", CDbl(qty))
                    cmd.Parameters.AddWithValue("?", memoNo)
                    cmd.ExecuteNonQuery()
                Next
            Next

            toS.Text = 0

        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try

        ' Runs after the first block even if it failed, so the total step below also runs on a
        ' partly built table.
        Me.detail.Enabled = True

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' TotalQty is added after every commodity column, so it is the last grid column, at
            ' ColumnCount - 1.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            Dim totRow As Double = 0
            Dim totCol As Double = 0

            ' The last grid row is the new-row line, which takes no values.
            For i = 0 To dg1.RowCount - 2
                totRow = 0
                totCol = 0
                ' Sums the commodity cells from index 9 up to just before TotalQty; an empty cell,
                ' or one whose value errors, is skipped. Cells of 2.5 and 1 give 3.50000.
                For p = 9 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            totRow = totRow + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next
                ' When the For loop ends, p has passed its upper bound and equals ColumnCount - 1,
                ' the TotalQty cell. The total is set in the bound grid only; no command writes it
                ' back to the table.
                dg1.Rows(i).Cells(p).Value = Format(totRow, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Brackets a name for use as an Access identifier in built SQL, removing any ] so the text
    ''' cannot close the bracket early. PHH RICE gives [PHH RICE], and A]B gives [AB].
    ''' </summary>
    Private Shared Function QuoteName(name As String) As String
        Return "[" & name.Replace("]", "") & "]"
    End Function

End Class
