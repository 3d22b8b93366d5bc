''' <summary>
''' Drives the PDS stock-register, non-PDS stock-register and transfer forms against a TestDb, and
''' checks the quantities each report, grid, export and sum window produces. Seed and NonForm fill
''' small commodity tables whose closings are worked out in the comments above them, and the
''' expected figures follow from those rows. A PDS test seeds first, then runs Create Stock Register
''' with a Dialogs(Register) open to answer its prompts, and only then opens StockReg; Form keeps
''' that order. Printed results are read back from the newest SaleReg_PRINT's report data. Figures
''' compares report columns in a fixed order, within a small tolerance.
''' </summary>
Public Class StockRegTests
    ''' <summary>
    ''' The column layout shared by every per-commodity daily table. A transfer row carries its
    ''' quantity in InTransfer or OutTransfer and the other commodity's name in FromCommo or
    ''' ToCommo.
    ''' </summary>
    Private Const TableCols = "(SDate TEXT, Opening NUMBER, Received NUMBER, Sale NUMBER, Shortage NUMBER, Closing NUMBER, InTransfer NUMBER, FromCommo TEXT, OutTransfer NUMBER, ToCommo TEXT)"

    ' Two PDS commodities over April and May 2025: opening rows, a lifting (Received), memo sales,
    ' shortages and transfers between them, with the memos, D.O.s and liftings behind them.
    ' PHH_RICE closes April at 100+50+2-30-0.5-5 = 116.5 and May at 116.5+40-60-1 = 95.5;
    ' AAY_RICE closes April at 20-2 = 18 and May at 18-10 = 8.
    Private Sub Seed(db As TestDb)
        ' A Commo row lists a commodity with its opening quantity and opening date. The register
        ' and reports appear to work only on commodities listed here.
        db.Exec("insert into Commo values('PHH_RICE',20,100,'01-04-2025')")
        db.Exec("insert into Commo values('AAY_RICE',3,20,'01-04-2025')")
        db.Exec("create table [PHH_RICE]" & TableCols)
        db.Exec("create table [AAY_RICE]" & TableCols)
        ' One row per movement day for PHH_RICE. On 20-04 it sends 5 to AAY_RICE, and on 25-04 it
        ' takes 2 back from AAY_RICE.
        For Each row In {"'01-04-2025',100,0,0,0,0,0,'',0,''", "'05-04-2025',0,50,0,0,0,0,'',0,''",
                         "'10-04-2025',0,0,30,0,0,0,'',0,''", "'15-04-2025',0,0,0,0.5,0,0,'',0,''",
                         "'20-04-2025',0,0,0,0,0,0,'',5,'AAY_RICE'", "'25-04-2025',0,0,0,0,0,2,'AAY_RICE',0,''",
                         "'05-05-2025',0,40,0,0,0,0,'',0,''", "'12-05-2025',0,0,60,0,0,0,'',0,''",
                         "'20-05-2025',0,0,0,1,0,0,'',0,''"}
            db.Exec("insert into [PHH_RICE] values(" & row & ")")
        Next
        ' AAY_RICE's 25-04 row holds the other side of the 2 sent to PHH_RICE. Its own row for the
        ' 20-04 receipt of 5 is absent, so AAY's April closing is 20 - 2 = 18.
        For Each row In {"'01-04-2025',20,0,0,0,0,0,'',0,''", "'25-04-2025',0,0,0,0,0,0,'',2,'PHH_RICE'",
                         "'10-05-2025',0,0,10,0,0,0,'',0,''"}
            db.Exec("insert into [AAY_RICE] values(" & row & ")")
        Next
        ' Memos 10001 and 10002 carry week '2nd' and memo 10003 carries '3rd'. The week list in
        ' WeekListComesFromTheMemos is built from these values.
        db.Exec("insert into MemoMaster values(10001,'10-04-2025','Apr.2025','2nd','D1','B1','NA','T1','','','lock','','Dealer1','Addr1')")
        db.Exec("insert into MemoMaster values(10002,'12-05-2025','May.2025','2nd','D1','B1','NA','T1','','','lock','','Dealer1','Addr1')")
        db.Exec("insert into MemoMaster values(10003,'10-05-2025','May.2025','3rd','D2','B2','NA','T2','','','lock','','Dealer2','Addr2')")
        db.Exec("insert into MemoItem values(10001,'PHH_RICE',30,20,600,0)")
        db.Exec("insert into MemoItem values(10002,'PHH_RICE',60,20,1200,0)")
        db.Exec("insert into MemoItem values(10003,'AAY_RICE',10,3,30,0)")
        ' The D.O. allotments, 50 for April and 45 for May. Only the monthly-based and
        ' receipt-and-delivery reports use them.
        db.Exec("insert into DoMaster(DOno,DOdate,DOmonth,GoDown,Commodity,QtyAlloted) values('DO1','01-04-2025','Apr.2025','G1','PHH_RICE',50)")
        db.Exec("insert into DoMaster(DOno,DOdate,DOmonth,GoDown,Commodity,QtyAlloted) values('DO2','01-05-2025','May.2025','G1','PHH_RICE',45)")
        ' The liftings against those D.O.s: 50 in April and 40 in May. They match the Received
        ' entries of 05-04 and 05-05.
        db.Exec("insert into DoQtyLifted values('DO1','05-04-2025','10:00','T1',50,100)")
        db.Exec("insert into DoQtyLifted values('DO2','05-05-2025','10:00','T1',40,80)")
    End Sub

    ' The answers Tools > Create Stock Register asks for: end date, then keep the opening date.
    Private ReadOnly Register As String() = {"31-05-2025", ""}

    ' Builds the <C>Temp tables as that menu item does (a Dialogs(Register) must be running).
    Private Sub CreateRegister()
        ' Raises the PDS menu item, the one ending in 1. NonForm raises the non-PDS item instead.
        Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem1, "Click")
    End Sub

    ''' <summary>
    ''' Seeding and register creation run before Show, so anything the form loads on opening sees
    ''' the finished tables. The date range is set last.
    ''' </summary>
    Private Function Form(db As TestDb, from As Date, till As Date) As StockReg
        Seed(db)
        CreateRegister()
        Dim f As New StockReg
        f.Show()
        f.dp1.Value = from : f.dp2.Value = till
        Return f
    End Function

    ' The rows the last opened report was given.
    Private Function Report() As DataTable
        ' Last picks the newest print form. When a test prints twice, as ReceiptAndDeliveryOfMonth
        ' does, the second call reads the later report.
        Dim p = Application.OpenForms.OfType(Of SaleReg_PRINT).Last()
        Return CType(p.CRV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Data
    End Function

    Private Function Pick(t As DataTable, key As String, Optional col As String = "Commodity") As DataRow
        ' Single throws when the filter matches no row or more than one. Each lookup therefore
        ' also asserts that the key is unique in the table.
        Return t.Select(col & "='" & key & "'").Single()
    End Function

    ' Asserts Opening, Received, Total, Sale, Shortage, Closing, InTransfer, OutTransfer.
    Private Sub Figures(r As DataRow, ParamArray v() As Double)
        Dim names = {"Opening", "Received", "Total", "Sale", "Shortage", "Closing", "InTransfer", "OutTransfer"}
        ' Only as many columns are checked as values are passed. Callers can leave off the
        ' trailing InTransfer and OutTransfer.
        For n = 0 To v.Length - 1
            ' The tolerance absorbs floating error in sums such as 100 + 50 - 30 - 0.5. The
            ' message shows the actual value when the check fails.
            Assert.True(Math.Abs(CDbl(r(names(n))) - v(n)) < 0.000001, names(n) & "=" & r(names(n)).ToString)
        Next
    End Sub

    <Fact>
    Public Sub CreateStockRegisterCarriesEachDaysClosingIntoTheNext()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Seed(db)
            CreateRegister()
            ' dlg.Text gathers the text of the messages shown while the dialogs were answered.
            Assert.Contains("Stock Register Successfully Created.", dlg.Text)
            Dim t = db.Query("select * from [PHH_RICETemp]")
            ' One row per day from the 01-04-2025 opening date to the 31-05-2025 end date: 30
            ' April days plus 31 May days makes 61.
            Assert.Equal(61, t.Rows.Count)
            Figures(Pick(t, "01-04-2025", "SDate"), 100, 0, 100, 0, 0, 100, 0, 0)
            ' Opening 119.5 is the 15-04 closing: 100 + 50 - 30 - 0.5. The 5 sent out lowers the
            ' closing to 114.5.
            Figures(Pick(t, "20-04-2025", "SDate"), 119.5, 0, 119.5, 0, 0, 114.5, 0, 5)
            ' Total takes in the transfer: 114.5 + 2 = 116.5. A day with no movement repeats its
            ' opening as its closing.
            Figures(Pick(t, "25-04-2025", "SDate"), 114.5, 0, 116.5, 0, 0, 116.5, 2, 0)
            Figures(Pick(t, "01-05-2025", "SDate"), 116.5, 0, 116.5, 0, 0, 116.5, 0, 0)
            Figures(Pick(t, "31-05-2025", "SDate"), 95.5, 0, 95.5, 0, 0, 95.5, 0, 0)
            Assert.Equal("AAY_RICE", Pick(t, "20-04-2025", "SDate")("ToCommo"))
        End Using
    End Sub

    ' Blank Received, Sale and Shortage count as 0, on the opening row as on later days.
    <Fact>
    Public Sub CreateStockRegisterTakesBlankFiguresAsZero()
        Using db As New TestDb, dlg As New Dialogs(Register)
            db.Exec("insert into Commo values('PHH_RICE',20,100,'01-04-2025')")
            db.Exec("create table [PHH_RICE]" & TableCols)
            ' NULL sits in Received, Sale and Shortage on the opening row. In the next row only
            ' Sale is NULL.
            db.Exec("insert into [PHH_RICE] values('01-04-2025',100,NULL,NULL,NULL,0,0,'',0,'')")
            db.Exec("insert into [PHH_RICE] values('05-04-2025',0,50,NULL,0,0,0,'',0,'')")
            CreateRegister()
            Dim t = db.Query("select * from [PHH_RICETemp]")
            Assert.Equal(61, t.Rows.Count)
            ' 100 opening + 50 received, with every NULL taken as 0, carries through to 150 on the
            ' last day.
            Figures(Pick(t, "31-05-2025", "SDate"), 150, 0, 150, 0, 0, 150, 0, 0)
        End Using
    End Sub

    <Fact>
    Public Sub MonthlyReturnSumsTheMonthForEveryCommodity()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            ' The month is typed in the same "Mon.yyyy" form used by MemoMaster and DoMaster.
            f.cMon.Text = "Apr.2025"
            Ui.Click(f.periodic)
            Dim t = Report()
            Assert.Equal(2, t.Rows.Count)
            ' Total includes the transfer in: 100 + 50 + 2 = 152. Closing is 152 - 30 - 0.5 - 5 =
            ' 116.5.
            Figures(Pick(t, "PHH_RICE"), 100, 50, 152, 30, 0.5, 116.5, 2, 5)
            Figures(Pick(t, "AAY_RICE"), 20, 0, 20, 0, 0, 18, 0, 2)
            ' FromDate carries the month's D.O. allotment for PHH_RICE, DO1's 50, written with
            ' five decimals.
            Assert.Equal("50.00000", Pick(t, "PHH_RICE")("FromDate"))
            Assert.StartsWith("01-04-2025 To 30-04-2025", Pick(t, "PHH_RICE")("SDate").ToString)
            ' co shows the report's row count, one per commodity.
            Assert.Equal("2", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WeeklyReturnOpensWithTheClosingBeforeTheWeek()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #5/5/2025#, #5/11/2025#)
            f.cMon.Text = "May.2025" : f.cWee.Text = "2nd"
            Ui.Click(f.weekly)
            Dim t = Report()
            ' The opening is the closing of 04-05, 116.5. The 12-05 sale falls after the week, so
            ' closing is 116.5 + 40 = 156.5.
            Figures(Pick(t, "PHH_RICE"), 116.5, 40, 156.5, 0, 0, 156.5)
            ' AAY_RICE's 10 sold on 10-05 falls inside the week: 18 - 10 = 8.
            Figures(Pick(t, "AAY_RICE"), 18, 0, 18, 10, 0, 8)
            Assert.EndsWith("(May.2025 2nd)", Pick(t, "AAY_RICE")("SDate").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub StockRegisterListsEachDayOfTheCommodity()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/28/2025#, #5/6/2025#)
            f.cnam.Text = "PHH_RICE"
            Ui.Click(f.stock)
            Dim t = Report()
            ' 28, 29 and 30 April plus 1 to 6 May make 9 days.
            Assert.Equal(9, t.Rows.Count)
            Figures(Pick(t, "28-04-2025", "SDate"), 116.5, 0, 116.5, 0, 0, 116.5)
            Figures(Pick(t, "05-05-2025", "SDate"), 116.5, 40, 156.5, 0, 0, 156.5)
            Assert.Equal("9", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MonthwiseStockOpensEachMonthWithThePreviousClosing()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/1/2025#, #5/31/2025#)
            f.cnam.Text = "PHH_RICE"
            Ui.Click(f.yearly)
            Dim t = Report()
            Figures(Pick(t, "Apr.2025", "FromDate"), 100, 50, 152, 30, 0.5, 116.5, 2, 5)
            ' May opens at April's closing: 116.5 + 40 = 156.5, then 156.5 - 60 - 1 = 95.5.
            Figures(Pick(t, "May.2025", "FromDate"), 116.5, 40, 156.5, 60, 1, 95.5, 0, 0)
        End Using
    End Sub

    ' Received = lifted against the month's D.O.s + transfers in; Total = the month's allotment;
    ' Sale = the month's memos + transfers out. The last month is figured like the others.
    <Fact>
    Public Sub MonthlyBasedYearlyStockTakesLiftingsAllotmentsAndMemosOfEachMonth()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/1/2025#, #5/31/2025#)
            ' The CommoYear row is added after Form has built the registers and before the monthly
            ' button is clicked.
            db.Exec("insert into CommoYear values('PHH_RICE',0,100,'01-04-2025')")
            f.cnam.Text = "PHH_RICE"
            Ui.Click(f.monthly)
            Dim t = Report()
            Assert.Equal(2, t.Rows.Count)
            ' April works out as Received 50 lifted + 2 in = 52, Total = DO1's 50 allotment, and
            ' Sale 30 memo + 5 out = 35. Closing still shows the register's 116.5.
            Figures(Pick(t, "Apr.2025", "FromDate"), 100, 52, 50, 35, 0.5, 116.5, 2, 5)
            Figures(Pick(t, "May.2025", "FromDate"), 116.5, 40, 45, 60, 1, 95.5, 0, 0)
        End Using
    End Sub

    ' Opening comes from CommoMonth; each run stores its closing as the next month's opening.
    ' Sales go by block: the first block's into Sale, the second's into Total.
    <Fact>
    Public Sub ReceiptAndDeliveryOfMonthCarriesItsClosingToTheNextMonth()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            ' CommoMonth is seeded for April only. Each run is expected to add the next month's
            ' row.
            db.Exec("insert into CommoMonth values('PHH_RICE',0,100,'01-04-2025')")
            db.Exec("insert into CommoMonth values('AAY_RICE',0,20,'01-04-2025')")
            f.cMon.Text = "Apr.2025"
            Ui.Click(f.newNewMonth)
            ' Closing is 100 + 50 - 30 = 120. It leaves out the 0.5 shortage and both transfers,
            ' unlike the register's 116.5.
            Figures(Pick(Report(), "PHH_RICE"), 100, 50, 0, 30, 0, 120)
            ' The April run has stored its closing as the opening for 01-05-2025.
            Assert.Equal(120.0, db.Scalar("select OpeningQty from CommoMonth where Commodity='PHH_RICE' and OpeningDate='01-05-2025'"))
            ' The second run reuses the same form with May's range and month.
            f.dp1.Value = #5/1/2025# : f.dp2.Value = #5/31/2025# : f.cMon.Text = "May.2025"
            Ui.Click(f.newNewMonth)
            Dim t = Report()
            ' 120 + 40 - 60 = 100. PHH_RICE has no second-block memos, so Total stays 0.
            Figures(Pick(t, "PHH_RICE"), 120, 40, 0, 60, 0, 100)
            ' Memo 10003 belongs to the second block, so its 10 lands in Total rather than Sale,
            ' and closing is still 20 - 10 = 10.
            Figures(Pick(t, "AAY_RICE"), 20, 0, 10, 0, 0, 10)
            Assert.Equal("45.00000", Pick(t, "PHH_RICE")("FromDate"))
            ' The D.O. numbers of the month are listed, each followed by a comma and a space.
            Assert.Equal("DO2, ", Pick(t, "PHH_RICE")("FromCommo"))
            Assert.Equal("020101", Pick(t, "PHH_RICE")("ToCommo"))
        End Using
    End Sub

    <Fact>
    Public Sub ShortageEntryOpensTheShortageForm()
        ' No answers are queued, since only opening the Shortage form is checked.
        Using db As New TestDb, dlg As New Dialogs
            Dim f As New StockReg
            f.Show()
            Ui.Click(f.shortag)
            ' Single also fails if the click opened the form twice.
            Assert.Single(Application.OpenForms.OfType(Of Shortage))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheGridToReportXls()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/30/2025#, #5/1/2025#)
            f.cnam.Text = "PHH_RICE"
            Ui.Click(f.stock)
            Ui.Click(f.exp_excel)
            ' The export goes to report.xls in the working directory as tab-separated text.
            Dim lines = IO.File.ReadAllLines("report.xls")
            Assert.StartsWith("SDate" & vbTab & "OpeningQty" & vbTab & "ReceivedQty", lines(0))
            ' A header line plus one line each for 30-04 and 01-05.
            Assert.Equal(3, lines.Length)
            ' lines(2) is the 01-05 row, with the opening written to five decimals.
            Assert.StartsWith("01-05-2025" & vbTab & "116.50000", lines(2))
            Assert.Contains("report.xls", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SumAddsTheSelectedCells()
        Using db As New TestDb, dlg As New Dialogs(Register)
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            f.cMon.Text = "Apr.2025"
            Ui.Click(f.periodic)
            f.dg1.ClearSelection()
            ' The grid indexer is (column, row). This selects column 1 in the first two rows.
            f.dg1(1, 0).Selected = True
            f.dg1(1, 1).Selected = True
            Ui.Click(f.dgSum)
            Dim s = Application.OpenForms.OfType(Of Sum_Display).Single()
            ' 120 is the two commodities' openings, 100 + 20.
            Assert.EndsWith("Total:(2) = 120", s.t1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WeekListComesFromTheMemos()
        Using db As New TestDb
            Seed(db)
            Dim f As New StockReg
            f.Show()
            ' Clicking cWee fills it from the memo weeks. The two '2nd' memos collapse into one
            ' entry.
            Ui.Click(f.cWee)
            Assert.Equal({"2nd", "3rd"}, f.cWee.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    ' ---- NonStockReg (Non-PDS > Stock Register) ----
    ' Two non-PDS commodities over April and May 2025. SOAP closes April at
    ' 200+100+5-50-2-10 = 243 and May at 243+30-80 = 193; OIL closes May at 40-15 = 25.
    Private Function NonForm(db As TestDb, from As Date, till As Date) As NonStockReg
        ' NonCommo rows also carry a unit column.
        db.Exec("insert into NonCommo values('SOAP',10,200,'01-04-2025','Pcs')")
        db.Exec("insert into NonCommo values('OIL',50,40,'01-04-2025','Ltr')")
        For Each c In {"SOAP", "OIL"}
            db.Exec("create table [" & c & "]" & TableCols)
        Next
        ' SOAP sends 10 to OIL on 20-04 and takes 5 from OIL on 25-04.
        For Each row In {"'01-04-2025',200,0,0,0,0,0,'',0,''", "'05-04-2025',0,100,0,0,0,0,'',0,''",
                         "'10-04-2025',0,0,50,0,0,0,'',0,''", "'15-04-2025',0,0,0,2,0,0,'',0,''",
                         "'20-04-2025',0,0,0,0,0,0,'',10,'OIL'", "'25-04-2025',0,0,0,0,0,5,'OIL',0,''",
                         "'05-05-2025',0,30,0,0,0,0,'',0,''", "'12-05-2025',0,0,80,0,0,0,'',0,''"}
            db.Exec("insert into [SOAP] values(" & row & ")")
        Next
        ' OIL's table holds neither side of those transfers, so its April closing stays 40.
        db.Exec("insert into [OIL] values('01-04-2025',40,0,0,0,0,0,'',0,'')")
        db.Exec("insert into [OIL] values('12-05-2025',0,0,15,0,0,0,'',0,'')")
        ' Non-PDS > Create Stock Register builds the <C>Temp tables up to today.
        Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem, "Click")
        Dim f As New NonStockReg
        f.Show()
        f.dp1.Value = from : f.dp2.Value = till
        Return f
    End Function

    Private Function Grid(f As NonStockReg) As DataTable
        ' The periodic, weekly and stock buttons put their results in the "cha" table of the
        ' DataSet bound to dg1.
        Return CType(f.dg1.DataSource, DataSet).Tables("cha")
    End Function

    <Fact>
    Public Sub NonPdsPeriodicReportSumsThePeriodAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            ' The grid shows three decimals, unlike the five of the PDS export.
            Assert.Equal("243.000", Pick(Grid(f), "SOAP")("ClosingQty"))
            Assert.Equal("OIL, ", Pick(Grid(f), "SOAP")("FromCommo"))
            Ui.Click(f.perrepo)
            Dim t = Report()
            ' Total = 200 + 100 + 5 = 305. Closing = 305 - 50 - 2 - 10 = 243.
            Figures(Pick(t, "SOAP"), 200, 100, 305, 50, 2, 243, 5, 10)
            Figures(Pick(t, "OIL"), 40, 0, 40, 0, 0, 40)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsWeeklyReportOpensWithTheClosingBeforeTheWeekAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #5/5/2025#, #5/11/2025#)
            f.cMon.Text = "May.2025" : f.cWee.Text = "2nd"
            Ui.Click(f.weekly)
            ' The Week column joins month and week with a comma.
            Assert.Equal("May.2025, 2nd", Pick(Grid(f), "SOAP")("Week"))
            Ui.Click(f.weerepo)
            ' Opening is April's closing of 243. The 12-05 sale of 80 falls after the week: 243 +
            ' 30 = 273.
            Figures(Pick(Report(), "SOAP"), 243, 30, 273, 0, 0, 273)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsStockRegisterListsEachDayAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #4/30/2025#, #5/5/2025#)
            f.cnam.Text = "SOAP"
            Ui.Click(f.stock)
            ' 30 April plus 1 to 5 May makes 6 days.
            Assert.Equal("6", f.co.Text)
            Ui.Click(f.stoclrepo)
            Dim t = Report()
            Assert.Equal(6, t.Rows.Count)
            Figures(Pick(t, "30-04-2025", "SDate"), 243, 0, 243, 0, 0, 243)
            Figures(Pick(t, "05-05-2025", "SDate"), 243, 30, 273, 0, 0, 273)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsYearlyReportOpensEachMonthWithThePreviousClosingAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #4/1/2025#, #5/31/2025#)
            f.cnam.Text = "SOAP"
            Ui.Click(f.yearly)
            Ui.Click(f.yearrepo)
            Dim t = Report()
            Figures(Pick(t, "Apr.2025", "FromDate"), 200, 100, 305, 50, 2, 243, 5, 10)
            Figures(Pick(t, "May.2025", "FromDate"), 243, 30, 273, 80, 0, 193, 0, 0)
            ' A Jun.2025 row is listed too, carrying May's closing of 193 with no movement.
            Figures(Pick(t, "Jun.2025", "FromDate"), 193, 0, 193, 0, 0, 193)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsExportWritesTheGridToReportXls()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            Ui.Click(f.exp_excel)
            Dim lines = IO.File.ReadAllLines("report.xls")
            Assert.StartsWith("Commodity" & vbTab & "OpeningQty", lines(0))
            ' OIL's row is expected ahead of SOAP's, the reverse of their insert order.
            Assert.Equal({"OIL", "SOAP"}, lines.Skip(1).Select(Function(l) l.Split(vbTab)(0)).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsSumAddsTheSelectedCells()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonForm(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            f.dg1.ClearSelection()
            ' Column 10 holds the closings: SOAP's 243 + OIL's 40 = 283.
            f.dg1(10, 0).Selected = True
            f.dg1(10, 1).Selected = True
            Ui.Click(f.dgSum)
            Assert.EndsWith("Total:(2) = 283", Application.OpenForms.OfType(Of Sum_Display).Single().t1.Text)
        End Using
    End Sub

    ' ---- TransferQ (Transfer > Normal To Additional) ----
    ' Load throws on the RationAddi DSN (no OLE DB provider named) before it fills anything, which
    ' leaves Mono's form half-made: the form is created and driven without Show.
    Private Function TransferForm(db As TestDb) As TransferQ
        ' TransferQty columns are number, date, time, from commodity, to commodity and quantity in
        ' quintals.
        db.Exec("insert into TransferQty values(6,'02-04-2025','10:00:00','PHH_RICE','PHH_RICE',1.5)")
        db.Exec("insert into TransferQty values(7,'03-04-2025','11:00:00','AAY_RICE','AAY_RICE',2.3525)")
        Return New TransferQ
    End Function

    <Fact>
    Public Sub TransferSaveReportsTheUnreachableAdditionalDatabaseAndChangesNothing()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into Commo values('PHH_RICE',20,100,'01-04-2025')")
            db.Exec("create table [PHH_RICE]" & TableCols)
            db.Exec("insert into [PHH_RICE] values('01-04-2025',100,0,0,0,0,0,'',0,'')")
            Dim f = TransferForm(db)
            f.tranNo.Text = "8" : f.cnamF.Text = "PHH_RICE" : f.cnamT.Text = "PHH_RICE"
            ' The quantity is entered split across three boxes, matching the Qtl, Kg and Grm split
            ' named in the tests below.
            f.tdat.Value = #4/1/2025# : f.qty11.Text = "2" : f.qty21.Text = "35" : f.qty31.Text = "250"
            Ui.Click(f.lsave)
            ' The message is asserted as shown. Save leaves both the commodity table and
            ' TransferQty untouched: OutTransfer stays 0 and the count stays 2.
            Assert.Contains("Commodity already present.", dlg.Text)
            Assert.Equal(0.0, db.Scalar("select OutTransfer from [PHH_RICE]"))
            ' count(*) comes back as a Long, hence 2L.
            Assert.Equal(2L, db.Scalar("select count(*) from TransferQty"))
        End Using
    End Sub

    <Fact>
    Public Sub TransferShowListsTransfersWithTheirTotalInQtlKgGrm()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = TransferForm(db)
            Ui.Click(f.lshow)
            Assert.Equal("2", f.co.Text)
            ' 1.5 + 2.3525 = 3.8525 quintals, shown as 3 quintals, 85 kg and 250 g.
            Assert.Equal({"3", "85", "250"}, {f.totqty11.Text, f.totqty21.Text, f.totqty31.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TransferNewTransferProposesTheNextNumber()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = TransferForm(db)
            f.qty11.Text = "5"
            Ui.Click(f.tnew)
            ' The proposed number is one past 7, the last and highest TranNo stored. The quantity
            ' box is reset to 0.
            Assert.Equal("8", f.tranNo.Text)
            Assert.Equal("0", f.qty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransferPickingARowLoadsTheTransferForDeletion()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = TransferForm(db)
            Ui.Click(f.lshow)
            ' Column 0 of row 1 is transfer 7, the second row listed.
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 1))
            ' 2.3525 quintals splits into 2, 35 and 250, the reverse of the entry split.
            Assert.Equal({"7", "AAY_RICE", "2", "35", "250"},
                         {f.tranNo.Text, f.cnamF.Text, f.qty11.Text, f.qty21.Text, f.qty31.Text})
            Assert.Equal(#4/3/2025#, f.tdat.Value.Date)
            ' A loaded transfer can only be deleted, so its quantity is locked.
            Assert.False(f.qty11.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TransferSumAddsTheSelectedQuantities()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = TransferForm(db)
            Ui.Click(f.lshow)
            f.dg1.ClearSelection()
            f.dg1(5, 0).Selected = True
            f.dg1(5, 1).Selected = True
            Ui.Click(f.dgSum)
            ' Column 5 holds Qty: 1.5 + 2.3525 = 3.8525.
            Assert.EndsWith("Total:(2) = 3.8525", Application.OpenForms.OfType(Of Sum_Display).Single().t1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransferExportWritesTheTransfersToReportXls()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = TransferForm(db)
            Ui.Click(f.lshow)
            Ui.Click(f.exp_excel)
            Dim lines = IO.File.ReadAllLines("report.xls")
            Assert.Equal("TranNo" & vbTab & "SDate" & vbTab & "STime" & vbTab & "NormFromCommodity" & vbTab & "NormToCommodity" & vbTab & "Qty", lines(0))
            ' lines(2) is transfer 7. The quantity is written as stored, without padding.
            Assert.Equal("7" & vbTab & "03-04-2025" & vbTab & "11:00:00" & vbTab & "AAY_RICE" & vbTab & "AAY_RICE" & vbTab & "2.3525", lines(2))
        End Using
    End Sub
End Class
