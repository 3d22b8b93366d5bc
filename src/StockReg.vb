Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Public Class StockReg
    ''' <summary>
    ''' Releases one COM reference used for Excel and forces a garbage collection on each call.
    ''' Because obj is passed ByVal, setting it to Nothing clears only this parameter, not the
    ''' caller's variable. Passing Nothing makes ReleaseComObject throw, and the Catch absorbs that,
    ''' so callers can release objects that were never assigned.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a table name in square brackets so the SQL accepts names with spaces or reserved
    ''' words. Callers pass a commodity name plus "Temp", so "Rice" becomes "[RiceTemp]". A null or
    ''' empty name, or any name containing a bracket, throws ArgumentException instead, because a
    ''' bracket inside the name would end the identifier early.
    ''' </summary>
    Private Function QuoteTable(ByVal name As String) As String
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid Commodity.")
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' Copies every header and data cell of dg1 into a new Excel workbook, saves it as report.xls
    ''' in the current working directory, then opens it in Excel. The Finally closes the workbook
    ''' and quits Excel even when filling or saving fails. In that case the exception leaves the
    ''' method after cleanup, and the message and Process.Start are skipped.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i As Integer
        Dim j As Integer

        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        ' GetFullPath resolves the bare file name against the process's current directory, so the
        ' saved location follows that directory. The same full path is used for SaveAs and for
        ' launching Excel.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
            oBook = oExcel.Workbooks.Add
            oSheet = oBook.Sheets("sheet1")

            ' Row 1 holds the headers. Excel cell indexes are 1-based, hence i + 1.
            For i = 0 To dg1.ColumnCount - 1
                oSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next


            ' Data starts at Excel row 2. The bound RowCount - 2 writes grid rows 0 through
            ' RowCount - 2 and leaves out the grid's last row: with 5 grid rows, rows 0 to 3 go to
            ' Excel rows 2 to 5.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' The grid indexer takes the column first, then the row. A cell whose Value is
                    ' Nothing makes ToString throw, which ends the export through the Finally.
                    oSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                Next
            Next

            oSheet.SaveAs(reportPath)
        Finally
            ' The file is already written at this point, so Close(False) discards nothing. oBook
            ' is Nothing only if Workbooks.Add failed.
            If oBook IsNot Nothing Then oBook.Close(False)
            oExcel.Quit()

            ' releaseObject swallows its own errors, so a sheet or book that is Nothing does not
            ' stop the other objects from being released.
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
        End Try
        MsgBox("You can find the file report.xls")

        ' The path is wrapped in double quotes so Excel receives it as one argument even when it
        ' contains spaces.
        Process.Start("excel.Exe", """" & reportPath & """")

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On load, fills cMon with the twelve month labels of the April-to-March year that contains
    ''' today, and fills cnam with commodity names from commo. Any failure shows the full exception
    ''' text.
    ''' </summary>
    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Module1.initItem()

            ' Index 0 stays unused so that index 1 maps to April; the labels run from April
            ' through March.
            Dim smonth(12) As String
            smonth(1) = "Apr."
            smonth(2) = "May."
            smonth(3) = "Jun."
            smonth(4) = "Jul."
            smonth(5) = "Aug."
            smonth(6) = "Sep."
            smonth(7) = "Oct."
            smonth(8) = "Nov."
            smonth(9) = "Dec."
            smonth(10) = "Jan."
            smonth(11) = "Feb."
            smonth(12) = "Mar."

            Dim i As Integer
            cMon.Items.Clear()
            Dim y As Integer = Format(Now.Date.Year, "0000")
            Dim m As Integer = Format(Now.Date.Month, "00")
            ' Before April, today belongs to the year that began last April, so y steps back by
            ' one. In a February of year Y, the list becomes Apr.(Y-1) through Dec.(Y-1), then
            ' Jan.Y to Mar.Y.
            If (m < 4) Then y = y - 1
            For i = 1 To 12
                ' From the tenth label (January) on, the calendar year advances by one.
                If (i = 10) Then y = y + 1
                cMon.Items.Add(smonth(i) & y)

            Next


            Module1.st = "select * from commo order by Commodity"

            ' Fill opens a closed connection and closes it again afterwards, so no explicit Open
            ' is needed here.
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet

            Dim r As Integer
            r = Module1.adp.Fill(ds, "cha")

            cnam.Items.Clear()
            Dim j As Integer
            For j = 0 To r - 1
                ' Only the first column of each commo row is used, as the commodity name. The
                ' per-commodity loops below use the same first-column convention.
                cnam.Items.Add(ds.Tables("cha").Rows(j).Item(0).ToString())
            Next
        Catch ex As Exception
            MsgBox("" & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds CommoStockTemp with one summary row per commodity for the dp1-dp2 range, reading
    ''' each commodity's daily "&lt;name&gt;Temp" ledger in the layout stockRMDM creates. The
    ''' opening comes from the first day in range and the movements are summed. Each commodity runs
    ''' in its own Try, so a failing commodity is reported and skipped while the others still get
    ''' rows. The method opens the connection itself and closes it in Finally, so callers must
    ''' reopen it afterwards.
    ''' </summary>
    Public Sub stockCopy()
        Try
            ' Open throws if the connection is already open. That error reaches the outer Catch,
            ' and nothing is rebuilt.
            Module1.cn.Open()
            ' Clearing the table first means CommoStockTemp holds only this run's rows.
            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            'insert values
            Module1.st = "select * from commo"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet

            Dim r As Integer
            r = Module1.adp.Fill(ds, "cha")

            Dim j As Integer
            For j = 0 To r - 1
                Try
                    Dim cna As String = ds.Tables("cha").Rows(j).Item(0).ToString()

                    ' cdate converts the stored SDate text and the picker texts to dates, so
                    ' BETWEEN compares dates rather than strings. Both end days are included.
                    Module1.st = "select * from " & QuoteTable(cna & "Temp") & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"

                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

                    Dim ds1 As New DataSet
                    Dim st As Integer
                    st = Module1.adp.Fill(ds1, "cha")
                    Dim strt As Double
                    ' The first row in range supplies the opening balance. If no day falls in the
                    ' range, Rows(0) throws, the inner Catch shows the commodity name with the
                    ' error, and no row is inserted for that commodity.
                    strt = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString())
                    Dim dval As Double
                    Dim trans_In, trans_Out, rec, sli As Double
                    dval = 0.0
                    trans_In = 0.0
                    trans_Out = 0.0
                    rec = 0.0
                    sli = 0.0
                    Dim from_com As String
                    Dim to_com As String
                    from_com = ""
                    to_com = ""
                    For Module1.k = 0 To st - 1


                        ' Indexes follow the Temp layout: 2 Received, 7 InTransfer, 8 FromCommo, 4
                        ' Sale, 9 OutTransfer, 10 ToCommo, 5 Shortage. So trans_In here carries
                        ' the Shortage total and rec carries the OutTransfer total.
                        dval += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(2).ToString())
                        sli += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(7).ToString())
                        ' Each name is appended once, followed by ", ". The check is a substring
                        ' test, so a blank name is never added (every string contains ""). A name
                        ' contained inside one already listed is also skipped.
                        If Not from_com.Contains(ds1.Tables("cha").Rows(Module1.k).Item(8).ToString().Trim()) Then
                            from_com = from_com + ds1.Tables("cha").Rows(Module1.k).Item(8).ToString().Trim() & ", "
                        End If
                        ' Val returns 0 for blank text, so an empty Sale or OutTransfer cell adds
                        ' nothing. The CDbl columns throw on blank text, which aborts this
                        ' commodity.
                        trans_Out += Val(ds1.Tables("cha").Rows(Module1.k).Item(4).ToString())
                        rec += Val(ds1.Tables("cha").Rows(Module1.k).Item(9).ToString())
                        If Not to_com.Contains(ds1.Tables("cha").Rows(Module1.k).Item(10).ToString().Trim()) Then
                            to_com = to_com + ds1.Tables("cha").Rows(Module1.k).Item(10).ToString().Trim() & ", "
                        End If
                        trans_In += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(5).ToString())
                    Next
                    Dim ttot As Double
                    ' Example: opening 100, received 50 and transfer in 10 give a total of 160.
                    ' With sales 70, transfer out 5 and shortage 2, the closing is 160 - 77 = 83.
                    ttot = strt + dval + sli
                    Dim tsal As Double
                    tsal = ttot - (trans_Out + rec + trans_In)


                    ' Values are positional: commodity, dp1 text, strt, dval, ttot, trans_Out,
                    ' trans_In, tsal, dp1, dp2, sli, from_com, rec, to_com. Their order must match
                    ' CommoStockTemp's column order.
                    Module1.st = "Insert into CommoStockTemp values('" & cna & "','" & dp1.Text & "'," & strt & "," & dval & "," & ttot & "," & trans_Out & "," & trans_In & "," & tsal & ",'" & dp1.Text & "','" & dp2.Text & "'," & sli & ",'" & from_com & "'," & rec & ",'" & to_com & "')"
                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' Reports which commodity failed, then continues with the next one.
                    MsgBox(ds.Tables("cha").Rows(j).Item(0).ToString() & " : " & ex.Message)
                Finally


                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.ToString())


        Finally
            ' Because the connection is closed here, periodic_Click, weekly_Click and
            ' newMonth_Click reopen it after calling stockCopy.
            Module1.cn.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Builds the period statement for all commodities. stockCopy produces the summary rows. For
    ''' each commodity, the quantity allotted on delivery orders lifted within the range is then
    ''' written into FromDate as 5-decimal text, and every row gets a label in SDate. The result is
    ''' shown in dg1 and handed to the print form. An empty month selection stops before anything is
    ''' touched.
    ''' </summary>
    Private Sub periodic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles periodic.Click
        If (cMon.Text = "") Then
            MsgBox("Month Not Selected")
            Exit Sub
        End If
        Try


            stockCopy()

            ' stockCopy closes the connection in its Finally, so it is reopened here for the
            ' commands that follow.
            If (Module1.cn.State = ConnectionState.Closed) Then

                Module1.cn.Open()

            End If

            If (Module1.cn.State = ConnectionState.Closed) Then

                Module1.cn.Open()

            End If


            'chk size of commodity.
            Module1.st = "select * from commo"
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            ' With zero commo rows the run ends here, and Finally still closes the connection.
            If (Module1.r = 0) Then
                MsgBox("Start Date Not Matched With Previous Close Date.")
                Exit Sub
            End If
            Module1.i = 0
            For Module1.i = 0 To Module1.r - 1

                Dim cna As String = Module1.ds1.Tables("cha").Rows(Module1.i).Item(0).ToString()
                Dim op As Double
                Dim re As Double
                Dim sl As Double
                Dim tr As Double
                Module1.st = "select sum(QtyAlloted) from DoMaster where Commodity='" & cna & "' and DOno in( Select DOno from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"
                ' A DoMaster row counts once even if it has several lift entries in the range,
                ' because the IN subquery only tests membership. Its QtyAlloted values are summed
                ' in the loop below.
                Module1.st = "select QtyAlloted from DoMaster where Commodity='" & cna & "' and DOno in( Select DOno from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"

                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Dim ds1 As New DataSet
                Dim st As Integer
                st = Module1.adp.Fill(ds1, "cha")

                op = 0.0
                ' Example: two orders allotted 12.5 and 7.25 give op = 19.75, stored as
                ' "19.75000".
                For Module1.p = 0 To st - 1
                    op = op + CDbl(ds1.Tables("cha").Rows(Module1.p).Item(0).ToString())
                Next
                Module1.st = "update CommoStockTemp set FromDate='" & Format(op, "0.00000") & "' where Commodity='" & cna & "'"
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()


            Next
            ' One unnamed positional parameter. The label joins dp1's text, " To ", dp2's text,
            ' then the month and week in brackets.
            Module1.st = "update CommoStockTemp set SDate=?"

            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text & "       (" & cMon.Text & " " & cWee.Text & ")")
            Module1.cmd.ExecuteNonQuery()
            ' Display query: each quantity is formatted to five decimals, and "order by 1" sorts
            ' by the first selected column, Commodity.
            Module1.st = "select Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by 1"


            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"

            ' Module1.type and Module1.stPrint are set before the print form is created, so the
            ' form can read them.
            Module1.type = "period"
            Module1.st = "select * from CommoStockTemp order by Commodity"
            Module1.stPrint = Module1.st
            Dim printForm = New SaleReg_PRINT()
            printForm.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally

            Module1.cn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Reopens the print form for the last period result with type "period", but only when
    ''' CommoStockTemp has rows. Module1.stPrint keeps whatever the last display handler stored.
    ''' </summary>
    Private Sub perrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles perrepo.Click
        Module1.type = "period"
        Try
            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds "&lt;cna&gt;Temp" as a day-by-day ledger from the first dated row of table cna up
    ''' to today. Each day's opening is the previous day's closing. Days with a matching source row
    ''' take its movements, and other days get zeros. The drop, create, read and write steps each
    ''' manage the connection separately, and a failed drop is ignored so a missing table does not
    ''' stop the rebuild.
    ''' </summary>
    Public Sub stockRMDM(ByVal cna As String)

        ' Today as day-month-year text. CDate later parses it under the current culture.
        Dim end_date As String = Format(Now.Day, "00") + "-" + Format(Now.Month, "00") + "-" + Format(Now.Year, "0000")

        Try

            Dim ds As New DataSet

            Try
                If Module1.cn.State = ConnectionState.Closed Then
                    Module1.cn.Open()

                End If

                ' The drop fails when the table does not exist yet; the empty Catch lets a first
                ' run go on to the CREATE.
                Module1.st = "drop table " & QuoteTable(cna & "Temp")
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()
            Catch ex As Exception
            Finally
                Module1.cn.Close()

            End Try

            Try
                If Module1.cn.State = ConnectionState.Closed Then
                    Module1.cn.Open()

                End If


                ' This column order (SDate, Opening, Received, Total, Sale, Shortage, Closing,
                ' InTransfer, FromCommo, OutTransfer, ToCommo) is what stockCopy, stock_Click,
                ' yearly_Click, monthly_Click and conDisp_Click read by index.
                Module1.st = "CREATE TABLE " & QuoteTable(cna & "Temp") & "(SDate text , Opening Number, Received Number, Total Number, Sale Number, Shortage Number, Closing Number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"

                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                Module1.cn.Close()

            End Try

            Try


                ' Reads the source rows in date order. A missing table and an empty table both end
                ' with the same opening-balance message.
                Module1.st = "select * from " & QuoteTable(cna) & " order by cdate(SDate)"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                ds = New DataSet
                Module1.r = Module1.adp.Fill(ds, "cha")
                If (Module1.r = 0) Then
                    MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub

                End If
            Catch ex As Exception
                MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try

            Dim dm As String = Format(Now.Day, "00") + "-" + Format(Now.Month, "00") + "-" + Format(Now.Year, "0000")

            ' The first source date starts the ledger, and row 0 keeps that row's SDate text
            ' unchanged.
            Dim d1 As Date = CDate(ds.Tables("cha").Rows(0).Item(0).ToString())
            Dim d2 As Date = CDate(end_date)

            Dim cnt As Integer = Module1.r

            ' Counts days from the first date to today, inclusive. A first date three days ago
            ' gives i = 4 rows (indexes 0 to 3); a first date of today gives i = 1 and only row 0.
            ' The array has i + 1 slots, and the slot at index i is never written.
            Dim i As Integer = DateDiff(DateInterval.Day, d1, d2) + 1


            Dim common(i) As comm

            common(0).commodity = cna
            common(0).sdat = ds.Tables("cha").Rows(0).Item(0).ToString()

            ' Source row layout used here: 1 opening, 2 received, 3 sale, 4 shortage, 6 transfer
            ' in, 7 source names, 8 transfer out, 9 destination names. IIf turns blank transfer
            ' cells into 0.
            common(0).open = CDbl(ds.Tables("cha").Rows(0).Item(1).ToString())
            common(0).rece = CDbl(ds.Tables("cha").Rows(0).Item(2).ToString())
            common(0).InTr = CDbl(IIf(ds.Tables("cha").Rows(0).Item(6).ToString() = "", 0, ds.Tables("cha").Rows(0).Item(6).ToString()))

            common(0).FromC = ds.Tables("cha").Rows(0).Item(7).ToString()

            common(0).tota = common(0).open + common(0).rece + common(0).InTr

            common(0).sale = CDbl(ds.Tables("cha").Rows(0).Item(3).ToString())
            common(0).OutTr = CDbl(IIf(ds.Tables("cha").Rows(0).Item(8).ToString() = "", 0, ds.Tables("cha").Rows(0).Item(8).ToString()))

            common(0).ToC = ds.Tables("cha").Rows(0).Item(9).ToString()

            common(0).shor = CDbl(ds.Tables("cha").Rows(0).Item(4).ToString())
            ' Closing = opening + received + transfer in - (sale + transfer out + shortage). For
            ' example, 100 + 20 + 5 - (30 + 0 + 1) = 94.
            common(0).clos = common(0).tota - (common(0).sale + common(0).OutTr + common(0).shor)
            ' Points to the next unused source row, since row 0 is already used.
            Module1.p = 1
            For Module1.i = 1 To i - 1
                Dim dt As Date
                dt = d1.AddDays(Module1.i)
                ' The day's label uses the current culture's short date format. The match below
                ' compares it as text with the source SDate.
                Dim datz As String = dt.ToShortDateString()

                Dim datb As String
                Dim rece As String
                Dim InTr As String
                Dim FromC As String

                Dim sale As String
                Dim OutTr As String
                Dim ToC As String
                Dim shor As String

                ' Once all source rows are used, the remaining days get a zero-movement entry
                ' dated datz. Those days therefore take the matched branch, with zeros.
                If (Module1.p < cnt) Then
                    datb = ds.Tables("cha").Rows(Module1.p).Item(0).ToString()
                    rece = ds.Tables("cha").Rows(Module1.p).Item(2).ToString()

                    InTr = IIf(ds.Tables("cha").Rows(Module1.p).Item(6).ToString() = "", 0, ds.Tables("cha").Rows(Module1.p).Item(6).ToString())

                    FromC = ds.Tables("cha").Rows(Module1.p).Item(7).ToString()

                    sale = ds.Tables("cha").Rows(Module1.p).Item(3).ToString()

                    OutTr = IIf(ds.Tables("cha").Rows(Module1.p).Item(8).ToString() = "", 0, ds.Tables("cha").Rows(Module1.p).Item(8).ToString())

                    ToC = ds.Tables("cha").Rows(Module1.p).Item(9).ToString()

                    shor = ds.Tables("cha").Rows(Module1.p).Item(4).ToString()
                Else

                    datb = datz

                    rece = 0

                    InTr = 0

                    FromC = ""

                    sale = 0

                    OutTr = 0

                    ToC = ""

                    shor = 0


                End If
                common(Module1.i).commodity = cna
                common(Module1.i).sdat = datz
                ' The opening carries forward yesterday's closing, so each day balances against
                ' the day before.
                common(Module1.i).open = common(Module1.i - 1).clos

                ' A source row is used only when its SDate text equals the day's label, so at most
                ' one source row is taken per day. A row whose text never equals a generated label
                ' holds the pointer there, and every later source row is then passed over too.
                If (datz = datb) Then

                    common(Module1.i).rece = CDbl(rece)
                    common(Module1.i).InTr = CDbl(InTr)
                    common(Module1.i).FromC = FromC
                    common(Module1.i).tota = common(Module1.i).open + common(Module1.i).rece + common(Module1.i).InTr


                    common(Module1.i).sale = CDbl(sale)
                    common(Module1.i).OutTr = CDbl(OutTr)
                    common(Module1.i).ToC = ToC
                    common(Module1.i).shor = CDbl(shor)
                    common(Module1.i).clos = common(Module1.i).tota - (common(Module1.i).sale + common(Module1.i).OutTr + common(Module1.i).shor)


                    Module1.p = Module1.p + 1

                Else
                    common(Module1.i).rece = 0
                    common(Module1.i).InTr = 0
                    common(Module1.i).FromC = ""
                    common(Module1.i).tota = common(Module1.i).open + common(Module1.i).rece + common(Module1.i).InTr
                    common(Module1.i).sale = 0
                    common(Module1.i).OutTr = 0
                    common(Module1.i).ToC = ""
                    common(Module1.i).shor = 0
                    common(Module1.i).clos = common(Module1.i).tota - (common(Module1.i).sale + common(Module1.i).OutTr + common(Module1.i).shor)

                End If

            Next

            If Module1.cn.State = ConnectionState.Closed Then
                Module1.cn.Open()

            End If


            ' The table is emptied before the rows are written, so a CREATE that failed because
            ' the table already existed still ends with only this run's rows.
            Module1.st = "delete from " & QuoteTable(cna & "Temp")
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            For Module1.i = 0 To i - 1

                ' Quantities are written with five decimals, in the CREATE TABLE column order.
                Module1.st = "insert into " & QuoteTable(cna & "Temp") & " values('" & common(Module1.i).sdat & "'," & Format(common(Module1.i).open, "0.00000") & "," & Format(common(Module1.i).rece, "0.00000") & "," & Format(common(Module1.i).tota, "0.00000") & "," & Format(common(Module1.i).sale, "0.00000") & "," & Format(common(Module1.i).shor, "0.00000") & "," & Format(common(Module1.i).clos, "0.00000") & "," & Format(common(Module1.i).InTr, "0.00000") & ",'" & common(Module1.i).FromC & "'," & Format(common(Module1.i).OutTr, "0.00000") & ",'" & common(Module1.i).ToC & "')"

                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()

            Next

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString())
        Finally
            Module1.cn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Works like periodic_Click but without the month check. stockCopy rebuilds the summary,
    ''' allotted quantities lifted in range go into FromDate, every row is labelled, and the grid
    ''' shows SDate as Week with print type "week".
    ''' </summary>
    Private Sub weekly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weekly.Click
        Try

            stockCopy()

            ' An open connection is closed and reopened, so the commands below start from a fresh
            ' open.
            If (Module1.cn.State = ConnectionState.Closed) Then

                Module1.cn.Open()

            Else

                Module1.cn.Close()
                Module1.cn.Open()

            End If

            If (Module1.cn.State = ConnectionState.Closed) Then

                Module1.cn.Open()

            End If

            'chk size of commodity.
            Module1.st = "select * from commo"
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            If (Module1.r = 0) Then
                MsgBox("No Data Found.")
                Exit Sub
            End If
            Module1.i = 0
            For Module1.i = 0 To Module1.r - 1

                Dim cna As String = Module1.ds1.Tables("cha").Rows(Module1.i).Item(0).ToString()
                Dim op As Double
                Dim re As Double
                Dim sl As Double
                Dim tr As Double
                Module1.st = "select sum(QtyAlloted) from DoMaster where Commodity='" & cna & "' and DOno in( Select DOno from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"
                Module1.st = "select QtyAlloted from DoMaster where Commodity='" & cna & "' and DOno in( Select DOno from DoQtyLifted where cdate(LiftDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))"

                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Dim ds1 As New DataSet
                Dim st As Integer
                st = Module1.adp.Fill(ds1, "cha")

                op = 0.0
                For Module1.p = 0 To st - 1
                    op = op + CDbl(ds1.Tables("cha").Rows(Module1.p).Item(0).ToString())
                Next
                Module1.st = "update CommoStockTemp set FromDate='" & Format(op, "0.00000") & "' where Commodity='" & cna & "'"
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()


            Next

            Module1.st = "update CommoStockTemp set SDate=?"

            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text & "       (" & cMon.Text & " " & cWee.Text & ")")
            Module1.cmd.ExecuteNonQuery()
            Module1.st = "select SDate as Week,Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by commodity"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"

            Module1.type = "week"
            Module1.st = "select * from CommoStockTemp order by Commodity"
            Module1.stPrint = Module1.st
            Dim printForm = New SaleReg_PRINT()
            printForm.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            Module1.cn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Print gate for the weekly result: the form opens with type "week" only if CommoStockTemp has
    ''' rows.
    ''' </summary>
    Private Sub weerepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weerepo.Click

        Module1.type = "week"
        Try
            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try
    End Sub

    ''' <summary>
    ''' Shows the daily ledger of the commodity in cnam between dp1 and dp2. Each "&lt;cnam&gt;Temp"
    ''' row in range is copied into an emptied CommoStockTemp, then displayed and handed to the
    ''' print form with type "stock". An empty commodity exits before the connection is opened, and
    ''' the print form is then not shown.
    ''' </summary>
    Private Sub stock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stock.Click


        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            If (cnam.Text = "") Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If

            Module1.cn.Open()
            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()
            ' QuoteTable brackets the derived table name. A name containing a bracket throws here,
            ' and the outer Catch reports it.
            Module1.st = "select * from " & QuoteTable(cnam.Text & "Temp") & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds1 As New DataSet

            Dim st As Integer
            st = Module1.adp.Fill(ds1, "cha")

            For Module1.k = 0 To st - 1
                Try
                    Dim sd As String
                    Dim op As String
                    Dim re As String
                    Dim sa As String
                    Dim sl As String
                    Dim ss As String
                    Dim ts As String
                    Dim IT As String
                    Dim FC As String
                    Dim OT As String
                    Dim TC As String

                    ' Mapping from the Temp layout: sd date, op Opening, re Received, sa Total, sl
                    ' Sale, ss Shortage, ts Closing, IT InTransfer, FC FromCommo, OT OutTransfer,
                    ' TC ToCommo.
                    sd = ds1.Tables("cha").Rows(Module1.k).Item(0).ToString()
                    op = ds1.Tables("cha").Rows(Module1.k).Item(1).ToString()
                    re = ds1.Tables("cha").Rows(Module1.k).Item(2).ToString()
                    IT = ds1.Tables("cha").Rows(Module1.k).Item(7).ToString()
                    FC = ds1.Tables("cha").Rows(Module1.k).Item(8).ToString()
                    sa = ds1.Tables("cha").Rows(Module1.k).Item(3).ToString()
                    sl = ds1.Tables("cha").Rows(Module1.k).Item(4).ToString()
                    OT = ds1.Tables("cha").Rows(Module1.k).Item(9).ToString()
                    TC = ds1.Tables("cha").Rows(Module1.k).Item(10).ToString()
                    ss = ds1.Tables("cha").Rows(Module1.k).Item(5).ToString()
                    ' Val turns a blank Closing into 0. The other numbers are inserted as raw
                    ' text, so a blank one leaves an empty value in the SQL; that row's insert
                    ' then fails and the inner Catch shows the error.
                    ts = Val(ds1.Tables("cha").Rows(Module1.k).Item(6).ToString())

                    ' The commodity is bound through the single ? parameter and the rest are
                    ' inlined. The values are positional and must follow CommoStockTemp's column
                    ' order.
                    Module1.st = "Insert into CommoStockTemp values(?,'" & sd & "'," & op & "," & re & "," & sa & "," & sl & "," & ss & "," & ts & ",'" & dp1.Text & "','" & dp2.Text & "'," & IT & ",'" & FC & "'," & OT & ",'" & TC & "')"


                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.Parameters.AddWithValue("?", cnam.Text)
                    Module1.cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString())

                End Try

            Next

            ' Sorting by cdate(SDate) orders rows by actual date rather than by date text.
            Module1.st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")

            co.Text = Module1.r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Windows.Forms.Cursor.Current = Cursors.Default




        Catch ex As Exception
            MsgBox(ex.ToString())


        Finally

            Module1.cn.Close()

        End Try
        ' These lines run after the Try whether or not it raised. The print form therefore opens
        ' even after an error, but not after the Exit Sub above.
        Module1.type = "stock"
        Module1.st = "select * from CommoStockTemp order by cdate(SDate)"
        Module1.stPrint = Module1.st

        Dim printForm = New SaleReg_PRINT()
        printForm.Show()

    End Sub

    ''' <summary>
    ''' Print gate for the daily result: requires a commodity name and rows in CommoStockTemp before
    ''' opening the form with type "stock".
    ''' </summary>
    Private Sub stoclrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Module1.type = "stock"

        If (cnam.Text = "") Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If

        Try


            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try
    End Sub

    ''' <summary>
    ''' Rolls the commodity's whole daily ledger into one row per month. Movements are summed while
    ''' the month stays the same. On each month change, the finished month is inserted with its
    ''' closing, and the next month opens with that day's stored Opening. The button is disabled
    ''' while running and re-enabled in Finally, which also runs after the early exits.
    ''' </summary>
    Private Sub yearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yearly.Click
        yearly.Enabled = False
        Try


            If (cnam.Text = "") Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If

            Module1.cn.Open()
            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()
            Module1.st = "select * from " & QuoteTable(cnam.Text & "Temp") & " order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds1 As New DataSet

            Dim dm As Integer = Module1.adp.Fill(ds1, "cha")
            If (dm = 0) Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If


            Dim dt As Date
            dt = CDate(ds1.Tables("cha").Rows(0).Item(0).ToString())
            Dim mo As Integer = dt.Month

            ' sdt is the label of the month being summed. It is refreshed after each row, so at a
            ' month change it still names the finished month.
            Dim sdt As String = smonth(mo) & dt.Year
            Dim op As Double
            op = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString())

            Dim dv As Double
            Dim rc As Double
            Dim tr As Double
            Dim it As Double
            Dim sl As Double
            Dim sld As Double
            Dim tota As Double

            Dim ITs As String
            Dim OTs As String

            dv = 0.0
            rc = 0.0
            tr = 0.0
            it = 0.0
            sld = 0.0

            ITs = ""
            OTs = ""

            tota = 0.0
            sl = 0.0

            ' Only the month number is compared, not the year.
            For Module1.k = 0 To dm - 1

                Dim dtl As Date
                dtl = CDate(ds1.Tables("cha").Rows(Module1.k).Item(0).ToString())

                Dim ml As Integer = dtl.Month

                ' Example: rows for 30 April (opening 100, received 5) and 1 May (opening 105,
                ' sale 10). At 1 May the month changes, so April is written with total 105 and
                ' closing 105, and May starts with opening 105.
                If (mo <> ml) Then


                    tota = op + dv + rc

                    sl = tota - (tr + it + sld)


                    ' The month label sdt goes into the FromDate slot, which the display query
                    ' returns as Month. Sums are inserted at full precision.
                    Module1.st = "Insert into CommoStockTemp values(?,'" & dp1.Text & "'," & op & "," & dv & "," & tota & "," & tr & "," & sld & "," & sl & ",'" & sdt & "','" & dp2.Text & "'," & rc & ",'" & ITs & "'," & it & ",'" & OTs & "')"


                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.Parameters.AddWithValue("?", cnam.Text)
                    Module1.cmd.ExecuteNonQuery()

                    dv = 0.0
                    rc = 0.0
                    ITs = ""
                    tr = 0.0
                    it = 0.0
                    OTs = ""
                    sld = 0.0
                    op = CDbl(ds1.Tables("cha").Rows(Module1.k).Item(1).ToString())

                End If

                ' Same Temp layout as stockCopy: dv Received, rc InTransfer, ITs source names, tr
                ' Sale, it OutTransfer, OTs destination names, sld Shortage. Names are joined with
                ' no separator.
                dv = dv + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(2).ToString())
                rc = rc + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(7).ToString())
                ITs = ITs + ds1.Tables("cha").Rows(Module1.k).Item(8).ToString().Trim()
                tr = tr + Val(ds1.Tables("cha").Rows(Module1.k).Item(4).ToString())
                it = it + Val(ds1.Tables("cha").Rows(Module1.k).Item(9).ToString())
                OTs = OTs + ds1.Tables("cha").Rows(Module1.k).Item(10).ToString().Trim()
                sld = sld + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(5).ToString())
                mo = ml
                sdt = smonth(mo) & dtl.Year

            Next


            ' After the loop the last month is still pending, so it is written here with the same
            ' formula.
            tota = op + dv + rc

            sl = tota - (tr + it + sld)


            Module1.st = "Insert into CommoStockTemp values(?,'" & dp1.Text & "'," & op & "," & dv & "," & tota & "," & tr & "," & sld & "," & sl & ",'" & sdt & "','" & dp2.Text & "'," & rc & ",'" & ITs & "'," & it & ",'" & OTs & "')"


            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("?", cnam.Text)
            Module1.cmd.ExecuteNonQuery()

            ' There is no ORDER BY, so rows come back in the database's own order.
            Module1.st = "select FromDate as Month,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")

            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"
            yearly.Enabled = True


            Module1.type = "year"
            Module1.st = "select * from CommoStockTemp"
            Module1.stPrint = Module1.st
            Dim printForm = New SaleReg_PRINT()
            printForm.Show()

        Catch ex As Exception
            MsgBox(ex.ToString())


        Finally

            Module1.cn.Close()
            yearly.Enabled = True

        End Try
    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    ''' <summary>
    ''' Print gate for the monthly roll-up: needs a commodity and rows in CommoStockTemp, then opens
    ''' the form with type "year".
    ''' </summary>
    Private Sub yearrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Module1.type = "year"

        If (cnam.Text = "") Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If

        Try


            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try
    End Sub

    ''' <summary>
    ''' Opens the Shortage form.
    ''' </summary>
    Private Sub shortag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shortag.Click
        Dim all = New Shortage()
        all.Show()
    End Sub

    ''' <summary>
    ''' Resets the view: re-enables weekly, binds dg1 to an empty DataSet so it shows nothing, and
    ''' clears the commodity text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        weekly.Enabled = True
        Module1.ds1 = New DataSet
        dg1.DataSource = Module1.ds1
        cnam.Text = ""
    End Sub

    ''' <summary>
    ''' Builds a consolidated statement for all commodities up to dp2. Unlike stockCopy there is no
    ''' lower date bound, so each opening is the first row ever recorded. Source and destination
    ''' names are joined with no separator or de-duplication. conPrint is enabled only after a run
    ''' with no outer error, because the Catch exits before reaching it.
    ''' </summary>
    Private Sub conDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conDisp.Click
        Try

            Module1.cn.Open()
            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            'insert values
            Module1.st = "select * from commo"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet

            Dim r As Integer
            r = Module1.adp.Fill(ds, "cha")

            Dim j As Integer
            For j = 0 To r - 1
                Try
                    Dim cna As String = ds.Tables("cha").Rows(j).Item(0).ToString()

                    ' Only the upper bound filters rows. dp1 is written into the rows but not used
                    ' as a filter.
                    Module1.st = "select * from " & QuoteTable(cna & "Temp") & " where cdate(SDate)<=cdate('" & dp2.Text & "') order by cdate(SDate)"

                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

                    Dim ds1 As New DataSet
                    Dim st As Integer
                    st = Module1.adp.Fill(ds1, "cha")
                    Dim strt As Double
                    ' An empty ledger makes Rows(0) throw, so that commodity is reported and
                    ' skipped.
                    strt = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString())
                    Dim dval As Double
                    Dim trans_In, trans_Out, rec, sli As Double
                    dval = 0.0
                    trans_In = 0.0
                    trans_Out = 0.0
                    rec = 0.0
                    sli = 0.0
                    Dim from_com As String
                    Dim to_com As String
                    from_com = ""
                    to_com = ""
                    For Module1.k = 0 To st - 1


                        dval += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(2).ToString())
                        sli += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(7).ToString())
                        from_com += ds1.Tables("cha").Rows(Module1.k).Item(8).ToString().Trim()
                        trans_Out += Val(ds1.Tables("cha").Rows(Module1.k).Item(4).ToString())
                        rec += Val(ds1.Tables("cha").Rows(Module1.k).Item(9).ToString())
                        to_com += ds1.Tables("cha").Rows(Module1.k).Item(10).ToString().Trim()

                        trans_In += CDbl(ds1.Tables("cha").Rows(Module1.k).Item(5).ToString())
                    Next
                    Dim ttot As Double
                    ttot = strt + dval + sli
                    Dim tsal As Double
                    tsal = ttot - (trans_Out + rec + trans_In)


                    ' Uses the same positional layout as stockCopy's insert.
                    Module1.st = "Insert into CommoStockTemp values('" & cna & "','" & dp1.Text & "'," & strt & "," & dval & "," & ttot & "," & trans_Out & "," & trans_In & "," & tsal & ",'" & dp1.Text & "','" & dp2.Text & "'," & sli & ",'" & from_com & "'," & rec & ",'" & to_com & "')"
                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ds.Tables("cha").Rows(j).Item(0).ToString() & " : " & ex.Message)
                Finally


                End Try
            Next

            Module1.st = "select Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by 1"


            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            co.Text = Module1.r
            dg1.DataSource = Module1.ds1

            dg1.DataMember = "cha"

        Catch ex As Exception
            MsgBox(ex.ToString())
            Exit Sub
        Finally
            Module1.cn.Close()
        End Try

        conPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Prints the consolidated statement with type "consol" when CommoStockTemp has rows, then
    ''' disables itself, so another conDisp run is needed before printing again. When the table is
    ''' empty, the Exit Sub skips the disable and the button stays enabled.
    ''' </summary>
    Private Sub conPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conPrint.Click
        Module1.type = "consol"
        Try
            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try


        conPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills dg2 with transfers whose NormFromCommodity is the selected commodity and dg3 with
    ''' receipts whose NormToCommodity is it, both within dp1-dp2 and in date order. Any failure in
    ''' either query is reported as "Commodity Not Created.".
    ''' </summary>
    Private Sub tranReceiDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tranReceiDisplay.Click
        Try
            Module1.st = "select * from TransferQty where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  and NormFromCommodity=? order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
            ' OLE DB parameters are positional, so the name "?" is only a placeholder; the single
            ' value binds to the only ? in the query.
            Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)

            Dim ds As New DataSet
            dg2.DataSource = ds
            ' After Fill, DataMember selects the filled table for display.
            Module1.r = Module1.adp.Fill(ds, "cha")
            dg2.DataSource = ds
            dg2.DataMember = "cha"
            Module1.st = "select * from ReceiveQty  where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and NormToCommodity=? order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
            Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)

            Dim ds1 As New DataSet
            dg3.DataSource = ds1
            Module1.r = Module1.adp.Fill(ds1, "cha")
            dg3.DataSource = ds1
            dg3.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try
    End Sub

    ''' <summary>
    ''' Lists and sums the selected dg1 cells in a Sum_Display window. The cell count is shown
    ''' first; if every cell is selected, only a message appears. Each value is converted implicitly
    ''' from text to Double, so a non-numeric or empty cell raises an error and the Catch shows
    ''' "Invalid Data." instead.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim cellCount As Integer
        cellCount = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cellCount > 0 Then
            MessageBox.Show("No of cells selected=" & cellCount)
            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & CType(cellCount, String), "Selected Cells")


            Else
                Try
                    Dim i As Integer
                    Dim strBuff As New StringBuilder
                    Dim ds As Sum_Display

                    Dim total As Double = 0.0
                    For i = 0 To cellCount - 1

                        strBuff.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Example: cells "1.5" and "2.25" give a total of 3.75.
                        total = total + 0 + dg1.SelectedCells(i).Value.ToString()
                        strBuff.Append(Environment.NewLine)

                    Next
                    ' Rounds to five decimals by formatting and converting back; the example total
                    ' still prints as 3.75.
                    total = Format(total, "0.00000")
                    strBuff.Append("Total:(" & cellCount & ") = " & total)

                    ds = New Sum_Display()

                    ds.t1.Text = strBuff.ToString()
                    ds.Text = "Selected Cells Values."

                    ds.Show()
                    ds.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Works like dgSum_Click but for dg3, without the initial count message, and rounds the total
    ''' to three decimals.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim cellCount As Integer
        cellCount = dg3.GetCellCount(DataGridViewElementStates.Selected)
        If cellCount > 0 Then

            If (dg3.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & CType(cellCount, String), "Selected Cells")


            Else
                Try
                    Dim i As Integer
                    Dim strBuff As New StringBuilder
                    Dim ds As Sum_Display

                    Dim total As Double = 0.0
                    For i = 0 To cellCount - 1

                        strBuff.Append("Item " & i + 1 & " : " & dg3.SelectedCells(i).Value.ToString())
                        total = total + 0 + dg3.SelectedCells(i).Value.ToString()
                        strBuff.Append(Environment.NewLine)

                    Next
                    total = Format(total, "0.000")

                    strBuff.Append("Total:(" & cellCount & ") = " & total)

                    ds = New Sum_Display()

                    ds.t1.Text = strBuff.ToString()
                    ds.Text = "Selected Cells Values."

                    ds.Show()
                    ds.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub


    Private Sub dp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp1.ValueChanged

    End Sub

    ''' <summary>
    ''' Reloads the week list from MemoMaster on every click, replacing earlier items, so weeks
    ''' added since load appear.
    ''' </summary>
    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click
        Try


            Module1.st = "select distinct forWeek from MemoMaster order by forWeek"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            cWee.Items.Clear()
            For Module1.i = 0 To Module1.r - 1
                cWee.Items.Add(Module1.ds1.Tables("cha").Rows(Module1.i).Item(0))

            Next

        Catch ex As Exception
            MsgBox(ex.ToString())

        End Try
    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.SelectedIndexChanged

    End Sub

    Private Sub dp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp2.ValueChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the period summary through stockCopy, labels every row with the selected month,
    ''' shows it with SDate as Week, then opens the print form with type "OLDperiod" if rows exist.
    ''' There is no month check, so an empty selection writes an empty label. The second Try runs
    ''' even when the first failed.
    ''' </summary>
    Private Sub newMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newMonth.Click
        Try

            stockCopy()

            If (Module1.cn.State = ConnectionState.Closed) Then

                Module1.cn.Open()

            Else

                Module1.cn.Close()
                Module1.cn.Open()

            End If

            Dim op As String
            op = cMon.Text
            Module1.st = "update CommoStockTemp set SDate=?"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("?", op)
            Module1.cmd.ExecuteNonQuery()

            Module1.st = "select SDate as Week,Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by commodity"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"

            weekly.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            Module1.cn.Close()

        End Try
        Module1.type = "OLDperiod"
        Try
            Module1.st = "select * from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet
            Module1.r = Module1.adp.Fill(ds, "cha")
            If Module1.r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim co = New SaleReg_PRINT()
            co.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())


        End Try
    End Sub

    ''' <summary>
    ''' Shows the label that follows the selected month in cMon. Nothing selected, or the last label
    ''' selected (index 11 of 12, where 12 &gt;= 12), exits without a message.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sta As String
        If cMon.SelectedIndex < 0 OrElse cMon.SelectedIndex + 1 >= cMon.Items.Count Then Exit Sub
        sta = cMon.Items.Item(cMon.SelectedIndex + 1)
        MsgBox(sta)

    End Sub

    ''' <summary>
    ''' Monthly statement for the commodity in cnam: the opening comes from CommoYear, then the
    ''' daily ledger is walked month by month. At each month change, the finished month's allotment,
    ''' lifted quantity and memo quantity are read from DoMaster, DoQtyLifted and MemoItem by month
    ''' label. They are combined with the ledger's transfer and shortage sums and inserted, and that
    ''' closing opens the next month. The button is disabled while running and re-enabled in
    ''' Finally.
    ''' </summary>
    Private Sub monthly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthly.Click

        monthly.Enabled = False
        Try


            If (cnam.Text = "") Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If

            Module1.cn.Open()
            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()
            ' The commodity name is bound as a parameter. Item 2 of the first matching row is used
            ' as the starting opening.
            Module1.st = "select * from CommoYear where commodity=?"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
            Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)

            Dim ds As New DataSet

            Dim dm As Integer = Module1.adp.Fill(ds, "cha")
            If (dm = 0) Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If

            Dim strt As Double
            strt = CDbl(ds.Tables("cha").Rows(0).Item(2).ToString())

            Module1.st = "select * from " & QuoteTable(cnam.Text & "Temp") & " order by cdate(SDate)"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds1 As New DataSet

            Dim dm1 As Integer = Module1.adp.Fill(ds1, "cha")
            If (dm1 = 0) Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If


            Dim dt As Date
            dt = CDate(ds1.Tables("cha").Rows(0).Item(0).ToString())
            Dim mo As Integer = dt.Month

            ' The month labels must match the stored DOmonth and forMonth texts, because the
            ' queries below compare them as strings.
            Dim sdt As String = smonth(mo) & dt.Year

            Dim dv As Double
            Dim rc As Double
            Dim tr As Double
            Dim it As Double
            Dim sl As Double
            Dim sal As Double
            Dim clos As Double

            Dim ITs As String
            Dim OTs As String

            dv = 0.0
            rc = 0.0
            tr = 0.0
            it = 0.0
            sl = 0.0

            ITs = ""
            OTs = ""

            sal = 0.0
            clos = 0.0

            ' One pass past the last row (month 0) closes the last month through the same figures.
            For Module1.k = 0 To dm1

                Dim dtl As Date
                ' Clamping the row index stops the extra pass from reading past the last row.
                dtl = CDate(ds1.Tables("cha").Rows(Math.Min(Module1.k, dm1 - 1)).Item(0).ToString())

                Dim ml As Integer = IIf(Module1.k = dm1, 0, dtl.Month)


                ' Month 0 never equals a real month (1 to 12), so the extra pass always writes the
                ' last month.
                If (mo <> ml) Then

                    ' Sale code
                    Module1.st = "select sum(QtyAlloted) from DoMaster where DOmonth='" & sdt & "' and Commodity=?"
                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                    Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
                    ds = New DataSet
                    ' A SUM query returns one row even with no match. Its value is then blank
                    ' text, which leaves the figure at 0.
                    dm = Module1.adp.Fill(ds, "cha")
                    Dim salu As Double
                    salu = 0.0
                    If Not (ds.Tables("cha").Rows(0).Item(0).ToString() = "") Then
                        salu = CDbl(ds.Tables("cha").Rows(0).Item(0).ToString())
                    Else
                        salu = 0.0
                    End If
                    sal = salu
                    ' end sale code

                    'inTransfer
                    Dim daql As Double
                    daql = 0.0

                    Module1.st = "select sum(QtyLifted) from DoQtyLifted where DOno in( Select DOno from DoMaster where DOmonth='" & sdt & "' and Commodity=?)"
                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                    Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
                    ds = New DataSet
                    dm = Module1.adp.Fill(ds, "cha")
                    If Not (ds.Tables("cha").Rows(0).Item(0).ToString() = "") Then
                        daql = CDbl(ds.Tables("cha").Rows(0).Item(0).ToString())
                    Else
                        daql = 0.0
                    End If

                    ' dv is replaced by the lifted total, discarding the Received sum gathered
                    ' from the ledger; tr below is likewise replaced by the memo quantity. rc, it
                    ' and sl keep their ledger sums.
                    dv = daql
                    'end inTransfer

                    'outTransfer

                    Module1.st = "select sum(Qty) from MemoItem where Commodity=? and MemoNo in( Select MemoNo from  MemoMaster where  forMonth='" & sdt & "')"
                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                    Module1.adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
                    ds = New DataSet
                    Dim qty As Double
                    qty = 0.0

                    dm = Module1.adp.Fill(ds, "cha")

                    If Not (ds.Tables("cha").Rows(0).Item(0).ToString() = "") Then
                        ' The memo quantity is rounded to four decimals.
                        qty = CDbl(Format(Val(ds.Tables("cha").Rows(0).Item(0).ToString()), "0.0000"))
                    End If
                    tr = qty
                    'End outTransfer

                    clos = strt + dv + rc - (tr + it + sl)


                    ' Closing was computed before this merge as strt + lifted + transfer in -
                    ' (memo qty + transfer out + shortage). Example: 100 + 40 + 5 - (30 + 2 + 1) =
                    ' 112. Received then becomes 45, the sale slot 32, and 112 opens the next
                    ' month.
                    dv = dv + rc
                    tr = tr + it
                    ' Positional insert: strt, dv, sal, tr, sl and clos fill the numeric slots,
                    ' sdt goes into FromDate (shown as Month), then dp2.
                    Module1.st = "Insert into CommoStockTemp values(?,'" & dp1.Text & "'," & strt & "," & dv & "," & sal & "," & tr & "," & sl & "," & clos & ",'" & sdt & "','" & dp2.Text & "'," & rc & ",'" & ITs & "'," & it & ",'" & OTs & "')"

                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.Parameters.AddWithValue("?", cnam.Text)
                    Module1.cmd.ExecuteNonQuery()

                    dv = 0.0
                    rc = 0.0
                    ITs = ""
                    tr = 0.0
                    it = 0.0
                    OTs = ""
                    sl = 0.0
                    ' The closing carries into the next month's opening.
                    strt = clos



                End If
                ' The extra pass stops after writing the last month, before reading any row data.
                If Module1.k = dm1 Then Exit For

                dv = dv + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(2).ToString())
                rc = rc + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(7).ToString())
                ITs = ITs + ds1.Tables("cha").Rows(Module1.k).Item(8).ToString().Trim()
                tr = tr + Val(ds1.Tables("cha").Rows(Module1.k).Item(4).ToString())
                it = it + Val(ds1.Tables("cha").Rows(Module1.k).Item(9).ToString())
                OTs = OTs + ds1.Tables("cha").Rows(Module1.k).Item(10).ToString().Trim()
                sl = sl + CDbl(ds1.Tables("cha").Rows(Module1.k).Item(5).ToString())
                mo = ml
                sdt = smonth(mo) & dtl.Year

            Next

            ' Every row then carries the same dp1-to-dp2 range label.
            Module1.st = "update CommoStockTemp set SDate='" & dp1.Text & "  To  " & dp2.Text & "'"

            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            Module1.st = "select FromDate as Month,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")

            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"
            monthly.Enabled = True


            Module1.type = "yearMonth"
            Module1.st = "select * from CommoStockTemp"
            Module1.stPrint = Module1.st
            Dim printForm = New SaleReg_PRINT()
            printForm.Show()

        Catch ex As Exception
            MsgBox(ex.ToString())

        Finally
            Module1.cn.Close()
            monthly.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Month-closing for all commodities. One zero row per commodity is inserted first. Each
    ''' commodity whose CommoMonth row opens on dp1 then gets its opening, allotment, lifted
    ''' quantity and per-block memo quantities. Closing is computed in SQL and stored in CommoMonth
    ''' as the opening for the day after dp2, where the next month's run starting on that day finds
    ''' it. Block name counts are encoded into ToCommo, rows are labelled with the month, two named
    ''' commodities are removed, and the result is shown and printed with type "NewNewperiod".
    ''' </summary>
    Private Sub newNewMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newNewMonth.Click
        If (cMon.Text = "") Then
            MsgBox("Month Not Selected")
            Exit Sub
        End If

        Try
            If Module1.cn.State = ConnectionState.Closed Then
                Module1.cn.Open()

            End If


            Module1.st = "delete from CommoStockTemp"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            'insert values
            Module1.st = "select * from commo"

            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Dim ds As New DataSet

            Dim r As Integer
            r = Module1.adp.Fill(ds, "cha")

            Dim j As Integer
            For j = 0 To r - 1
                Try
                    Dim cna As String = ds.Tables("cha").Rows(j).Item(0).ToString()

                    Dim tran_In, tran_Out, rece, Shor, openI, strtI, totaI, totaIn, delI, newI, clos As Double

                    Dim fromCom As String
                    Dim toCom As String
                    strtI = 0.0
                    rece = 0.0
                    tran_In = 0.0
                    Shor = 0.0
                    tran_Out = 0.0
                    totaIn = 0.0
                    fromCom = ""
                    toCom = ""

                    ' Every value is zero or empty, so each commodity starts with a blank row for
                    ' the updates below to fill. Commodities without a CommoMonth row for dp1 keep
                    ' this blank row.
                    openI = strtI + rece + tran_In
                    clos = openI - (Shor + tran_Out + totaIn)
                    Module1.st = "Insert into CommoStockTemp values('" & cna & "','" & dp1.Text & "'," & strtI & "," & rece & "," & openI & "," & Shor & "," & totaIn & "," & clos & ",'" & dp1.Text & "','" & dp2.Text & "'," & tran_In & ",'" & fromCom & "'," & tran_Out & ",'" & toCom & "')"

                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ds.Tables("cha").Rows(j).Item(0).ToString() & " : " & ex.Message)

                Finally


                End Try
            Next

            'update values 
            Module1.st = "select * from commoMonth where OpeningDate='" & dp1.Text & "'"
            ' CommoMonth rows are matched on OpeningDate text equal to dp1's text, so that text
            ' must match the format in which the previous run stored it below.
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")

            ' If no commodity opens on dp1, the run stops here and the zero rows stay in
            ' CommoStockTemp.
            If (Module1.r = 0) Then
                MsgBox("Start Date Not Matched With Previous Close Date.")
                Exit Sub
            End If
            Module1.i = 0
            For Module1.i = 0 To Module1.r - 1

                Dim cna As String = Module1.ds1.Tables("cha").Rows(Module1.i).Item(0).ToString()

                ' Item 2 is the opening quantity, the third value written by the CommoMonth insert
                ' below.
                Dim openInit As String = Module1.ds1.Tables("cha").Rows(Module1.i).Item(2).ToString()
                Dim rece_DoMaster, fromCom, rece_DoQtyLifted As Double
                Dim sta, sdo As Integer
                Dim oth_Doyr, s As String


                Module1.st = "select sum(QtyAlloted) from DoMaster where DOmonth=? and Commodity='" & cna & "'"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                Dim ds1a As New DataSet

                sta = Module1.adp.Fill(ds1a, "cha")
                rece_DoMaster = 0.0
                If Not (ds1a.Tables("cha").Rows(0).Item(0).ToString() = "") Then
                    rece_DoMaster = CDbl(ds1a.Tables("cha").Rows(0).Item(0).ToString())
                Else
                    rece_DoMaster = 0.0
                End If

                oth_Doyr = ""
                Module1.st = "select DOno from DoMaster where DOmonth=? and Commodity='" & cna & "'"


                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                Dim ds2 As New DataSet

                sdo = Module1.adp.Fill(ds2, "cha")

                For Module1.p = 0 To sdo - 1

                    oth_Doyr = oth_Doyr & ds2.Tables("cha").Rows(Module1.p).Item(0).ToString() & ", "

                Next
                ' FromDate receives the allotted total, rounded to four decimals and then written
                ' with five. FromCommo receives the order numbers, each followed by ", ".
                Module1.st = "update CommoStockTemp set FromDate='" & Format(Val(Format(rece_DoMaster, "0.0000")), "0.00000") & "',FromCommo='" & oth_Doyr & "'  where Commodity='" & cna & "'"
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()

                Module1.st = "select sum(QtyLifted) from DoQtyLifted where DOno in( Select DOno from DoMaster where DOmonth=? and Commodity='" & cna & "')"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                ds1a = New DataSet
                rece_DoQtyLifted = 0.0
                sta = Module1.adp.Fill(ds1a, "cha")
                If Not (ds1a.Tables("cha").Rows(0).Item(0).ToString() = "") Then

                    rece_DoQtyLifted = rece_DoQtyLifted + CDbl(ds1a.Tables("cha").Rows(0).Item(0).ToString())
                End If


                ' The opening comes from the CommoMonth row and Received from the lifted total;
                ' both are inlined as numbers.
                Module1.st = "update CommoStockTemp set Opening=" & openInit & ",Received=" & rece_DoQtyLifted & " where Commodity='" & cna & "'"
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()

                ' Blocks are ordered so their positions stay stable. The same block list is read
                ' again for every commodity.
                Module1.st = "select distinct Block from MemoMaster where  forMonth=? order by 1"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                Dim ds_block As New DataSet

                Dim s_bl As Integer
                s_bl = Module1.adp.Fill(ds_block, "cha")

                For Module1.p = 0 To s_bl - 1
                    Dim Blo As String
                    Blo = ds_block.Tables("cha").Rows(Module1.p).Item(0).ToString()
                    Dim sal As Double
                    sal = 0.0
                    Dim queton As Integer
                    Module1.st = "select sum(Qty) from MemoItem where Commodity='" & cna & "' and MemoNo in( Select MemoNo from  MemoMaster where  forMonth=? and Block='" & Blo & "')"
                    Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                    Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    Dim ds_sale As New DataSet

                    queton = Module1.adp.Fill(ds_sale, "cha")
                    If Not (ds_sale.Tables("cha").Rows(0).Item(0).ToString() = "") Then

                        sal = Format(Val(ds_sale.Tables("cha").Rows(0).Item(0).ToString()), "0.0000")
                    End If
                    Dim blo_na As String
                    blo_na = ""
                    ' Block position selects the column: first block Sale, second Total, third
                    ' InTransfer, fourth OutTransfer, fifth Shortage. A sixth block shows the
                    ' message, and the update then has no column name, so it fails and the outer
                    ' Catch ends the run.
                    If (Module1.p = 0) Then
                        blo_na = "Sale"
                    ElseIf (Module1.p = 1) Then
                        blo_na = "Total"


                    ElseIf (Module1.p = 2) Then
                        blo_na = "InTransfer"


                    ElseIf (Module1.p = 3) Then
                        blo_na = "OutTransfer"

                    ElseIf (Module1.p = 4) Then
                        blo_na = "Shortage"

                    Else
                        MsgBox("No.of Block Exceeded.")
                    End If
                    Module1.st = "update CommoStockTemp set " & blo_na & "=" & sal & " where Commodity='" & cna & "'"
                    Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                    Module1.cmd.ExecuteNonQuery()

                Next


                ' Example: opening 100, received 60 and blocks 20, 15 and 5 give a closing of 100
                ' + 60 - 20 - 15 - 5 = 120. Columns not filled by a block keep the zero from the
                ' initial insert.
                Module1.st = "update CommoStockTemp set Closing=Opening+Received-Sale-Total-InTransfer-OutTransfer-Shortage  where Commodity='" & cna & "'"
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()


                ' insert into commo month
                Module1.st = "select * from CommoStockTemp where Commodity='" & cna & "'"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Dim ds_close As New DataSet
                Dim s_pc As Integer
                s_pc = Module1.adp.Fill(ds_close, "cha")
                Dim clos_qt As Double
                ' Item 7 is Closing in CommoStockTemp's column order.
                clos_qt = Format(Val(ds_close.Tables("cha").Rows(0).Item(7).ToString()), "0.00000")


                Dim day As Date
                day = dp2.Text
                ' The next opening date is the day after dp2, converted back to text in the
                ' current culture's format.
                Dim oppen_Date As String = day.AddDays(1)
                Module1.st = "select * from CommoMonth where Commodity='" & cna & "' and OpeningDate='" & oppen_Date & "'"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                ds_close = New DataSet
                s_pc = Module1.adp.Fill(ds_close, "cha")

                ' Inserts a CommoMonth row for the next opening date, or overwrites its quantity
                ' when one exists, so running the same month twice replaces the row rather than
                ' duplicating it.
                If (s_pc = 0) Then
                    Module1.st = "insert into CommoMonth values('" & cna & "',0," & clos_qt & ",'" & oppen_Date & "')"
                Else

                    Module1.st = "update  CommoMonth set OpeningQty=" & clos_qt & ",OpeningDate='" & oppen_Date & "' where Commodity='" & cna & "' and OpeningDate='" & oppen_Date & "'"
                End If
                Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
                Module1.cmd.ExecuteNonQuery()

            Next

            'block update
            Module1.st = "select distinct Block from MemoMaster where  forMonth=? order by 1"
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
            Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            Dim ds_blo As New DataSet

            Dim s_block As Integer
            s_block = Module1.adp.Fill(ds_blo, "cha")
            Dim o As Integer
            Dim blou As String
            o = 0
            blou = ""
            For Module1.p = 0 To s_block - 1
                Dim Blo As String
                Blo = ds_blo.Tables("cha").Rows(Module1.p).Item(0).ToString()
                Dim queton As Integer
                Module1.st = "select DISTINCT Dname from MemoMaster where  forMonth=? and Block='" & Blo & "'"
                Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)
                Module1.adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                Dim ds_sale As New DataSet

                queton = Module1.adp.Fill(ds_sale, "cha")
                If Not (queton = 0) Then
                    ' Example: two blocks with 3 and 12 distinct names give o = 15 and ToCommo
                    ' "150312": the total first, then each block's count as two digits. Blocks
                    ' with no names add nothing.
                    blou = blou + Format(CInt(queton), "00")
                    o = o + queton
                End If
            Next
            blou = Format(CInt(o), "00") + blou
            ' The code is written to every row, not per commodity.
            Module1.st = "update CommoStockTemp set ToCommo='" & blou & "'"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            ' block update end 

            Module1.st = "update CommoStockTemp set SDate=?"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.Parameters.AddWithValue("?", cMon.Text)
            Module1.cmd.ExecuteNonQuery()

            ' These two commodities are removed from the result after all the calculations.
            Module1.st = "delete from CommoStockTemp  where Commodity='AAY_WHEAT'"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            Module1.st = "delete from CommoStockTemp  where Commodity='PHH_WHEAT'"
            Module1.cmd = New OleDb.OleDbCommand(Module1.st, Module1.cn)
            Module1.cmd.ExecuteNonQuery()

            Module1.st = "select Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by 1"
            ' The grid shows every column of CommoStockTemp unformatted, sorted by commodity.
            Module1.st = "select * from CommoStockTemp order by Commodity"
            Module1.adp = New OleDb.OleDbDataAdapter(Module1.st, Module1.cn)

            Module1.ds1 = New DataSet

            Module1.r = Module1.adp.Fill(Module1.ds1, "cha")
            co.Text = Module1.r
            dg1.DataSource = Module1.ds1
            dg1.DataMember = "cha"

            ' Module1.stPrint is not set here, so the print form gets type "NewNewperiod" with
            ' whatever query text was stored last.
            Module1.type = "NewNewperiod"
            Dim coa = New SaleReg_PRINT()
            coa.Show()
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            Module1.cn.Close()

        End Try
    End Sub
End Class
