Imports System.Data.OleDb

''' <summary>
''' Tools > Opening Balance Entry. Creates a PDS commodity: its Commo row (Commodity, Rate, opening
''' qty, opening date), its own 10-column table with the opening row, its CommoYear row and the
''' columns SaleReg, checkReg, SaleRegHead and SaleRegSumm need for it. For a commodity already
''' created, Save rewrites its Commo row and sets the Opening of the date's row.
''' </summary>
Public Class SetOpening

    ''' <summary>
    ''' The name becomes a table name and part of column names, so only letters, digits and _.
    ''' </summary>
    Friend Shared Function validName(ByVal name As String) As Boolean
        If name = "" Then Return False
        For Each ch As Char In name
            If Not (Char.IsLetterOrDigit(ch) Or ch = "_"c) Then Return False
        Next
        Return True
    End Function

    Private Sub SetOpening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from Commo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cnam.Items.Clear()
            For i = 0 To r - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills rate, date and opening quantity of a commodity already in Commo.
    ''' </summary>
    Sub showCommo(ByVal c As String)
        Try
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then Exit Sub
            rate.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            Dim d As String = ds1.Tables("cha").Rows(0).Item(3).ToString
            sdat.Value = Date.ParseExact(d, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
            st = "select Opening from [" & c & "] where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", d)
            ds1 = New DataSet
            If adp.Fill(ds1, "cha") > 0 Then qty11.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        showCommo(cnam.Text)
    End Sub

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Dim c As String = cnam.Text.Trim
        If c = "" Or rate.Text = "" Or qty11.Text = "" Then
            MsgBox("Empty Commodity, Rate or Opening Quantity.")
            Exit Sub
        End If
        If Not validName(c) Then
            MsgBox("Invalid Commodity Name. Use letters, digits and _ only.")
            Exit Sub
        End If
        Dim q, rt As Double
        Try
            q = CDbl(qty11.Text)
            rt = CDbl(rate.Text)
        Catch ex As Exception
            MsgBox("Invalid Rate or Quantity.")
            Exit Sub
        End Try
        Dim dat As String = sdat.Text
        Try
            st = "select * from NonCommo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            If adp.Fill(ds1, "cha") > 0 Then
                MsgBox(c & " is a Non-PDS Commodity. Use another name.")
                Exit Sub
            End If
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cn.Open()
            ' Commo: Commodity, Rate, opening quantity, opening date.
            ' A commodity already there is changed in its own row, so the order stays: the stock
            ' registers take every commodity's start from the first row.
            st = If(r = 0, "insert into Commo values(?,?,?,?)", "update Commo set Commodity=?, Rate=?, OpeningQty=?, OpeningDate=? where Commodity=?")
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", c)
            cmd.Parameters.AddWithValue("?", rt)
            cmd.Parameters.AddWithValue("?", q)
            cmd.Parameters.AddWithValue("?", dat)
            If r <> 0 Then cmd.Parameters.AddWithValue("?", c)
            cmd.ExecuteNonQuery()
            openingRow(c, dat, q, r = 0)

            st = "select Commodity from Commo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            noOfField = 2 * adp.Fill(ds1, "cha")
            If r = 0 Then
                addColumn("alter table SaleReg add column [" & c & "_Qty] number")
                addColumn("alter table SaleReg add column [" & c & "_Amount] number")
                addColumn("alter table checkReg add column [" & c & "] text")
                widen("SaleRegHead", 1, noOfField)
                widen("SaleRegSumm", 3, noOfField)
            End If
            MsgBox(" Successfully Opening Balance Saved.")
            ' CommoYear (Commodity, 0, OpeningQty, OpeningDate), as CommoMonth: the opening of
            ' StockReg's "Monthly Based Yearly Stock".
            Try
                st = "delete from CommoYear where Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", c)
                cmd.ExecuteNonQuery()
                st = "insert into CommoYear values(?,0,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", c)
                cmd.Parameters.AddWithValue("?", q)
                cmd.Parameters.AddWithValue("?", dat)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Yearly Opening Balance Not Saved." & Environment.NewLine & ex.ToString)
            End Try
        Catch ex As Exception
            MsgBox("Opening Balance Not Saved." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
        SetOpening_Load(sender, e)
        shows_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Creates a new commodity's own daily table (one kept from before keeps its rows) and writes
    ''' q as the Opening of day dat. NonSetOpening uses it too. cn must be open.
    ''' </summary>
    Friend Shared Sub openingRow(ByVal c As String, ByVal dat As String, ByVal q As Double, ByVal isNew As Boolean)
        If isNew Then
            Try
                st = "CREATE TABLE [" & c & "](SDate Text, Opening Number, Received Number, Sale Number, Shortage Number, Closing Number, InTransfer Number, FromCommo Text, OutTransfer Number, ToCommo Text)"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        st = "select * from [" & c & "] where SDate=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dat)
        Dim d As New DataSet
        If adp.Fill(d, "cha") = 0 Then
            st = "insert into [" & c & "] values(?,?,0,0,0,0,0,'',0,'')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dat)
            cmd.Parameters.AddWithValue("?", q)
        Else
            st = "update [" & c & "] set Opening=? where SDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", q)
            cmd.Parameters.AddWithValue("?", dat)
        End If
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' An existing column fails to add; that error is ignored.
    ''' </summary>
    Friend Shared Sub addColumn(ByVal sql As String)
        Try
            cmd = New OleDbCommand(sql, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds text columns to tbl until it holds fixedCols + width columns (width: noOfField, or
    ''' NONnoOfField for the Non-PDS tables), named as NonSaleRegSumm names its own (tQty1, tAmount1, ...).
    ''' </summary>
    Friend Shared Sub widen(ByVal tbl As String, ByVal fixedCols As Integer, ByVal width As Integer)
        Try
            Dim dsw As New DataSet
            adp = New OleDbDataAdapter("select * from " & tbl & " where 1=0", cn)
            adp.Fill(dsw, "cha")
            For k As Integer = dsw.Tables("cha").Columns.Count To fixedCols + width - 1
                Dim v As Integer = k - fixedCols
                Dim n As String = IIf(v Mod 2 = 0, "tQty", "tAmount") & (v \ 2 + 1)
                addColumn("alter table " & tbl & " add column [" & n & "] text")
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        Try
            st = "select * from Commo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        If e.RowIndex < 0 Or e.RowIndex >= dg1.RowCount - 1 Then Exit Sub
        cnam.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
        showCommo(cnam.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cnam.Text = ""
        rate.Text = ""
        qty11.Text = "0"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
End Class
