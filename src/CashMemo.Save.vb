' Saves a cash memo and shows its saved lines, working through the shared connection `cn` and the
' form-level fields `st`, `cmd`, `adp`, `dsDepo` and `r`, which every method here overwrites.
' `caddList_Click` stages one line at a time in `MemoItemTem`, outside any transaction.
' `SAVE_Click` then does all of its writes in one transaction: the master row, the twelve fixed
' line slots that hold a nonzero quantity, and every staged line. It then empties the staging
' table and commits. After the commit, `showItem` reloads the memo's lines into the grid and
' rebuilds the totals, so staging must come before saving.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Odbc

Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a whole memo or nothing. The memo number is `busi` × 10000 + `cNo`; VB converts the
    ''' `cNo` text to Double for the addition. For example, busi "3" and cNo "25" give 30025, and
    ''' that value is used as text for every row and for the reload.
    ''' </summary>
    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click
        Dim dt As Date = cdat.Text
        ' Builds a yyyymmdd number from the memo date (year × 10000 + month × 100 + day), so that
        ' plain numeric comparison orders dates correctly.
        Dim td As Long = Format((dt.Year), "0000") & Format((dt.Month), "00") & Format((dt.Day), "00")
        ' The later cutoff has to be tested first, because any date past it also passes the
        ' earlier one. Past the later cutoff the process ends and nothing is saved. Between the
        ' two cutoffs a warning is shown and saving goes on.
        Select Case td
            Case Is >= 20260401
                Dim lo As New Developer
                lo.mes.Text = "Software Has Been Expired . Renew Immediately."
                MsgBox(lo.mes.Text)
                lo.ShowDialog()
                Environment.Exit(0)
            Case Is >= 20260301
                Dim lo As New Developer
                lo.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                lo.ShowDialog()
        End Select
        ' `Or` and `And` here do not short-circuit. That is harmless because each operand only
        ' reads a Text property. A memo needs at least one of month, week or remark.
        If cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Then
            MsgBox(" Empty Data.")
        ElseIf cSCF.Text = "" Then
            MsgBox(" Empty Dealer Code.")
        ElseIf cMon.Text = "" And cWee.Text = "" And rema.Text = "" Then
            MsgBox(" Empty Remark/Month/Week Data.")
        Else
            Dim datt As String = Format(DateTime.Now.Day(), "00") & "-" & Format(DateTime.Now.Month(), "00") & "-" & Format(DateTime.Now.Year(), "0000")
            Dim current As String = Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
            Dim tr As OleDbTransaction = Nothing
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Every insert, the staging read and the staging delete are enlisted in this
                ' transaction, so a failure anywhere undoes all of them together.
                tr = cn.BeginTransaction()
                ' OleDb binds `?` markers by position, so the order of the AddWithValue calls
                ' below must match the column order of `MemoMaster`. The literal 'unlock' fills
                ' the eleventh column, between the ninth and tenth parameters.
                st = "INSERT INTO MemoMaster VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?,?,?,?,?,'unlock',?,?,?)"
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
                cmd.Parameters.AddWithValue("?", rema.Text)
                cmd.Parameters.AddWithValue("?", dnam.Text)
                cmd.Parameters.AddWithValue("?", dadd.Text)
                cmd.ExecuteNonQuery()

                ' Twelve fixed line slots follow, each with the same shape. A slot is written only
                ' when `Val` of its quantity is nonzero, so blank or zero slots add no row. The
                ' quantity is stored with five decimals.
                If Val(q1) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com1.Text)
                    cmd.Parameters.AddWithValue("?", Format(q1, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat1.Text)
                    cmd.Parameters.AddWithValue("?", amt1.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty11.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q2) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com2.Text)
                    cmd.Parameters.AddWithValue("?", Format(q2, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat2.Text)
                    cmd.Parameters.AddWithValue("?", amt2.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty12.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q3) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com3.Text)
                    cmd.Parameters.AddWithValue("?", Format(q3, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat3.Text)
                    cmd.Parameters.AddWithValue("?", amt3.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty13.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q4) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com4.Text)
                    cmd.Parameters.AddWithValue("?", Format(q4, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat4.Text)
                    cmd.Parameters.AddWithValue("?", amt4.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty14.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q5) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com5.Text)
                    cmd.Parameters.AddWithValue("?", Format(q5, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat5.Text)
                    cmd.Parameters.AddWithValue("?", amt5.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty15.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q6) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com6.Text)
                    cmd.Parameters.AddWithValue("?", Format(q6, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat6.Text)
                    cmd.Parameters.AddWithValue("?", amt6.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty16.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q7) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com7.Text)
                    cmd.Parameters.AddWithValue("?", Format(q7, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat7.Text)
                    cmd.Parameters.AddWithValue("?", amt7.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty17.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q8) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com8.Text)
                    cmd.Parameters.AddWithValue("?", Format(q8, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat8.Text)
                    cmd.Parameters.AddWithValue("?", amt8.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty18.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q9) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com9.Text)
                    cmd.Parameters.AddWithValue("?", Format(q9, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat9.Text)
                    cmd.Parameters.AddWithValue("?", amt9.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty19.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q10) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com10.Text)
                    cmd.Parameters.AddWithValue("?", Format(q10, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat10.Text)
                    cmd.Parameters.AddWithValue("?", amt10.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty110.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q11) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com11.Text)
                    cmd.Parameters.AddWithValue("?", Format(q11, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat11.Text)
                    cmd.Parameters.AddWithValue("?", amt11.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty111.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                If Val(q12) <> 0 Then
                    st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", com12.Text)
                    cmd.Parameters.AddWithValue("?", Format(q12, "0.00000"))
                    cmd.Parameters.AddWithValue("?", rat12.Text)
                    cmd.Parameters.AddWithValue("?", amt12.Text.Trim)
                    cmd.Parameters.AddWithValue("?", qty112.Text.Trim)
                    cmd.ExecuteNonQuery()
                End If
                ' The select must carry the transaction as well. OleDb rejects commands on a
                ' connection with a pending transaction unless they are given that transaction.
                st = "select  * from MemoItemTem"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Transaction = tr
                dsDepo = New DataSet
                r = adp.Fill(dsDepo, "cha")
                Dim d1, d2, d3, d4 As String, d6 As Double = 0
                ' Copies each staged line into `MemoItem` under this memo's number. A line whose
                ' quantity (column 1) has `Val` ≤ 0 is skipped through the `fff` label and gets no
                ' row.
                For i = 0 To r - 1
                    d1 = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                    d2 = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                    d3 = dsDepo.Tables("cha").Rows(i).Item(2).ToString
                    d4 = dsDepo.Tables("cha").Rows(i).Item(3).ToString
                    Try
                        If Val(d2) <= 0 Then GoTo fff
                        Dim b5 As Single = 0
                        Try
                            b5 = dsDepo.Tables("cha").Rows(i).Item(4).ToString
                        Catch ex As Exception

                        End Try
                        ' The fifth value is recomputed from the quantity, rounded to two
                        ' decimals. ATTA lines divide by 0.494 and all others by 0.5. For example,
                        ' 1.235 ATTA gives 2.50, and 2 of anything else gives 4.00. The value is
                        ' concatenated into the SQL text, not bound.
                        Dim doA As Double = CType(d2, Double)
                        Dim ty = d1
                        If ty.Contains("ATTA") Then
                            b5 = Format(doA / 0.494, "0.00")
                        Else
                            b5 = Format(doA / 0.5, "0.00")
                        End If

                        st = "INSERT INTO MemoItem VALUES(" & CType(CType(busi.Text, Double) * 10000 + cNo.Text, String) & ",?,?,?,?," & b5 & ")"

                        cmd = New OleDbCommand(st, cn, tr)
                        cmd.Parameters.AddWithValue("?", d1)
                        cmd.Parameters.AddWithValue("?", d2)
                        cmd.Parameters.AddWithValue("?", d3)
                        cmd.Parameters.AddWithValue("?", d4)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(cnam.Text & ex.ToString)
                        Throw
                    End Try
fff:
                Next
                ' Clears every temporary row once all of them are written or skipped.
                st = "delete from MemoItemTem"
                cmd = New OleDbCommand(st, cn, tr)
                cmd.ExecuteNonQuery()
                ' Clearing `tr` after the commit keeps the outer handler from trying to roll back
                ' a committed transaction if the reload or `cStock_Click` throws.
                tr.Commit()
                tr = Nothing
                showItem(CType(CType(busi.Text, Double) * 10000 + cNo.Text, String))
                cStock_Click(sender, e)
            Catch ex As Exception
                ' Any failure in the block lands here, not only a duplicate key. Rows written
                ' before the commit are rolled back.
                If tr IsNot Nothing Then
                    ' A rollback failure is swallowed so that the original error is still
                    ' reported.
                    Try
                        tr.Rollback()
                    Catch ex2 As Exception

                    End Try
                End If
                MsgBox("Already Exist Memo. Check Properly." & Environment.NewLine & ex.ToString)
            Finally
                ' Closes the connection on every path, including after `showItem`, which runs
                ' while it is still open.
                cn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads every `MemoItem` row for memo `ddd` into `dg1`, sorted by the first column, Commodity.
    ''' It also fills the row count, the bag, quantity and amount totals, and per-commodity quantity
    ''' totals. `ddd` is concatenated straight into the query, so it must be a numeric memo number.
    ''' </summary>
    Sub showItem(ByVal ddd As String)
        Try
            ' `format()` runs inside the query, so Quantity and Amt arrive as text. The loop below
            ' converts them back to numbers.
            st = "select  Commodity,Bag,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt from MemoItem where MemoNo=" & ddd & " order by 1"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = CType(r, String)
            ' Bound to the table itself: a DataMember left at "cha" makes Mono's grid refuse the
            ' next DataSet that has no such table (new_inv, cnew, the next showItem).
            dg1.DataSource = dsDepo.Tables("cha")

            Dim ta1 As Double, ta4 As Single
            Dim c11 As Double = 0, c12 As Double = 0, c123 As Double = 0
            Dim MyRice As Double = 0
            Dim MySugar As Double = 0
            Dim MyWheat As Double = 0
            For i = 0 To r - 1
                ' A bag value that cannot be converted, such as a null, is skipped, and its row
                ' still counts toward the other totals. The quantity and amount sums have no such
                ' guard: a bad value there ends the loop and lands in the outer message box.
                Try
                    ta4 = ta4 + dsDepo.Tables("cha").Rows(i).Item(1).ToString
                Catch ex As Exception

                End Try
                ta1 = ta1 + dsDepo.Tables("cha").Rows(i).Item(2).ToString
                c123 = c123 + dsDepo.Tables("cha").Rows(i).Item(4).ToString
                ' Commodities are matched by case-sensitive substring. A name containing two of
                ' the keywords is added to both totals, and a name containing none is only in the
                ' overall total.
                Dim ty = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                If ty.Contains("ATTA") Then
                    c11 = c11 + dsDepo.Tables("cha").Rows(i).Item(2).ToString
                End If
                If ty.Contains("RICE") Then
                    MyRice = MyRice + dsDepo.Tables("cha").Rows(i).Item(2).ToString
                End If
                If ty.Contains("SUGAR") Then
                    MySugar = MySugar + dsDepo.Tables("cha").Rows(i).Item(2).ToString
                End If
                If ty.Contains("WHEAT") Then
                    MyWheat = MyWheat + dsDepo.Tables("cha").Rows(i).Item(2).ToString
                End If
            Next
            c12 = ta1
            totqty11.Text = Format(ta4, "0.00")
            totqty21.Text = Format(c12, "0.00000")
            gtot.Text = Format(c123, "0.00")
            toA.Text = Format(c11, "0.00000")
            toR.Text = Format(MyRice, "0.00000")
            toS.Text = Format(MySugar, "0.00000")
            toW.Text = Format(MyWheat, "0.00000")

            ' The bag estimate uses the same divisors as the save path, but `Math.Round` rounds
            ' halves to even. For example, rice 1.25 / 0.5 = 2.5 shows as 2, while 1.75 / 0.5 =
            ' 3.5 shows as 4.
            toA.Text = toA.Text & "  (B/s:" & Math.Round(c11 / 0.494) & ")"
            toR.Text = toR.Text & "  (B/s:" & Math.Round(MyRice / 0.5) & ")"
            toS.Text = toS.Text & "  (B/s:" & Math.Round(MySugar / 0.5) & ")"
            toW.Text = toW.Text & "  (B/s:" & Math.Round(MyWheat / 0.5) & ")"

            ' Swaps the visible add/delete buttons for their alternate pair once a saved memo is
            ' on screen.
            caddList.Visible = False
            deleList.Visible = False
            caddList2.Visible = True
            deleList2.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stages one line in `MemoItemTem`. There is no transaction here, so the row persists at once
    ''' and waits for `SAVE_Click` to copy it and clear the table.
    ''' </summary>
    Private Sub caddList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caddList.Click
        Try
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
            Else
                ' Because the check above rejects an empty `qty20`, the `IIf` always takes its
                ' text branch. Non-numeric text throws during conversion and is reported by the
                ' catch below.
                Dim t1 As Double = IIf(qty20.Text = "", 0, qty20.Text)
                Dim qty123 As Double = t1
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The quantity is formatted to five decimals and placed in the SQL text. The other
                ' four values are bound by position, and `qty10` goes to the fifth column.
                st = "INSERT INTO MemoItemTem VALUES(?," & Format(qty123, "0.00000") & ",?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cnam.Text)
                cmd.Parameters.AddWithValue("?", rat0.Text)
                cmd.Parameters.AddWithValue("?", amt0.Text.Trim)
                cmd.Parameters.AddWithValue("?", qty10.Text)
                cmd.ExecuteNonQuery()
                showTem()
            End If
        Catch ex As Exception
            ' Every failure, conversion or insert, gets this one message with the exception
            ' details, and no row is staged.
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
