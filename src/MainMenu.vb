' Runs the main window of a stock and sales application. On load it reads the opening-balance
' date, compares today's date with two cut-off values and shows a login dialog; its menu items
' open the other forms. Its main work is building daily stock registers: a handler sets an end
' date (and, for the Commo list, a start date through SetDate), then calls stockR once per
' commodity name. stockR reads that commodity's stored rows through the shared OleDb connection cn
' and writes one computed row per day into a matching Temp table. The shared startDat and this
' class's endDat must both be set before stockR runs.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class MainMenu
    ''' <summary>
    ''' End of the register range as dd-mm-yyyy text. The two register handlers set it, and stockR
    ''' reads it both as a SQL parameter and, through a culture-dependent conversion, as the last
    ''' day to generate.
    ''' </summary>
    Dim endDat As String

    Private Sub EXITToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem1.Click
        Application.Exit()
    End Sub

    Private Sub COMPANYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPANYToolStripMenuItem.Click
        Dim c As DealerMR = New DealerMR
        c.ShowDialog()
        ' A closed modal form is only hidden: disposed here, not later by the finalizer.
        c.Dispose()
    End Sub

    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Load order: noCommo, NONnoCommo and initItem run first, then the opening-balance date is
        ' read, then the date check and login.
        noCommo()
        NONnoCommo()
        initItem()
        Try
            ds1 = New DataSet
            st = "select * from Commo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            ' Column 3 of the first Commo row supplies startDat. If Commo is empty, startDat keeps
            ' whatever value it already had.
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            ' Year, month and day are zero-padded and joined into a yyyymmdd digit string, then
            ' converted to Long, so numeric comparison orders dates the same way as the calendar.
            Dim dat As Long = Format(Date.Now.Year, "0000") & Format(Date.Now.Month, "00") & Format(Date.Now.Day, "00")
            ' The later threshold is tested first. Past it, the message shows and Environment.Exit
            ' ends the process at once, with no further form events. Between the two thresholds
            ' only a warning is shown and loading continues.
            If dat >= 20260401 Then
                Dim dv As Developer = New Developer
                dv.mes.Text = "Software Has Been Expired. Renew Immediately."
                dv.ShowDialog()
                Environment.Exit(0)
            ElseIf (dat >= 20260301) Then
                Dim dv As Developer = New Developer
                dv.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                dv.ShowDialog()
            End If
            Dim login As New login
            ' ShowDialog(Me) blocks until the login form closes. The label below then shows the
            ' shared uuname as it stands at that point.
            login.ShowDialog(Me)
            If utype.ToLower = "admin" Then

            End If
            use.Text = "Current User : " & uuname
            login.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub UserHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserHandleToolStripMenuItem.Click
        Dim u As userHandle = New userHandle
        u.ShowDialog()
        u.Dispose()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        ' Show opens the form without blocking. WinForms disposes a modeless form when it is
        ' closed, so no Dispose call follows, unlike the ShowDialog handlers.
        Dim u As New Developer
        u.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim u As New Manual
        u.Show()
    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackupToolStripMenuItem.Click
        Dim u As New backup
        u.ShowDialog()
        u.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the table named cna &amp; "Temp" with one row for each calendar day, from the first
    ''' stored row's date through endDat. It relies on the shared cn, st, cmd, adp, r and p, and on
    ''' startDat and endDat being set by the caller. The commodity name is put into the SQL in brackets
    ''' as a table name, so it must not hold a "]".
    ''' </summary>
    Sub stockR(ByVal cna As String)
        Try
            Dim dss As New DataSet
            ' Any error from dropping the old Temp table is ignored, so a table that does not
            ' exist yet does not stop the rebuild.
            Try
                cn.Open()
                st = "drop table [" & cna & "Temp]"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            Finally
                cn.Close()
            End Try
            Try
                cn.Open()
                ' The column order here is the order the positional insert below relies on: date,
                ' opening, received, total, sale, shortage, closing, transfer in, source
                ' commodity, transfer out, target commodity.
                st = "CREATE TABLE [" & cna & "Temp](SDate text , Opening Number, Received Number, Total Number, Sale Number, Shortage Number, Closing Number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try
            Try
                ' With no startDat every stored row is read. Otherwise only rows whose SDate lies
                ' between startDat and endDat inclusive are read, with both sides converted by
                ' cdate inside the query.
                If startDat = "" Then
                    st = "select * from [" & cna & "] order by cdate(SDate)"
                Else
                    st = "select * from [" & cna & "] where cdate(SDate)>=cdate(?)" _
                          + " and cdate(SDate)<=cdate(?) " _
                          + " order by cdate(SDate)"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                If startDat <> "" Then
                    ' OleDb binds ? placeholders by position, not by name, so these two must be
                    ' added in this order.
                    adp.SelectCommand.Parameters.AddWithValue("@startDat", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("@endDat", endDat)
                End If
                dss = New DataSet
                r = adp.Fill(dss, "cha")
                ' No stored rows, or a failed query, ends the method with a message before any
                ' rows are written, leaving the new Temp table empty. The outer Finally still
                ' closes cn.
                If r = 0 Then
                    MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.") : Exit Sub
                End If
            Catch ex As Exception
                MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.") : Exit Sub
            End Try
            Dim dt As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            Dim less As New Date
            ' The first stored row's date is the first day of the register. Both it and endDat are
            ' strings converted to Date using the current culture.
            less = dss.Tables("cha").Rows(0).Item(0).ToString
            Dim grea As New Date
            grea = endDat
            Dim rr As Integer = r
            ' DateDiff counts whole days, and 1 is added so both ends are included. If the first
            ' row is 10 days before endDat, days is 11 and indices 0 to 10 are filled and written.
            ' Dim C(days) sets the upper bound, so C(11) also exists but is never used.
            Dim days As Integer = 1 + DateDiff(DateInterval.Day, less, grea)
            Dim C(days) As comm
            C(0).commodity = cna
            ' Row 0 is taken as the opening entry. Column 1 gives the opening quantity, and blank
            ' received, sale, shortage and transfer columns become 0.
            C(0).sdat = dss.Tables("cha").Rows(0).Item(0).ToString
            C(0).open = CDbl(dss.Tables("cha").Rows(0).Item(1).ToString)
            C(0).rece = CDbl(IIf(dss.Tables("cha").Rows(0).Item(2).ToString = "", 0, dss.Tables("cha").Rows(0).Item(2).ToString))
            C(0).InTr = IIf(dss.Tables("cha").Rows(0).Item(6).ToString = "", 0, dss.Tables("cha").Rows(0).Item(6).ToString)
            C(0).FromC = dss.Tables("cha").Rows(0).Item(7).ToString
            C(0).tota = C(0).open + C(0).rece + C(0).InTr
            C(0).sale = IIf(dss.Tables("cha").Rows(0).Item(3).ToString = "", 0, dss.Tables("cha").Rows(0).Item(3).ToString)
            C(0).OutTr = IIf(dss.Tables("cha").Rows(0).Item(8).ToString = "", 0, dss.Tables("cha").Rows(0).Item(8).ToString)
            C(0).ToC = dss.Tables("cha").Rows(0).Item(9).ToString
            C(0).shor = IIf(dss.Tables("cha").Rows(0).Item(4).ToString = "", 0, dss.Tables("cha").Rows(0).Item(4).ToString)
            ' Closing is total minus outgoing quantities. For example, open 100, received 20 and
            ' transfer in 5 give a total of 125; sale 30, transfer out 10 and shortage 2 then
            ' leave a closing of 83.
            C(0).clos = C(0).tota - (C(0).sale + C(0).OutTr + C(0).shor)
            ' p indexes the next stored row not yet matched to a day; row 0 is already used.
            p = 1
            For i = 1 To days - 1
                Dim daT As New Date
                daT = less.AddDays(i)
                ' This string is compared as text with the stored SDate. The current culture's
                ' short date must therefore match how dates were saved.
                Dim datt As String = daT.ToShortDateString()
                Dim d, r4, e, o, b, al, sh, tr As String
                ' Once the stored rows run out, d is set to the day's own text with zero
                ' quantities, so the matching branch below produces a plain carry-forward day.
                If p < rr Then
                    d = dss.Tables("cha").Rows(p).Item(0).ToString
                    e = dss.Tables("cha").Rows(p).Item(2).ToString
                    al = IIf(dss.Tables("cha").Rows(p).Item(6).ToString = "", 0, dss.Tables("cha").Rows(p).Item(6).ToString)
                    b = dss.Tables("cha").Rows(p).Item(7).ToString
                    o = dss.Tables("cha").Rows(p).Item(3).ToString
                    r4 = IIf(dss.Tables("cha").Rows(p).Item(8).ToString = "", 0, dss.Tables("cha").Rows(p).Item(8).ToString)
                    tr = dss.Tables("cha").Rows(p).Item(9).ToString
                    sh = dss.Tables("cha").Rows(p).Item(4).ToString
                Else
                    d = datt
                    e = 0
                    al = 0
                    b = ""
                    o = 0
                    r4 = 0
                    tr = ""
                    sh = 0
                End If
                C(i).commodity = cna
                C(i).sdat = datt
                ' Each day opens with the previous day's closing, so the balance carries forward
                ' through days that have no stored row.
                C(i).open = C(i - 1).clos
                ' A stored row is used, and p advanced, only when its SDate text equals the
                ' generated day text. A row whose text never matches keeps p in place, so later
                ' stored rows are not matched either.
                If datt = d Then
                    If e = "" Then e = 0
                    C(i).rece = e
                    C(i).InTr = al
                    C(i).FromC = b
                    C(i).tota = C(i).open + C(i).rece + C(i).InTr
                    If o = "" Then o = 0
                    C(i).sale = o
                    C(i).OutTr = r4
                    C(i).ToC = tr
                    If sh = "" Then sh = 0
                    C(i).shor = sh
                    C(i).clos = C(i).tota - (C(i).sale + C(i).OutTr + C(i).shor)
                    p = p + 1
                Else
                    ' A day with no stored entry has zero movements, so its closing equals its
                    ' opening.
                    C(i).rece = 0
                    C(i).InTr = 0
                    C(i).FromC = ""
                    C(i).tota = C(i).open + C(i).rece + C(i).InTr
                    C(i).sale = 0
                    C(i).OutTr = 0
                    C(i).ToC = ""
                    C(i).shor = 0
                    C(i).clos = C(i).tota - (C(i).sale + C(i).OutTr + C(i).shor)
                End If
            Next

            cn.Open()
            ' The table is emptied, then one row is inserted per day for indices 0 to days - 1.
            st = "delete from [" & cna & "Temp]"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For i = 0 To days - 1
                ' Quantities are written into the SQL text fixed to five decimals. The date and
                ' the two commodity names go through ? parameters, added below in the same order
                ' as their placeholders.
                st = "insert into [" & cna & "Temp]" _
                        + " values(?," & Format(C(i).open, "0.00000") & "," & Format(C(i).rece, "0.00000") & "," & Format(C(i).tota, "0.00000") _
                        & "," & Format(C(i).sale, "0.00000") & "," & Format(C(i).shor, "0.00000") & "," & Format(C(i).clos, "0.00000") & "," & Format(C(i).InTr, "0.00000") & ",?," & Format(C(i).OutTr, "0.00000") & ",?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@sdat", C(i).sdat)
                cmd.Parameters.AddWithValue("@FromC", C(i).FromC)
                cmd.Parameters.AddWithValue("@ToC", C(i).ToC)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current opening-balance date from the first Commo row, then asks for a replacement
    ''' until the value contains a hyphen or is empty. A blank answer keeps the current value. Only
    ''' the hyphen is checked; the text is not parsed as a date here.
    ''' </summary>
    Private Sub SetDate()
        ds1 = New DataSet
        st = "select * from Commo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        End If

        Dim p As String
        Do
            ' VB treats Nothing as an empty string when comparing strings, so this message appears
            ' only when startDat has text.
            If startDat <> Nothing Then MsgBox("Current Opening Balance Date =" & startDat)
            p = InputBox("Enter New Opening Balance Date in the format 'dd-mm-yyyy', if required. :-")
            If p <> "" Then startDat = p
            If startDat.Contains("-") Then Exit Do
            If startDat = "" Then Exit Do
            MsgBox("Invalid Date Format.")
        Loop While (1)
    End Sub


    ''' <summary>
    ''' Builds registers for every commodity in Commo, up to a typed end date. endDat must be
    ''' non-empty; SetDate may then change startDat, which stockR reads for each commodity.
    ''' </summary>
    Private Sub CreateStockRegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateStockRegisterToolStripMenuItem1.Click
        endDat = InputBox("Must Be entered End Date in the format 'dd-mm-yyyy', It may be current Date. :-")
        If endDat = "" Then
            MsgBox("End Date must be entered.") : Exit Sub
        End If
        Try
            SetDate()
            ' Answering No leaves before any table is touched; the Finally still closes cn.
            If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Opening Date", _
 MessageBoxButtons.YesNo, _
 MessageBoxIcon.Question, _
 MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Dim dsc As DataSet
            st = "select * from commo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsc = New DataSet
            Dim rc As Integer = adp.Fill(dsc, "cha")
            ' Column 0 of each Commo row is the commodity name, which is also its table name. An
            ' exception from one commodity is swallowed so the rest are still processed, and the
            ' success message then shows regardless.
            For ic = 0 To rc - 1
                Try
                    Dim co As String = dsc.Tables("cha").Rows(ic).Item(0).ToString
                    stockR(co)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            ' The cursor is reset here because Exit Sub skips the reset after the Try block.
            Cursor = Cursors.Default
            MsgBox(ex.ToString) : Exit Sub
        Finally
            cn.Close()
        End Try
        Cursor = Cursors.Default
        MsgBox("Stock Register Successfully Created.")
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReportToolStripMenuItem.Click
        Dim w As New StockReg
        w.Show()
    End Sub

    Private Sub SaleReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleReportToolStripMenuItem.Click
        Dim w As New SaleReg
        w.Show()
    End Sub

    Private Sub DeliveryOrderHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryOrderHandleToolStripMenuItem.Click
        Dim i As New IndentReg
        i.Show()
    End Sub

    Private Sub AdviseListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviseListToolStripMenuItem.Click
        Dim i As New AdvisedList
        i.Show()
    End Sub

    Private Sub CashMemoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashMemoToolStripMenuItem.Click
        Dim c As New CashMemo
        c.Show()
    End Sub

    Private Sub ShortageHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortageHandleToolStripMenuItem.Click
        Dim w As New Shortage
        w.Show()
    End Sub

    Private Sub TransferNormalToAdditionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferNormalToAdditionalToolStripMenuItem.Click
        Dim t As New TransferQ
        t.Show()
    End Sub

    Private Sub TransferNormalToNormalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferNormalToNormalToolStripMenuItem1.Click
        Dim t As New TransferNtoN
        t.Show()
    End Sub

    Private Sub OpeningBalanceEntryToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpeningBalanceEntryToolStripMenuItem.Click
        Dim s As New SetOpening
        s.Show()
    End Sub

    Private Sub ReportOnTruckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportOnTruckToolStripMenuItem.Click
        Dim tr As New TruckReport
        tr.Show()
    End Sub

    Private Sub ChangeRateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeRateToolStripMenuItem.Click
        Dim ch As New RateChange
        ch.Show()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Try
            cn.Open()
            ' The update has no WHERE clause, so useStatus becomes 'n' on every row of the
            ' PASSWORD table.
            st = "update PASSWORD set useStatus='n'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox("Refreshing Done.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub AdviceListEntryOrEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListEntryOrEditToolStripMenuItem.Click
        Dim pd As New AdvisedEntry : pd.Show()
    End Sub

    Private Sub CheckRegisterOfAWeekToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckRegisterOfAWeekToolStripMenuItem.Click
        Dim cr As New checkRegister : cr.Show()
    End Sub

    Private Sub ArrivalReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrivalReportToolStripMenuItem.Click
        Dim dr As New DoRepo : dr.Show()
    End Sub

    Private Sub MonthlyOpeningBalanceEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyOpeningBalanceEntryToolStripMenuItem.Click
        Dim f As New SetOpenMonth : f.Show()
    End Sub

    Private Sub TransferToOtherDistributorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferToOtherDistributorToolStripMenuItem.Click
        Dim tod As New TransWithDistri : tod.r1.Checked = True : tod.Show()
    End Sub

    Private Sub ReceiveFromOtherDistributorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveFromOtherDistributorToolStripMenuItem.Click
        Dim tod As New TransWithDistri : tod.r2.Checked = True : tod.Show()
    End Sub

    ''' <summary>
    ''' This item and ChangeRate both open the same RateChange form.
    ''' </summary>
    Private Sub RebateBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RebateBillToolStripMenuItem.Click
        Dim ch As New RateChange
        ch.Show()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim ns As NonSetOpening = New NonSetOpening : ns.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim NonS As NonStockReg = New NonStockReg : NonS.Show()
    End Sub

    Private Sub AdviceListEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListEntryToolStripMenuItem1.Click
        Dim NonS As NonAdvisedEntry = New NonAdvisedEntry : NonS.Show()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim NonS As NonPurch = New NonPurch : NonS.Show()
    End Sub

    Private Sub AdviceListDisplayToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListDisplayToolStripMenuItem1.Click
        Dim Non As NonAdvisedList = New NonAdvisedList : Non.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim Non As NonSeparMemo = New NonSeparMemo : Non.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim Non As NonShortage = New NonShortage : Non.Show()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim Non As NonSaleReg = New NonSaleReg : Non.Show()
    End Sub

    ''' <summary>
    ''' Builds registers for every row of noncommo, always ending at today's date as dd-mm-yyyy, so
    ''' no end date is asked for.
    ''' </summary>
    Private Sub CreateStockRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateStockRegisterToolStripMenuItem.Click
        ' Refresh redraws the form before the loop below runs on the UI thread.
        Refresh()
        endDat = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
        Try
            st = "select * from noncommo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dsc As DataSet = New DataSet
            Dim rc As Integer = adp.Fill(dsc, "cha")
            For ic = 0 To rc - 1
                Try
                    startDat = dsc.Tables("cha").Rows(0).Item(3).ToString
                    Dim co As String = dsc.Tables("cha").Rows(ic).Item(0).ToString
                    stockR(co)
                Catch ex As Exception
                End Try
            Next
            ' This message shows even when individual commodities failed, because their errors are
            ' swallowed inside the loop.
            MsgBox(" Register Successfully Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub BalanceQtyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceQtyToolStripMenuItem.Click
        ' Opens modeless, like the other report forms, so WinForms disposes it on close.
        Dim bq As New BalanceQty
        bq.Show()
    End Sub
End Class
