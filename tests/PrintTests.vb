Imports System.IO

''' <summary>The two print forms: memo prints and SaleReg_PRINT's report branches.</summary>
Public Class PrintTests
    ''' <summary>
    ''' Seeds memo no with one master row and three items: 2.5 and 1.5 are two rice schemes and 3 is
    ''' wheat, so the rice total expected below is 2.5 + 1.5 = 4.
    ''' </summary>
    Private Shared Sub SeedMemo(db As TestDb, no As Integer)
        db.Exec("insert into MemoMaster values(?,'10-02-2026','Feb.2026','1st','D1','B1','NA','WB01','','','lock','','Ram','Town')", no)
        db.Exec("insert into MemoItem values(?,'PHH_RICE',2.5,10,25,1)", no)
        db.Exec("insert into MemoItem values(?,'AAY_RICE',1.5,10,15,1)", no)
        db.Exec("insert into MemoItem values(?,'PHH_WHEAT',3,8,24,1)", no)
    End Sub

    ''' <summary>
    ''' Casts the viewer's report source to ReportDocument, throwing InvalidCastException for any
    ''' other type, and returns the DataTable the document was given.
    ''' </summary>
    Private Shared Function Shown(r As Object) As DataTable
        Return CType(r, CrystalDecisions.CrystalReports.Engine.ReportDocument).Data
    End Function

    <Fact>
    Public Sub MemoPrintFillsMemoPrintWithTotals()
        Using db As New TestDb
            SeedMemo(db, 250001)
            ' CH and PrintFlag are set before Show so the form sees them while it loads; PrintFlag
            ' 3 in the next test switches it to the Non tables.
            CH = "250001" : PrintFlag = 1
            Dim f As New CashMemo_PRINT
            f.Show()
            Dim t = Shown(f.CRV1.ReportSource)
            ' Three seeded items give three rows; the totals are read from row 0 only.
            Assert.Equal(3, t.Rows.Count)
            Assert.Equal(4.0, CDbl(t.Rows(0)("tQtyRice")))
            Assert.Equal(3.0, CDbl(t.Rows(0)("tQtyWheat")))
            Assert.Equal(0.0, CDbl(t.Rows(0)("tQtySugar")))
            Assert.IsType(Of cr2_orig_2)(f.CRV3.ReportSource)
            ' Assert.Same checks that the second viewer is fed the very same table object, not a
            ' copy.
            Assert.Same(t, Shown(f.CRV3.ReportSource))
        End Using
    End Sub

    <Fact>
    Public Sub NonMemoPrintMapsTheNonTables()
        Using db As New TestDb
            db.Exec("insert into NonMemoMaster values(10001,'10-02-2026','Feb.2026','1st','D1','B1','NA','WB01','','','unlock','paid','Ram','Town')")
            db.Exec("insert into NonMemoItem values(10001,'SOAP',4,10,40,'Pcs')")
            CH = "10001" : PrintFlag = 3
            Dim f As New CashMemo_PRINT
            f.Show()
            Dim t = Shown(f.CRV1.ReportSource)
            ' The unit stored on the item row is folded into the commodity text.
            Assert.Equal("SOAP ( in Pcs )", t.Rows(0)("Commodity"))
            Assert.Equal("paid", t.Rows(0)("MemoRemark"))
            Assert.IsType(Of Noncr2_orig_2_Orginal)(f.CRV3.ReportSource)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterBranchShowsSaleRegByDate()
        Using db As New TestDb
            ' Inserted out of order; the expected order 1, 2 shows the rows are sorted as dates,
            ' since compared as text the second memo's date would come first.
            db.Exec("insert into SaleReg (MemoDate, MemoNo) values('02-02-2026',2)")
            db.Exec("insert into SaleReg (MemoDate, MemoNo) values('30-01-2026',1)")
            type = "register"
            Dim f As New SaleReg_PRINT
            f.Show()
            Assert.IsType(Of saleRegRepo)(f.CRV1.ReportSource)
            Assert.Equal({1.0, 2.0}, Shown(f.CRV1.ReportSource).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("MemoNo"))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub StPrintBranchRunsTheCallersQuery()
        Using db As New TestDb
            SeedMemo(db, 250001)
            ' Qty > 2 keeps 2.5 and 3 of the seeded 2.5, 1.5 and 3, hence two rows.
            type = "newsale" : stPrint = "select Commodity, Qty from MemoItem where Qty > 2"
            Dim f As New SaleReg_PRINT
            f.Show()
            Assert.IsType(Of saleRegNew)(f.CRV1.ReportSource)
            Assert.Equal(2, Shown(f.CRV1.ReportSource).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BatchPrintPrintsEachMemoButTheLast()
        Using db As New TestDb, dlg As New Dialogs
            SeedMemo(db, 250001)
            SeedMemo(db, 250002)
            ' arr ends in 0, and only the two real memo numbers are expected to print.
            type = "CashMemoAllPrint" : arr = {250001, 250002, 0}
            Dim out As New StringWriter, keep = Console.Out
            ' Print output goes to the console; Finally restores the old writer even if the form
            ' throws, so later tests' output is not captured here.
            Console.SetOut(out)
            Try
                Dim f As New SaleReg_PRINT
                f.Show()
            Finally
                Console.SetOut(keep)
            End Try
            Dim printed = out.ToString
            ' Splitting on the report name yields one more piece than there are matches, so Length
            ' - 1 counts the prints.
            Assert.Equal(2, printed.Split({"cr2_memoAllPrint"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("250002", printed)
            Assert.Contains("2 Memos' Print Completed.", dlg.Text)
        End Using
    End Sub
End Class
