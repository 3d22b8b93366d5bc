' Loads one dealer's weekly advice into the 12 entry rows of the non-separated memo form, lets the
' user step through saved memos by number, and fills the dealer, block and truck lists from the
' database. Every method shares the form's fields cn, st, cmd, adp, ds1 and r, and each query
' overwrites r with its own row count. loadAdvList_Click validates month, week and dealer, reads
' the advice rows, and subtracts the quantity already issued on memos (qtyAlready) before filling
' each row. Choosing a memo number loads its header and then its items through showItem.
Option Strict Off
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel
Imports System.IO.StringWriter
Partial Public Class NonSeparMemo
    Inherits System.Windows.Forms.Form

    Private Sub loadAdvList_Click(sender As Object, e As System.EventArgs) Handles loadAdvList.Click
        SAVE.Visible = False
        cnew_Click(sender, e)
        Dim ds As DataSet
        Dim num, fdate As String
        Dim rt, qty, amt, lif As Double
        Dim Un As String
        Dim ex As Exception

        ' NonMemoItemTem is emptied before validation, so the scratch item list is cleared even
        ' when the load stops at a missing month, week or block.
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        st = "delete from  NonMemoItemTem"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        ' Only the commodity, rate, amount and unit cells are reset here (rate to "0"); quantity
        ' cells are only written for rows that get loaded.
        For p = 1 To 12
            TableLayoutPanel1.Controls("amt" & p).Text = ""

            TableLayoutPanel1.Controls("rat" & p).Text = "0"
            TableLayoutPanel1.Controls("com" & p).Text = ""
            TableLayoutPanel1.Controls("un" & p).Text = ""
        Next

        TOT.Text = ""
        If (cWee.Text = "" Or cMon.Text = "") Then
            MsgBox("  Month or Week Not Given.")
        ElseIf (dcod.Text = "") Then
            MsgBox("  Block Not Given.")
        Else
            MemoExist()
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from NonMemoItemTem "
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "select  forMonth,forWeek,ii.Block,ii.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from NonMemoAdvItem ii,Dealer where ii.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? and ii.Block=? order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
                Dim ds11 As New DataSet
                r = adp.Fill(ds11, "cha")

                ' No advice rows means nothing to load, and the cleared grid stays empty.
                If (r = 0) Then
                    MsgBox(" Invalid Dealer Code, Month and Week for the Dealer.")
                Else

                    ds = New DataSet
                    st = "select * from dealer where DealerCode=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text.Trim())
                    adp.Fill(ds, "com")
                    ' Dealer columns are read by position: 1 block, 2 name, 3 address. The join
                    ' above already matched a Dealer row for this code.
                    dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                    dnam.Text = ds.Tables("com").Rows(0).Item(2)
                    dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString

                    ' Setting dnam above runs dnam_SelectedIndexChanged, and qtyAlready runs on each
                    ' pass: both overwrite r, so the loop counts the allocation rows themselves.
                    For i = 0 To ds11.Tables("cha").Rows.Count - 1
                        num = ds11.Tables("cha").Rows(i).Item(5).ToString
                        fdate = ds11.Tables("cha").Rows(i).Item(8).ToString
                        ' cSCF ends up holding the FromDate of the last advice row.
                        cSCF.Text = fdate

                        ' Remaining quantity is the advised quantity minus what memos already
                        ' hold; e.g. advised 50, already issued 20 gives qty 30.
                        lif = qtyAlready(num, cMon.Text, cWee.Text, dcod.Text)
                        qty = ds11.Tables("cha").Rows(i).Item(6).ToString - lif

                        rt = 0.0
                        amt = 0.0
                        Un = ""
                        ds = New DataSet
                        st = "select * from NonCommo where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", num)
                        adp.Fill(ds, "com")

                        ' If the commodity has no NonCommo row, Rows(0) throws; rows filled so far
                        ' stay, and Catch reports the error.
                        rt = ds.Tables("com").Rows(0).Item(1).ToString
                        Un = ds.Tables("com").Rows(0).Item(4).ToString
                        ' Rate times quantity, rounded to two decimals via the format string; e.g.
                        ' rate 12.5 and qty 30 give 375.00.
                        amt = Format(rt * qty, "0.00")

                        ' Advice row i goes to the controls numbered i + 1, so the first row fills
                        ' com1, qt1, amt1, rat1 and un1.
                        TableLayoutPanel1.Controls("com" & i + 1).Text = num
                        TableLayoutPanel1.Controls("qt" & i + 1).Text = qty
                        TableLayoutPanel1.Controls("amt" & i + 1).Text = Format(amt, "0.00")
                        TableLayoutPanel1.Controls("rat" & i + 1).Text = Format(rt, "0.00")
                        TableLayoutPanel1.Controls("un" & i + 1).Text = Un
                    Next
                End If
            Catch ex
                MsgBox(" Selection Error" & ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sums the quantity already on saved memos for one commodity, month, week and dealer, by
    ''' joining memo items to their masters. It is used to reduce the advised quantity to what
    ''' remains.
    ''' </summary>
    Public Function qtyAlready(ByVal comm As String, ByVal mon As String, ByVal wee As String, ByVal dc As String) As Double
        qtyAlready = 0.0
        Try
            st = "select  Commodity,sum(qty) from NonMemoMaster mm, NonMemoItem ii where mm.MemoNo=ii.MemoNo and Commodity=? and forMonth=? and forWeek=? and  DealerCode=? group by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm)
            adp.SelectCommand.Parameters.AddWithValue("?", mon)
            adp.SelectCommand.Parameters.AddWithValue("?", wee)
            adp.SelectCommand.Parameters.AddWithValue("?", dc)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")

            ' No memo lines for that combination means nothing issued yet, so the result is 0.
            If (r = 0) Then
                qtyAlready = 0.0
            Else
                qtyAlready = ds.Tables("cha").Rows(0).Item(1).ToString

            End If

        Catch ex As Exception
            ' On failure the message is shown and the function returns the 0 set at its start.
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Binds the scratch table NonMemoItemTem to dg1 and shows its row count in co. It totals its
    ''' second and fourth columns together with the entry rows, and TOT shows the amount total.
    ''' </summary>
    Public Sub showTem()
        st = "select * from NonMemoItemTem"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        Dim q As Double = 0
        Dim am As Double = 0
        For i = 0 To r - 1
            q = q + ds.Tables("cha").Rows(i).Item(1).ToString
            am = am + ds.Tables("cha").Rows(i).Item(3).ToString
        Next
        ' Val turns blank or non-numeric amount cells into 0, so empty rows add nothing to the
        ' total.
        q = q + q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12

        am = am + Val(amt1.Text) + Val(amt2.Text) + Val(amt3.Text) + Val(amt4.Text) + Val(amt5.Text) + Val(amt6.Text) + Val(amt7.Text) + Val(amt8.Text) + Val(amt9.Text) + Val(amt10.Text) + Val(amt11.Text) + Val(amt12.Text)
        TOT.Text = Format(am, "0.00")

    End Sub

    ''' <summary>
    ''' Rebuilt on every click, so the truck list reflects trucks on saved memos at that moment; the
    ''' typed text is also cleared.
    ''' </summary>
    Private Sub ctno_Click(sender As Object, e As System.EventArgs) Handles ctno.Click
        Try
            st = "select distinct Truck from NonMemoMaster order by 1"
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

    Private Sub ctno_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ctno.SelectedIndexChanged

    End Sub

    Private Sub downMemo_Click(sender As System.Object, e As System.EventArgs) Handles downMemo.Click
        Dim b As String = cNo.Text
        If b = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        End If
        ' IndexOf is -1 when the text is not in the list, so both that case and the first item
        ' wrap to the last item; e.g. with 3 items, index 0 goes to index 2.
        Dim a As Integer = cNo.Items.IndexOf(cNo.Text)
        If a < 1 Then
            cNo.Text = cNo.Items(cNo.Items.Count - 1)
        Else
            a = a - 1
            cNo.Text = cNo.Items(a)
        End If
    End Sub

    Private Sub upMemo_Click(sender As System.Object, e As System.EventArgs) Handles upMemo.Click
        ' Moves to the next memo number. Empty text starts at the first item, and text not in the
        ' list also gives index -1 + 1 = 0. At the last item it stays put rather than wrapping.
        Dim a As Integer = 0
        Dim b As String = cNo.Text
        If cNo.Items.Count = 0 Then
            Exit Sub
        End If
        If b = "" Then
            a = 0
        Else
            a = cNo.Items.IndexOf(cNo.Text)
            If a = cNo.Items.Count - 1 Then
                Exit Sub
            End If
            a = a + 1
        End If
        cNo.Text = cNo.Items(a)

    End Sub

    Private Sub cNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cNo.KeyPress
        ' A typed number raises no SelectedIndexChanged, so Enter loads it.
        If e.KeyChar = Chr(13) Then
            cNo_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads memo busi * 10000 + cNo: the header into the form, then its items into the grid.
    ''' The dealer name is set while its own handler is off, so that loading a memo does not look
    ''' the dealer up again nor warn that the memo exists.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select  * from NonMemoMaster where MemoNo=?"
            adp = New OleDbDataAdapter(st, cn)
            ' The memo number combines the business code and the memo counter; e.g. busi 3 and cNo
            ' 25 give 30025. Non-numeric text makes CDbl throw into Catch.
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Cash Memo Code.")
            Else
                ' The form is emptied only after the memo is found, so an invalid number leaves
                ' the current entry untouched.
                makeEmpty()
                With ds.Tables("cha").Rows(0)
                    cdat.Text = .Item(1).ToString
                    cMon.Text = .Item(2).ToString
                    cWee.Text = .Item(3).ToString
                    dcod.Text = .Item(4).ToString
                    dblo.Text = .Item(5).ToString
                    cSCF.Text = .Item(6).ToString
                    ctno.Text = .Item(7).ToString
                    rema.Text = .Item(11).ToString
                    RemoveHandler dnam.SelectedIndexChanged, AddressOf dnam_SelectedIndexChanged
                    dnam.Text = .Item(12).ToString
                    AddHandler dnam.SelectedIndexChanged, AddressOf dnam_SelectedIndexChanged
                    dadd.Text = .Item(13).ToString
                End With
                ' Items are loaded with the same combined number used for the header query.
                showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a dealer by the trimmed name and fills block, code and address from that dealer. On
    ''' no match, code and address are cleared and a message is shown.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from Dealer where Dname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim())
            r = adp.Fill(ds, "com")

            If (r <> 0) Then
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
                ' The memo check runs only when a dealer was found.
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

    ''' <summary>
    ''' Reloads the distinct blocks on each click. Unlike ctno, the current text is not cleared, and
    ''' there is no Try, so a query error is not caught here.
    ''' </summary>
    Private Sub dblo_Click(sender As Object, e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub
End Class
