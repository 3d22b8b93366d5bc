Imports System.Data.OleDb

''' <summary>
''' Tools > Monthly Opening Balance Entry. Writes the CommoMonth rows (Commodity, 0, OpeningQty,
''' OpeningDate) of every Commo commodity for the chosen date, which StockReg's "Receipt and
''' Delivery of Month" matches as exact text with its start date.
''' </summary>
Public Class SetOpenMonth

    Private Sub SetOpenMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        shows_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists every Commo commodity with its stored opening quantity for the date (0 if none).
    ''' </summary>
    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        Try
            Dim dt As New DataTable("cha")
            dt.Columns.Add("Commodity", GetType(String))
            dt.Columns.Add("OpeningQty", GetType(Double))
            st = "select Commodity from Commo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            For i = 0 To r - 1
                Dim c As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                st = "select * from CommoMonth where Commodity=? and OpeningDate=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                Dim dsm As New DataSet
                Dim q As Double = 0
                If adp.Fill(dsm, "cha") > 0 Then q = Val(dsm.Tables("cha").Rows(0).Item(2).ToString)
                dt.Rows.Add(c, q)
            Next
            dt.Columns(0).ReadOnly = True
            dg1.DataSource = dt
            co.Text = r
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp1.ValueChanged
        shows_Click(sender, e)
    End Sub

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Dim dt As DataTable = TryCast(dg1.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MsgBox("No Commodity.")
            Exit Sub
        End If
        dg1.EndEdit()
        Dim n As Integer = 0
        Try
            cn.Open()
            For Each row As DataRow In dt.Rows
                Dim c As String = row.Item(0).ToString
                Dim q As Double = Val(row.Item(1).ToString)
                st = "select * from CommoMonth where Commodity=? and OpeningDate=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", c)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                ds1 = New DataSet
                If adp.Fill(ds1, "cha") = 0 Then
                    st = "insert into CommoMonth values(?,0,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", c)
                    cmd.Parameters.AddWithValue("?", q)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                Else
                    st = "update CommoMonth set OpeningQty=? where Commodity=? and OpeningDate=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", q)
                    cmd.Parameters.AddWithValue("?", c)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                End If
                cmd.ExecuteNonQuery()
                n = n + 1
            Next
            MsgBox(" Successfully Monthly Opening Balance Saved. No=" & n)
        Catch ex As Exception
            MsgBox("Monthly Opening Balance Not Saved." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
End Class
