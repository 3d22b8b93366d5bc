Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

#Region "   Month List    "
    ''' <summary>
    ''' Fills on every click, so the list follows the current week, month and block. If any of the
    ''' three is blank, all commodities are listed; otherwise only those already in MemoAdvItem for
    ''' that week, month and block.
    ''' </summary>
    Private Sub cnam1_Click(sender As System.Object, e As System.EventArgs) Handles cnam1.Click
        Dim ds As DataSet
        Dim cnt As Integer
        If cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "" Then
            st = "select * from commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
        Else
            st = "select distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' OLE DB parameters are bound by position, so they must be added in the order forWeek,
            ' forMonth, Block.
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
        End If
        ds = New DataSet
        cnt = adp.Fill(ds, "cha")
        ' Cleared before the refill so repeated clicks do not duplicate entries.
        cnam1.Items.Clear()
        For i = 0 To cnt - 1
            cnam1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
#End Region
    Private Sub cnam1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cnam1.SelectedIndexChanged
    End Sub
    Private Sub rat5_TextChanged(sender As System.Object, e As System.EventArgs) Handles rat5.TextChanged
    End Sub
    Private Sub amt1_TextChanged(sender As System.Object, e As System.EventArgs) Handles amt1.TextChanged
    End Sub
    ''' <summary>
    ''' Rebuilt on every click from the distinct dealer blocks.
    ''' </summary>
    Private Sub dblo_Click(sender As System.Object, e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub dblo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles dblo.SelectedIndexChanged
    End Sub
End Class
