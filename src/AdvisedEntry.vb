Imports System.Data.OleDb
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft
Imports Excel = Microsoft.Office.Interop.Excel

Public Class AdvisedEntry
    ''' <summary>
    ''' r holds the row count from the most recent adapter Fill and i is the shared loop index. Both
    ''' are fields, so a method called midway, such as showadv, overwrites the values its caller was
    ''' using.
    ''' </summary>
    Dim r, i As Integer
    ''' <summary>
    ''' mon is filled in Load at indices 1 to 12, with 1 as April and 12 as March, so a year runs
    ''' April to March. Index 0 is never assigned.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String
    ''' <summary>
    ''' dsAdv holds the Sheet1 rows read by imp_excel_Click or scan_Click. chkAmt_Click and
    ''' saveAllot_Click read its "cha" table, so one of those imports has to run first.
    ''' </summary>
    Dim dsAdv As New DataSet
    Dim bl As String
    ''' <summary>
    ''' Holds the commodity quantities that saveAllot_Click defers to a later update, as cnam/qty
    ''' pairs. It is grown with ReDim Preserve for each dealer.
    ''' </summary>
    Dim iArr() As dupItem
    ''' <summary>
    ''' sorF is the file picked in Button1_Click or Button10_Click and keeps its old value if that
    ''' dialog is cancelled. tarF is the copy destination built in Button5_Click.
    ''' </summary>
    Dim sorF, tarF As String
    ''' <summary>
    ''' Takes the first two characters of the startup path, e.g. "C:" from "C:\App\bin". This prefix
    ''' leads every AdviceList folder path.
    ''' </summary>
    Dim drive As String = Application.StartupPath.Substring(0, 2)

    ''' <summary>
    ''' Fills both month selectors with twelve entries, each a month name followed by the year that
    ''' month falls in, for the April-to-March year that contains today.
    ''' </summary>
    Private Sub AdvisedEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        cMon1.Items.Clear()
        Dim ay, m As Integer
        ' Format returns strings that are converted back to Integer on assignment. In January to
        ' March the year began in the previous calendar year, so ay steps back one. For example,
        ' in February of year Y the list runs Apr.Y-1 through Dec.Y-1, then Jan.Y to Mar.Y.
        ay = Format(Now.Date.Year, "0000")
        m = Format(Now.Date.Month, "00")
        If m < 4 Then ay = ay - 1
        For i = 1 To 12
            ' Index 10 is January, so the year moves forward once, exactly where the months cross
            ' into the next calendar year.
            If i = 10 Then ay = ay + 1
            cMon.Items.Add(mon(i) & ay)
            cMon1.Items.Add(mon(i) & ay)
        Next

    End Sub

    ''' <summary>
    ''' Releases one COM wrapper through Marshal.ReleaseComObject. The Finally runs GC.Collect even
    ''' when the release throws. Setting obj to Nothing changes only this ByVal copy; the caller's
    ''' variable still holds its reference.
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
    ''' Builds an empty entry template for the selected block. It recreates MemoAdvItemTemTem with
    ''' one NUMBER column per commodity and one row per dealer of the block. It then shows the table
    ''' in dg1, writes the grid to an .xls through Excel interop and opens that file.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        If (cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "") Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If


        ' The same connection stays open across all three Try blocks. Only the last Try's Finally
        ' closes it, and it does so even when the save dialog is cancelled.
        cn.Open()

        ' The DROP fails when the table does not exist yet. The empty Catch ignores that, so the
        ' CREATE below still runs on first use.
        Try
            st = "drop table MemoAdvItemTemTem"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            st = "select * from commo order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")


            Dim comm As String = ""
            Dim s As String
            ' Each commodity name is pasted in as a column name with "_Qty" added. For example,
            ' commodities Rice and Wheat give "(DealerCode text, DealerName text, Rice_Qty NUMBER,
            ' Wheat_Qty NUMBER)". The order follows commo sorted by Commodity.
            comm = "CREATE TABLE MemoAdvItemTemTem(DealerCode text, DealerName text"
            For i = 0 To r - 1
                s = ds1.Tables("cha").Rows(i)(0).ToString & "_Qty"
                comm = comm & ", " & s & " NUMBER"
            Next
            comm = comm & ")"
            cmd = New OleDbCommand(comm, cn)
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            Dim dsDea As New DataSet
            ' In the dealer table, column 0 is read as the code and column 2 as the name, as used
            ' below.
            st = "select * from dealer where Block=?  order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text.Trim)
            r = adp.Fill(dsDea, "cha")

            For i = 0 To r - 1


                Dim dco, dna As String

                dco = dsDea.Tables("cha").Rows(i)(0).ToString
                dna = dsDea.Tables("cha").Rows(i)(2).ToString

                st = "INSERT INTO MemoAdvItemTemTem(DealerCode,DealerName) values(?,?)"

                cmd = New OleDbCommand(st, cn)
                ' Each code is stored with a leading "*". chkAmt_Click removes exactly one leading
                ' character with Substring(1) when the sheet comes back, so the two methods must
                ' stay in step.
                cmd.Parameters.AddWithValue("?", "*" & dco)
                cmd.Parameters.AddWithValue("?", dna)
                cmd.ExecuteNonQuery()
            Next

            st = "select * from MemoAdvItemTemTem"
            adp = New OleDbDataAdapter(st, cn)
            dsDea = New DataSet

            dg1.DataSource = dsDea
            r = adp.Fill(dsDea, "cha")

            ' co shows how many dealer rows were loaded.
            co.Text = r
            dg1.DataSource = dsDea
            dg1.DataMember = "cha"

            Dim fileName As String = ""
            Dim tDrive As String = Application.StartupPath.Substring(0, 2)
            sfdSaveFile.InitialDirectory = tDrive & "\AdviceList"

            ' The file name is built from block, month and week. For example, block North, month
            ' "May.Y" and week W2 give "NFSA-North-May-Y-W2.xls". The import, open and copy
            ' handlers build the same pattern, so their dialogs point at this file by default.
            sfdSaveFile.FileName = "NFSA-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"
            If sfdSaveFile.ShowDialog() = DialogResult.OK Then
                fileName = sfdSaveFile.FileName
            Else
                Exit Sub
            End If

            Dim missValue As Object = Reflection.Missing.Value

            Dim xlApp As Excel.Application
            Dim xlWorkBook As Excel.Workbook
            Dim xlWorkSheet As Excel.Worksheet

            ' Starts a separate Excel process. It is closed by Quit and releaseObject only on the
            ' success path.
            xlApp = New Excel.ApplicationClass()
            xlWorkBook = xlApp.Workbooks.Add(missValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")

            ' Headers go to sheet row 1 and grid row i goes to sheet row i+2. RowCount - 2 leaves
            ' out the grid's trailing new-row line.
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            For i = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1
                    xlWorkSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                Next
            Next

            xlWorkSheet.Cells.EntireColumn.AutoFit()

            ' SaveAs throws if the target file is open elsewhere. The Catch below reports that
            ' case together with the exception text.
            xlWorkSheet.SaveAs(fileName)
            xlWorkBook.Close()
            xlApp.Quit()


            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            MsgBox("You can find the file - " & fileName)
            ' The path is wrapped in quotes so Excel receives a name containing spaces as a single
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & fileName & """")
        Catch ex As Exception
            MsgBox("File Already Open. Close it First. Then save." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub caddList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Loads MemoAdvItemTemTem into dg1 and appends a totals row. Every column from index 2 onward
    ''' is summed into that row. chkAmt_Click and saveAllot_Click call it after filling the table,
    ''' while cn is still open.
    ''' </summary>
    Public Sub showadv()
        Try
            st = "select * from MemoAdvItemTemTem"

            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            dg1.DataSource = dsPri
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()

            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            If r = 0 Then
                MsgBox("No Record Available.")
            End If

            ' The last grid row is the new-row line, so Count - 2 is the blank row just added. For
            ' example, 3 data rows plus the blank row plus the new-row line make 5 rows, and index
            ' 3 is the blank row.
            Dim row As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim sum As Double = 0, s As Double = 0, kk As Integer

            ' Column 1 is DealerName, so the label sits in the name column. Quantities start at
            ' column 2.
            row.Cells(1).Value = "  TOTAL ="
            Me.dg1.Columns(0).Width = 55
            Me.dg1.Columns(1).Width = 55


            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)

            For i = 2 To dg1.ColumnCount - 1
                sum = 0.0
                ' Every grid row is visited, including the totals row and the new-row line. Their
                ' empty cells are skipped: DBNull gives "", and a Nothing value throws, which the
                ' empty Catch swallows.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            ' Val reads the leading number and gives 0 for text that does not
                            ' start with one. For example, Val("2.5") is 2.5 and Val("abc") is 0.
                            sum = sum + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next

                ' Each sum is shown to five decimals. For example, 1.5 and 2.25 give "3.75000".
                row.Cells(i).Value = Format(sum, "0.00000")

            Next
            dg1.Refresh()


        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reads Sheet1 of the chosen workbook into dsAdv and shows it. It then runs chkAmt_Click,
    ''' which rebuilds MemoAdvItemTemTem from those rows.
    ''' </summary>
    Private Sub imp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imp_excel.Click
        forCashMemo.Enabled = True
        If (cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "") Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If

        Try
            Dim tDrive As String = Application.StartupPath.Substring(0, 2)
            od1.InitialDirectory = tDrive & "\AdviceList"
            od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
            od1.FileName = "NFSA-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"

            If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim finfo As New IO.FileInfo(od1.FileName)
                Dim strFileName As String = od1.FileName
                Dim strFilePath As String = finfo.FullName

                ' This local cn hides the class connection for the rest of the block. Fill opens
                ' and closes a closed connection on its own.
                Dim cn As OleDbConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilePath & ";Extended Properties=Excel 12.0;")

                ' The ACE provider takes the first sheet row as column names, which is the header
                ' row that exp_excel_Click writes.
                Dim da As OleDbDataAdapter = New OleDbDataAdapter("Select * From [Sheet1$]", cn)

                dsAdv = New DataSet

                da.Fill(dsAdv, "cha")

                dg1.DataSource = dsAdv
                dg1.DataMember = "cha"
                cn.Close()

                chkAmt.Enabled = True
                chkAmt_Click(sender, e)

            End If
        Catch ex As Exception
            'Might occur an error if the file is already opened!
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub ShowAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAL.Click
        If (cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "") Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If

        ' Only checks that month, week and block are chosen, then shows the consolidated week
        ' through consolidate_Click.
        consolidate_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Binding an empty DataSet clears the grid before adjustQty is enabled.
        Dim ds As New DataSet
        dg1.DataSource = ds
        adjustQty.Enabled = True
    End Sub

    ''' <summary>
    ''' Recreates MemoAdvItemTemTem with TEXT quantity columns and copies every dsAdv row into it by
    ''' position. Sheet columns from index 2 must match the commodity columns in count and order,
    ''' which holds for a file exported by exp_excel_Click.
    ''' </summary>
    Private Sub chkAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAmt.Click

        cn.Open()
        Try

            Try
                st = "drop table MemoAdvItemTemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select * from commo order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")


            Dim comm As String = ""
            Dim s As String
            comm = "CREATE TABLE MemoAdvItemTemTem(DealerCode text, DealerName text"
            For i = 0 To r - 1
                s = ds1.Tables("cha").Rows(i)(0).ToString & "_Qty"
                comm = comm & ", " & s & " TEXT"
            Next
            comm = comm & ")"
            cmd = New OleDbCommand(comm, cn)
            cmd.ExecuteNonQuery()

            For i = 0 To dsAdv.Tables("cha").Rows.Count - 1
                Dim dco, dna As String

                ' Removes the "*" that exp_excel_Click put in front of the code. An empty code
                ' cell makes Substring(1) throw, and the outer Catch then reports "Invalid
                ' Format".
                dco = dsAdv.Tables("cha").Rows(i)(0).ToString.Substring(1)
                dna = dsAdv.Tables("cha").Rows(i)(1).ToString

                ' There is no column list, so values fill DealerCode, DealerName and then the
                ' commodity columns in table order.
                st = "insert into MemoAdvItemTemTem values(?,?"


                Dim t As Integer = 2
                Dim k As Integer = dsAdv.Tables("cha").Columns.Count - 1
                Dim y As Integer
                For d = t To k

                    y = 0
                    Dim cna As String = dsAdv.Tables("cha").Columns(d).ColumnName.ToString

                    Dim qt As String
                    ' A blank cell stores "0". Any other value becomes a five-decimal string, e.g.
                    ' "12" becomes "12.00000".
                    If dsAdv.Tables("cha").Rows(i)(d).ToString = "" Then
                        qt = 0
                    Else
                        qt = Format(Val(dsAdv.Tables("cha").Rows(i)(d).ToString), "0.00000")
                    End If
                    ' Quantities are written into the statement as quoted literals. Only the two
                    ' leading ? placeholders take parameters, for code and name.
                    st = st + ",'" & qt & "'"
                Next

                st = st & ")"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dco)
                cmd.Parameters.AddWithValue("?", dna)
                cmd.ExecuteNonQuery()
            Next

            showadv()


        Catch ex As Exception
            MsgBox(" Invalid Format. Check. " & ex.ToString)

        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens the chosen advice file in Excel without loading it into the form. It disables
        ' forCashMemo until another import re-enables it.
        forCashMemo.Enabled = False
        If (cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "") Then
            MsgBox("Empty Block/Week Data.")
            Exit Sub
        End If

        Dim fileName As String = "", tDrive As String

        tDrive = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tDrive & "\AdviceList"
        od1.FileName = "NFSA-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"

        If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fileName = od1.FileName
        Else
            Exit Sub
        End If

        MsgBox("You can find the file - " & fileName)
        System.Diagnostics.Process.Start("excel.Exe", """" & fileName & """")
    End Sub

    ''' <summary>
    ''' Turns each positive quantity in MemoAdvItemTemTem into one MemoAdvItem row for the chosen
    ''' month and week. The commodity comes from the column name and the block from the dealer's
    ''' record.
    ''' </summary>
    Private Sub forCashMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forCashMemo.Click
        If (cMon.Text = "" Or cWee.Text = "" Or dblo.Text = "") Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If

        cn.Open()

        ' The button is re-enabled only after the Try has finished. The Exit Sub for an empty
        ' table returns before that line.
        forCashMemo.Enabled = False

        Try

            st = "select * from MemoAdvItemTemTem"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            If r = 0 Then
                MsgBox("No Advice List Entry.")
                Exit Sub
            End If

            Dim mo, we, dco As String, saved As Integer

            For i = 0 To ds1.Tables("cha").Rows.Count - 1

                mo = cMon.Text
                we = cWee.Text

                dco = ds1.Tables("cha").Rows(i)(0).ToString

                st = "select * from Dealer where DealerCode=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dco)
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                ' Block is read from column 1 of the dealer row. A code with no dealer row makes
                ' Rows(0) throw, which ends the whole loop in the Catch.
                bl = ds.Tables("cha").Rows(0)(1).ToString


                For k As Integer = 2 To ds1.Tables("cha").Columns.Count - 1

                    Dim cna As String, y As Integer
                    y = 0
                    cna = ds1.Tables("cha").Columns(k).ColumnName.ToString
                    ' Removes the four characters "_Qty", e.g. "Rice_Qty" becomes "Rice".
                    cna = cna.Substring(0, cna.Length - 4)

                    Dim qt As Double
                    qt = Val(ds1.Tables("cha").Rows(i)(k).ToString)
                    ' Blank, zero and non-numeric values all come out of Val as 0 or less, so they
                    ' are not inserted.
                    If qt > 0 Then
                        ' The values are positional in MemoAdvItem's column order. The constant 1
                        ' and the literal 'NA' fill two fixed positions, and the indent text comes
                        ' from cSCF.
                        st = "insert into MemoAdvItem values(?,?,?,?,?,1,?,?,'NA')"

                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", mo)
                        cmd.Parameters.AddWithValue("?", we)
                        cmd.Parameters.AddWithValue("?", dco)
                        cmd.Parameters.AddWithValue("?", cna)
                        cmd.Parameters.AddWithValue("?", qt)
                        cmd.Parameters.AddWithValue("?", cSCF.Text)
                        cmd.Parameters.AddWithValue("?", bl)
                        cmd.ExecuteNonQuery()
                        ' saved starts at 0 as an Integer default and counts inserted rows for the
                        ' final message.
                        saved = saved + 1
                    End If

                Next

            Next


            MsgBox("Save Successfully. No=" & saved)
        Catch ex As Exception
            ' Any failure lands here, including a missing dealer or an insert error. Rows inserted
            ' before the failure stay in MemoAdvItem, since no transaction wraps them.
            MsgBox(" Already Exist Advice List of the Week." & ex.ToString)
        Finally
            cn.Close()
        End Try
        forCashMemo.Enabled = True

    End Sub

    ''' <summary>
    ''' Rescales every quantity of the chosen week, month and block to a new number of weeks, then
    ''' rebuilds the consolidated view. For example, Qty 10 with NoOfWeek 1 and noWee "2" becomes
    ''' 10*2/1 = 20 with NoOfWeek 2. Running it again with 2 leaves 20, because the stored count now
    ''' divides it back.
    ''' </summary>
    Private Sub adjustQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adjustQty.Click

        Try
            If (cMon.Text = "" Or cWee.Text = "" Or noWee.Text = "" Or dblo.Text = "") Then
                MsgBox(" Empty Week Data.")
                Exit Sub
            End If
            cn.Open()

            st = "update MemoAdvItem set Qty=qty*?/NoOfWeek,NoOfWeek=? where forWeek=? and forMonth=? and Block=?"
            cmd = New OleDbCommand(st, cn)
            ' InvariantCulture makes "1.5" parse with a dot on any locale. Text that is not a
            ' number throws, and the Catch handles it.
            cmd.Parameters.AddWithValue("?", Double.Parse(noWee.Text, Globalization.CultureInfo.InvariantCulture))
            cmd.Parameters.AddWithValue("?", Double.Parse(noWee.Text, Globalization.CultureInfo.InvariantCulture))
            ' Parameters bind by position: factor, new week count, week, month, block, in the
            ' order of the ? marks.
            cmd.Parameters.AddWithValue("?", cWee.Text)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.ExecuteNonQuery()

            ' The connection is closed before consolidate_Click because that method opens cn
            ' itself, and opening an already open OleDbConnection throws.
            cn.Close()


            consolidate_Click(sender, e)

        Catch ex As Exception
            MsgBox("Duplicate Week or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Lists MemoAdvItem rows joined to dealer names for a week, month and block, narrowed to one
    ''' dealer when dco is not empty. The first row fills noWee and cSCF.
    ''' </summary>
    Sub showItem(ByVal cmo As String, ByVal cwe As String, ByVal dco As String, ByVal bl As String)
        Try

            If dco = "" Then
                st = "select m.DealerCode,Dname,  Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from MemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  forWeek=? and forMonth=? and m.Block=? order by 1"
            Else
                st = "select m.DealerCode,Dname, Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt,NoOfWeek,FromDate,m.Block from MemoAdvItem m,dealer where m.DealerCode=dealer.DealerCode and  m.DealerCode=? and forWeek=? and forMonth=? and m.Block=? order by 1"
            End If
            adp = New OleDbDataAdapter(st, cn)
            ' The dealer parameter is added first, and only when the query has the DealerCode ?
            ' that comes before the week and month.
            If dco <> "" Then adp.SelectCommand.Parameters.AddWithValue("?", dco)
            adp.SelectCommand.Parameters.AddWithValue("?", cwe)
            adp.SelectCommand.Parameters.AddWithValue("?", cmo)
            adp.SelectCommand.Parameters.AddWithValue("?", bl)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")

            ' Column 6 is NoOfWeek and column 7 is FromDate. An empty result makes Rows(0) throw,
            ' and the Catch reports that no list is available.
            noWee.Text = dsDepo.Tables("cha").Rows(0)(6).ToString
            cSCF.Text = dsDepo.Tables("cha").Rows(0)(7).ToString

            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox("No Advice List Available." & Environment.NewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pivots the chosen week's MemoAdvItem rows into MemoAdvItemTem, with one text column per
    ''' distinct commodity and one row per dealer. It then adds TotalQty and shows the table with a
    ''' column-totals row and a per-row total. ShowAL_Click and adjustQty_Click also call it.
    ''' </summary>
    Sub consolidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consolidate.Click
        Dim iArr() As String, ds5 As DataSet
        Dim j, q As Integer
        Dim sum, ns As Double
        Try
            ' Only month and week are checked here, so an empty block is passed on as an empty
            ' parameter.
            If cMon.Text = "" Or cWee.Text = "" Then
                MsgBox("Empty Week Data.")
                Exit Sub
            End If
            ds5 = New DataSet

            ds1 = New DataSet
            ' The grid is cleared first, so an error below leaves it empty instead of showing an
            ' earlier result.
            dg1.DataSource = ds1
            dg1.Refresh()

            cn.Open()

            Try
                st = "drop table MemoAdvItemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try


            st = "select  distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
            ds1 = New DataSet
            j = adp.Fill(ds1, "cha")
            If j = 0 Then
                MsgBox(" No Advice List of this week.")
                cn.Close()
                Exit Sub
            End If

            ' This local iArr is a String array and hides the iArr field for the rest of the
            ' method.
            ReDim iArr(j)

            Dim comm As String, cNam As String = ""
            comm = ""
            ' Columns here are bare commodity names without "_Qty". For example, Rice and Wheat
            ' give "..., DealerName text, Rice text, Wheat text)".
            comm = "CREATE TABLE MemoAdvItemTem(forMonth  text, forWeek text(10), Block text, DealerCode text, DealerName text"
            For i = 0 To j - 1
                cNam = ds1.Tables("cha").Rows(i)(0).ToString()
                iArr(i) = ds1.Tables("cha").Rows(i)(0).ToString()

                comm = comm & ", " & cNam & " text"
            Next
            comm = comm & ")"
            cmd = New OleDbCommand(comm, cn)
            cmd.ExecuteNonQuery()

            st = "select  distinct DealerCode from MemoAdvItem where forWeek=? and forMonth=? and Block=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
            ds1 = New DataSet
            q = adp.Fill(ds1, "cha")
            For i = 0 To q - 1
                Dim dco As String
                dco = ds1.Tables("cha").Rows(i)(0).ToString
                st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and Dealer.DealerCode=? and forWeek=? and forMonth=? and MemoAdvItem.Block=? order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dco)
                adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
                ds5 = New DataSet
                r = adp.Fill(ds5, "cha")

                If r <> 0 Then
                    Dim mon, wee, bloc, Dna As String
                    ' noWee and cSCF are overwritten for each dealer, so after the loop they show
                    ' the values of the last dealer processed.
                    noWee.Text = ds5.Tables("cha").Rows(0)(7).ToString
                    cSCF.Text = ds5.Tables("cha").Rows(0)(8).ToString
                    mon = ds5.Tables("cha").Rows(0)(0).ToString
                    wee = ds5.Tables("cha").Rows(0)(1).ToString
                    bloc = ds5.Tables("cha").Rows(0)(2).ToString
                    Dna = ds5.Tables("cha").Rows(0)(4).ToString

                    st = "insert into MemoAdvItemTem(forMonth, forWeek, Block, DealerCode, DealerName) values(?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", mon)
                    cmd.Parameters.AddWithValue("?", wee)
                    cmd.Parameters.AddWithValue("?", bloc)
                    cmd.Parameters.AddWithValue("?", dco)
                    cmd.Parameters.AddWithValue("?", Dna)
                    cmd.ExecuteNonQuery()

                    ' One UPDATE sets every commodity of the dealer. For example, Rice 10 and
                    ' Wheat 2.5 give "set Rice='10.00000', Wheat='2.50000' where DealerCode=?". sp
                    ' is empty before the first pair and ", " after it.
                    st = "update MemoAdvItemTem set "
                    Dim sp As String = ""
                    For k = 0 To r - 1
                        Dim coln, qqt As String
                        coln = ds5.Tables("cha").Rows(k)(5).ToString
                        qqt = ds5.Tables("cha").Rows(k)(6).ToString()
                        st = st & sp & coln & "='" & Format(Val(qqt), "0.00000") & "'"
                        sp = ", "
                    Next
                    st = st + " where DealerCode=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dco)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' TotalQty is added after the commodity columns, so it is always the grid's last
            ' column. The per-row loop below relies on that position.
            st = "alter table MemoAdvItemTem add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from MemoAdvItemTem"

            adp = New OleDbDataAdapter(st, cn)
            dsPri = New DataSet
            r = adp.Fill(dsPri, "cha")
            ' A blank row of the table holds the totals, just above the grid's new-row line
            ' (Mono's grid cannot take values on that line, where they stood before).
            dsPri.Tables("cha").Rows.Add()

            co.Text = r
            dg1.DataSource = dsPri
            dg1.DataMember = "cha"

            If r = 0 Then
                MsgBox("No Record Available.")
            End If

            ' As in showadv, Count - 2 is the blank totals row just above the new-row line.
            Dim row As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim s As Double = 0

            sum = 0.0
            s = 0.0
            ' Columns 0 to 4 are forMonth, forWeek, Block, DealerCode and DealerName, so the label
            ' goes in the name column and sums start at 5.
            row.Cells(4).Value = "  TOTAL ="
            Me.dg1.Columns(0).Width = 55
            Me.dg1.Columns(1).Width = 55


            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' TotalQty is still empty when columns are summed, so its cell in the totals row first
            ' gets "0.00000". The row loop below then overwrites it.
            For i = 5 To dg1.ColumnCount - 1
                sum = 0.0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            sum = sum + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next

                row.Cells(i).Value = Format(sum, "0.00000")

            Next

            Dim ok As Double = 0

            ' The upper bound RowCount - 2 includes the totals row, so its TotalQty becomes the
            ' sum of the column totals.
            For i = 0 To dg1.RowCount - 2
                ok = 0.0
                ' p stops before TotalQty. When the For ends normally, p holds ColumnCount - 1,
                ' the TotalQty column, and the next line writes there. For example, with 8 columns
                ' p runs 5 to 6 and ends at 7.
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            ok = ok + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' For example, a row with Rice 10 and Wheat 2.5 gets "12.50000".
                dg1.Rows(i).Cells(p).Value = Format(ok, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists each selected cell's value with their sum in a Sum_Display form.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim tsc As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If tsc > 0 Then

            MessageBox.Show("No of cells selected=" & tsc)

            ' AreAllCellsSelected(True) counts hidden cells too. When every cell is selected only
            ' a message is shown and nothing is summed.
            If dg1.AreAllCellsSelected(True) Then
                ' treat all selected cells.
                MessageBox.Show("All cells are selected." & tsc, "Selected Cells")
            Else
                ' treat selected cells individualy
                Try
                    Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder
                    Dim sum As Double
                    sum = 0.0
                    For i As Integer = 0 To tsc - 1
                        sb.Append("Item " + (i + 1).ToString + " : " + dg1.SelectedCells(i).Value.ToString)
                        ' The cell text is converted to Double by late binding. Non-numeric text
                        ' or an empty cell throws, and the Catch shows "Invalid Data". For
                        ' example, "1.2" and "3.4" sum to 4.6.
                        sum = sum + 0 + dg1.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns text, which is converted back into the Double, so the sum is
                    ' rounded to five decimals.
                    sum = Format(sum, "0.00000")
                    sb.Append("Total:(" & tsc & ") = " & sum)

                    Dim f As New Sum_Display
                    f.t1.Text = sb.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()
                    f.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Exports the grid as it stands to report.xls. GetFullPath resolves that name against the
    ''' process's current directory. The Finally closes the workbook without a save prompt and quits
    ''' Excel even when a step fails. There is no Catch, so such an error still leaves the handler
    ''' after cleanup.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        Dim missValue As Object = Reflection.Missing.Value

        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook = Nothing
        Dim xlWorkSheet As Excel.Worksheet = Nothing
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")

        xlApp = New Excel.ApplicationClass()
        Try
        xlWorkBook = xlApp.Workbooks.Add(missValue)
        xlWorkSheet = xlWorkBook.Sheets("sheet1")

        For i = 0 To dg1.ColumnCount - 1
            xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next

        ' Uses the same layout as exp_excel_Click: headers in row 1, data from row 2, new-row line
        ' left out.
        For i = 0 To dg1.RowCount - 2
            For j As Integer = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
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
        MsgBox("You can find the file report.xls")
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub

    ''' <summary>
    ''' Picks a source file and shows the copy panel with its path. A cancelled dialog keeps the
    ''' previous sorF.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tDrive As String = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tDrive & "\AdviceList"
        od1.FileName = "NFSA-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"

        od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
        If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            sorF = od1.FileName
        End If
        cPanel.Visible = True
        sfna.Text = sorF
    End Sub



    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If (cMon1.Text = "" Or cWee1.Text = "" Or dblo1.Text = "") Then
            MsgBox("Empty Week Data.")
            Exit Sub
        End If

        ' The target uses the second set of selectors, e.g.
        ' "C:\AdviceList\NFSA-North-Jun-Y-W1.xls". Setting overwrite to False makes an existing
        ' target throw.
        tarF = drive & "\AdviceList\NFSA-" & dblo1.Text & "-" & cMon1.Text.Replace(".", "-") & "-" & cWee1.Text & ".xls"

        Try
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

    Private Sub cSCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.Click
        Try
            ' Refills the indent list on every click and clears the current text, so a value has
            ' to be picked again. forCashMemo_Click stores the chosen text in MemoAdvItem.
            st = "select distinct IndentNoDate from MemoMaster order by 1"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cSCF.Items.Clear()
            cSCF.Text = ""
            For i = 0 To r - 1
                cSCF.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cSCF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSCF.SelectedIndexChanged

    End Sub

    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        Try
            ' & joins month and week in the query, so each row looks like "May.Y-W2" next to its
            ' block.
            st = "select distinct(forMonth&'-'&forWeek) as Week,Block   from MemoAdvItem"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            If r = 0 Then
                MsgBox("No Record Available.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Works like Button1_Click but shows Panel2. Button11_Click then opens the path shown in fna.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim tDrive As String = Application.StartupPath.Substring(0, 2)
        od1.InitialDirectory = tDrive & "\AdviceList"
        od1.FileName = "NFSA-" & dblo.Text & "-" & cMon.Text.Replace(".", "-") & "-" & cWee.Text & ".xls"

        od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
        If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            sorF = od1.FileName
        End If
        Panel2.Visible = True
        fna.Text = sorF
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        System.Diagnostics.Process.Start("excel.Exe", """" & fna.Text & """")
    End Sub

    ''' <summary>
    ''' Reads Sheet1 into dsAdv the same way as imp_excel_Click, but without the selector check. It
    ''' enables saveAllot instead of converting straight away, so the rows expected are raw dealer
    ''' codes with commodity-named columns.
    ''' </summary>
    Private Sub scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scan.Click
        Try
            Dim tDrive As String = Application.StartupPath.Substring(0, 2)
            od1.InitialDirectory = tDrive & "\AdviceList"
            od1.Filter = "All Files (*.*)|*.*|Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*xls"
            If od1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim finfo As New IO.FileInfo(od1.FileName)
                Dim strFileName As String = od1.FileName
                Dim strFilePath As String = finfo.FullName

                Dim cn As OleDbConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilePath & ";Extended Properties=Excel 12.0;")

                Dim da As OleDbDataAdapter = New OleDbDataAdapter("Select * From [Sheet1$]", cn)

                dsAdv = New DataSet

                da.Fill(dsAdv, "cha")

                dg1.DataSource = dsAdv
                dg1.DataMember = "cha"
                cn.Close()

                saveAllot.Enabled = True

            End If
        Catch ex As Exception
            'Might occur an error if the file is already opened!
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds MemoAdvItemTemTem from dsAdv. Rows whose dealer code is unknown are skipped.
    ''' Quantities are converted to the chosen unit, and headers that end in "1" are folded into the
    ''' matching commodity by an update.
    ''' </summary>
    Private Sub saveAllot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveAllot.Click

        cn.Open()
        Try

            Try
                st = "drop table MemoAdvItemTemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select * from commo order by Commodity"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")


            Dim comm As String = ""
            Dim s As String
            comm = "CREATE TABLE MemoAdvItemTemTem(DealerCode text, DealerName text"
            For i = 0 To r - 1
                s = ds1.Tables("cha").Rows(i)(0).ToString & "_Qty"
                comm = comm & ", " & s & " TEXT"
            Next
            comm = comm & ")"
            cmd = New OleDbCommand(comm, cn)
            cmd.ExecuteNonQuery()


            Dim gg As Integer = 0
            For i = 0 To dsAdv.Tables("cha").Rows.Count - 1
                Dim dco, dna, st9 As String, rh As Object

                dco = dsAdv.Tables("cha").Rows(i)(0).ToString
                st9 = "select * from Dealer where DealerCode=?"
                adp = New OleDbDataAdapter(st9, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dco)
                ds1 = New DataSet
                rh = adp.Fill(ds1, "cha")


                ' A dealer code not found in Dealer is skipped. gg counts only the dealers that
                ' were found.
                If rh = 0 Then
                Else
                    gg = gg + 1
                    dna = ds1.Tables("cha").Rows(0)(2).ToString

                    st = "insert into MemoAdvItemTemTem(DealerCode,DealerName"


                    Dim cn2, cn2q, qt As String
                    cn2 = ""
                    cn2q = ""
                    Dim t As Integer = 0
                    Dim k As Integer = dsAdv.Tables("cha").Columns.Count - 1
                    Dim y As Integer
                    ' The first pass lists only headers that exactly name a commodity. For headers
                    ' not ending in "1", the second pass applies the same test, so the values line
                    ' up with these columns.
                    For d = 2 To k

                        y = 0
                        cn2 = dsAdv.Tables("cha").Columns(d).ColumnName.ToString
                        Dim st3 As String, rh3 As Object

                        st3 = "select * from commo where Commodity=?"
                        adp = New OleDbDataAdapter(st3, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", cn2)
                        ds1 = New DataSet
                        rh3 = adp.Fill(ds1, "cha")

                        If rh3 = 0 Then
                        Else
                            st = st & "," & cn2 & "_Qty"
                        End If

                    Next
                    st = st & ") values(?,?"
                    For d = 2 To k

                        y = 0
                        cn2 = dsAdv.Tables("cha").Columns(d).ColumnName.ToString
                        ' A header ending in "1" is checked without that character. For example,
                        ' "Rice1" is looked up as "Rice".
                        If cn2.Substring(cn2.Length - 1, 1) = "1" Then
                            cn2q = cn2.Substring(0, cn2.Length - 1)
                        Else
                            cn2q = cn2
                        End If
                        Dim st3 As String, rh3 As Object

                        st3 = "select * from commo where Commodity=?"
                        adp = New OleDbDataAdapter(st3, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", cn2q)
                        ds1 = New DataSet
                        rh3 = adp.Fill(ds1, "cha")

                        If rh3 = 0 Then
                        Else
                            If dsAdv.Tables("cha").Rows(i)(d).ToString = "" Then
                                qt = 0
                            Else


                                ' The cell text is converted to Single. Quintal keeps it, Kg
                                ' divides by 100 and Gram by 100000. For example, 250 kg gives 2.5
                                ' and 50000 g gives 0.5. With no unit chosen, Exit Sub still
                                ' passes through the Finally that closes cn.
                                Dim ans As Single = dsAdv.Tables("cha").Rows(i)(d).ToString
                                If rQtl.Checked = True Then
                                    ans = ans / 1
                                ElseIf rKg.Checked = True Then
                                    ans = ans / 100
                                ElseIf rGr.Checked = True Then
                                    ans = ans / 100000
                                Else
                                    MsgBox("Qtl, Kg or Gram Not Given.")
                                    Exit Sub
                                End If
                                qt = Format(ans, "0.00000")
                            End If

                            ' A header that matches exactly adds its value to the insert. A header
                            ' matched after dropping "1" is saved in iArr and applied after the
                            ' insert.
                            If cn2 = cn2q Then
                                st = st & ",'" & qt & "'"
                            Else
                                t = t + 1
                                ' t starts at 0 for every dealer, so entries are written from
                                ' index 0 again and only the first t entries are applied below.
                                ReDim Preserve iArr(t)
                                iArr(t - 1).cnam = cn2q
                                iArr(t - 1).qty = qt
                            End If


                        End If
                    Next
                    st = st & ")"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dco)
                    cmd.Parameters.AddWithValue("?", dna)
                    cmd.ExecuteNonQuery()

                    For k = 0 To t - 1
                        ' Adds each saved quantity to the same dealer's commodity column. For
                        ' example, "Rice1" 0.5 is added onto Rice_Qty.
                        st = "update MemoAdvItemTemTem set " & iArr(k).cnam & "_Qty=" & iArr(k).cnam & "_Qty+" & iArr(k).qty & " where DealerCode=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", dco)
                        cmd.ExecuteNonQuery()
                    Next

                End If

            Next

            ' The table now holds converted quantities, so cash memo entries can be made from it.
            forCashMemo.Enabled = True

            MsgBox("Ready for Cash Memo. No.of Dealer=" & gg)

            showadv()

        Catch ex As Exception
            MsgBox(" Invalid Format. Check. " & ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub dblo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblo.Click
        ' Loads the distinct blocks on every click. cn is not opened here, so Fill opens and
        ' closes it itself.
        st = "select Distinct Block from dealer  order by 1"

        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    Private Sub dblo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblo1.Click
        ' Fills the block list of the copy panel, which Button5_Click uses for the target name.
        st = "select Distinct Block from dealer  order by 1"

        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo1.Items.Clear()
        For i = 0 To r - 1
            dblo1.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub

    Private Sub dblo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblo1.SelectedIndexChanged

    End Sub
End Class
