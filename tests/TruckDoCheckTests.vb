Imports System.IO

''' <summary>TruckReport, DoRepo and checkRegister on a database with D.O.s, liftings, memos and rates.</summary>
Public Class TruckDoCheckTests

    ' Two D.O.s lifted in January (D1 from G1: 30 by WB01 + 20 by WB02; D2 from G2: 10 by WB01),
    ' godown and dealer rates, and two memos (10001 Jan. by WB01: 10 rice + 5 wheat; 10002 Feb. by WB03: 4 rice).
    Private Shared Sub Seed(db As TestDb)
        ' Dates are day-first text, so '05-01-2025' is 5 January and agrees with the 'Jan.2025'
        ' month column. The second Commo value, 20 for rice and 10 for wheat, equals the rate each
        ' MemoItem row below bills that commodity at.
        db.Exec("insert into Commo values('PHH_RICE',20,0,'01-04-2024')")
        db.Exec("insert into Commo values('AAY_WHEAT',10,0,'01-04-2024')")
        ' D1 orders 100 of PHH_RICE from G1 and D2 orders 50 of AAY_WHEAT from G2. Only 50 and 10
        ' of them are lifted below, and every asserted godown or commodity total follows the
        ' liftings, not these ordered quantities.
        db.Exec("insert into DoMaster values('D1','05-01-2025','Jan.2025','G1','PHH_RICE',100,20,2000,1,100,1,100,200,1800,'S1','F1')")
        db.Exec("insert into DoMaster values('D2','06-01-2025','Jan.2025','G2','AAY_WHEAT',50,10,500,1,50,1,50,100,400,'S2','F2')")
        ' These rows go in out of date order, 12 January before 10 January. Assertions that list
        ' 10-01 first therefore show the forms sort by lift date. The fifth value is the lifted
        ' quantity that every lifting charge multiplies.
        db.Exec("insert into DoQtyLifted values('D1','12-01-2025','11:00','WB02',20,40)")
        db.Exec("insert into DoQtyLifted values('D1','10-01-2025','10:00','WB01',30,60)")
        db.Exec("insert into DoQtyLifted values('D2','11-01-2025','09:00','WB01',10,20)")
        ' The expected charges use the second, third and fourth values as per-unit freight,
        ' loading and unloading rates. For example, WB01's 30 of D1 gives 30×2=60 freight,
        ' 30×0.5=15 loading and 30×0.25=7.5 unloading. The first value, 5 or 8, enters no asserted
        ' number.
        db.Exec("insert into RateGodown values('G1',5,2,0.5,0.25,'01-01-2025')")
        db.Exec("insert into RateGodown values('G2',8,3,0.5,0.25,'01-01-2025')")
        ' DL3 (Jadu) has neither a rate nor a memo, only an advised quantity in MemoAdvItem. The
        ' check register tests expect this dealer as a row with an empty rice cell.
        db.Exec("insert into dealer values('DL1','B1','Ram','Addr1','','O1')")
        db.Exec("insert into dealer values('DL2','B2','Shyam','Addr2','','O2')")
        db.Exec("insert into dealer values('DL3','B1','Jadu','Addr3','','O3')")
        ' Dealer charges follow the same pattern: DL1's 15 memo units give 15×1.5=22.5 freight,
        ' 15×0.2=3 loading and 15×0.1=1.5, 27 in all. DL2's 4 units give 4×(2+0.2+0.1)=9.2.
        db.Exec("insert into RateDealer values('DL1',3,1.5,0.2,0.1,'01-01-2025',0)")
        db.Exec("insert into RateDealer values('DL2',6,2,0.2,0.1,'01-01-2025',0)")
        ' Memo 10001 (January, WB01) and 10002 (February, WB03) make WB03 a truck that distributes
        ' but never lifts. They also put one memo outside DoRepo's January range.
        db.Exec("insert into MemoMaster values(10001,'15-01-2025','Jan.2025','1st','DL1','B1','I1','WB01','','','','','Ram','Addr1')")
        db.Exec("insert into MemoMaster values(10002,'20-02-2025','Feb.2025','1st','DL2','B2','I2','WB03','','','','','Shyam','Addr2')")
        ' Quantity × rate = amount: 10×20=200, 5×10=50 and 4×20=80.
        db.Exec("insert into MemoItem values(10001,'PHH_RICE',10,20,200,0)")
        db.Exec("insert into MemoItem values(10001,'AAY_WHEAT',5,10,50,0)")
        db.Exec("insert into MemoItem values(10002,'PHH_RICE',4,20,80,0)")
        ' Both advice rows are for week '1st' of Jan.2025 in block B1, which is the week the
        ' weekly check register test selects.
        db.Exec("insert into MemoAdvItem values('Jan.2025','1st','DL1','PHH_RICE',10,1,'NA','B1','NA')")
        db.Exec("insert into MemoAdvItem values('Jan.2025','1st','DL3','PHH_RICE',8,1,'NA','B1','NA')")
    End Sub

    ''' <summary>
    ''' Show runs the form's Load handlers, which the first test relies on to fill the truck, D.O.
    ''' and godown lists. The range 1 January to 31 March then covers every seeded lifting and both
    ''' memos.
    ''' </summary>
    Private Shared Function Truck() As TruckReport
        Dim f As New TruckReport
        f.Show()
        f.dp1.Value = #1/1/2025# : f.dp2.Value = #3/31/2025#
        Return f
    End Function

    ''' <summary>
    ''' The January-only range still covers all three liftings but leaves out February's memo 10002.
    ''' </summary>
    Private Shared Function Repo() As DoRepo
        Dim f As New DoRepo
        f.Show()
        f.dp1.Value = #1/1/2025# : f.dp2.Value = #1/31/2025#
        Return f
    End Function

    ''' <summary>
    ''' A grid is bound either to a DataSet whose table DataMember names, or straight to a
    ''' DataTable. Any other DataSource makes the CType throw.
    ''' </summary>
    Private Shared Function Grid(g As DataGridView) As DataTable
        Dim d = g.DataSource
        If TypeOf d Is DataSet Then Return CType(d, DataSet).Tables(g.DataMember)
        Return CType(d, DataTable)
    End Function

    ' Column c of every row, as text.
    Private Shared Function Col(t As DataTable, c As Object) As String()
        ' Convert.ToString turns DBNull into an empty string, which is why empty cells are
        ' asserted as "".
        Return t.Rows.Cast(Of DataRow).Select(Function(x) Convert.ToString(x(c))).ToArray
    End Function

    ' The data the last opened SaleReg_PRINT handed to its report, and the report's class name.
    Private Shared Function Printed(Optional ByRef report As String = Nothing) As DataTable
        ' Last picks the most recently opened print window, so a test that printed twice reads the
        ' second one. It throws if no SaleReg_PRINT is open. The report's type name shows which
        ' layout the clicked handler chose.
        Dim p = Application.OpenForms.OfType(Of SaleReg_PRINT).Last()
        Dim doc = CType(p.CRV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        report = doc.GetType().Name
        Return doc.Data
    End Function

    ' ---------------- TruckReport ----------------

    <Fact>
    Public Sub TruckLoadFillsListsAndDoPickFillsItsFields()
        ' WB03 occurs only in memo 10002, so the expected truck list after Load draws on both
        ' liftings and memos. Choosing index 1 (D2) fills the date, godown and commodity from D2's
        ' DoMaster row.
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            Assert.Equal({"WB01", "WB02", "WB03"}, f.ltno.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"D1", "D2"}, f.dNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"G1", "G2"}, f.dGod.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.dNo.SelectedIndex = 1
            Assert.Equal({"06-01-2025", "G2", "AAY_WHEAT"}, {f.ddat.Text, f.dGod.Text, f.dnam.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TruckLoadersListTrucksAndDos()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            Dim trucks = Function() f.ltno.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray
            ' The three loaders give memo trucks (WB01, WB03), lifting trucks (WB01, WB02), and
            ' WB01 alone, the only truck in both. D1 was lifted by WB01 and WB02, and only WB01
            ' lifted at G2, so selecting G2 narrows the list without any click.
            Ui.Click(f.truckDist) : Assert.Equal({"WB01", "WB03"}, trucks())
            Ui.Click(f.liftTruck) : Assert.Equal({"WB01", "WB02"}, trucks())
            Ui.Click(f.Button4) : Assert.Equal({"WB01"}, trucks())
            f.dNo.Text = "D1" : Ui.Click(f.loadTruckDo) : Assert.Equal({"WB01", "WB02"}, trucks())
            f.dGod.SelectedItem = "G2" : Assert.Equal({"WB01"}, trucks())
            ' WB01 lifted both D.O.s, so loadDO lists D1 and D2 and reports the count through a
            ' MsgBox that Dialogs records.
            f.ltno.Text = "WB01" : Ui.Click(f.loadDO)
            Assert.Equal({"D1", "D2"}, f.dNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Contains("No. of D.O.=2", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LiftingDetailWithoutCharges()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            f.cb1.Checked = True : f.ltno.Text = "WB01"
            ' With cb1 checked and WB01 entered, only WB01's two liftings (30 and 10) appear; row
            ' order is not checked, hence the sort. Their 40 splits into the whole part, the next
            ' two decimals and the three after: "40", "00", "000".
            Ui.Click(f.liftAll)
            Assert.Equal({"30.00000", "10.00000"}, Col(Grid(f.dg1), "LiftedQty").OrderByDescending(Function(x) x).ToArray)
            Assert.Equal({"40", "00", "000"}, {f.totqty11.Text, f.totqty21.Text, f.totqty31.Text})
        End Using
    End Sub

    <Fact>
    Public Sub LiftingDetailTotalOfSmallQuantitiesSplitsExactly()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' WB05 lifts 0.3 and 0.03. The test expects the exact split of 0.33, "0", "33", "000",
            ' with 33 and not 32 in the middle part.
            db.Exec("insert into DoQtyLifted values('D1','13-01-2025','12:00','WB05',0.3,1)")
            db.Exec("insert into DoQtyLifted values('D1','14-01-2025','12:00','WB05',0.03,0)")
            Dim f = Truck()
            f.cb1.Checked = True : f.ltno.Text = "WB05"
            Ui.Click(f.liftAll)
            Assert.Equal({"0", "33", "000"}, {f.totqty11.Text, f.totqty21.Text, f.totqty31.Text})
        End Using
    End Sub

    <Fact>
    Public Sub LiftingDetailWithCharges()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' Without a truck filter, all three liftings are listed by date. Freight is quantity ×
            ' godown freight rate (30×2, 10×3, 20×2) and unloading is quantity × 0.25. The total
            ' of 60 is 30+10+20.
            Ui.Click(f.LiftDetail)
            Dim t = Grid(f.dg1)
            Assert.Equal({"10-01-2025", "11-01-2025", "12-01-2025"}, Col(t, "LiftDate"))
            Assert.Equal({"60.00", "30.00", "40.00"}, Col(t, "Freight_Charge"))
            Assert.Equal({"7.50", "2.50", "5.00"}, Col(t, "Unloading_Charge"))
            Assert.Equal("60", f.totqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TruckwiseLiftingSummary()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' Total charge adds freight, loading and unloading per truck. WB01 is 30×2.75 +
            ' 10×3.75 = 82.5 + 37.5 = 120, and WB02 is 20×2.75 = 55.
            Ui.Click(f.LifSumm)
            Dim t = Grid(f.dg1)
            Assert.Equal({"WB01", "WB02"}, Col(t, "Truck"))
            Assert.Equal({"40.00000", "20.00000"}, Col(t, "LiftedQty"))
            Assert.Equal({"120.00", "55.00"}, Col(t, "Total_Charge"))
        End Using
    End Sub

    <Fact>
    Public Sub GodownwiseChargeAndItsPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' G1 gets 50×2=100 freight and 50×0.5=25 loading; G2 gets 10×3=30 and 10×0.5=5. The
            ' printed rows name each godown followed by '*' and carry the rate's start date as
            ' FromDate.
            Ui.Click(f.godownwise)
            Dim t = Grid(f.dg1)
            Assert.Equal({"G1", "G2"}, Col(t, "Godown_Name"))
            Assert.Equal({"100.00", "30.00"}, Col(t, "FreightCharge"))
            Assert.Equal({"25.00", "5.00"}, Col(t, "LoadCharge"))
            Ui.Click(f.printGodo)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("RateAmtDO", report)
            Assert.Equal({"G1*", "G2*"}, Col(p, "iName"))
            Assert.Equal({"100", "30"}, Col(p, "Charge"))
            Assert.Equal({"01-01-2025", "01-01-2025"}, Col(p, "FromDate"))
        End Using
    End Sub

    <Fact>
    Public Sub CommoditywiseLiftingCharge()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' The form also fills RateAmtTemp with godown*commodity names. Ordering by the text
            ' from the '*' onward sorts those rows by commodity.
            Ui.Click(f.commWiseLift)
            Dim t = Grid(f.dg1)
            Assert.Equal({"AAY_WHEAT", "PHH_RICE"}, Col(t, "Commodity_Name").OrderBy(Function(x) x).ToArray)
            Assert.Equal("60", f.totqty11.Text)
            Assert.Equal({"G2*AAY_WHEAT", "G1*PHH_RICE"}, Col(db.Query("select iName from RateAmtTemp order by mid(iName,Instr(iName,'*'))"), 0))
        End Using
    End Sub

    <Fact>
    Public Sub SummaryOfCommodity()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' Lifted quantity per commodity is 10 wheat and 50 rice. The printed Rate column
            ' carries 30 and 100, the freight amounts 10×3 and 50×2, and iName repeats the
            ' commodity on both sides of the '*'.
            Ui.Click(f.Button7)
            Assert.Equal({"10.00000", "50.00000"}, Col(Grid(f.dg1), "LiftedQty").OrderBy(Function(x) x).ToArray)
            Ui.Click(f.printGodo)
            Dim p = Printed()
            Assert.Equal({"AAY_WHEAT*AAY_WHEAT", "PHH_RICE*PHH_RICE"}, Col(p, "iName"))
            Assert.Equal({"30", "100"}, Col(p, "Rate"))
        End Using
    End Sub

    <Fact>
    Public Sub PrintSingleCommodity()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' With only the commodity set, the detailed print lists D1's two rice liftings by
            ' date. It puts the truck in Remark and the freight, 30×2 and 20×2, in Charge.
            f.dnam.Text = "PHH_RICE"
            Ui.Click(f.Button2)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("RateAmtDOdetails", report)
            Assert.Equal({"10-01-2025", "12-01-2025"}, Col(p, "Title"))
            Assert.Equal({"WB01", "WB02"}, Col(p, "Remark"))
            Assert.Equal({"60", "40"}, Col(p, "Charge"))
        End Using
    End Sub

    <Fact>
    Public Sub DistributionDetailOfATruck()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' Memo 10001 has a rice item and a wheat item, so WB01's detail shows two rows for one
            ' memo and totals 10+5=15.
            f.cb2.Checked = True : f.ltno.Text = "WB01"
            Ui.Click(f.detai)
            Assert.Equal({"10001", "10001"}, Col(Grid(f.dg2), "MemoNo"))
            Assert.Equal({"15", "00", "000"}, {f.dtotqty11.Text, f.dtotqty21.Text, f.dtotqty31.Text})
        End Using
    End Sub

    <Fact>
    Public Sub DealerwiseChargeAndItsPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' Freight is memo quantity × dealer freight rate (15×1.5 and 4×2). The printed
            ' LoadingCharge is quantity × 0.2, giving 3 and 0.8, and iName is address*name. The 19
            ' total spans both memos, 15+4.
            Ui.Click(f.dealerwise)
            Dim t = Grid(f.dg2)
            Assert.Equal({"Ram", "Shyam"}, Col(t, "Dealer_Name"))
            Assert.Equal({"22.50", "8.00"}, Col(t, "FreightCharge"))
            Assert.Equal("19", f.dtotqty11.Text)
            Ui.Click(f.printDist)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("RateAmtDistribu", report)
            Assert.Equal({"Addr1*Ram", "Addr2*Shyam"}, Col(p, "iName"))
            Assert.Equal({"3", "0.8"}, Col(p, "LoadingCharge"))
        End Using
    End Sub

    <Fact>
    Public Sub DistributionSummaryOfATruck()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            f.cb2.Checked = True : f.ltno.Text = "WB03"
            ' WB03 carried only memo 10002, whose 4 units × (2+0.2+0.1) give the 9.2 charge.
            Ui.Click(f.summa)
            Dim t = Grid(f.dg2)
            Assert.Equal({"10002"}, Col(t, "MemoNo"))
            Assert.Equal({"Shyam"}, Col(t, "DealerName"))
            Assert.Equal({"9.2"}, Col(t, "Cha"))
            Assert.Equal("4", f.dtotqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DistributionSummaryWithAnEmptyLoadingRate()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' With DL2's LoadingRate null, the expected charge is 4×(2+0.1)=8.4. A null rate thus
            ' counts as zero rather than blanking the charge.
            db.Exec("update RateDealer set LoadingRate=null where DealerCode='DL2'")
            Dim f = Truck()
            f.cb2.Checked = True : f.ltno.Text = "WB03"
            Ui.Click(f.summa)
            Assert.Equal({"8.4"}, Col(Grid(f.dg2), "Cha"))
        End Using
    End Sub

    <Fact>
    Public Sub MonthwiseChargeSumsTheCharge()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' There is one row per memo month, named month followed by '*'. January's 15 units
            ' cost 15×1.8=27 and February's 4 units cost 9.2. Afterwards the program-level type
            ' holds "Distribu".
            initItem()
            Dim f = Truck()
            Ui.Click(f.monthwise)
            Dim t = Grid(f.dg2)
            Assert.Equal({"Jan.2025*", "Feb.2025*"}, Col(t, "iName"))
            Assert.Equal({"15", "4"}, Col(t, "Qty"))
            Assert.Equal({"27", "9.2"}, Col(t, "Charge"))
            Assert.Equal("Distribu", type)
        End Using
    End Sub

    <Fact>
    Public Sub TruckwiseDistributionSummary()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' The truck totals equal the per-memo charges, WB01 27 and WB03 9.2, over 15+4=19
            ' units.
            Ui.Click(f.salTrucSumm)
            Dim t = Grid(f.dg2)
            Assert.Equal({"WB01", "WB03"}, Col(t, "Truck"))
            Assert.Equal({"27.00", "9.20"}, Col(t, "Total_Charge"))
            Assert.Equal("19", f.dtotqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UptodateCommoditywiseChargeAndItsPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' This loader moves dp1 and dp2 to the first and last memo dates. The printed Charge
            ' is per memo item at its dealer's combined rate: wheat 5×1.8=9, rice 10×1.8=18, and
            ' rice 4×2.3=9.2.
            Ui.Click(f.commWiseDeli)
            Assert.Equal({"10001", "10002"}, Col(Grid(f.dg1), "MemoNo"))
            Assert.Equal({"15-01-2025", "20-02-2025"}, {f.dp1.Text, f.dp2.Text})
            Assert.Equal("19", f.dtotqty11.Text)
            Ui.Click(f.printDist)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("RateAmtTransport", report)
            Assert.Equal({"AAY_WHEAT*", "PHH_RICE*", "PHH_RICE*"}, Col(p, "iName"))
            Assert.Equal({"9", "18", "9.2"}, Col(p, "Charge"))
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceTruckInMemosAndLiftings()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            ' The replacement takes both clicks, replaceTruck then doTruck. The reported counts
            ' match WB01's one memo and two liftings, and the tables are then queried directly.
            f.ltno.Text = "WB01" : f.ltno1.Text = "WB09"
            Ui.Click(f.replaceTruck)
            Ui.Click(f.doTruck)
            Assert.Contains("No. of updated Memos=1", dlg.Text)
            Assert.Contains("No. of updated Liftings=2", dlg.Text)
            Assert.Equal(2, CInt(db.Scalar("select count(*) from DoQtyLifted where Truck='WB09'")))
            Assert.Equal(1, CInt(db.Scalar("select count(*) from MemoMaster where Truck='WB09'")))
        End Using
    End Sub

    <Fact>
    Public Sub TruckExportAndSumOfBothGrids()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Truck()
            Ui.Click(f.LifSumm)
            ' Export writes report.xls into the working directory, which TestDb made the test's
            ' own temporary folder. The file is tab-separated, header first, one line per grid
            ' row.
            Ui.Click(f.exp_excel)
            Assert.Equal("Truck", File.ReadAllLines("report.xls")(0).Split(vbTab)(0))
            Assert.Equal({"WB01", "40.00000"}, File.ReadAllLines("report.xls")(1).Split(vbTab).Take(2).ToArray)
            ' Column 1 of the first two rows holds LiftedQty 40 and 20, so the sum window reports
            ' two cells totalling 60.
            f.dg1.ClearSelection() : f.dg1(1, 0).Selected = True : f.dg1(1, 1).Selected = True
            Ui.Click(f.Button3)
            Assert.Contains("Total:(2) = 60", Application.OpenForms.OfType(Of Sum_Display).Last().t1.Text)
            Ui.Click(f.salTrucSumm)
            Ui.Click(f.Button5)
            ' The second export overwrites report.xls from dg2, and index 2 is its second data
            ' row, WB03 with 4.
            Assert.Equal({"WB03", "4.00000"}, File.ReadAllLines("report.xls")(2).Split(vbTab).Take(2).ToArray)
            ' Column 5 of dg2's two rows holds the total charges 27 and 9.2, hence 36.2.
            f.dg2.ClearSelection() : f.dg2(5, 0).Selected = True : f.dg2(5, 1).Selected = True
            Ui.Click(f.Button6)
            Assert.Contains("Total:(2) = 36.2", Application.OpenForms.OfType(Of Sum_Display).Last().t1.Text)
        End Using
    End Sub

    ' ---------------- DoRepo ----------------

    <Fact>
    Public Sub DoRepoLoadAndLoaders()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Repo()
            Assert.Equal({"D1", "D2"}, f.dNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            ' Picking index 0 fills D1's date, godown and commodity. With D1 chosen, loadTruckDo
            ' lists D1's two lifting trucks.
            f.dNo.SelectedIndex = 0
            Assert.Equal({"05-01-2025", "G1", "PHH_RICE"}, {f.ddat.Text, f.dGod.Text, f.dnam.Text})
            Dim trucks = Function() f.ltno.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray
            Ui.Click(f.loadTruckDo) : Assert.Equal({"WB01", "WB02"}, trucks())
            f.dGod.SelectedItem = "G2" : Assert.Equal({"WB01"}, trucks())
            ' Ending the range at 10 January leaves only WB01's lifting of that day. WB02 lifted
            ' only D1.
            f.dp2.Value = #1/10/2025# : Ui.Click(f.Button4) : Assert.Equal({"WB01"}, trucks())
            f.ltno.Text = "WB02" : Ui.Click(f.loadDO)
            Assert.Equal({"D1"}, f.dNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub DoRepoLiftingLists()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Repo()
            ' Each button filters by the boxes set before it. D1's liftings total 50; the period
            ' has 3 liftings totalling 60; G1 gives 50; wheat gives 10; WB01 at G1 gives its
            ' single 30; and WB01 over both D.O.s gives 40.
            f.dNo.Text = "D1" : Ui.Click(f.lifted)
            Assert.Equal({"10-01-2025", "12-01-2025"}, Col(Grid(f.dg1), "LiftDate")) : Assert.Equal("50", f.totqty11.Text)
            Ui.Click(f.periodBased) : Assert.Equal("3", f.co.Text) : Assert.Equal("60", f.totqty11.Text)
            f.dGod.Text = "G1" : Ui.Click(f.godBase) : Assert.Equal("50", f.totqty11.Text)
            f.dnam.Text = "AAY_WHEAT" : Ui.Click(f.commBased) : Assert.Equal("10", f.totqty11.Text)
            f.ltno.Text = "WB01" : Ui.Click(f.godownComm) : Assert.Equal("30", f.totqty11.Text)
            Ui.Click(f.Button2) : Assert.Equal("40", f.totqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoRepoGodownAndCommodityTotals()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Repo()
            ' The godown totals are 50 for G1 and 10 for G2. Commodities come in name order and
            ' total 60.
            Ui.Click(f.godown)
            Assert.Equal({"50.00000", "10.00000"}, Col(Grid(f.dg1), "LiftedQty"))
            Ui.Click(f.truckComm)
            Assert.Equal({"AAY_WHEAT", "PHH_RICE"}, Col(Grid(f.dg1), "Commodity"))
            Assert.Equal("60", f.totqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ArrivalReportDisplayAndPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Repo()
            ' There is one arrival row per lifting. The printed ToDate joins the D.O. number and
            ' the D.O.'s own date, not the lift date, and the two rice rows follow lift date, 30
            ' then 20.
            Ui.Click(f.ArrDisp)
            Assert.Equal({"AAY_WHEAT", "PHH_RICE", "PHH_RICE"}, Col(Grid(f.dg1), "Commodity"))
            Assert.Equal("60", f.totqty11.Text)
            Ui.Click(f.ArrPrin)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("ArrivalReportNew", report)
            Assert.Equal({"AAY_WHEAT", "PHH_RICE", "PHH_RICE"}, Col(p, "iName"))
            Assert.Equal({"10", "30", "20"}, Col(p, "Qty"))
            Assert.Equal({"D2, 06-01-2025", "D1, 05-01-2025", "D1, 05-01-2025"}, Col(p, "ToDate"))
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsArrivalPrint()
        Using db As New TestDb, dlg As New Dialogs
            ' This test uses its own non-PDS rows instead of Seed. Each item prints as its name
            ' with the unit in brackets, in name order, with the master's last field as Remark.
            db.Exec("insert into NonPurMaster values(1,'10-01-2025','R1','09-01-2025','','Agro')")
            db.Exec("insert into NonPurItem values(1,'SOAP','Pcs',12)")
            db.Exec("insert into NonPurItem values(1,'OIL','Ltr',3)")
            Dim f = Repo()
            Ui.Click(f.Button5)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("NonArrivalReportNew", report)
            Assert.Equal({"OIL(in Ltr)", "SOAP(in Pcs)"}, Col(p, "iName"))
            Assert.Equal({"3", "12"}, Col(p, "Qty"))
            Assert.Equal({"Agro", "Agro"}, Col(p, "Remark"))
        End Using
    End Sub

    <Fact>
    Public Sub DoRepoExportAndSum()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Repo()
            Ui.Click(f.godown)
            Ui.Click(f.exp_excel)
            ' The godown grid exports exactly three lines, a header and two rows, with quantities
            ' as the grid shows them.
            Assert.Equal({"GoDown" & vbTab & "LiftedQty", "G1" & vbTab & "50.00000", "G2" & vbTab & "10.00000"}, File.ReadAllLines("report.xls"))
            f.dg1.ClearSelection() : f.dg1(1, 0).Selected = True : f.dg1(1, 1).Selected = True
            Ui.Click(f.Button3)
            Assert.Contains("Total:(2) = 60", Application.OpenForms.OfType(Of Sum_Display).Last().t1.Text)
        End Using
    End Sub

    ' ---------------- checkRegister ----------------

    <Fact>
    Public Sub WeeklyCheckRegisterWithTotalsAndItsPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New checkRegister
            f.Show()
            f.cMon.Text = "Jan.2025" : f.rd2.Checked = True
            ' Choosing a week switches the form to weekly mode, rd1, although rd2 was checked
            ' first.
            f.cWee.SelectedItem = "1st"
            Assert.True(f.rd1.Checked)
            Ui.Click(f.Button1)
            Dim t = Grid(f.dg1)
            ' Jadu sorts before Ram within B1 and has an empty rice cell, since he has only an
            ' advised quantity. The totals row sits second from the last grid row and sums Ram's
            ' 10 and 5 to 15.
            Assert.Equal({"B1", "B1"}, Col(t, "Block").Take(2).ToArray)
            Assert.Equal({"Jadu", "Ram"}, Col(t, "DName").Take(2).ToArray)
            Assert.Equal({"", "10.00000"}, Col(t, "PHH_RICE").Take(2).ToArray)
            Assert.Equal("15", f.dg1.Rows(1).Cells("TotalQty").Value.ToString)
            Dim tot = f.dg1.Rows(f.dg1.RowCount - 2)
            Assert.Equal({"10.00000", "5.00000", "15"}, {tot.Cells("PHH_RICE").Value.ToString, tot.Cells("AAY_WHEAT").Value.ToString, tot.Cells("TotalQty").Value.ToString})
            Ui.Click(f.prin)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("checkReg", report)
            Assert.Equal({"Jadu", "Ram"}, Col(p, "DName"))
            Assert.Equal({"", "5.00000"}, Col(p, "AAY_WHEAT"))
        End Using
    End Sub

    <Fact>
    Public Sub PeriodicCheckRegisterDropsTheLastRunsRows()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' This leftover checkReg row stands for an earlier run. After Button1 only this run's
            ' three dealers remain, and the totals row at index 3 holds Shyam's 4 February units.
            ' lastRepo reloads the stored rows and counts 3.
            db.Exec("insert into checkReg(MemoNo,DName) values(99,'Old')")
            Dim f As New checkRegister
            f.Show()
            f.dp1.Value = #2/1/2025# : f.dp2.Value = #2/28/2025#
            Assert.True(f.rd2.Checked)
            Ui.Click(f.Button1)
            Assert.Equal({"Jadu", "Ram", "Shyam"}, Col(db.Query("select DName from checkReg order by DName"), 0))
            Assert.Equal("4.00000", db.Scalar("select PHH_RICE from checkReg where MemoNo=10002"))
            Assert.Equal({"  TOTAL =", "4"}, {f.dg1.Rows(3).Cells("MonthWeek").Value.ToString, f.dg1.Rows(3).Cells("TotalQty").Value.ToString})
            Ui.Click(f.lastRepo)
            Assert.Equal("3", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MonthSaleSummaryPrint()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New checkRegister
            f.Show()
            f.dp1.Value = #1/1/2025# : f.dp2.Value = #2/28/2025#
            ' The summary numbers memos from 1 instead of showing memo numbers. It spreads each
            ' commodity into Qty and Amount columns, with 0 where a memo lacks it (wheat 5×10=50,
            ' then 0), and writes the period into NoOfHead.
            Ui.Click(f.Button5)
            Dim report As String = Nothing
            Dim p = Printed(report)
            Assert.Equal("saleRegNew", report)
            Assert.Equal({"1", "2"}, Col(p, "MemoNo"))
            Assert.Equal({"10", "4"}, Col(p, "PHH_RICE_Qty"))
            Assert.Equal({"50", "0"}, Col(p, "AAY_WHEAT_Amount"))
            Assert.Equal("From 01-01-2025 To 28-02-2025", p.Rows(0)("NoOfHead"))
        End Using
    End Sub

    <Fact>
    Public Sub CheckRegisterExportAndSum()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New checkRegister
            f.Show()
            f.dp1.Value = #1/1/2025# : f.dp2.Value = #2/28/2025#
            Ui.Click(f.Button1)
            Ui.Click(f.exp_excel)
            ' The export has a header and four more lines. In the PHH_RICE column, rows 1 and 2
            ' hold Ram's 10 and Shyam's 4, so dgSum reports 14.
            Dim lines = File.ReadAllLines("report.xls")
            Assert.StartsWith("MemoDate" & vbTab & "MemoNo", lines(0))
            Assert.Equal(5, lines.Length)
            Dim c = f.dg1.Columns("PHH_RICE").Index
            f.dg1.ClearSelection() : f.dg1(c, 1).Selected = True : f.dg1(c, 2).Selected = True
            Ui.Click(f.dgSum)
            Assert.Contains("Total:(2) = 14", Application.OpenForms.OfType(Of Sum_Display).Last().t1.Text)
        End Using
    End Sub
End Class
