' Builds a truck report from an OleDb database and exports grid contents to Excel. The load
' handler fills the truck, delivery order, commodity and godown pick lists. Other buttons narrow
' the truck lists by date range or delivery order, or load memo details into dg2 with a split
' quantity total. All queries share the form-level fields st, adp, r and ds1, so each query
' overwrites the previous one's adapter and row count. The two export handlers follow the same
' path: open Excel, write headers and rows, save report.xls, release the COM objects, then reopen
' the file in Excel.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class TruckReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases an Excel COM reference and forces a collection so the Excel process can exit. The
    ''' Finally block collects even when the release throws.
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
    ''' Used only on the error path, before the references are released. Each step has its own Try,
    ''' so a failed Close still lets Quit run and Excel is not left open.
    ''' </summary>
    Private Sub closeExcel(ByVal xa As Excel.ApplicationClass, ByVal xw As Excel.Workbook)
        Try
            If xw IsNot Nothing Then xw.Close(False)
        Catch
        End Try
        Try
            If xa IsNot Nothing Then xa.Quit()
        Catch
        End Try
    End Sub


    Private Sub exp_excel_Click(sender As Object, e As EventArgs) Handles exp_excel.Click
        Dim xa As Excel.ApplicationClass = Nothing
        Dim xw As Excel.Workbook = Nothing
        Dim xs As Excel.Worksheet = Nothing
        Try
            Dim obj As Object = Reflection.Missing.Value
            xa = New Excel.ApplicationClass()
            xw = xa.Workbooks.Add(obj)
            ' Assumes the new workbook has a sheet named "sheet1"; otherwise the lookup throws and
            ' the Catch path shuts Excel down.
            xs = xw.Sheets("sheet1")

            Dim c As Integer
            For c = 0 To dg1.ColumnCount - 1
                xs.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next

            Dim r, c1 As Integer

            ' Stops one row short of RowCount, which leaves out the grid's last row (the
            ' uncommitted new row when adding rows is allowed). An empty cell makes Value Nothing,
            ' so ToString throws and the export aborts through the Catch.
            For r = 0 To dg1.RowCount - 2
                For c1 = 0 To dg1.ColumnCount - 1
                    xs.Cells(r + 2, c1 + 1) = dg1(c1, r).Value.ToString
                Next
            Next

            ' Resolved against the process's current directory, so every export targets the same
            ' report.xls there.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            xs.SaveAs(reportPath)
            xw.Close()
            xa.Quit()
            releaseObject(xa)
            releaseObject(xw)
            releaseObject(xs)
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so a directory containing spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception
            closeExcel(xa, xw)
            releaseObject(xs)
            releaseObject(xw)
            releaseObject(xa)
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim num As Integer
        ' Counts only selected cells. With num = 0 nothing is shown.
        num = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If num > 0 Then
            MessageBox.Show("No of cells selected=" + CStr(num))
            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show(("All cells are selected." + CStr(num)), "Selected Cells")
            Else
                Try
                    Dim i As Integer
                    Dim b As System.Text.StringBuilder = New System.Text.StringBuilder
                    Dim sum As Double = 0
                    ' Walks SelectedCells by index and relies on num matching its count. Every
                    ' selected value must convert with CDbl, or the whole summary is replaced by
                    ' "Invalid Data."
                    For i = 0 To num - 1
                        b.Append("Item " + CStr(i + 1) + " : " +
                        dg1.SelectedCells.Item(i).Value.ToString)
                        sum += 0 + CDbl(dg1.SelectedCells.Item(i).Value.ToString
                             )
                        b.Append(Environment.NewLine)

                    Next
                    ' Format returns a string that is converted back to Double, which rounds the
                    ' sum to five decimals, e.g. 2.1234567 becomes 2.12346.
                    sum = Format(sum, "0.00000")
                    b.Append("Total:" + "(" + CStr(num) + ") = " + CStr(sum))
                    Dim n As New Sum_Display
                    n.t1.Text = b.ToString
                    n.Text = "Selected Cells Values."
                    n.Show()
                    n.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    Private Sub dNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dNo.SelectedIndexChanged
        Try
            Dim ds1 As New DataSet
            ' The "?" is a positional OleDb placeholder, so the parameter name passed below is
            ' ignored and only its order matters.
            st = "select * from doMaster where DOno=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dNo.Text.Trim)
            r = adp.Fill(ds1, "com")


            ' Fills the three fields only when the delivery order exists. Columns are read by
            ' position (1, 3, 4), so the doMaster column order must stay fixed.
            If r <> 0 Then
                ddat.Text = ds1.Tables("com").Rows(0).Item(1).ToString
                dGod.Text = ds1.Tables("com").Rows(0).Item(3).ToString
                dnam.Text = ds1.Tables("com").Rows(0).Item(4).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TruckReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The UNION merges trucks from both tables and removes duplicates. "order by 1" sorts
            ' by the single result column.
            st = "select distinct Truck from DoQtyLifted union select distinct Truck from MemoMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ltno.Items.Clear()

            ltno1.Items.Clear()

            ' Both truck lists receive identical items, so they stay in step.
            For i = 0 To r - 1
                ltno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

                ltno1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

            Next

            st = "select  DOno from DoMaster order by DOno"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNo.Items.Clear()
            For i = 0 To r - 1
                dNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next

            st = "select Commodity from Commo order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dnam.Items.Clear()
            ' The Text is cleared as well as Items, because the combo can keep typed text after
            ' its list is emptied.
            dnam.Text = ""
            For i = 0 To r - 1
                dnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next

            st = "select distinct GoDown from DoMaster order by GoDown"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "com")
            dGod.Items.Clear()
            dGod.Text = ""
            For i = 0 To r - 1
                dGod.Items.Add(ds1.Tables("com").Rows(i).Item(0))
            Next

        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)

        End Try

    End Sub


    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reloads every pick list, then binds empty DataSets so both grids show nothing.
        TruckReport_Load(sender, e)
        ds = New DataSet
        dg1.DataSource = ds
        dg2.DataSource = ds
    End Sub


    ''' <summary>
    ''' Shared by the truck-list buttons. Pass dono only when ss contains a "?" placeholder; with
    ''' Nothing, no parameter is added.
    ''' </summary>
    Private Sub loadTruck(ss As String, Optional ByVal dono As String = Nothing)
        Try
            st = ss

            adp = New OleDbDataAdapter(st, cn)
            If dono IsNot Nothing Then adp.SelectCommand.Parameters.AddWithValue("?", dono)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ltno.Items.Clear()
            ltno1.Items.Clear()
            Dim i1 As Integer = 0
            For i = 0 To r - 1
                ltno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                ' Counts every row added, so the count shown equals r.
                i1 += 1
                ltno1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            MsgBox("Loading Completed. No. of Truck=" & CStr(i1))
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)

        End Try
    End Sub

    Private Sub loadDO_Click(sender As Object, e As EventArgs) Handles loadDO.Click
        Try
            st = "select distinct DOno from DoQtyLifted where Truck=? order by 1"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNo.Items.Clear()
            Dim i1 As Integer = 0
            For i = 0 To r - 1
                ' Blank DOno values are skipped, so the reported count can be lower than r.
                If ds1.Tables("cha").Rows(i).Item(0).ToString <> "" Then
                    dNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                    i1 += 1
                End If
            Next
            MsgBox("Loading Completed. No. of D.O.=" & CStr(i1))

        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)

        End Try
    End Sub

    Private Sub truckDist_Click(sender As Object, e As EventArgs) Handles truckDist.Click
        ' The date-picker text is built into the SQL and converted with cdate on both sides, so
        ' the range comparison is on dates, not strings.
        st = "select distinct Truck from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text _
            & "') and cdate('" & dp2.Text & "')  order by 1"
        loadTruck(st)

    End Sub

    Private Sub detai_Click(sender As Object, e As EventArgs) Handles detai.Click
        Try
            ' Unchecked cb2 lists all memos in the date range. Checked, it adds a Truck=? filter
            ' and requires a truck number.
            If cb2.Checked = False Then
                st = "select mm.MemoNo,mm.MemoDate,mi.Commodity,mi.Qty,mi.Amount,mm.Truck from MemoMaster mm, MemoItem mi where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and mm.MemoNo=mi.MemoNo order by cdate(MemoDate)"
            Else

                If ltno.Text <> "" Then
                    st = "select mm.MemoNo,mm.MemoDate,mi.Commodity,mi.Qty,mi.Amount,mm.Truck from MemoMaster mm, MemoItem mi where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and Truck=? and mm.MemoNo=mi.MemoNo order by cdate(MemoDate)"
                Else
                    MsgBox("Truck No. Not Given.")
                    Return

                End If
            End If

            adp = New OleDbDataAdapter(st, cn)
            ' Adds the parameter only when cb2 is checked, matching the query that has the
            ' placeholder.
            If cb2.Checked Then adp.SelectCommand.Parameters.AddWithValue("?", ltno.Text)
            Dim ds2 As New DataSet
            Dim r1 As Integer = adp.Fill(ds2, "cha")
            co2.Text = CStr(r1)
            dg2.DataSource = ds2
            dg2.DataMember = "cha"
            Dim total As Double

            total = 0
            For i = 0 To r1 - 1
                ' Sums column 3 (Qty) by implicitly converting its text to Double. A non-numeric
                ' value throws into the Catch.
                total = total + ds2.Tables("cha").Rows(i).Item(3).ToString

            Next
            Dim dtot As Double
            ' Splits the total into three display parts. For total = 7.5: dtot = 750000, the first
            ' box shows "7", Int(750) Mod 100 gives "50", and 750000 Mod 1000 gives "000".
            dtot = 100000 * total
            dtotqty11.Text = Format(Int(dtot / 100000), "0")
            dtotqty21.Text = Format(Int(dtot / 1000) Mod 100, "00")
            dtotqty31.Text = Format((dtot Mod 1000), "000")
            l2.Text = "Distributed Qty By Truck :"
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub


    Private Sub loadTruckDo_Click(sender As Object, e As EventArgs) Handles loadTruckDo.Click
        ' Guards the parameterised query, which would otherwise run with an empty DOno.
        If dNo.Text = "" Then
            MsgBox("Empty D.O.No.")
            Return
        End If

        st = "select distinct Truck from DoQtyLifted  where dono=? order by 1"
        loadTruck(st, dNo.Text)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Keeps only trucks that appear in both DoQtyLifted and memos dated within dp1–dp2.
        st = "select distinct Truck from DoQtyLifted where Truck in(select distinct Truck from MemoMaster where cdate(MemoDate) between cdate('" _
            & dp1.Text & "') and cdate('" & dp2.Text & "')) order by 1"
        loadTruck(st)
    End Sub

    ''' <summary>
    ''' Exports dg2 the same way exp_excel exports dg1, to the same report.xls path.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim xa As Excel.ApplicationClass = Nothing
        Dim xw As Excel.Workbook = Nothing
        Dim xs As Excel.Worksheet = Nothing
        Try
            Dim obj As Object = Reflection.Missing.Value
            xa = New Excel.ApplicationClass()
            xw = xa.Workbooks.Add(obj)
            xs = xw.Sheets("sheet1")

            Dim c As Integer
            For c = 0 To dg2.ColumnCount - 1
                xs.Cells(1, c + 1) = dg2.Columns(c).HeaderText
            Next

            Dim r, c1 As Integer

            For r = 0 To dg2.RowCount - 2
                For c1 = 0 To dg2.ColumnCount - 1
                    xs.Cells(r + 2, c1 + 1) = dg2(c1, r).Value.ToString

                Next
            Next


            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            xs.SaveAs(reportPath)
            xw.Close()
            xa.Quit()
            releaseObject(xa)
            releaseObject(xw)
            releaseObject(xs)
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception
            closeExcel(xa, xw)
            releaseObject(xs)
            releaseObject(xw)
            releaseObject(xa)
            MsgBox(ex.ToString)

        End Try
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub printGodo_Click(sender As Object, e As EventArgs) Handles printGodo.Click
        ' Opens a new, non-modal instance on every click.
        Dim t As New SaleReg_PRINT
        t.Show()

    End Sub
End Class
