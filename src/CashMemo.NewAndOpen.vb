' Handlers on the cash memo form start a new memo, open a saved memo by number and look up
' dealers. A memo's full key is busi.Text * 10000 plus a sequence, and the cNo list shows that key
' without its first four characters; for example, business 1001 and sequence 1 give 10010001,
' shown as "0001". When a memo is loaded, the key is rebuilt from busi.Text and cNo.Text. The
' handlers share the form fields st, adp, ds1, r, p, cn and cmd, so each query overwrites the
' previous adapter, data set and row count. Both new-memo handlers refill the memo list and
' propose max(MemoNo)+1, and loading a memo fills the dealer list, the header fields and the item
' lines.
Imports System.Data.OleDb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form


    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        cSCF.Text = ""
        rema.Text = ""

        gtot.Text = 0
        TOT.Text = 0

        toA.Text = 0 : toS.Text = 0 : toW.Text = 0 : toR.Text = 0 : depoche.Text = 0 : depoban.Text = ""
        ' The loop reaches each line's controls by name: p=1 finds qty11, qty21 and qty31 inside
        ' TableLayoutPanel2 and finds amt1 directly in TableLayoutPanel1, and p=12 uses
        ' TableLayoutPanel13.
        p = 1
        While p <= 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
            p = p + 1
        End While


        amt1.Text = "" : amt2.Text = "" : amt3.Text = "" : amt4.Text = "" : amt5.Text = "" : amt6.Text = ""
        amt7.Text = "" : amt8.Text = "" : amt9.Text = "" : amt10.Text = "" : amt11.Text = "" : amt12.Text = ""

        qty11.Text = "" : qty12.Text = "" : qty13.Text = "" : qty14.Text = "" : qty15.Text = "" : qty16.Text = ""
        qty17.Text = "" : qty18.Text = "" : qty19.Text = "" : qty110.Text = "" : qty111.Text = "" : qty112.Text = ""
        qty21.Text = "" : qty22.Text = "" : qty23.Text = "" : qty24.Text = "" : qty25.Text = "" : qty26.Text = ""
        qty27.Text = "" : qty28.Text = "" : qty29.Text = "" : qty210.Text = "" : qty211.Text = "" : qty212.Text = ""
        qty31.Text = "" : qty32.Text = "" : qty33.Text = "" : qty34.Text = "" : qty35.Text = "" : qty36.Text = ""
        qty37.Text = "" : qty38.Text = "" : qty39.Text = "" : qty310.Text = "" : qty311.Text = "" : qty312.Text = ""

        q1 = 0 : q2 = 0 : q3 = 0 : q4 = 0 : q5 = 0 : q6 = 0
        q7 = 0 : q8 = 0 : q9 = 0 : q10 = 0 : q11 = 0 : q12 = 0
        cNo.Text = ""
        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""
        Dim ds1 As New DataSet
        Try
            st = "select  * from MemoMaster order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            ' Each row replaces rema.Text, so after the loop it holds column 11 of the last memo
            ' in MemoNo order.
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
                rema.Text = ds1.Tables("cha").Rows(i).Item(11).ToString
            Next

            Dim os As Integer
            st = "select max(MemoNo) from MemoMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' When the table is empty, max returns a null that converts to "", so numbering starts
            ' at busi.Text * 10000 + 1.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = (busi.Text * 10000 + 1).ToString.Substring(4)
            Else
                ' os is an Integer, so the new key must fit that range, and Substring(4) expects
                ' at least five digits.
                os = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = os.ToString.Substring(4)
            End If

            ' Binding an empty DataSet clears the grid of any earlier memo's rows.
            ds1 = New DataSet
            dg1.DataSource = ds1

            ' The connection is opened only when closed and closed again after the delete, because
            ' the adapters above manage the connection themselves.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Emptying MemoItemTem means the new memo starts with no staged item rows.
            st = "delete from  MemoItemTem"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            ' The caddList and deleList buttons belong to a new memo, and the caddList2 and
            ' deleList2 buttons belong to a memo opened from the list.
            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged
        Try
            Dim ds1 As New DataSet
            st = "select * from dealer where DealerCode=?"
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb binds parameters by position, so the "?" name is only a placeholder, and the
            ' code is trimmed before matching.
            adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text.Trim)
            r = adp.Fill(ds1, "com")
            ' r is the row count, and any nonzero value counts as True, so only the first matching
            ' dealer row is used.
            If r Then
                dblo.Text = ds1.Tables("com").Rows(0).Item(1).ToString
                dnam.Text = ds1.Tables("com").Rows(0).Item(2).ToString
                dadd.Text = ds1.Tables("com").Rows(0).Item(3).ToString
            Else
                dnam.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub cNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cNo.KeyPress

        ' Pressing Enter (character 13) runs the same load as picking from the list, so a typed
        ' memo number can be opened.
        If e.KeyChar = Chr(13) Then

            cNo_SelectedIndexChanged(sender, e)

        End If

    End Sub

    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' The item lines are cleared first, so the previous memo's values do not remain when the
        ' number is invalid.
        p = 1
        While p <= 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
            p = p + 1
        End While
        TOT.Text = ""

        Try

            st = "select * from dealer order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            dg1.DataSource = ds1
            r = adp.Fill(ds1, "com")
            ' The dealer codes from column 0 are reloaded in dealer-name order before the memo's
            ' own code is written into dcod.
            dcod.Items.Clear()
            For i = 0 To r - 1

                dcod.Items.Add(ds1.Tables("com").Rows(i).Item(0).ToString)

            Next
            Dim ds As New DataSet
            ' The key is computed numerically, so "0001" with business 1001 gives 10010001; a
            ' non-numeric cNo.Text throws and is reported by the Catch below.
            st = "select  * from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Cash Memo Code.")
            Else
                cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString

                cMon.Text = ds.Tables("cha").Rows(0).Item(2).ToString
                cWee.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                dcod.Text = ds.Tables("cha").Rows(0).Item(4).ToString
                dblo.Text = ds.Tables("cha").Rows(0).Item(5).ToString
                cSCF.Text = ds.Tables("cha").Rows(0).Item(6).ToString
                ctno.Text = ds.Tables("cha").Rows(0).Item(7).ToString
                rema.Text = ds.Tables("cha").Rows(0).Item(11).ToString
                depoche.Text = ds.Tables("cha").Rows(0).Item(8).ToString
                depoDat.Text = ds.Tables("cha").Rows(0).Item(9).ToString
                ' showItem receives the same full key, so the item lines match the header just
                ' loaded.
                showItem((busi.Text * 10000 + cNo.Text))
                ' A memo whose column 10 holds "lock" hides the item-editing, delete and stock
                ' buttons, and any other value shows them.
                If ds.Tables("cha").Rows(0).Item(10).ToString = "lock" Then
                    caddList2.Visible = False
                    deleList2.Visible = False
                    cDELETE.Visible = False
                    cStock.Visible = False
                Else
                    caddList2.Visible = True
                    deleList2.Visible = True
                    cDELETE.Visible = True
                    cStock.Visible = True
                End If
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

            ' The Finally block enables memo navigation even when the lookup fails or the number
            ' is invalid.
            downMemo.Enabled = True
            upMemo.Enabled = True


        End Try
    End Sub

    Private Sub TOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOT.Click
        ' Clicking the total recalculates it through the same handler as the calculate button.
        calcu_Click_1(sender, e)
    End Sub

    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        ' Unlike new_inv_Click, this handler hides SAVE and leaves the entry fields and
        ' MemoItemTem unchanged, refreshing only the memo list and the proposed number.
        SAVE.Visible = False
        Try

            st = "select  * from MemoMaster order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
                rema.Text = ds1.Tables("cha").Rows(i).Item(11).ToString
            Next

            Dim os As Integer

            ds1 = New DataSet
            dg1.DataSource = ds1

            st = "select max(MemoNo) from MemoMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' The empty-table rule and the Integer increment are the same as in new_inv_Click, so
            ' both handlers propose the same next number.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = (busi.Text * 10000 + 1).ToString.Substring(4)
            Else
                os = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = os.ToString.Substring(4)
            End If

            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False


        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        End Try
    End Sub

End Class
