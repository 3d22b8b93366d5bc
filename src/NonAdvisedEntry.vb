' Keeps a weekly advice list of commodity quantities per dealer for one block, month and week,
' moving the data between Excel sheets and the database. The scratch table NonMemoAdvItemTemTem is
' dropped and rebuilt with one column per Noncommo row. It is filled from the block's dealers for
' export, or from a sheet read into dsAdv by imp_excel_Click or scan_Click. showadv displays it,
' forCashMemo_Click copies its positive quantities into NonMemoAdvItem, and consolidate_Click
' pivots NonMemoAdvItem into NonMemoAdvItemTem with row and column totals. Handlers share the
' externally declared cn, st, adp, cmd, ds, ds1 and dsPri and reassign them on each call, so dsAdv
' must be loaded before chkAmt_Click or saveAllot_Click runs.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Public Class NonAdvisedEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' i is a form-level loop counter used by most handlers, so a handler looping on i must not
    ''' call another handler that also loops on i from inside that loop; r holds the row count of
    ''' the most recent Fill.
    ''' </summary>
    Dim r, i As Integer
    ''' <summary>
    ''' Load fills mon at indices 1 to 12, starting with April; index 0 stays empty.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    ''' <summary>
    ''' bl is set in forCashMemo_Click from each dealer's Dealer row; consolidate_Click declares its
    ''' own local bl that hides this one.
    ''' </summary>
    Dim w, bl As String
    Dim dsAdv As New DataSet
    ''' <summary>
    ''' saveAllot_Click grows iArr with ReDim Preserve and never clears it between dealers; for each
    ''' dealer it reads only the entries it has just written, from 0 up to cQty-1.
    ''' </summary>
    Dim iArr() As NondupItem
    ''' <summary>
    ''' sorF is set only when the dialog in Button1_Click or Button10_Click returns OK, so a
    ''' cancelled dialog leaves the previous path in place; Button5_Click builds tarF.
    ''' </summary>
    Dim sorF, tarF As String
    ''' <summary>
    ''' Takes the first two characters of the startup path, so "C:\Apps\Prog" gives "C:"; the
    ''' AdviceList folder is looked up on that drive, and several handlers repeat the same
    ''' expression as a local tar.
    ''' </summary>
    Dim drive As String = Application.StartupPath.Substring(0, 2)


    ''' <summary>
    ''' Fills both month lists with one financial year, April to March, labelled with the month
    ''' abbreviation and year.
    ''' </summary>
    Private Sub AdvisedEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The array runs from April so that walking indices 1 to 12 gives the months in
        ' financial-year order.
        mon(1) = "Apr." : mon(2) = "May." : mon(3) = "Jun." : mon(4) = "Jul." : mon(5) = "Aug." : mon(6) = "Sep." : mon(7) = "Oct." : mon(8) = "Nov." : mon(9) = "Dec." : mon(10) = "Jan." : mon(11) = "Feb." : mon(12) = "Mar."

        cMon.Items.Clear() : cMon1.Items.Clear()
        Dim perMonth As Integer
        Dim x As Integer = Format(Now.Date.Year, "0000")
        perMonth = Format(Now.Date.Month, "00")
        ' Format returns a string that is converted back to an Integer on assignment. In February
        ' 2024 perMonth is 2, so x becomes 2023 and the list runs from Apr.2023 to Mar.2024; in
        ' June 2024 it runs from Apr.2024 to Mar.2025.
        If perMonth < 4 Then x = x - 1   '' for month Jan. to Mar.
        For i = 1 To 12
            ' Index 10 is January, the point where the calendar year moves forward within the
            ' financial year.
            If i = 10 Then x = x + 1
            cMon.Items.Add(mon(i) & x)
            cMon1.Items.Add(mon(i) & x)
        Next i


    End Sub
    ''' <summary>
    ''' Drops the interop reference with Marshal.ReleaseComObject, and Finally forces a garbage
    ''' collection whether or not the release failed. obj is ByVal, so setting it to Nothing clears
    ''' only this method's copy.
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
    ''' Creates a blank entry sheet for the chosen block. It rebuilds the scratch table, inserts
    ''' every dealer of the block with empty quantities, binds the result to dg1, writes it to a new
    ''' Excel workbook through interop, and opens the file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub
        ' cn is opened before the Try, and the Finally at the end closes it on every path,
        ' including a cancelled save dialog.
        cn.Open()
        Try
            ' Dropping the table fails when it does not exist yet; that error is ignored so the
            ' CREATE below can run.
            st = "drop table NonMemoAdvItemTemTem" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            st = "select * from Noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            Dim stti As String = ""
            stti = "CREATE TABLE NonMemoAdvItemTemTem(DealerCode text, DealerName text"
            ' Adds one NUMBER column per Noncommo row, named from its first column plus "_Qty".
            ' With rows Oil and Rice the statement becomes "CREATE TABLE
            ' NonMemoAdvItemTemTem(DealerCode text, DealerName text, Oil_Qty NUMBER, Rice_Qty
            ' NUMBER)". A name that cannot serve as a column name makes the CREATE fail, and the
            ' empty Catch hides it.
            For i = 0 To r - 1
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                stti = stti & ", " & a & " NUMBER"
            Next
            stti = stti & ")"
            cmd = New OleDbCommand(stti, cn) : cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            Dim ds2 As New DataSet
            st = "select * from dealer where Block=?   order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ' The ? placeholder is bound by position, so the parameter name is only a label.
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text.Trim)
            r = adp.Fill(ds2, "cha")
            For i = 0 To r - 1
                Dim dcode As String = ds2.Tables("cha").Rows(i).Item(0).ToString
                Dim ddesc As String = ds2.Tables("cha").Rows(i).Item(2).ToString
                st = "INSERT INTO NonMemoAdvItemTemTem(DealerCode,DealerName) values(?,?)"
                cmd = New OleDbCommand(st, cn)
                ' Each code is written with a leading "*"; chkAmt_Click removes the first
                ' character with Substring(1) when the filled sheet is read back.
                cmd.Parameters.AddWithValue("@DealerCode", "*" & dcode)
                cmd.Parameters.AddWithValue("@DealerName", ddesc)
                cmd.ExecuteNonQuery()
            Next i
            st = "select * from NonMemoAdvItemTemTem"
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            dg1.DataSource = ds2
            r = adp.Fill(ds2, "cha")
            ' co.Text receives the number of dealer rows loaded.
            co.Text = r
            dg1.DataSource = ds2
            dg1.DataMember = "cha"

            Dim textRec As String = ""
            Dim tar As String = Application.StartupPath.Substring(0, 2)

            sfdSaveFile.InitialDirectory = tar + "\AdviceList"
            ' With block B1, month Apr.2024 and week W1, the suggested name is
            ' "NonPDS-B1-Apr-2024-W1".
            sfdSaveFile.FileName = "NonPDS-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text
            If (sfdSaveFile.ShowDialog() = DialogResult.OK) Then
                textRec = sfdSaveFile.FileName
            Else : Exit Sub
            End If

            ' Missing.Value fills the optional template argument of Workbooks.Add, giving a plain
            ' new workbook.
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim excel As New Microsoft.Office.Interop.Excel.Application
            Dim wBook As Microsoft.Office.Interop.Excel.Workbook
            Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet
            wBook = excel.Workbooks.Add(misValue)
            wSheet = wBook.Sheets("sheet1")

            ' Row 1 of the sheet holds the grid headers, and data starts in row 2, so column i of
            ' the grid lands in sheet column i+1.
            For i = 0 To dg1.ColumnCount - 1
                wSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' The loop stops one short of RowCount, leaving out the grid's new-row line. Each
            ' value is written as a string, so Excel receives the quantities as text.
            For i = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1
                    wSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                Next
            Next
            wSheet.Cells.EntireColumn.AutoFit()
            ' No file format is passed, so SaveAs uses Excel's default format for the chosen name.
            wSheet.SaveAs(textRec)
            wBook.Close()
            excel.Quit()
            ' Excel is quit first, and then each interop object is released so that no Excel
            ' process stays behind.
            releaseObject(excel)
            releaseObject(wBook)
            releaseObject(wSheet)


            MsgBox("You can find the file - " & textRec)
            ' The path is wrapped in quotes so that a name containing spaces reaches Excel as a
            ' single argument.
            Process.Start("excel.Exe", """" & textRec & """")

        Catch ex As Exception
            ' Any error from the insert, bind, dialog or interop steps ends up here together with
            ' its full exception text.
            MsgBox("File Already Open. Close it First. Then save." + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub caddList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Loads the scratch table into dsPri, binds it to dg1 and fills a totals row. The TOTAL label
    ''' goes in the name column, and each column from index 2 onward gets its sum to five decimals.
    ''' </summary>
    Sub showadv()
        Try
            st = "select * from NonMemoAdvItemTemTem"
            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            dg1.DataSource = dsPri
            ' r counts only the rows read from the table; the blank row added next is not
            ' included.
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            ' With no records, the grid still shows the blank totals row, and every column total
            ' comes out as 0.00000.
            If (r = 0) Then MsgBox("No Record Available.")

            ' The blank row added after the fill shows the column totals.
            Dim lastCount As Integer = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow = dg1.Rows(lastCount)
            Dim tQty As Double = 0.0 : Dim dd As Double = 0.0
            ' Cells(1) is the DealerName column, because DealerCode sits at index 0.
            lastRow.Cells(1).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55 : dg1.Columns(1).Width = 55
            lastRow.DefaultCellStyle.BackColor = Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            For i = 2 To dg1.ColumnCount - 1
                tQty = 0.0
                ' Every row is summed, including the still-empty totals row and the new-row line.
                ' Empty strings are skipped, and cells whose Value is Nothing throw inside the Try
                ' and add nothing. Val reads leading digits, so "2.5" plus "1" gives 3.5, shown as
                ' "3.50000".
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString() <> "" Then tQty = tQty + Val(dg1.Rows(p).Cells(i).Value.ToString())
                    Catch ex As Exception
                    End Try
                Next
                lastRow.Cells(i).Value = Format(CDbl(tQty), "0.00000")
            Next
            ' The outer Catch is empty, so a failure such as a missing scratch table leaves dg1
            ' bound to an empty DataSet and shows no message.
            dg1.Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads Sheet1 of a filled-in sheet into dsAdv and passes it to chkAmt_Click to rebuild the
    ''' scratch table.
    ''' </summary>
    Private Sub imp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imp_excel.Click
        ' forCashMemo is enabled before the field check, so it stays enabled even when the handler
        ' exits at that check.
        forCashMemo.Enabled = True

        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub
        Try

            Dim tar As String = Application.StartupPath.Substring(0, 2)
            od1.InitialDirectory = tar + "\AdviceList"

            Dim MyConnection As System.Data.OleDb.OleDbConnection
            Dim MyCommand As System.Data.OleDb.OleDbDataAdapter
            ' The filter string holds four description and pattern pairs; the first pair, all
            ' files, is the one selected by default.
            od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
            od1.FileName = "NonPDS-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"
            If od1.ShowDialog(Me) = DialogResult.OK Then
                Dim fi As New System.IO.FileInfo(od1.FileName)

                Dim tx1 As String = od1.FileName
                Dim MyFileName As String = fi.FullName
                ' The ACE provider with Excel 12.0 treats the first sheet row as column names by
                ' default, so the headers written by exp_excel_Click become the dsAdv column
                ' names.
                MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & MyFileName & ";Extended Properties=Excel 12.0;")
                ' The sheet must be named Sheet1, as it is in workbooks saved by exp_excel_Click.
                MyCommand = New System.Data.OleDb.OleDbDataAdapter("Select * From [Sheet1$]", MyConnection)
                dsAdv = New System.Data.DataSet
                MyCommand.Fill(dsAdv, "cha")
                dg1.DataSource = dsAdv
                dg1.DataMember = "cha"
                MyConnection.Close()
                chkAmt.Enabled = True
                ' chkAmt_Click is called directly, so the import and the rebuild of the scratch
                ' table happen in a single click.
                chkAmt_Click(sender, e)

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Checks block, month and week before running consolidate_Click, which itself checks only
    ''' month and week.
    ''' </summary>
    Private Sub ShowAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAL.Click
        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub

        consolidate_Click(sender, e)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Binds dg1 to an empty DataSet, which clears the grid, and makes adjustQty available.
        Dim dsp As New DataSet : dg1.DataSource = dsp
        adjustQty.Enabled = True


    End Sub


    ''' <summary>
    ''' Rebuilds the scratch table with TEXT quantity columns and inserts every dsAdv row into it,
    ''' then shows the result through showadv. dsAdv must already hold a sheet read by
    ''' imp_excel_Click or scan_Click.
    ''' </summary>
    Private Sub chkAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAmt.Click

        ' cn is opened outside the Try, so the Finally below only closes it once it has been
        ' opened successfully.
        cn.Open()
        Try

            Try
                st = "drop table NonMemoAdvItemTemTem" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select * from Noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            Dim stti As String = ""
            stti = "CREATE TABLE NonMemoAdvItemTemTem(DealerCode text, DealerName text"
            For i = 0 To r - 1
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                stti = stti & ", " & a & " TEXT"
            Next
            stti = stti & ")"
            cmd = New OleDbCommand(stti, cn) : cmd.ExecuteNonQuery()


            For i = 0 To dsAdv.Tables("cha").Rows.Count - 1

                ' Substring(1) removes the "*" that exp_excel_Click put in front of each code. An
                ' empty first cell makes Substring(1) throw, which stops the import at the message
                ' below, and rows inserted before that point stay in the table.
                Dim dcode As String = dsAdv.Tables("cha").Rows(i).Item(0).ToString.Substring(1)
                Dim dname As String = dsAdv.Tables("cha").Rows(i).Item(1).ToString
                ' The INSERT gives no column list, so the sheet's columns from index 2 onward must
                ' match the scratch table's commodity columns in count and in Noncommo order.
                st = "insert into NonMemoAdvItemTemTem values(?,?"
                Dim vals As New List(Of String)
                vals.Add(dcode) : vals.Add(dname)


                For j As Integer = 2 To dsAdv.Tables("cha").Columns.Count - 1
                    Dim x As Integer = 0

                    Dim y As String = (dsAdv.Tables("cha").Columns(j).ColumnName).ToString
                    Dim qt As String
                    If dsAdv.Tables("cha").Rows(i).Item(j).ToString = "" Then
                        ' An empty cell is stored as the text "0".
                        qt = 0
                    Else
                        ' Val reads leading digits, so "3" becomes "3.00000" and "abc" becomes
                        ' "0.00000".
                        qt = Format(Val(dsAdv.Tables("cha").Rows(i).Item(j).ToString), "0.00000")
                    End If
                    st = st & ",?" : vals.Add(qt)
                Next

                st = st & ")"
                cmd = New OleDbCommand(st, cn)
                For Each v As String In vals
                    ' OLE DB binds ? placeholders by position, so the order of vals must follow
                    ' the placeholders: code, name, then one value per quantity column.
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
            Next i

            showadv()

        Catch ex As Exception
            MsgBox(" Invalid Format. Check. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disables forCashMemo and opens the chosen advice sheet in Excel for viewing; the sheet is
    ''' not read into the form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        forCashMemo.Enabled = False
        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then MsgBox("Empty Block/Week Data.") : Exit Sub
        Dim strF As String = ""

        Dim tar As String = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tar + "\AdviceList"

        od1.FileName = "NonPDS-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"
        If od1.ShowDialog(Me) = DialogResult.OK Then
            strF = od1.FileName
        Else : Exit Sub
        End If
        MsgBox("You can find the file - " & strF)
        Process.Start("excel.Exe", """" & strF & """")
    End Sub

    ''' <summary>
    ''' Saves the scratch table as permanent advice rows. For each dealer row it looks up the
    ''' dealer's block and inserts one NonMemoAdvItem row for each quantity above zero, then
    ''' refreshes the view through consolidate_Click.
    ''' </summary>
    Private Sub forCashMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forCashMemo.Click
        If cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub
        cn.Open()
        forCashMemo.Enabled = False
        Dim saved As Integer
        Try
            st = "select * from NonMemoAdvItemTemTem"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            ' Exit Sub still closes cn through the Finally, but it skips the re-enable at the end,
            ' so forCashMemo stays disabled when the scratch table is empty.
            If r = 0 Then MsgBox("No Advice List Entry.") : Exit Sub


            For i = 0 To ds1.Tables("cha").Rows.Count - 1
                Dim cm As String = cMon.Text
                Dim cw As String = cWee.Text
                Dim dco As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                st = "select * from Dealer where DealerCode=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dco)
                ds = New DataSet()
                ' A dealer code that is not in Dealer makes Rows(0) throw, which ends the loop at
                ' the Catch; rows already inserted for earlier dealers remain.
                r = adp.Fill(ds, "cha") : bl = ds.Tables("cha").Rows(0).Item(1).ToString

                For k As Integer = 2 To ds1.Tables("cha").Columns.Count - 1
                    Dim x As Integer = 0
                    Dim y As String = (ds1.Tables("cha").Columns(k).ColumnName).ToString
                    ' Removes the four-character "_Qty" suffix, so "Rice_Qty" is stored as
                    ' commodity "Rice".
                    Dim cnam As String = y.Substring(0, y.Length - 4)
                    Dim q As Double
                    q = Val(ds1.Tables("cha").Rows(i).Item(k).ToString)

                    ' Zero, negative and empty quantities are skipped; "0.00000" gives 0 through
                    ' Val.
                    If q > 0 Then
                        ' The literal 1 and 'NA' fill fixed positions in NonMemoAdvItem's column
                        ' order. The values are bound by position, so the parameters must be added
                        ' in exactly this order.
                        st = "insert into NonMemoAdvItem values(?,?,?,?,?,1,?,?,'NA')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@forMonth", cm)
                        cmd.Parameters.AddWithValue("@forWeek", cw)
                        cmd.Parameters.AddWithValue("@DealerCode", dco)
                        cmd.Parameters.AddWithValue("@Commodity", cnam)
                        cmd.Parameters.AddWithValue("@Qty", q)
                        cmd.Parameters.AddWithValue("@IndentNoDate", cSCF.Text)
                        cmd.Parameters.AddWithValue("@Block", bl)
                        cmd.ExecuteNonQuery()
                        ' saved starts at zero and counts the rows inserted; the message reports
                        ' it even if a later row fails.
                        saved = saved + 1
                    End If

                Next k
            Next i
            MsgBox("Save Successfully. No=" & saved)

        Catch ex As Exception
            MsgBox(" Already Exist Advice List of the Week." + ex.ToString)
        Finally
            cn.Close()
        End Try
        ' cn has already been closed by the Finally, which matters because consolidate_Click opens
        ' it again, and OleDbConnection.Open throws on a connection that is already open.
        consolidate_Click(sender, e)
        forCashMemo.Enabled = True
    End Sub

    Private Sub adjustQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adjustQty.Click

        Try
            If cMon.Text = "" Or cWee.Text = "" Or noWee.Text = "" Or dblo.Text = "" Then MsgBox(" Empty Week Data.") : Exit Sub
            cn.Open()
            ' The stored quantity is for NoOfWeek weeks, so it is scaled from that count to the new
            ' one. Pressing it twice with 2 weeks leaves 1.5 at 3. NoOfWeek is overwritten.
            st = "update NonMemoAdvItem set Qty=qty*?/NoOfWeek,NoOfWeek=? where forWeek=? and forMonth=? and Block=?"
            cmd = New OleDbCommand(st, cn)
            ' Both parameters take the same value; a stored Qty of 2 with NoOfWeek 1 and noWee 4
            ' becomes 2*4/1=8, with NoOfWeek set to 4. A noWee value that is not a number makes
            ' CDbl throw, which lands in the Catch.
            cmd.Parameters.AddWithValue("@Factor", CDbl(noWee.Text))
            cmd.Parameters.AddWithValue("@NoOfWeek", CDbl(noWee.Text))
            cmd.Parameters.AddWithValue("@forWeek", cWee.Text)
            cmd.Parameters.AddWithValue("@forMonth", cMon.Text)
            cmd.Parameters.AddWithValue("@Block", dblo.Text)
            cmd.ExecuteNonQuery()
            ' cn is closed before consolidate_Click opens it again; the second Close in the
            ' Finally does nothing on a closed connection.
            cn.Close()
            consolidate_Click(sender, e)

        Catch ex As Exception
            MsgBox("Duplicate Week or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the advice rows of one month, week and block, joined to dealer for the name, with Qty
    ''' shown to five decimals and Amount to two. An empty dco lists every dealer; otherwise only
    ''' that dealer is shown.
    ''' </summary>
    Public Sub showItem(ByVal cmo As String, ByVal cwe As String, ByVal dco As String, ByVal bl As String)
        Try
            If dco = "" Then
                st = "select m.DealerCode,Dname,  Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from NonMemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  forWeek=? and forMonth=? and m.Block=? order by 1"
            Else
                st = "select m.DealerCode,Dname, Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from NonMemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  m.DealerCode=? and forWeek=? and forMonth=? and m.Block=? order by 1"
            End If
            adp = New OleDbDataAdapter(st, cn)
            ' The dealer parameter is added first only when dco is set, matching the extra leading
            ' ? in the second query.
            If dco <> "" Then adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dco)
            adp.SelectCommand.Parameters.AddWithValue("@forWeek", cwe)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cmo)
            adp.SelectCommand.Parameters.AddWithValue("@Block", bl)
            ' dg1 is bound to the new empty DataSet before the fill, so if the query fails the
            ' grid is left empty.
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")

            ' With no rows, Rows(0) throws and the Catch shows the message. Otherwise noWee takes
            ' NoOfWeek and cSCF takes FromDate from the first row.
            noWee.Text = (dsDepo.Tables("cha").Rows(0).Item(6).ToString)
            cSCF.Text = (dsDepo.Tables("cha").Rows(0).Item(7).ToString)
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"


        Catch ex As Exception
            MsgBox("No Advice List Available." & Environment.NewLine & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Pivots NonMemoAdvItem for the selected month, week and block into NonMemoAdvItemTem, with
    ''' one row per dealer and one column per commodity, adds a TotalQty column, and shows it with a
    ''' totals row.
    ''' </summary>
    Public Sub consolidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consolidate.Click
        Dim ds As DataSet
        Try

            ' Only month and week are checked; an empty block simply matches no rows and produces
            ' the no-list message below.
            If cMon.Text = "" Or cWee.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub
            ds = New DataSet
            ' The grid is cleared before the table is rebuilt, so a failure partway through leaves
            ' it empty.
            ds1 = New DataSet : dg1.DataSource = ds1 : dg1.Refresh()

            cn.Open()
            Try
                st = "drop table NonMemoAdvItemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select  distinct Commodity from NonMemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forWeek", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            ds1 = New DataSet
            Dim countC As Integer = adp.Fill(ds1, "cha")
            ' cn is closed here and then closed again by the Finally; the second Close does
            ' nothing.
            If countC = 0 Then MsgBox(" No Advice List of this week.") : cn.Close() : Exit Sub
            Dim cname(countC) As String
            Dim stt As String = ""
            ' Commodity values become columns without a suffix, so Oil and Rice give "...,
            ' DealerName text, Oil text, Rice text)".
            stt = "CREATE TABLE NonMemoAdvItemTem(forMonth  text, forWeek text(10), Block text, DealerCode text, DealerName text"
            For i = 0 To countC - 1
                Dim c As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                cname(i) = ds1.Tables("cha").Rows(i).Item(0).ToString
                stt = stt & ", " & c & " text"
            Next
            stt = stt & ")"
            cmd = New OleDbCommand(stt, cn) : cmd.ExecuteNonQuery()


            Dim dlco As String
            st = "select  distinct DealerCode from NonMemoAdvItem where forWeek=? and forMonth=? and Block=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forWeek", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            ds1 = New DataSet
            Dim countD As Integer = adp.Fill(ds1, "cha")
            For i = 0 To countD - 1
                dlco = ds1.Tables("cha").Rows(i).Item(0).ToString

                ' Returns every commodity row for one dealer. noWee and cSCF are overwritten by
                ' each dealer, so after the loop they hold the values of the last dealer
                ' processed.
                st = "select  forMonth,forWeek,ii.Block,ii.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from NonMemoAdvItem ii,Dealer where ii.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? and ii.Block=? order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dlco)
                adp.SelectCommand.Parameters.AddWithValue("@forWeek", cWee.Text)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                If r = 0 Then
                Else
                    noWee.Text = (ds.Tables("cha").Rows(0).Item(7).ToString)
                    cSCF.Text = (ds.Tables("cha").Rows(0).Item(8).ToString)
                    Dim month As String = (ds.Tables("cha").Rows(0).Item(0).ToString)
                    Dim week As String = (ds.Tables("cha").Rows(0).Item(1).ToString)
                    Dim bl As String = (ds.Tables("cha").Rows(0).Item(2).ToString)
                    Dim dname As String = (ds.Tables("cha").Rows(0).Item(4).ToString)
                    ' The dealer row is inserted with its key fields first; the UPDATE below then
                    ' fills the commodity columns.
                    st = "insert into NonMemoAdvItemTem(forMonth, forWeek, Block, DealerCode, DealerName) values(?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@forMonth", month)
                    cmd.Parameters.AddWithValue("@forWeek", week)
                    cmd.Parameters.AddWithValue("@Block", bl)
                    cmd.Parameters.AddWithValue("@DealerCode", dlco)
                    cmd.Parameters.AddWithValue("@DealerName", dname)
                    cmd.ExecuteNonQuery()

                    ' With Oil 1.5 and Rice 2 the statement becomes "update NonMemoAdvItemTem set
                    ' Oil=?, Rice=? where DealerCode=?" with values "1.50000", "2.00000" and the
                    ' code; str is empty for the first item and ", " for each later one.
                    st = "update NonMemoAdvItemTem set "
                    Dim str As String = ""
                    Dim vals As New List(Of String)
                    For k = 0 To r - 1
                        ' This cn is a commodity name and hides the outer cn only inside the For k
                        ' block; the command built after the loop uses the outer cn again.
                        Dim cn As String = (ds.Tables("cha").Rows(k).Item(5).ToString)
                        Dim wq As String = (ds.Tables("cha").Rows(k).Item(6).ToString)
                        st = st & str & cn & "=?" : str = ", " : vals.Add(Format(Val(wq), "0.00000"))
                    Next k
                    st = st & " where DealerCode=?" : vals.Add(dlco)
                    cmd = New OleDbCommand(st, cn)
                    For Each v As String In vals
                        cmd.Parameters.AddWithValue("?", v)
                    Next
                    cmd.ExecuteNonQuery()
                End If

            Next i

            ' TotalQty is added after the data is loaded, so it is the last column, which the
            ' row-total loop below relies on.
            st = "alter table NonMemoAdvItemTem add column TotalQty number"
            cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            st = "select * from NonMemoAdvItemTem"
            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()
            co.Text = r
            dg1.DataSource = dsPri : dg1.DataMember = "cha"
            If r = 0 Then MsgBox("No Record Available.")

            Dim lastCount As Integer = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow = dg1.Rows(lastCount)
            Dim tQty As Double = 0.0 : Dim dd As Double = 0.0
            ' Cells(4) is DealerName; columns 0 to 3 hold forMonth, forWeek, Block and DealerCode.
            lastRow.Cells(4).Value = "  TOTAL ="
            dg1.Columns(0).Width = 55 : dg1.Columns(1).Width = 55
            lastRow.DefaultCellStyle.BackColor = Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals start at index 5, the first commodity column. TotalQty is still empty
            ' at this point, so its total is 0.00000 until the row totals are written.
            For i = 5 To dg1.ColumnCount - 1
                tQty = 0.0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString() <> "" Then tQty = tQty + Val(dg1.Rows(p).Cells(i).Value.ToString())
                    Catch ex As Exception
                    End Try
                Next
                lastRow.Cells(i).Value = Format(CDbl(tQty), "0.00000")
            Next


            dd = 0.0
            ' The rows from 0 to RowCount-2 include the blank totals row, so its TotalQty gets the
            ' sum of the column totals, which is the grand total.
            For i = 0 To dg1.RowCount - 2
                dd = 0.0
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString() <> "" Then dd = dd + Val(dg1.Rows(i).Cells(p).Value.ToString())
                    Catch ex As Exception
                    End Try
                Next
                ' When the inner loop ends, p is one past its last value, ColumnCount-1, which is
                ' the TotalQty column. A row with Oil 1.5 and Rice 2 gets "3.50000".
                dg1.Rows(i).Cells(p).Value = Format(CDbl(dd), "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows each selected cell value and their sum in a Sum_Display window. A cell that is not
    ''' numeric makes CDbl throw, and the Invalid Data message is shown instead.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim rows As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If rows > 0 Then
            System.Windows.Forms.MessageBox.Show("No of cells selected=" & rows)
            ' If every cell is selected, only a count is shown and nothing is summed.
            If (dg1.AreAllCellsSelected(True)) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & rows, "Selected Cells")
            Else
                Try
                    Dim builder As New System.Text.StringBuilder
                    Dim total As Double = 0.0
                    For i As Integer = 0 To rows - 1
                        builder.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                        total = total + 0.0 + CDbl(dg1.SelectedCells(i).Value.ToString())
                        builder.Append(Environment.NewLine)
                    Next
                    ' Format returns a string that is converted back to Double, which rounds the
                    ' total to five places, so 1.234567 becomes 1.23457.
                    total = Format(total, "0.00000")
                    builder.Append("Total:" & ("(" & rows & ")") & " = " & total)
                    Dim selDis As New Sum_Display
                    selDis.t1.Text = builder.ToString()
                    selDis.Text = "Selected Cells Values."
                    selDis.Show()
                    selDis.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exports whatever dg1 currently shows to report.xls through Excel interop, then opens the
    ''' file in Excel.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' The name is resolved against the process's current directory at the time of the click.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        Try
        wBook = excel.Workbooks.Add(misValue)
        wSheet = wBook.Sheets("sheet1")

        For i As Integer = 0 To dg1.ColumnCount - 1
            wSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next
        For i As Integer = 0 To dg1.RowCount - 2
            For j As Integer = 0 To dg1.ColumnCount - 1
                wSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
            Next
        Next
        ' The full path in the current folder is saved and the same path is handed to Excel below.
        wSheet.SaveAs(reportPath)
        Finally
            ' Close(False) closes the workbook without asking to save. With no Catch, an error in
            ' the Try still shuts Excel down here and then leaves the handler, skipping the
            ' message and launch below.
            If wBook IsNot Nothing Then wBook.Close(False)
            excel.Quit()
            releaseObject(excel)
            releaseObject(wBook)
            releaseObject(wSheet)
        End Try
        MsgBox("You can find the file report.xls")
        Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    ''' <summary>
    ''' Picks a source sheet to copy and shows the copy panel with its name; the target is chosen
    ''' there from cMon1, cWee1 and dblo1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tar As String = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tar + "\AdviceList"
        od1.FileName = "NonPDS-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"
        od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"

        If (od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then sorF = od1.FileName
        cPanel.Visible = True : sfna.Text = sorF

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If cMon1.Text = "" Or cWee1.Text = "" Or dblo1.Text = "" Then MsgBox("Empty Week Data.") : Exit Sub
        ' With block B2, month May.2024 and week W3 on drive C:, the target is
        ' "C:\AdviceList\NonPDS-B2-May-2024-W3.xls".
        tarF = drive & "\AdviceList\NonPDS-" & dblo1.Text & "-" & cMon1.Text.Replace(".", "-") & "-" & cWee1.Text & ".xls"
        Try
            ' False means an existing target is not overwritten; that case throws and ends at the
            ' message below.
            My.Computer.FileSystem.CopyFile(sorF, tarF, False)
            MsgBox("File Copied Successfully.")
        Catch ex As Exception
            MsgBox("Source File Not Found OR Target File Already Exist. Check Properly.")
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        cPanel.Visible = False
    End Sub


    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click

    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub

    Private Sub cWee1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee1.Click

    End Sub

    Private Sub cWee1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads the list of IndentNoDate values from NonMemoMaster on every click and clears the
    ''' current text, so a typed value is lost when the box is clicked again.
    ''' </summary>
    Private Sub cSCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.Click
        Try
            st = "select distinct IndentNoDate from NonMemoMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            cSCF.Items.Clear() : cSCF.Text = ""
            For i = 0 To r - 1
                cSCF.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cSCF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.SelectedIndexChanged

    End Sub

    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        Try
            ' The & operator joins month and week in the query, so each row reads, for example,
            ' "Apr.2024-W1", paired with its block.
            st = "select distinct(forMonth&'-'&forWeek) as Week,Block   from NonMemoAdvItem"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet()
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            If r = 0 Then MsgBox("No Record Available.")
        Catch er As Exception
            MsgBox(er.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Picks a sheet and shows Panel2 with its name, ready for Button11_Click to open it in Excel.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim tar As String = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tar + "\AdviceList"
        od1.FileName = "NonPDS-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"
        od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"

        If (od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then sorF = od1.FileName

        Panel2.Visible = True : fna.Text = sorF
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Process.Start("excel.Exe", """" & fna.Text & """")
    End Sub


    ''' <summary>
    ''' Reads Sheet1 of any chosen workbook into dsAdv and enables saveAllot, without rebuilding
    ''' anything; saveAllot_Click then maps its columns by header name.
    ''' </summary>
    Private Sub scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scan.Click
        Try

            Dim tar As String = Application.StartupPath.Substring(0, 2)
            od1.InitialDirectory = tar + "\AdviceList"
            Dim MyConnection As System.Data.OleDb.OleDbConnection
            Dim MyCommand As System.Data.OleDb.OleDbDataAdapter
            od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
            If od1.ShowDialog(Me) = DialogResult.OK Then
                Dim fi As New System.IO.FileInfo(od1.FileName)
                Dim tx1 As String = od1.FileName
                Dim MyFileName As String = fi.FullName
                MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & MyFileName & ";Extended Properties=Excel 12.0;")
                MyCommand = New System.Data.OleDb.OleDbDataAdapter("Select * From [Sheet1$]", MyConnection)
                dsAdv = New System.Data.DataSet
                MyCommand.Fill(dsAdv, "cha")
                dg1.DataSource = dsAdv
                dg1.DataMember = "cha"
                MyConnection.Close()
                saveAllot.Enabled = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds the scratch table from a sheet whose headers name commodities directly. It keeps
    ''' only rows with a known dealer code and columns whose header matches a Noncommo commodity,
    ''' scales each quantity by the chosen unit, and enables forCashMemo.
    ''' </summary>
    Private Sub saveAllot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveAllot.Click
        cn.Open()
        Try

            Try
                st = "drop table NonMemoAdvItemTemTem" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select * from Noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            Dim stti As String = ""
            stti = "CREATE TABLE NonMemoAdvItemTemTem(DealerCode text, DealerName text"
            For i = 0 To r - 1
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                stti = stti & ", " & a & " TEXT"
            Next
            stti = stti & ")"

            cmd = New OleDbCommand(stti, cn) : cmd.ExecuteNonQuery()
            Dim DC As Integer = 0
            For i = 0 To dsAdv.Tables("cha").Rows.Count - 1

                ' The code is used exactly as it appears in the sheet, with no "*" removed, so a
                ' sheet saved by exp_excel_Click finds no dealer here and all its rows are
                ' skipped.
                Dim dcode As String = dsAdv.Tables("cha").Rows(i).Item(0).ToString
                Dim sqlDealer As String = "select * from Dealer where DealerCode=?"
                adp = New OleDbDataAdapter(sqlDealer, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                ds1 = New DataSet
                Dim chk As Integer = adp.Fill(ds1, "cha")
                If chk = 0 Then
                    Continue For
                End If
                DC = DC + 1
                Dim dname As String = ds1.Tables("cha").Rows(0).Item(2).ToString

                st = "insert into NonMemoAdvItemTemTem(DealerCode,DealerName"
                Dim cv As String = "" : Dim cvv As String = "" : Dim cQty As Integer = 0
                ' The first pass builds the column list from headers that match a commodity
                ' exactly; "Rice" adds ",Rice_Qty", while a header not in Noncommo is left out.
                For j As Integer = 2 To dsAdv.Tables("cha").Columns.Count - 1
                    Dim x As Integer = 0
                    cv = (dsAdv.Tables("cha").Columns(j).ColumnName).ToString
                    Dim sqlCommo As String = "select * from Noncommo where Commodity=?"
                    adp = New OleDbDataAdapter(sqlCommo, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", cv)
                    ds1 = New DataSet
                    Dim chk1 As Integer = adp.Fill(ds1, "cha")
                    If chk1 = 0 Then
                        Continue For
                    End If

                    st = st & "," & cv & "_Qty"
                Next
                st = st & ") values(?,?"
                Dim vals As New List(Of String)
                vals.Add(dcode) : vals.Add(dname)


                For j As Integer = 2 To dsAdv.Tables("cha").Columns.Count - 1
                    Dim x As Integer = 0
                    cv = (dsAdv.Tables("cha").Columns(j).ColumnName).ToString
                    ' A header ending in "1" is matched against its name with that character
                    ' removed, so "Rice1" is checked as "Rice". Both passes must select the same
                    ' headers, which holds as long as no Noncommo name itself ends in 1.
                    If (cv.Substring(cv.Length - 1, 1)) = "1" Then
                        cvv = cv.Substring(0, cv.Length - 1)
                    Else
                        cvv = cv
                    End If
                    Dim sqlCommo1 As String = "select * from Noncommo where Commodity=?"
                    adp = New OleDbDataAdapter(sqlCommo1, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", cvv)
                    ds1 = New DataSet
                    Dim chk2 As Integer = adp.Fill(ds1, "cha")
                    If chk2 = 0 Then
                        Continue For
                    End If
                    Dim qt As String
                    If dsAdv.Tables("cha").Rows(i).Item(j).ToString = "" Then
                        qt = 0
                    Else
                        ' The text is converted to Single when assigned, so a cell that is not
                        ' numeric throws and ends at the Invalid Format message.
                        Dim qtf As Single = dsAdv.Tables("cha").Rows(i).Item(j).ToString
                        ' Qtl keeps the value as it is, Kg divides by 100 and Gram by 100000, so
                        ' 250 in Kg mode is stored as "2.50000".
                        If rQtl.Checked = True Then
                            qtf = qtf / 1
                        ElseIf rKg.Checked = True Then
                            qtf = qtf / 100
                        ElseIf rGr.Checked = True Then
                            qtf = qtf / 100000
                        Else : MsgBox("Qtl, Kg or Gram Not Given.") : Exit Sub
                        End If
                        qt = Format(qtf, "0.00000")
                    End If

                    ' A plain header gets a placeholder in the INSERT; a header with a trailing 1
                    ' is queued in iArr and applied afterward by an UPDATE on its base column.
                    If cv = cvv Then
                        st = st & ",?" : vals.Add(qt)
                    Else
                        cQty = cQty + 1
                        ' ReDim Preserve with upper bound cQty leaves one spare slot, and the new
                        ' entry is written at index cQty-1.
                        ReDim Preserve iArr(cQty)
                        iArr(cQty - 1).cnam = cvv
                        iArr(cQty - 1).qty = qt

                    End If
                Next

                st = st & ")"
                cmd = New OleDbCommand(st, cn)
                For Each v As String In vals
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()

                For j As Integer = 0 To cQty - 1
                    ' The column name comes from a header that has already been matched against
                    ' Noncommo, and the queued value is combined with the stored one using + in
                    ' SQL.
                    st = "update NonMemoAdvItemTemTem set " & iArr(j).cnam & "_Qty=" & iArr(j).cnam & "_Qty+? where DealerCode=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Qty", iArr(j).qty)
                    cmd.Parameters.AddWithValue("@DealerCode", dcode)
                    cmd.ExecuteNonQuery()
                Next
            Next i
            forCashMemo.Enabled = True
            ' DC counts only the sheet rows whose code was found in Dealer.
            MsgBox("Ready for Cash Memo. No.of Dealer=" & DC)
            showadv()


        Catch ex As Exception

            MsgBox(" Invalid Format. Check. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the distinct blocks from dealer on every click, so newly added blocks appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub dblo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills the block list of the copy panel the same way, for the target name built in
    ''' Button5_Click.
    ''' </summary>
    Private Sub dblo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo1.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")
        dblo1.Items.Clear()
        For i = 0 To r - 1
            dblo1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo1.SelectedIndexChanged

    End Sub


End Class
