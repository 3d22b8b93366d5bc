' Windows form for keeping per-dealer and per-godown distance and rate rows in the RateDealer and
' RateGodown tables, browsing them in two grids, exporting either grid to an Excel sheet, and
' building the monthly rebate tables RebateBill and RebateBillDO. Every handler works through the
' shared st, adp, cmd, ds1, r and cn, so each query replaces the previous query text and adapter,
' and each method that opens cn closes it in its Finally block. Clicking a grid row copies its
' cells into the edit fields, and the save and update handlers write those fields back. RebateBill
' fills arrComm and NoOfComm for the chosen month. RebateBillCommo reads them along with the
' RebateBill table, so it must run after RebateBill, as NonNfsaRebate_Click does. The bill buttons
' set the commodity filter INV before either routine runs.
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel  ' add reference of excel from com and add Microsoft.Office.Interop.Excel to inports 

Public Class RateChange

    ''' <summary>
    ''' Word tables for fun and nct, filled in the Load handler. Slot 0 of u, t and teen is never
    ''' set, so each table is read only at 1..9. w collects the words and is only ever appended to,
    ''' so a caller must clear it before calling nct.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12), w As String
    ''' <summary>
    ''' Commodity names for the selected month, stored at 1..NoOfComm so that slot k lines up with
    ''' the Qtyk, Amtk and Comk columns of RebateBill. RebateBill re-dimensions the array to the
    ''' number of commodities it finds.
    ''' </summary>
    Dim arrComm(9) As String
    Dim NoOfComm As Integer
    ''' <summary>
    ''' Resets the edit fields, fills the month list for the current April-to-March year, then loads
    ''' the dealer and godown choices and the number-word tables.
    ''' </summary>
    Private Sub RateChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call refre_Click(sender, e)
        Dim i, j As Integer
        Dim mon(12) As String
        mon(1) = "Apr."
        mon(2) = "May."
        mon(3) = "Jun."
        mon(4) = "Jul."
        mon(5) = "Aug."
        mon(6) = "Sep."
        mon(7) = "Oct."
        mon(8) = "Nov."
        mon(9) = "Dec."
        mon(10) = "Jan."
        mon(11) = "Feb."
        mon(12) = "Mar."
        cMon.Items.Clear()
        ' The year and month come back as numbers through Format. In January to March (month below
        ' 4) the list starts with April of the previous year. For example, in month 2 of year Y
        ' the list runs from Apr.Y-1 to Mar.Y.
        Dim y As Integer = Format(Now.Date.Year, "0000")
        j = Format(Now.Date.Month, "00")
        If j < 4 Then y = y - 1
        For i = 1 To 12
            ' Entry 10 is January, so the year moves forward here and the last three months carry
            ' the next year.
            If i = 10 Then y = y + 1
            cMon.Items.Add(mon(i) & y)
        Next
        Try
            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            ' Binding an empty DataSet clears dg1. The dealer rows themselves go only into the two
            ' combo boxes.
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To r - 1
                ' Column 0 of dealer is the dealer code and column 2 is the name. The same row
                ' index keeps the two lists aligned item for item.
                dcod.Items.Add(ds.Tables("com").Rows(i)(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i)(2).ToString)
            Next
            If r = 0 Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
        Try
            ' UNION also removes duplicates, so a godown that appears in both DoMaster and
            ' RateGodown is listed once, sorted by the single column.
            st = "select distinct GoDown from DoMaster union select distinct GoDown from RateGoDown order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "com")
            gna.Items.Clear()
            gna.Text = ""
            For i = 0 To r - 1
                gna.Items.Add(ds1.Tables("com").Rows(i)(0))
            Next
            gno.Text = "Total No. Of Godown=" & r
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        u(1) = " One"
        u(2) = " Two"
        u(3) = " Three"
        u(4) = " Four"
        u(5) = " Five"
        u(6) = " Six"
        u(7) = " Seven"
        u(8) = " Eight"
        u(9) = " Nine"
        t(1) = " Ten"
        t(2) = " Twenty"
        t(3) = " Thirty"
        t(4) = " Fourty"
        t(5) = " Fifty"
        t(6) = " Sixty"
        t(7) = " Seventy"
        t(8) = " Eighty"
        t(9) = " Ninety"

        teen(1) = " Eleven"
        teen(2) = " Twelve"
        teen(3) = " Thirteen"
        teen(4) = " Fourteen"
        teen(5) = " Fifteen"
        teen(6) = " Sixteen"
        teen(7) = " Seventeen"
        teen(8) = " Eighteen"
        teen(9) = " Nineteen"


    End Sub
    ''' <summary>
    ''' Appends the English words for n (1 to 99) to w. For example, 11 to 19 use teen, 1 to 9 use
    ''' u, exact tens use t alone (10 gives " Ten"), and 47 gives " Fourty" &amp; " " &amp; "
    ''' Seven". When n is 0, the last branch runs with t(0) and u(0), which are never set.
    ''' </summary>
    Public Sub fun(ByVal n As Integer)
        If (n > 10 And n < 20) Then
            w = w & teen(n Mod 10)
        Else
            If (n > 0 And n < 10) Then
                w = w & u(n)
            Else
                If (n Mod 10 = 0) Then
                    ' n / 10 is floating-point division, and Int truncates it, so 40 / 10 gives
                    ' index 4.
                    w = w & t(Int(n / 10))

                Else
                    w = w & t(Int(n / 10)) & " " & u(n Mod 10)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the words for n in the lakh/crore grouping by peeling off crores, lakhs, thousands
    ''' and hundreds in turn. Each step calls fun with the quotient and keeps the remainder. For
    ''' example, 1234567 becomes Twelve Lac, Thirty Four Thousand, Five Hundred, Sixty Seven. A
    ''' group that is zero is skipped because of its range test.
    ''' </summary>
    Public Sub nct(ByVal n As Integer)
        If (n > 9999999 And n < 1000000000) Then
            fun(Int(n / 10000000))
            w = w & " Crore "
            n = n Mod 10000000
        End If
        If (n > 99999 And n < 10000000) Then
            fun(Int(n / 100000))
            w = w & " Lac "
            n = n Mod 100000
        End If
        If (n > 999 And n < 100000) Then
            fun(Int(n / 1000))
            w = w & " Thousand "
            n = n Mod 1000
        End If
        If (n > 99 And n < 1000) Then
            fun(Int(n / 100))
            w = w & " Hundred "
            n = n Mod 100
        End If
        ' What remains is below 100, so fun can handle it directly. A remainder of 0 adds no
        ' words.
        If (n <> 0) Then
            fun(n)
        End If

    End Sub
    
    ''' <summary>
    ''' Reloads the dealer code and name lists, keeping only dealers whose Block equals the block
    ''' field.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try
            ' SqlText doubles any quote so the block text can sit inside the quoted SQL literal.
            st = "select * from dealer where Block='" & SqlText(dblo.Text.Trim) & "' order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i As Integer = 0 To r - 1
                dcod.Items.Add(ds.Tables("com").Rows(i)(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i)(2).ToString)
            Next
            If r = 0 Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a dealer by the exact name typed, fills block, code and address from the first
    ''' match, and replaces the code list with the codes of every dealer with that name.
    ''' </summary>
    Private Sub MemoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoName.Click

        Try
            Dim ds As New DataSet
            st = "select * from dealer where Dname='" & SqlText(dnam.Text.Trim) & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                ' Columns of dealer as used throughout this form: 0 code, 1 block, 2 name, 3
                ' address.
                dblo.Text = ds.Tables("com").Rows(0)(1).ToString
                dcod.Text = ds.Tables("com").Rows(0)(0).ToString
                dadd.Text = ds.Tables("com").Rows(0)(3).ToString

                dcod.Items.Clear()

                For i = 0 To r - 1
                    dcod.Items.Add(ds.Tables("com").Rows(i)(0).ToString)
                Next
            Else
                dcod.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the rate and godown edit fields to zero or blank. Both grids are emptied by binding
    ''' them to a fresh, empty ds1.
    ''' </summary>
    Private Sub refre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refre.Click


        ddi.Text = "0"
        dcod.Text = ""
        graF.Text = "0"
        graL.Text = "0"
        graU.Text = "0"
        gdi.Text = "0"
        gna.Text = ""

        ds1 = New DataSet
        dg1.DataSource = ds1
        dg2.DataSource = ds1
    End Sub

    ''' <summary>
    ''' When a dealer code is picked, fills the dealer's details and then its RateDealer row. If the
    ''' dealer has no rate row, the rate fields reset to 0 and a message says so.
    ''' </summary>
    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from dealer where DealerCode='" & SqlText(dcod.Text.Trim) & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dblo.Text = ds.Tables("com").Rows(0)(1).ToString
                dnam.Text = ds.Tables("com").Rows(0)(2).ToString
                dadd.Text = ds.Tables("com").Rows(0)(3).ToString
            Else
                dnam.Text = ""
                dadd.Text = ""
            End If
            ' Unlike the first lookup, this one uses the untrimmed code, so surrounding spaces in
            ' the field take part in the match.
            st = "select * from RateDealer where DealerCode='" & SqlText(dcod.Text) & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r <> 0 Then
                ' RateDealer columns in insert order: 0 code, 1 distance, 2 freight, 3 loading and
                ' 4 unloading rate.
                ddi.Text = ds.Tables("cha").Rows(0)(1).ToString
                draF.Text = ds.Tables("cha").Rows(0)(2).ToString
                draL.Text = ds.Tables("cha").Rows(0)(3).ToString
                draU.Text = ds.Tables("cha").Rows(0)(4).ToString
            Else

                ddi.Text = "0"
                draF.Text = "0"
                draL.Text = "0"
                draU.Text = "0"
                MsgBox("Rate Not Created.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value can be placed between quotes in SQL text. For
    ''' example, O'Neil becomes O''Neil. A Nothing string gives an empty string.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Runs any query into the shared ds1, shows the row count in co2 and binds the result to dg2.
    ''' A failed query only shows a message, leaving dg2 as it was.
    ''' </summary>
    Sub gshow(ByVal ss As String)
        Try
            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co2.Text = r
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Rate Not Created." & ex.ToString)
        End Try
    End Sub
    Private Sub gdisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gdisp.Click
        st = "select * from RateGodown order by GoDown"
        Call gshow(st)
    End Sub
    ''' <summary>
    ''' Same as gshow but for dg1 and the count in co. It also widens column 1, which assumes the
    ''' query returns at least two columns; both callers do.
    ''' </summary>
    Sub dshow(ByVal ss As String)
        Try
            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(1).Width = 200
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ddisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddisp.Click
        ' Joins each dealer with its rate row. The seven columns in this order are what
        ' dg1_CellClick copies into the edit fields. val() sorts codes as numbers, so 9 comes
        ' before 10.
        st = "select d.DealerCode,d.Dname,d.Daddress,r.Distance,r.FreightRate,r.LoadingRate,r.UnloadingRate from dealer d, RateDealer r where d.DealerCode=r.DealerCode  order by  val(d.DealerCode)"
        Call dshow(st)
    End Sub

    Private Sub gna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gna.Click

    End Sub

    ''' <summary>
    ''' Shows the chosen godown's RateGodown row in dg2 and copies its distance and rates into the
    ''' edit fields, or zeros them with a message when there is no row.
    ''' </summary>
    Private Sub gna_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gna.SelectedIndexChanged
        Try
            st = "select * from RateGodown where GoDown='" & SqlText(gna.Text) & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co2.Text = r
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
            If r <> 0 Then
                gdi.Text = ds1.Tables("cha").Rows(0)(1).ToString
                graF.Text = ds1.Tables("cha").Rows(0)(2).ToString
                graL.Text = ds1.Tables("cha").Rows(0)(3).ToString
                graU.Text = ds1.Tables("cha").Rows(0)(4).ToString
            Else
                gdi.Text = "0"
                graF.Text = "0"
                graL.Text = "0"
                graU.Text = "0"
                MsgBox("Rate Not Created.")
            End If
        Catch ex As Exception
            MsgBox("Rate Not Created." & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new RateGodown row from the edit fields, with today's date as the last column, then
    ''' shows that godown alone in dg2.
    ''' </summary>
    Private Sub gsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gsave.Click
        ' Entry date as a dd-mm-yyyy text, built from zero-padded parts.
        Dim ent As String = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
        Try
            If gna.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If graF.Text = "" Then graF.Text = 0
            If gdi.Text = "" Then gdi.Text = 0
            cn.Open()
            ' OleDb binds the ? markers by position, so the order of the AddWithValue calls below
            ' must match the column order of RateGodown.
            st = "insert into RateGodown values(?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", gna.Text)
            cmd.Parameters.AddWithValue("?", gdi.Text)
            cmd.Parameters.AddWithValue("?", graF.Text)
            cmd.Parameters.AddWithValue("?", graL.Text)
            cmd.Parameters.AddWithValue("?", graU.Text)
            cmd.Parameters.AddWithValue("?", ent)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Added.")
            st = "select * from RateGodown where GoDown='" & SqlText(gna.Text) & "'"
            ' gshow runs on the already-open connection, and the Finally below closes it.
            Call gshow(st)
        Catch ex As Exception
            ' Any failure reaches this message, including a closed-connection or type error, not
            ' only a duplicate key.
            MsgBox("Godown Already Exist.")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a RateDealer row for the selected code. The seventh column is always written as an
    ''' empty string, and dg1 is then reloaded with the full rate list.
    ''' </summary>
    Private Sub dSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dSAVE.Click
        Dim ent As String = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
        Try
            If dcod.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            ' Only the distance gets a default of 0 here. Empty rate fields are passed as empty
            ' strings.
            If ddi.Text = "" Then ddi.Text = 0
            cn.Open()
            st = "insert into RateDealer values(?,?,?,?,?,?,'')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dcod.Text)
            cmd.Parameters.AddWithValue("?", ddi.Text)
            cmd.Parameters.AddWithValue("?", draF.Text)
            cmd.Parameters.AddWithValue("?", draL.Text)
            cmd.Parameters.AddWithValue("?", draU.Text)
            cmd.Parameters.AddWithValue("?", ent)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Added.")
            Call ddisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Dealer Data Already Exist.")
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the selected dealer's rate row with the current field values. The Finally closes cn
    ''' whether or not the transaction committed.
    ''' </summary>
    Private Sub ddele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddele.Click
        Dim ent As String = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
        Try
            If dcod.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If draF.Text = "" Then draF.Text = 0
            If ddi.Text = "" Then ddi.Text = 0
            cn.Open()
            ' Update is done as delete then re-insert, using the same parameter order as
            ' dSAVE_Click. Both run in one transaction, so a refused insert keeps the old row
            ' (closing the connection rolls it back).
            Dim tr As OleDb.OleDbTransaction = cn.BeginTransaction()
            ' The delete uses the trimmed code, but the insert below stores dcod.Text untrimmed.
            st = "delete from RateDealer where DealerCode='" & SqlText(dcod.Text.Trim) & "'"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
            cmd.ExecuteNonQuery()
            st = "insert into RateDealer values(?,?,?,?,?,?,'')"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
            cmd.Parameters.AddWithValue("?", dcod.Text)
            cmd.Parameters.AddWithValue("?", ddi.Text)
            cmd.Parameters.AddWithValue("?", draF.Text)
            cmd.Parameters.AddWithValue("?", draL.Text)
            cmd.Parameters.AddWithValue("?", draU.Text)
            cmd.Parameters.AddWithValue("?", ent)
            cmd.ExecuteNonQuery()
            tr.Commit()
            MsgBox(" Successfully Updated.")
            Call ddisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Check Selection.")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the selected godown's RateGodown row with the current field values and refreshes
    ''' dg2 with that godown only.
    ''' </summary>
    Private Sub gdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gdele.Click
        Dim ent As String = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
        Try
            If gna.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If graF.Text = "" Then graF.Text = 0
            If gdi.Text = "" Then gdi.Text = 0
            cn.Open()
            ' Replaces the godown's row by delete then insert in one transaction, like ddele_Click.
            Dim tr As OleDb.OleDbTransaction = cn.BeginTransaction()
            st = "delete from RateGodown where GoDown='" & SqlText(gna.Text.Trim) & "'"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
            cmd.ExecuteNonQuery()
            st = "insert into RateGodown values(?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
            cmd.Parameters.AddWithValue("?", gna.Text)
            cmd.Parameters.AddWithValue("?", gdi.Text)
            cmd.Parameters.AddWithValue("?", graF.Text)
            cmd.Parameters.AddWithValue("?", graL.Text)
            cmd.Parameters.AddWithValue("?", graU.Text)
            cmd.Parameters.AddWithValue("?", ent)
            cmd.ExecuteNonQuery()
            tr.Commit()
            MsgBox(" Successfully Updated.")
            st = "select * from RateGodown where GoDown='" & SqlText(gna.Text) & "'"
            Call gshow(st)
        Catch ex As Exception
            MsgBox("Check Selection.")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked dg2 row into the godown edit fields, assuming the RateGodown column
    ''' layout.
    ''' </summary>
    Private Sub dg2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellClick
        Try

            ' A row index below 0 is the header. The last row is rejected as well, and the Excel
            ' export loops skip that same row.
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then

                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Any failure while reading a cell is swallowed, so fields assigned before the failing
            ' cell keep their new values.
            gna.Text = Me.dg2.Rows(e.RowIndex).Cells(0).Value
            gdi.Text = Me.dg2.Rows(e.RowIndex).Cells(1).Value
            graF.Text = Me.dg2.Rows(e.RowIndex).Cells(2).Value
            graL.Text = Me.dg2.Rows(e.RowIndex).Cells(3).Value
            graU.Text = Me.dg2.Rows(e.RowIndex).Cells(4).Value
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

    ''' <summary>
    ''' Copies a dg1 row laid out like the ddisp_Click query into the dealer and rate fields.
    ''' </summary>
    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try

            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then

                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            dcod.Text = Me.dg1.Rows(e.RowIndex).Cells(0).Value
            dnam.Text = Me.dg1.Rows(e.RowIndex).Cells(1).Value
            dadd.Text = Me.dg1.Rows(e.RowIndex).Cells(2).Value
            ' After Button2_Click, dg1 has only three columns, so Cells(3) throws here and only
            ' code, name and address are filled.
            ddi.Text = Me.dg1.Rows(e.RowIndex).Cells(3).Value
            draF.Text = Me.dg1.Rows(e.RowIndex).Cells(4).Value
            draL.Text = Me.dg1.Rows(e.RowIndex).Cells(5).Value
            draU.Text = Me.dg1.Rows(e.RowIndex).Cells(6).Value
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Releases the COM reference held for obj and forces a garbage collection so Excel's objects
    ''' are freed. Setting obj to Nothing affects only this local copy.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Writes dg1 into a new workbook, saves it as report.xls and opens it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Try

            Dim misValue As Object = System.Reflection.Missing.Value
            Dim oExcel As New excel.Application
            Dim oBooks As excel.Workbook = Nothing
            Dim oSheet As excel.Worksheet = Nothing
            ' The relative name is resolved against the process's current directory.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            Try
                oBooks = oExcel.Workbooks.Add(misValue)
                oSheet = oBooks.Sheets("sheet1")
                Dim i, j As Integer
                For i = 0 To dg1.ColumnCount - 1
                    ' Row 1 holds the headers, and grid row j goes to sheet row j + 2, since Excel
                    ' cells are 1-based.
                    oSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
                Next
                For j = 0 To dg1.RowCount - 2
                    For i = 0 To dg1.ColumnCount - 1
                        ' A cell whose Value is Nothing makes ToString throw. The outer Catch then
                        ' shows the error after the Finally has closed Excel.
                        oSheet.Cells(j + 2, i + 1) = dg1.Item(i, j).Value.ToString
                    Next
                Next
                oSheet.SaveAs(reportPath)
            Finally
                ' The sheet was already saved by SaveAs, so the workbook is closed without saving
                ' again before Excel quits and each COM object is released.
                If oBooks IsNot Nothing Then oBooks.Close(False)
                oExcel.Quit()
                releaseObject(oExcel)
                releaseObject(oBooks)
                releaseObject(oSheet)
            End Try
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same export as exp_excel_Click, but it takes the godown grid dg2 and writes to the same
    ''' report.xls.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim misValue As Object = System.Reflection.Missing.Value
            Dim oExcel As New excel.Application
            Dim oBooks As excel.Workbook = Nothing
            Dim oSheet As excel.Worksheet = Nothing
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            Try
                oBooks = oExcel.Workbooks.Add(misValue)
                oSheet = oBooks.Sheets("sheet1")
                Dim i, j As Integer
                For i = 0 To dg2.ColumnCount - 1
                    oSheet.Cells(1, i + 1) = dg2.Columns(i).HeaderText
                Next
                For j = 0 To dg2.RowCount - 2
                    For i = 0 To dg2.ColumnCount - 1
                        oSheet.Cells(j + 2, i + 1) = dg2.Item(i, j).Value.ToString
                    Next
                Next
                oSheet.SaveAs(reportPath)
            Finally
                If oBooks IsNot Nothing Then oBooks.Close(False)
                oExcel.Quit()
                releaseObject(oExcel)
                releaseObject(oBooks)
                releaseObject(oSheet)
            End Try
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Lists dealers that have no RateDealer row. Only three columns come back, which
        ' dg1_CellClick handles only in part.
        st = "select d.DealerCode,d.Dname,d.Daddress from dealer d where d.DealerCode not in(select DealerCode from RateDealer)  order by Dname"
        Call dshow(st)
    End Sub
    ''' <summary>
    ''' Returns the 1-based position of CommNa in arrComm. If the name is not there, nothing is
    ''' assigned, and the caller's Integer gets 0.
    ''' </summary>
    Function CommoNo(ByVal CommNa As String)
        Dim i As Integer = 0
        For i = 1 To NoOfComm
            If arrComm(i) = CommNa Then
                CommoNo = i
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Rebuilds the RebateBill table for the month in cMon from dealers with a rate row, limited to
    ''' commodities that match INV. It then sets each dealer's distance slab and rate, fills
    ''' per-commodity quantities and amounts, and either prints the table or, when type is
    ''' RebateBillDO, stops so RebateBillCommo can summarise it.
    ''' </summary>
    Sub RebateBill()

        If cMon.Text = "" Then MsgBox("Month Not Selected") : Exit Sub

        Dim a, b, c, d As String
        Me.Cursor = Cursors.WaitCursor
        ' Slab labels begin with a digit, so sorting by slab in RebateBillCommo puts them in
        ' distance order.
        a = "1.SLAB_0_to_8_Km"
        b = "2.SLAB_9_to_20_Km"
        c = "3.SLAB_21_to_40_Km"
        d = "4.SLAB_41_to_60_Km"
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Starts from an empty table, then seeds one row per dealer that has a RateDealer row.
            st = "delete from RebateBill"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into RebateBill(DealerCode,DealerName,DealerAddress,Distance) select d.DealerCode,d.Dname,d.Daddress,r.Distance from dealer d, RateDealer r where d.DealerCode=r.DealerCode"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' INV is a SQL condition set by the button handler and spliced in as is.
            st = "select distinct Commodity  from MemoItem mi, MemoMaster mm where forMonth='" & SqlText(cMon.Text) & "'  AND  mi.MemoNo=mm.MemoNo and " & INV & " order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer = adp.Fill(ds, "cha")
            Dim Comname As String

            ' The commodity count and names are kept on the form for CommoNo and RebateBillCommo.
            ' Names sit at 1..r, and slot 0 stays unused.
            NoOfComm = r
            ReDim arrComm(0 To NoOfComm)

            For i As Integer = 0 To r - 1
                Comname = ds.Tables("cha").Rows(i)(0).ToString
                arrComm(i + 1) = Comname
                ' Every RebateBill row gets the same name in column Com(i+1), so each column
                ' heading is the same for all dealers.
                st = "update RebateBill set Com" & i + 1 & "='" & SqlText(Comname) & "'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Next
            ' Each slab's rate is written first, and a cap statement for the same distance range
            ' follows it, so the order of these statements matters.
            st = "update RebateBill set  Slab='" & a & "', BeyondDistance=Distance-0, TrRatePerQtl=0.00 where  Distance<=8"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' For example, Distance 15 gives (15 - 8) × 1.20 = 8.40, which the next statement
            ' lowers to 7.20. From Distance 14 upward, this slab sits at the cap.
            st = "update RebateBill set Slab='" & b & "', BeyondDistance=Distance-8, TrRatePerQtl=(Distance-8)*1.20  where  Distance>8 and Distance<=20"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RebateBill set  TrRatePerQtl=7.20 where TrRatePerQtl>7.20 and  Distance>8 and Distance<=20"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' For example, Distance 30 gives 7.20 + 10 × 1.08 = 18.00, which is under the cap.
            ' Distance 40 would give 28.80 and is capped to 21.60.
            st = "update RebateBill set  Slab='" & c & "', BeyondDistance=Distance-20, TrRatePerQtl=7.20+(Distance-20)*1.08  where  Distance>20 and Distance<=40"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RebateBill set  TrRatePerQtl=21.60 where TrRatePerQtl>21.60 and  Distance>20 and Distance<=40"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' For example, Distance 45 gives 21.60 + 5 × 0.78 = 25.50, while Distance 50 gives
            ' 29.40 and is capped to 27.60.
            st = "update RebateBill set Slab='" & d & "', BeyondDistance=Distance-40, TrRatePerQtl=21.60+(Distance-40)*0.78 where  Distance>40"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RebateBill set  TrRatePerQtl=27.60 where TrRatePerQtl>27.60 and  Distance>40"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'trrate computation

            st = "select  distinct DealerCode from MemoMaster where forMonth='" & SqlText(cMon.Text) & "'"
            ' Only dealers with memos in the month are visited. An update for a dealer with no
            ' RebateBill row changes nothing.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds0 As New DataSet
            Dim s As Integer = adp.Fill(ds0, "cha")
            Dim CommDe As String
            For i As Integer = 0 To s - 1
                CommDe = ds0.Tables("cha").Rows(i)(0).ToString
                ' DoEvents lets the form repaint during this per-dealer loop, which issues many
                ' queries; the form takes no clicks until the loop ends.
                Me.Enabled = False
                System.Windows.Forms.Application.DoEvents()
                ' Per-commodity quantity totals for one dealer, sorted by commodity. The blocks
                ' below handle rows 0 to 14, one for each Qty column.
                st = "select sum(mi.Qty),Commodity  from MemoItem mi, MemoMaster mm where DealerCode='" & SqlText(CommDe) & "' and  forMonth='" & SqlText(cMon.Text) & "'  AND  mi.MemoNo=mm.MemoNo and " & INV & " group by Commodity order by Commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim ds1 As New DataSet
                Dim r1 As Integer = adp.Fill(ds1, "cha")
                Dim qty As Double = 0
                Dim comna As String = ""
                Try
                    ' Each block handles one result row. When the dealer has fewer commodities,
                    ' reading the missing row throws, and the empty Catch skips that block.
                    qty = ds1.Tables("cha").Rows(0)(0).ToString
                    comna = ds1.Tables("cha").Rows(0)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    ' CommoNo maps the commodity to its column number, so the quantity goes into
                    ' Qtyk and the amount into Amtk. The amount is computed in SQL as the quantity
                    ' times the row's TrRatePerQtl.
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(1)(0).ToString
                    comna = ds1.Tables("cha").Rows(1)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(2)(0).ToString
                    comna = ds1.Tables("cha").Rows(2)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(3)(0).ToString
                    comna = ds1.Tables("cha").Rows(3)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(4)(0).ToString
                    comna = ds1.Tables("cha").Rows(4)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(5)(0).ToString
                    comna = ds1.Tables("cha").Rows(5)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(6)(0).ToString
                    comna = ds1.Tables("cha").Rows(6)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(7)(0).ToString
                    comna = ds1.Tables("cha").Rows(7)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(8)(0).ToString
                    comna = ds1.Tables("cha").Rows(8)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(9)(0).ToString
                    comna = ds1.Tables("cha").Rows(9)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(10)(0).ToString
                    comna = ds1.Tables("cha").Rows(10)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(11)(0).ToString
                    comna = ds1.Tables("cha").Rows(11)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(12)(0).ToString
                    comna = ds1.Tables("cha").Rows(12)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(13)(0).ToString
                    comna = ds1.Tables("cha").Rows(13)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Try
                    qty = ds1.Tables("cha").Rows(14)(0).ToString
                    comna = ds1.Tables("cha").Rows(14)(1).ToString
                    Dim cno As Integer = CommoNo(comna)
                    st = "update RebateBill set Qty" & cno & "=" & Format(qty, "0.00000") & ",Amt" & cno & "=" & qty & " * TrRatePerQtl where  DealerCode='" & SqlText(CommDe) & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try

                ' Distinct memo numbers of this dealer for the month, used to build the Period
                ' text.
                st = "select distinct mm.MemoNo  from MemoItem mi, MemoMaster mm where DealerCode='" & SqlText(CommDe) & "' and  forMonth='" & SqlText(cMon.Text) & "'  AND  mi.MemoNo=mm.MemoNo and " & INV
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                Dim r2 As Integer = adp.Fill(ds2, "cha")
                Dim memoNa As String = ""
                Dim Yr As String
                For kk = 0 To r2 - 1
                    Try
                        ' Substring(4) drops the first four characters. A memo number with exactly
                        ' four characters gives an empty string and is skipped, and one with fewer
                        ' throws and is ignored.
                        Yr = ds2.Tables("cha").Rows(kk)(0).ToString.Substring(4)
                        ' Each piece is placed in front, so the list comes out in reverse order
                        ' and ends with ", ". For example, pieces 12 and then 13 give "13, 12, ".
                        If Yr <> "" Then memoNa = Yr & ", " & memoNa
                    Catch ex As Exception
                    End Try
                Next
                st = "update RebateBill set Period='" & SqlText(memoNa) & "' where  DealerCode='" & SqlText(CommDe) & "'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next
            ' BIL and utype come from the bill button handlers. TotalQty is the sum of Qty1 to
            ' Qty15, formatted to five decimals.
            st = "update RebateBill set Rem2='" & utype & "',Rem1='" & BIL & "',MonthWeek='" & SqlText(cMon.Text) & "',TotalQty=format(Qty1+Qty2+Qty3+Qty4+Qty5+Qty6+Qty7+Qty8+Qty9+Qty10+Qty11+Qty12+Qty13+Qty14+Qty15,'0.00000')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Removes dealers who had no matching quantity in the month.
            st = "delete from RebateBill where TotalQty=0"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RebateBill set Amount=TotalQty*TrRatePerQtl"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Slab 1 has rate 0, so every dealer within 8 of distance is removed here. The summary
            ' rows in RebateBillCommo therefore start at the first slab that has any dealers left.
            st = "delete from  RebateBill where  TrRatePerQtl=0"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.Default
            ' Exit Sub still runs the Finally block, which re-enables the form and closes cn.
            If type = "RebateBillDO" Then Exit Sub
            st = "select * from RebateBill order by Distance"
            ' The print form is opened only after stPrint holds the query for the finished table.
            stPrint = st
            Dim ob As New SaleReg_PRINT()
            ob.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Summarises the RebateBill table built by RebateBill into one RebateBillDO row per commodity,
    ''' with quantity, amount and dealer count for each of up to four slab rows. It then writes the
    ''' grand total in words and opens the print form.
    ''' </summary>
    Sub RebateBillCommo()
        If cMon.Text = "" Then MsgBox("Month Not Selected") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' A failed clear is ignored, and the inserts below still run.
                st = "delete from RebateBillDO"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' Column 0 is the slab. For commodity k, column 2k−1 holds its summed quantity and
            ' column 2k its summed amount, which is why commodity index i reads columns i*2+1 and
            ' i*2+2. Rows are positions in slab order, so an empty slab moves the later slabs up
            ' one row.
            st = "select slab,sum(Qty1),sum(Qty1*TrRatePerQtl),sum(Qty2),sum(Qty2*TrRatePerQtl),sum(Qty3),sum(Qty3*TrRatePerQtl),sum(Qty4),sum(Qty4*TrRatePerQtl),sum(Qty5),sum(Qty5*TrRatePerQtl),sum(Qty6),sum(Qty6*TrRatePerQtl),sum(Qty7),sum(Qty7*TrRatePerQtl),sum(Qty8),sum(Qty8*TrRatePerQtl),sum(Qty9),sum(Qty9*TrRatePerQtl),sum(Qty10),sum(Qty10*TrRatePerQtl),sum(Qty11),sum(Qty11*TrRatePerQtl),sum(Qty12),sum(Qty12*TrRatePerQtl),sum(Qty13),sum(Qty13*TrRatePerQtl),sum(Qty14),sum(Qty14*TrRatePerQtl),sum(Qty15),sum(Qty15*TrRatePerQtl)  from RebateBill  group by slab order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer = adp.Fill(ds, "cha")

            ' Dealer count per slab, in the same row order as ds.
            st = "select slab,count(*) from RebateBill  group by slab order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")

            Dim Comname As String
            Dim godName As String = ""
            Dim grTotal As Double = 0
            Dim i As Integer
            For i = 0 To NoOfComm - 1
                Comname = arrComm(i + 1)
                Try

                    Dim memoNa As String = ""
                    Dim Comm1 As String = ""
                    Dim qty1 As Double = 0
                    Dim GodowN As Single = 0
                    Dim TotQty As Double = 0
                    Dim r1 As Integer
                    ' DoMaster rows for this commodity and month. The values gathered from them do
                    ' not feed the summed amounts below.
                    st = "select * from  DoMaster bb where bb.Commodity='" & SqlText(Comname) & "' and bb.DOmonth='" & SqlText(cMon.Text) & "'"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    Dim ds1 As New DataSet
                    r1 = adp.Fill(ds1, "com")
                    If r1 <> 0 Then

                        memoNa = ""
                        Comm1 = ""
                        GodowN = ds1.Tables("com").Rows(0)(10).ToString
                        For kk = 0 To r1 - 1
                            ' A godown, memo or commodity value is added only when its text is not
                            ' already in the string. godName is not reset, so it accumulates
                            ' across commodities.
                            If Not (godName.Contains(ds1.Tables("com").Rows(kk)(3).ToString)) Then
                                godName = ds1.Tables("com").Rows(kk)(3).ToString & " , " & godName
                            End If
                            If Not (memoNa.Contains(ds1.Tables("com").Rows(kk)(0).ToString)) Then
                                memoNa = memoNa & ds1.Tables("com").Rows(kk)(0).ToString & " , "
                            End If
                            If Not (Comm1.Contains(ds1.Tables("com").Rows(kk)(1).ToString)) Then
                                Comm1 = Comm1 & ds1.Tables("com").Rows(kk)(1).ToString & " , "
                            End If
                            ' Columns arrive as text and are converted implicitly to Double when
                            ' added.
                            qty1 = qty1 + ds1.Tables("com").Rows(kk)(5).ToString
                            TotQty = TotQty + ds1.Tables("com").Rows(kk)(11).ToString
                        Next
                    End If

                    Dim qty7d As Integer = 0
                    Dim nfsardbkQty20K As Double = 0
                    Dim ataQty20K As Double = 0

                    Try
                        ' The first slab row of the totals. If it is missing, the error is shown
                        ' and the values stay at 0.
                        nfsardbkQty20K = ds.Tables("cha").Rows(0)(i * 2 + 1).ToString
                        ataQty20K = ds.Tables("cha").Rows(0)(i * 2 + 2).ToString
                        qty7d = ds2.Tables("cha").Rows(0)(1).ToString
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Dim nonRdbkQty20K As Integer = 0
                    Dim nonDRDP As Double = 0
                    Dim atNRQty20K As Double = 0
                    Try
                        ' Missing second-row values are reported by a message. For the third and
                        ' fourth rows below, a missing row leaves 0 without any message.
                        nonDRDP = ds.Tables("cha").Rows(1)(i * 2 + 1).ToString
                        atNRQty20K = ds.Tables("cha").Rows(1)(i * 2 + 2).ToString

                        nonRdbkQty20K = ds2.Tables("cha").Rows(1)(1).ToString
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                    Dim nonRdbkQty5k As Integer = 0
                    Dim nonRDP5k As Double = 0
                    Dim atNRQty5k As Double = 0
                    Try
                        nonRDP5k = ds.Tables("cha").Rows(2)(i * 2 + 1).ToString
                        atNRQty5k = ds.Tables("cha").Rows(2)(i * 2 + 2).ToString

                        nonRdbkQty5k = ds2.Tables("cha").Rows(2)(1).ToString

                    Catch ex As Exception
                    End Try
                    Dim nfsardbkQty20KKG As Integer = 0
                    Dim RateNFSA As Double = 0
                    Dim atNFSA As Double = 0
                    Try
                        RateNFSA = ds.Tables("cha").Rows(3)(i * 2 + 1).ToString
                        atNFSA = ds.Tables("cha").Rows(3)(i * 2 + 2).ToString
                        nfsardbkQty20KKG = ds2.Tables("cha").Rows(3)(1).ToString
                    Catch ex As Exception
                    End Try
                    ' The commodity's quantity and amount summed over the four slab rows.
                    ' totAmount also adds into the grand total used for the words.
                    Dim ataRDPRKSY As Double = nfsardbkQty20K + nonDRDP + nonRDP5k + RateNFSA
                    Dim totAmount As Double = ataQty20K + atNRQty20K + atNRQty5k + atNFSA

                    grTotal = grTotal + totAmount
                    ' Values are placed by position, so their order must match the 24 columns of
                    ' RebateBillDO.
                    st = "insert into RebateBillDO values('','','','" & SqlText(cMon.Text) & "','','" & SqlText(Comname) & "'," & qty1 & "," & ataRDPRKSY & "," & qty7d & "," & nfsardbkQty20K & "," & ataQty20K & "," & nonRdbkQty20K & "," & nonDRDP & "," & atNRQty20K & "," & nonRdbkQty5k & "," & nonRDP5k & "," & atNRQty5k & "," & nfsardbkQty20KKG & "," & RateNFSA & "," & atNFSA & "," & totAmount & ",'','','')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next

            Me.Cursor = Cursors.Default
            ' nct only appends to w, so it starts empty here.
            w = ""
            ' With a zero total, no words are written and nothing is printed. The Finally block
            ' still closes cn.
            If grTotal = 0 Then Exit Sub
            ' Math.Round rounds halves to even, so a total of 2.5 becomes 2 before it is turned
            ' into words, and for example 1234567 becomes "Twelve Lac Thirty Four Thousand Five
            ' Hundred Sixty Seven Only." with extra spaces.
            Call nct(Math.Round(grTotal))
            w = w & " Only."
            st = "update RebateBillDO set Inword='" & w & "', DOmonth='" & SqlText(cMon.Text) & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Rows are labelled by whether the commodity name contains RKSY.
            st = "update RebateBillDO set Rem1='Total NFSA' where Commodity not like '%RKSY%'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update RebateBillDO set Rem1='Total State Package' where Commodity like '%RKSY%'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' type is set so that a later RebateBill run with this value stops before printing.
            type = "RebateBillDO"
            st = "select * from RebateBillDO order by Commodity"
            stPrint = st
            Dim ob As New SaleReg_PRINT()
            ob.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Bill for commodities other than RKSY and SUGAR, labelled NFSA and Annexture--1, printed
    ''' directly by RebateBill.
    ''' </summary>
    Private Sub NfsaDealer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NfsaDealer.Click
        BIL = "NFSA"
        utype = "Annexture--1"
        INV = " not (Commodity  like '%RKSY%' or Commodity  like '%SUGAR%') "
        type = "RebateBill"
        Call RebateBill()

    End Sub

    ''' <summary>
    ''' Bill for RKSY commodities only. type is not RebateBillDO, so RebateBill prints the table
    ''' itself.
    ''' </summary>
    Private Sub NonNfsaDealer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonNfsaDealer.Click
        BIL = "Non-NFSA"
        utype = "Annexture--2"
        INV = " (Commodity  like '%RKSY%') "
        type = "RebateBillRKSY"
        Call RebateBill()

    End Sub
    ''' <summary>
    ''' Builds RebateBill for all commodities except SUGAR without printing it, then summarises it
    ''' per commodity. BIL and utype are not set here, so RebateBill writes whatever values they
    ''' already hold.
    ''' </summary>
    Private Sub NonNfsaRebate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonNfsaRebate.Click
        If cMon.Text = "" Then MsgBox("Month Not Given.") : Exit Sub
        type = "RebateBillDO"
        INV = " (Commodity  not like '%SUGAR%') "
        Call RebateBill()
        Call RebateBillCommo()
    End Sub
    ''' <summary>
    ''' True when RebateBill already has rows for the selected month with Rem1 equal to ss. The rows
    ''' are loaded into the shared ds1.
    ''' </summary>
    Function checkRebate(ByVal ss As String) As Boolean
        Dim r As Integer
        st = "select  *  from RebateBill where MonthWeek='" & SqlText(cMon.Text) & "' and Rem1='" & SqlText(ss) & "'"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then Return True Else Return False
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Godowns that appear in DoMaster but have no RateGodown row yet.
        st = "select distinct GoDown from DoMaster where GoDown not in(select GoDown from RateGodown) order by GoDown"
        Call gshow(st)
    End Sub

    ''' <summary>
    ''' Reloads the block list from the distinct dealer blocks each time the box is clicked.
    ''' </summary>
    Private Sub dblo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub
End Class
