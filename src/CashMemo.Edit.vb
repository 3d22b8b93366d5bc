' Edits cash memos in an OLE DB database through three tables: a scratch item list in MemoItemTem,
' saved items in MemoItem, and memo headers in MemoMaster. Every saved memo is addressed by one
' key, busi×10000 + cNo, which each handler rebuilds from those two boxes. A grid click copies a
' row into the editor boxes (cnam, qty10, qty20, rat0, amt0), and the add and delete buttons then
' read those boxes. All handlers share the form-level cn, cmd, adp, st and r. The writing handlers
' open cn only when it is closed and close it in Finally, and a change is followed by showTem or
' showItem, which refresh the grid and totals.
Imports System.Data.oledb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    Public Sub showTem()
        ' The column order here (Commodity, Bag, Qty, Rate, Amount) is the order dg1_CellClick
        ' reads the grid cells by index.
        st = "select Commodity,Bag,Qty,Rate,Amount from MemoItemTem"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        ' Fill opens and closes cn by itself when cn is closed, so no Open is needed here; n is
        ' the number of rows loaded.
        Dim n As Integer = adp.Fill(ds, "cha")
        co.Text = n
        dg1.DataSource = ds.Tables("cha")
        Dim i As Integer
        Dim q As Single
        Dim q10, q20, tq As Double

        q = 0
        q10 = 0
        q20 = 0

        ' Each cell's text is converted to a number when it is added: column 1 (Bag) goes to q,
        ' column 2 (Qty) to q10, and column 4 (Amount) to q20.
        For i = 0 To n - 1
            q = q + ds.Tables("cha").Rows(i)(1).ToString
            q10 = q10 + ds.Tables("cha").Rows(i)(2).ToString
            q20 = q20 + ds.Tables("cha").Rows(i)(4).ToString
        Next i
        ' The local q10 hides the form field of the same name, so Me.q10 is needed to add the
        ' twelfth fixed quantity; q1 through q12 come from the fixed entry rows.
        q10 = q10 + q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + Me.q10 + q11 + q12
        ' Val reads the leading number of each box and gives 0 for an empty box, so blank fixed
        ' rows add nothing. For example, grid amounts 100 and 50 plus amt1 = "25.5" give 175.5.
        q20 = q20 + Val(amt1.Text) + Val(amt2.Text) + Val(amt3.Text) + Val(amt4.Text) + Val(amt5.Text) + Val(amt6.Text) + Val(amt7.Text) + Val(amt8.Text) + Val(amt9.Text) + Val(amt10.Text) + Val(amt11.Text) + Val(amt12.Text)
        tq = q10
        totqty11.Text = Format(q, "0.00")
        ' Quantity is shown to five decimals, while the bag and amount totals use two. For
        ' example, 2.25 is shown as "2.25000".
        totqty21.Text = Format(tq, "0.00000")
        gtot.Text = Format(q20, "0.00")
    End Sub


    Private Sub amt11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt11.TextChanged

    End Sub

    Private Sub amt0_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt0.Click
        Try

            Dim q0, rt0 As Double
            q0 = IIf(qty20.Text = "", 0, qty20.Text)
            Me.q0 = q0
            ' Amount = quantity × rate. For example, qty20 "2.5" and rat0 "40" give "100.00". An
            ' empty quantity counts as 0, but a non-numeric rate throws and lands in the Catch.
            amt0.Text = Format((Me.q0 * rat0.Text), "0.00")
        Catch ex As Exception
            MsgBox("Empty Data.")
        End Try
    End Sub

    Private Sub deleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList.Click
        Try
            ' All four boxes must be filled even though the delete only uses cnam.
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' This deletes every scratch row with that commodity, not only the clicked one.
            st = "delete from MemoItemTem where Commodity=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            Dim p As Integer = cmd.ExecuteNonQuery()
            showTem()
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")

        Finally
            cn.Close()
        End Try
    End Sub


    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' RowIndex −1 is the header. The last grid row is skipped because it is the empty
            ' new-row line, so neither can be loaded.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub

            End If
            cnam.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            rat0.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            amt0.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            Dim flo As Single
            Dim dob As Double
            dob = dg1.Rows(e.RowIndex).Cells(2).Value
            qty20.Text = Format(dob, "0.00000")

            flo = 0
            ' Bag is read in its own Try, so an empty or unconvertible Bag cell leaves 0 instead
            ' of aborting the whole load.
            Try
                flo = dg1.Rows(e.RowIndex).Cells(1).Value
            Catch ex As Exception

            End Try

            qty10.Text = flo
        Catch ex As Exception
            MsgBox(" Database error." + ex.ToString)
        Finally

        End Try

    End Sub

    Private Sub gtot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.TextChanged
        ' w is cleared before nct runs because cinw1 shows whatever w holds after the call.
        w = ""
        If gtot.Text = "" Then
            Exit Sub
        End If
        ' Only the whole-number part of the total is passed to nct. For example, "1234.56" gives
        ' 1234.
        nct(Int(Val(gtot.Text)))
        cinw1.Text = w
        depoAmt.Text = gtot.Text

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Memo key example: busi "3" and cNo "17" give 3×10000 + 17 = 30017.
        showItem(busi.Text * 10000 + cNo.Text)
    End Sub


    Private Sub caddList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caddList2.Click
        Try
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            Dim q0, q20 As Double
            q0 = IIf(qty20.Text = "", 0, qty20.Text)
            q20 = q0

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The memo key and the quantity are written into the SQL text, and the other four
            ' values are bound by position. The order is Commodity, Rate, Amount, Bag, which
            ' matches MemoItem's column order (MemoNo, Commodity, Qty, Rate, Amount, Bag) as used
            ' in ccopy_Click. A quantity of 2.5 is written as 2.50000.
            st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000 + cNo.Text) & ",?," & Format(q20, "0.00000") & ",?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", rat0.Text)
            cmd.Parameters.AddWithValue("?", amt0.Text.Trim)
            cmd.Parameters.AddWithValue("?", qty10.Text)
            Dim m As Integer = cmd.ExecuteNonQuery
            showItem(busi.Text * 10000 + cNo.Text)
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly." + Environment.NewLine + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    Private Sub deleList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList2.Click
        Try
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' This removes every row of that commodity in the current memo only; other memos that
            ' hold the same commodity are untouched.
            st = "delete from MemoItem where Commodity=? and MemoNo=" & (busi.Text * 10000 + cNo.Text)
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            Dim p As Integer = cmd.ExecuteNonQuery
            showItem(busi.Text * 10000 + cNo.Text)
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")

        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        ' As in showTem, Fill manages cn itself. The second column of the first matching Commo row
        ' is taken as the rate.
        r = adp.Fill(ds1, "cha")

        If (r <> 0) Then
            rat0.Text = ds1.Tables("cha").Rows(0)(1).ToString
        Else
            MsgBox("Invalid Commodity.")
            ' An unknown commodity leaves rate 0, so amt0_click then yields 0.00.
            rat0.Text = 0
        End If
    End Sub

    Private Sub iUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUpdate.Click

        Dim dt As String = ""
        dt = (Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000"))
        Dim tm As String = ""
        tm = Now.Hour.ToString("00") + ":" + Now.Minute.ToString("00") + ":" + Now.Second.ToString("00")


        If MessageBox.Show(" Confirm Update Cash Memo?   ", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim tr As OleDbTransaction = Nothing
        Try

            If cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Or cMon.Text = "" Or cWee.Text = "" Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If
            If cSCF.Text = "" Then
                MsgBox(" Empty Dealer Code.")
                Exit Sub
            End If

            ' Reading the existing header first serves two purposes: it rejects a memo number that
            ' is not saved, and it supplies the status value that is re-inserted later.
            st = "select  * from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")

            If (r = 0) Then
                MsgBox(" Invalid Cash Memo Code.")
                Exit Sub
            End If


            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The delete and the re-insert share one transaction, so a failed insert rolls back
            ' the delete and the old header survives. Only the header is replaced; MemoItem rows
            ' are untouched.
            tr = cn.BeginTransaction()
            st = "delete from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            cmd = New OleDbCommand(st, cn, tr)
            Dim p1 As Integer = cmd.ExecuteNonQuery

            ' This statement has 13 ? markers, bound by position to the 13 AddWithValue calls
            ' below, so keep both lists in the same order. The status column keeps the memo's own
            ' status, read above, so a posted (locked) memo is not posted again.
            st = "INSERT INTO MemoMaster VALUES(" & (busi.Text * 10000 + cNo.Text) & ",?,?,?," & _
                "?,?,?,?," & _
                 "?,?,?,?,?," & _
                 "?)"

            cmd = New OleDbCommand(st, cn, tr)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.Parameters.AddWithValue("?", cWee.Text)
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.Parameters.AddWithValue("?", cSCF.Text)
            cmd.Parameters.AddWithValue("?", ctno.Text.Trim)
            cmd.Parameters.AddWithValue("?", depoche.Text.Trim)
            cmd.Parameters.AddWithValue("?", depoDat.Text)
            ' Index 10 is the eleventh MemoMaster column, the status position that ccopy_Click
            ' fills with 'unlock'.
            cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(0).Item(10).ToString)
            cmd.Parameters.AddWithValue("?", rema.Text)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", dadd.Text)
            Dim p As Integer = cmd.ExecuteNonQuery
            tr.Commit()

            showItem(busi.Text * 10000 + cNo.Text)
            MsgBox(" Successfully Update Memo.")

        Catch ex As Exception
            ' After a commit or rollback the transaction's Connection is Nothing, so this guard
            ' skips a rollback that is no longer possible. The early Exit Subs inside Try still
            ' pass through Finally.
            If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then
                tr.Rollback()
            End If
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show(" Confirm Delete Cash Memo?   ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        If cNo.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Try
            st = "select  * from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Cash Memo Code.")
                Exit Sub
            End If
            ' A locked memo is posted to the stock register: revert it first.
            If ds.Tables("cha").Rows(0).Item(10).ToString = "lock" Then
                MsgBox(" The Cash Memo is updated for Stock Register. Revert it first.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from MemoItem where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "delete from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            MsgBox(" Successfully Deleted Memo.")
            ' After a delete, new_inv_Click resets the form for a fresh memo. Closing cn again in
            ' Finally has no effect on an already closed connection.
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox("Invalid Memo or Improper Data. Check Properly." + Environment.NewLine + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded memo, header and items, under the next number (as cnew proposes it). The
    ''' copy is 'unlock': it is not in the stock register until cStock posts it.
    ''' </summary>
    Private Sub ccopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccopy.Click
        If cNo.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Try
            ' The old key must be taken before cnew_Click, because that call replaces cNo and so
            ' changes the key.
            Dim old As Double = busi.Text * 10000 + cNo.Text
            st = "select  * from MemoMaster where MemoNo=" & old
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Cash Memo Code.")
                Exit Sub
            End If
            cnew_Click(sender, e)
            Dim nw As Double = busi.Text * 10000 + cNo.Text
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The header is copied column by column with the status forced to 'unlock', whatever
            ' the source held. A lock state therefore never carries over to the copy.
            st = "insert into MemoMaster select ?,MemoDate,forMonth,forWeek,DealerCode,Block,IndentNoDate,Truck,ChequeNo,ChequeDate,'unlock',MemoRemark,Dname,Daddress from MemoMaster where MemoNo=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", nw)
            cmd.Parameters.AddWithValue("?", old)
            cmd.ExecuteNonQuery()
            st = "insert into MemoItem select ?,Commodity,Qty,Rate,Amount,Bag from MemoItem where MemoNo=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", nw)
            cmd.Parameters.AddWithValue("?", old)
            cmd.ExecuteNonQuery()
            cn.Close()
            ' The new number is added to the cNo list, and the selection handler is run directly
            ' so the copied memo is loaded into the form.
            cNo.Items.Add(cNo.Text)
            cNo_SelectedIndexChanged(sender, e)
            MsgBox(" Memo Copied. New No=" & cNo.Text)
        Catch ex As Exception
            MsgBox("Duplicate Memo or Improper Data. Check Properly." + Environment.NewLine + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
