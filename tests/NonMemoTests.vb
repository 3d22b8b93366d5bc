Imports Xunit

''' <summary>Non-PDS memos: NonSeparMemo (Non-PDS > Memo) and NonCashMemo.</summary>
Public Class NonMemoTests
    ' Two non-PDS commodities with their own daily tables (sold on 05-02-2026: OIL 5, SOAP 3),
    ' and one dealer.
    Private Shared Sub Seed(db As TestDb)
        db.Exec("insert into NonCommo values('OIL',50,0,'01-04-2025','Ltr')")
        db.Exec("insert into NonCommo values('SOAP',10,0,'01-04-2025','Pcs')")
        For Each c In {"OIL", "SOAP"}
            ' Each commodity gets its own daily table, named after it, with the same layout as the
            ' PDS tables. Saving a memo changes its Sale column.
            db.Exec("CREATE TABLE [" & c & "](SDate Text, Opening Number, Received Number, Sale Number, Shortage Number, Closing Number, InTransfer Number, FromCommo Text, OutTransfer Number, ToCommo Text)")
        Next
        ' Sale starts at 5 for OIL and 3 for SOAP, and the tests read every change as an offset
        ' from these values.
        db.Exec("insert into [OIL] values('05-02-2026',100,0,5,0,0,0,'',0,'')")
        db.Exec("insert into [SOAP] values('05-02-2026',100,0,3,0,0,0,'',0,'')")
        ' The dealer row supplies code D1 and block B1, which the memo header copies.
        db.Exec("insert into dealer values('D1','B1','RAM STORES','MAIN ROAD','','')")
    End Sub

    ' A saved NonSeparMemo memo (prefix 2526): 2 OIL and 3 SOAP on 05-02-2026.
    Private Shared Sub SeedMemo(db As TestDb, no As Integer, Optional truck As String = "WB01")
        ' The stored number is 25260000 plus no, and the form shows it as four digits. SeedMemo
        ' writes no Sale, so deletes and updates subtract from the seeded 5 and 3.
        db.Exec("insert into NonMemoMaster values(?,'05-02-2026','Feb.2026','1st','D1','B1','NA',?,'','','unlock','R1','RAM STORES','MAIN ROAD')", 25260000 + no, truck)
        db.Exec("insert into NonMemoItem values(?,'OIL',2,50,100,'Ltr')", 25260000 + no)
        db.Exec("insert into NonMemoItem values(?,'SOAP',3,10,30,'Pcs')", 25260000 + no)
    End Sub

    Private Shared Function Sale(db As TestDb, c As String) As Object
        ' Reads one commodity's Sale on the seed day.
        Return db.Scalar("select Sale from [" & c & "] where SDate='05-02-2026'")
    End Function

    Private Shared Function Grid(g As DataGridView) As DataTable
        ' The grids are bound to a DataSet whose cha table holds the rows.
        Return CType(g.DataSource, DataSet).Tables("cha")
    End Function

    <Fact>
    Public Sub SaveWritesHeaderItemsAndSale()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New NonSeparMemo
            f.Show()
            ' With no memo stored yet, the form offers 0001.
            Assert.Equal("0001", f.cNo.Text)
            f.cdat.Text = "05-02-2026"
            f.cMon.Text = "Feb.2026" : f.cWee.Text = "1st"
            f.dnam.SelectedItem = "RAM STORES"
            f.ctno.Text = "WB01" : f.rema.Text = "R1"
            f.com1.SelectedItem = "OIL" : f.qt1.Text = "2"
            f.com2.SelectedItem = "SOAP" : f.qt2.Text = "3"
            ' 2 × 50 + 3 × 10 = 130.
            Ui.Click(f.calcu)
            ' SAVE writes the header as 25260001 and one item per line with Amount = Qty × Rate.
            ' It adds each quantity to that day's Sale: OIL 5 + 2 = 7 and SOAP 3 + 3 = 6.
            Ui.Click(f.SAVE)
            Dim m = db.Query("select * from NonMemoMaster").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray
            Assert.Equal({"25260001", "05-02-2026", "Feb.2026", "1st", "D1", "B1", "NA", "WB01", "", "", "unlock", "R1", "RAM STORES", "MAIN ROAD"}, m)
            Assert.Equal(2L, db.Scalar("select count(*) from NonMemoItem where MemoNo=25260001 and Amount=Qty*Rate"))
            Assert.Equal(7.0, Sale(db, "OIL"))
            Assert.Equal(6.0, Sale(db, "SOAP"))
            Assert.Equal("130.00", f.TOT.Text)
            Assert.Equal(2, Grid(f.dg1).Rows.Count)
            ' A second save of the same number stops at the header: no item twice, no Sale twice.
            Ui.Click(f.SAVE)
            Assert.Contains("Already Exist Memo", dlg.Text)
            Assert.Equal(2L, db.Scalar("select count(*) from NonMemoItem"))
            Assert.Equal(7.0, Sale(db, "OIL"))
        End Using
    End Sub

    <Fact>
    Public Sub NewMemoOnAMonthFirstCultureGivesTodayAsDayMonthYear()
        Using db As New TestDb, dlg As New Dialogs
            Dim f As New NonSeparMemo
            f.Show()
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            ' Under a month-first culture, new_inv still fills the date as day-month-year.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Try
                Ui.Click(f.new_inv)
                Assert.Equal(Now.ToString("dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture), f.cdat.Text)
            Finally
                ' The thread's culture is restored even when the assertion fails.
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EnterOnMemoNumberLoadsHeaderAndItems()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            Dim f As New NonSeparMemo
            f.Show()
            Ui.Click(f.new_inv)
            f.cNo.Text = "0001"
            ' Pressing Enter (character 13) in the number box loads that memo's header and items.
            Ui.Raise(f.cNo, "KeyPress", New KeyPressEventArgs(Chr(13)))
            Assert.Equal({"05-02-2026", "Feb.2026", "1st", "D1", "B1", "WB01", "R1", "RAM STORES", "MAIN ROAD"},
                         {f.cdat.Text, f.cMon.Text, f.cWee.Text, f.dcod.Text, f.dblo.Text, f.ctno.Text, f.rema.Text, f.dnam.Text, f.dadd.Text})
            Assert.Equal({"OIL", "SOAP"}, Grid(f.dg1).Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
            Assert.Equal("130.00", f.TOT.Text)
            ' A row picked from the grid fills the line, with no box.
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 1))
            Assert.Equal({"SOAP", "3", "30.00"}, {f.cnam.Text, f.qty0.Text, f.amt0.Text})
            Assert.Equal("", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpAndDownStepAndLoadMemos()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1, "WB01")
            SeedMemo(db, 2, "WB02")
            Dim f As New NonSeparMemo
            f.Show()
            ' With an empty number, upMemo goes to the first memo. Each further click steps
            ' forward, and downMemo steps back.
            f.cNo.Text = ""
            Ui.Click(f.upMemo)
            Assert.Equal("WB01", f.ctno.Text)
            Ui.Click(f.upMemo)
            Assert.Equal("0002", f.cNo.Text)
            Assert.Equal("WB02", f.ctno.Text)
            Ui.Click(f.downMemo)
            Assert.Equal("WB01", f.ctno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddItemThenPickAndDeleteItFromTheGrid()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            Dim f As New NonSeparMemo
            f.Show()
            ' The memo is chosen by typing its number, and the date picks the Sale row to change.
            f.cNo.Text = "0001"
            f.cdat.Text = "05-02-2026"
            f.qty0.Text = "4"
            ' Picking the commodity after typing the quantity fills the rate and amount: 4 × 50 =
            ' 200.
            f.cnam.SelectedItem = "OIL"
            Assert.Equal("200.00", f.amt0.Text)
            ' caddList2 adds the line to the saved memo and adds 4 to OIL's Sale: 5 + 4 = 9. The
            ' total becomes 130 + 200 = 330.
            Ui.Click(f.caddList2)
            Assert.Equal(9.0, Sale(db, "OIL"))
            Assert.Equal("330.00", f.TOT.Text)
            ' The grid is ordered by commodity: OIL 2, OIL 4, SOAP 3; clicking a row fills the line.
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 2))
            Assert.Equal({"SOAP", "3", "10", "Pcs", "30.00"}, {f.cnam.Text, f.qty0.Text, f.rat0.Text, f.uni0.Text, f.amt0.Text})
            ' Deleting the picked SOAP line subtracts its 3, taking Sale from 3 to 0.
            Ui.Click(f.deleList2)
            Assert.Equal(0.0, Sale(db, "SOAP"))
            Assert.Equal({"OIL", "OIL"}, Grid(f.dg1).Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingACommodityWithSeveralRowsTakesThemAllOffSale()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            ' A second OIL line of 4 is added by hand, and Sale is set to 9 to match.
            db.Exec("insert into NonMemoItem values(25260001,'OIL',4,50,200,'Ltr')")
            db.Exec("update [OIL] set Sale=9")
            Dim f As New NonSeparMemo
            f.Show()
            f.cNo.Text = "0001"
            f.cdat.Text = "05-02-2026"
            f.qty0.Text = "2"
            f.cnam.SelectedItem = "OIL"
            ' deleList2 removes every OIL line, not just one of quantity 2, so both quantities
            ' come off Sale: 9 − 2 − 4 = 3.
            Ui.Click(f.deleList2)
            Assert.Equal(3.0, Sale(db, "OIL"))
            Assert.Equal(0L, db.Scalar("select count(*) from NonMemoItem where Commodity='OIL'"))
        End Using
    End Sub

    <Fact>
    Public Sub NewMemoNumberFollowsTheSelectedBusinessOnly()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 3)
            ' A memo under a different leading prefix with a higher last part is ignored.
            db.Exec("insert into NonMemoMaster values(26270009,'05-04-2026','Apr.2026','1st','D1','B1','NA','WB01','','','unlock','R1','RAM STORES','MAIN ROAD')")
            Dim f As New NonSeparMemo
            f.Show()
            ' cnew offers 0004, one past the highest memo under 2526.
            Ui.Click(f.cnew)
            Assert.Equal("0004", f.cNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateRewritesHeaderAndMovesSaleToANewDate()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            Dim f As New NonSeparMemo
            f.Show()
            f.cNo.Text = "0001"
            Ui.Raise(f.cNo, "KeyPress", New KeyPressEventArgs(Chr(13)))
            f.ctno.Text = "WB09" : f.rema.Text = "R2" : f.cdat.Text = "06-02-2026"
            ' cUpdate rewrites the header and keeps the items. It moves the quantities from the
            ' old date's Sale to the new date: OIL 5 − 2 = 3 and SOAP 3 − 3 = 0, then 2 and 3 on
            ' the new date.
            Ui.Click(f.cUpdate)
            Dim m = db.Query("select Truck, MemoRemark, DealerCode, MemoDate from NonMemoMaster where MemoNo=25260001")
            Assert.Equal({"WB09", "R2", "D1", "06-02-2026"}, m.Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            Assert.Equal(2L, db.Scalar("select count(*) from NonMemoItem"))
            Assert.Contains("Memo Updated", dlg.Text)
            Assert.Equal({3.0, 0.0}, {Sale(db, "OIL"), Sale(db, "SOAP")})
            Assert.Equal({2.0, 3.0}, {db.Scalar("select Sale from [OIL] where SDate='06-02-2026'"), db.Scalar("select Sale from [SOAP] where SDate='06-02-2026'")})
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesMemoAndTakesItsQuantitiesOffSale()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            SeedMemo(db, 2)
            Dim f As New NonSeparMemo
            f.Show()
            f.cNo.Text = "0001"
            ' cDELETE removes the typed memo and its items and subtracts its quantities: OIL 5 − 2
            ' = 3 and SOAP 3 − 3 = 0. It then refreshes the number list to hold only 0002.
            Ui.Click(f.cDELETE)
            Assert.Equal(0L, db.Scalar("select count(*) from NonMemoItem where MemoNo=25260001"))
            Assert.Equal(1L, db.Scalar("select count(*) from NonMemoMaster"))
            Assert.Equal(3.0, Sale(db, "OIL"))
            Assert.Equal(0.0, Sale(db, "SOAP"))
            Assert.Equal({"0002"}, f.cNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub AdviceListFillsLinesWithAdvisedLessIssued()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            ' These are advice rows for a month, week, dealer and block; the fifth value is the
            ' advised quantity.
            db.Exec("insert into NonMemoAdvItem values('Feb.2026','1st','D1','OIL',10,1,'ORD 7','B1','NA')")
            db.Exec("insert into NonMemoAdvItem values('Feb.2026','1st','D1','SOAP',3,1,'ORD 7','B1','NA')")
            Dim f As New NonSeparMemo
            f.Show()
            f.cMon.Text = "Feb.2026" : f.cWee.Text = "1st" : f.dcod.Text = "D1" : f.dblo.Text = "B1"
            ' loadAdvList fills each line with the advised quantity less what memos already
            ' issued: OIL 10 − 2 = 8 at 50 gives 400, and SOAP 3 − 3 = 0. It also fills the dealer
            ' name and the order number, and warns that a memo exists.
            Ui.Click(f.loadAdvList)
            Assert.Equal({"OIL", "8", "50.00", "400.00", "SOAP", "0"},
                         {f.com1.Text, f.qt1.Text, f.rat1.Text, f.amt1.Text, f.com2.Text, f.qt2.Text})
            Assert.Equal({"RAM STORES", "ORD 7"}, {f.dnam.Text, f.cSCF.Text})
            Assert.Contains("Already Exist Memo", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoublePrintHandsTheMemoToTheNonPdsReports()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            SeedMemo(db, 1)
            Dim f As New NonSeparMemo
            f.Show()
            f.cNo.Text = "0001"
            ' Button3 opens CashMemo_PRINT with the memo report in CRV1 and a second report in
            ' CRV3, and sets PrintFlag to 3.
            Ui.Click(f.Button3)
            Dim p = Application.OpenForms.OfType(Of CashMemo_PRINT).Single
            Try
                Assert.Equal(3, PrintFlag)
                Dim rep = CType(p.CRV1.ReportSource, Noncr2_orig)
                Assert.IsType(Of Noncr2_orig_2_Orginal)(p.CRV3.ReportSource)
                Dim rows = rep.Data.Rows.Cast(Of DataRow).Select(Function(x) x("Commodity").ToString & "|" & x("Qty").ToString & "|" & x("Dname").ToString & "|" & x("Truck").ToString).ToArray
                ' Each commodity is shown with its unit in brackets, next to the dealer name and
                ' truck from the header.
                Assert.Equal({"OIL ( in Ltr )|2|RAM STORES|WB01", "SOAP ( in Pcs )|3|RAM STORES|WB01"}, rows)
            Finally
                ' The print form is closed even when an assertion fails.
                p.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NonCashMemoSaveWritesAFullHeaderBeforeItsItems()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            Dim f As New NonCashMemo
            f.Show()
            ' NonCashMemo stores 0005 as 20210005. Its header gets only the number, the date and
            ' unlock, and the other fields are empty.
            f.cNo.Text = "0005" : f.cdat.Text = "05-02-2026"
            f.com1.SelectedItem = "SOAP" : f.qt1.Value = 3
            ' 3 × 10 = 30.
            Ui.Click(f.calcu)
            Ui.Click(f.SAVE)
            Dim m = db.Query("select * from NonMemoMaster").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray
            Assert.Equal({"20210005", "05-02-2026", "", "", "", "", "", "", "", "", "unlock", "", "", ""}, m)
            Assert.Equal(30.0, db.Scalar("select Amount from NonMemoItem where MemoNo=20210005 and Commodity='SOAP'"))
            Assert.Equal("30.00", f.TOT.Text)
            ' Saving the number again is refused before any item is written twice.
            Ui.Click(f.SAVE)
            Assert.Contains("Already Exist Memo", dlg.Text)
            Assert.Equal(1L, db.Scalar("select count(*) from NonMemoItem"))
        End Using
    End Sub

    <Fact>
    Public Sub NonCashMemoShowLoadsDateAndItems()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            db.Exec("insert into NonMemoMaster values(20210005,'04-02-2026','','','','','','','','','unlock','','','')")
            db.Exec("insert into NonMemoItem values(20210005,'OIL',2,50,100,'Ltr')")
            Dim f As New NonCashMemo
            f.Show()
            Ui.Click(f.new_inv)
            f.cNo.Text = ""
            ' Button1 with no number shows Empty Data.
            Ui.Click(f.Button1)
            Assert.Equal(" Empty Data.", dlg.Text)
            ' Clicking the number box fills its list with the stored memos as four-digit numbers.
            Ui.Click(f.cNo)
            Assert.Equal({"0005"}, f.cNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.cNo.Text = "0005"
            Ui.Click(f.Button1)
            Assert.Equal("04-02-2026", f.cdat.Text)
            Assert.Equal("100.00", f.TOT.Text)
            Assert.Equal("OIL", Grid(f.dg1).Rows(0)(0))
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"OIL", "2", "100.00"}, {f.cnam.Text, f.qty0.Text, f.amt0.Text})
            ' The message text is unchanged, so the grid click showed no new box.
            Assert.Equal(" Empty Data.", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NonCashMemoShowAllMemoListsEveryMemo()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' The memos are inserted in descending order. Button2 lists them ascending, and co
            ' counts them.
            For Each n In {20210006, 20210005}
                db.Exec("insert into NonMemoMaster values(?,'05-02-2026','','','','','','','','','unlock','','','')", n)
            Next
            db.Exec("insert into NonMemoItem values(20210005,'OIL',2,50,100,'Ltr')")
            Dim f As New NonCashMemo
            f.Show()
            f.cNo.Text = "0005" : Ui.Click(f.Button1)
            Ui.Click(f.Button2)
            Assert.Equal({20210005.0, 20210006.0}, Grid(f.dg1).Rows.Cast(Of DataRow).Select(Function(x) CDbl(x("MemoNo"))).ToArray)
            Assert.Equal("2", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NonCashMemoListChangesSaleOfAPostedMemoOnly()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            ' Memo 5 is marked unlock and memo 6 lock; this mark decides whether list changes
            ' reach Sale.
            For Each m In {"5|unlock", "6|lock"}
                db.Exec("insert into NonMemoMaster values(?,'05-02-2026','','','','','','','','',?,'','','')", 20210000 + CInt(m.Split("|"c)(0)), m.Split("|"c)(1))
                db.Exec("insert into NonMemoItem values(?,'OIL',2,50,100,'Ltr')", 20210000 + CInt(m.Split("|"c)(0)))
            Next
            Dim f As New NonCashMemo
            f.Show()
            f.cNo.Text = "0005" : Ui.Click(f.Button1)
            f.qty0.Text = "4" : f.cnam.SelectedItem = "SOAP"
            Assert.Equal("40.00", f.amt0.Text)
            ' Adding SOAP 4 × 10 = 40 to memo 5 raises its total to 140.
            Ui.Click(f.caddList2)
            Assert.Equal("140.00", f.TOT.Text)
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 0))
            ' For the unlock memo neither the added nor the deleted line changes Sale, which stays
            ' at the seeded 5 and 3.
            Ui.Click(f.deleList2)
            Assert.Equal(1L, db.Scalar("select count(*) from NonMemoItem where MemoNo=20210005"))
            Assert.Equal({5.0, 3.0}, {Sale(db, "OIL"), Sale(db, "SOAP")})
            f.cNo.Text = "0006" : Ui.Click(f.Button1)
            f.qty0.Text = "4" : f.cnam.SelectedItem = "SOAP"
            ' For the lock memo both changes reach Sale: SOAP 3 + 4 = 7 and OIL 5 − 2 = 3.
            Ui.Click(f.caddList2)
            Ui.Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 0))
            Ui.Click(f.deleList2)
            Assert.Equal({3.0, 7.0}, {Sale(db, "OIL"), Sale(db, "SOAP")})
        End Using
    End Sub

    <Fact>
    Public Sub NonCashMemoDeleteTakesOffTheSaleOfAPostedMemoOnly()
        Using db As New TestDb, dlg As New Dialogs
            Seed(db)
            For Each m In {"5|unlock", "6|lock"}
                db.Exec("insert into NonMemoMaster values(?,'05-02-2026','','','','','','','','',?,'','','')", 20210000 + CInt(m.Split("|"c)(0)), m.Split("|"c)(1))
                db.Exec("insert into NonMemoItem values(?,'OIL',2,50,100,'Ltr')", 20210000 + CInt(m.Split("|"c)(0)))
            Next
            Dim f As New NonCashMemo
            f.Show()
            f.cNo.Text = "0005"
            ' Deleting unlock memo 5 removes it and its item but leaves OIL's Sale at 5.
            Ui.Click(f.cDELETE)
            Assert.Equal(1L, db.Scalar("select count(*) from NonMemoMaster"))
            Assert.Equal(1L, db.Scalar("select count(*) from NonMemoItem"))
            Assert.Equal(5.0, Sale(db, "OIL"))
            f.cNo.Text = "0006"
            ' Deleting lock memo 6 takes its 2 off: 5 − 2 = 3.
            Ui.Click(f.cDELETE)
            Assert.Equal(0L, db.Scalar("select count(*) from NonMemoMaster"))
            Assert.Equal(3.0, Sale(db, "OIL"))
        End Using
    End Sub
End Class
