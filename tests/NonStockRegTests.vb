Public Class NonStockRegTests
    ' Two non-PDS commodities over April and May 2025. SOAP closes April at
    ' 200+100+5-50-2-10 = 243 and May at 243+30-80 = 193; OIL closes May at 40-15 = 25.
    Private Function Form(db As TestDb, from As Date, till As Date) As NonStockReg
        db.Exec("insert into NonCommo values('SOAP',10,200,'01-04-2025','Pcs')")
        db.Exec("insert into NonCommo values('OIL',50,40,'01-04-2025','Ltr')")
        For Each c In {"SOAP", "OIL"}
            db.Exec("create table [" & c & "](SDate TEXT, Opening NUMBER, Received NUMBER, Sale NUMBER, Shortage NUMBER, Closing NUMBER, InTransfer NUMBER, FromCommo TEXT, OutTransfer NUMBER, ToCommo TEXT)")
        Next
        For Each row In {"'01-04-2025',200,0,0,0,0,0,'',0,''", "'05-04-2025',0,100,0,0,0,0,'',0,''",
                         "'10-04-2025',0,0,50,0,0,0,'',0,''", "'15-04-2025',0,0,0,2,0,0,'',0,''",
                         "'20-04-2025',0,0,0,0,0,0,'',10,'OIL'", "'25-04-2025',0,0,0,0,0,5,'OIL',0,''",
                         "'05-05-2025',0,30,0,0,0,0,'',0,''", "'12-05-2025',0,0,80,0,0,0,'',0,''"}
            db.Exec("insert into [SOAP] values(" & row & ")")
        Next
        db.Exec("insert into [OIL] values('01-04-2025',40,0,0,0,0,0,'',0,'')")
        db.Exec("insert into [OIL] values('12-05-2025',0,0,15,0,0,0,'',0,'')")
        ' Non-PDS > Create Stock Register builds the <C>Temp tables up to today.
        Ui.Raise(New MainMenu().CreateStockRegisterToolStripMenuItem, "Click")
        Dim f As New NonStockReg
        f.Show()
        f.dp1.Value = from : f.dp2.Value = till
        Return f
    End Function

    Private Function Report() As DataTable
        Dim p = Application.OpenForms.OfType(Of SaleReg_PRINT).Last()
        Return CType(p.CRV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Data
    End Function

    Private Function Pick(t As DataTable, key As String, Optional col As String = "Commodity") As DataRow
        Return t.Select(col & "='" & key & "'").Single()
    End Function

    ' Asserts Opening, Received, Total, Sale, Shortage, Closing, InTransfer, OutTransfer.
    Private Sub Figures(r As DataRow, ParamArray v() As Double)
        Dim names = {"Opening", "Received", "Total", "Sale", "Shortage", "Closing", "InTransfer", "OutTransfer"}
        For n = 0 To v.Length - 1
            Assert.True(Math.Abs(CDbl(r(names(n))) - v(n)) < 0.000001, names(n) & "=" & r(names(n)).ToString)
        Next
    End Sub

    Private Function Grid(f As NonStockReg) As DataTable
        Return CType(f.dg1.DataSource, DataSet).Tables("cha")
    End Function

    <Fact>
    Public Sub PeriodicReportSumsThePeriodAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            Assert.Equal("243.000", Pick(Grid(f), "SOAP")("ClosingQty"))
            Ui.Click(f.perrepo)
            Dim t = Report()
            Figures(Pick(t, "SOAP"), 200, 100, 305, 50, 2, 243, 5, 10)
            Figures(Pick(t, "OIL"), 40, 0, 40, 0, 0, 40)
        End Using
    End Sub

    <Fact>
    Public Sub WeeklyReportOpensWithTheClosingBeforeTheWeekAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #5/5/2025#, #5/11/2025#)
            f.cMon.Text = "May.2025" : f.cWee.Text = "2nd"
            Ui.Click(f.weekly)
            Assert.Equal("May.2025, 2nd", Pick(Grid(f), "SOAP")("Week"))
            Ui.Click(f.weerepo)
            Figures(Pick(Report(), "SOAP"), 243, 30, 273, 0, 0, 273)
        End Using
    End Sub

    <Fact>
    Public Sub StockRegisterListsEachDayAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #4/30/2025#, #5/5/2025#)
            f.cnam.Text = "SOAP"
            Ui.Click(f.stock)
            Assert.Equal("6", f.co.Text)
            Ui.Click(f.stoclrepo)
            Dim t = Report()
            Assert.Equal(6, t.Rows.Count)
            Figures(Pick(t, "30-04-2025", "SDate"), 243, 0, 243, 0, 0, 243)
            Figures(Pick(t, "05-05-2025", "SDate"), 243, 30, 273, 0, 0, 273)
        End Using
    End Sub

    <Fact>
    Public Sub YearlyReportOpensEachMonthWithThePreviousClosingAndPrintsIt()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #4/1/2025#, #5/31/2025#)
            f.cnam.Text = "SOAP"
            Ui.Click(f.yearly)
            Ui.Click(f.yearrepo)
            Dim t = Report()
            Figures(Pick(t, "Apr.2025", "FromDate"), 200, 100, 305, 50, 2, 243, 5, 10)
            Figures(Pick(t, "May.2025", "FromDate"), 243, 30, 273, 80, 0, 193, 0, 0)
            Figures(Pick(t, "Jun.2025", "FromDate"), 193, 0, 193, 0, 0, 193)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheGridToReportXls()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            Ui.Click(f.exp_excel)
            Dim lines = IO.File.ReadAllLines("report.xls")
            Assert.StartsWith("Commodity" & vbTab & "OpeningQty", lines(0))
            Assert.Equal({"OIL", "SOAP"}, lines.Skip(1).Select(Function(l) l.Split(vbTab)(0)).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub SumAddsTheSelectedCells()
        Using db As New TestDb, dlg As New Dialogs
            Dim f = Form(db, #4/1/2025#, #4/30/2025#)
            Ui.Click(f.periodic)
            f.dg1.ClearSelection()
            f.dg1(10, 0).Selected = True
            f.dg1(10, 1).Selected = True
            Ui.Click(f.dgSum)
            Assert.EndsWith("Total:(2) = 283", Application.OpenForms.OfType(Of Sum_Display).Single().t1.Text)
        End Using
    End Sub
End Class
