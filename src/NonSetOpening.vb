Imports System.Data.OleDb

''' <summary>
''' Non-PDS > Set Opening Balance. Creates a non-PDS commodity: its NonCommo row (Commodity, Rate,
''' opening qty, opening date, Unit), its own 10-column table with the opening row, and the columns
''' NonSaleReg, NonSaleRegHead and NonSaleRegSumm need for it. For a commodity already created,
''' Save rewrites its NonCommo row and sets the Opening of the date's row.
''' </summary>
Public Class NonSetOpening

    ''' <summary>
    ''' Fills the commodity picker from NonCommo. st, adp, ds1 and r are shared by every method
    ''' here, and each query overwrites them. Nothing should rely on their contents after another
    ''' query has run.
    ''' </summary>
    Private Sub NonSetOpening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from NonCommo order by Commodity"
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
    ''' Fills rate, unit, date and opening quantity of a commodity already in NonCommo.
    ''' </summary>
    Sub showCommo(ByVal c As String)
        ' Column 1 is the rate, 4 the unit and 3 the opening date, which is stored as text. If no
        ' row matches, the method returns early and leaves the boxes as they were.
        Try
            st = "select * from NonCommo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then Exit Sub
            rate.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            unit.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            Dim d As String = ds1.Tables("cha").Rows(0).Item(3).ToString
            ' The stored date must have the form "dd-MM-yyyy". Any other form throws here, and the
            ' empty Catch ends the method before the quantity is read.
            sdat.Value = Date.ParseExact(d, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
            ' The commodity's own table is named after it, so the name is placed in brackets
            ' rather than bound as a parameter. SDate is matched against the same date text that
            ' was read from NonCommo.
            st = "select Opening from [" & c & "] where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", d)
            ds1 = New DataSet
            ' qty11 changes only when the opening row exists; otherwise it keeps whatever was
            ' shown before.
            If adp.Fill(ds1, "cha") > 0 Then qty11.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        showCommo(cnam.Text)
    End Sub

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Dim c As String = cnam.Text.Trim
        ' Or evaluates all four tests, and any one blank field stops the save before anything is
        ' written.
        If c = "" Or rate.Text = "" Or qty11.Text = "" Or unit.Text.Trim = "" Then
            MsgBox("Empty Commodity, Rate, Unit or Opening Quantity.")
            Exit Sub
        End If
        ' The name is checked before any SQL because it later goes, in brackets, into table and
        ' column names.
        If Not SetOpening.validName(c) Then
            MsgBox("Invalid Commodity Name. Use letters, digits and _ only.")
            Exit Sub
        End If
        Dim q, rt As Double
        Try
            ' CDbl reads the text with the current culture and throws on non-numeric input, which
            ' is caught below.
            q = CDbl(qty11.Text)
            rt = CDbl(rate.Text)
        Catch ex As Exception
            MsgBox("Invalid Rate or Quantity.")
            Exit Sub
        End Try
        ' The picker's displayed text is what gets stored. showCommo parses it back with
        ' "dd-MM-yyyy", so the picker's format must produce exactly that pattern.
        Dim dat As String = sdat.Text
        Try
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            If adp.Fill(ds1, "cha") > 0 Then
                MsgBox(c & " is a PDS Commodity. Use another name.")
                Exit Sub
            End If
            st = "select * from NonCommo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", c)
            ds1 = New DataSet
            ' r is the number of NonCommo rows that already have this name. Zero means a new
            ' commodity, so the code inserts and changes the schema; anything else means an update
            ' only.
            r = adp.Fill(ds1, "cha")
            ' The adapters above open and close the connection themselves. The command needs it
            ' open here, and the Finally closes it again even after the early Exit Sub.
            cn.Open()
            ' NonCommo: Commodity, Rate, opening quantity, opening date, Unit.
            ' A commodity already there is changed in its own row, so the order stays: the stock
            ' registers take every commodity's start from the first row.
            st = If(r = 0, "insert into NonCommo values(?,?,?,?,?)", "update NonCommo set Commodity=?, Rate=?, OpeningQty=?, OpeningDate=?, Unit=? where Commodity=?")
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", c)
            cmd.Parameters.AddWithValue("?", rt)
            cmd.Parameters.AddWithValue("?", q)
            cmd.Parameters.AddWithValue("?", dat)
            cmd.Parameters.AddWithValue("?", unit.Text.Trim)
            ' Parameters bind by position. The five values fill the first five placeholders of
            ' either statement, and this sixth one fills the update's where clause, so the order
            ' must match the SQL.
            If r <> 0 Then cmd.Parameters.AddWithValue("?", c)
            cmd.ExecuteNonQuery()
            ' The last argument is true only for a new commodity.
            SetOpening.openingRow(c, dat, q, r = 0)

            st = "select Commodity from NonCommo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Each commodity has a Qty and an Amount column, so the field count is twice the
            ' commodity count. For example, 5 commodities give 10.
            NONnoOfField = 2 * adp.Fill(ds1, "cha")
            ' Columns are added only on the first save. Saving an existing commodity again does
            ' not try to add the same columns a second time.
            If r = 0 Then
                SetOpening.addColumn("alter table NonSaleReg add column [" & c & "_Qty] number")
                SetOpening.addColumn("alter table NonSaleReg add column [" & c & "_Amount] number")
                SetOpening.widen("NonSaleRegHead", 1, NONnoOfField)
                SetOpening.widen("NonSaleRegSumm", 3, NONnoOfField)
            End If
            MsgBox(" Successfully Opening Balance Saved.")
        Catch ex As Exception
            MsgBox("Opening Balance Not Saved." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
        ' The picker and grid are reloaded whether or not the save succeeded.
        NonSetOpening_Load(sender, e)
        shows_Click(sender, e)
    End Sub

    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        Try
            st = "select * from NonCommo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            ' DataMember is needed because the source is a whole DataSet and the grid must be told
            ' which table to show.
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        ' A negative index is a header click. The last grid row is skipped; it is the blank
        ' new-row line when the grid allows adding rows.
        If e.RowIndex < 0 Or e.RowIndex >= dg1.RowCount - 1 Then Exit Sub
        ' Column 0 of the grid is Commodity, because the grid shows select * from NonCommo.
        cnam.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
        showCommo(cnam.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cnam.Text = ""
        rate.Text = ""
        unit.Text = ""
        ' The quantity is reset to "0" rather than blank, so the empty-field check in save_Click
        ' does not stop on it. The date picker is left unchanged.
        qty11.Text = "0"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
End Class
