Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports Excel = Microsoft.Office.Interop.Excel
Public Class TransWithDistri


    ''' <summary>
    ''' Releases one Excel interop COM reference, ignoring any release error; the Finally forces a
    ''' garbage collection on every call.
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
    End Sub 'releaseObject

    ''' <summary>
    ''' Builds a bracketed SQL identifier for a commodity's own table, e.g. "Rice Bran" becomes
    ''' "[Rice Bran]". A name containing "[" or "]" throws ArgumentException, because it would end
    ''' or break the bracketed identifier.
    ''' </summary>
    Private Function TableName(ByVal commodity As String) As String
        If commodity.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException(commodity)
        End If
        Return "[" & commodity & "]"
    End Function

    ''' <summary>
    ''' Exports dg1 to an Excel workbook: headers go to row 1 and data starts at row 2, since Excel
    ''' cells are 1-based.
    ''' </summary>
    Private Sub exp_excel_Click(sender As Object, e As EventArgs) Handles exp_excel.Click
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        Dim missing As Object = System.Reflection.Missing.Value
        ' Resolved once against the current directory, so SaveAs and the later Process.Start use
        ' the same absolute path.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
            oBook = oExcel.Workbooks.Add(missing)
            oSheet = oBook.Sheets("sheet1")

            For i As Integer = 0 To dg1.ColumnCount - 1
                oSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' Stops at RowCount - 2, skipping the grid's last row, which dg1_CellClick also
            ' refuses as a record.
            For i As Integer = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1
                    oSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                Next
            Next
            oSheet.SaveAs(reportPath)
        Finally
            ' Runs even when writing fails: the workbook closes without a second save, Excel
            ' quits, and the COM references are released.
            If oBook IsNot Nothing Then oBook.Close(False)
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
        End Try
        ' Reached only after a successful save, because any exception above leaves the method
        ' after the Finally.
        MsgBox("You can find the file report.xls")
        ' The path is wrapped in quotes so a directory containing spaces stays one argument.
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    ''' <summary>
    ''' Fills the commodity list from Commo in alphabetical order, then resets the inputs and
    ''' proposes the next transaction number through lrefresh_Click.
    ''' </summary>
    Private Sub TransferQ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from Commo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cnamF.Items.Clear()
            For i = 0 To r - 1
                cnamF.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next

            lrefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every TransferDtoD row into dg1, ordered by cdate(sdate) so dates sort as dates rather
    ''' than as text, and totals the quantity column.
    ''' </summary>
    Private Sub lshow_Click(sender As System.Object, e As System.EventArgs) Handles lshow.Click
        Dim dd As Double
        Try
            st = "select * from TransferDtoD order by cdate(sdate)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dd = 0

            ' Column 6 holds the quantity, the seventh value of the insert in lsave_Click; for
            ' example 2.5 and 1.25 give "3.75000". A non-numeric value lands in the Catch.
            For i = 0 To r - 1
                dd += CDbl(ds1.Tables("cha").Rows(i).Item(6).ToString)
            Next

            totqty11.Text = Format(dd, "0.00000")
        Catch ex As Exception
            MsgBox("Commodity Not Created." + ex.ToString)
        End Try
    End Sub
    
    ''' <summary>
    ''' Saves a transfer. It validates the inputs, adds the quantity to the commodity table's row
    ''' for the date, and writes the TransferDtoD record, all inside one transaction.
    ''' </summary>
    Private Sub lsave_Click(sender As System.Object, e As System.EventArgs) Handles lsave.Click
        Dim qty, fs As Double
        Dim trsl As String
        Dim tx As OleDbTransaction = Nothing
        Try
            If tranNo.Text = "" Or cnamF.Text = "" Or disNa.Text = "" Or qty11.Text = "" Or Ono.Text = "" Or amt.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub

            End If
            trsl = ""
            ' The radio choice becomes the stored code and decides whether OutTransfer/ToCommo or
            ' InTransfer/FromCommo is touched.
            If r1.Checked = True Then
                trsl = "sal"
            ElseIf r2.Checked = True Then
                trsl = "rec"
            Else
                MsgBox("Transfer or Receive Not Specified.")
                Exit Sub
            End If

            st = "select * from commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnamF.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(cnamF.Text + " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                Exit Sub
            End If

            ' Any failure reading the commodity table, such as a missing table, is reported the
            ' same way as a table with no rows.
            Try

                st = "select * from " & TableName(cnamF.Text)
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                Dim r3 As Integer = adp.Fill(ds1, "cha")
                If r3 = 0 Then
                    MsgBox(cnamF.Text + "-Commodity has no Opening Balance. At first create.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(cnamF.Text + "-Commodity has no Opening Balance. At first create.")
                Exit Sub
            End Try

            ' qty11 was already required non-empty above, so its text is converted to Double;
            ' non-numeric text throws into the outer Catch.
            qty = IIf(qty11.Text = "", 0, qty11.Text)
            fs = qty
           
            ' Only zero is rejected here; a negative quantity passes and lowers the total.
            If fs = 0 Then
                MsgBox("Quantity Not Given.")
                Exit Sub
            End If


            
           
            ' Looks up the row for this exact date text, which picks between insert and update
            ' below.
            st = "select * from " & TableName(cnamF.Text) & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", tdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' A new dated row keeps every other column at zero. For "sal", the quantity goes to
            ' the 9th column and the distributor to the 10th; for "rec", they go to the 7th and
            ' 8th. ldelete_Click reads these columns back by position (8/9 and 6/7, zero-based).
            If r = 0 Then
                If trsl = "sal" Then
                    st = "insert into " & TableName(cnamF.Text) & " values(?,0,0,0,0,0,0,''," & fs & ",?)"
                Else
                    st = "insert into " & TableName(cnamF.Text) & " values(?,0,0,0,0,0," & fs & ",?,0,'')"
                End If

            Else
                ' An existing row gets the quantity added to its running total, and the
                ' distributor name replaces ToCommo or FromCommo.
                If trsl = "sal" Then
                    st = "update  " & TableName(cnamF.Text) & "  set OutTransfer=OutTransfer+" & fs & ", ToCommo=? where SDate=?"
                Else
                    st = "update  " & TableName(cnamF.Text) & "  set InTransfer=InTransfer+" & fs & ", FromCommo=? where SDate=?"
                End If

            End If
            ' Opened only for the writes; the Finally closes it on every path, including the early
            ' exits.
            cn.Open()
            tx = cn.BeginTransaction()
            cmd = New OleDbCommand(st, cn, tx)
            ' OleDb binds "?" by position. The insert takes the date then the distributor, and the
            ' update takes the distributor (ToCommo/FromCommo) then the date (SDate).
            If r = 0 Then
                cmd.Parameters.AddWithValue("?", tdat.Text)
                cmd.Parameters.AddWithValue("?", disNa.Text)
            Else
                cmd.Parameters.AddWithValue("?", disNa.Text)
                cmd.Parameters.AddWithValue("?", tdat.Text)
            End If
            r = cmd.ExecuteNonQuery
            ' With no affected row the method exits before Commit, and the connection closes in
            ' the Finally.
            If r = 0 Then
                MsgBox(cnamF.Text + " is not Created. At first create the commodity from 'Entry Opening Balance'.")
                Exit Sub
            End If

            ' Thirteen values in the order dg1_CellClick reads back: number, code, date, order no,
            ' distributor, commodity, quantity, rate, amount, vehicle, tco, remarks, add. CLng
            ' throws on a non-numeric transaction number.
            st = "insert into TransferDtoD  values(" & CLng(tranNo.Text) & ",'" & trsl & "',?,?,?,?," & fs & ",?,?,?,?,?,?)"
            
            cmd = New OleDbCommand(st, cn, tx)
            cmd.Parameters.AddWithValue("?", tdat.Text)
            cmd.Parameters.AddWithValue("?", Ono.Text)
            cmd.Parameters.AddWithValue("?", disNa.Text)
            cmd.Parameters.AddWithValue("?", cnamF.Text)
            cmd.Parameters.AddWithValue("?", CDbl(rat.Text))
            cmd.Parameters.AddWithValue("?", CDbl(amt.Text))
            cmd.Parameters.AddWithValue("?", ctno.Text)
            cmd.Parameters.AddWithValue("?", CDbl(tco.Text))
            cmd.Parameters.AddWithValue("?", rema.Text)
            cmd.Parameters.AddWithValue("?", add.Text)
            cmd.ExecuteNonQuery()
            ' Committing only after both statements keeps the dated total and the transfer record
            ' in step; the grid is then reloaded.
            tx.Commit()
            MsgBox(" Successfully Quantity  Transfer Saved.")
            lshow_Click(sender, e)
        Catch ex As Exception
            ' Every exception, whatever its cause, is shown under this message.
            MsgBox("Commodity already present." + ex.ToString)
        Finally

            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies a clicked grid row into the inputs by column position 0–12. The header (-1) and the
    ''' last grid row are refused, and any code other than "sal" selects r2.
    ''' </summary>
    Private Sub dg1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Dim trsl As String
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            tranNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            trsl = dg1.Rows(e.RowIndex).Cells(1).Value
            If trsl = "sal" Then
                r1.Checked = True
            Else
                r2.Checked = True

            End If
            tdat.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString()
            Ono.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString()
            disNa.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString()
            cnamF.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString()
            qty11.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString()
            rat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString()
            amt.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString()
            ctno.Text = dg1.Rows(e.RowIndex).Cells(9).Value.ToString()
            tco.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString()
            rema.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString()
            add.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString()

        Catch ex As Exception
            MsgBox(" Database error." + ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub dg1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Reverses the transfer currently in the inputs, usually loaded by dg1_CellClick. It works
    ''' from the form values, not the stored record.
    ''' </summary>
    Private Sub ldelete_Click(sender As System.Object, e As System.EventArgs) Handles ldelete.Click
        Dim a, qty As Double
        Dim v1, v2 As String
        Dim tx As OleDbTransaction = Nothing

        If MessageBox.Show(" Confirm Delete?", "Delete",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        v1 = ""
        If r1.Checked = True Then
            v1 = "sal"
        ElseIf r2.Checked = True Then
            v1 = "rec"
        Else
            MsgBox("Transfer or Receive Not Specified.")
            Exit Sub
        End If
        If tranNo.Text = "" Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If

        ' An empty quantity counts as 0, so the total is rewritten unchanged while the record is
        ' still deleted.
        qty = IIf(qty11.Text = "", 0, qty11.Text)
        a = qty
        Try

            st = "select * from " & TableName(cnamF.Text)
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            If r = 0 Then
                MsgBox(cnamF.Text + " Opening Balance is not created. Use 'Opening Balance Entry' option to create Opening Balance.")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(cnamF.Text + " is not Created. Use 'New Commodity' Button to Create the Commodity." + ex.ToString)
            Exit Sub

        End Try
        Try

            
            st = "select * from " & TableName(cnamF.Text) & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", tdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("No Record Found.")
                Exit Sub
            End If

            ' Example: stored OutTransfer 10 and form quantity 4 write 6. A ToCommo of "D1" with
            ' distributor "D1" becomes "", and Replace removes every occurrence of the name as a
            ' substring.
            If v1 = "sal" Then
                v2 = ds1.Tables("cha").Rows(0).Item(9).ToString + ""
                v2 = v2.Replace(disNa.Text, "")
                ' Val reads the leading numeric part of the stored text, and an empty value gives
                ' 0.
                a = Val(ds1.Tables("cha").Rows(0).Item(8).ToString()) - a
                st = "update  " & TableName(cnamF.Text) & "  set OutTransfer=" & a & ", ToCommo=? where SDate=?"
            Else
                v2 = ds1.Tables("cha").Rows(0).Item(7).ToString + ""
                v2 = v2.Replace(disNa.Text, "")
                a = Val(ds1.Tables("cha").Rows(0).Item(6).ToString()) - a
                st = "update  " & TableName(cnamF.Text) & "  set InTransfer=" & a & ", FromCommo=? where SDate=?"
            End If

            cn.Open()
            ' This transaction also covers the delete in the next Try, so both changes commit or
            ' neither does.
            tx = cn.BeginTransaction()
            cmd = New OleDbCommand(st, cn, tx)
            cmd.Parameters.AddWithValue("?", v2)
            cmd.Parameters.AddWithValue("?", tdat.Text)
            r = cmd.ExecuteNonQuery
            ' No matching date row: the connection closes without a commit, leaving the total
            ' unchanged.
            If r = 0 Then
                MsgBox("check Date and " & cnamF.Text)
                cn.Close()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(cnamF.Text + ex.ToString)
            cn.Close()
            Exit Sub
        End Try
        Try
            st = "delete from TransferDtoD where TranNo=" & CLng(tranNo.Text.Trim)
            cmd = New OleDbCommand(st, cn, tx)
            ' If no record has this number, the rollback also undoes the total change made above.
            If cmd.ExecuteNonQuery() = 0 Then
                tx.Rollback()
                MsgBox("No Record Found.")
                Exit Sub
            End If
            tx.Commit()
            MsgBox(" Successfully Deleted.")
            lshow_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' Reached after a commit or a reported delete error, but not after the "No Record Found."
        ' exit.
        qty11.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the inputs and proposes max(TranNo)+1, e.g. 41 gives 42. An empty table yields a
    ''' value whose text is "", which gives 1, and any error is ignored and leaves tranNo blank.
    ''' </summary>
    Private Sub lrefresh_Click(sender As System.Object, e As System.EventArgs) Handles lrefresh.Click

        tranNo.Text = ""
        disNa.Text = ""
        cnamF.Text = ""
        Ono.Text = ""
        qty11.Text = "0"
        qty11.Enabled = True
        rat.Text = 0
        amt.Text = 0
        tco.Text = 0


        Try
            st = "select max(TranNo) from TransferDtoD"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString() = "" Then
                tranNo.Text = 1
            Else
                Dim i As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
                tranNo.Text = i
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists each selected dg1 cell and their sum in a Sum_Display window. When every cell is
    ''' selected, only the count is shown.
    ''' </summary>
    Private Sub dgSum_Click(sender As System.Object, e As System.EventArgs) Handles dgSum.Click

        Dim i As Integer
        Dim total As Double
        Dim builder As StringBuilder
        Dim cellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        Dim a1 As Sum_Display
        If cellCount > 0 Then
            MessageBox.Show("No of cells selected=" & cellCount)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & cellCount, "Selected Cells")
            Else
                Try
                    builder = New System.Text.StringBuilder()
                    total = 0.0

                    For i = 0 To cellCount - 1

                        builder.Append("Item " & (i + 1) & " : " &
                                       dg1.SelectedCells(i).Value.ToString())

                        ' Adding the cell text to a Double converts it to a number; text that
                        ' isn't numeric throws and shows "Invalid Data.".
                        total = total + 0 + (dg1.SelectedCells(i).Value.ToString())

                        builder.Append(Environment.NewLine)

                    Next
                    ' Format returns text that converts back into the Double, rounding the total
                    ' to five decimals, e.g. 3.1234567 becomes 3.12346.
                    total = Format(total, "0.00000")
                    builder.Append("Total:(" & cellCount & ") = " & total)
                    a1 = New Sum_Display
                    a1.t1.Text = builder.ToString()
                    a1.Text = "Selected Cells Values."
                    a1.Show()
                    a1.Show()


                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub


    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Fills the amount as quantity times rate from their text, e.g. 3 and 2.5 give 7.5; invalid
    ''' text leaves the amount unchanged.
    ''' </summary>
    Private Sub amt_Click(sender As System.Object, e As System.EventArgs) Handles amt.Click
        Try
            amt.Text = qty11.Text * rat.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub amt_TextChanged(sender As System.Object, e As System.EventArgs) Handles amt.TextChanged

    End Sub

    ''' <summary>
    ''' Refills the distributor list on each click with the distinct names already used in
    ''' TransferDtoD.
    ''' </summary>
    Private Sub disNa_Click(sender As System.Object, e As System.EventArgs) Handles disNa.Click
        st = "select distinct distributor  from TransferDtoD"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        disNa.Items.Clear()
        For i = 0 To r - 1
            disNa.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
        Next
    End Sub

    Private Sub disNa_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles disNa.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Refills the vehicle list on each click with the distinct Vehicle values already stored.
    ''' </summary>
    Private Sub ctno_Click(sender As System.Object, e As System.EventArgs) Handles ctno.Click
        st = "select distinct Vehicle  from TransferDtoD"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ctno.Items.Clear()
        For i = 0 To r - 1
            ctno.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
        Next
    End Sub

    Private Sub ctno_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ctno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only for "sal" transfers. It shows the one TransferDtoD row for this number in dg1, sets the
    ''' shared type and stPrint for SaleReg_PRINT, then opens it. A non-numeric number throws into
    ''' the Catch.
    ''' </summary>
    Private Sub print_Click(sender As System.Object, e As System.EventArgs) Handles print.Click
        If r2.Checked Then
            MsgBox("This is not applicable for 'Receiving From Distributor'")
            Exit Sub
        End If
        Try
            type = "TranDist"
            Dim chk As New DataSet
            st = "select * from TransferDtoD where TranNo=" & CLng(tranNo.Text.Trim)
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)

            r = adp.Fill(chk, "INV")
            co.Text = r
            dg1.DataSource = chk
            dg1.DataMember = "INV"

            Dim a As New SaleReg_PRINT
            a.Show()
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try
    End Sub

    Private Sub tranNo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tranNo.SelectedIndexChanged

    End Sub
End Class
