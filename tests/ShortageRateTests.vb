Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Shortage, NonShortage, TransWithDistri and RateChange: one test per job, then the rules.</summary>
Public Class ShortageRateTests

    ''' <summary>
    ''' Column layout of every per-commodity stock table, in the order the positional inserts below
    ''' rely on. SDate holds dd-MM-yyyy text, so each value inserted must list these ten fields in
    ''' this order.
    ''' </summary>
    Private Const Table As String = "(SDate Text, Opening Number, Received Number, Sale Number, Shortage Number, Closing Number, InTransfer Number, FromCommo Text, OutTransfer Number, ToCommo Text)"

    ''' <summary>A commodity as SetOpening/NonSetOpening create it: its list row, its own table and opening row.</summary>
    Private Shared Sub Commodity(db As TestDb, c As String, Optional non As Boolean = False)
        If non Then
            ' A non-PDS commodity gets its list row in NonCommo with the unit 'Kg', which the
            ' NonShortage form later shows in uni.
            db.Exec("insert into NonCommo values(?,10,100,'01-04-2025','Kg')", c)
        Else
            db.Exec("insert into Commo values(?,20,100,'01-04-2025')", c)
        End If
        db.Exec("CREATE TABLE [" & c & "]" & Table)
        ' The opening row is dated 01-04-2025 with Opening 100 and every movement column zero.
        ' Later asserts check that saves on that date keep the 100.
        db.Exec("insert into [" & c & "] values('01-04-2025',100,0,0,0,0,0,'',0,'')")
    End Sub

    ''' <summary>
    ''' Looks up a day's row by its text date. It gives Nothing when no row matches, so an assert
    ''' that indexes the result fails with a null reference rather than an equality failure.
    ''' </summary>
    Private Shared Function Row(db As TestDb, c As String, dat As String) As DataRow
        Dim t = db.Query("select * from [" & c & "] where SDate=?", dat)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0))
    End Function

    Private Shared Function Report() As ReportDocument
        ' Takes the most recently opened SaleReg_PRINT form and casts its viewer's report source.
        ' Last throws if no such form is open, so it must be called after the print or bill button
        ' has run.
        Return CType(Application.OpenForms.OfType(Of SaleReg_PRINT).Last().CRV1.ReportSource, ReportDocument)
    End Function

    ''' <summary>Opens a form as the program does, through MainMenu's menu item (MainMenu is not shown).</summary>
    Private Shared Function Opened(Of T As Form)(item As Func(Of MainMenu, ToolStripItem)) As T
        ' A fresh MainMenu is built for each call, and only the item's Click event is raised. The
        ' result is the newest open form of type T, because Last picks the one the click just
        ' showed.
        Ui.Raise(item(New MainMenu), "Click")
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Function Cell(row As Integer) As DataGridViewCellEventArgs
        ' Column 0 of the given grid row; the CellClick handlers under test are driven only by the
        ' row index.
        Return New DataGridViewCellEventArgs(0, row)
    End Function

    ' ---------- Shortage ----------

    Private Shared Function ShortageOf(db As TestDb) As Shortage
        Commodity(db, "RICE")
        ' Goes through the menu, not New Shortage, so the form is set up the way the program opens
        ' it.
        Dim f = Opened(Of Shortage)(Function(m) m.ShortageHandleToolStripMenuItem)
        f.cnam.Text = "RICE"
        Return f
    End Function

    <Fact>
    Public Sub ShortageSaveSetsTheDaysRowAndAddsANewDate()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = ShortageOf(db)
            ' The first save falls on the existing opening date; the second falls on a date with
            ' no row yet.
            f.sdat.Value = New Date(2025, 4, 1) : f.qty11.Text = "2.5"
            Ui.Click(f.save)
            f.sdat.Value = New Date(2025, 4, 5) : f.qty11.Text = "1"
            Ui.Click(f.save)
            ' The existing row keeps Opening 100 and only gains the shortage, so saving updates
            ' that row rather than replacing it.
            Assert.Equal({100.0, 2.5}, {Row(db, "RICE", "01-04-2025")("Opening"), Row(db, "RICE", "01-04-2025")("Shortage")})
            ' The 05-04-2025 row did not exist, so it is inserted with Opening 0 and the shortage
            ' 1. That gives two rows in all.
            Assert.Equal({0.0, 1.0}, {Row(db, "RICE", "05-04-2025")("Opening"), Row(db, "RICE", "05-04-2025")("Shortage")})
            Assert.Equal(2.0, db.Scalar("select count(*) from RICE"))
            Assert.Equal("1", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShortageMakeZeroClearsTheDaysShortage()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = ShortageOf(db)
            ' Sets the shortage on every row, which here is just the opening row, so makeZero has
            ' something to clear.
            db.Exec("update RICE set Shortage=3")
            f.sdat.Value = New Date(2025, 4, 1)
            Ui.Click(f.makeZero)
            Assert.Equal(0.0, Row(db, "RICE", "01-04-2025")("Shortage"))
            Assert.Equal(100.0, Row(db, "RICE", "01-04-2025")("Opening"))
        End Using
    End Sub

    <Fact>
    Public Sub ShortageShowListsTheRowsByDateWithTheTotal()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = ShortageOf(db)
            ' Dates are text. '10-04-2025' sorts after '02-05-2025' as a string but comes before
            ' it as a date.
            db.Exec("insert into RICE values('10-04-2025',0,0,0,1.25,0,0,'',0,'')")
            db.Exec("insert into RICE values('02-05-2025',0,0,0,0.5,0,0,'',0,'')")
            db.Exec("update RICE set Shortage=2 where SDate='01-04-2025'")
            Ui.Click(f.shows)
            Dim t = CType(f.dg1.DataSource, DataSet).Tables("cha")
            ' The expected order follows calendar date, not string order, so the listing sorts by
            ' the real date. The total is 2 + 1.25 + 0.5 = 3.75.
            Assert.Equal({"01-04-2025", "10-04-2025", "02-05-2025"}, t.Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString))
            Assert.Equal("3.75", f.totqty11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShortageRowPickLoadsDateAndQuantity()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = ShortageOf(db)
            db.Exec("insert into RICE values('10-04-2025',0,0,0,1.25,0,0,'',0,'')")
            Ui.Click(f.shows)
            ' With rows in date order, index 1 is the 10-04-2025 row inserted above, after the
            ' 01-04-2025 opening row.
            Ui.Raise(f.dg1, "CellClick", Cell(1))
            Assert.Equal("10-04-2025", f.sdat.Text)
            Assert.Equal(1.25, CDbl(f.qty11.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ShortageRefusesACommodityWithoutItsTable()
        Using db As New TestDb, dlg As New Dialogs
            ' WHEAT gets a Commo row but no stock table, and the form is created directly rather
            ' than from the menu.
            db.Exec("insert into Commo values('WHEAT',20,100,'01-04-2025')")
            Dim f As New Shortage
            f.Show()
            f.cnam.Text = "WHEAT" : f.qty11.Text = "1"
            Ui.Click(f.save)
            ' A listed commodity without its table gives the "no Opening Balance" message. A name
            ' in neither place, SALT, gives "is not Created".
            Assert.Contains("has no Opening Balance", dlg.Text)
            f.cnam.Text = "SALT"
            Ui.Click(f.save)
            Assert.Contains("SALT is not Created", dlg.Text)
        End Using
    End Sub

    ' ---------- NonShortage ----------

    Private Shared Function NonShortageOf(db As TestDb) As NonShortage
        Commodity(db, "SOAP", True)
        ' The NonShortage form reads its commodity list from NonCommo, so it is chosen through
        ' SelectedItem rather than by typing text.
        Dim f = Opened(Of NonShortage)(Function(m) m.ToolStripMenuItem4)
        f.cnam.SelectedItem = "SOAP"
        Return f
    End Function

    <Fact>
    Public Sub NonShortageSaveSetsTheDaysRowAndShowsTheUnit()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonShortageOf(db)
            ' Choosing the commodity alone fills the unit from NonCommo, before any save.
            Assert.Equal("Kg", f.uni.Text)
            f.sdat.Value = New Date(2025, 4, 1) : f.qty21.Text = "4"
            Ui.Click(f.save)
            f.sdat.Value = New Date(2025, 4, 6) : f.qty21.Text = "1.5"
            Ui.Click(f.save)
            Assert.Equal({100.0, 4.0}, {Row(db, "SOAP", "01-04-2025")("Opening"), Row(db, "SOAP", "01-04-2025")("Shortage")})
            ' The 06-04-2025 row is new, so as with Shortage it is inserted rather than added to
            ' the opening row.
            Assert.Equal(1.5, Row(db, "SOAP", "06-04-2025")("Shortage"))
        End Using
    End Sub

    <Fact>
    Public Sub NonShortageMakeZeroClearsTheDaysShortage()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonShortageOf(db)
            db.Exec("update SOAP set Shortage=3")
            f.sdat.Value = New Date(2025, 4, 1)
            Ui.Click(f.makeZero)
            Assert.Equal(0.0, Row(db, "SOAP", "01-04-2025")("Shortage"))
        End Using
    End Sub

    <Fact>
    Public Sub NonShortageShowTotalsAndRowPickLoads()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = NonShortageOf(db)
            db.Exec("insert into SOAP values('03-04-2025',0,0,0,1.5,0,0,'',0,'')")
            db.Exec("update SOAP set Shortage=2.25 where SDate='01-04-2025'")
            Ui.Click(f.shows)
            ' co shows the number of listed rows, two here. The total is 2.25 + 1.5 = 3.75.
            Assert.Equal("2", f.co.Text)
            Assert.Equal("3.75", f.totqty21.Text)
            Ui.Raise(f.dg1, "CellClick", Cell(1))
            Assert.Equal("03-04-2025", f.sdat.Text)
            ' The quantity box gets the stored value as text, "1.5", unlike the Shortage test,
            ' which compares it as a number.
            Assert.Equal("1.5", f.qty21.Text)
        End Using
    End Sub

    ' ---------- TransWithDistri ----------

    ''' <summary>The form as MainMenu opens it: r1 = sale to, r2 = purchase from another distributor.</summary>
    Private Shared Function Transfer(db As TestDb, sale As Boolean, day As Integer, qty As String) As TransWithDistri
        ' The menu item chosen sets the direction: the transfer-to item checks r1 (sale), the
        ' receive item leaves it unchecked. The assert on the next line checks that.
        Dim f = Opened(Of TransWithDistri)(Function(m) If(sale, m.TransferToOtherDistributorToolStripMenuItem, m.ReceiveFromOtherDistributorToolStripMenuItem))
        Assert.Equal(sale, f.r1.Checked)
        f.tdat.Value = New Date(2025, 4, day)
        f.cnamF.Text = "RICE" : f.disNa.Text = "KALI TRADERS" : f.Ono.Text = "O/7"
        ' The amount is filled as qty × 10, so "3" gives "30", matching the rate of 10.
        f.qty11.Text = qty : f.rat.Text = "10" : f.amt.Text = CStr(CDbl(qty) * 10)
        f.ctno.Text = "WB-01" : f.tco.Text = "50" : f.rema.Text = "ok" : f.add.Text = "Burdwan"
        Return f
    End Function

    <Fact>
    Public Sub TransferSaleAddsOutTransferToTheDaysRowAndRecordsIt()
        Using db As New TestDb, dlg As New Dialogs
            Commodity(db, "RICE")
            Dim f = Transfer(db, True, 1, "3")
            ' With TransferDtoD empty, the form proposes transfer number 1 before anything is
            ' saved.
            Assert.Equal("1", f.tranNo.Text)
            Ui.Click(f.lsave)
            Dim r = Row(db, "RICE", "01-04-2025")
            ' A sale adds to OutTransfer and writes the distributor into ToCommo on the day's
            ' existing row. InTransfer and the opening 100 stay unchanged.
            Assert.Equal({"3", "KALI TRADERS", "0", "100"}, {r("OutTransfer").ToString, r("ToCommo").ToString, r("InTransfer").ToString, r("Opening").ToString})
            Dim t = db.Query("select * from TransferDtoD")
            ' TransferDtoD columns in order: number, type ('sal' for a sale), date, order no,
            ' distributor, commodity, quantity, rate, amount, ctno, tco, remarks, address.
            Assert.Equal({"1", "sal", "01-04-2025", "O/7", "KALI TRADERS", "RICE", "3", "10", "30", "WB-01", "50", "ok", "Burdwan"},
                         t.Rows(0).ItemArray.Select(Function(x) x.ToString))
            Assert.Equal("1", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransferPurchaseAddsInTransferOnANewDate()
        Using db As New TestDb, dlg As New Dialogs
            Commodity(db, "RICE")
            Dim f = Transfer(db, False, 3, "4")
            Ui.Click(f.lsave)
            Dim r = Row(db, "RICE", "03-04-2025")
            ' A purchase on a day with no row inserts one with Opening 0, fills InTransfer and
            ' FromCommo, and is recorded with type 'rec'.
            Assert.Equal({"4", "KALI TRADERS", "0", "0"}, {r("InTransfer").ToString, r("FromCommo").ToString, r("OutTransfer").ToString, r("Opening").ToString})
            Assert.Equal("rec", db.Scalar("select TranType from TransferDtoD"))
        End Using
    End Sub

    <Fact>
    Public Sub TransferSaleThatCannotBeRecordedLeavesTheDaysRowAlone()
        Using db As New TestDb, dlg As New Dialogs
            Commodity(db, "RICE")
            Dim f = Transfer(db, True, 1, "3")
            ' An empty rate makes the record insert fail. The asserts show the commodity row is
            ' not touched either, so neither table is left half-updated.
            f.rat.Text = ""
            Ui.Click(f.lsave)
            Assert.Equal({"0", ""}, {Row(db, "RICE", "01-04-2025")("OutTransfer").ToString, Row(db, "RICE", "01-04-2025")("ToCommo").ToString})
            Assert.Equal(0L, db.Scalar("select count(*) from TransferDtoD"))
        End Using
    End Sub

    <Fact>
    Public Sub TransferSaleTwiceOnADayAddsUp()
        Using db As New TestDb, dlg As New Dialogs
            Commodity(db, "RICE")
            Ui.Click(Transfer(db, True, 1, "3").lsave)
            Dim f = Transfer(db, True, 1, "2")
            ' After one saved transfer the next number offered is 2. The day's OutTransfer then
            ' adds up to 3 + 2 = 5.
            Assert.Equal("2", f.tranNo.Text)
            Ui.Click(f.lsave)
            Assert.Equal(5.0, Row(db, "RICE", "01-04-2025")("OutTransfer"))
        End Using
    End Sub

    <Fact>
    Public Sub TransferShowListsByDateWithTheTotal()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into TransferDtoD values(1,'sal','09-04-2025','','A','RICE',2.5,0,0,'',0,'','')")
            db.Exec("insert into TransferDtoD values(2,'rec','02-04-2025','','B','RICE',1,0,0,'',0,'','')")
            Dim f As New TransWithDistri
            f.Show()
            Ui.Click(f.lshow)
            Assert.Equal("2", f.co.Text)
            ' The total is 2.5 + 1 = 3.5, shown to five decimals. Row 0 is transfer 2, whose date,
            ' 02-04, is earlier, so the list is in date order and not in number order.
            Assert.Equal("3.50000", f.totqty11.Text)
            Assert.Equal(2.0, CType(f.dg1.DataSource, DataSet).Tables("cha").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub TransferRowPickLoadsTheTransfer()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into TransferDtoD values(4,'rec','02-04-2025','O/9','B','RICE',1,8,8,'V1',5,'r','Asansol')")
            Dim f As New TransWithDistri
            ' r1 is checked before showing so the test can see the row pick switch it. Picking a
            ' 'rec' row must check r2.
            f.r1.Checked = True
            f.Show()
            Ui.Click(f.lshow)
            Ui.Raise(f.dg1, "CellClick", Cell(0))
            Assert.True(f.r2.Checked)
            Assert.Equal({"4", "02-04-2025", "O/9", "B", "RICE", "1", "8", "V1", "Asansol"},
                         {f.tranNo.Text, f.tdat.Text, f.Ono.Text, f.disNa.Text, f.cnamF.Text, f.qty11.Text, f.amt.Text, f.ctno.Text, f.add.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TransferDeleteReversesTheCommodityRow()
        Using db As New TestDb, dlg As New Dialogs
            Commodity(db, "RICE")
            Ui.Click(Transfer(db, True, 1, "3").lsave)
            Ui.Click(Transfer(db, False, 1, "4").lsave)
            ' The third form only supplies fields. Setting tranNo to 1 picks the first sale for
            ' ldelete.
            Dim f = Transfer(db, True, 1, "3")
            f.tranNo.Text = "1"
            Ui.Click(f.ldelete)
            Dim r = Row(db, "RICE", "01-04-2025")
            ' Deleting sale 1 puts OutTransfer back to 0 and clears ToCommo. The purchase's
            ' InTransfer of 4 stays, and only TransferDtoD row 2 remains.
            Assert.Equal({"0", "", "4"}, {r("OutTransfer").ToString, r("ToCommo").ToString, r("InTransfer").ToString})
            Assert.Equal({2.0}, db.Query("select TranNo from TransferDtoD").Rows.Cast(Of DataRow).Select(Function(x) x(0)))
        End Using
    End Sub

    <Fact>
    Public Sub TransferPrintGivesTheSaleToTheReport()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into TransferDtoD values(1,'sal','02-04-2025','O/9','B','RICE',1,8,8,'V1',5,'r','Asansol')")
            db.Exec("insert into TransferDtoD values(2,'sal','03-04-2025','O/9','C','WHEAT',2,8,16,'V1',5,'r','Asansol')")
            Dim f As New TransWithDistri
            f.r1.Checked = True
            f.Show()
            ' Only the transfer whose number is in tranNo is printed, so the report data holds
            ' just distributor C from transfer 2.
            f.tranNo.Text = "2"
            Ui.Click(f.print)
            Assert.IsType(Of TransferDistributor)(Report())
            Assert.Equal({"C"}, Report().Data.Rows.Cast(Of DataRow).Select(Function(x) x("Distributor").ToString))
            ' With r2 (purchase) checked, printing is refused with a "not applicable" message
            ' instead of a report.
            f.r2.Checked = True
            Ui.Click(f.print)
            Assert.Contains("not applicable", dlg.Text)
        End Using
    End Sub

    ' ---------- RateChange ----------

    Private Shared Function Rates(db As TestDb) As RateChange
        ' Two dealers, so that after rating dealer 1 the unrated list holds exactly dealer 2. The
        ' one DoMaster row gives the godown list its only entry, FCI KALNA.
        db.Exec("insert into dealer values('1','BLK','ASHA STORE','Kalna','','')")
        db.Exec("insert into dealer values('2','BLK','BINA STORE','Katwa','','')")
        db.Exec("insert into DoMaster(DOno,GoDown,Commodity) values('D1','FCI KALNA','RICE')")
        Return Opened(Of RateChange)(Function(m) m.ChangeRateToolStripMenuItem)
    End Function

    <Fact>
    Public Sub DealerRateSaveStoresItAndShowsTheRatedDealers()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rates(db)
            f.dcod.Text = "1" : f.ddi.Text = "12" : f.draF.Text = "5" : f.draL.Text = "1" : f.draU.Text = "2"
            Ui.Click(f.dSAVE)
            ' The first five RateDealer columns take the dealer code, distance, freight, loading
            ' and unloading values as typed.
            Assert.Equal({"1", "12", "5", "1", "2"}, db.Query("select * from RateDealer").Rows(0).ItemArray.Take(5).Select(Function(x) x.ToString))
            Assert.Equal("1", f.co.Text)
            Ui.Click(f.dSAVE)
            ' A second save for the same dealer code is refused rather than adding a duplicate
            ' row.
            Assert.Contains("Dealer Data Already Exist.", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DealerRateUpdateReplacesTheRow()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rates(db)
            db.Exec("insert into RateDealer values('1',12,5,1,2,'01-04-2025','')")
            f.dcod.Text = "1" : f.ddi.Text = "30" : f.draF.Text = "6" : f.draL.Text = "1" : f.draU.Text = "2"
            ' ddele writes the new values over the dealer's existing rate. The query afterwards
            ' finds one row with distance 30 and freight 6.
            Ui.Click(f.ddele)
            Dim t = db.Query("select DealerCode, Distance, FreightRate from RateDealer")
            Assert.Equal({"1", "30", "6"}, t.Rows.Cast(Of DataRow).SelectMany(Function(x) x.ItemArray.Select(Function(v) v.ToString)))
        End Using
    End Sub

    <Fact>
    Public Sub RateUpdateThatTheDatabaseRefusesKeepsTheOldRate()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rates(db)
            db.Exec("insert into RateDealer values('1',12,5,1,2,'01-04-2025','')")
            db.Exec("insert into RateGodown values('FCI KALNA',20,7,1,1,'01-04-2025')")
            ' As Access does, the loading rate (a Number column) refuses text.
            Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(db.Folder, "Distributor.mdb"))
                c.Open()
                For Each rateTable In {"RateDealer", "RateGodown"}
                    ' The trigger fires only on insert and aborts when LoadingRate arrives as
                    ' text, which the empty draL and graL boxes produce.
                    Call New Mono.Data.Sqlite.SqliteCommand("create trigger " & rateTable & "Number before insert on " & rateTable & " when typeof(new.LoadingRate)='text' begin select raise(abort, 'Data type mismatch in criteria expression.'); end", c).ExecuteNonQuery()
                Next
            End Using
            f.dcod.Text = "1" : f.ddi.Text = "30" : f.draF.Text = "6" : f.draL.Text = "" : f.draU.Text = "2"
            Ui.Click(f.ddele)
            f.gna.Text = "FCI KALNA" : f.gdi.Text = "25" : f.graF.Text = "7" : f.graL.Text = "" : f.graU.Text = "1"
            Ui.Click(f.gdele)
            ' Each button reports the refusal once, as "Check Selection.". The distances still
            ' read 12 and 20, so a refused replacement leaves the earlier row in place.
            Assert.Equal({"Check Selection.", "Check Selection."}, dlg.Messages)
            Assert.Equal("12", db.Scalar("select Distance from RateDealer where DealerCode='1'").ToString)
            Assert.Equal("20", db.Scalar("select Distance from RateGodown").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub DealerRateShowPickAndUnratedList()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rates(db)
            db.Exec("insert into RateDealer values('1',12,5,1,2,'01-04-2025','')")
            ' Selecting a dealer code fills the name from dealer and the distance and freight from
            ' RateDealer, with no button click.
            f.dcod.SelectedItem = "1"
            Assert.Equal({"ASHA STORE", "12", "5"}, {f.dnam.Text, f.ddi.Text, f.draF.Text})
            Ui.Click(f.ddisp)
            Ui.Raise(f.dg1, "CellClick", Cell(0))
            Assert.Equal({"1", "Kalna", "2"}, {f.dcod.Text, f.dadd.Text, f.draU.Text})
            ' Button2 lists dealers with no RateDealer row. Dealer 1 is rated, so only dealer 2 is
            ' listed.
            Ui.Click(f.Button2)
            Assert.Equal({"2"}, CType(f.dg1.DataSource, DataSet).Tables("cha").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString))
        End Using
    End Sub

    <Fact>
    Public Sub GodownRateSaveUpdateShowAndPick()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rates(db)
            ' The godown list is filled from DoMaster's GoDown column when the form opens.
            Assert.Equal({"FCI KALNA"}, f.gna.Items.Cast(Of Object).Select(Function(x) x.ToString))
            Ui.Click(f.Button3)
            ' Button3 counts godowns without a rate: one before the save, none after.
            Assert.Equal("1", f.co2.Text)
            f.gna.Text = "FCI KALNA" : f.gdi.Text = "20" : f.graF.Text = "7" : f.graL.Text = "1" : f.graU.Text = "1"
            Ui.Click(f.gsave)
            f.gdi.Text = "25"
            ' gdele replaces the godown's rate, so the single RateGodown row now has distance 25.
            Ui.Click(f.gdele)
            Assert.Equal({"FCI KALNA", "25", "7"}, db.Query("select * from RateGodown").Rows.Cast(Of DataRow).SelectMany(Function(x) {x(0).ToString, x(1).ToString, x(2).ToString}))
            Ui.Click(f.Button3)
            Assert.Equal("0", f.co2.Text)
            ' refre is clicked before gdisp, and the list is then picked at row 0 to load the
            ' saved 25 and 7 back into the boxes.
            Ui.Click(f.refre)
            Ui.Click(f.gdisp)
            Ui.Raise(f.dg2, "CellClick", Cell(0))
            Assert.Equal({"FCI KALNA", "25", "7"}, {f.gna.Text, f.gdi.Text, f.graF.Text})
        End Using
    End Sub

    ' Rebate: dealers at 5, 12, 30 and 50 km (slab rates 0, 4.80, 18.00, 27.60 capped), each with
    ' 10 RICE and 5 WHEAT in Apr.2025; dealer 2 also 2 RKSY_RICE and 1 SUGAR.
    Private Shared Function Rebate(db As TestDb) As RateChange
        ' Distances for dealers 1 to 4, in order. Dealer d gets km(d - 1), memo number 20250000 +
        ' d and the month Apr.2025.
        Dim km = {5, 12, 30, 50}
        For d = 1 To 4
            db.Exec("insert into dealer values(?,'BLK',?,'Addr','','')", CStr(d), "DEALER" & d)
            db.Exec("insert into RateDealer values(?,?,0,0,0,'01-04-2025','')", CStr(d), km(d - 1))
            db.Exec("insert into MemoMaster values(?,'05-04-2025','Apr.2025','1',?,'BLK','','','','','unlock','','','')", 20250000 + d, CStr(d))
            db.Exec("insert into MemoItem values(?,'RICE',10,0,0,0)", 20250000 + d)
            db.Exec("insert into MemoItem values(?,'WHEAT',5,0,0,0)", 20250000 + d)
        Next
        ' Only memo 20250002, dealer 2, carries RKSY_RICE and SUGAR. The RKSY and DO-wise tests
        ' depend on that.
        db.Exec("insert into MemoItem values(20250002,'RKSY_RICE',2,0,0,0)")
        db.Exec("insert into MemoItem values(20250002,'SUGAR',1,0,0,0)")
        Dim f = Opened(Of RateChange)(Function(m) m.RebateBillToolStripMenuItem)
        ' The month text must match the Apr.2025 month stored in MemoMaster.
        f.cMon.Text = "Apr.2025"
        Return f
    End Function

    <Fact>
    Public Sub RebateBillDealerWiseComputesSlabRatesAndPrints()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rebate(db)
            Ui.Click(f.NfsaDealer)
            Dim t = Report().Data
            Assert.IsType(Of RebateBillOrgNew1st)(Report())
            ' Dealer 1, at 5 km, has a slab rate of 0 and is absent from the bill.
            Assert.Equal({"2", "3", "4"}, t.Rows.Cast(Of DataRow).Select(Function(x) x("DealerCode").ToString))
            Assert.Equal({4.8, 18.0, 27.6}, t.Rows.Cast(Of DataRow).Select(Function(x) Math.Round(CDbl(x("TrRatePerQtl")), 5)))
            ' Amount is rate × NFSA quantity, 10 RICE + 5 WHEAT = 15. For example, 4.8 × 15 = 72
            ' and 27.6 × 15 = 414. Values are rounded to five places so the double comparison
            ' holds.
            Assert.Equal({72.0, 270.0, 414.0}, t.Rows.Cast(Of DataRow).Select(Function(x) Math.Round(CDbl(x("Amount")), 5)))
            ' Dealer 2's first commodity line is RICE 10 × 4.8 = 48. TotalQty is 15, so dealer 2's
            ' RKSY_RICE and SUGAR stay out of the NFSA bill.
            Assert.Equal({"RICE", "WHEAT", "10", "48", "15", "NFSA"}, {t.Rows(0)("Com1"), t.Rows(0)("Com2"), t.Rows(0)("Qty1"), t.Rows(0)("Amt1"), t.Rows(0)("TotalQty"), t.Rows(0)("Rem1")}.Select(Function(x) x.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub RebateBillRksyTakesOnlyRksy()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rebate(db)
            Ui.Click(f.NonNfsaDealer)
            Dim t = Report().Data
            Assert.IsType(Of RebateBillOrgRKSYNew1st)(Report())
            ' Only dealer 2 has RKSY_RICE: 2 × 4.8 = 9.6. SUGAR and the NFSA commodities are not
            ' counted, so the bill has one row.
            Assert.Equal({"2", "RKSY_RICE", "2", "9.6", "Non-NFSA"}, {t.Rows(0)("DealerCode"), t.Rows(0)("Com1"), t.Rows(0)("TotalQty"), Math.Round(CDbl(t.Rows(0)("Amount")), 5), t.Rows(0)("Rem1")}.Select(Function(x) x.ToString))
            Assert.Equal(1, t.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RebateBillDoWiseSumsSlabsPerCommodityAndPrints()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Rebate(db)
            db.Exec("insert into DoMaster values('D1','02-04-2025','Apr.2025','FCI','RICE',20,0,0,0,0,0,0,0,0,'','')")
            db.Exec("insert into DoMaster values('D2','03-04-2025','Apr.2025','FCI','RICE',15,0,0,0,0,0,0,0,0,'','')")
            Ui.Click(f.NonNfsaRebate)
            Dim t = Report().Data
            Assert.IsType(Of RebateBillStockNew)(Report())
            Assert.Equal({"RICE", "RKSY_RICE", "WHEAT"}, t.Rows.Cast(Of DataRow).Select(Function(x) x("Commodity").ToString))
            Dim rice = t.Rows(0)
            ' AllotedQty is the two DO rows, 20 + 15 = 35. TotalQty is 10 RICE for each of dealers
            ' 2 to 4, and each slab gets one dealer: 10 × 4.8 = 48, 10 × 18 = 180, 10 × 27.6 =
            ' 276.
            Assert.Equal({35.0, 30.0, 1.0, 10.0, 48.0, 180.0, 276.0}, {"AllotedQty", "TotalQty", "Dealers1", "Qty1", "Amt1", "Amt2", "Amt3"}.Select(Function(c) Math.Round(CDbl(rice(c)), 5)))
            ' RICE 48 + 180 + 276 = 504; RKSY_RICE 2 × 4.8 = 9.6; WHEAT 5 × (4.8 + 18 + 27.6) =
            ' 252.
            Assert.Equal({504.0, 9.6, 252.0}, t.Rows.Cast(Of DataRow).Select(Function(x) Math.Round(CDbl(x("TotalAmt")), 5)))
            ' The sum 504 + 9.6 + 252 = 765.6 appears in words as seven hundred sixty six. Runs of
            ' whitespace are collapsed before comparing.
            Assert.Equal("Seven Hundred Sixty Six Only.", Regex.Replace(rice("Inword").ToString, "\s+", " ").Trim)
            Assert.Equal({"Total NFSA", "Total State Package"}, {rice("Rem1").ToString, t.Rows(1)("Rem1").ToString})
        End Using
    End Sub
End Class
