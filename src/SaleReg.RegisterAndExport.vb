' Builds the periodic sale register for this form and exports the grid to Excel. Each report
' button first calls createSaleRepoTable, which drops and rebuilds SaleRegTemp with a quantity
' column and an amount column for each commodity and fills it from the memos in the chosen date
' range. The button then calls saleRegCreate and saleConsol in that order, and saleSumm as well
' for summaries, loads the result into dg1 and opens SaleReg_PRINT. The shared fields cn, adp,
' ds1, st, r and type carry connection, query and result state between these steps and are
' reassigned at each stage. exp_excel writes whatever dg1 currently shows to report.xls.
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies dg1 cell by cell into a new Excel workbook, saves it as report.xls and opens it in
    ''' Excel. On failure, the Finally block closes the workbook without saving and quits Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click

        Dim i As Integer
        Dim j As Integer
        ' These are declared outside the Try so that Finally can still reach them after an
        ' exception.
        Dim xlApp As excel.Application = Nothing
        Dim xlWorkBook As excel.Workbook = Nothing
        Dim xlWorkSheet1 As excel.Worksheet = Nothing

        Try

            Dim misValue As Object = System.Reflection.Missing.Value

            xlApp = New excel.ApplicationClass()

            xlWorkBook = xlApp.Workbooks.Add(misValue)

            xlWorkSheet1 = xlWorkBook.Sheets("sheet1")

            ' Row 1 holds the headers. Excel cells are 1-based, so grid column i goes to sheet
            ' column i + 1.
            For i = 0 To dg1.ColumnCount - 1

                xlWorkSheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText

            Next

            ' Data starts at sheet row 2. The bound stops at RowCount - 2, so the last grid row is
            ' not written.
            For i = 0 To dg1.RowCount - 2

                For j = 0 To dg1.ColumnCount - 1

                    ' The leading apostrophe makes Excel keep the value as literal text, so a
                    ' column whose header contains "dat" is not reparsed as a date.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then

                        xlWorkSheet1.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString

                    Else

                        xlWorkSheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString

                    End If

                    ' This runs after the date/else write and overwrites it. A "code" column keeps
                    ' its leading zeros this way, e.g. "0045" stays "0045" instead of becoming 45.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then

                        xlWorkSheet1.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString

                    End If

                    ' This runs after the writes above, so a memo number column ends up without
                    ' its first four characters, e.g. "ABCD123" becomes "123". A value of four
                    ' characters or fewer is written whole.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("memono") Then

                        If dg1.Item(j, i).Value.ToString.Length <= 4 Then

                            xlWorkSheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString

                        Else

                            xlWorkSheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString.Substring(4)

                        End If

                    End If

                Next

            Next

            xlWorkSheet1.Cells.EntireColumn.AutoFit()

            ' GetFullPath resolves the name against the current working directory, so every export
            ' targets the same file there.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")

            xlWorkSheet1.SaveAs(reportPath)

            xlWorkBook.Close()

            xlApp.Quit()

            releaseObject(xlApp)

            releaseObject(xlWorkBook)

            releaseObject(xlWorkSheet1)

            ' Clearing xlApp here makes the Finally block skip its cleanup after a successful
            ' save, so nothing is closed or released a second time.
            xlApp = Nothing

            MsgBox("You can find the file report.xls")

            ' The path is wrapped in quotes so that a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception

            MsgBox("Export error." & ex.ToString)

        Finally

            ' xlApp is still set here only if an exception came before the success path cleared
            ' it. In that case Close(False) discards the unsaved workbook before Excel quits.
            If xlApp IsNot Nothing Then
                If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
                xlApp.Quit()
                releaseObject(xlApp)
                If xlWorkBook IsNot Nothing Then releaseObject(xlWorkBook)
                If xlWorkSheet1 IsNot Nothing Then releaseObject(xlWorkSheet1)
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Builds the register for all dealers in the dp1–dp2 range and, if any rows result, opens the
    ''' print form.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click

        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        Me.ti.Text = "Periodic Sale Register"
        ' The empty argument means no dealer filter; only the date range restricts the memos.
        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0.0R

        Call saleRegCreate()
        Call saleConsol()
        Me.Cursor = Cursors.Default

        type = "register"


        Try

            ' SaleRegTempTem is read in date order first, then by memo number within each date.
            ' cdate makes the text MemoDate sort as a date.
            st = "select * from SaleRegTempTem order by cdate(MemoDate),(memono) "

            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet

            dg1.DataSource = ds1
            ' The row count is shown in co. With zero rows the method returns before SaleReg_PRINT
            ' is created.
            r = adp.Fill(ds1, "cha")
            co.Text = r

            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            If r = 0 Then

                MsgBox(" Invalid Memo No. or Commodity Not Saved for the Cash Memo.")

                Exit Sub

            End If

            Dim frm As New SaleReg_PRINT
            frm.Show()

        Catch ex As Exception

            MsgBox("Empty No error." & ex.ToString)


        End Try

    End Sub

    ''' <summary>
    ''' This is the same flow as detail_Click, but createSaleRepoTable receives "dealer", so only
    ''' memos with DealerCode equal to dcod are included.
    ''' </summary>
    Private Sub dealDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealDetail.Click

        ' Or evaluates both fields, so if either the dealer code or the block is empty the method
        ' stops.
        If dcod.Text = "" Or dblo.Text = "" Then

            MsgBox(" Empty Data of Block/Dealer Code.")

            Exit Sub

        End If

        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        Me.ti.Text = "Dealer Based Periodic Sale Register"
        createSaleRepoTable("dealer")
        detail.Enabled = True
        toS.Text = 0.0R

        Call saleRegCreate()
        Call saleConsol()
        Me.Cursor = Cursors.Default

        type = "register"

        st = "select * from SaleRegTempTem order by cdate(MemoDate),(memono) "

        adp = New OleDb.OleDbDataAdapter(st, cn)

        ds1 = New DataSet

        dg1.DataSource = ds1
        r = adp.Fill(ds1, "cha")
        co.Text = r

        dg1.DataSource = ds1
        dg1.DataMember = "cha"

        If r = 0 Then

            MsgBox(" Invalid Memo No. or Commodity Not Saved for the Cash Memo.")

            Exit Sub

        End If

        Dim frm As New SaleReg_PRINT
        frm.Show()


    End Sub

    ''' <summary>
    ''' Runs the full register build plus saleSumm, then shows SaleRegSumm with type "sregister" in
    ''' the print form.
    ''' </summary>
    Private Sub summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summa.Click

        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        Me.ti.Text = "Periodic Summary Sale Register"
        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0.0R

        Call saleRegCreate()
        Call saleConsol()
        Call saleSumm()
        Me.Cursor = Cursors.Default

        MsgBox(" Use 'Legal' Paper for this Printing.")

        Try

            type = "sregister"

            Dim ds As New DataSet

            ' val turns the leading digits of DealerAddress into a number, so "10" sorts after "9"
            ' instead of before it.
            st = "select * from SaleRegSumm order by val(DealerAddress)"

            ' stPrint keeps the query text alongside the loaded grid.
            stPrint = st

            adp = New OleDb.OleDbDataAdapter(st, cn)

            r = adp.Fill(ds, "INV")
            co.Text = r

            dg1.DataSource = ds
            dg1.DataMember = "INV"

            Dim frm As New SaleReg_PRINT
            frm.Show()

        Catch ex As Exception

            MsgBox("Empty No error." & ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' This is the dealer-filtered version of summa_Click. Its whole body, including the
    ''' validation, runs inside one Try.
    ''' </summary>
    Private Sub dealSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealSumm.Click

        Try

            If dcod.Text = "" Or dblo.Text = "" Then

                MsgBox(" Empty Data of Block/Dealer Code.")

                Exit Sub

            End If

            If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            detail.Enabled = False
            Me.ti.Text = "Dealer Based Periodic Sale Register"
            createSaleRepoTable("dealer")
            detail.Enabled = True
            toS.Text = 0.0R

            Call saleRegCreate()
            Call saleConsol()
            Call saleSumm()
            Me.Cursor = Cursors.Default

            MsgBox(" Use 'Legal' Paper for this Printing.")

            type = "sregister"

            Dim ds As New DataSet

            st = "select * from SaleRegSumm order by val(DealerAddress)"

            stPrint = st

            adp = New OleDb.OleDbDataAdapter(st, cn)

            r = adp.Fill(ds, "INV")
            co.Text = r

            dg1.DataSource = ds
            dg1.DataMember = "INV"

            Dim frm As New SaleReg_PRINT
            frm.Show()

        Catch ex As Exception

            MsgBox(" Selection Error" & ex.ToString)

        End Try


    End Sub


    ''' <summary>
    ''' Recreates SaleRegTemp with nine fixed text/number columns plus a _Qty and _Amount pair for
    ''' each commo row. It then inserts one row per MemoMaster memo in the dp1–dp2 range (also
    ''' restricted to DealerCode = dcod when deal is "dealer"), reloads the table into dg1, and
    ''' always closes cn at the end.
    ''' </summary>
    Sub createSaleRepoTable(ByVal deal As String)

        Try

            ds1 = New DataSet
            dg1.DataSource = ds1

            ' The connection is opened only if it is closed; Finally closes it again.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' A failed drop, such as when the table does not exist yet, is ignored so that CREATE
            ' TABLE can still run.
            Try

                st = "drop table SaleRegTemp"

                cmd = New OleDb.OleDbCommand(st, cn)

                cmd.ExecuteNonQuery()

            Catch ex As Exception

            End Try

            st = "select * from commo"

            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")

            Dim sql As String = ""

            Dim f, g As String

            sql = "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, IndentNoDate text, MonthWeek text, Truck text, NoOfHead text, DealerName text, DealerAddress text"

            For i = 0 To r - 1

                ' Each commodity name becomes a bracketed Jet identifier, with any "]" doubled.
                ' For example, "Rice" gives the columns [Rice_Qty] and [Rice_Amount].
                g = "[" & (ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty").Replace("]", "]]") & "]"

                f = "[" & (ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount").Replace("]", "]]") & "]"

                sql = sql & ", " & g & " NUMBER, " & f & " NUMBER"

            Next

            sql = sql & ")"

            cmd = New OleDb.OleDbCommand(sql, cn)

            cmd.ExecuteNonQuery()


            'from above..........create table script is completed.....
            'Start the code for fill the data.................

            Dim ds As DataSet, pc As Integer


            If deal = "" Then

                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"


            ElseIf deal = "dealer" Then

                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) and DealerCode=? order by cdate(MemoDate),MemoNo"


            End If


            adp = New OleDb.OleDbDataAdapter(st, cn)

            ' OleDb binds ? placeholders by position, so the values must be added in the order
            ' fromDate, toDate, dealerCode.
            If deal = "" Or deal = "dealer" Then
                adp.SelectCommand.Parameters.AddWithValue("@fromDate", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("@toDate", dp2.Text)
            End If
            If deal = "dealer" Then adp.SelectCommand.Parameters.AddWithValue("@dealerCode", dcod.Text)

            ds = New DataSet

            pc = adp.Fill(ds, "cha")

            st = "select * from commo"

            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet

            Dim commCount As Integer

            commCount = adp.Fill(ds1, "cha")

            Dim memo As String
            Dim rate, amt As String
            Dim cid As String

            ' A VB For evaluates its bound once on entry, so reassigning pc inside the loop does
            ' not change how many memos are processed.
            For i = 0 To pc - 1

                memo = ds.Tables("cha").Rows(i).Item(0).ToString

                cid = ds.Tables("cha").Rows(i).Item(1).ToString

                rate = ds.Tables("cha").Rows(i).Item(4).ToString
                amt = ds.Tables("cha").Rows(i).Item(6).ToString
                Dim dealType As String = ds.Tables("cha").Rows(i).Item(2).ToString & ", " & ds.Tables("cha").Rows(i).Item(3).ToString
                Dim dealName As String = ds.Tables("cha").Rows(i).Item(7).ToString
                ' dealAddress and the period field both hold the range text "dp1 - dp2".
                Dim dealAddress As String = dp1.Text & " - " & dp2.Text
                period = dp1.Text & " - " & dp2.Text

                Dim vehicle As String = ds.Tables("cha").Rows(i).Item(12).ToString
                Dim noOf As String = ds.Tables("cha").Rows(i).Item(13).ToString

                ' The item query groups by commodity, giving one row per commodity for this memo
                ' with summed Qty and Amount.
                st = "select  Commodity,Sum(Qty) as Quantity,Max(Rate) as Rate,Sum(Amount) as Amount from MemoItem where MemoNo=? group by Commodity"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@memoNo", memo)

                dsDepo = New DataSet

                pc = adp.Fill(dsDepo, "cha")

                ' These are the nine placeholders for the fixed columns; a pair is appended below
                ' for each commodity.
                sql = "Insert into SaleRegTemp values(?,?,?,?,?,?,?,?,?"
                Dim itemValues As New System.Collections.Generic.List(Of Object)

                Dim cname As String
                Dim flag As Integer
                Dim qty, amount As String
                Dim qty1 As Double


                ' Commodities are walked in the same commo order used for CREATE TABLE, so each
                ' pair lands in its matching column when both reads return the same order. For
                ' example, with commo rows A, B, C and items for A and C only, the SQL ends in
                ' ",?,?,0,0,?,?" and itemValues holds qtyA, amtA, qtyC, amtC.
                For p = 0 To commCount - 1

                    flag = 0

                    cname = ds1.Tables("cha").Rows(p).Item(0).ToString


                    ' The item query sums each commodity's lines, so one line matches.
                    For k = 0 To pc - 1

                        Dim cn1 As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString

                        qty = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                        ' Val parses the amount and Format fixes two decimals, e.g. 1234.5 becomes
                        ' "1234.50".
                        amount = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                        ' Assigning the String to a Double converts it implicitly.
                        qty1 = qty

                        If cname = cn1 Then

                            flag = 1

                            sql = sql & ",?,?"
                            itemValues.Add(qty1)
                            itemValues.Add(amount)

                            Exit For

                        End If

                    Next

                    If flag = 0 Then

                        ' A commodity absent from the memo gets literal zeros, not placeholders,
                        ' so the count of placeholders stays equal to 9 plus itemValues.Count.
                        sql = sql & ",0,0"

                    End If

                Next

                sql = sql & ")"

                cmd = New OleDb.OleDbCommand(sql, cn)

                ' The parameter names are ignored by OleDb. The values fill the columns in the
                ' order added: memo field 1, the shortened memo number, fields 4 and 6, fields 2
                ' and 3 joined, field 7, the period, fields 12 and 13.
                cmd.Parameters.AddWithValue("@memoDate", cid)
                ' MemoNo is a NUMBER column, so the memo text is stored without its first four
                ' characters, e.g. "SR0112" becomes 12.
                cmd.Parameters.AddWithValue("@memoNo", memo.Substring(4))
                cmd.Parameters.AddWithValue("@dealerCode", rate)
                cmd.Parameters.AddWithValue("@indentNoDate", amt)
                cmd.Parameters.AddWithValue("@monthWeek", dealType)
                cmd.Parameters.AddWithValue("@truck", dealName)
                cmd.Parameters.AddWithValue("@noOfHead", dealAddress)
                cmd.Parameters.AddWithValue("@dealerName", vehicle)
                cmd.Parameters.AddWithValue("@dealerAddress", noOf)
                For v = 0 To itemValues.Count - 1
                    cmd.Parameters.AddWithValue("@item" & v, itemValues(v))
                Next

                cmd.ExecuteNonQuery()

            Next

            ' The finished table is reloaded in date-then-memo order so that dg1 shows what was
            ' built.
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"

            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            co.Text = r

            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            toS.Text = 0.0R

        Catch ex As Exception

            ' This message is shown for any failure in the build, not only for duplicate
            ' commodities.
            MsgBox("Commodity already present." & ex.ToString)

        Finally

            cn.Close()

        End Try

    End Sub

End Class
