Imports System.IO

''' <summary>The start's forms: login, users, dealers, commodities, transfers, purchases,
''' Tools menu jobs and MainMenu's Create Stock Register.</summary>
Public Class StartTests
    ''' <summary>
    ''' Creates a commodity through the SetOpening form itself, inside its own Dialogs scope, and
    ''' closes the form so later OpenForms lookups don't see it.
    ''' </summary>
    Private Shared Sub NewCommodity(name As String, rate As String, qty As String, day As Date)
        Using dlg As New Dialogs
            Dim f As New SetOpening
            f.Show()
            f.cnam.Text = name : f.rate.Text = rate : f.qty11.Text = qty : f.sdat.Value = day
            Ui.Click(f.save)
            f.Close()
        End Using
    End Sub

    Private Shared Sub NewNonCommodity(name As String, unit As String, qty As String, day As Date)
        Using dlg As New Dialogs
            Dim f As New NonSetOpening
            f.Show()
            ' The rate is always "10"; tests using this helper vary only the name, unit, quantity
            ' and date.
            f.cnam.Text = name : f.rate.Text = "10" : f.unit.Text = unit : f.qty11.Text = qty : f.sdat.Value = day
            Ui.Click(f.save)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LoginChecksThePasswordAndSetsTheUser()
        Using db As New TestDb, dlg As New Dialogs
            ' uuname and utype are shared program state, so they are cleared first to keep an
            ' earlier test's login from passing this one.
            uuname = Nothing : utype = Nothing
            Dim f As New login
            f.uname.Text = "admin" : f.upass.Text = "wrong"
            Ui.Click(f.blogin)
            Assert.Contains("Wrong User Name or Password.", dlg.Text)
            ' A wrong password leaves utype unset. The right one sets both globals and marks the
            ' user's useStatus 'y'.
            Assert.Null(utype)
            f.upass.Text = "admin"
            Ui.Click(f.blogin)
            Assert.Equal("admin", utype)
            Assert.Equal("admin", uuname)
            Assert.Equal("y", db.Scalar("select useStatus from PASSWORD where UserName='admin'"))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshClearsUseStatus()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("update PASSWORD set useStatus='y'")
            ' Only the menu item's Click is raised. The form is never shown.
            Ui.Raise(New MainMenu().RefreshToolStripMenuItem, "Click")
            Assert.Equal("n", db.Scalar("select useStatus from PASSWORD"))
        End Using
    End Sub

    <Fact>
    Public Sub UserHandleAddsChangesAndDeletesUsers()
        Using db As New TestDb, dlg As New Dialogs
            Dim f As New userHandle
            f.Show()
            f.uname.Text = "ravi" : f.upass.Text = "p1" : f.utyp.Text = "user"
            Ui.Click(f.bsave)
            ' The admin user holds id 1, so the new user gets id 2. Saving again with the same
            ' name is refused.
            Assert.Equal("2", f.uid.Text)
            Ui.Click(f.bsave)
            Assert.Contains("User already present.", dlg.Text)
            f.upass.Text = "p2"
            Ui.Click(f.bupdate)
            Assert.Equal("p2", db.Scalar("select [Password] from PASSWORD where UserId=2"))
            Ui.Click(f.bdelete)
            ' Deleting ravi leaves only the admin row.
            Assert.Equal(1.0, CDbl(db.Scalar("select count(*) from PASSWORD")))
        End Using
    End Sub

    <Fact>
    Public Sub DealerMRAddsChangesAndDeletesDealers()
        Using db As New TestDb, dlg As New Dialogs
            Dim f As New DealerMR
            f.Show()
            f.dcod.Text = "D1" : f.dblo.Text = "Farakka" : f.dnam.Text = "Ram" : f.dadd.Text = "Town" : f.dord.Text = "12/2025"
            Ui.Click(f.bsave)
            f.dnam.Text = "Shyam"
            Ui.Click(f.bupdate)
            Dim t = db.Query("select * from dealer")
            ' Column order in dealer: code, block, name, address, an empty field, order. The
            ' update changed only the name to Shyam.
            Assert.Equal({"D1", "Farakka", "Shyam", "Town", "", "12/2025"}, t.Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            Assert.Contains("Farakka", f.dblo.Items.Cast(Of Object).Select(Function(x) x.ToString))
            Ui.Click(f.bdelete)
            Assert.Equal(0.0, CDbl(db.Scalar("select count(*) from dealer")))
        End Using
    End Sub

    <Fact>
    Public Sub DealerMenuDisposesItsDialogOnceClosed()
        Using db As New TestDb, dlg As New Dialogs
            Dim shown As DealerMR = Nothing
            ' The menu click does not return while the dealer form is open, so the form is found
            ' and driven from this timer's ticks. It is polled every 100 ms until it appears.
            Dim t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   shown = Application.OpenForms.OfType(Of DealerMR)().FirstOrDefault()
                                   If shown Is Nothing Then Exit Sub
                                   t.Stop()
                                   ' Saving with all fields empty gives "Empty Data."; closing
                                   ' then lets the menu click return.
                                   Ui.Click(shown.bsave)
                                   shown.Close()
                               End Sub
            t.Start()
            Ui.Raise(New MainMenu().COMPANYToolStripMenuItem, "Click")
            Assert.Contains("Empty Data.", dlg.Text)
            ' The form is disposed by the time the click returns, so closing it does not leave it
            ' alive.
            Assert.True(shown.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SetOpeningCreatesTheCommodityItsTableAndColumns()
        Using db As New TestDb
            NewCommodity("NEW_RICE", "3.5", "120", #4/1/2025#)
            Assert.Equal({"NEW_RICE", "3.5", "120", "01-04-2025"}, db.Query("select * from Commo").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
            Assert.Equal(120.0, CDbl(db.Scalar("select Opening from NEW_RICE where SDate='01-04-2025'")))
            ' The query succeeds with no rows only if SaleReg gained NEW_RICE_Qty and
            ' NEW_RICE_Amount columns.
            Assert.Equal(0, db.Query("select NEW_RICE_Qty, NEW_RICE_Amount from SaleReg").Rows.Count)
            Assert.Equal(2, db.Query("select * from SaleRegHead").Columns.Count - 1)
            ' Saving the same name again overwrites the opening (120 → 150) and keeps a single
            ' Commo row.
            NewCommodity("NEW_RICE", "4", "150", #4/1/2025#)
            Assert.Equal(150.0, CDbl(db.Scalar("select Opening from NEW_RICE where SDate='01-04-2025'")))
            Assert.Equal(1.0, CDbl(db.Scalar("select count(*) from Commo")))
        End Using
    End Sub

    <Fact>
    Public Sub NonSetOpeningCreatesTheNonPdsCommodity()
        Using db As New TestDb
            NewNonCommodity("SOAP", "Pcs", "40", #4/1/2025#)
            Assert.Equal("Pcs", db.Scalar("select Unit from NonCommo where Commodity='SOAP'"))
            Assert.Equal(40.0, CDbl(db.Scalar("select Opening from SOAP")))
            ' NonSaleReg must have gained a SOAP_Qty column for this query to run.
            Assert.Equal(0, db.Query("select SOAP_Qty from NonSaleReg").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SetOpenMonthSavesEachCommoditysOpening()
        Using db As New TestDb, dlg As New Dialogs
            NewCommodity("PHH_RICE", "2", "10", #4/1/2025#)
            Dim f As New SetOpenMonth
            f.Show()
            f.dp1.Value = #5/1/2025#
            Dim t = CType(f.dg1.DataSource, DataTable)
            ' Edits the grid's bound table directly; the save reads the value from the table, not
            ' from the grid cell.
            t.Rows(0)(1) = 55.5
            Ui.Click(f.save)
            ' The CommoMonth row holds name, 0, the edited 55.5 and the date from dp1.
            Assert.Equal({"PHH_RICE", "0", "55.5", "01-05-2025"}, db.Query("select * from CommoMonth").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub TransferNtoNMovesQuantityAndDeleteTakesItBack()
        Using db As New TestDb, dlg As New Dialogs
            NewCommodity("PHH_RICE", "2", "100", #4/1/2025#)
            NewCommodity("AAY_RICE", "2", "50", #4/1/2025#)
            Dim f As New TransferNtoN
            f.Show()
            f.tdat.Value = #4/3/2025#
            ' The two quantity boxes combine as whole and fraction: "2" and "35" are stored as
            ' 2.35.
            f.cnamF.Text = "PHH_RICE" : f.cnamT.Text = "AAY_RICE" : f.qty11.Text = "2" : f.qty21.Text = "35"
            Ui.Click(f.lsave)
            Assert.Equal(2.35, CDbl(db.Scalar("select OutTransfer from PHH_RICE where SDate='03-04-2025'")), 5)
            Assert.Equal("AAY_RICE", db.Scalar("select ToCommo from PHH_RICE where SDate='03-04-2025'"))
            ' The same 2.35 goes out of PHH_RICE, into AAY_RICE and into ReceiveQty under transfer
            ' 1. Comparisons use five decimal places.
            Assert.Equal(2.35, CDbl(db.Scalar("select InTransfer from AAY_RICE where SDate='03-04-2025'")), 5)
            Assert.Equal(2.35, CDbl(db.Scalar("select Qty from ReceiveQty where TranNo=1")), 5)
            f.tranNo.Text = "1"
            Ui.Click(f.ldelete)
            ' Deleting transfer 1 puts OutTransfer back to 0 and empties TransferQty.
            Assert.Equal(0.0, CDbl(db.Scalar("select OutTransfer from PHH_RICE where SDate='03-04-2025'")))
            Assert.Equal(0.0, CDbl(db.Scalar("select count(*) from TransferQty")))
        End Using
    End Sub

    <Fact>
    Public Sub NonPurchSavesThePurchaseAsReceived()
        Using db As New TestDb, dlg As New Dialogs
            NewNonCommodity("SOAP", "Pcs", "40", #4/1/2025#)
            Dim f As New NonPurch
            f.Show()
            f.pdat.Value = #4/2/2025#
            f.supp.Text = "Agency" : f.cnam.Text = "SOAP" : f.qty11.Text = "25"
            Ui.Click(f.psave)
            Assert.Equal(25.0, CDbl(db.Scalar("select Received from SOAP where SDate='02-04-2025'")))
            ' The unit saved with the purchase item is copied from NonCommo, Pcs.
            Assert.Equal("Pcs", db.Scalar("select Unit from NonPurItem where PurchaseNo=1"))
            Assert.Equal("Agency", db.Scalar("select Supplier from NonPurMaster where PurchaseNo=1"))
            Ui.Click(f.pdelete)
            ' pdelete takes the 25 back off Received and removes the item.
            Assert.Equal(0.0, CDbl(db.Scalar("select Received from SOAP where SDate='02-04-2025'")))
            Assert.Equal(0.0, CDbl(db.Scalar("select count(*) from NonPurItem")))
        End Using
    End Sub

    <Fact>
    Public Sub NonAdvisedListShowsAndDeletesAWeeksList()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into dealer values('D1','B1','Ram','Town','','')")
            db.Exec("insert into NonMemoAdvItem values('Apr.2025','1st','D1','SOAP',5,1,'NA','B1','NA')")
            Dim f As New NonAdvisedList
            f.Show()
            f.cMon.Text = "Apr.2025" : f.cWee.Text = "1st" : f.dblo.Text = "B1"
            Ui.Click(f.ShowL)
            ' The quantity is stored in the grid as text formatted to five decimals.
            Assert.Equal("5.00000", CType(f.dg1.DataSource, DataSet).Tables("cha").Rows(0)("Quantity"))
            Ui.Click(f.deleAdvList)
            Assert.Contains("Deleted Successfully. No=1", dlg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabase()
        Using db As New TestDb, dlg As New Dialogs
            Dim f As New backup
            f.Show()
            f.fnam.Text = "copy.mdb"
            Ui.Click(f.bbackup)
            ' Both paths are relative, so this relies on the current directory being the test
            ' database's folder.
            Assert.Equal(File.ReadAllBytes("Distributor.mdb"), File.ReadAllBytes("copy.mdb"))
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheManual()
        ' Needs no database; only the manual text is checked.
        Dim f As New Manual
        Assert.Contains("Memo", f.Label1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub CreateStockRegisterCarriesTheClosingOverDaysWithoutRows()
        Using db As New TestDb
            NewCommodity("PHH_RICE", "2", "100", #4/1/2025#)
            db.Exec("insert into PHH_RICE values('03-04-2025',0,20,30,1,0,0,'',0,'')")
            ' The two strings answer the register's prompts; the first gives the end date
            ' 05-04-2025.
            Using dlg As New Dialogs("05-04-2025", "")
                Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem1, "Click")
                Assert.Contains("Stock Register Successfully Created.", dlg.Text)
            End Using
            Dim t = db.Query("select SDate, Opening, Received, Sale, Shortage, Closing from PHH_RICETemp")
            Assert.Equal({"01-04-2025", "02-04-2025", "03-04-2025", "04-04-2025", "05-04-2025"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
            ' Day 03 opens at 100 and closes at 100 + 20 − 30 − 1 = 89. Days 02, 04 and 05 have no
            ' rows, so each carries the previous closing forward.
            Assert.Equal({100.0, 100, 100, 89, 89}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Opening"))).ToArray)
            Assert.Equal({100.0, 100, 89, 89, 89}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Closing"))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub AChangedOpeningKeepsTheRegistersStartDate()
        Using db As New TestDb
            NewCommodity("RICE", "2", "100", #4/1/2025#)
            NewCommodity("DAL", "2", "10", #4/3/2025#)
            NewCommodity("RICE", "3", "100", #4/1/2025#)
            NewNonCommodity("SOAP", "Pcs", "40", Date.Today.AddDays(-2))
            NewNonCommodity("OIL", "Ltr", "5", Date.Today.AddDays(-1))
            NewNonCommodity("SOAP", "Pcs", "40", Date.Today.AddDays(-2))
            Using dlg As New Dialogs("05-04-2025", "")
                Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem1, "Click")
                ' DAL starts on 03-04-2025 and RICE was saved again on 01-04-2025, but the
                ' register keeps the earliest date, 01-04-2025.
                Assert.Contains("Current Opening Balance Date =01-04-2025", dlg.Text)
                ' The second menu item builds the non-PDS register while the same Dialogs answers
                ' are still in place.
                Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem, "Click")
            End Using
            ' The repeated save changed the rate to 3 and left the 100 opening, which carries to
            ' 05-04-2025 unchanged.
            Assert.Equal(3.0, CDbl(db.Scalar("select Rate from Commo where Commodity='RICE'")))
            Assert.Equal(100.0, CDbl(db.Scalar("select Closing from RICETemp where SDate='05-04-2025'")))
            ' Re-saving SOAP with the same start date still gives three days, two days ago through
            ' today, at 40 each.
            Assert.Equal({40.0, 40, 40}, db.Query("select Closing from SOAPTemp").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub NonPdsCreateStockRegisterRunsToToday()
        Using db As New TestDb, dlg As New Dialogs
            NewNonCommodity("SOAP", "Pcs", "40", Date.Today.AddDays(-2))
            Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem, "Click")
            Dim t = db.Query("select Closing from SOAPTemp")
            ' With no movements, each of the three days from two days ago to today closes at the
            ' opening 40.
            Assert.Equal({40.0, 40, 40}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray)
        End Using
    End Sub
End Class
