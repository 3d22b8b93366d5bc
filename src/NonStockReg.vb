Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel

Public Class NonStockReg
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
    ''' Writes the grid to a new workbook and opens it. Row 1 holds the column headers and the data
    ''' starts on row 2, so grid row i goes to sheet row i + 2. For example, grid row 0, column 0
    ''' lands in cell (2, 1). The path resolves "report.xls" against the current working directory,
    ''' so the file's location depends on where the process was started.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xcellapp As excel.Application
        Dim oMissing As Object = System.Reflection.Missing.Value
        xcellapp = New excel.Application
        Dim book As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim sheet1 As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
            book = xcellapp.Workbooks.Add(oMissing)
            sheet1 = book.Sheets("sheet1")
            'For the header:

            For i As Integer = 0 To dg1.ColumnCount - 1
                sheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText

            Next

            '  For the Data:
            For i As Integer = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1

                    sheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                Next
            Next

            ' Nothing is caught here, so any failure skips the message and the launch below. The
            ' Finally block still closes and releases Excel.
            sheet1.SaveAs(reportPath)
        Finally
            ' The workbook is closed without saving because SaveAs has already written it. Quit
            ' then ends the Excel process that was started above, and the three COM references are
            ' released.
            If book IsNot Nothing Then book.Close(False)
            xcellapp.Quit()

            Me.releaseObject(xcellapp)
            Me.releaseObject(book)
            Me.releaseObject(sheet1)
        End Try


        MsgBox("You can find the file report.xls")

        ' The path is wrapped in quotes so that a folder containing spaces reaches Excel as a
        ' single argument.
        Process.Start("excel.Exe", """" & reportPath & """")

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Close()
    End Sub

    ''' <summary>
    ''' Fills the month list with twelve labels for an April-to-March year, then fills the commodity
    ''' list from Noncommo. Any error is shown in full and leaves both lists as far as they got.
    ''' </summary>
    Private Sub Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            initItem()
            ' Index 0 is never set. Slots 1 to 12 run April to March, so the list starts at April.
            Dim smonth(12) As String
            smonth(1) = "Apr."
            smonth(2) = "May."
            smonth(3) = "Jun."
            smonth(4) = "Jul."
            smonth(5) = "Aug."
            smonth(6) = "Sept."
            smonth(7) = "Oct."
            smonth(8) = "Nov."
            smonth(9) = "Dec."
            smonth(10) = "Jan."
            smonth(11) = "Feb."
            smonth(12) = "Mar."

            cMon.Items.Clear()

            Dim nowyr As Integer = CInt(Format(Now.Date.Year, "0000"))
            Dim nowmonth As Integer = CInt(Format(Now.Date.Month, "00"))
            ' In January to March, the April-start year began in the previous calendar year.
            If nowmonth < 4 Then nowyr = nowyr - 1

            Dim im As Integer
            For im = 1 To 12
                ' Labels for index 10 onward (January to March) move into the next calendar year.
                ' For example, on 15 Feb 2024 nowyr becomes 2023, giving Apr.2023 through
                ' Dec.2023, then Jan.2024 through Mar.2024.
                If im = 10 Then nowyr = nowyr + 1
                cMon.Items.Add(smonth(im) + CStr(nowyr))
            Next
            st = "select * from Noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer = adp.Fill(ds, "cha")
            cnam.Items.Clear()

            Dim i As Integer
            For i = 0 To r - 1
                ' Only the first column of each Noncommo row is listed. The name is later put
                ' inside square brackets in front of "Temp" to form a table name.
                cnam.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("" + ex.ToString)
        End Try
    End Sub

    Sub stockCopy()
        'Moving Data of Commodity From Original Table to Temp Table.
        Try
            cn.Open()
            st = "delete from CommoStockTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from Noncommo"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")
            Dim i As Integer
            Dim ty As String
            For i = 0 To r2 - 1
                ' Each commodity has its own Try, so a failure reports "name: message" and the
                ' loop goes on to the next commodity.
                Try
                    ty = ds2.Tables("cha").Rows(i).Item(0).ToString
                    Dim tquant, sum, sumq, parcel, template, parcel1, template1, opening As Double
                    Dim renote2, renote1 As String
                    'number
                    Dim unit As String = ds2.Tables("cha").Rows(i).Item(4).ToString
                    ' Both date texts are embedded in the SQL and parsed by cdate inside the
                    ' query. The commodity name forms the bracketed table name.
                    st = "select * from [" + ty + "Temp] where cdate(SDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                    Dim ds As New DataSet
                    Dim r As Integer = adp.Fill(ds, "cha")
                    ' The opening balance is taken from the first row in the range only. When the
                    ' range holds no rows, Rows(0) throws, and that commodity is reported and
                    ' skipped without an insert.
                    opening = ds.Tables("cha").Rows(0).Item(1).ToString
                    template = 0
                    parcel = 0
                    parcel1 = 0
                    template1 = 0
                    sumq = 0

                    renote2 = ""
                    renote1 = ""
                    For k = 0 To r - 1
                        ' The numeric fields are added straight from their text, relying on
                        ' implicit conversion to Double. A blank or non-numeric field throws, and
                        ' that commodity is skipped. Fields 4 and 9 go through Val instead, so a
                        ' blank counts as 0.
                        template = template + ds.Tables("cha").Rows(k).Item(2).ToString
                        parcel = parcel + ds.Tables("cha").Rows(k).Item(7).ToString
                        ' This builds a comma-separated list of distinct names. A value is skipped
                        ' if its text already appears anywhere in the list, including as part of a
                        ' longer name.
                        If Not renote1.Contains(ds.Tables("cha").Rows(k).Item(8).ToString.Trim) Then
                            renote1 = renote1 + ds.Tables("cha").Rows(k).Item(8).ToString.Trim + ", "
                        End If

                        parcel1 = parcel1 + Val(ds.Tables("cha").Rows(k).Item(4).ToString)
                        template1 = template1 + Val(ds.Tables("cha").Rows(k).Item(9).ToString)
                        If Not renote2.Contains(ds.Tables("cha").Rows(k).Item(10).ToString.Trim) Then
                            renote2 = renote2 + ds.Tables("cha").Rows(k).Item(10).ToString.Trim + ", "
                        End If

                        sumq = sumq + ds.Tables("cha").Rows(k).Item(5).ToString

                    Next
                    ' Total is opening plus both inward sums, and closing is total minus the three
                    ' outward sums. For example, opening 10, template 5 and parcel 2 give 17.
                    ' Subtracting parcel1 3, template1 1 and sumq 4 leaves 8.
                    tquant = opening + template + parcel
                    sum = tquant - (parcel1 + template1 + sumq)
                    ' The numbers are concatenated as text, and the string fields are passed as
                    ' positional ? parameters. OleDb binds these by order, not by name, so the six
                    ' AddWithValue calls below must stay in the same order as the ? marks.
                    st = "Insert into CommoStockTemp values(?,?," + CStr(opening) + "," + CStr(template) + "," + CStr(tquant) + "," + CStr(parcel1) + "," + CStr(sumq) + "," + CStr(sum) + ",?,?," + CStr(parcel) + ",?," + CStr(template1) + ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ty)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    ' dp1 fills both the second and third placeholders. The yearly routine puts a
                    ' month label in the third placeholder instead.
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    cmd.Parameters.AddWithValue("?", renote1)
                    cmd.Parameters.AddWithValue("?", renote2)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ty + ": " + ex.Message)
                Finally

                End Try


            Next i
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Refreshes the per-commodity summary, then shows only rows whose total is non-zero, with
    ''' quantities formatted to three decimals.
    ''' </summary>
    Private Sub periodic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles periodic.Click
        Try
            Call stockCopy()
            ' stockCopy closes the connection in its Finally block, so it is opened again here. If
            ' it is somehow already open, it is closed and reopened.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If

            st = "select Commodity,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(InTransfer,'0.000') as TransferIn,FromCommo,format(Total,'0.000') as TotalQty,format(Sale,'0.000') as SaleQty,format(OutTransfer,'0.000') as TransferOut,ToCommo,format(Shortage,'0.000') as ShortageQty,format(Closing,'0.000') as ClosingQty from CommoStockTemp  where total<>0  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Printing relies on CommoStockTemp already holding the rows of a displayed report. An empty
    ''' table stops here with a prompt, so one of the display buttons must run first.
    ''' </summary>
    Private Sub perrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles perrepo.Click
        type = "nonperiod"
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            Else
                With New SaleReg_PRINT : .Show() : End With

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Works like the period summary, then stamps every temp row's SDate with one label built from
    ''' cMon and cWee. For example, "Apr.2024" and the week text give "Apr.2024, " followed by that
    ''' text.
    ''' </summary>
    Private Sub weekly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weekly.Click
        Try
            Call stockCopy()
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            Dim week As String = cMon.Text + ", " + cWee.Text
            st = "update CommoStockTemp set SDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", week)
            cmd.ExecuteNonQuery()
            ' A row is kept if it has sales or a non-zero total, and the rows are ordered by
            ' commodity name.
            st = "select SDate as Week,Commodity,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(InTransfer,'0.000') as TransferIn,FromCommo,format(Total,'0.000') as TotalQty,format(Sale,'0.000') as SaleQty,format(OutTransfer,'0.000') as TransferOut,ToCommo,format(Shortage,'0.000') as ShortageQty,format(Closing,'0.000') as ClosingQty from CommoStockTemp where sale<>0  or total<>0  order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            weekly.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub weerepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weerepo.Click
        type = "nonweek"
        Try
            st = "select * from CommoStockTemp where sale<>0 or total<>0 order by commodity"
            ' Unlike the other print buttons, this one also stores its query in stPrint before
            ' opening the print form.
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            Else
                With New SaleReg_PRINT : .Show() : End With

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Lists one commodity's own movement rows for the dp1–dp2 range, copying each row one-to-one
    ''' into CommoStockTemp instead of summing them.
    ''' </summary>
    Private Sub stock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stock.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If
            ' The name is placed inside [ ] to form a table name, so a "]" would end the
            ' identifier early. Such names are refused here.
            If cnam.Text.Contains("]") Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If

            cn.Open()
            st = "delete from CommoStockTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'Moving Data of Commodity From Original Table to Temp Table 'cnam.Text'
            Dim ty, d, tq, ts, tde, sq, st1 As String
            ' These hold text, so the numeric fields go into the SQL exactly as stored. A blank
            ' field leaves an empty slot in the VALUES list, and that row's insert fails and is
            ' reported by the per-row Catch.
            Dim tquant, sum, sumd, closing As String
            st = "select * from [" + cnam.Text + "Temp] where cdate(SDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(SDate)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")
            For k = 0 To r2 - 1
                Try
                    ty = ds2.Tables("cha").Rows(k).Item(0).ToString
                    d = ds2.Tables("cha").Rows(k).Item(1).ToString
                    tq = ds2.Tables("cha").Rows(k).Item(2).ToString
                    sumd = ds2.Tables("cha").Rows(k).Item(7).ToString
                    st1 = ds2.Tables("cha").Rows(k).Item(8).ToString

                    tquant = ds2.Tables("cha").Rows(k).Item(3).ToString
                    ts = ds2.Tables("cha").Rows(k).Item(4).ToString

                    tde = ds2.Tables("cha").Rows(k).Item(9).ToString
                    sq = ds2.Tables("cha").Rows(k).Item(10).ToString
                    sum = ds2.Tables("cha").Rows(k).Item(5).ToString
                    ' The closing field alone goes through Val, so a blank becomes 0 before being
                    ' turned back into text.
                    closing = Val(ds2.Tables("cha").Rows(k).Item(6).ToString)
                    st = "Insert into CommoStockTemp values(?,?," + CStr(d) + "," + CStr(tq) + "," + CStr(tquant) + "," + CStr(ts) + "," + CStr(sum) + "," + CStr(closing) + ",?,?," + CStr(sumd) + ",?," + CStr(tde) + ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cnam.Text)
                    ' The row's first field fills the second placeholder, where the summary
                    ' routines put dp1.
                    cmd.Parameters.AddWithValue("?", ty)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    cmd.Parameters.AddWithValue("?", st1)
                    cmd.Parameters.AddWithValue("?", sq)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ty + ": " + ex.Message)
                End Try

            Next k
            ' The result is ordered by cdate(SDate), so the SDate text of every copied row must
            ' parse as a date or the query fails.
            st = "select Sdate,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(InTransfer,'0.000') as TransferIn,FromCommo,format(Total,'0.000') as TotalQty,format(Sale,'0.000') as SaleQty,format(OutTransfer,'0.000') as TransferOut,ToCommo,format(Shortage,'0.000') as ShortageQty,format(Closing,'0.000') as ClosingQty from CommoStockTemp order by cdate(SDate)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub


    ''' <summary>
    ''' The commodity check runs before the table check, so printing needs a selected name even
    ''' though the rows come from CommoStockTemp.
    ''' </summary>
    Private Sub stoclrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stoclrepo.Click
        type = "stock"
        If cnam.Text = "" Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            Else
                With New SaleReg_PRINT : .Show() : End With

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a month-by-month summary for one commodity from its whole table, ignoring dp1 and dp2
    ''' when reading rows. The rows are read in date order, and a row is written each time the
    ''' calendar month changes, plus one at the end.
    ''' </summary>
    Private Sub yearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yearly.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If
            If cnam.Text.Contains("]") Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If

            cn.Open()
            st = "delete from CommoStockTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from [" + cnam.Text + "Temp] order by cdate(SDate)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r2 As Integer = adp.Fill(ds, "cha")
            ' An empty table ends the routine here. The Finally block still closes the connection,
            ' and the temp table stays empty because of the delete above.
            If r2 = 0 Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If
            ' The first row's field 0 must convert to a Date. Its month seeds pmonth, and its
            ' field 1 becomes the first month's opening.
            Dim sd As Date = ds.Tables("cha").Rows(0).Item(0).ToString

            Dim pmonth As Integer = CInt(sd.Month)
            Dim sdat As String = smonth(pmonth) + CStr(sd.Year)

            Dim occp As Double = ds.Tables("cha").Rows(0).Item(1).ToString
            Dim tquant, sum, sumd, parcel, template, parcel1, template1 As Double
            Dim renote2, renote1 As String
            'number
            Dim unit As String

            Dim tquant1, sum1 As Double
            template = 0
            parcel = 0
            parcel1 = 0
            template1 = 0
            sumd = 0

            renote2 = ""
            renote1 = ""
            tquant1 = 0
            sum1 = 0

            Dim dd As Date
            Dim perd As Integer
            For k = 0 To r2 - 1
                dd = ds.Tables("cha").Rows(k).Item(0).ToString

                perd = dd.Month

                ' Only the month number is compared. Rows from the same month of two years that
                ' follow each other with nothing in between therefore stay in one group.
                If pmonth <> perd Then
                    ' The finished month is written before the current row is added. After the
                    ' reset, the next month's opening is taken from the field 1 of the row that
                    ' started it. For example, rows dated 5 Apr, 20 Apr and 3 May give an April
                    ' row written at 3 May, and May is written after the loop.
                    tquant1 = occp + template + parcel
                    sum1 = tquant1 - (parcel1 + template1 + sumd)
                    st = "Insert into CommoStockTemp values(?,?," + CStr(occp) + "," + CStr(template) + "," + CStr(tquant1) + "," + CStr(parcel1) + "," + CStr(sumd) + "," + CStr(sum1) + ",?,?," + CStr(parcel) + ",?," + CStr(template1) + ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cnam.Text)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", sdat)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    cmd.Parameters.AddWithValue("?", renote1)
                    cmd.Parameters.AddWithValue("?", renote2)
                    cmd.ExecuteNonQuery()
                    template = 0
                    parcel = 0
                    renote1 = ""
                    parcel1 = 0
                    template1 = 0
                    renote2 = ""
                    sumd = 0
                    occp = ds.Tables("cha").Rows(k).Item(1).ToString

                End If

                template = template + ds.Tables("cha").Rows(k).Item(2).ToString
                parcel = parcel + ds.Tables("cha").Rows(k).Item(7).ToString
                ' Here the remark texts are joined with no separator and no duplicate check,
                ' unlike the period summary.
                renote1 = renote1 + ds.Tables("cha").Rows(k).Item(8).ToString.Trim

                parcel1 = parcel1 + Val(ds.Tables("cha").Rows(k).Item(4).ToString)
                template1 = template1 + Val(ds.Tables("cha").Rows(k).Item(9).ToString)
                renote2 = renote2 + ds.Tables("cha").Rows(k).Item(10).ToString.Trim

                sumd = sumd + ds.Tables("cha").Rows(k).Item(5).ToString
                ' pmonth and sdat follow the latest row, so the label written at the next change,
                ' or after the loop, names the month that was just added up.
                pmonth = perd
                sdat = smonth(pmonth) + CStr(dd.Year)
            Next k
            ' This flushes the last month. The loop only writes when the month changes, so without
            ' this the final month would be lost.
            tquant1 = occp + template + parcel
            sum1 = tquant1 - (parcel1 + template1 + sumd)
            st = "Insert into CommoStockTemp values(?,?," + CStr(occp) + "," + CStr(template) + "," + CStr(tquant1) + "," + CStr(parcel1) + "," + CStr(sumd) + "," + CStr(sum1) + ",?,?," + CStr(parcel) + ",?," + CStr(template1) + ",?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", sdat)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.Parameters.AddWithValue("?", renote1)
            cmd.Parameters.AddWithValue("?", renote2)
            cmd.ExecuteNonQuery()

            ' The third placeholder column, which holds the month label, is read back here as
            ' FromDate and shown as Month.
            st = "select FromDate as Month,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(InTransfer,'0.000') as TransferIn,FromCommo,format(Total,'0.000') as TotalQty,format(Sale,'0.000') as SaleQty,format(OutTransfer,'0.000') as TransferOut,ToCommo,format(Shortage,'0.000') as ShortageQty,format(Closing,'0.000') as ClosingQty from CommoStockTemp"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            yearly.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub


    Private Sub yearrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yearrepo.Click
        type = "year"
        If cnam.Text = "" Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If
        Try

            st = "select * from CommoStockTemp"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            Else
                With New SaleReg_PRINT : .Show() : End With

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub shortag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With New NonShortage : .Show() : End With
    End Sub

    ''' <summary>
    ''' Clears the display by binding an empty DataSet and blanking the commodity name.
    ''' CommoStockTemp is left unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        weekly.Enabled = True
        ds1 = New DataSet
        dg1.DataSource = ds1
        cnam.Text = ""
    End Sub


    ''' <summary>
    ''' Builds a running summary for every commodity in commo. Each one takes all rows up to dp2
    ''' with no lower date bound, and its opening comes from its earliest row.
    ''' </summary>
    Private Sub conDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conDisp.Click
        Try

            cn.Open()

            st = "delete from CommoStockTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'Moving Data of Commodity From Original Table to Temp Table.

            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r2 As Integer = adp.Fill(ds2, "cha")
            Dim i As Integer
            Dim ty As String
            For i = 0 To r2 - 1
                Try
                    ty = ds2.Tables("cha").Rows(i).Item(0).ToString
                    Dim tquant, sum, sumq, parcel, template, parcel1, template1, opening As Double
                    Dim renote2, renote1 As String
                    ' Only the upper date limit is applied, so balances build up from the start of
                    ' each commodity's table.
                    st = "select * from [" + ty + "Temp] where cdate(SDate)<=cdate('" + dp2.Text + "') order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                    Dim ds As New DataSet
                    Dim r As Integer = adp.Fill(ds, "cha")
                    opening = ds.Tables("cha").Rows(0).Item(1).ToString
                    template = 0
                    parcel = 0
                    parcel1 = 0
                    template1 = 0
                    sumq = 0

                    renote2 = ""
                    renote1 = ""
                    For k = 0 To r - 1
                        template = template + ds.Tables("cha").Rows(k).Item(2).ToString
                        parcel = parcel + ds.Tables("cha").Rows(k).Item(7).ToString
                        renote1 = renote1 + ds.Tables("cha").Rows(k).Item(8).ToString.Trim
                        parcel1 = parcel1 + Val(ds.Tables("cha").Rows(k).Item(4).ToString)
                        template1 = template1 + Val(ds.Tables("cha").Rows(k).Item(9).ToString)
                        renote2 = renote2 + ds.Tables("cha").Rows(k).Item(10).ToString.Trim
                        sumq = sumq + ds.Tables("cha").Rows(k).Item(5).ToString

                    Next
                    tquant = opening + template + parcel
                    sum = tquant - (parcel1 + template1 + sumq)
                    st = "Insert into CommoStockTemp values(?,?," + CStr(opening) + "," + CStr(template) + "," + CStr(tquant) + "," + CStr(parcel1) + "," + CStr(sumq) + "," + CStr(sum) + ",?,?," + CStr(parcel) + ",?," + CStr(template1) + ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ty)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    cmd.Parameters.AddWithValue("?", renote1)
                    cmd.Parameters.AddWithValue("?", renote2)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ty + ": " + ex.Message)
                Finally

                End Try


            Next i

            st = "select Commodity,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(InTransfer,'0.000') as TransferIn,FromCommo,format(Total,'0.000') as TotalQty,format(Sale,'0.000') as SaleQty,format(OutTransfer,'0.000') as TransferOut,ToCommo,format(Shortage,'0.000') as ShortageQty,format(Closing,'0.000') as ClosingQty from CommoStockTemp order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try
        conPrint.Enabled = True
    End Sub


    ''' <summary>
    ''' The print button turns itself off after opening the form, so each print needs a fresh
    ''' display. When the table is empty, the early Exit Sub leaves the button enabled.
    ''' </summary>
    Private Sub conPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conPrint.Click
        type = "consol"
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            Else
                With New SaleReg_PRINT : .Show() : End With

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        conPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills dg2 with transfers and dg3 with receipts between the two dates. Any failure, including
    ''' a bad date or a missing table, shows the same fixed message.
    ''' </summary>
    Private Sub tranReceiDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            st = "select * from TransferQty where cdate(SDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by NormFromCommodity"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            dg2.DataSource = ds
            r = adp.Fill(ds, "cha")
            dg2.DataSource = ds
            dg2.DataMember = "cha"

            st = "select * from ReceiveQty  where cdate(SDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by NormToCommodity"
            adp = New OleDbDataAdapter(st, cn)
            ' This local ds1 hides the outer ds1 that the other handlers bind to dg1, so the main
            ' grid's data is left alone.
            Dim ds1 As New DataSet
            dg3.DataSource = ds1
            r = adp.Fill(ds1, "cha")
            dg3.DataSource = ds1
            dg3.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try
    End Sub

    ''' <summary>
    ''' Lists and adds up the selected dg1 cells in a Sum_Display window. When every cell is
    ''' selected, it only shows the count.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim count As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        Dim i As Integer
        If count > 0 Then
            If dg1.AreAllCellsSelected(True) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & count, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim display As Sum_Display
                    Dim total As Double = 0#
                    For i = 0 To count - 1
                        sb.Append("Item " & (i + 1).ToString & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' Adding 0.0 and then the cell text makes VB convert the text to Double.
                        ' An empty, null or non-numeric cell throws, and the whole sum falls back
                        ' to "Invalid Data.".
                        total = total + 0.0 + dg1.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns text that is converted back to Double, which rounds the total
                    ' to three decimals. For example, 1.25 + 2.5 gives "3.750", shown as 3.75.
                    total = Format(total, "0.000")
                    sb.Append("Total:(" + CStr(count) + ") = " + CStr(total))

                    display = New Sum_Display
                    display.t1.Text = sb.ToString
                    display.Text = "Selected Cells Values."
                    display.Show()
                    display.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same selected-cell sum as dgSum_Click, applied to dg3.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim count As Integer = dg3.GetCellCount(DataGridViewElementStates.Selected)
        Dim i As Integer
        If count > 0 Then
            If dg3.AreAllCellsSelected(True) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & count, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim display As Sum_Display
                    Dim total As Double = 0#
                    For i = 0 To count - 1
                        sb.Append("Item " & (i + 1).ToString & " : " & dg3.SelectedCells(i).Value.ToString)
                        total = total + 0.0 + dg3.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next
                    total = Format(total, "0.000")
                    sb.Append("Total:(" + CStr(count) + ") = " + CStr(total))

                    display = New Sum_Display
                    display.t1.Text = sb.ToString
                    display.Text = "Selected Cells Values."
                    display.Show()
                    display.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the start date clears the month and week choices, so the weekly label stamped into
    ''' SDate cannot carry values picked for an earlier date.
    ''' </summary>
    Private Sub dp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dp1.ValueChanged
        cMon.Text = ""
        cWee.Text = ""
    End Sub
End Class
