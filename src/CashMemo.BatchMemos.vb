' Builds the pick lists for commodity and block, then creates, prints or deletes cash memos in
' bulk for the advice list of the chosen month (cMon), week (cWee) and block (dblo), optionally
' narrowed to the commodity in cnam1. Creation replays the single-memo handlers for each dealer on
' the list (loadAdvList_Click, calcu_Click_1, showTem, SAVE_Click), so a batch memo gets the same
' checks and stock posting as one made by hand. Printing passes memo numbers to SaleReg_PRINT
' through the shared arr and type fields, and deletion touches only unlocked memos. All methods
' reuse the form-wide st, adp, cmd and cn fields, so each rebuilds its adapter or command before
' use.
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

#Region "   Month List    "
    ''' <summary>
    ''' With week, month or block blank, every commodity in commo is listed; otherwise only the
    ''' commodities on that advice list, so the picker offers what createIndvi can find. OleDb "?"
    ''' parameters bind by position, so the AddWithValue calls must follow the forWeek, forMonth,
    ''' Block order of the SQL.
    ''' </summary>
    Private Sub cnam1_Click(sender As System.Object, e As System.EventArgs) Handles cnam1.Click
        Dim ds As DataSet
        Dim cnt As Integer
        If cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "" Then
            st = "select * from commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
        Else
            st = "select distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
        End If
        ds = New DataSet
        ' Fill returns the number of rows loaded, which bounds the loop, and the list is rebuilt
        ' on every click so it follows the current data.
        cnt = adp.Fill(ds, "cha")
        cnam1.Items.Clear()
        For i = 0 To cnt - 1
            cnam1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
