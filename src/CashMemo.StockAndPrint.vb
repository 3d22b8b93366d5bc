' Handlers for the cash memo form: they post a memo's item quantities into per-commodity stock
' tables and take them back out, print a memo, list memos by month and week or by dealer, look up
' a dealer by name and total the selected grid cells. A memo is keyed in MemoMaster and MemoItem
' as busi.Text * 10000 + cNo.Text. Its MemoStatus ('unlock' or 'lock') decides which of
' cStock_Click and crevert_Click may act, so the two must alternate. The form fields st, adp,
' dsDepo, r and cmd are shared by every handler and are overwritten on each call.
Imports System.Data.OleDb
Imports System.Text
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes a locked memo's quantities back out of the stock register and unlocks it. All of this
    ''' runs in one transaction, so a single failing item leaves the whole memo untouched.
    ''' </summary>
    Private Sub crevert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles crevert.Click
        If cNo.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Try
            Dim sd, ed As String
            sd = Format(Date.Now.Day, "00") + "-" + Format(Date.Now.Month, "00") + "-" + Format(Date.Now.Year, "0000")
            ed = Now.Hour.ToString("00") + ":" + Now.Minute.ToString("00") + ":" + Now.Second.ToString("00")


            ' The key relies on implicit numeric conversion, so busi "3" and cNo "25" give MemoNo
            ' 30025. Text that is not a number throws and reaches the outer Catch. Only a locked
            ' memo is selected, so a memo that was never posted cannot be reverted.
            st = "select  * from MemoMaster where MemoStatus='lock' and MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            r = adp.Fill(dsDepo, "cha")   ' Cash Memo Table
            If r = 0 Then   ' Invalid Cash Memo
                MsgBox(" The Cash Memo is not updated for Stock Register. So this is not required.")
                Exit Sub
            End If
            Dim ccd As String
            ' Column 1 of the memo row is used as the date matched against SDate in each commodity
            ' table.
            ccd = dsDepo.Tables("cha").Rows(0).Item(1).ToString

            ' A transaction needs an open connection. Fill on its own would open and close it
            ' again.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "select  * from MemoItem where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            r = adp.Fill(dsDepo, "cha")   ' Cash Memo Table
            Dim tr As OleDbTransaction = cn.BeginTransaction()
            Dim ck As String
            Dim ck1 As Double = 0
            ' VB evaluates the For bound once, so reusing r for the commodity query below does not
            ' change how many items are visited.
            For i = 0 To r - 1
                Try
                    ck = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                    ck1 = CType(dsDepo.Tables("cha").Rows(i).Item(2).ToString, Double)  ' qty

                    ' Each item's commodity name is itself a table name, so it is bracket-quoted
                    ' rather than passed as a parameter. Only the row for the memo date is read.
                    st = "select  * from " & QuoteTableName(ck) & " where SDate=?"  ' Not for MDate 
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("SDate", ccd)
                    adp.SelectCommand.Transaction = tr
                    Dim ds1 As New DataSet
                    r = adp.Fill(ds1, "cha")   ' Accept Table
                    If r = 0 Then   ' Invalid Accept Table
                        MsgBox("Wrong Commodity=" & ck)
                        ' Rolling back undoes the items already reverted, so the memo stays locked
                        ' with its stock unchanged.
                        tr.Rollback()
                        Exit Sub
                    Else
                        ' Column 3 of the commodity row is the current Sale. Sale 50 with item qty
                        ' 12 is written back as 38, and Val turns empty text into 0.
                        Dim upz As Double = Val(ds1.Tables("cha").Rows(0).Item(3).ToString) - ck1

                        st = "update " & QuoteTableName(ck) & " set Sale=? where SDate=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("Sale", upz)
                        cmd.Parameters.AddWithValue("SDate", ccd)
                        cmd.Transaction = tr
                        cmd.ExecuteNonQuery()     ' Accept Table
                    End If
                Catch ex As Exception
                    MsgBox(cnam.Text + ex.ToString)
                    tr.Rollback()
                    Exit Sub
                End Try       ' MemoItem Table
            Next   ' MemoItem Table
            ' Unlocking inside the same transaction commits it together with the stock changes, so
            ' cStock_Click can post the memo again.
            st = "update MemoMaster set MemoStatus='unlock' where MemoNo=" & busi.Text * 10000 + cNo.Text
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tr
            cmd.ExecuteNonQuery()   ' Cash Memo Table
            tr.Commit()
            MsgBox(" Successfully updated Stack Register.")
            ' Re-runs the memo selection handler to refresh what the form shows.
            cNo_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            ' Runs after the Exit Sub paths too, so every branch leaves the connection closed.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Posts the memo into the stock register: each item's quantity is added to Sale of its
    ''' commodity's row for the memo date (the row is made when there is none), then the memo is
    ''' locked. crevert_Click takes it back out.
    ''' </summary>
    Private Sub cStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cStock.Click
        If cNo.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Try
            ' Only an unlocked memo is selected, which keeps a memo from being posted twice.
            st = "select  * from MemoMaster where MemoStatus='unlock' and MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            r = adp.Fill(dsDepo, "cha")
            If r = 0 Then
                MsgBox(" The Cash Memo is already updated for Stock Register.")
                Exit Sub
            End If
            Dim ccd As String = dsDepo.Tables("cha").Rows(0).Item(1).ToString
            ' Opened here so the item query, the addSale calls and the lock update share one
            ' connection until Finally closes it.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "select  * from MemoItem where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            Dim n As Integer = adp.Fill(dsDepo, "cha")
            For i = 0 To n - 1
                Dim ck As String = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                ' As in crevert, an item that fails (no table for its commodity) is reported and
                ' the others are still posted, so the memo is locked once and reverted alike.
                Try
                    NonSeparMemo.addSale(ck, ccd, Val(dsDepo.Tables("cha").Rows(i).Item(2).ToString))
                Catch ex As Exception
                    MsgBox("Wrong Commodity=" & ck & Environment.NewLine & ex.Message)
                End Try
            Next
            ' No transaction wraps this handler. Items posted before a failure stay posted, and
            ' the memo is locked even when some items raised errors in the loop.
            st = "update MemoMaster set MemoStatus='lock' where MemoNo=" & busi.Text * 10000 + cNo.Text
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully updated Stock Register.")
            cNo_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MsgBox("Wrong Commodity or Improper Data Enter. Check Properly." + Environment.NewLine + ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print.Click
        ' PrintFlag is form-level state, set before any check, so it stays 1 even when the memo
        ' turns out to be invalid.
        PrintFlag = 1
        Try
            ' Requires at least one saved item before anything is printed.
            st = "select  * from MemoItem where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As Object = New DataSet
            r = adp.Fill(ds, "cha")   ' Cash Memo Table
            If r = 0 Then   ' Invalid Cash Memo or Commo Not Saved.
                MsgBox(" Invalid Memo No. or Commodity Not Saved for the Cash Memo.")
                Exit Sub
            End If
            Dim obj As New CashMemo_PRINT
            ' CH carries the memo number for CashMemo_PRINT. It is assigned before MemoMaster is
            ' checked, so a failed check still leaves it changed.
            CH = busi.Text * 10000 + cNo.Text
            st = "select  * from MemoMaster where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")   ' Cash Memo Table
            If r = 0 Then   ' Invalid Cash Memo
                MsgBox(" Invalid Memo No.")
                Exit Sub
            End If
            ' The print form is shown only when both the items and the master row exist.
            obj.Show()

        Catch ex As Exception
            MsgBox("Invoice No error." + ex.ToString)
        End Try
    End Sub

    Private Sub ctno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctno.Click
        Try
            ' Fills the truck list with each distinct Truck value, sorted by the first column.
            ' Previous entries and typed text are cleared first.
            st = "select distinct Truck from MemoMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ctno.Items.Clear()
            ctno.Text = ""
            For i = 0 To r - 1
                ctno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cWee.Text = "" Or cMon.Text = "" Then
            MsgBox("   Month or Week Not Given.")
            Exit Sub
        End If
        Try
            ' Lists every memo for the given month and week, across all dealers.
            st = "select  * from MemoMaster where forMonth=? and forWeek=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("forWeek", cWee.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Month and Week for the Dealer.")
                dcod.Text = ""
            Else
                cNo.Items.Clear()
                ' Column 0 is MemoNo, and Substring(4) drops its first four characters to leave
                ' the part shown in cNo. A value shorter than four characters throws into the
                ' Catch.
                cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
                For i = 0 To r - 1
                    cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
                Next i
                MsgBox("Cash Memo Selected Month and Week. No=" & r)
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub dealerMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealerMemo.Click
        If dcod.Text = "" Then
            MsgBox("  Dealer Code  Not Given.")
            Exit Sub
        End If
        Try
            ' Same listing as Button1_Click, filtered by dealer code instead of month and week.
            st = "select  * from MemoMaster where DealerCode=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("DealerCode", dcod.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" No Cash-Memo for the Dealer .")
                dcod.Text = ""
            Else
                cNo.Items.Clear()
                cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
                For i = 0 To r - 1
                    cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
                Next i
                MsgBox("Cash Memo Loaded for the dealer code. No-" & r)
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then
            ' When every cell is selected, only the count is reported and nothing is summed.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try
                    Dim copiedRows As New StringBuilder()
                    Dim total As Double = 0.0
                    For i As Integer = 0 To selectedCellCount - 1
                        copiedRows.Append("Item " + CStr(i + 1) & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Adding 0 to the text forces a numeric conversion. A cell that is empty
                        ' or not numeric throws, which ends in "Invalid Data." with no window
                        ' shown.
                        total += 0 + dg1.SelectedCells(i).Value.ToString()
                        copiedRows.Append(Environment.NewLine)
                    Next i
                    ' Format returns text that is converted back to Double, which rounds the total
                    ' to five decimals: 3.234567 becomes 3.23457.
                    total = Format(total, "0.00000")

                    copiedRows.Append("Total:(" + CStr(selectedCellCount) + ") = " + CStr(total))
                    Dim s As New Sum_Display
                    s.t1.Text = copiedRows.ToString()
                    s.Text = "Selected Cells Values."
                    s.Show()
                    s.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try

            End If

        End If
    End Sub
    ''' <summary>
    ''' Warns when the dealer already has a memo for the chosen month and week. As a Sub it returns
    ''' nothing, so a caller carries on either way.
    ''' </summary>
    Sub MemoExist()
        st = "select  * from MemoMaster where forMonth=? and forWeek=? and  DealerCode=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("forMonth", cMon.Text)
        adp.SelectCommand.Parameters.AddWithValue("forWeek", cWee.Text)
        adp.SelectCommand.Parameters.AddWithValue("DealerCode", dcod.Text)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If r <> 0 Then
            MsgBox(" Already Exist Memo. for the Dealer of the Month and Week.")
            Exit Sub
        Else
        End If
    End Sub
    Private Sub MemoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoName.Click
        Try
            Dim ds2 As New DataSet
            ' Several dealers may share a name. The first row fills the detail boxes, and every
            ' matching code is offered in dcod.
            st = "select * from dealer where Dname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("Dname", dnam.Text.Trim)
            r = adp.Fill(ds2, "com")
            If r <> 0 Then
                ' Columns 1, 0, 3 and 5 of the dealer row go to dblo, the dealer code, the address
                ' and cSCF, in that order.
                dblo.Text = ds2.Tables("com").Rows(0).Item(1).ToString
                dcod.Text = ds2.Tables("com").Rows(0).Item(0).ToString
                dadd.Text = ds2.Tables("com").Rows(0).Item(3).ToString
                cSCF.Text = ds2.Tables("com").Rows(0).Item(5).ToString
                dcod.Items.Clear()
                For i = 0 To r - 1
                    dcod.Items.Add(ds2.Tables("com").Rows(i).Item(0).ToString)
                Next
                ' Runs only after dcod holds the found code, because MemoExist filters on
                ' dcod.Text.
                MemoExist()
            Else
                dcod.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub amt0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt0.TextChanged
    End Sub
    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket, so "Rice]Old" becomes
    ''' "[Rice]]Old]" and cannot end the identifier early.
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Returns the quantity of one commodity already on this dealer's memos for the month and week.
    ''' No match, or any error after the message, returns the 0 set first.
    ''' </summary>
    Function qtyAlready(comm As String, mon As String, wee As String, dc As String) As Single
        qtyAlready = 0
        Try
            ' With Commodity fixed by its parameter, the grouping yields at most one row, and its
            ' second column is the sum.
            st = "select  Commodity,sum(qty) from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and Commodity=? and forMonth=? and forWeek=? and  DealerCode=? group by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("Commodity", comm)
            adp.SelectCommand.Parameters.AddWithValue("forMonth", mon)
            adp.SelectCommand.Parameters.AddWithValue("forWeek", wee)
            adp.SelectCommand.Parameters.AddWithValue("DealerCode", dc)
            Dim ds3 As New DataSet
            Dim aa As Integer = adp.Fill(ds3, "cha")
            If aa = 0 Then
                qtyAlready = 0
            Else
                ' The summed text is converted implicitly to Single on return.
                qtyAlready = ds3.Tables("cha").Rows(0).Item(1).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
