''' <summary>
''' Checks that NonCashMemo lists the NonCommo commodities in name order when it loads, and that its
''' calculate step catches a commodity chosen twice and keeps SAVE disabled. With every quantity at
''' zero, SAVE refuses and writes no memo.
''' </summary>
Public Class NonCashMemoTests
    <Fact>
    Public Sub LoadListsCommoditiesAndCalculateRefusesADuplicateOrAnEmptyMemo()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into NonCommo values('SOAP',10,0,'01-04-2025','Pcs')")
            db.Exec("insert into NonCommo values('OIL',50,0,'01-04-2025','Ltr')")
            Dim f As New NonCashMemo
            f.Show()
            Assert.Equal({"OIL", "SOAP"}, f.cnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.com1.SelectedItem = "OIL" : f.qt1.Value = 1
            f.com2.SelectedItem = "OIL" : f.qt2.Value = 2
            ' OIL is at 50 on both lines. The total (1 + 2) × 50 = 150 is still shown, but the
            ' duplicate disables SAVE.
            Ui.Click(f.calcu)
            Assert.Equal("150.00", f.TOT.Text)
            Assert.Contains("Duplicate Commodity", dlg.Text)
            Assert.False(f.SAVE.Enabled)
            ' With every quantity at 0 the total is "0.00", and SAVE writes no memo.
            f.qt1.Value = 0 : f.qt2.Value = 0
            Ui.Click(f.calcu)
            Ui.Click(f.SAVE)
            Assert.Contains("Amount Not Calculated.", dlg.Text)
            Assert.Equal(0L, db.Scalar("select count(*) from NonMemoMaster"))
        End Using
    End Sub
End Class
