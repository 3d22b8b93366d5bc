Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Sale > Sale Register (SaleReg) and Non-PDS Sale Register (NonSaleReg), on memos of two dealers
''' over several days (1 and 2 April, 3 May, and 10 June outside the period 1 April - 31 May).
''' </summary>
Public Class SaleRegTests

    ' Commodities made as SetOpening makes them: the Commo row, and SaleRegHead/SaleRegSumm widened
    ' by two columns each (tQty<n>, tAmount<n>); noCommo sets noOfField as MainMenu_Load does.
    ' Memos: 1 (01-04, D1) rice 10@2 wheat 5@3 | 2 (01-04, D2) rice 4@2 SPHH sugar 1@13.5 |
    ' 3 (02-04, D1) wheat 6@3 AAY sugar 1@13.5 | 4 (03-05, D2) rice 3@2 SPHH sugar 2@13.5 |
    ' 5 (10-06, D1) rice 100@2 atta 7@4. PHH_ATTA sells only outside the period.
    Private Shared Function Seed(db As TestDb) As SaleReg
        ' n only numbers the column pairs 1 to 5; the assertions below fill slot k with the k-th
        ' commodity sold in the chosen rows, in name order, so a slot is not tied to one
        ' commodity.
        Dim n = 0
        For Each c In {"AAY_RICE", "AAY_SUGAR", "PHH_ATTA", "PHH_WHEAT", "SPHH_SUGAR"}
            n += 1
            db.Exec("insert into Commo values(?,1,0,'01-04-2025')", c)
            For Each tb As String In {"SaleRegHead", "SaleRegSumm"}
                db.Exec("alter table " & tb & " add column [tQty" & n & "] text")
                db.Exec("alter table " & tb & " add column [tAmount" & n & "] text")
            Next
        Next
        ' Comes after the loop, so it runs once all five Commo rows exist.
        noCommo()
        db.Exec("insert into dealer values('D1','B1','Amal','Addr1','','')")
        db.Exec("insert into dealer values('D2','B2','Bimal','Addr2','','')")
        ' Memo 5 falls outside the period set on the pickers below, and it holds the only PHH_ATTA
        ' sale.
        Memo(db, "MemoMaster", "MemoItem", 20250001, "01-04-2025", "D1", "AAY_RICE", 10, 2, "PHH_WHEAT", 5, 3)
        Memo(db, "MemoMaster", "MemoItem", 20250002, "01-04-2025", "D2", "AAY_RICE", 4, 2, "SPHH_SUGAR", 1, 13.5)
        Memo(db, "MemoMaster", "MemoItem", 20250003, "02-04-2025", "D1", "PHH_WHEAT", 6, 3, "AAY_SUGAR", 1, 13.5)
        Memo(db, "MemoMaster", "MemoItem", 20250004, "03-05-2025", "D2", "AAY_RICE", 3, 2, "SPHH_SUGAR", 2, 13.5)
        Memo(db, "MemoMaster", "MemoItem", 20250005, "10-06-2025", "D1", "AAY_RICE", 100, 2, "PHH_ATTA", 7, 4)
        Dim f As New SaleReg
        f.Show()
        ' The pickers are set after Show, so these values replace whatever the form's load put
        ' there; tests may move them again before clicking.
        f.dp1.Value = New Date(2025, 4, 1)
        f.dp2.Value = New Date(2025, 5, 31)
        Return f
    End Function

    ' items: commodity, qty, rate, ... ; Non-PDS items get a unit (Ltr/Pcs).
    Private Shared Sub Memo(db As TestDb, master As String, item As String, no As Long, dat As String, dealer As String, ParamArray items() As Object)
        ' Dealer code D<n> maps to block B<n> and address Addr<n>, matching the two dealer rows
        ' the seeders insert; any code other than D1 gets the second name.
        Dim nm = If(dealer = "D1", "Amal", "Bimal")
        db.Exec("insert into " & master & " values(?,?,?,'Week 1',?,?,'IND 1','WB-1','','','lock','',?,?)",
                no, dat, Date.ParseExact(dat, "dd-MM-yyyy", Nothing).ToString("MMM.yyyy", Globalization.CultureInfo.InvariantCulture), dealer, "B" & dealer.Substring(1), nm, "Addr" & dealer.Substring(1))
        ' items are read as triples of commodity, quantity and rate; a count that is not a
        ' multiple of three throws IndexOutOfRangeException.
        For j = 0 To items.Length - 1 Step 3
            ' Amount is quantity times rate, e.g. 10 at 2 gives 20.
            Dim amt = CDbl(items(j + 1)) * CDbl(items(j + 2))
            If item = "MemoItem" Then
                db.Exec("insert into MemoItem values(?,?,?,?,?,0)", no, items(j), items(j + 1), items(j + 2), amt)
            Else
                ' Non-PDS items also take a unit: OIL gets Ltr, every other commodity Pcs.
                db.Exec("insert into NonMemoItem values(?,?,?,?,?,?)", no, items(j), items(j + 1), items(j + 2), amt, If(items(j) = "OIL", "Ltr", "Pcs"))
            End If
        Next
    End Sub

    Private Shared Function Grid(dg As DataGridView) As DataTable
        ' Throws InvalidCastException if the grid is bound to anything other than a DataSet.
        Return CType(dg.DataSource, DataSet).Tables(dg.DataMember)
    End Function

    Private Shared Function Col(t As DataTable, name As String) As String()
        ' Null cells come back as DBNull, whose text is empty, which is why some expected arrays
        ' hold "".
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(name).ToString).ToArray
    End Function

    ''' <summary>The report of the last SaleReg_PRINT opened: its class name and the rows it got.</summary>
    Private Shared Function Printed(Optional ByRef report As String = Nothing) As DataTable
        ' Takes the most recently opened SaleReg_PRINT; Last throws InvalidOperationException when
        ' none is open.
        Dim doc = CType(Application.OpenForms.OfType(Of SaleReg_PRINT)().Last().CRV1.ReportSource, ReportDocument)
        report = doc.GetType().Name
        Return doc.Data
    End Function

    Private Shared Function Columns(t As DataTable) As String()
        Return t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
    End Function

    <Fact>
    Public Sub LoadFillsListsAndPickersFillTheDealer()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Assert.Equal({"D1", "D2"}, f.dcod.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"Amal", "Bimal"}, f.dnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal(5, f.cnam.Items.Count)
            ' The financial year starts in April: from January to March it is the previous year,
            ' so the twelve months run from that April to March of the next year.
            Dim fy = If(Now.Month < 4, Now.Year - 1, Now.Year)
            Assert.Equal(12, f.cMon.Items.Count)
            Assert.Equal("Apr." & fy, f.cMon.Items(0).ToString)
            Assert.Equal("Mar." & (fy + 1), f.cMon.Items(11).ToString)
            ' Selecting a code fills block, name and address from the dealer row; selecting a name
            ' fills the code side the same way.
            f.dcod.SelectedItem = "D2"
            Assert.Equal({"B2", "Bimal", "Addr2"}, {f.dblo.Text, f.dnam.Text, f.dadd.Text})
            f.dnam.SelectedItem = "Amal"
            Assert.Equal({"D1", "B1", "Addr1"}, {f.dcod.Text, f.dblo.Text, f.dadd.Text})
            ' Clicking the block box loads the distinct blocks of the dealer table.
            Ui.Click(f.dblo)
            Assert.Equal({"B1", "B2"}, f.dblo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.cnam.Text = "AAY_RICE" : f.toS.Text = "5"
            ' Button2 clears the commodity and resets the total to 0.
            Ui.Click(f.Button2)
            Assert.Equal({"", "0"}, {f.cnam.Text, f.toS.Text})
            ' Button9 closes the form without showing any message.
            Ui.Click(f.Button9)
            Assert.True(f.IsDisposed)
            Assert.Equal("", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DetailSalesDropsCommoditiesUnsoldInThePeriod()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' Memo 5 falls outside the period, leaving four rows; MemoNo holds the short serial,
            ' so 20250001 shows as 1.
            Ui.Click(f.detail)
            Dim t = db.Query("select * from SaleRegTempTem order by MemoNo")
            Assert.Equal({"1", "2", "3", "4"}, Col(t, "MemoNo"))
            ' The first nine columns are memo fields; after them come Qty/Amount pairs only for
            ' commodities sold in the period, so PHH_ATTA is absent.
            Assert.Equal({"AAY_RICE_Qty", "AAY_RICE_Amount", "AAY_SUGAR_Qty", "AAY_SUGAR_Amount", "PHH_WHEAT_Qty", "PHH_WHEAT_Amount", "SPHH_SUGAR_Qty", "SPHH_SUGAR_Amount"}, Columns(t).Skip(9).ToArray)
            ' Memo 3 sells no rice, so its cell is 0 rather than empty.
            Assert.Equal({"10", "4", "0", "3"}, Col(t, "AAY_RICE_Qty"))
            Assert.Equal({"Amal", "Bimal", "Amal", "Bimal"}, Col(t, "DealerName"))
            Dim head = db.Query("select * from SaleRegHead").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray
            ' The head row is the period text, the eight column names, then the fifth pair left
            ' blank: 1 + 10 fields.
            Assert.Equal({"01-04-2025 - 31-05-2025"}.Concat(Columns(t).Skip(9)).Concat({"", ""}).ToArray, head)
            Dim rep As String = Nothing
            Assert.Equal(4, Printed(rep).Rows.Count)
            Assert.Equal("saleRegRepo", rep)
            Assert.Equal(4, Grid(f.dg1).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterKeepsACommodityOnceThePeriodHoldsItsSale()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' Moving the end picker past memo 5 takes it in, so PHH_ATTA sold there gets a column
            ' again.
            f.dp2.Value = New Date(2025, 6, 30)
            Ui.Click(f.detail)
            Dim t = db.Query("select * from SaleRegTempTem order by MemoNo")
            Assert.Equal({"0", "0", "0", "0", "7"}, Col(t, "PHH_ATTA_Qty"))
            ' Index 5 follows the period text (0), the AAY_RICE pair (1-2) and the AAY_SUGAR pair
            ' (3-4).
            Assert.Equal("PHH_ATTA_Qty", db.Query("select * from SaleRegHead").Rows(0)(5).ToString)
        End Using
    End Sub
    <Fact>
    Public Sub SummarySalesTotalsEachMemoAndPrints()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.summa)
            Dim t = db.Query("select * from SaleRegSumm order by val(DealerAddress)")
            ' DealerAddress holds the short memo number in this table; val sorts it numerically.
            Assert.Equal({"1", "2", "3", "4"}, Col(t, "DealerAddress"))
            Assert.Equal({"Amal", "Bimal", "Amal", "Bimal"}, Col(t, "DealerName"))
            ' Slot 1 is AAY_RICE: 10×2, 4×2, none, 3×2. Amounts carry two decimals, quantities
            ' five.
            Assert.Equal({"20.00", "8.00", "0.00", "6.00"}, Col(t, "tAmount1"))
            ' Slot 3 is PHH_WHEAT and slot 4 is SPHH_SUGAR, the third and fourth commodities sold;
            ' slot 5 has no commodity and stays "0".
            Assert.Equal({"5.00000", "0.00000", "6.00000", "0.00000"}, Col(t, "tQty3"))
            Assert.Equal({"0.00000", "1.00000", "0.00000", "2.00000"}, Col(t, "tQty4"))
            Assert.Equal({"0", "0", "0", "0"}, Col(t, "tQty5"))
            Dim rep As String = Nothing
            Assert.Equal({"1", "2", "3", "4"}, Col(Printed(rep), "DealerAddress"))
            Assert.Equal("saleRegSummTotal", rep)
            ' printSumm prints the same summary table again.
            Ui.Click(f.printSumm)
            Assert.Equal({"20.00", "8.00", "0.00", "6.00"}, Col(Printed(rep), "tAmount1"))
        End Using
    End Sub

    <Fact>
    Public Sub DetailAndSummaryDealerSalesTakeThePickedDealer()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            f.dcod.SelectedItem = "D2"
            ' Only D2's memos 2 and 4 appear, with columns for just the two commodities D2 sold.
            Ui.Click(f.dealDetail)
            Dim t = db.Query("select * from SaleRegTempTem order by MemoNo")
            Assert.Equal({"2", "4"}, Col(t, "MemoNo"))
            Assert.Equal({"AAY_RICE_Qty", "AAY_RICE_Amount", "SPHH_SUGAR_Qty", "SPHH_SUGAR_Amount"}, Columns(t).Skip(9).ToArray)
            Assert.Equal(2, Printed().Rows.Count)
            Ui.Click(f.dealSumm)
            t = db.Query("select * from SaleRegSumm order by val(DealerAddress)")
            Assert.Equal({"2", "4"}, Col(t, "DealerAddress"))
            ' Slots are renumbered per dealer: for D2, slot 2 is SPHH_SUGAR, 1×13.5 and 2×13.5.
            Assert.Equal({"13.50", "27.00"}, Col(t, "tAmount2"))
            Assert.Equal(2, Printed().Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MonthwiseSalesTotalsEachMonthAndPrintPrintsThem()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.monthWise)
            Dim t = Grid(f.dg1)
            ' One row per month, with its label in the DealerName column.
            Assert.Equal({"Apr.2025", "May.2025"}, Col(t, "DealerName"))
            ' Rice is 10 + 4 in the first month and 3 in the second; slot 3 is wheat, 5 + 6 = 11
            ' and 0; slot 4 is SPHH sugar, 13.5 and 27.
            Assert.Equal({"14.00000", "3.00000"}, Col(t, "tQty1"))
            Assert.Equal({"28.00", "6.00"}, Col(t, "tAmount1"))
            Assert.Equal({"11.00000", "0.00000"}, Col(t, "tQty3"))
            Assert.Equal({"13.50", "27.00"}, Col(t, "tAmount4"))
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Assert.Equal({"Apr.2025", "May.2025"}, Col(Printed(rep), "DealerName"))
            Assert.Equal("saleRegSummOneDay", rep)
        End Using
    End Sub

    <Fact>
    Public Sub MonthwiseSalesKeepsTheSameMonthOfTwoYearsApart()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' This memo falls in the same calendar month as memo 5, one year later; the two must
            ' stay apart, giving 100 and 1.
            Memo(db, "MemoMaster", "MemoItem", 20260001, "20-06-2026", "D2", "AAY_RICE", 1, 2)
            f.dp1.Value = New Date(2025, 6, 1)
            f.dp2.Value = New Date(2026, 6, 30)
            Ui.Click(f.monthWise)
            Dim t = Grid(f.dg1)
            Assert.Equal({"Jun.2025", "Jun.2026"}, Col(t, "DealerName"))
            Assert.Equal({"100.00000", "1.00000"}, Col(t, "tQty1"))
        End Using
    End Sub

    <Fact>
    Public Sub DayWiseTotalTotalsEachDay()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.dayByDay)
            Dim rep As String = Nothing
            Dim t = Printed(rep)
            Assert.Equal("saleRegSummTotal", rep)
            ' One row per memo date in the period; days with no sale get no row.
            Assert.Equal({"01-04-2025", "02-04-2025", "03-05-2025"}, Col(t, "DealerName"))
            ' Rice is 10 + 4, none, then 3; slot 3 is wheat at 3 each, so 5 gives 15 and 6 gives
            ' 18.
            Assert.Equal({"14.00000", "0.00000", "3.00000"}, Col(t, "tQty1"))
            Assert.Equal({"15.00", "18.00", "0.00"}, Col(t, "tAmount3"))
        End Using
    End Sub

    <Fact>
    Public Sub OneDayTotalTotalsTheStartDate()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' dayTotal copies the start date into the end picker, so only the first day is
            ' totalled.
            Ui.Click(f.dayTotal)
            Assert.Equal("01-04-2025", f.dp2.Text)
            Dim rep As String = Nothing
            Dim t = Printed(rep)
            Assert.Equal("saleRegSummOneDay", rep)
            Assert.Equal({"01-04-2025"}, Col(t, "DealerName"))
            ' Rice is 20 + 8 = 28; that day sells rice, wheat and SPHH sugar, so slot 3 is the
            ' sugar's 13.50.
            Assert.Equal({"28.00"}, Col(t, "tAmount1"))
            Assert.Equal({"13.50"}, Col(t, "tAmount3"))
        End Using
    End Sub

    <Fact>
    Public Sub BlockAndCommodityBasedSaleTotalsQuantity()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' Block B2 holds only D2, whose rice memos are 2 and 4: 4 + 3 = 7.
            f.dblo.Text = "B2" : f.cnam.Text = "AAY_RICE"
            Ui.Click(f.Button1)
            Assert.Equal({"20250002", "20250004"}, Col(Grid(f.dg1), "MemoNo"))
            Assert.Equal("7.00000", f.toS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SugarSaleTotalsBothSugars()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.Button3)
            Dim t = Grid(f.dg1)
            ' Both sugar schemes add into Total_Sugar: memo 2 SPHH 1, memo 3 AAY 1, memo 4 SPHH 2,
            ' memo 1 none, for a total of 4; the values are sorted because grid order is not
            ' checked.
            Assert.Equal({"0.00000", "1.00000", "1.00000", "2.00000"}, Col(t, "Total_Sugar").OrderBy(Function(x) x).ToArray)
            Assert.Equal("4.00000", f.toS.Text)
            Assert.Equal("", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DealerAccountSumsEachDealersMemosOfThePeriod()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.dealerAccount)
            Dim t = db.Query("select * from SaleRegPrint order by DName")
            ' NFSA sums each dealer's memo amounts in the period: D1 is 20+15 plus 18+13.5 = 66.5,
            ' D2 is 8+13.5 plus 6+27 = 54.5.
            Assert.Equal({"Amal", "Bimal"}, Col(t, "DName"))
            Assert.Equal({"66.5", "54.5"}, Col(t, "NFSA"))
            Assert.Equal({"0", "0"}, Col(t, "Additional"))
            Assert.Contains("Provider", dlg.Text)   ' the RationAddi DSN part fails as written
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Assert.Equal({"66.5", "54.5"}, Col(Printed(rep), "NFSA"))
            Assert.Equal("dealerAccount", rep)
        End Using
    End Sub

    <Fact>
    Public Sub SchemeWiseDailyAndMonthlySalePrintTheirRows()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            f.cnam.Text = "AAY_RICE"
            Ui.Click(f.dateWiseCommo)
            ' Rice per sale day: 10 + 4 on the first day and 3 later; the day with no rice has no
            ' row.
            Assert.Equal({"14.00000", "3.00000"}, Col(Grid(f.dg1), "Quantity"))
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Dim t = Printed(rep)
            Assert.Equal("saleRegCommoSale", rep)
            Assert.Equal({"01-04-2025", "03-05-2025"}, Col(t, "MemoDate"))
            ' The printed table reuses the PHH_RICE columns for whichever commodity was chosen and
            ' names that commodity in NoOfHead.
            Assert.Equal({"28", "6"}, Col(t, "PHH_RICE_Amount"))
            Assert.Equal({"AAY_RICE", "AAY_RICE"}, Col(t, "NoOfHead"))
            Ui.Click(f.monthComm)
            ' Month labels here use a comma, unlike the MMM.yyyy labels elsewhere.
            Assert.Equal({"Apr,2025", "May,2025"}, Col(Grid(f.dg1), "Period"))
            Assert.Equal({"28.00", "6.00"}, Col(Grid(f.dg1), "Amt"))
            Ui.Click(f.Prin)
            t = Printed(rep)
            Assert.Equal({"Apr,2025", "May,2025"}, Col(t, "MemoDate"))
            Assert.Equal({"14", "3"}, Col(t, "PHH_RICE_Qty"))
        End Using
    End Sub

    <Fact>
    Public Sub TotalRiceWheatAttaSugarOfTheMonthPerDealer()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            f.cMon.Text = "Apr.2025"
            Ui.Click(f.Button4)
            ' For the picked month, D1 gets rice 10, wheat 5 + 6 = 11 and one AAY sugar in Qty,
            ' Charge and LoadingCharge; D2 gets rice 4 and one SPHH sugar, so both sugar schemes
            ' count.
            Dim t = db.Query("select iName,Qty,Charge,LoadingCharge,UnloadingCharge,FromDate from RateAmtTemp order by iName")
            Assert.Equal({"Amal", "10", "11", "1", "0", "Apr.2025"}, t.Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"Bimal", "4", "0", "1", "0", "Apr.2025"}, t.Rows(1).ItemArray.Select(Function(x) x.ToString).ToArray)
            Assert.Equal(2, Grid(f.dg1).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MonthSalesFillsOneRowPerMemo()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            f.cMon.Text = "Apr.2025"
            Ui.Click(f.Button5)
            Dim rep As String = Nothing
            Dim t = Printed(rep)
            Assert.Equal("saleRegNew", rep)
            ' Rows come grouped by dealer: D1's memos 1 and 3, then D2's memos 2 and 4.
            Assert.Equal({"1", "3", "2", "4"}, Col(t, "MemoNo"))
            Assert.Equal({"10", "0", "4", "3"}, Col(t, "AAY_RICE_Qty"))
            Assert.Equal({"15", "18", "0", "0"}, Col(t, "PHH_WHEAT_Amount"))
            ' Every commodity column is present, PHH_ATTA included, with 0 where nothing was sold;
            ' IndentNoDate carries the month label.
            Assert.Equal({"0", "0", "0", "0"}, Col(t, "PHH_ATTA_Qty"))
            Assert.Equal("Apr.2025", t.Rows(0)("IndentNoDate").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub SalesWithoutAndWithAmountPerMemo()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.Button6)
            Assert.DoesNotContain("Exception", dlg.Text)
            Dim t = Grid(f.dg1)
            ' Button6 gives quantity-only columns named by commodity plus TotalQty: 10+5, 4+1, 6+1
            ' and 3+2.
            Assert.Equal({"AAY_RICE", "AAY_SUGAR", "PHH_WHEAT", "SPHH_SUGAR", "TotalQty"}, Columns(t).Skip(9).ToArray)
            Assert.Equal({"15", "5", "7", "5"}, Col(t, "TotalQty").Take(4).ToArray)
            Ui.Click(f.Button7)
            t = Grid(f.dg1)
            ' Button7 adds amounts; unlike the detail register, a memo without the commodity
            ' leaves the cell empty, not 0.
            Assert.Equal({"20", "8", "", "6"}, Col(t, "AAY_RICE_Amount"))
            Assert.Equal({"", "1", "", "2"}, Col(t, "SPHH_SUGAR"))
        End Using
    End Sub

    <Fact>
    Public Sub RegistersAddUpACommodityListedTwiceOnAMemo()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            ' A second AAY_RICE line on memo 1, 5 at 2; every register must add it to the first
            ' line, giving 10 + 5 = 15 and 20 + 10 = 30.
            db.Exec("insert into MemoItem values(20250001,'AAY_RICE',5,2,10,0)")
            Ui.Click(f.Button6)
            Assert.Equal("15", Col(Grid(f.dg1), "AAY_RICE")(0))
            Ui.Click(f.Button7)
            Assert.Equal({"15", "30"}, {Col(Grid(f.dg1), "AAY_RICE")(0), Col(Grid(f.dg1), "AAY_RICE_Amount")(0)})
            Ui.Click(f.detail)
            Assert.Equal("15", Col(db.Query("select * from SaleRegTempTem order by MemoNo"), "AAY_RICE_Qty")(0))
            Ui.Click(f.Button5)
            Assert.Equal({"15", "30"}, {Col(Printed(), "AAY_RICE_Qty")(0), Col(Printed(), "AAY_RICE_Amount")(0)})
        End Using
    End Sub

    <Fact>
    Public Sub BlockwiseSaleReportTotalsEachBlockAndCommodity()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.blockr)
            Dim t = Grid(f.dg1)
            ' Rows are ordered by block, then commodity: B1 holds D1's memos 1 and 3, B2 holds
            ' D2's memos 2 and 4.
            Assert.Equal({"B1", "B1", "B1", "B2", "B2"}, Col(t, "Block"))
            Assert.Equal({"AAY_RICE", "AAY_SUGAR", "PHH_WHEAT", "AAY_RICE", "SPHH_SUGAR"}, Col(t, "Commodity"))
            Assert.Equal({"10.00000", "1.00000", "11.00000", "7.00000", "3.00000"}, Col(t, "Quantity"))
            ' Total amount: 20 + 13.5 + 33 + 14 + 40.5 = 121.
            Assert.Equal("121.00", f.toS.Text)
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Assert.Equal({"20", "13.5", "33", "14", "40.5"}, Col(Printed(rep), "Amount"))
            Assert.Equal("cr2_Blockwise", rep)
        End Using
    End Sub

    <Fact>
    Public Sub CommodityBasedSaleDetailsAndSumOfSelectedCells()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            f.cnam.Text = "PHH_WHEAT"
            Ui.Click(f.dealCommBased)
            ' Memos 1 and 3 sell wheat: 15 + 18 = 33.
            Assert.Equal({"20250001", "20250003"}, Col(Grid(f.dg1), "MemoNo"))
            Assert.Equal("33.00", f.toS.Text)
            f.dg1.ClearSelection()
            f.dg1.Rows(0).Cells("Amount").Selected = True
            f.dg1.Rows(1).Cells("Amount").Selected = True
            ' dgSum adds the selected cells and shows their count and sum.
            Ui.Click(f.dgSum)
            Assert.EndsWith("Total:(2) = 33", Application.OpenForms.OfType(Of Sum_Display)().Last().t1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheDetailGridWithShortMemoNumbers()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Seed(db)
            Ui.Click(f.detail)
            Ui.Click(f.exp_excel)
            ' report.xls is tab-separated text in the test folder, a header plus four rows; MemoNo
            ' stays short and the first column is the memo date.
            Dim lines = File.ReadAllLines(Path.Combine(db.Folder, "report.xls"))
            Dim head = lines(0).Split(ControlChars.Tab)
            Assert.Equal(5, lines.Length)
            Assert.Equal({"1", "2", "3", "4"}, lines.Skip(1).Select(Function(l) l.Split(ControlChars.Tab)(Array.IndexOf(head, "MemoNo"))).ToArray)
            Assert.Equal("01-04-2025", lines(1).Split(ControlChars.Tab)(0))
            Assert.Contains("You can find the file report.xls", dlg.Text)
        End Using
    End Sub

    ' Non-PDS: NonCommo rows made as NonSetOpening makes them (NonSaleReg pair, two columns each in
    ' NonSaleRegHead/NonSaleRegSumm). Memos: 1 (01-04, D1) OIL 2@50 SOAP 3@10 | 2 (02-04, D2) OIL 1@50,
    ' PHH_RICE 5@2 | 3 (10-06, D1) SALT 4@5, outside the period.
    Private Shared Function SeedNon(db As TestDb) As NonSaleReg
        ' Unlike Seed, each commodity here also gets numeric <name>_Qty and <name>_Amount columns
        ' in NonSaleReg.
        Dim n = 0
        For Each c In {"OIL", "SALT", "SOAP"}
            n += 1
            db.Exec("insert into NonCommo values(?,1,0,'01-04-2025','Pcs')", c)
            db.Exec("alter table NonSaleReg add column [" & c & "_Qty] number")
            db.Exec("alter table NonSaleReg add column [" & c & "_Amount] number")
            For Each tb As String In {"NonSaleRegHead", "NonSaleRegSumm"}
                db.Exec("alter table " & tb & " add column [tQty" & n & "] text")
                db.Exec("alter table " & tb & " add column [tAmount" & n & "] text")
            Next
        Next
        NONnoCommo()
        db.Exec("insert into dealer values('D1','B1','Amal','Addr1','','')")
        db.Exec("insert into dealer values('D2','B2','Bimal','Addr2','','')")
        Memo(db, "NonMemoMaster", "NonMemoItem", 20250001, "01-04-2025", "D1", "OIL", 2, 50, "SOAP", 3, 10)
        ' PHH_RICE has no NonCommo row, so the summary leaves it out while the total-sales list
        ' includes it.
        Memo(db, "NonMemoMaster", "NonMemoItem", 20250002, "02-04-2025", "D2", "OIL", 1, 50, "PHH_RICE", 5, 2)
        ' Memo 3 is outside the period, so SALT has no sale in it.
        Memo(db, "NonMemoMaster", "NonMemoItem", 20250003, "10-06-2025", "D1", "SALT", 4, 5)
        Dim f As New NonSaleReg
        f.Show()
        f.dp1.Value = New Date(2025, 4, 1)
        f.dp2.Value = New Date(2025, 5, 31)
        Return f
    End Function

    <Fact>
    Public Sub NonSummarySalesTotalsEachDealerAndPrints()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = SeedNon(db)
            Ui.Click(f.summa)
            ' One row per dealer here, not one per memo.
            Dim t = db.Query("select * from NonSaleRegSumm order by DealerAddress")
            Assert.Equal({"Amal", "Bimal"}, Col(t, "DealerName"))
            Dim d = db.Query("select DealerCode, IndentNoDate, TrackNo, DealerName, DealerAddress from NonSaleReg order by MemoNo")
            ' NonSaleReg copies dealer code, indent, track number, name and address from the
            ' master row.
            Assert.Equal({"D1", "IND 1", "WB-1", "Amal", "Addr1"}, d.Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            ' Slot 1 is OIL, quantities 2 and 1 and amounts 100 and 50; slot 2 is SOAP, 3×10 for
            ' D1 only; slot 3 stays "0".
            Assert.Equal({"2.00000", "1.00000"}, Col(t, "tQty1"))
            Assert.Equal({"100.00", "50.00"}, Col(t, "tAmount1"))
            Assert.Equal({"30.00", "0.00"}, Col(t, "tAmount2"))
            Assert.Equal({"0", "0"}, Col(t, "tQty3"))
            Assert.Equal({"OIL_Qty", "OIL_Amount", "SOAP_Qty", "SOAP_Amount"}, Columns(db.Query("select * from NonSaleRegTempTem")).Skip(9).ToArray)
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Assert.Equal(2, Printed(rep).Rows.Count)
            Assert.Equal("NonsaleRegSummTotal", rep)
        End Using
    End Sub

    <Fact>
    Public Sub NonTotalSalesShowsTheAmountAndPrints()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = SeedNon(db)
            Ui.Click(f.Button1)
            Assert.Equal({"OIL", "PHH_RICE", "SOAP"}, Col(Grid(f.dg1), "Commodity"))
            ' 150 for oil + 10 for PHH_RICE + 30 for soap = 190.
            Assert.Equal("190.00", f.toS.Text)
            Ui.Click(f.Prin)
            Dim rep As String = Nothing
            Dim t = Printed(rep)
            Assert.Equal("NonsaleRegAllSale", rep)
            Assert.Equal({"150.00", "10.00", "30.00"}, Col(t, "tAmount1"))
            ' DealerCode carries the period text on the print.
            Assert.Equal("01-04-2025 To 31-05-2025", t.Rows(0)("DealerCode").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub NonDisplayJobsPickersExportAndSum()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = SeedNon(db)
            Assert.Equal({"OIL", "SALT", "SOAP"}, f.cnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.dnam.SelectedItem = "Amal"
            Assert.Equal({"D1", "B1", "Addr1"}, {f.dcod.Text, f.dblo.Text, f.dadd.Text})
            ' dealDetail for D1 totals memo 1: oil 100 plus soap 30.
            Ui.Click(f.dealDetail)
            Assert.Equal("130.00", f.toS.Text)
            Ui.Click(f.rd2)
            ' 180 is OIL 100 + 50 plus SOAP 30.
            Assert.Equal({"OIL", "SOAP"}, Col(Grid(f.dg1), "Commodity"))
            Assert.Equal("180.00", f.toS.Text)
            f.cnam.Text = "OIL"
            ' 150 is both dealers' oil, 100 + 50, even though D1 is picked.
            Ui.Click(f.dealCommBased)
            Assert.Equal("150.00", f.toS.Text)
            Ui.Click(f.dblo)
            Assert.Equal(2, f.dblo.Items.Count)
            ' rd3 totals all four items of the period: 190.
            Ui.Click(f.rd3)
            Assert.Equal("190.00", f.toS.Text)
            Ui.Click(f.exp_excel)
            ' A header line plus the four item rows.
            Assert.Equal(5, File.ReadAllLines(Path.Combine(db.Folder, "report.xls")).Length)
            f.dg1.ClearSelection()
            For j = 0 To 3
                ' The four amounts 100, 30, 50 and 10 sum to 190.
                f.dg1.Rows(j).Cells("Amount").Selected = True
            Next
            Ui.Click(f.dgSum)
            Assert.EndsWith("Total:(4) = 190", Application.OpenForms.OfType(Of Sum_Display)().Last().t1.Text)
            Ui.Click(f.Button2)
            Assert.Equal({"", "0"}, {f.cnam.Text, f.toS.Text})
        End Using
    End Sub
End Class
