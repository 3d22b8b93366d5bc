Imports System.Data.OleDb
Imports System.Text
Imports System.Collections.Generic

Public Class NonSaleReg
    Dim st As String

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
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Const m_strFile As String = "report.xls"

        Dim misValue As Object = System.Reflection.Missing.Value
        Dim ex As New Microsoft.Office.Interop.Excel.Application()
        Dim excelWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim excelWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim reportPath As String = System.IO.Path.GetFullPath(m_strFile)
        Try
        excelWorkBook = ex.Workbooks.Add(misValue)
        excelWorksheet = excelWorkBook.Sheets("sheet1")

        For i As Integer = 0 To (dg1.ColumnCount - 1)
            excelWorksheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next

        For j As Integer = 0 To dg1.RowCount - 2

            For k As Integer = 0 To (dg1.ColumnCount - 1)
                If dg1.Columns(k).HeaderText.ToLower.Contains("dat") Then
                    excelWorksheet.Cells(j + 2, k + 1) = ("'" & dg1.Item(k, j).Value.ToString())
                Else
                    excelWorksheet.Cells(j + 2, k + 1) = dg1.Item(k, j).Value.ToString()
                End If
            Next
        Next

        excelWorksheet.Cells.EntireColumn.AutoFit()
        excelWorksheet.SaveAs(reportPath)
        Finally
            If excelWorkBook IsNot Nothing Then excelWorkBook.Close(False)
            ex.Quit()
            releaseObject(ex)
            releaseObject(excelWorkBook)
            releaseObject(excelWorksheet)
        End Try
        MsgBox("You can find the file " & m_strFile)
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")

    End Sub

    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        ti.Text = "Periodic Sale Register"

        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0
        saleRegCreate()
        saleConsol()

        Me.Cursor = Cursors.Default
        type = "register"
        Try
            st = "select * from SaleRegTempTem order by cdate(MemoDate),(memono) "
            adp = New OleDbDataAdapter(st, cn)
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

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try

    End Sub

    Private Sub summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summa.Click
        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        ti.Text = "Periodic Summary Sale Register"
        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSumm()

        Me.Cursor = Cursors.Default

        MsgBox("Loading Complete.")
        Try
            type = "Nonsregister"

            Dim ds As New DataSet
            st = "select * from NonSaleRegSumm order by val(DealerAddress)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try

    End Sub



    Sub createSaleRepoTable(ByVal deal As String)

        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            cn.Open()

            Try

                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception

            End Try

            st = "select * from noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim existCommo As String = ""
            existCommo = "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, IndentNoDate text, MonthWeek text, Truck text, NoOfHead text, DealerName text, DealerAddress text"


            For i = 0 To r - 1
                Dim c As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                existCommo = existCommo & ", " & c & " NUMBER, " & a & " NUMBER"


            Next

            existCommo = existCommo & ")"
            cmd = New OleDbCommand(existCommo, cn)
            cmd.ExecuteNonQuery()

            Dim ds11 As New DataSet
            Dim r1 As Integer
            If deal = "" Then
                st = "select  * from nonMemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
            End If
            adp = New OleDbDataAdapter(st, cn)
            If deal = "" Then
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            End If
            ds11 = New DataSet
            r1 = adp.Fill(ds11, "cha")

            Dim j As Integer
            st = "select * from noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            j = adp.Fill(ds1, "cha")
            Dim st1 As String

            For i = 0 To r1 - 1

                ' The insert below takes these in SaleRegTemp's column order, not by their names:
                ' MonthWeek fills DealerCode, DealerNameAdd MonthWeek, DealerAddress Truck, Truck
                ' DealerName and NoOfHead DealerAddress.
                Dim DealerCode As String = ds11.Tables("cha").Rows(i).Item(0).ToString
                Dim MemoDate As String = ds11.Tables("cha").Rows(i).Item(1).ToString
                Dim MonthWeek As String = ds11.Tables("cha").Rows(i).Item(4).ToString
                Dim IndentNoDate As String = ds11.Tables("cha").Rows(i).Item(6).ToString
                Dim DealerNameAdd As String = ds11.Tables("cha").Rows(i).Item(2).ToString + ", " + ds11.Tables("cha").Rows(i).Item(3).ToString
                Dim DealerAddress As String = ds11.Tables("cha").Rows(i).Item(7).ToString
                Dim periodText As String = dp1.Text + " - " + dp2.Text
                period = dp1.Text + " - " + dp2.Text
                Dim Truck As String = ds11.Tables("cha").Rows(i).Item(12).ToString
                Dim NoOfHead As String = ds11.Tables("cha").Rows(i).Item(13).ToString

                st = "select  Commodity,Sum(Qty) as Quantity,Max(Rate) as Rate,Sum(Amount) as Amount from NonMemoItem where MemoNo=? group by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", DealerCode)
                dsDepo = New DataSet
                Dim itemCount As Integer
                itemCount = adp.Fill(dsDepo, "cha")

                st1 = "Insert into SaleRegTemp values(?,?,?,?,?,?,?,?,?"
                For p = 0 To j - 1
                    Dim flag As Integer = 0
                    Dim memoItem As String = ds1.Tables("cha").Rows(p).Item(0).ToString
                    Dim memoRate As String
                    Dim memoAmount As Double
                    For k = 0 To itemCount - 1
                        Dim Item As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                        Dim Rate As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                        memoRate = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                        memoAmount = CDbl(Rate)

                        If memoItem = Item Then
                            flag = 1
                            st1 = st1 & "," & memoAmount & "," & memoRate & ""
                            GoTo h1
                        End If
                    Next
