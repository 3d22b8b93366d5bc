' Loads weekly advice quantities for a dealer into the cash memo's twelve commodity rows, and
' fills the dealer and memo-number pick lists the form works from. Every handler reuses the same
' form-level connection cn, the query text st, the adapter adp, the command cmd and the counter r,
' so each overwrites what the previous one left there. Database reads run through OleDb with
' positional "?" parameters, which bind in the order they are added. Row p of the grid is the
' nested panel TableLayoutPanel(p+1), holding qty1p, qty2p and qty3p, plus an amtp box directly on
' TableLayoutPanel1. The memo number in the database is the business number times 10000 plus the
' memo number shown in cNo.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the memo from the advice list for the dealer, week, month and block on screen.
    ''' Quantities for the twelve known commodities go into the grid, and any other commodity is
    ''' written to MemoItemTem.
    ''' </summary>
    Private Sub loadAdvList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadAdvList.Click
        SAVE.Visible = False

        ' The new-memo reset runs first, then the temporary item table is emptied before anything
        ' is validated.
        cnew_Click(sender, e)
        If cn.State = ConnectionState.Closed Then cn.Open()
        st = "delete from  MemoItemTem"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        Dim como, daco As DataSet


        Dim A As String

        Dim Rate, Qty2, Qty3, Qty1, BasicAmount As Double
        Dim VAT As Single

        Dim STax As Double

        ' Clears all twelve rows. For p = 3 this addresses TableLayoutPanel4's qty13, qty23 and
        ' qty33 and the box amt3.
        For p = 1 To 12
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty1" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty2" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty3" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("amt" + p.ToString()).Text() = ""

        Next
        Me.TOT.Text() = ""

        If (Me.cWee.Text = "") Or (Me.cMon.Text = "") Then
            MsgBox("  Month or Week Not Given.")
            Exit Sub
        End If
        If (Me.dcod.Text = "") Then
            MsgBox("  Block Not Given.")
            Exit Sub
        End If
        ' Runs only after both checks pass, so a missing month, week or block never reaches it.
        MemoExist()

        Try


            ' The connection is opened here and closed in the Finally below. That Finally also
            ' runs on the Exit Sub inside the Try.
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from MemoItemTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Parameters bind by position: dcod to DealerCode, cWee to forWeek, cMon to forMonth,
            ' dblo to Block. The four AddWithValue calls must stay in this order.
            st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? and MemoAdvItem.Block=? order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dcod.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dblo.Text)
            como = New DataSet()
            r = adp.Fill(como, "cha")
            If r = 0 Then
                MsgBox(" Invalid Dealer Code, Month and Week for the Dealer.")
                Exit Sub
            End If

            daco = New DataSet()
            st = "select * from dealer where DealerCode=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dcod.Text.Trim())
            adp.Fill(daco, "com")
            ' Overwrites the block, name and address boxes with columns 1, 2 and 3 of the first
            ' matching dealer row. If no dealer row exists, Rows(0) throws and the outer Catch
            ' reports it.
            Me.dblo.Text() = daco.Tables("com").Rows(0).Item(1).ToString
            Me.dnam.Text() = daco.Tables("com").Rows(0).Item(2)
            Me.dadd.Text() = daco.Tables("com").Rows(0).Item(3).ToString

            Dim qtyAL As Double
            Dim CommiNo As String
            For i = 0 To r - 1
                CommiNo = como.Tables("cha").Rows(i).Item(5).ToString

                ' Deducts the quantity already issued against this advice. For example, an advised
                ' Qty of 10 with 3 already issued leaves 7.
                qtyAL = qtyAlready(CommiNo, Me.cMon.Text, Me.cWee.Text, Me.dcod.Text)
                Dim qtyAdv As Double = como.Tables("cha").Rows(i).Item(6).ToString - qtyAL
                ' Negative or near-zero remainders become 0, so an over-issued commodity shows 0
                ' rather than a negative quantity.
                If (qtyAdv < 0.0001) Then qtyAdv = 0.0
                Qty1 = Format(qtyAdv, "0.00000")
                Rate = 0
                BasicAmount = 0
                daco = New DataSet()
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", CommiNo)
                adp.Fill(daco, "com")
                ' Rate is column 1 of the commodity's Commo row. BasicAmount rounds rate times
                ' quantity to two decimals, so rate 2 and quantity 7 give 14.00.
                Rate = daco.Tables("com").Rows(0).Item(1).ToString
                BasicAmount = Format(Rate * qtyAdv, "0.00")
                p = 0
                ' Maps each of the twelve grid commodities to its row. Any other name leaves p at
                ' 0 and takes the insert path below.
                Select Case CommiNo
                    Case "PHH_RICE"
                        p = 1
                    Case "PHH_ATTA"
                        p = 2
                    Case "PHH_WHEAT"
                        p = 3
                    Case "SPHH_SUGAR"
                        p = 4
                    Case "AAY_RICE"
                        p = 5
                    Case "AAY_ATTA"
                        p = 6
                    Case "AAY_WHEAT"
                        p = 7
                    Case "AAY_SUGAR"
                        p = 8
                    Case "RKSY_I_RICE"
                        p = 9
                    Case "RKSY_I_WHEAT"
                        p = 10
                    Case "RKSY_II_RICE"
                        p = 11
                    Case "RKSY_II_WHEAT"
                        p = 12
                    Case Else

                End Select
                If (p <> 0) Then
                    ' Only the qty2 box of the matched row is filled here; qty1, qty3 and amt stay
                    ' as cleared above.
                    Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty2" + p.ToString()).Text() = Qty1
                Else
                    ' A failed insert for one commodity is reported and skipped, so the remaining
                    ' commodities still load.
                    Try
                        ' VAT is the quantity divided by 0.494 when the commodity name contains
                        ' ATTA, otherwise by 0.5. A quantity of 7 that is not atta gives 14.00.
                        STax = Qty1
                        A = CommiNo
                        VAT = 0
                        If (A.Contains("ATTA")) Then
                            VAT = Format(STax / 0.494, "0.00")
                        Else
                            VAT = Format(STax / 0.5, "0.00")
                        End If

                        ' Only the commodity is a bound parameter. Quantity, rate, amount and VAT
                        ' are concatenated into the SQL as text.
                        st = "INSERT INTO MemoItemTem VALUES(?," + Format(Qty1, "0.00000") + "," + CStr(Rate) + "," + CStr(BasicAmount) + "," + CStr(VAT) + ")"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CommiNo)
                        cmd.ExecuteNonQuery()
                        ' The temporary list is redisplayed after every successful insert, not
                        ' once at the end.
                        showTem()
                    Catch ae As Exception
                        MsgBox(" Commodity " + CommiNo + " Not Loaded." + ae.ToString())
                    Finally
                    End Try
                End If

            Next
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only clears the rema box.
    ''' </summary>
    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        Me.rema.Text = ""

    End Sub
    ''' <summary>
    ''' Lists every dealer with an advice entry for the chosen week, month and block. It fills dcod
    ''' with distinct dealer codes and dnam with distinct dealer names.
    ''' </summary>
    Private Sub AdvDealer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvDealer.Click
        Try
            If (Me.cWee.Text = "") Or (Me.cMon.Text = "") Then
                MsgBox("  Month or Week Not Given.")
                Exit Sub
            End If
            If (Me.dblo.Text = "") Then
                MsgBox("  Block Not Given.")
                Exit Sub
            End If
            Dim como As DataSet
            Dim z As Integer
            st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and forWeek=? and forMonth=? and MemoAdvItem.Block=? order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dblo.Text)
            como = New DataSet()
            ' The grid is bound to the DataSet before Fill, so it shows the rows once they are
            ' loaded.
            Me.dg1.DataSource = como
            z = adp.Fill(como, "com")
            If z = 0 Then
                Me.dcod.Text = ""
                MsgBox("  Advise List Not Present.")

                Exit Sub
            End If
            Me.dcod.Items.Clear()
            Me.dnam.Items.Clear()
            For i = 0 To z - 1
                ' Each list is de-duplicated on its own. A dealer with several commodities
                ' therefore appears once, and the two lists line up only while codes and names
                ' pair one-to-one.
                If Not Me.dcod.Items.Contains(como.Tables("com").Rows(i).Item(3).ToString()) Then
                    Me.dcod.Items.Add(como.Tables("com").Rows(i).Item(3).ToString())
                End If
                If Not Me.dnam.Items.Contains(como.Tables("com").Rows(i).Item(4).ToString()) Then
                    Me.dnam.Items.Add(como.Tables("com").Rows(i).Item(4).ToString())
                End If
            Next
            Me.dcod.Text = ""
            Me.dnam.Text = ""

            MsgBox("  Success Loading. No=" & Me.dcod.Items.Count)


        Catch exk As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub
    ''' <summary>
    ''' Steps cNo to the previous memo in its list. If it is at the first item, or its text is not
    ''' in the list (IndexOf gives -1), it wraps to the last item.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim ec, l As Integer
        Dim cl As String = Me.cNo.Text
        If (cl = "") Or (Me.cNo.Items.Count = 0) Then
            Exit Sub
        End If

        ec = Me.cNo.Items.IndexOf(Me.cNo.Text)

        If ec < 1 Then
            l = Me.cNo.Items.Count - 1
            Me.cNo.Text = CStr(Me.cNo.Items(l))

            Exit Sub
        End If
        ec = ec - 1
        Me.cNo.Text = CStr(Me.cNo.Items(ec))

    End Sub

    ''' <summary>
    ''' Steps cNo to the next memo. Empty text, or text not in the list (IndexOf -1, then +1),
    ''' selects item 0, and the last item stays put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim ec As Integer = 0
        Dim cl As String = Me.cNo.Text
        If (Me.cNo.Items.Count = 0) Then
            Exit Sub

        End If

        If cl = "" Then
            ec = 0
        Else
            ec = Me.cNo.Items.IndexOf(Me.cNo.Text)

            If ec = Me.cNo.Items.Count - 1 Then
                Exit Sub
            End If
            ec = ec + 1
        End If

        Me.cNo.Text = CStr(Me.cNo.Items(ec))

    End Sub
    ''' <summary>
    ''' Opens the print form for the memo on screen only if it has both item rows and a master row.
    ''' Business 12 with memo 345 queries MemoNo 120345.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PrintFlag = 2 ' cash memoo
        Try


            ' Non-numeric busi or cNo makes CDbl throw, which the Catch reports as an invoice
            ' number error.
            st = "select  * from MemoItem where MemoNo=" & (CDbl(Me.busi.Text) * 10000 + CDbl(Me.cNo.Text()))
            adp = New OleDbDataAdapter(st, cn)
            Dim da1 As Object = New DataSet
            r = adp.Fill(da1, "cha")
            If r = 0 Then
                MsgBox(" Invalid Memo No. or Commodity Not Saved for the Cash Memo.")
                Exit Sub
            End If


            Dim c1 As CashMemo_PRINT = New CashMemo_PRINT()
            ' CH is assigned before the master row is checked, so it keeps this number even when
            ' the memo turns out invalid.
            CH = CDbl(Me.busi.Text) * 10000 + CDbl(Me.cNo.Text())
            st = "select  * from MemoMaster where MemoNo=" & (CDbl(Me.busi.Text) * 10000 + CDbl(Me.cNo.Text()))
            adp = New OleDbDataAdapter(st, cn)

            da1 = New DataSet
            r = adp.Fill(da1, "cha")

            If r <> 0 Then
                c1.Show()
            Else
                MsgBox(" Invalid Memo No.")
                Exit Sub
            End If
        Catch ex1 As Exception
            MsgBox("Invoice No error." + ex1.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Loads every memo whose MemoStatus is 'unlock' into cNo and preselects the first one.
    ''' </summary>
    Private Sub unUpdatedcm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unUpdatedcm.Click
        Try

            st = "select  * from MemoMaster where MemoStatus='unlock'"
            adp = New OleDbDataAdapter(st, cn)
            Dim da1 As DataSet = New DataSet
            r = adp.Fill(da1, "cha")
            If r = 0 Then
                ' This message only runs when r is 0, so the count it shows is always 0.
                MsgBox(" All Cash Memos are updated. Unloack no. of Memo=" & r)
                Exit Sub
            End If
            Me.cNo.Items.Clear()
            ' Substring(4) drops the first four characters of MemoNo, so 12340012 becomes "0012".
            ' A MemoNo shorter than four characters throws and is reported by the Catch.
            Me.cNo.Text() = da1.Tables("cha").Rows(0).Item(0).ToString.Substring(4)


            For i = 0 To r - 1
                Me.cNo.Items.Add(da1.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
            Next

            MsgBox("Unupdated Cash Memo Loaded. Now Select Cash Memo. Total No. of Cash Memo=" & r)
        Catch ex2 As Exception
            MsgBox(" Selection Error" + ex2.ToString())
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Fills dcod and dnam from the dealers of the typed block, ordered by name. Code is column 0
    ''' and name is column 2, added in pairs, so both lists share positions.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try
            st = "select * from dealer where Block=? order by Dname"
            Dim da1 As DataSet
            Dim i, z As Integer

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dblo.Text.Trim())
            da1 = New DataSet()
            Me.dg1.DataSource = da1
            z = adp.Fill(da1, "com")

            Me.dcod.Items.Clear()
            Me.dnam.Items.Clear()


            For i = 0 To z - 1
                Me.dcod.Items.Add(da1.Tables("com").Rows(i).Item(0).ToString())
                Me.dnam.Items.Add(da1.Tables("com").Rows(i).Item(2).ToString())
            Next
            ' With no matching dealers, the now-empty lists also get their text cleared.
            If z = 0 Then
                Me.dcod.Text = ""
                Me.dnam.Text = ""
            End If

        Catch exk As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the block list above but over every dealer, with no parameter.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Try
            st = "select * from dealer order by Dname"
            Dim da1 As DataSet
            Dim i, z As Integer

            adp = New OleDbDataAdapter(st, cn)
            da1 = New DataSet()
            Me.dg1.DataSource = da1
            z = adp.Fill(da1, "com")

            Me.dcod.Items.Clear()
            Me.dnam.Items.Clear()


            For i = 0 To z - 1
                Me.dcod.Items.Add(da1.Tables("com").Rows(i).Item(0).ToString())
                Me.dnam.Items.Add(da1.Tables("com").Rows(i).Item(2).ToString())
            Next
            If z = 0 Then
                Me.dcod.Text = ""
                Me.dnam.Text = ""
            End If

        Catch exk As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub
    ''' <summary>
    ''' Choosing a different dealer name blanks all twelve rows and the total. Quantities from the
    ''' previous dealer cannot carry over.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        For p = 1 To 12
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty1" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty2" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("TableLayoutPanel" + (p + 1).ToString()).Controls("qty3" + p.ToString()).Text() = ""
            Me.TableLayoutPanel1.Controls("amt" + p.ToString()).Text() = ""

        Next
        Me.TOT.Text() = ""

    End Sub


    ''' <summary>
    ''' Keeps the words box and deposit amount in step with the total.
    ''' </summary>
    Private Sub TOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOT.TextChanged
        w = ""
        ' An empty total returns before the assignments, so cinw1 and depoAmt keep their earlier
        ' values.
        If (Me.TOT.Text = "") Then
            Exit Sub
        End If
        ' Val reads the leading number and Int drops the fraction, so "1234.75" passes 1234 to
        ' nct. cinw1 then receives whatever w holds after nct returns.
        nct(CInt(Int(Val(Me.TOT.Text()))))
        Me.cinw1.Text = w
        Me.depoAmt.Text() = Me.TOT.Text()

    End Sub

    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click

    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub

    Private Sub ctno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctno.SelectedIndexChanged

    End Sub

    Private Sub cSCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.Click

    End Sub

    Private Sub cSCF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.SelectedIndexChanged

    End Sub

End Class
