''' <summary>The Access SQL rules of the Jet stand-in that the jobs rest on.</summary>
Public Class OleDbTests
    <Fact>
    Public Sub CdateOrdersAcrossMonthsAndYears()
        Using db As New TestDb
            db.Exec("create table T (SDate text, Qty number)")
            For Each d In {"05-01-2024", "28-12-2023", "01-02-2024", "31-01-2024", "NA"}
                db.Exec("insert into T values(?,1)", d)
            Next
            Dim t = db.Query("select SDate from T where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)", "01-12-2023", "31-01-2024")
            Assert.Equal({"28-12-2023", "05-01-2024", "31-01-2024"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub ConcatModSelectIntoAndPositionalParameters()
        Using db As New TestDb
            db.Exec("create table T (A text, N number)")
            db.Exec("insert into T values(?,?)", "x", 12345)
            db.Exec("select A&'-'&(N mod 10000) as K into U from T where N=? and A=?", 12345, "X")
            Assert.Equal("x-2345", db.Scalar("select K from U").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionWithoutProviderFails()
        Dim e = Assert.ThrowsAny(Of Exception)(Function() TestDb.Jet("OleDbConnection", "Dsn=RationAddi"))
        Assert.IsAssignableFrom(Of ArgumentException)(e.InnerException)
    End Sub
End Class
