Public Class NonCashMemoTests
    <Fact>
    Public Sub LoadListsCommoditiesAndCalculateRefusesADuplicate()
        Using db As New TestDb, dlg As New Dialogs
            db.Exec("insert into NonCommo values('SOAP',10,0,'01-04-2025','Pcs')")
            db.Exec("insert into NonCommo values('OIL',50,0,'01-04-2025','Ltr')")
            Dim f As New NonCashMemo
            f.Show()
            Assert.Equal({"OIL", "SOAP"}, f.cnam.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
            f.com1.SelectedItem = "OIL" : f.qt1.Value = 1
            f.com2.SelectedItem = "OIL" : f.qt2.Value = 2
            Ui.Click(f.calcu)
            Assert.Equal("150.00", f.TOT.Text)
            Assert.Contains("Duplicate Commodity", dlg.Text)
        End Using
    End Sub
End Class