#End Region
    Private Sub cnam1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cnam1.SelectedIndexChanged
    End Sub
    Private Sub rat5_TextChanged(sender As System.Object, e As System.EventArgs) Handles rat5.TextChanged
    End Sub
    Private Sub amt1_TextChanged(sender As System.Object, e As System.EventArgs) Handles amt1.TextChanged
    End Sub
    ''' <summary>
    ''' Offers each distinct dealer block once; the shared ds1 and r are overwritten here, so other
    ''' code reading them afterwards sees this list.
    ''' </summary>
    Private Sub dblo_Click(sender As System.Object, e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub dblo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles dblo.SelectedIndexChanged
    End Sub
#Region "   Advice List : memos of all dealers, or of commodity cnam1   "
    ''' <summary>
    ''' An empty commodity means no commodity filter in createAdvMemos, printAdvMemos and
    ''' deleteAdvMemos alike; the Indvi buttons pass cnam1 and refuse a blank one.
    ''' </summary>
    Private Sub createALLMemo_Click(sender As System.Object, e As System.EventArgs) Handles createALLMemo.Click
        createAdvMemos(sender, e, "")
    End Sub
    Private Sub createIndvi_Click(sender As System.Object, e As System.EventArgs) Handles createIndvi.Click
        If cnam1.Text = "" Then
            MsgBox("  Commodity Not Given.")
            Exit Sub
        End If
        createAdvMemos(sender, e, cnam1.Text)
    End Sub
    Private Sub printAll_Click(sender As System.Object, e As System.EventArgs) Handles printAll.Click
        printAdvMemos("")
    End Sub
    Private Sub printIndvi_Click(sender As System.Object, e As System.EventArgs) Handles printIndvi.Click
        If cnam1.Text = "" Then
            MsgBox("  Commodity Not Given.")
            Exit Sub
        End If
        printAdvMemos(cnam1.Text)
    End Sub
    Private Sub deleteAll_Click(sender As System.Object, e As System.EventArgs) Handles deleteAll.Click
        deleteAdvMemos(sender, e, "")
    End Sub
    Private Sub deleteIndvi_Click(sender As System.Object, e As System.EventArgs) Handles deleteIndvi.Click
        If cnam1.Text = "" Then
            MsgBox("  Commodity Not Given.")
            Exit Sub
        End If
        deleteAdvMemos(sender, e, cnam1.Text)
    End Sub

    ''' <summary>
    ''' One memo for each dealer of the advice list of cMon, cWee and dblo (only commodity comm
    ''' when given), made as a user does it: loadAdvList fills the lines with what is left to
    ''' issue, Calculate Total, then SAVE (its date check, the inserts, stock posting). A dealer
    ''' with nothing left gets no memo.
    ''' </summary>
    Sub createAdvMemos(sender As System.Object, e As System.EventArgs, comm As String)
        If cWee.Text = "" Or cMon.Text = "" Then
            MsgBox("  Month or Week Not Given.")
            Exit Sub
        End If
        If dblo.Text = "" Then
            MsgBox("  Block Not Given.")
            Exit Sub
        End If
        ' Month, week and block are copied so they can be written back before each dealer, since
        ' the handlers run in the loop may change those boxes.
        Dim mo As String = cMon.Text, we As String = cWee.Text, bl As String = dblo.Text
        Try
            ' One row per dealer on the advice list that also exists in Dealer, with the latest
            ' FromDate of its lines; that date goes into cSCF before SAVE. Parameters bind month,
            ' week, block, then commodity, in that order.
            st = "select MemoAdvItem.DealerCode,max(FromDate) from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and forMonth=? and forWeek=? and MemoAdvItem.Block=?"
            If comm <> "" Then st = st & " and Commodity=?"
            st = st & " group by MemoAdvItem.DealerCode order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", mo)
            adp.SelectCommand.Parameters.AddWithValue("?", we)
            adp.SelectCommand.Parameters.AddWithValue("?", bl)
            If comm <> "" Then adp.SelectCommand.Parameters.AddWithValue("?", comm)
            Dim dl As New DataSet
            Dim z As Integer = adp.Fill(dl, "cha")
            If z = 0 Then
                MsgBox("  Advise List Not Present.")
                Exit Sub
            End If
            ' The reported count is the growth of MemoMaster, so dealers skipped for zero quantity
            ' or refused by SAVE add nothing: 40 rows before and 46 after reports 6.
            Dim before As Integer = memoCount()
            ' i, r and p are used by the handlers called below, so this loop has its own counters.
            For k As Integer = 0 To z - 1
                cMon.Text = mo : cWee.Text = we : dblo.Text = bl
                dcod.Text = dl.Tables("cha").Rows(k).Item(0).ToString
                loadAdvList_Click(sender, e)
                If comm <> "" Then
                    For c As Integer = 1 To 12
                        ' Line c of the grid shows its commodity in com c and its quantity in
                        ' qty2c inside TableLayoutPanel c+1, so c = 3 reads com3 and clears qty23
                        ' in TableLayoutPanel4; only lines of other commodities are emptied.
                        If TableLayoutPanel1.Controls("com" & c).Text <> comm Then
                            TableLayoutPanel1.Controls("TableLayoutPanel" & c + 1).Controls("qty2" & c).Text = ""
                        End If
                    Next
                    ' The other commodities' rows are also dropped from MemoItemTem, matching the
                    ' cleared quantity boxes.
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    cmd = New OleDb.OleDbCommand("delete from MemoItemTem where Commodity<>?", cn)
                    cmd.Parameters.AddWithValue("?", comm)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                End If
                ' Totals are recalculated after any clearing, so totqty21 holds only what remains
                ' to issue; zero means this dealer gets no memo.
                calcu_Click_1(sender, e)
                showTem()
                If Val(totqty21.Text) > 0 Then
                    cSCF.Text = dl.Tables("cha").Rows(k).Item(1).ToString
                    SAVE_Click(sender, e)
                End If
            Next
            MsgBox(memoCount() - before & " Memos' Created.")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' Closes cn even when an exception leaves it open from the MemoItemTem delete.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counts every memo in MemoMaster regardless of month, week or block; it is meaningful only as
    ''' a before-and-after difference, and it replaces the shared adp.
    ''' </summary>
    Function memoCount() As Integer
        Dim ds As New DataSet
        adp = New OleDb.OleDbDataAdapter("select count(*) from MemoMaster", cn)
        adp.Fill(ds, "cha")
        memoCount = ds.Tables("cha").Rows(0).Item(0)
    End Function

    ''' <summary>
    ''' The memos of cMon, cWee and dblo (only those holding commodity comm when given; only the
    ''' unlocked ones when asked), or Nothing when month, week or block is not given.
    ''' </summary>
    Function advMemos(comm As String, unlockOnly As Boolean) As DataTable
        ' Returning Nothing after the message lets callers tell a missing selection from an empty
        ' result and stop without a second message.
        If cWee.Text = "" Or cMon.Text = "" Then
            MsgBox("  Month or Week Not Given.")
            Return Nothing
        End If
        If dblo.Text = "" Then
            MsgBox("  Block Not Given.")
            Return Nothing
        End If
        st = "select MemoNo from MemoMaster where forMonth=? and forWeek=? and Block=?"
        If unlockOnly Then st = st & " and MemoStatus='unlock'"
        ' A memo qualifies when any one of its MemoItem lines holds the commodity, not only memos
        ' made for that commodity alone.
        If comm <> "" Then st = st & " and MemoNo in (select MemoNo from MemoItem where Commodity=?)"
        st = st & " order by MemoNo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
        If comm <> "" Then adp.SelectCommand.Parameters.AddWithValue("?", comm)
        Dim ds As New DataSet
        adp.Fill(ds, "cha")
        Return ds.Tables("cha")
    End Function

    ''' <summary>
    ''' Prints the memos through SaleReg_PRINT's batch branch, which prints arr(0) to
    ''' arr(arr.Length - 2): the last slot stays unused.
    ''' </summary>
    Sub printAdvMemos(comm As String)
        Try
            Dim memos As DataTable = advMemos(comm, False)
            If memos Is Nothing Then Exit Sub
            If memos.Rows.Count = 0 Then
                MsgBox(" No Cash Memo for the Month, Week and Block.")
                Exit Sub
            End If
            ' ReDim arr(n) makes n + 1 slots, 0 to n: three memos give arr(0) to arr(3), with
            ' arr(3) left empty.
            ReDim arr(memos.Rows.Count)
            For k As Integer = 0 To memos.Rows.Count - 1
                arr(k) = memos.Rows(k).Item(0)
            Next
            ' SaleReg_PRINT reads the shared type and arr when it loads, so both must be set
            ' before Show.
            type = "CashMemoAllPrint"
            Dim obj As New SaleReg_PRINT
            obj.Show()
        Catch ex As Exception
            MsgBox("Invoice No error." + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the memos (items and header) after a confirmation. Locked memos are posted to the
    ''' stock register and stay; crevert unlocks one.
    ''' </summary>
    Sub deleteAdvMemos(sender As System.Object, e As System.EventArgs, comm As String)
        Try
            Dim memos As DataTable = advMemos(comm, True)
            If memos Is Nothing Then Exit Sub
            ' The count shown is of unlocked memos only; with none, the prompt still appears and
            ' the result reports 0 deleted.
            If MessageBox.Show(" Confirm Delete " & memos.Rows.Count & " Unlocked Memos?   ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Each memo's item lines are deleted before its MemoMaster header.
            For k As Integer = 0 To memos.Rows.Count - 1
                cmd = New OleDb.OleDbCommand("delete from MemoItem where MemoNo=?", cn)
                cmd.Parameters.AddWithValue("?", memos.Rows(k).Item(0))
                cmd.ExecuteNonQuery()
                cmd = New OleDb.OleDbCommand("delete from MemoMaster where MemoNo=?", cn)
                cmd.Parameters.AddWithValue("?", memos.Rows(k).Item(0))
                cmd.ExecuteNonQuery()
            Next
            cn.Close()
            MsgBox(memos.Rows.Count & " Memos' Deleted.")
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox("Improper Data. Check Properly." + Environment.NewLine + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region
End Class
