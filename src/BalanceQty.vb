' Windows form that works out, for each dealer and month, how much of each commodity was allotted,
' sold, delivered or returned and what remains. It writes the results into the Balance and
' RetuMasterPrint tables and shows them in the grid dg1 and a SaleReg_PRINT form. The dealer
' combos dcod, dnam and dblo are filled from the dealer table. showBal_Click reports on the chosen
' dealer, while singleBal_Click, allBal_Click and blockBal_Click build a dealer query and pass it
' to BALACE, which rebuilds Balance one dealer at a time. All database work shares cn, st, adp,
' cmd and ds1, so each step replaces the previous query objects, and handlers reopen cn after a
' step that closes it. AdjuMaster rows can also be listed by date range, edited, deleted and
' exported to Excel.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Public Class BalanceQty
    ''' <summary>
    ''' Row count from the most recent Fill or ExecuteNonQuery. Many handlers write it, so it only
    ''' holds the result of the latest call.
    ''' </summary>
    Dim r As Integer
    ''' <summary>
    ''' Word tables used by fun and nct, filled for indexes 1 to 9 in Cashmemo_Load. fun chooses its
    ''' branch by range so that index 0 is not read for 1 to 99, except for the exact tens.
    ''' </summary>
    Dim u(10) As String
    Dim t(9) As String
    Dim teen(9) As String
    ''' <summary>
    ''' Month labels with index 1 for April through index 12 for March. The loop in Cashmemo_Load
    ''' reads only indexes 1 to 12.
    ''' </summary>
    Dim mon(12) As String
    ''' <summary>
    ''' Collects the words built by nct and fun. Both methods only append, so w must be reset before
    ''' a new number is converted.
    ''' </summary>
    Dim w As String
    ''' <summary>
    ''' new_inv_Click sets q1 to q12 back to zero together.
    ''' </summary>
    Dim q0, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10, q11, q12 As Double


    ''' <summary>
    ''' Runs when the form opens. It fills the month list, clears the entry fields through
    ''' new_inv_Click, fills the word tables and loads every dealer into the code and name combos.
    ''' </summary>
    Private Sub Cashmemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Dim curMonth As Integer
        Dim curYear As Integer

        cMon.Items.Clear()
        ' Format returns text, which is converted back to Integer on assignment, so curYear and
        ' curMonth end up as plain numbers, for example 2 for February.
        curYear = Format(Now.Date.Year, "0000")
        curMonth = Format(Now.Date.Month, "00")
        ' January to March belong to the year that began the previous April, so the start year
        ' moves back one. In February of year Y the list starts at Apr.(Y-1).
        If curMonth < 4 Then
            curYear = curYear - 1
        End If
        For i = 1 To 12
            ' Index 10 is January, so the year rolls forward here. The list becomes Apr.(Y-1) to
            ' Dec.(Y-1), then Jan.Y to Mar.Y. This text is the forMonth value matched in the
            ' balance queries.
            If i = 10 Then
                curYear = curYear + 1
            End If
            cMon.Items.Add(mon(i) & curYear)
        Next

        ' new_inv_Click does not read the word tables, so filling them after this call does not
        ' change what it does.
        new_inv_Click(sender, e)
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


        Try
            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim row, k As Integer
            ' Fill returns the number of rows read. Column 0 goes to the code list and column 2 to
            ' the name list, so both combos keep the same index order, sorted by Dname.
            row = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For k = 0 To row - 1
                dcod.Items.Add(ds.Tables("com").Rows(k).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(k).Item(2).ToString)
            Next
            ' When there are no dealers, any typed text is cleared as well, so both combos end up
            ' empty.
            If (row = 0) Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Fill opens and closes a closed connection by itself. This Close makes sure cn ends
            ' closed even if it was already open before.
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Appends the words for a number from 1 to 99 to w. 11 to 19 use teen, 1 to 9 use u and exact
    ''' tens use t. Anything else joins a tens word and a units word. For 47, Int(47 / 10) =
    ''' Int(4.7) = 4 gives t(4), and 47 Mod 10 gives u(7).
    ''' </summary>
    Sub fun(ByVal n As Integer)
        If (n > 10 And n < 20) Then
            w &= teen(n Mod 10)
        ElseIf (n > 0 And n < 10) Then
            w &= u(n)
        ElseIf (n Mod 10 = 0) Then
            w &= t(Int(n / 10))
        Else
            w &= (t(Int(n / 10)) + " " + u(n Mod 10))

        End If
    End Sub

    ''' <summary>
    ''' Spells a whole number below 1,000,000,000 into w using crore (10,000,000), lac (100,000),
    ''' thousand and hundred groups. Each step passes the leading group to fun, adds the unit word
    ''' and keeps the remainder. For 1,234,567: 12 then " Lac ", 34 then " Thousand ", 5 then "
    ''' Hundred ", and finally 67.
    ''' </summary>
    Sub nct(ByVal n As Integer)
        If (n > 9999999 And n < 1000000000) Then
            fun(Int(n / 10000000))
            w &= " Crore "
            n = n Mod 10000000
        End If
        If (n > 99999 And n < 10000000) Then
            fun(Int(n / 100000))
            w &= " Lac "
            n = n Mod 100000
        End If
        If (n > 999 And n < 100000) Then
            fun(Int(n / 1000))
            w &= " Thousand "
            n = n Mod 1000
        End If
        If (n > 99 And n < 1000) Then
            fun(Int(n / 100))
            w &= " Hundred "
            n = n Mod 100
        End If
        ' A remainder of 0 adds nothing, so 2,000 gives only the Two Thousand part, and an input
        ' of 0 leaves w unchanged.
        If (n <> 0) Then
            fun(n)
        End If

    End Sub
    ''' <summary>
    ''' Clears the entry fields, reloads the AdjuMaster serial numbers into cNo and then proposes
    ''' the next serial. Any database error is swallowed, so the lists stay as far as they got.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        q1 = 0 : q2 = 0 : q3 = 0 : q4 = 0 : q5 = 0 : q6 = 0 : q7 = 0 : q8 = 0 : q9 = 0 : q10 = 0 : q11 = 0 : q12 = 0
        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""
        Dim ds As New DataSet
        ds = New DataSet
        dg1.DataSource = ds
        Try
            st = "select  SlNo from AdjuMaster order by SlNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds = New DataSet
            ' r keeps the serial count, and the list is in ascending SlNo order.
            r = adp.Fill(ds, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' NextID overwrites cNo.Text after the list is filled, so the combo shows the proposed
            ' new serial, not an existing one.
            NextID()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' max(SlNo) always returns one row. On an empty table the value is Null, its text is empty,
    ''' and numbering starts at 1. Otherwise the maximum plus one is used, so 41 gives 42. The
    ''' shared ds1 is replaced here.
    ''' </summary>
    Sub NextID()
        st = "select max(SlNo) from AdjuMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (ds1.Tables("cha").Rows(0).Item(0).ToString = "") Then
            cNo.Text = 1
        Else
            Dim a As Integer
            a = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = a
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Runs the given query text into a new DataSet and binds the grid to its 'cha' table, with co
    ''' showing the row count. Errors are reported in a message box. cn is not closed here.
    ''' </summary>
    Sub showItem(ByVal ddd As String, ByVal po As Integer)
        Try
            Dim DS As New DataSet
            st = ddd
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dg1.DataSource = DS
            r = adp.Fill(DS, "cha")
            co.Text = r
            dg1.DataSource = DS
            ' DataMember selects which table of the DataSet the grid shows. Without it the grid
            ' would not show the 'cha' table that was just filled.
            dg1.DataMember = "cha"

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Header clicks give a RowIndex of -1, and those are rejected along with the grid's last row.
    ''' For any other row, the value in column index 18 goes into cNo, which the update and delete
    ''' buttons use as the SlNo key.
    ''' </summary>
    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Dim i As Integer
        Try
            i = e.RowIndex
            If (i < 0 Or i = dg1.RowCount - 1) Then
                MsgBox("Selection is wrong. Double click on cell")
            Else


                cNo.Text = Me.dg1.Rows(i).Cells(18).Value
            End If
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Lists AdjuMaster rows whose AdjuDate falls between the two picker dates. cdate turns
        ' both the stored text and the picker text into dates, so the comparison is by date rather
        ' than by text. Rows are ordered by date, then by dealer name.
        st = "select  *  from AdjuMaster where cdate(AdjuDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(AdjuDate),Dname"
        showItem(st, 0)
    End Sub
    ''' <summary>
    ''' After confirmation, changes the dealer code and name of the AdjuMaster row whose SlNo is in
    ''' cNo. Answering No does nothing, and empty dealer fields stop the method before any database
    ''' call.
    ''' </summary>
    Private Sub iUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUpdate.Click
        Dim dtodday, lentime As String
        dtodday = Format(DateTime.Now.Day, "00") & "-" & Format(DateTime.Now.Month, "00") & "-" & Format(DateTime.Now.Year, "0000")
        lentime = DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00")

        If System.Windows.Forms.MessageBox.Show(" Confirm Update ?   ", "Update", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
        Else
            Try

                If (dcod.Text = "" Or dnam.Text = "") Then
                    MsgBox(" Empty Data.")
                    Exit Sub
                End If
                ' The existence check uses the same SlNo text that the update below uses.
                st = "select  * from AdjuMaster where SlNo=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
                Dim ds As New DataSet
                r = adp.Fill(ds, "cha")

                ' Checked before the update so a wrong SlNo reports "Data Not Present" instead of
                ' updating nothing silently.
                If r = 0 Then
                    MsgBox(" Data Not Present. At first Save Data.")
                    Exit Sub
                End If
                ' Fill leaves the connection the way it found it, so cn may still be closed here,
                ' and ExecuteNonQuery needs it open.
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' OleDb binds ? markers by position, so the parameters must be added in the order
                ' code, name, SlNo.
                st = "update AdjuMaster set DealerCode=?,Dname=? where SlNo=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dcod.Text)
                cmd.Parameters.AddWithValue("?", dnam.Text)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()


                ' Refreshes the grid with the rows whose AdjuDate text equals the text in cdat.
                st = "select  *  from AdjuMaster where AdjuDate='" & cdat.Text & "' order by Dname"
                showItem(st, 0)
                MsgBox(" Successfully Update Memo.")
            Catch ex As Exception
                ' Every failure in this block, from a connection error to a rejected value, ends
                ' here with the same message.
                MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the AdjuMaster row whose SlNo is in cNo, then refreshes the grid
    ''' for the date in cdat. Only the dealer name is checked for emptiness. A SlNo that matches
    ''' nothing deletes no rows and shows no message.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If System.Windows.Forms.MessageBox.Show(" Confirm Delete ? Data will be deleted permanently.", "Delete", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
        Else
            Try
                If (dnam.Text = "") Then
                    MsgBox(" Empty Data.")
                    Exit Sub
                End If
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from AdjuMaster where SlNo=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()
                st = "select  *  from AdjuMaster where AdjuDate='" & cdat.Text & "' order by Dname"
                showItem(st, 0)

            Catch ex As Exception
                MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    Private Sub ctno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.Click

    End Sub

    ''' <summary>
    ''' Looks up dealers whose Dname equals the trimmed name and fills block, code and address from
    ''' the first match. The code list is then replaced with the codes of every dealer with that
    ''' name, so one of several dealers sharing a name can be picked. If there is no match, code and
    ''' address are cleared.
    ''' </summary>
    Private Sub MemoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoName.Click
        Try
            Dim ds As DataSet
            Try
                ds = New DataSet
                st = "select * from dealer where Dname=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
                r = adp.Fill(ds, "com")
                If Not (r = 0) Then
                    dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                    dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                    dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString

                    dcod.Items.Clear()
                    For i = 0 To r - 1
                        dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                    Next
                Else
                    dcod.Text = ""
                    dadd.Text = ""
                    MsgBox(" Invalid Dealer Code.")
                End If
            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the code and name combos with only the dealers of the block in dblo, sorted by name.
    ''' The two lists stay aligned by index.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text.Trim)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim row, k As Integer
            row = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For k = 0 To row - 1
                dcod.Items.Add(ds.Tables("com").Rows(k).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(k).Item(2).ToString)
            Next
            If (row = 0) Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same dealer load as form start and then reports the count, which undoes a block
    ''' filter.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim row, k As Integer
            row = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For k = 0 To row - 1
                dcod.Items.Add(ds.Tables("com").Rows(k).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(k).Item(2).ToString)
            Next
            If (row = 0) Then
                dcod.Text = ""
                dnam.Text = ""
            End If
            MsgBox(row & " - No of Name Loaded.")
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    ''' <summary>
    ''' Picking a name fills block, code and address from the first dealer with that name. Unlike
    ''' MemoName_Click, it leaves the code list unchanged.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from dealer where Dname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
            r = adp.Fill(ds, "com")
            If Not (r = 0) Then
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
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

    ''' <summary>
    ''' Shows each selected cell value and their total in a new Sum_Display form. When every cell is
    ''' selected, only the count is shown.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim nSelectedCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If nSelectedCount > 0 Then
            MessageBox.Show("No of cells selected=" & nSelectedCount)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & nSelectedCount, "Selected Cells")
            Else
                Try
                    Dim sbCellInfo As New System.Text.StringBuilder
                    Dim sum As Double = 0
                    For nIndex As Integer = 0 To nSelectedCount - 1
                        sbCellInfo.Append("Item " & nIndex + 1 & " : " & dg1.SelectedCells(nIndex).Value.ToString)
                        ' Adding the cell text to a Double makes Visual Basic convert the text to
                        ' a number. Text that is not numeric throws and ends in the Invalid Data
                        ' message. For cells holding 1.5 and 2.25, the sum is 3.75.
                        sum = sum + 0 + dg1.SelectedCells(nIndex).Value.ToString
                        sbCellInfo.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals, and the text is converted back into the
                    ' Double, so 3.141592 becomes 3.14159.
                    sum = Format(sum, "0.00000")
                    sbCellInfo.Append("Total:(" & nSelectedCount & ") = " & sum)
                    Dim sDip2 As New Sum_Display
                    sDip2.t1.Text = sbCellInfo.ToString
                    sDip2.Text = "Selected Cells Values."
                    sDip2.Show()
                    sDip2.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releases a COM reference from the Excel export and ignores any failure. GC.Collect runs
    ''' every time so that released wrappers are collected.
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
    ''' Copies the grid into a new Excel workbook, saves it as report.xls in the current working
    ''' directory and opens it in Excel. Row 1 holds the column headers, and grid row i goes to
    ''' sheet row i + 2.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' GetFullPath resolves the name against the current directory. The same full path is used
        ' both for saving and for launching Excel.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Dim i, j As Integer
        Try
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet1 = xlWorkBook.Sheets("sheet1")
        For i = 0 To dg1.ColumnCount - 1
            xlWorkSheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText

        Next
        ' The loop stops at RowCount - 2, so the grid's last row is not exported.
        For i = 0 To dg1.RowCount - 2
            For j = 0 To dg1.ColumnCount - 1
                ' A leading apostrophe makes Excel keep the value as text. Columns whose header
                ' contains 'dat' are therefore not converted into Excel dates, and 'code' columns
                ' keep leading zeros.
                If (dg1.Columns(j).HeaderText.ToLower.Contains("dat")) Then
                    xlWorkSheet1.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString
                Else
                    xlWorkSheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                End If
                ' This check runs after the date check and writes the same apostrophe text, so a
                ' header containing both words still ends with a single apostrophe.
                If (dg1.Columns(j).HeaderText.ToLower.Contains("code")) Then
                    xlWorkSheet1.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString
                End If
            Next
        Next


            xlWorkSheet1.Cells.EntireColumn.AutoFit()
            xlWorkSheet1.SaveAs(reportPath)
        Finally
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet1)
        End Try

        MsgBox("You can find the file report.xls")
        ' The path is wrapped in quotes so that spaces in the folder name reach Excel as one
        ' argument.
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


    End Sub



    Private Sub dGod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds a four-row summary in RetuMasterPrint for the chosen dealer code and month: memo
    ''' quantities from MemoAdvItem, delivered quantities from MemoMaster, returned quantities from
    ''' RetuMaster, and memo minus delivered minus returned. Each step has its own Try, so a failed
    ''' step shows a message and the later steps still run with the values set so far.
    ''' </summary>
    Private Sub showBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showBal.Click
        Try


            Try
                If (dcod.Text = "" Or dnam.Text = "" Or cMon.Text = "") Then
                    MsgBox(" Empty Month or Other Data.")
                    Exit Sub
                End If
                If cn.State = ConnectionState.Closed Then cn.Open()
                Try
                    ' The table is emptied first so the printout holds only this dealer's rows. A
                    ' failure here is ignored.
                    st = "delete from retuMasterPrint"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                ' These hold rice, RKSY II rice, wheat, RKSY II wheat, PHH atta, AAY atta and
                ' sugar. They start at 0, so a commodity with no advice rows counts as zero.
                Dim rMemoWh, rMemoKsy_II_Ri, rMemoSug, rMemoPhh, rMemoAay, rMemoKsy_II_Wh, rMemoRi As Single
                rMemoRi = 0 : rMemoKsy_II_Ri = 0
                rMemoWh = 0 : rMemoKsy_II_Wh = 0
                rMemoPhh = 0 : rMemoAay = 0
                rMemoSug = 0

                Try
                    st = "select  Commodity,sum(qty) from MemoAdvItem where forMonth=? and DealerCode=? group by Commodity"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)

                    ds1 = New DataSet
                    Dim row As Integer
                    row = adp.Fill(ds1, "cha")
                    If row = 0 Then
                        MsgBox(" No Advice List of this Month.")
                    Else
                        Dim Ittm, val As String
                        For i = 0 To row - 1
                            Ittm = ds1.Tables("cha").Rows(i).Item(0).ToString
                            val = ds1.Tables("cha").Rows(i).Item(1).ToString
                            ' Commodity names must match these strings exactly, and any other
                            ' commodity is skipped. The summed text is converted to Single on
                            ' assignment.
                            Select Case Ittm
                                Case "RICE"
                                    rMemoRi = val
                                Case "RKSY_II_RICE"
                                    rMemoKsy_II_Ri = val
                                Case "WHEAT"
                                    rMemoWh = val
                                Case "RKSY_II_WHEAT"
                                    rMemoKsy_II_Wh = val
                                Case "PHHATTA"
                                    rMemoPhh = val
                                Case "AAYATTA"
                                    rMemoAay = val
                                Case "SUGAR"
                                    rMemoSug = val
                            End Select
                        Next
                    End If
                    ' Values go in by position: RiceBag and RiceQty get rice and RKSY II rice, and
                    ' WheatBag and WheatQty get wheat and RKSY II wheat. The numbers are written
                    ' into the SQL text. Only the dealer code and the month are parameters, added
                    ' in that order.
                    st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Memo Quantity',?,?," & rMemoRi & "," & rMemoKsy_II_Ri & "," & rMemoWh & "," & rMemoKsy_II_Wh & "," & rMemoPhh & "," & rMemoAay & "," & rMemoSug & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dcod.Text)
                    cmd.Parameters.AddWithValue("?", cMon.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Dim rMemoWhD, rMemoKsy_II_RiD, rMemoSugD, rMemoPhhD, rMemoAayD, rMemoKsy_II_WhD, rMemoRiD As Single
                Try
                    st = "select  sum(RiceQty),sum(WheatQty),sum(PhhAttaQty),sum(AayAttaQty),sum(SugarQty),sum(RKSY_II_RICEQty),sum(RKSY_II_WHEATQty) from MemoMaster where forMonth=? and DealerCode=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)
                    ds1 = New DataSet
                    Dim row As Integer
                    row = adp.Fill(ds1, "cha")
                    ' An aggregate with no matching rows still returns one row whose sums are
                    ' Null. An empty first sum is therefore read as no delivery, and all delivery
                    ' values stay 0.
                    If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        MsgBox(" No delivery of this Month.")
                    Else
                        ' The select lists RKSY II rice and wheat last, at indexes 5 and 6, but
                        ' they are stored next to rice and wheat in the row.
                        rMemoRiD = ds1.Tables("cha").Rows(0).Item(0).ToString
                        rMemoKsy_II_RiD = ds1.Tables("cha").Rows(0).Item(5).ToString

                        rMemoWhD = ds1.Tables("cha").Rows(0).Item(1).ToString
                        rMemoKsy_II_WhD = ds1.Tables("cha").Rows(0).Item(6).ToString

                        rMemoPhhD = ds1.Tables("cha").Rows(0).Item(2).ToString
                        rMemoAayD = ds1.Tables("cha").Rows(0).Item(3).ToString
                        rMemoSugD = ds1.Tables("cha").Rows(0).Item(4).ToString
                    End If
                    st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Delivery Quantity',?,?," & rMemoRiD & "," & rMemoKsy_II_RiD & "," & rMemoWhD & "," & rMemoKsy_II_WhD & "," & rMemoPhhD & "," & rMemoAayD & "," & rMemoSugD & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dcod.Text)
                    cmd.Parameters.AddWithValue("?", cMon.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Dim rRetuWh, rRetuKsy_II_Ri, rRetuSug, rRetuPhh, rRetuAay, rRetuKsy_II_Wh, rRetuRi As Single
                Try
                    st = "select  sum(RiceQty),sum(WheatQty),sum(PhhAttaQty),sum(AayAttaQty),sum(SugarQty) from RetuMaster where forMonth=? and DealerCode=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)
                    ds1 = New DataSet
                    Dim row As Integer
                    row = adp.Fill(ds1, "cha")
                    ' With no returns the values keep their default of 0, and a Return row of
                    ' zeros is still written. RetuMaster gives no RKSY II sums, so those two
                    ' values are always 0.
                    If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    Else
                        rRetuRi = ds1.Tables("cha").Rows(0).Item(0).ToString
                        rRetuKsy_II_Ri = 0

                        rRetuWh = ds1.Tables("cha").Rows(0).Item(1).ToString
                        rRetuKsy_II_Wh = 0

                        rRetuPhh = ds1.Tables("cha").Rows(0).Item(2).ToString
                        rRetuAay = ds1.Tables("cha").Rows(0).Item(3).ToString
                        rRetuSug = ds1.Tables("cha").Rows(0).Item(4).ToString
                    End If

                    st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Return Quantity',?,?," & rRetuRi & "," & rRetuKsy_II_Ri & "," & rRetuWh & "," & rRetuKsy_II_Wh & "," & rRetuPhh & "," & rRetuAay & "," & rRetuSug & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dcod.Text)
                    cmd.Parameters.AddWithValue("?", cMon.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Dim BalRi, Bal_KSY_II_Ri, Balsug, balPhh, balAay, Bal_KSY_II_Wh, balWh As Single
                Try
                    ' Each balance is memo minus delivered minus returned. For example, 50
                    ' advised, 30 delivered and 5 returned leave 15.
                    BalRi = rMemoRi - rMemoRiD - rRetuRi
                    Bal_KSY_II_Ri = rMemoKsy_II_Ri - rMemoKsy_II_RiD - rRetuKsy_II_Ri
                    balWh = rMemoWh - rMemoWhD - rRetuWh
                    Bal_KSY_II_Wh = rMemoKsy_II_Wh - rMemoKsy_II_WhD - rRetuKsy_II_Wh

                    balPhh = rMemoPhh - rMemoPhhD - rRetuPhh
                    balAay = rMemoAay - rMemoAayD - rRetuAay
                    Balsug = rMemoSug - rMemoSugD - rRetuSug
                    st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Balance Quantity',?,?," & BalRi & "," & Bal_KSY_II_Ri & "," & balWh & "," & Bal_KSY_II_Wh & "," & balPhh & "," & balAay & "," & Balsug & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dcod.Text)
                    cmd.Parameters.AddWithValue("?", cMon.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                ' Ends by showing RetuMasterPrint in the grid and opening the print form over it.
                showTable("RetuMasterPrint")

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            ' This closes cn even after the Exit Sub above, because Finally runs on every exit.
            cn.Close()
        End Try
    End Sub

    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows the Balance table in the grid and opens the print form over it through stPrint.
    ''' Button6 calls it directly.
    ''' </summary>
    Private Sub LedgerSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerSumm.Click
        showTable("Balance")
    End Sub

    ''' <summary>
    ''' Shows the table in the grid and opens the print form over it through stPrint.
    ''' </summary>
    Private Sub showTable(ByVal table As String)
        ' The table name is placed in the query text as given, and the callers in this form pass
        ' only 'Balance' or 'RetuMasterPrint'. dsDepo and stPrint are both set to this query
        ' before the print form is created.
        Try
            st = "select * from " & table
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            stPrint = st
            Dim cform As New SaleReg_PRINT
            cform.Show()
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call LedgerSumm_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each click re-reads the distinct blocks from dealer. 'order by 1' sorts by the first
    ''' selected column, which is Block.
    ''' </summary>
    Private Sub dblo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Rebuilds Balance for the single dealer whose code is in dcod. The week must be set too,
    ''' because BALACE writes cMon and cWee into every row.
    ''' </summary>
    Private Sub singleBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles singleBal.Click
        Try
            Try


                If (dcod.Text = "" Or cWee.Text = "" Or cMon.Text = "") Then
                    MsgBox(" Empty Month or Other Data.")
                    Exit Sub
                End If
                ' Doubling each single quote keeps a quote in the code from ending the SQL text
                ' literal early.
                st = "select * from dealer where DealerCode='" & dcod.Text.Replace("'", "''") & "'"

                Call BALACE(st)
                ' BALACE closes cn in its Finally, so it is reopened here for the update below.
                If cn.State = ConnectionState.Closed Then cn.Open()

                ' Stamps every Balance row with the same description, month heading and scope
                ' label. 'Single Dealer' goes into Daddress as the scope.
                st = "Update Balance set Note1='Description',Status=?,Daddress='Single Dealer'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", "For the Month of " & cMon.Text)
                r = cmd.ExecuteNonQuery()
                ' type is shared state, and all three balance buttons set it to the same report
                ' kind before opening the print form.
                type = "SummledgerBalanceALL"
                st = "select * from Balance"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg1.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co.Text = r
                dg1.DataSource = dsDepo
                dg1.DataMember = "cha"
                ' An empty Balance means no dealer had allotment or sale rows for the month, and
                ' the print form is not opened.
                If r = 0 Then
                    MsgBox("Empty Month or Other Data.")
                    Exit Sub
                End If


                stPrint = "select * from Balance"
                Dim cform As New SaleReg_PRINT
                cform.Show()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as singleBal_Click, but for every dealer ordered by DealerCode. Only
    ''' the month is required, so an empty week can be written into the rows.
    ''' </summary>
    Private Sub allBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allBal.Click
        Try
            Try

                If (cMon.Text = "") Then
                    MsgBox(" Empty Month .")
                    Exit Sub
                End If
                st = "select * from dealer order by DealerCode"

                Call BALACE(st)
                If cn.State = ConnectionState.Closed Then cn.Open()

                st = "Update Balance set Note1='Description',Status=?,Daddress='ALL Block'"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", "For the Month of " & cMon.Text)
                r = cmd.ExecuteNonQuery()
                type = "SummledgerBalanceALL"
                st = "select * from Balance"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg1.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co.Text = r
                dg1.DataSource = dsDepo
                dg1.DataMember = "cha"
                If r = 0 Then
                    MsgBox("Empty Month or Other Data.")
                    Exit Sub
                End If


                stPrint = "select * from Balance"
                Dim cform As New SaleReg_PRINT
                cform.Show()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds Balance from the dealer rows returned by SS, and each dealer gets up to three rows.
    ''' The first is the allotment from MemoAdvItem, the second is sales from the MemoItem lines of
    ''' that month's MemoMaster memos, and the third is allotment minus sales. An error inside one
    ''' dealer is shown and the loop moves on. cn is closed and the cursor restored however the run
    ''' ends.
    ''' </summary>
    Public Sub BALACE(ByVal SS As String)

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The delete and the inserts use ExecuteNonQuery, which does not open the connection
            ' by itself.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' Balance is cleared on every run, so it only holds the dealers of the latest
                ' query. A failed delete is ignored.
                st = "delete from Balance"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Dim ds As New DataSet
            st = SS
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim rowCom As Integer
            rowCom = adp.Fill(ds, "com")
            For jj = 0 To rowCom - 1
                Dim Slip_Rep, DealerName, DealerCode As String
                Dim Alot_Ri, Alot_Aay, Alot_Wh, Alot_Suj, Alot_Phh_Ri, Alot_Phh, Alot_Phh_Wh, Alot_Ksy_I_Ri, Alot_Ksy_I_Wh, Alot_Kri_Ri, Alot_Kri_Wh As Double
                Dim rtw_Alot_Kri_Ri, rtw_Alot_Kri_Wh As Double

                Dim Advice_Bal, Advice_Rtw, Advice_rice As Integer
                Advice_Bal = 0
                Advice_Rtw = 0
                Advice_rice = 0

                ' The first three dealer columns become the first three insert parameters, in this
                ' order. Column 0 is also the DealerCode value matched in the commodity queries.
                Slip_Rep = ds.Tables("com").Rows(jj).Item(0).ToString
                DealerName = ds.Tables("com").Rows(jj).Item(1)
                DealerCode = ds.Tables("com").Rows(jj).Item(2)

                Alot_Ri = 0
                Alot_Aay = 0
                Alot_Wh = 0
                Alot_Phh_Ri = 0
                Alot_Phh = 0
                Alot_Phh_Wh = 0
                Alot_Ksy_I_Ri = 0
                Alot_Ksy_I_Wh = 0
                Alot_Kri_Ri = 0
                Alot_Kri_Wh = 0
                Alot_Suj = 0
                rtw_Alot_Kri_Wh = 0
                rtw_Alot_Kri_Ri = 0
                Try
                    ' The allotment totals come from the summed qty, read as column 2.
                    ' sum(NoOfWeek) is read into ItmWt.
                    st = "select  Commodity,sum(NoOfWeek),sum(qty) from MemoAdvItem where forMonth=? and DealerCode=? group by Commodity"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", Slip_Rep)
                    ds1 = New DataSet
                    Dim row As Integer
                    row = adp.Fill(ds1, "cha")
                    If row = 0 Then
                    Else
                        For i = 0 To row - 1
                            Dim val, Ittm, ItmWt As String
                            Ittm = ds1.Tables("cha").Rows(i).Item(0).ToString

                            ItmWt = ds1.Tables("cha").Rows(i).Item(1).ToString
                            val = ds1.Tables("cha").Rows(i).Item(2).ToString
                            ' Thirteen commodity names map to thirteen totals. Names not listed
                            ' here are dropped and are not included in totalAllot.
                            Select Case Ittm
                                Case "PHH_RICE" : Alot_Phh_Ri = val
                                Case "PHH_ATTA" : Alot_Phh = val
                                Case "PHH_WHEAT" : Alot_Phh_Wh = val
                                Case "SPECIAL_COUPON_WHEAT" : rtw_Alot_Kri_Wh = val
                                Case "AAY_RICE" : Alot_Ri = val
                                Case "AAY_ATTA" : Alot_Aay = val
                                Case "AAY_WHEAT" : Alot_Wh = val
                                Case "AAY_SUGAR" : Alot_Suj = val
                                Case "RKSY_I_RICE" : Alot_Ksy_I_Ri = val
                                Case "RKSY_I_WHEAT" : Alot_Ksy_I_Wh = val
                                Case "RKSY_II_RICE" : Alot_Kri_Ri = val
                                Case "RKSY_II_WHEAT" : Alot_Kri_Wh = val
                                Case "SPECIAL_COUPON_RICE" : rtw_Alot_Kri_Ri = val
                            End Select
                        Next

                        Dim totalAllot As Double
                        totalAllot = Alot_Ri + Alot_Aay + Alot_Wh + Alot_Phh_Ri + Alot_Phh + Alot_Phh_Wh + Alot_Ksy_I_Ri + Alot_Ksy_I_Wh + Alot_Kri_Ri + Alot_Kri_Wh + Alot_Suj + rtw_Alot_Kri_Wh + rtw_Alot_Kri_Ri

                        st = "INSERT INTO Balance VALUES('Allotment Quantity',?,?,?,?,?," & _
                        Alot_Aay & "," & Alot_Ri & "," & Alot_Wh & "," & Alot_Phh & "," & Alot_Phh_Ri & "," & Alot_Phh_Wh & "," & Alot_Ksy_I_Ri & "," & _
                        Alot_Ksy_I_Wh & "," & Alot_Kri_Ri & "," & Alot_Kri_Wh & "," & Alot_Suj & "," & rtw_Alot_Kri_Wh & "," & rtw_Alot_Kri_Ri & "," & totalAllot & ",'','')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", Slip_Rep)
                        cmd.Parameters.AddWithValue("?", DealerCode)
                        cmd.Parameters.AddWithValue("?", DealerName)
                        cmd.Parameters.AddWithValue("?", cMon.Text)
                        cmd.Parameters.AddWithValue("?", cWee.Text)
                        cmd.ExecuteNonQuery()
                        ' Records that this dealer had an allotment row, which lets the balance
                        ' row below be written.
                        Advice_Bal = 1
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Dim Memo_Ri, Memo_Aay, Memo_Wh, Memo_Suj, Memo_Phh_Ri, Memo_Phh, Memo_Phh_Wh, Memo_Ksy_I_Ri, Memo_Ksy_I_Wh, Memo_Kri_Ri, Memo_Kri_Wh As Double
                Dim rtw_Memo_Kri_Ri, rtw_Memo_Kri_Wh As Double
                Memo_Ri = 0
                Memo_Aay = 0
                Memo_Wh = 0
                Memo_Phh_Ri = 0
                Memo_Phh = 0
                Memo_Phh_Wh = 0
                Memo_Ksy_I_Ri = 0
                Memo_Ksy_I_Wh = 0
                Memo_Kri_Ri = 0
                Memo_Kri_Wh = 0
                Memo_Suj = 0
                rtw_Memo_Kri_Wh = 0
                rtw_Memo_Kri_Ri = 0

                Try
                    ' Sales are the MemoItem lines of every MemoMaster memo for this dealer and
                    ' month, grouped by commodity. The quantity in column 2 feeds the totals.
                    st = "select  Commodity,sum(rate),sum(qty) from MemoItem where MemoNo in(select MemoNo from MemoMaster where forMonth=? and DealerCode=?) group by Commodity"


                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", Slip_Rep)
                    ' This local ds1 hides the shared one inside this Try, so the shared ds1 still
                    ' holds the allotment result.
                    Dim ds1 As New DataSet
                    Dim row As Integer
                    row = adp.Fill(ds1, "cha")
                    If row = 0 Then

                    Else
                        For i = 0 To row - 1
                            Dim val, Ittm, rt As String
                            Ittm = ds1.Tables("cha").Rows(i).Item(0).ToString
                            rt = ds1.Tables("cha").Rows(i).Item(1).ToString
                            val = ds1.Tables("cha").Rows(i).Item(2).ToString
                            Select Case Ittm
                                Case "PHH_RICE" : Memo_Phh_Ri = val
                                Case "PHH_ATTA" : Memo_Phh = val
                                Case "PHH_WHEAT" : Memo_Phh_Wh = val
                                Case "SPECIAL_COUPON_WHEAT" : rtw_Memo_Kri_Wh = val
                                Case "AAY_RICE" : Memo_Ri = val
                                Case "AAY_ATTA" : Memo_Aay = val
                                Case "AAY_WHEAT" : Memo_Wh = val
                                Case "AAY_SUGAR" : Memo_Suj = val
                                Case "RKSY_I_RICE" : Memo_Ksy_I_Ri = val
                                Case "RKSY_I_WHEAT" : Memo_Ksy_I_Wh = val
                                Case "RKSY_II_RICE" : Memo_Kri_Ri = val
                                Case "RKSY_II_WHEAT" : Memo_Kri_Wh = val
                                Case "SPECIAL_COUPON_RICE" : rtw_Memo_Kri_Ri = val
                            End Select
                        Next


                        Dim Total_Memo As Double
                        Total_Memo = Memo_Ri + Memo_Aay + Memo_Wh + Memo_Phh_Ri + Memo_Phh + Memo_Phh_Wh + Memo_Ksy_I_Ri + Memo_Ksy_I_Wh + Memo_Kri_Ri + Memo_Kri_Wh + Memo_Suj + rtw_Memo_Kri_Wh + rtw_Memo_Kri_Ri
                        st = "INSERT INTO Balance VALUES('Sale',?,?,?,?,?," & _
                        Memo_Aay & "," & Memo_Ri & "," & Memo_Wh & "," & Memo_Phh & "," & Memo_Phh_Ri & "," & Memo_Phh_Wh & "," & Memo_Ksy_I_Ri & "," & _
                        Memo_Ksy_I_Wh & "," & Memo_Kri_Ri & "," & Memo_Kri_Wh & "," & Memo_Suj & "," & rtw_Memo_Kri_Wh & "," & rtw_Memo_Kri_Ri & "," & Total_Memo & ",'','')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", Slip_Rep)
                        cmd.Parameters.AddWithValue("?", DealerCode)
                        cmd.Parameters.AddWithValue("?", DealerName)
                        cmd.Parameters.AddWithValue("?", cMon.Text)
                        cmd.Parameters.AddWithValue("?", cWee.Text)
                        cmd.ExecuteNonQuery()

                        ' Records that this dealer had sales. The balance row is written when
                        ' either this flag or the allotment flag is set.
                        Advice_Rtw = 1
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try

                If Advice_Bal = 0 And Advice_Rtw = 0 Then
                Else
                    Dim balAyyRi, balAyyAta, balAyyWh, balAyysuj, balPhhRi, balPhhAta, balPhhWh As Double
                    Dim bal_Ksy_I_Rice, bal_Ksy_I_Wheat, bal_Ksy_II_Rice, bal_Ksy_II_Wheat, bal7rstWh, bal7rstRi As Double

                    ' Each difference is rounded to five decimals by Format and converted back to
                    ' Double. For example, 100.5 allotted and 40.25 sold give 60.25. A tiny
                    ' leftover such as 0.0000001 becomes 0 and counts as zero in the check below.
                    balAyyRi = Format((Alot_Ri - Memo_Ri), "0.00000")
                    balAyyAta = Format((Alot_Aay - Memo_Aay), "0.00000")
                    balAyyWh = Format((Alot_Wh - Memo_Wh), "0.00000")
                    balPhhRi = Format((Alot_Phh_Ri - Memo_Phh_Ri), "0.00000")
                    balPhhAta = Format((Alot_Phh - Memo_Phh), "0.00000")
                    balPhhWh = Format((Alot_Phh_Wh - Memo_Phh_Wh), "0.00000")
                    bal_Ksy_I_Rice = Format((Alot_Ksy_I_Ri - Memo_Ksy_I_Ri), "0.00000")
                    bal_Ksy_I_Wheat = Format((Alot_Ksy_I_Wh - Memo_Ksy_I_Wh), "0.00000")
                    bal_Ksy_II_Rice = Format((Alot_Kri_Ri - Memo_Kri_Ri), "0.00000")
                    bal_Ksy_II_Wheat = Format((Alot_Kri_Wh - Memo_Kri_Wh), "0.00000")
                    balAyysuj = Format((Alot_Suj - Memo_Suj), "0.00000")
                    bal7rstWh = Format((rtw_Alot_Kri_Wh - rtw_Memo_Kri_Wh), "0.00000")
                    bal7rstRi = Format((rtw_Alot_Kri_Ri - rtw_Memo_Kri_Ri), "0.00000")

                    Dim Balance As Double
                    Balance = balAyyRi + balAyyAta + balAyyWh + balPhhRi + balPhhAta + balPhhWh + bal_Ksy_I_Rice + bal_Ksy_I_Wheat + bal_Ksy_II_Rice + bal_Ksy_II_Wheat + balAyysuj + bal7rstWh + bal7rstRi

                    Try
                        ' The row is skipped only when every per-commodity balance is zero, so
                        ' balances that cancel out in the sum are still written.
                        If Not (balAyyRi = 0 And balAyyAta = 0 And balAyyWh = 0 And balPhhRi = 0 And balPhhAta = 0 And balPhhWh = 0 And bal_Ksy_I_Rice = 0 And bal_Ksy_I_Wheat = 0 And bal_Ksy_II_Rice = 0 And bal_Ksy_II_Wheat = 0 And balAyysuj = 0 And bal7rstWh = 0 And bal7rstRi = 0) Then
                            st = "INSERT INTO Balance VALUES('Balance',?,?,?,?,?," & _
                         balAyyAta & "," & balAyyRi & "," & balAyyWh & "," & balPhhAta & "," & balPhhRi & "," & balPhhWh & "," & bal_Ksy_I_Rice & "," & _
                         bal_Ksy_I_Wheat & "," & bal_Ksy_II_Rice & "," & bal_Ksy_II_Wheat & "," & balAyysuj & "," & bal7rstWh & "," & bal7rstRi & "," & Balance & ",'','')"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("?", Slip_Rep)
                            cmd.Parameters.AddWithValue("?", DealerCode)
                            cmd.Parameters.AddWithValue("?", DealerName)
                            cmd.Parameters.AddWithValue("?", cMon.Text)
                            cmd.Parameters.AddWithValue("?", cWee.Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as allBal_Click for the dealers of the block in dblo, sorted by name,
    ''' and writes the block name as the Daddress label. Unlike the other two buttons, it sets type
    ''' only when Balance has rows.
    ''' </summary>
    Private Sub blockBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blockBal.Click
        Try
            Try


                If (cMon.Text = "" Or dblo.Text = "") Then
                    MsgBox(" Empty Month / Block .")
                    Exit Sub
                End If
                st = "select * from dealer where Block='" & dblo.Text.Replace("'", "''") & "' order by Dname"

                Call BALACE(st)
                If cn.State = ConnectionState.Closed Then cn.Open()

                st = "Update Balance set Note1='Description',Status=?,Daddress=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", "For the Month of " & cMon.Text)
                cmd.Parameters.AddWithValue("?", dblo.Text)
                r = cmd.ExecuteNonQuery()
                st = "select * from Balance"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                dg1.DataSource = dsDepo
                r = adp.Fill(dsDepo, "cha")
                co.Text = r
                dg1.DataSource = dsDepo
                dg1.DataMember = "cha"
                If r = 0 Then
                    MsgBox("Empty Month or Other Data.")
                    Exit Sub
                End If
                type = "SummledgerBalanceALL"
                stPrint = "select * from Balance"
                Dim cform As New SaleReg_PRINT
                cform.Show()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Refills only the name list with the block's dealers. The code list keeps its earlier items,
    ''' so the two lists may no longer match by index.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text.Trim)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim row, k As Integer
            row = adp.Fill(ds, "com")
            dnam.Items.Clear()
            For k = 0 To row - 1

                dnam.Items.Add(ds.Tables("com").Rows(k).Item(2))
            Next
            MsgBox(row & " - No of Name Loaded.")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each click re-reads the distinct forWeek values from MemoMaster, so the list includes memos
    ''' added since the form opened.
    ''' </summary>
    Private Sub cWee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cWee.Click
        Try
            st = "select distinct forWeek from MemoMaster order by forWeek"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cWee.Items.Clear()
            For i = 0 To r - 1
                cWee.Items.Add(ds1.Tables("cha").Rows(i).Item(0))

            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub
End Class
