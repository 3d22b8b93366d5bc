Imports System.Data
Imports System.Data.OleDb

Public Class Shortage

    ''' <summary>
    ''' Releases the COM reference so the Excel process can exit, and swallows any failure. Setting
    ''' obj to Nothing only clears this local ByVal copy. GC.Collect runs in every case, which lets
    ''' leftover runtime wrappers be finalized.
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
    ''' Copies the dg1 grid into a new workbook, with the headers in row 1 and the data from row 2.
    ''' It saves the workbook as report.xls and then opens that file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' GetFullPath resolves against the process's current working directory, so the report
        ' lands wherever that directory points.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            Dim i, j As Integer
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' Stops before the last grid row, which the code treats as the new-row placeholder
            ' (dg1_CellClick uses the same rule). For example, 3 data rows plus the placeholder
            ' give a RowCount of 4, so i runs from 0 to 2.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' dg1(j, i) indexes column then row, while Excel Cells is 1-based row then
                    ' column, which explains the +2 and +1 offsets.
                    xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                Next
            Next
            xlWorkSheet.SaveAs(reportPath)
        Finally
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
        End Try
        ' Reached only when the Try block completed. Otherwise the exception propagates after
        ' cleanup.
        MsgBox("You can find the file report.xls")
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the inputs, confirms the commodity exists in commo, and confirms its own table has
    ''' rows. It then inserts or updates the row for the sdat date with Shortage set to the
    ''' quantity, and shows that row.
    ''' </summary>
    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Try
            If cnam.Text = "" Or qty11.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If
            ' Implicit conversion of the text to Double. Non-numeric input throws and lands in the
            ' outer Catch.
            Dim m As Double = IIf(qty11.Text = "", 0, qty11.Text)
            Dim m1 As Double = m
            st = "select * from commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(cnam.Text & " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                Exit Sub
            End If
            Dim ra As Integer
            Try
                ' Each commodity has a table of its own name. If that table is missing, the query
                ' throws, and the error is reported as a missing opening balance.
                st = "select * from " & cnam.Text
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                ra = adp.Fill(ds1, "cha")
                If ra = 0 Then
                    MsgBox(cnam.Text & " Commodity has no Opening Balance. At first create.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(cnam.Text & " Commodity has no Opening Balance. At first create.")
                Exit Sub
            End Try

            st = "select * from " & cnam.Text & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@SDate", sdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                ' The column order follows the select below: SDate, Opening, Received, Sale,
                ' Shortage. The quantity is written with the invariant culture, so 2.5 becomes
                ' "2.5" and never "2,5".
                st = "insert into " & cnam.Text & " values(?,0,0,0," & m1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",0,0,'',0,'')"
            Else
                st = "update  " & cnam.Text & "  set Shortage=" & m1.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where SDate=?"
            End If

            ' The connection is opened here for ExecuteNonQuery. Fill then leaves an already-open
            ' connection open, and Finally closes it.
            cn.Open()
            cmd = New OleDbCommand(st, cn)
            ' OleDb parameters are positional, so this single value fills the one ? (SDate) in
            ' both the insert and the update.
            cmd.Parameters.AddWithValue("@SDate", sdat.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Shortage Quantity Saved.")

            st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(Sale,'0.00000') as SaleQty,format(Shortage,'0.00000') as ShortageQty from " & cnam.Text & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@SDate", sdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

        Catch ex As Exception
            ' Every failure in the method is reported with this text plus the exception details.
            MsgBox("Commodity already present." & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists all rows of the selected commodity's table in date order and shows the row count. It
    ''' also totals the Shortage column into totqty11.
    ''' </summary>
    Sub showShort()
        Try
            st = "select * from commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Commodity Not Selected.")
                Exit Sub
            End If

            st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(Sale,'0.00000') as SaleQty,format(Shortage,'0.00000') as ShortageQty from " & cnam.Text & " order by cdate(sdate)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            Dim totcr As Double = 0

            For i = 0 To r - 1
                ' Item(4) is the ShortageQty string formatted to five decimals, and it is
                ' implicitly converted before adding. For example, "1.50000" and "2.00000" give
                ' 3.5.
                totcr = totcr + ds1.Tables("cha").Rows(i).Item(4).ToString()
            Next
            totqty11.Text = totcr
        Catch ex As Exception
            MsgBox(" Commodity Not Selected.")
        End Try
    End Sub
    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        showShort()
    End Sub

    ''' <summary>
    ''' Fills the cnam list with every commodity name from Commo, sorted.
    ''' </summary>
    Private Sub Shortage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from Commo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cnam.Items.Clear()
            For i = 0 To r - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try

            ' Rejects header clicks (RowIndex -1) and the last row, which the code treats as the
            ' placeholder.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If

            ' Loads the clicked row's date and shortage into the edit fields, so the next save
            ' updates that date.
            sdat.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            qty11.Text = dg1.Rows(e.RowIndex).Cells(4).Value

        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString())

        Finally

        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Clears the inputs and empties the grid by binding a fresh empty DataSet.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cnam.Text = ""
        qty11.Text = 0
        totqty11.Text = 0
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    ''' <summary>
    ''' Sets the quantity to 0 and reuses the save path, so the row for sdat gets Shortage 0.
    ''' </summary>
    Private Sub makeZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles makeZero.Click
        qty11.Text = 0
        save_Click(sender, e)
    End Sub
End Class
