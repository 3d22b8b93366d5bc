Imports System.IO

Public Class IndentRegTests
    ' A PDS commodity RICE (Commo row, its own table with the opening row of 01-04-2025, as
    ' SetOpening makes it) and the godown FCI_A with its RateGodown row (12 km).
    Private Shared Sub Seed(db As TestDb)
        db.Exec("insert into Commo values('RICE',20,500,'01-04-2025')")
        ' The daily stock table is named after the commodity, and the lifting code changes its
        ' Received column. The column order here must match the positional insert below.
        db.Exec("CREATE TABLE [RICE](SDate Text, Opening Number, Received Number, Sale Number, Shortage Number, Closing Number, InTransfer Number, FromCommo Text, OutTransfer Number, ToCommo Text)")
        ' Only the opening row exists. LiftingRules expects a Received lookup for any later day to
        ' return null until a lifting is saved for that day.
        db.Exec("insert into [RICE] values('01-04-2025',500,0,0,0,0,0,'',0,'')")
        ' The second value, 12, is what appears in dScf when FCI_A is picked in
        ' GodownPickShowsItsDistanceAndOtherButtons. The other values are not checked by these
        ' tests.
        db.Exec("insert into RateGodown values('FCI_A',12,30,5,4,'01-04-2025')")
    End Sub

    ' Opens the form and fills the D.O. panel: D.O. D1 of 02-05-2025, 100 qtl of RICE at 2000,
    ' rebates 10 (distributor) and 5 (dealer).
    Private Shared Function Panel(Optional dno As String = "D1") As IndentReg
        Dim f As New IndentReg
        ' Show runs the form's load step, which fills the month, commodity and godown lists before
        ' the boxes are set.
        f.Show()
        f.dNo.Text = dno
        f.ddat.Value = New Date(2025, 5, 2)
        f.dMon.Text = "May.2025"
        f.dGod.Text = "FCI_A"
        f.cnam.Text = "RICE"
        ' With 100 at 2000 the gross is 200000. The rebates apply per unit of quantity, so 100 ×
        ' 10 = 1000 and 100 × 5 = 500.
        f.qty11.Text = "100"
        f.drat.Text = "2000"
        f.dratDis.Text = "10"
        f.dratDea.Text = "5"
        Return f
    End Function

    ''' <summary>
    ''' Fills the lifting panel for a day in May and clicks lsave. The time and bag count are fixed,
    ''' and the quantity is passed as text so that non-numeric input can be tried.
    ''' </summary>
    Private Shared Sub Lift(f As IndentReg, day As Integer, truck As String, qty As String)
        f.ldat.Value = New Date(2025, 5, day)
        f.ltim.Text = "10:00"
        f.ltno.Text = truck
        f.lqty11.Text = qty
        f.nbag.Text = "20"
        Ui.Click(f.lsave)
    End Sub

    ''' <summary>
    ''' Fills the deposit panel with a fixed date and saves it with Button11. The amount is text so
    ''' that an empty amount can be tried.
    ''' </summary>
    Private Shared Sub Deposit(f As IndentReg, bank As String, cheque As String, amt As String)
        f.depoDat.Value = New Date(2025, 5, 1)
        f.depoban.Text = bank
        f.depoche.Text = cheque
        f.depoAmt.Text = amt
        Ui.Click(f.Button11)
    End Sub

    ''' <summary>
    ''' Reads one day's Received from the RICE table; the tests expect null when that day has no
    ''' row.
    ''' </summary>
    Private Shared Function Received(db As TestDb, d As String) As Object
        Return db.Scalar("select Received from [RICE] where SDate=?", d)
    End Function

    <Fact>
    Public Sub LoadFillsMonthsAndLists()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' D9 exists only on DoMaster with godown FCI_B. The godown list is expected to hold
            ' FCI_A from RateGodown as well as FCI_B, which is named only on the D.O.
            db.Exec("insert into DoMaster(DOno,GoDown,Commodity) values('D9','FCI_B','RICE')")
            db.Exec("insert into DoQtyLifted values('D9','02-05-2025','','WB01',1,0)")
            db.Exec("insert into DoAmtDeposit values('D9','01-05-2025','SBI','C1',5)")
            Dim f As New IndentReg
            f.Show()
            ' The months cover one year that starts at April and ends at March, so there are
            ' twelve items.
            Assert.Equal(12, f.dMon.Items.Count)
            Assert.StartsWith("Apr.", f.dMon.Items(0).ToString)
            Assert.StartsWith("Mar.", f.dMon.Items(11).ToString)
            Assert.Equal({"RICE"}, f.cnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"FCI_A", "FCI_B"}, f.dGod.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"D9"}, f.dNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            ' The truck and bank lists hold the values from the lifting and deposit rows inserted
            ' above.
            Assert.Equal({"WB01"}, f.ltno.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            Assert.Equal({"SBI"}, f.depoban.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateAmountGivesRebatesAndNet()
        Using db As New TestDb, dlg As New Dialogs
            ' No Seed is needed, because calculating amounts reads no table.
            Dim f = Panel()
            ' Button6 computes 100 × 2000 = 200000 and the rebates 100 × 10 = 1000 and 100 × 5 =
            ' 500. Their sum is 1500 and the net is 200000 − 1500 = 198500, each shown with two
            ' decimals.
            Ui.Click(f.Button6)
            Assert.Equal({"200000.00", "1000.00", "500.00", "1500.00", "198500.00"},
                         {f.damt.Text, f.damtDis.Text, f.damtDea.Text, f.dtotamt.Text, f.dnetamt.Text})
            ' A non-numeric rate makes the click show a message and leaves the earlier results in
            ' place, so dnetamt still reads 198500.00.
            f.drat.Text = "x"
            Ui.Click(f.Button6)
            Assert.Contains("Invalid Quantity or Rate.", dlg.Text)
            Assert.Equal("198500.00", f.dnetamt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveDoWritesTheSixteenColumnsAndRefusesADuplicate()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            f.dScf.Text = "12"
            f.fci.Text = "RO 5, 01-05-2025"
            ' Button15 saves the D.O. as a new row: quantities and amounts are stored as doubles,
            ' and dScf and fci are stored as text, in the column order asserted below.
            Ui.Click(f.Button15)
            Dim row = db.Query("select * from DoMaster").Rows.Cast(Of DataRow).Single()
            Assert.Equal(New Object() {"D1", "02-05-2025", "May.2025", "FCI_A", "RICE", 100.0, 2000.0, 200000.0, 10.0, 1000.0, 5.0, 500.0, 1500.0, 198500.0, "12", "RO 5, 01-05-2025"}, row.ItemArray)
            ' A second save with the same D.O. number is refused with a message, and the table
            ' keeps its single row.
            Ui.Click(f.Button15)
            Assert.Contains("already Exists", dlg.Text)
            Assert.Equal(1L, CLng(db.Scalar("select count(*) from DoMaster")))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyDoFieldsAreRefused()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Panel()
            ' Clearing any one of D.O. No., Month or Godown is enough for Button14 to refuse, and
            ' nothing is written.
            f.dGod.Text = ""
            Ui.Click(f.Button14)
            Assert.Contains("Empty D.O. No., Month, Godown", dlg.Text)
            Assert.Equal(0L, CLng(db.Scalar("select count(*) from DoMaster")))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateSavesANewDoThenRewritesIt()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            ' Button14 saves a new D.O. and updates an existing one, so the same button is clicked
            ' twice.
            Ui.Click(f.Button14)
            f.qty11.Text = "50"
            Ui.Click(f.Button14)
            Assert.Contains(" Successfully D.O. Saved.", dlg.Messages)
            Assert.Contains(" Successfully D.O. Updated.", dlg.Messages)
            Dim t = db.Query("select QtyAlloted,NetAmt from DoMaster")
            Assert.Equal(1, t.Rows.Count)
            ' Button14 computes the amounts itself without Button6. With 50 at 2000 the gross is
            ' 100000, the rebates are 50 × 15 = 750, and the net is 99250.
            Assert.Equal({50.0, 99250.0}, t.Rows(0).ItemArray)
        End Using
    End Sub

    <Fact>
    Public Sub LoadAllThenStepLoadsTheDoWithItsTotals()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            f.dScf.Text = "12"
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Deposit(f, "SBI", "C1", "100000")
            ' The second form starts with an empty D.O. number. allDo fills its D.O. list, and
            ' upMemo then steps onto D1 and loads it with its totals.
            Dim g = Panel("")
            Ui.Click(g.allDo)
            Ui.Click(g.upMemo)
            ' Quantity and rate come back as entered, while the amounts keep two decimals.
            Assert.Equal({"D1", "02-05-2025", "May.2025", "FCI_A", "RICE", "100", "2000", "200000.00", "1000.00", "500.00", "1500.00", "198500.00", "12"},
                         {g.dNo.Text, g.ddat.Text, g.dMon.Text, g.dGod.Text, g.cnam.Text, g.qty11.Text, g.drat.Text, g.damt.Text, g.damtDis.Text, g.damtDea.Text, g.dtotamt.Text, g.dnetamt.Text, g.dScf.Text})
            ' 60 of the 100 allotted was lifted, so the excess is 0 and the short is 100 − 60 =
            ' 40, shown with five decimals.
            Assert.Equal({"1", "60.00000", "0.00000", "40.00000"}, {g.co.Text, g.totqty11.Text, g.excqty11.Text, g.shoqty11.Text})
            ' 100000 was paid against a net of 198500, so the short is 98500 and the excess is 0.
            Assert.Equal({"1", "100000.00", "0.00", "98500.00"}, {g.co2.Text, g.depoTotPaid.Text, g.depoExcPaid.Text, g.depoShoPaid.Text})
        End Using
    End Sub

    <Fact>
    Public Sub DeleteDoRemovesItsLiftingsAndDepositsAndTakesBackReceived()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Deposit(f, "SBI", "C1", "100")
            ' Button13 deletes the D.O. together with its liftings and deposits.
            Ui.Click(f.Button13)
            Assert.Contains(" Successfully D.O. Deleted.", dlg.Messages)
            For Each tbl As String In New String() {"DoMaster", "DoQtyLifted", "DoAmtDeposit"}
                Assert.Equal(0L, CLng(db.Scalar("select count(*) from " & tbl)))
            Next
            ' The 60 added to that day's Received is subtracted again. The row stays with 0 rather
            ' than being removed.
            Assert.Equal(0.0, Received(db, "03-05-2025"))
            Assert.Equal("", f.dNo.Text)
            ' A second delete finds no D.O. and only reports it.
            Ui.Click(f.Button13)
            Assert.Contains("D.O. not Exist.", dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SaveLiftingAddsToReceivedAndListsExcessTotals()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "70")
            ' Two liftings on the same day add up in that day's Received: 70 + 45.5 = 115.5.
            Lift(f, 3, "WB02", "45.5")
            Assert.Equal(2L, CLng(db.Scalar("select count(*) from DoQtyLifted where DOno='D1' and LiftDate='03-05-2025'")))
            Assert.Equal(115.5, Received(db, "03-05-2025"))
            ' 115.5 was lifted against 100 allotted, so the excess is 15.5 and the short stays 0.
            Assert.Equal({"2", "115.50000", "15.50000", "0.00000"}, {f.co.Text, f.totqty11.Text, f.excqty11.Text, f.shoqty11.Text})
            ' The grid is bound to a DataSet whose lift table holds the D.O.'s liftings.
            Assert.Equal(2, CType(f.dg1.DataSource, DataSet).Tables("lift").Rows.Count)
            ' Saving a lifting with a new truck number adds that number to the truck list.
            Assert.Contains("WB02", f.ltno.Items.Cast(Of Object).Select(Function(x) x.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub LiftingRules()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            ' A lifting before the D.O. is saved is refused.
            Lift(f, 3, "WB01", "10")
            Assert.Contains("D.O. not Exist. Save the D.O. First.", dlg.Messages)
            Ui.Click(f.Button14)
            Lift(f, 3, "", "10")
            ' An empty truck and a non-numeric quantity both give the message that starts with
            ' Empty Truck No., so it is counted twice.
            Lift(f, 3, "WB01", "ten")
            Assert.Equal(2, dlg.Messages.Where(Function(m) m.StartsWith("Empty Truck No.")).Count)
            ' With no grid row picked, ldelete and lupdate each refuse.
            Ui.Click(f.ldelete)
            Ui.Click(f.lupdate)
            Assert.Equal(2, dlg.Messages.Where(Function(m) m = "Select a Lifting Entry in the List First.").Count)
            Assert.Equal(0L, CLng(db.Scalar("select count(*) from DoQtyLifted")))
            ' None of the refused attempts created a Received row for that day.
            Assert.Null(Received(db, "03-05-2025"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateAndDeleteAPickedLiftingMoveReceived()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Lift(f, 4, "WB02", "30")
            ' Clicking grid row 0 loads the first lifting back into the panel and makes it the one
            ' that lupdate and ldelete act on.
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"03-05-2025", "WB01", "60"}, {f.ldat.Text, f.ltno.Text, f.lqty11.Text})
            f.ldat.Value = New Date(2025, 5, 4)
            f.lqty11.Text = "50"
            ' The lifting moves to the 4th with 50. Its 60 comes off the 3rd, leaving 0, and 50 is
            ' added to the 4th, which already held 30, giving 80.
            Ui.Click(f.lupdate)
            Assert.Equal(0.0, Received(db, "03-05-2025"))
            Assert.Equal(80.0, Received(db, "04-05-2025"))
            Assert.Equal({"2", "80.00000", "0.00000", "20.00000"}, {f.co.Text, f.totqty11.Text, f.excqty11.Text, f.shoqty11.Text})
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 1))
            Assert.Equal("WB02", f.ltno.Text)
            ' Deleting WB02 takes its 30 off the 4th: 80 − 30 = 50.
            Ui.Click(f.ldelete)
            Assert.Equal(50.0, Received(db, "04-05-2025"))
            Assert.Equal({"WB01"}, db.Query("select Truck from DoQtyLifted").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
            ' One lifting of 50 is left, so the short is 100 − 50 = 50.
            Assert.Equal({"1", "50.00000", "50.00000"}, {f.co.Text, f.totqty11.Text, f.shoqty11.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ShowLiftedByTruckListsItsLiftings()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Lift(f, 4, "WB02", "30")
            f.ltno.Text = "WB02"
            ' Button1 lists only the liftings of the truck in ltno. Its total shows as entered,
            ' without five decimals.
            Ui.Click(f.Button1)
            Assert.Equal({"1", "30"}, {f.co.Text, f.totqty11.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SaveDepositsListsPaidExcessAndShort()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Deposit(f, "SBI", "C1", "150000")
            ' 150000 paid against a net of 198500 leaves 48500 short.
            Assert.Equal({"1", "150000.00", "0.00", "48500.00"}, {f.co2.Text, f.depoTotPaid.Text, f.depoExcPaid.Text, f.depoShoPaid.Text})
            ' Checking r1 makes the deposit a cash one: the cheque box is set to Cash and
            ' disabled.
            f.r1.Checked = True
            Assert.Equal("Cash", f.depoche.Text)
            Assert.False(f.depoche.Enabled)
            Deposit(f, "SBI", "Cash", "50000")
            ' 200000 paid against 198500 gives an excess of 1500 and a short of 0.
            Assert.Equal({"2", "200000.00", "1500.00", "0.00"}, {f.co2.Text, f.depoTotPaid.Text, f.depoExcPaid.Text, f.depoShoPaid.Text})
            Assert.Equal({"C1", "Cash"}, db.Query("select ChequeNo from DoAmtDeposit order by AmtDeposit desc").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub DepositRules()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            ' Deposits are refused until the D.O. is saved.
            Deposit(f, "SBI", "C1", "100")
            Assert.Contains("D.O. not Exist. Save the D.O. First.", dlg.Messages)
            Ui.Click(f.Button14)
            ' An empty amount is refused with the same message used for an empty bank name or
            ' cheque number.
            Deposit(f, "SBI", "C1", "")
            Assert.Contains("Empty Bank Name / Cheque No. or Invalid Amount.", dlg.Messages)
            ' Button7 (update) and Button8 (delete) each need a deposit picked in the grid.
            Ui.Click(f.Button7)
            Ui.Click(f.Button8)
            Assert.Equal(2, dlg.Messages.Where(Function(m) m = "Select a Deposit in the List First.").Count)
            Assert.Equal(0L, CLng(db.Scalar("select count(*) from DoAmtDeposit")))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateAndDeleteAPickedDeposit()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Deposit(f, "SBI", "C1", "1000")
            Deposit(f, "UBI", "C2", "2000")
            ' Row 1 holds the UBI deposit, and clicking it loads the deposit into the panel.
            Ui.Raise(f.dg2, "CellClick", New DataGridViewCellEventArgs(0, 1))
            Assert.Equal({"UBI", "C2", "2000"}, {f.depoban.Text, f.depoche.Text, f.depoAmt.Text})
            f.depoAmt.Text = "2500"
            ' The update changes it to 2500, so the total becomes 1000 + 2500 = 3500.
            Ui.Click(f.Button7)
            Assert.Equal("3500.00", f.depoTotPaid.Text)
            Ui.Raise(f.dg2, "CellClick", New DataGridViewCellEventArgs(0, 0))
            ' Deleting row 0, the SBI deposit of 1000, leaves only UBI with 2500.
            Ui.Click(f.Button8)
            Assert.Equal({"UBI", "C2", "2500"}, db.Query("select BankName,ChequeNo,AmtDeposit from DoAmtDeposit").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            ' The short is the net 198500 − 2500 = 196000.
            Assert.Equal({"1", "2500.00", "196000.00"}, {f.co2.Text, f.depoTotPaid.Text, f.depoShoPaid.Text})
            f.dNo.Text = "D1"
            ' Button10 reloads the deposits of the D.O. typed in dNo.
            Ui.Click(f.Button10)
            Assert.Equal("1", f.co2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReportsShowWhatWasEntered()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            ' This lifting is on the 20th, which lies past dp2.
            Lift(f, 20, "WB02", "30")
            Deposit(f, "SBI", "C1", "1000")
            f.dp1.Value = New Date(2025, 5, 1)
            f.dp2.Value = New Date(2025, 5, 10)
            ' doSumm shows one row for the single D.O.
            Ui.Click(f.doSumm)
            Assert.Equal("1", f.co.Text)
            ' doDetail lists both liftings, 60 + 30 = 90, including the one past dp2.
            Ui.Click(f.doDetail)
            Assert.Equal({"2", "90"}, {f.co.Text, f.totqty11.Text})
            ' Button2, CommLifted and godown each count only the lifting inside the range: 60.
            Ui.Click(f.Button2)
            Assert.Equal({"1", "60"}, {f.co.Text, f.totqty11.Text})
            Ui.Click(f.CommLifted)
            Assert.Equal({"1", "60"}, {f.co.Text, f.totqty11.Text})
            Ui.Click(f.godown)
            Assert.Equal({"1", "60"}, {f.co.Text, f.totqty11.Text})
            ' LiftingMonth again counts both liftings: 90.
            Ui.Click(f.LiftingMonth)
            Assert.Equal({"2", "90"}, {f.co.Text, f.totqty11.Text})
            f.dNo.Text = "D1"
            ' Button4 lists the D.O. typed in dNo in the cha table. co reads 2, and the first row
            ' carries the deposit of 1000.
            Ui.Click(f.Button4)
            Assert.Equal("2", f.co.Text)
            Assert.Equal("1000", CType(f.dg1.DataSource, DataSet).Tables("cha").Rows(0)("AmtDeposit").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub SchemewiseDisplayFillsDoMasterTempForBothPrints()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            ' Printing before the scheme report is displayed is refused.
            Ui.Click(f.schemePrint)
            Assert.Contains("At First Display Report. Then Print.", dlg.Messages)
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Dim g = Panel("D2")
            ' D2's date lies outside dp1–dp2, so D2 is left out of the report even though it has a
            ' lifting inside the range.
            g.ddat.Value = New Date(2025, 7, 1)
            Ui.Click(g.Button14)
            Lift(g, 4, "WB02", "30")
            g.dp1.Value = New Date(2025, 5, 1)
            g.dp2.Value = New Date(2025, 5, 31)
            ' The total is what was lifted against the period's D.O.s (D1: 60 of 100 allotted).
            Ui.Click(g.scheme)
            Assert.Equal({"1", "60"}, {g.co.Text, g.totqty11.Text})
            ' scheme also writes the listed D.O.s to DoMasterTemp, and both prints read from it.
            Assert.Equal("D1", db.Scalar("select DOno from DoMasterTemp"))
            For Each btn As Button In New Button() {g.schemePrint, g.schemePrintAmt}
                Ui.Click(btn)
                ' Each print opens its own SaleReg_PRINT, and the last open one is the one just
                ' made.
                Dim p = Application.OpenForms.OfType(Of SaleReg_PRINT)().Last()
                Dim rep = CType(p.CRV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                Assert.Equal("D1", rep.Data.Rows.Cast(Of DataRow).Single()("DOno"))
                p.Close()
            Next
            ' After the loop ends with schemePrintAmt, type reads schemeAmount.
            Assert.Equal("schemeAmount", type)
            ' D2's order number is read before Button5 so that it can be checked afterwards.
            Dim july = db.Scalar("select SCFSOrderNo from DoMaster where DOno='D2'")
            ' Button5 writes the dp1 – dp2 text into SCFSOrderNo and opens the schemewise rebate
            ' report with one row.
            Ui.Click(g.Button5)
            ' Only the period's D.O. takes the range as its order number.
            Assert.Equal({g.dp1.Text & " - " & g.dp2.Text, july}, {db.Scalar("select SCFSOrderNo from DoMaster where DOno='D1'"), db.Scalar("select SCFSOrderNo from DoMaster where DOno='D2'")})
            Dim q = Application.OpenForms.OfType(Of SaleReg_PRINT)().Last()
            Assert.IsType(Of cr2_SchemewiseRebate)(q.CRV1.ReportSource)
            Assert.Equal(1, CType(q.CRV1.ReportSource, cr2_SchemewiseRebate).Data.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheListAndSumAddsSelectedCells()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f = Panel()
            Ui.Click(f.Button14)
            Lift(f, 3, "WB01", "60")
            Lift(f, 4, "WB02", "30.25")
            ' exp_excel writes the grid to report.xls in the test folder as tab-separated text: a
            ' header of column names, then one line per lifting.
            Ui.Click(f.exp_excel)
            Dim lines = File.ReadAllLines(Path.Combine(db.Folder, "report.xls"))
            Assert.Equal({"DOno", "LiftDate", "LiftTime", "Truck", "QtyLifted", "NoOfBag"}, lines(0).Split(vbTab(0)))
            Assert.Equal(3, lines.Length)
            Assert.Contains("WB02", lines(2))
            f.dg1.ClearSelection()
            ' The QtyLifted cell is selected in both rows.
            f.dg1.Rows(0).Cells(4).Selected = True
            f.dg1.Rows(1).Cells(4).Selected = True
            ' Button3 opens Sum_Display with the count and the sum of the selected cells: 60 +
            ' 30.25 = 90.25.
            Ui.Click(f.Button3)
            Dim s = Application.OpenForms.OfType(Of Sum_Display)().Single()
            Assert.Contains("Total:(2) = 90.25", s.t1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GodownPickShowsItsDistanceAndOtherButtons()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New IndentReg
            f.Show()
            ' Picking FCI_A fills dScf with 12 from its RateGodown row.
            f.dGod.SelectedItem = "FCI_A"
            Assert.Equal("12", f.dScf.Text)
            ' Button16 opens SetOpening.
            Ui.Click(f.Button16)
            Assert.Single(Application.OpenForms.OfType(Of SetOpening)())
            f.dNo.Text = "X"
            ' Button12 clears the D.O. panel, leaving an empty number, NA in fci and 0.00 as net.
            Ui.Click(f.Button12)
            Assert.Equal({"", "NA", "0.00"}, {f.dNo.Text, f.fci.Text, f.dnetamt.Text})
            ' Button9 closes the form.
            Ui.Click(f.Button9)
            Assert.Empty(Application.OpenForms.OfType(Of IndentReg)())
        End Using
    End Sub
End Class
