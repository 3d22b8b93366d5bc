Imports System.IO

''' <summary>
''' CashMemo (PDS cash memo). Its Load ends the process (expiry check), so each test makes the
''' form with New and runs fillLists, the part of Load after the check.
''' </summary>
Public Class CashMemoTests
    ''' <summary>
    ''' The order matters: the form's numbered boxes follow it, so qty21 is PHH_RICE, qty22 is
    ''' PHH_ATTA and qty26 is AAY_ATTA, as the amounts and saved items in the tests show.
    ''' </summary>
    Private Shared ReadOnly Grid As String() = {"PHH_RICE", "PHH_ATTA", "PHH_WHEAT", "SPHH_SUGAR", "AAY_RICE", "AAY_ATTA",
        "AAY_WHEAT", "AAY_SUGAR", "RKSY_I_RICE", "RKSY_I_WHEAT", "RKSY_II_RICE", "RKSY_II_WHEAT"}

    ' The 12 grid commodities (PHH_RICE 1250, PHH_ATTA 1500, the rest 100) and SPL_RICE (off the
    ' grid, 2000); stock tables for PHH_RICE, PHH_ATTA and SPL_RICE; dealers D1, D2 (block B1) and
    ' D3 (B2); advice for Feb.2026 2nd week: D1 rice 10 + atta 4.94, D2 rice 6 + SPL_RICE 2.
    Private Function Open(db As TestDb) As CashMemo
        For Each c In Grid
            ' Only two commodities get distinct rates, so an amount can be traced to its line: 10
            ' × 1250 = 12500 for rice and 4.94 × 1500 = 7410 for atta.
            db.Exec("insert into Commo values(?,?,0,'01-04-2025')", c, If(c = "PHH_RICE", 1250, If(c = "PHH_ATTA", 1500, 100)))
        Next
        ' SPL_RICE has no grid box, so it can only be entered as an extra line through cnam, qty20
        ' and amt0.
        db.Exec("insert into Commo values('SPL_RICE',2000,0,'01-04-2025')")
        ' The other grid commodities get no stock table, so only these three can be posted to the
        ' stock register.
        For Each c In {"PHH_RICE", "PHH_ATTA", "SPL_RICE"}
            db.Exec("CREATE TABLE [" & c & "](SDate Text, Opening Number, Received Number, Sale Number, Shortage Number, Closing Number, InTransfer Number, FromCommo Text, OutTransfer Number, ToCommo Text)")
            ' The stock dates are dd-MM-yyyy text; this opening row is dated well before the memo
            ' date that Sale reads.
            db.Exec("insert into [" & c & "] values('01-04-2025',100,0,0,0,100,0,'',0,'')")
        Next
        db.Exec("insert into dealer values('D1','B1','RAM','ADDR1','999','ORD/1')")
        db.Exec("insert into dealer values('D2','B1','SHYAM','ADDR2','888','ORD/2')")
        db.Exec("insert into dealer values('D3','B2','JADU','ADDR3','777','ORD/3')")
        ' Each entry is dealer|commodity|quantity, split on the bar.
        For Each a In {"D1|PHH_RICE|10", "D1|PHH_ATTA|4.94", "D2|PHH_RICE|6", "D2|SPL_RICE|2"}
            Dim v = a.Split("|"c)
            ' The indent number is built from the dealer code, so D1 gets ORD/1, which matches the
            ' dealer row. Every advice row is put in block B1.
            db.Exec("insert into MemoAdvItem values('Feb.2026','2nd',?,?,?,1,?,'B1','NA')", v(0), v(1), CDbl(v(2)), "ORD/" & v(0).Substring(1))
        Next
        Dim f As New CashMemo
        ' fillLists must run before the date, month and week are set, and those three must be set
        ' before any memo is saved.
        f.fillLists(f, EventArgs.Empty)
        ' Mono's DateTimePicker gives its Text only once it has a handle.
        f.cdat.Handle.ToString()
        ' The memo date decides both the stock row a posting writes (10-02-2026, the date Sale
        ' reads) and the 2526 prefix that the saved memo numbers carry.
        f.cdat.Value = New Date(2026, 2, 10)
        f.cMon.Text = "Feb.2026" : f.cWee.Text = "2nd"
        Return f
    End Function

    ' Enters a memo for D1 (rice 10, atta 4.94), calculates and saves it.
    Private Sub Save(f As CashMemo)
        ' The event fills the dealer's block and name from the dealer table; the saved master row
        ' shows RAM and B1.
        f.dcod.Text = "D1" : Ui.Raise(f.dcod, "SelectedIndexChanged")
        f.cSCF.Text = "ORD/1"
        f.qty21.Text = "10" : f.qty22.Text = "4.94"
        ' calcu must run before SAVE, because it fills the amounts and bag counts that SAVE
        ' stores.
        Ui.Click(f.calcu)
        Ui.Click(f.SAVE)
    End Sub

    Private Function Sale(db As TestDb, c As String) As Object
        ' Returns the raw value. The tests compare it either with a Double directly or, where the
        ' sum is inexact, after CDbl with a precision.
        Return db.Scalar("select Sale from [" & c & "] where SDate='10-02-2026'")
    End Function

    Private Function Items(db As TestDb, no As Integer) As String
        ' Gives "Commodity=Qty/Bag" pairs sorted by commodity and joined by ";", or an empty
        ' string when the memo has no items.
        Return String.Join(";", db.Query("select Commodity,Qty,Bag from MemoItem where MemoNo=? order by Commodity", no).
            Rows.Cast(Of DataRow).Select(Function(x) x(0) & "=" & x(1) & "/" & x(2)))
    End Function

    <Fact>
    Public Sub RefreshAndNewMemoProposeTheNextNumber()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            ' With an empty MemoMaster the first proposed number is 0001.
            Assert.Equal("0001", f.cNo.Text)
            Assert.Equal("1250.00", f.rat1.Text)
            ' The next number is the highest MemoNo of the whole table plus one.
            db.Exec("insert into MemoMaster (MemoNo,MemoRemark) values(24250041,'old')")
            ' The memo with the other prefix (…0041) still shows in the list, but the number
            ' follows 25260007, the highest, and the remark shown is that memo's.
            db.Exec("insert into MemoMaster (MemoNo,MemoRemark) values(25260007,'last')")
            Ui.Click(f.new_inv)
            Assert.Equal("0008", f.cNo.Text)
            Assert.Equal("last", f.rema.Text)
            ' The list shows only the last four digits of each stored number.
            Assert.Equal({"0041", "0007"}, f.cNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            db.Exec("insert into MemoMaster (MemoNo) values(25260008)")
            ' cnew proposes a number the same way as new_inv, so it picks up the memo inserted
            ' after new_inv was clicked.
            Ui.Click(f.cnew)
            Assert.Equal("0009", f.cNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DealerLookUps()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            f.dcod.Text = "D2" : Ui.Raise(f.dcod, "SelectedIndexChanged")
            Assert.Equal("B1|SHYAM|ADDR2", f.dblo.Text & "|" & f.dnam.Text & "|" & f.dadd.Text)
            ' MemoName looks the dealer up by name and fills code, block and the indent number
            ' from the dealer row.
            f.dnam.Text = "JADU" : Ui.Click(f.MemoName)
            Assert.Equal("D3|B2|ORD/3", f.dcod.Text & "|" & f.dblo.Text & "|" & f.cSCF.Text)
            Ui.Click(f.dblo)
            Assert.Equal({"B1", "B2"}, f.dblo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            ' Button4 limits the dealer codes to the block in dblo; D3 is in B2 and drops out.
            f.dblo.Text = "B1" : Ui.Click(f.Button4)
            Assert.Equal({"D1", "D2"}, f.dcod.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            ' Button5 lists every dealer name, sorted.
            Ui.Click(f.Button5)
            Assert.Equal({"JADU", "RAM", "SHYAM"}, f.dnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            ' AdvDealer lists only dealers that have advice rows, so D3 is left out.
            Ui.Click(f.AdvDealer)
            Assert.Equal({"D1", "D2"}, f.dcod.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateTotalGivesAmountsTotalQuantityAndWords()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            f.qty21.Text = "10" : f.qty22.Text = "4.94"
            Ui.Click(f.calcu)
            Assert.Equal("12500.00", f.amt1.Text)
            Assert.Equal("7410.00", f.amt2.Text)
            ' 12500 + 7410 = 19910.
            Assert.Equal("19910.00", f.TOT.Text)
            ' The total quantity keeps its decimals (it was rounded to 15).
            Assert.Equal("14.94000", f.totqty21.Text)
            ' The leading and doubled spaces are part of the text cinw1 produces, so the expected
            ' string keeps them.
            Assert.Equal(" Nineteen Thousand  Nine Hundred  Ten", f.cinw1.Text)
            Assert.Equal("19910.00", f.depoAmt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BagsComeFromQuantity()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            ' ATTA lines: quantity / 0.494; the others / 0.5.
            f.qty21.Text = "10" : f.qty22.Text = "4.94" : f.qty26.Text = "2.47"
            Ui.Click(f.calcu)
            ' 10 / 0.5 = 20, 4.94 / 0.494 = 10 and 2.47 / 0.494 = 5.
            Assert.Equal("20.00|10.00|5.00", f.qty11.Text & "|" & f.qty12.Text & "|" & f.qty16.Text)
            Assert.Contains("(B/s:15)", f.toA.Text)
            ' SAVE recomputes the bags of an extra line, whatever bag count was entered.
            f.cnam.Text = "SPL_RICE" : Ui.Raise(f.cnam, "SelectedIndexChanged")
            ' 99 bags is entered on purpose: the saved item shows 6 (3 / 0.5). Clicking amt0 gives
            ' 3 × 2000 = 6000.
            f.qty20.Text = "3" : f.qty10.Text = "99" : Ui.Click(f.amt0)
            Assert.Equal("6000.00", f.amt0.Text)
            ' caddList puts the extra line in the pending table MemoItemTem until SAVE.
            Ui.Click(f.caddList)
            Save(f)
            Assert.Equal("AAY_ATTA=2.47/5;PHH_ATTA=4.94/10;PHH_RICE=10/20;SPL_RICE=3/6", Items(db, 25260001))
        End Using
    End Sub

    <Fact>
    Public Sub SavePostsTheMemoToStockAndLocksIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            ' A sale of 1 already exists for the memo date, so posting must add to it, not replace
            ' it.
            db.Exec("insert into PHH_ATTA values('10-02-2026',0,0,1,0,0,0,'',0,'')")
            Save(f)
            Dim m = db.Query("select MemoDate,forMonth,DealerCode,Block,IndentNoDate,MemoStatus,Dname from MemoMaster").Rows
            ' The memo is saved locked, which means it has been posted to stock; the date is
            ' stored as dd-MM-yyyy text.
            Assert.Equal("10-02-2026|Feb.2026|D1|B1|ORD/1|lock|RAM", String.Join("|", m(0).ItemArray))
            Assert.Equal("PHH_ATTA=4.94/10;PHH_RICE=10/20", Items(db, 25260001))
            ' 1 + 4.94 is not exact in binary floating point, so the check is made to 5 decimal
            ' places.
            Assert.Equal(5.94, CDbl(Sale(db, "PHH_ATTA")), 5)
            ' PHH_RICE had no row for the memo date, yet its Sale ends at 10.
            Assert.Equal(10.0, Sale(db, "PHH_RICE"))
            ' A successful save empties the pending table.
            Assert.Equal(0L, db.Scalar("select count(*) from MemoItemTem"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveThatFailsOnAnItemWritesNothingAndKeepsTheExtraLine()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            ' A SQLite trigger makes only the SPL_RICE item insert fail, after the grid items and
            ' the master row have been attempted.
            db.Exec("CREATE TRIGGER noSpl BEFORE INSERT ON MemoItem WHEN NEW.Commodity='SPL_RICE' BEGIN SELECT RAISE(ABORT,'write failed'); END")
            f.cnam.Text = "SPL_RICE" : Ui.Raise(f.cnam, "SelectedIndexChanged")
            f.qty20.Text = "3" : Ui.Click(f.amt0)
            Ui.Click(f.caddList)
            Save(f)
            ' The master row is absent too, so the save is undone as a whole.
            Assert.Equal(0L, db.Scalar("select count(*) from MemoMaster"))
            Assert.Equal("", Items(db, 25260001))
            ' The pending line survives, so the memo can be saved again.
            Assert.Equal(1L, db.Scalar("select count(*) from MemoItemTem"))
        End Using
    End Sub

    <Fact>
    Public Sub StockPostingAndRevert()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            ' Posting a locked memo again is refused; the revert takes the quantities out.
            Ui.Click(f.cStock)
            ' Still 10, not 20: the second posting was refused.
            Assert.Equal(10.0, Sale(db, "PHH_RICE"))
            Assert.Contains("already updated", dlg.Text)
            Ui.Click(f.crevert)
            ' The revert subtracts the 10 again and marks the memo unlocked.
            Assert.Equal(0.0, Sale(db, "PHH_RICE"))
            Assert.Equal("unlock", db.Scalar("select MemoStatus from MemoMaster"))
            Ui.Click(f.crevert)
            Assert.Contains("not updated for Stock Register", dlg.Text)
            ' An item whose commodity has no table is reported; the others are still posted.
            db.Exec("insert into MemoItem values(25260001,'NO_TABLE',1,1,1,2)")
            Ui.Click(f.cStock)
            Assert.Equal(10.0, Sale(db, "PHH_RICE"))
            ' The memo is locked again and PHH_RICE is posted, even though one item failed.
            Assert.Equal("lock", db.Scalar("select MemoStatus from MemoMaster"))
            Assert.Contains("Wrong Commodity=NO_TABLE", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RevertThatMeetsAMissingStockRowLeavesTheMemoPosted()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            ' Removes the dated PHH_ATTA row that the save created, so reverting atta has no row
            ' to change.
            db.Exec("delete from PHH_ATTA where SDate='10-02-2026'")
            Ui.Click(f.crevert)
            Assert.Contains("Wrong Commodity=PHH_ATTA", dlg.Text)
            ' The rice sale also stays at 10: the test expects nothing to be reverted when one
            ' item fails.
            Assert.Equal(10.0, Sale(db, "PHH_RICE"))
            Assert.Equal("lock", db.Scalar("select MemoStatus from MemoMaster"))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingASavedMemoLoadsItAndItsItemsCanBeAddedAndDeleted()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            Ui.Click(f.new_inv)
            ' Selecting a number fills the header fields from the master row and the totals from
            ' its items.
            f.cNo.Text = "0001" : Ui.Raise(f.cNo, "SelectedIndexChanged")
            Assert.Equal("D1|RAM|Feb.2026|2nd|ORD/1", f.dcod.Text & "|" & f.dnam.Text & "|" & f.cMon.Text & "|" & f.cWee.Text & "|" & f.cSCF.Text)
            Assert.Equal("14.94000", f.totqty21.Text)
            ' 19910 is the same total the calculation gives for 10 rice and 4.94 atta.
            Assert.Equal("19910.00", f.gtot.Text)
            f.cnam.Text = "SPL_RICE" : Ui.Raise(f.cnam, "SelectedIndexChanged")
            f.qty20.Text = "1" : f.qty10.Text = "2" : Ui.Click(f.amt0)
            ' caddList2 writes the line straight into MemoItem for the loaded memo, not into the
            ' pending table.
            Ui.Click(f.caddList2)
            Assert.Equal("PHH_ATTA=4.94/10;PHH_RICE=10/20;SPL_RICE=1/2", Items(db, 25260001))
            f.cnam.Text = "PHH_RICE"
            ' deleList2 removes the item whose commodity is in cnam; co then shows the 2 items
            ' left.
            Ui.Click(f.deleList2)
            Assert.Equal("PHH_ATTA=4.94/10;SPL_RICE=1/2", Items(db, 25260001))
            Assert.Equal("2", f.co.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateRewritesTheHeaderAndKeepsAPostedMemoLocked()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            f.ctno.Text = "WB-01" : f.rema.Text = "late"
            Ui.Click(f.cUpdate)
            ' Updating rewrites truck and remark but leaves the lock status as it was.
            Assert.Equal("WB-01|late|lock", String.Join("|", db.Query("select Truck,MemoRemark,MemoStatus from MemoMaster").Rows(0).ItemArray))
            Assert.Contains("Successfully Update Memo", dlg.Text)
            Ui.Click(f.cStock)
            ' The sale stays at 10 because the memo is still locked, so posting is refused.
            Assert.Equal(10.0, Sale(db, "PHH_RICE"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesAnUnlockedMemoOnly()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            ' A locked memo cannot be deleted.
            Ui.Click(f.cDELETE)
            Assert.Contains("Revert it first", dlg.Text)
            Assert.Equal(1L, db.Scalar("select count(*) from MemoMaster"))
            Ui.Click(f.crevert)
            ' After the revert unlocks it, the delete removes the master row and its items.
            Ui.Click(f.cDELETE)
            Assert.Equal(0L, db.Scalar("select count(*) from MemoMaster"))
            Assert.Equal(0L, db.Scalar("select count(*) from MemoItem"))
            ' With the table empty again, the proposed number returns to 0001.
            Assert.Equal("0001", f.cNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyMakesTheNextMemoWithTheSameItems()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            ' The copy takes the next number, 0002, with the same items. It stays unlocked, so it
            ' is not posted to stock.
            Ui.Click(f.ccopy)
            Assert.Equal("0002", f.cNo.Text)
            Assert.Equal(Items(db, 25260001), Items(db, 25260002))
            Assert.Equal("D1|unlock", String.Join("|", db.Query("select DealerCode,MemoStatus from MemoMaster where MemoNo=25260002").Rows(0).ItemArray))
            Assert.Equal("D1", f.dcod.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AdviceCreateMakesTheMemosOfWhatIsLeftToIssue()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            f.dblo.Text = "B1"
            ' Makes one memo for each B1 dealer with advice for the month and week set in Open.
            Ui.Click(f.createALLMemo)
            Assert.Equal("PHH_ATTA=4.94/10;PHH_RICE=10/20", Items(db, 25260001))
            ' D2's memo: 6 / 0.5 = 12 bags of rice and 2 / 0.5 = 4 bags of SPL_RICE.
            Assert.Equal("PHH_RICE=6/12;SPL_RICE=2/4", Items(db, 25260002))
            ' Both memos are posted: 10 for D1 plus 6 for D2 gives 16.
            Assert.Equal(16.0, Sale(db, "PHH_RICE"))
            Assert.Equal("D1|lock;D2|lock", String.Join(";", db.Query("select DealerCode,MemoStatus from MemoMaster order by MemoNo").Rows.Cast(Of DataRow).Select(Function(x) x(0) & "|" & x(1))))
            Assert.Contains("2 Memos' Created.", dlg.Text)
            ' Nothing is left: no more memos. Raising D2's rice advice leaves 3 more of it.
            Ui.Click(f.createALLMemo)
            ' Every advice quantity is already issued, so no memo is made.
            Assert.Contains("0 Memos' Created.", dlg.Text)
            db.Exec("update MemoAdvItem set Qty=9 where DealerCode='D2' and Commodity='PHH_RICE'")
            f.cnam1.Text = "PHH_RICE"
            ' 9 advised less the 6 already issued leaves 3, which is 6 bags. Only the commodity in
            ' cnam1 is used.
            Ui.Click(f.createIndvi)
            Assert.Equal("PHH_RICE=3/6", Items(db, 25260003))
            Assert.Equal(3L, db.Scalar("select count(*) from MemoMaster"))
        End Using
    End Sub

    <Fact>
    Public Sub AdvicePrintSendsTheMemosToTheBatchPrint()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            f.dblo.Text = "B1"
            Ui.Click(f.createALLMemo)
            ' The batch print writes its report rows to the console, so the output is captured and
            ' restored in Finally.
            Dim out As New StringWriter, was = Console.Out
            Console.SetOut(out)
            Try
                Ui.Click(f.printAll)
                f.cnam1.Text = "SPL_RICE"
                Ui.Click(f.printIndvi)
            Finally
                Console.SetOut(was)
            End Try
            ' Rows are tab-separated; field 0 is the memo number and field 14 the commodity.
            Dim memos = out.ToString.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("2526")).Select(Function(l) l.Split(vbTab(0))(0) & ":" & l.Split(vbTab(0))(14))
            ' printAll gives every item of both memos. printIndvi for SPL_RICE gives memo 25260002
            ' only, with all its items.
            Assert.Equal({"25260001:PHH_ATTA", "25260001:PHH_RICE", "25260002:PHH_RICE", "25260002:SPL_RICE", "25260002:PHH_RICE", "25260002:SPL_RICE"}, memos.ToArray)
            ' The output starts with the batch report's name.
            Assert.StartsWith("Report: cr2_memoAllPrint", out.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub AdviceDeleteRemovesUnlockedMemosOnly()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            f.dblo.Text = "B1"
            Ui.Click(f.createALLMemo)
            db.Exec("update MemoMaster set MemoStatus='unlock'")
            f.cMon.Text = "Feb.2026" : f.cWee.Text = "2nd" : f.dblo.Text = "B1" : f.cnam1.Text = "SPL_RICE"
            ' Deletes the unlocked memos of the block that contain SPL_RICE, so D2's memo and its
            ' items go and D1's stays.
            Ui.Click(f.deleteIndvi)
            ' The memo number comes back as a Double.
            Assert.Equal(25260001.0, db.Scalar("select MemoNo from MemoMaster"))
            Assert.Equal(0L, db.Scalar("select count(*) from MemoItem where MemoNo=25260002"))
            ' A locked memo stays.
            db.Exec("update MemoMaster set MemoStatus='lock'")
            f.cMon.Text = "Feb.2026" : f.cWee.Text = "2nd" : f.dblo.Text = "B1"
            ' Every memo is locked, so deleteAll removes none.
            Ui.Click(f.deleteAll)
            Assert.Equal(1L, db.Scalar("select count(*) from MemoMaster"))
            db.Exec("update MemoMaster set MemoStatus='unlock'")
            f.cMon.Text = "Feb.2026" : f.cWee.Text = "2nd" : f.dblo.Text = "B1"
            Ui.Click(f.deleteAll)
            Assert.Equal(0L, db.Scalar("select count(*) from MemoItem"))
            ' The message order matches the three deletes: one memo, none, then one.
            Assert.Equal("1 Memos' Deleted.|0 Memos' Deleted.|1 Memos' Deleted.", String.Join("|", dlg.Messages.Where(Function(m) m.Contains("Deleted"))))
        End Using
    End Sub

    <Fact>
    Public Sub SingleAndDoublePrintShowTheMemo()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            Ui.Click(f.print)
            ' print and Button3 each open a print form, one per report kind.
            Ui.Click(f.Button3)
            Dim shown = Application.OpenForms.OfType(Of CashMemo_PRINT).ToList
            Assert.Equal(2, shown.Count)
            Assert.Equal("cr2_orig_2|cr2_orig_2_Orginal", String.Join("|", shown.Select(Function(x) x.CRV3.ReportSource.GetType.Name)))
            Dim t As DataTable = shown(0).CRV1.ReportSource.Data
            ' The first form's data has 2 rows, one per saved item; the first row carries both
            ' totals, rice 10 and atta 4.94.
            Assert.Equal(2, t.Rows.Count)
            Assert.Equal(10.0, t.Rows(0)("tQtyRice"))
            Assert.Equal(4.94, t.Rows(0)("tQtyAtta"))
        End Using
    End Sub

    <Fact>
    Public Sub SumOfSelectedCellsShowsTheTotal()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Open(db)
            Save(f)
            ' The grid is not on a shown form, so it gets a BindingContext here to build its rows
            ' from its data.
            f.dg1.BindingContext = New BindingContext
            f.dg1.ClearSelection()
            f.dg1.Rows(0).Cells(2).Selected = True
            ' Column 2 holds the item quantities, 10 and 4.94.
            f.dg1.Rows(1).Cells(2).Selected = True
            Ui.Click(f.dgSum)
            Dim s = Application.OpenForms.OfType(Of Sum_Display).Single
            ' Two cells are selected, and 10 + 4.94 = 14.94.
            Assert.EndsWith("Total:(2) = 14.94", s.t1.Text)
        End Using
    End Sub
End Class