h1:
                    If flag = 0 Then
                        st1 = st1 & ",0,0"
                    End If
                Next

                st1 = st1 & ")"
                cmd = New OleDbCommand(st1, cn)
                cmd.Parameters.AddWithValue("?", MemoDate)
                cmd.Parameters.AddWithValue("?", DealerCode.Substring(4))
                cmd.Parameters.AddWithValue("?", MonthWeek)
                cmd.Parameters.AddWithValue("?", IndentNoDate)
                cmd.Parameters.AddWithValue("?", DealerNameAdd)
                cmd.Parameters.AddWithValue("?", DealerAddress)
                cmd.Parameters.AddWithValue("?", periodText)
                cmd.Parameters.AddWithValue("?", Truck)
                cmd.Parameters.AddWithValue("?", NoOfHead)
                cmd.ExecuteNonQuery()

            Next
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"


            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            toS.Text = 0
        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub blockRepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blockRepo.Click

    End Sub

    Private Sub printDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printDetail.Click

    End Sub

    Private Sub printSumm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printSumm.Click

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub SaleReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            initItem()
            Try
                Dim ds As DataSet
                Dim i As Integer
                Dim r As Integer
                st = "select * from dealer order by Dname"
                adp = New OleDbDataAdapter(st, cn)
                ds = New DataSet
                dg1.DataSource = ds
                r = adp.Fill(ds, "com")
                dcod.Items.Clear()
                dnam.Items.Clear()
                For i = 0 To r - 1
                    dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                    dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
                Next

                If r = 0 Then
                    dcod.Text = ""
                    dnam.Text = ""
                End If
            Catch ex As Exception
                MsgBox("Check Selection.")
            End Try


            Dim ds1 As DataSet
            Dim r1 As Integer
            st = "select * from noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r1 = adp.Fill(ds1, "cha")

            cnam.Items.Clear()
            For i = 0 To r1 - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

        Catch ex As Exception
            MsgBox("" & ex.ToString)
        End Try

    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dealCommBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealCommBased.Click
        Try
            If cnam.Text = "" Then
                MsgBox(" Empty Data of Commodity.")
                Exit Sub
            End If
            st = "select m.forMonth,m.forWeek,m.MemoNo,m.MemoDate,m.Dname,i.Qty,i.Rate,i.Unit,i.Amount from NonMemoMaster m,NonMemoItem i where m.MemoNo=i.MemoNo and i.Commodity=? and cdate(m.MemoDate) between cdate(?) and cdate(?) order by cdate(m.MemoDate),3"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim r As Integer
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + CDbl(ds.Tables("cha").Rows(i).Item(8).ToString)
            Next

            toS.Text = Format(tot, "0.00")
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cnam.Text = ""
        toS.Text = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim selectCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectCount > 0 Then

            Dim allAreSelected As Boolean = dg1.AreAllCellsSelected(True)
            If allAreSelected = True Then
                MessageBox.Show("All cells are selected." & selectCount, "Selected Cells")

            Else

                Try
                    Dim sb As New StringBuilder
                    Dim i As Integer
                    Dim cc As Sum_Display
                    Dim total_ As Double = 0
                    For i = 0 To selectCount - 1
                        sb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString)
                        total_ += (0 + dg1.SelectedCells(i).Value.ToString)
                        sb.Append(Environment.NewLine)
                    Next
                    total_ = Format(total_, "0.000")
                    sb.Append("Total:(" & selectCount & ") = " & total_)
                    cc = New Sum_Display
                    cc.t1.Text = sb.ToString
                    cc.Text = "Selected Cells Values."
                    cc.Show()
                    cc.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try

            End If

        End If
    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged

    End Sub
    Sub saleRegCreate()

        Try
            cn.Open()
            st = "delete from NonSaleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from noncommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim existCommo As String = "insert into NonSaleReg(MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,TrackNo,NoOfHead,DealerName,DealerAddress"

            For i = 0 To r - 1
                Dim c As String = ds1.Tables("cha").Rows(i).Item(0).ToString + "_Qty"
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString + "_Amount"
                existCommo = existCommo & "," & c & "," & a

            Next

            existCommo = existCommo & ") select MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,Truck,NoOfHead,DealerName,DealerAddress"
            For i = 0 To r - 1
                Dim c As String = ds1.Tables("cha").Rows(i).Item(0).ToString + "_Qty"
                Dim a As String = ds1.Tables("cha").Rows(i).Item(0).ToString + "_Amount"
                existCommo = existCommo & "," & c & "," & a

            Next
            existCommo = existCommo & " from SaleRegTemp"

            cmd = New OleDbCommand(existCommo, cn)

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
    Sub saleConsol()
        Dim a As String
        Dim INV As DataSet
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from NonSaleRegHead"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Try
                st = "drop table NonSaleRegTempTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            a = ""

            a = "Select * into NonSaleRegTempTem from NonSaleReg"

            cmd = New OleDbCommand(a, cn)

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Try


            INV = New DataSet
            st = "select * from NonSaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")
            a = "insert into NonSaleRegHead values(?"
            Dim headValues As New List(Of String)
            headValues.Add(period & "")


            Dim colCount As Integer = 0

            Dim m As String
            For i = 9 To INV.Tables("INV").Columns.Count - 1

                Dim tot As Double = 0
                For k = 0 To r - 1
                    tot = tot + Val(INV.Tables("INV").Rows(k).Item(i).ToString)
                Next

                If tot = 0 Then
                    st = "alter table NonSaleRegTempTem DROP COLUMN  " & INV.Tables("INV").Columns.Item(i).ColumnName

                    cmd = New OleDbCommand(st, cn)

                    cmd.ExecuteNonQuery()
                Else

                    a = a & ",?"
                    headValues.Add(INV.Tables("INV").Columns.Item(i).ColumnName)

                    colCount = colCount + 1

                End If

            Next


            m = ""
            While colCount < NONnoOfField
                m = ",?" & m
                headValues.Add("")
                colCount = colCount + 1
            End While


            a = a & m & ")"
            st = a
            cmd = New OleDbCommand(st, cn)
            For Each headValue As String In headValues
                cmd.Parameters.AddWithValue("?", headValue)
            Next
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from NonSaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            co.Text = r
            dg1.DataSource = INV
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Sub saleConsol2()
        Try
            Dim a As String
            Dim INV As DataSet
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from NonSaleRegHead"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "drop table SaleRegTempTem"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            a = ""

            a = "Select * into SaleRegTempTem from SaleRegTemp"

            cmd = New OleDbCommand(a, cn)

            cmd.ExecuteNonQuery()

            INV = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")
            a = "insert into NonSaleRegHead values(?"
            Dim headValues As New List(Of String)
            headValues.Add(period & "")
            Dim colCount As Integer = 0

            For i = 9 To INV.Tables("INV").Columns.Count - 1
                Dim tot As Double = 0
                For k = 0 To r - 1
                    tot = tot + Val(INV.Tables("INV").Rows(k).Item(i).ToString)
                Next

                If tot = 0 Then
                Else


                    a = a & ",?"
                    headValues.Add(INV.Tables("INV").Columns.Item(i).ColumnName)

                    colCount = colCount + 1

                End If

            Next
            Dim m As String = ""
            While colCount < NONnoOfField
                m = ",?" & m
                headValues.Add("")
                colCount = colCount + 1
            End While


            a = a & m & ")"
            st = a
            cmd = New OleDbCommand(st, cn)
            For Each headValue As String In headValues
                cmd.Parameters.AddWithValue("?", headValue)
            Next
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            co.Text = r
            dg1.DataSource = INV
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Sub saleSumm()

        Try
            Dim icount As Integer
            Dim r1 As Integer
            Dim INV, INV1 As DataSet
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from NonSaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            INV = New DataSet
            st = "select * from NonSaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            icount = INV.Tables("INV").Columns.Count
            Dim total(icount - 9) As Double

            INV1 = New DataSet
            st = "select distinct DealerCode  from NonSaleRegTempTem"
            adp = New OleDbDataAdapter(st, cn)
            r1 = adp.Fill(INV1, "INV")
            Dim pinc As String
            Dim price As String
            For p = 0 To r1 - 1

                Dim DealerCode As String = INV1.Tables("INV").Rows(p).Item(0).ToString

                pinc = ""
                price = ""

                For i = 9 To icount - 1
                    total(i - 9) = 0
                    INV = New DataSet
                    st = "select * from NonSaleRegTempTem where DealerCode=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", DealerCode)
                    r = adp.Fill(INV, "INV")
                    For k = 0 To r - 1

                        total(i - 9) = total(i - 9) + Val(INV.Tables("INV").Rows(k).Item(i).ToString)

                        pinc = INV.Tables("INV").Rows(k).Item(7).ToString
                        price = INV.Tables("INV").Rows(k).Item(1).ToString
                    Next

                Next

                Dim qq As String = "insert into NonSaleRegSumm values(?,?,?"
                For i = 0 To NONnoOfField - 1


                    If total.Length - 1 > i Then

                        If i Mod 2 = 1 Then
                            qq = qq & ",'" & Format(total(i), "0.00") & "'"
                        Else
                            qq = qq & ",'" & Format(Val(Format(total(i), "0.0000")), "0.00000") & "'"
                        End If
                    Else
                        qq = qq & ",'0'"

                    End If

                Next

                qq = qq & ")"
                cmd = New OleDbCommand(qq, cn)
                cmd.Parameters.AddWithValue("?", period & "")
                cmd.Parameters.AddWithValue("?", pinc)
                cmd.Parameters.AddWithValue("?", price)
                cmd.ExecuteNonQuery()
            Next
            INV = New DataSet
            st = "select * from NonSaleRegSumm order by DealerAddress"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            co.Text = r
            dg1.DataSource = INV
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Sub saleSummMonth()

        Try
            Dim icount As Integer
            Dim INV As DataSet
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from NonSaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)

            r = adp.Fill(INV, "INV")
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub

            End If
            Dim FDate As Date = INV.Tables("INV").Rows(0).Item(0).ToString
            Dim PREVmonth As Integer = FDate.Month
            Dim forMonth As String = smonth(PREVmonth) & FDate.Year

            icount = INV.Tables("INV").Columns.Count
            Dim total(icount - 9) As Double
            Dim pinc As String
            pinc = ""
            Dim price As String
            price = ""

            For p = 0 To r - 1

                Dim currDate As Date = INV.Tables("INV").Rows(p).Item(0).ToString
                Dim CURRmonth As Integer = currDate.Month

                If PREVmonth <> CURRmonth Or FDate.Year <> currDate.Year Then
                    Dim qq As String = "insert into NonSaleRegSumm values(?,?,?"

                    For i = 0 To NONnoOfField - 1


                        If total.Length - 1 > i Then
                            If i Mod 2 = 1 Then
                                qq = qq & ",'" & Format(total(i), "0.00") & "'"
                            Else
                                qq = qq & ",'" & Format(total(i), "0.000") & "'"
                            End If

                        Else
                            qq = qq & ",'0'"
                        End If
                    Next
                    qq = qq & ")"
                    cmd = New OleDbCommand(qq, cn)
                    cmd.Parameters.AddWithValue("?", period & "")
                    cmd.Parameters.AddWithValue("?", forMonth)
                    cmd.Parameters.AddWithValue("?", price)
                    cmd.ExecuteNonQuery()
                    For i = 9 To icount - 1
                        total(i - 9) = 0

                    Next

                End If

                For i = 9 To icount - 1

                    total(i - 9) = total(i - 9) + Val(INV.Tables("INV").Rows(p).Item(i).ToString)
                Next
                PREVmonth = CURRmonth
                FDate = currDate
                forMonth = smonth(PREVmonth) & currDate.Year

            Next

            Dim qq1 As String = "insert into NonSaleRegSumm values(?,?,?"

            For i = 0 To NONnoOfField - 1
                If total.Length - 1 > i Then

                    If i Mod 2 = 1 Then
                        qq1 = qq1 & ",'" & Format(total(i), "0.00") & "'"
                    Else
                        qq1 = qq1 & ",'" & Format(total(i), "0.000") & "'"
                    End If

                Else
                    qq1 = qq1 & ",'0'"
                End If
            Next
            qq1 = qq1 & ")"
            cmd = New OleDbCommand(qq1, cn)
            cmd.Parameters.AddWithValue("?", period & "")
            cmd.Parameters.AddWithValue("?", forMonth)
            cmd.Parameters.AddWithValue("?", price)
            cmd.ExecuteNonQuery()
            st = "update NonSaleRegSumm set DealerAddress=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from NonSaleRegSumm"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            co.Text = r
            dg1.DataSource = INV
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Sub saleSummDayByDay()

        Try
            Dim icount As Integer

            Dim INV As DataSet
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from NonSaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)

            r = adp.Fill(INV, "INV")
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub

            End If
            Dim FDATE As Date = INV.Tables("INV").Rows(0).Item(0).ToString

            icount = INV.Tables("INV").Columns.Count
            Dim total(icount - 9) As Double
            Dim pinc As String
            pinc = ""
            Dim price As String
            price = ""

            For p = 0 To r - 1

                Dim currDate As Date = INV.Tables("INV").Rows(p).Item(0).ToString


                If FDATE <> currDate Then
                    Dim qq As String = "insert into NonSaleRegSumm values(?,?,?"

                    For i = 0 To NONnoOfField - 1
                        If total.Length - 1 > i Then

                            If i Mod 2 = 1 Then
                                qq = qq & ",'" & Format(total(i), "0.00") & "'"
                            Else
                                qq = qq & ",'" & Format(total(i), "0.000") & "'"
                            End If
                        Else
                            qq = qq & ",'0'"
                        End If
                    Next
                    qq = qq & ")"
                    cmd = New OleDbCommand(qq, cn)
                    cmd.Parameters.AddWithValue("?", period & "")
                    cmd.Parameters.AddWithValue("?", CStr(FDATE))
                    cmd.Parameters.AddWithValue("?", price)
                    cmd.ExecuteNonQuery()
                    For i = 9 To icount - 1
                        total(i - 9) = 0

                    Next

                End If

                For i = 9 To icount - 1

                    total(i - 9) = total(i - 9) + Val(INV.Tables("INV").Rows(p).Item(i).ToString)
                Next
                FDATE = currDate

            Next

            Dim qq1 As String = "insert into NonSaleRegSumm values(?,?,?"

            For i = 0 To NONnoOfField - 1
                If total.Length - 1 > i Then

                    If i Mod 2 = 1 Then
                        qq1 = qq1 & ",'" & Format(total(i), "0.00") & "'"
                    Else
                        qq1 = qq1 & ",'" & Format(total(i), "0.000") & "'"
                    End If

                Else
                    qq1 = qq1 & ",'0'"
                End If
            Next
            qq1 = qq1 & ")"
            cmd = New OleDbCommand(qq1, cn)
            cmd.Parameters.AddWithValue("?", period & "")
            cmd.Parameters.AddWithValue("?", CStr(FDATE))
            cmd.Parameters.AddWithValue("?", price)
            cmd.ExecuteNonQuery()
            st = "update NonSaleRegSumm set DealerAddress=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            INV = New DataSet
            st = "select * from NonSaleRegSumm"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(INV, "INV")

            co.Text = r
            dg1.DataSource = INV
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub monthWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthWise.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Monthwise Summary Sale Register"

        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummMonth()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        Try
            type = "Nononeday"
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try
            Dim ds As New DataSet
            st = "select * from NonSaleRegSumm"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try

    End Sub

    Private Sub monthWisePr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthWisePr.Click

    End Sub

    Private Sub dayByDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayByDay.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day-wise Sale Register"

        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        Try
            type = "Nonsregister"
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try
            Dim ds As New DataSet
            st = "select * from NonSaleRegSumm order by cdate(DealerName)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try


    End Sub

    Private Sub PrintDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDay.Click

    End Sub

    Sub nonPdsSale()

    End Sub


    Private Sub dayTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayTotal.Click
        dp2.Text = dp1.Text
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day By Day Sale Register"
        createSaleRepoTable("")
        toS.Text = 0

        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")

        Try
            type = "oneday"
            Dim ds As New DataSet
            st = "select * from NonSaleRegSumm order by cdate(DealerName)"

            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try

    End Sub

    Private Sub dayTotalPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayTotalPrint.Click

    End Sub

    Private Sub Prin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prin.Click
        Dim p As New SaleReg_PRINT
        p.Show()
    End Sub

    Private Sub rd2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd2.CheckedChanged

    End Sub

    Private Sub rd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd2.Click

        Try

            st = "select i.Commodity,Sum(Qty) as TotQty,format(Rate,'0.00') as Unit_Rate,Unit,format(TotQty*Rate,'0.00') as Amount from nonMemoMaster m,nonMemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) and not (Commodity like 'AAY%' or Commodity like 'PHH%' or Commodity like 'RKSY%' or Commodity like 'SPHH%')  group by i.Commodity,Rate,Unit order by 1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim r As Integer
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + CDbl(ds.Tables("cha").Rows(i).Item(4).ToString)
            Next

            toS.Text = Format(tot, "0.00")
            If (r = 0) Then
                MsgBox("No Sale")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try


    End Sub

    Private Sub rd3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd3.CheckedChanged

    End Sub

    Private Sub rd1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd3.Click
        Try
            st = "select m.forMonth,m.forWeek,m.MemoNo,m.MemoDate,m.Dname,i.Commodity,i.Qty,format(i.Rate,'0.00') as Unit_Rate,i.Unit,format(i.Qty*i.Rate,'0.00') as Amount from nonMemoMaster m,nonMemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) order by 3"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim r As Integer
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + CDbl(ds.Tables("cha").Rows(i).Item(9).ToString)
            Next

            toS.Text = Format(tot, "0.00")
            If (r = 0) Then
                MsgBox("No Sale")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try

    End Sub

    Private Sub rdA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rdA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rdALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdALL.CheckedChanged

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from NonSaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select  Commodity,Unit,format(Sum(Qty),'0.000') as Quantity,format(Sum(Amount),'0.00') as TotalAmt from NonMemoMaster m,NonMemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) group by Commodity,unit order by 1"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + CDbl(ds1.Tables("cha").Rows(i).Item(3).ToString)
            Next

            toS.Text = Format(tot, "0.00")

            co.Text = r

            Dim k As String = "insert into NonSaleRegSumm(DealerName,DealerAddress,tQty1,tAmount1)"

            k = k & " select  Commodity,Unit,format(Sum(Qty),'0.000') as Quantity,format(Sum(Amount),'0.00') as TotalAmt from NonMemoMaster m,NonMemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) group by Commodity,unit order by 1"
            cmd = New OleDbCommand(k, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            period = dp1.Text + " To " + dp2.Text
            st = "update NonSaleRegSumm set DealerCode=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", period & "")
            cmd.ExecuteNonQuery()

            Try
                type = "ALLsale"

                Dim ds As New DataSet
                st = "select * from NonSaleRegSumm"
                stPrint = st
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(ds, "INV")

            Catch ex As Exception
                MsgBox("Empty No error." + ex.ToString)
            End Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub rdP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dnam_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As DataSet
            st = "select * from dealer where Dname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
            ds = New DataSet
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
            Else
                dcod.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub dealDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealDetail.Click
        Try
            st = "select m.forMonth,m.forWeek,m.MemoNo,m.MemoDate,m.Dname,i.Commodity,i.Qty,format(i.Rate,'0.00') as Unit_Rate,i.Unit,format(i.Qty*i.Rate,'0.00') as Amount from nonMemoMaster m,nonMemoItem i where m.MemoNo=i.MemoNo and cdate(m.MemoDate) between cdate(?) and cdate(?) and m.Dname=? order by 3"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text)
            Dim ds As New DataSet
            Dim r As Integer
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            For i = 0 To r - 1
                tot = tot + CDbl(ds.Tables("cha").Rows(i).Item(9).ToString)
            Next

            toS.Text = Format(tot, "0.00")
            If r = 0 Then
                MsgBox("No Sale")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try
    End Sub

    Private Sub dblo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"

        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()

        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub
End Class
