' Records and shows per-commodity shortage quantities by date in an OleDb database, and exports
' the grid to Excel. On load, the commodity names from noncommo fill the cnam list. Each commodity
' has its own table, whose name comes from CommodityTable. Saving checks the commodity and its
' table, then inserts or updates the row for the date in sdat. Clicking a grid row copies its date
' and shortage back into the inputs for the next save. The handlers reuse the same st, adp, ds1
' and r variables, so each query replaces the previous results.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Public Class NonShortage
    ''' <summary>
    ''' Setting obj to Nothing clears only this parameter's copy, since it is passed ByVal.
    ''' GC.Collect runs after every release, even when ReleaseComObject throws.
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
    ''' Brackets the selected commodity name as a table name and strips any "]" so the name cannot
    ''' close the bracket early, e.g. "Rice]x" becomes "[Ricex]".
    ''' </summary>
    Private Function CommodityTable() As String
        Return "[" & cnam.Text.Replace("]", "") & "]"
    End Function
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim colIndex As Integer
        Dim rowIndex As Integer

        Dim oExcel As New Excel.Application
        Dim obook As Excel.Workbook
        Dim osheet As Excel.Worksheet

        Dim oMissing As Object = System.Reflection.Missing.Value
        ' The relative name resolves against the process's current working directory.
        Dim reportPath As String = Path.GetFullPath("report.xls")

        Try
            obook = oExcel.Workbooks.Add(oMissing)
            osheet = obook.Sheets("sheet1")


            ' Row 1 of the sheet holds the grid headers, so grid row i lands on sheet row i + 2.
            For colIndex = 0 To dg1.ColumnCount - 1
                osheet.Cells(1, colIndex + 1) = dg1.Columns(colIndex).HeaderText
            Next
            ' Stops before the grid's last row, which dg1_CellClick also treats as not selectable.
            ' With 5 grid rows, rows 0 to 3 go to sheet rows 2 to 5.
            For rowIndex = 0 To dg1.RowCount - 2
                For colIndex = 0 To dg1.ColumnCount - 1
                    osheet.Cells(rowIndex + 2, colIndex + 1) = dg1.Item(colIndex, rowIndex).Value.ToString
                Next
            Next
            osheet.SaveAs(reportPath)
        Finally
            ' The workbook is closed without saving because SaveAs has already written the file.
            ' Quit and the releases run even if the export throws.
            If obook IsNot Nothing Then obook.Close(False)
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(obook)
            releaseObject(osheet)
        End Try

        ' This line and Process.Start are reached only when the export above did not throw.
        MsgBox("You can find the file report.xls")

        Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Try
            ' Both a commodity and a quantity are required before any query runs.
            If cnam.Text = "" Or qty21.Text = "" Then
                MsgBox("Empty Commodity.")
                Return
            End If
            Dim Shortage, Shortage1 As Double
            ' The text converts to Double implicitly. Non-numeric input throws and lands in the
            ' outer Catch.
            Shortage = IIf(qty21.Text = "", 0, qty21.Text)

            Shortage1 = Shortage
            st = "select * from noncommo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            ' The commodity must be registered in noncommo before its own table is used.
            If r = 0 Then
                MsgBox(cnam.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                Return
            End If
            ' A missing table throws, and that case gets the same message as an empty table.
            Try
                st = "select * from " & CommodityTable()
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                Dim cnt As Integer = adp.Fill(ds1, "cha")
                If cnt = 0 Then
                    MsgBox(cnam.Text & " Commodity has no Opening Balance. At first create.")
                    Return
                End If
            Catch ex As Exception
                MsgBox(cnam.Text & " Commodity has no Opening Balance. At first create.")
                Return
            End Try
            st = "select * from " & CommodityTable() & " where SDate=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", sdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' With no row for the date, a new row is inserted with the shortage in the fifth
            ' column and fixed defaults elsewhere. Otherwise only Shortage is updated.
            If r = 0 Then
                ' Invariant culture keeps a dot as the decimal separator in the SQL literal, e.g.
                ' 2.5 becomes "2.5", not "2,5".
                st = "insert into " & CommodityTable() & " values(?,0,0,0," & Shortage1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",0,0,'',0,'')"
            Else
                st = "update  " & CommodityTable() & "  set Shortage=" & Shortage1.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where SDate=?"
            End If
            ' The connection is opened only for the command, because the adapters' Fill calls work
            ' on it while it is closed. Finally closes it.
            cn.Open()
            cmd = New OleDb.OleDbCommand(st, cn)
            ' A single parameter fits both statements, since each has exactly one ? bound to the
            ' date.
            cmd.Parameters.AddWithValue("?", sdat.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Shortage Quantity Saved.")
            ' Reloads only the saved date's row so the grid shows the result, and co shows the row
            ' count.
            st = "select Sdate,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(Sale,'0.000') as SaleQty,format(Shortage,'0.000') as ShortageQty from " & CommodityTable() & " where SDate=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", sdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Sub showShort()
        Try
            Dim zz As Double
            Dim mm As Double = 0
            ' Sorting by cdate(sdate) gives date order rather than text order.
            st = "select Sdate,format(Opening,'0.000') as OpeningQty,format(Received,'0.000') as ReceivedQty,format(Sale,'0.000') as SaleQty,format(Shortage,'0.000') as ShortageQty from " & CommodityTable() & " order by cdate(sdate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            For i = 0 To r - 1
                ' Sums the ShortageQty column by converting its formatted text back to Double,
                ' e.g. "1.500" and "0.250" give 1.75.
                mm = mm + ds1.Tables("cha").Rows(i)(4).ToString
            Next
            zz = mm
            totqty21.Text = zz
        Catch ex As Exception
            MsgBox(" Commodity Not Selected.")
        End Try
    End Sub
    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        showShort()
    End Sub

    Private Sub Shortage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from nonCommo order by commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cnam.Items.Clear()
            For i = 0 To r - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i)(0))
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' Rejects header clicks (row -1) and the grid's last row.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Return
            End If
            ' Cell 0 holds the date and cell 4 the shortage, so a later save edits that date's
            ' row.
            sdat.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            Dim zz As Double = dg1.Rows(e.RowIndex).Cells(4).Value
            qty21.Text = zz
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cnam.Text = ""
        qty21.Text = 0
        totqty21.Text = 0
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    ''' <summary>
    ''' Saves a zero shortage for the date in sdat by reusing the full save path.
    ''' </summary>
    Private Sub makeZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles makeZero.Click
        qty21.Text = 0
        save_Click(sender, e)
    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        Try
            Dim nam As String = sender.name
            nam = nam.Substring(3)

            st = "select * from noncommo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            Dim ds2 As New DataSet
            Dim r1 As Integer = adp.Fill(ds2, "cha")
            ' If the commodity has no row in noncommo, Rows(0) throws and the exception text is
            ' shown.
            uni.Text = ds2.Tables("cha").Rows(0)(4).ToString
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
