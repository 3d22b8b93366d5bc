' Drives a memo-entry form with twelve numbered commodity rows, each built from controls named
' com, qt, rat, amt and un followed by the row number. Loading clears the rows, fills the
' commodity, dealer and remark lists over the OleDb connection cn, and builds an April-to-March
' month picker. Choosing a commodity in any row looks up its rate and unit by the number in that
' combo's name. The calculate button then turns quantity times rate into row amounts, a total and
' a count of filled rows. Every query reuses the shared st and adp fields, so each block sets both
' before filling.
Partial Public Class NonSeparMemo
    Inherits System.Windows.Forms.Form

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub BillDealer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Clearing runs first so the rows and the grid start blank before any list is loaded.
            makeEmpty()

            Dim ds As New DataSet
            Dim r0 As Integer

            Try
                st = "select * from NonCommo order by Commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds = New DataSet
                ' If Fill throws, r0 keeps its default of 0, so the loop below adds nothing and
                ' loading carries on.
                r0 = adp.Fill(ds, "cha")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            ' The same commodity names, in Commodity order, go into all twelve row combos and into
            ' cnam, so every row offers the same choices.
            For i = 0 To r0 - 1
                com1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com2.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com3.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com4.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com5.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com6.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com7.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com8.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com9.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com10.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com11.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                com12.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
                cnam.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

            cnew_Click(sender, e)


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

            Dim y, m As Integer
            ' Format returns text that is converted back to Integer. If today falls in February
            ' 2024, m is 2, which is less than 4, so y becomes 2023.
            y = Format(Now.Date.Year, "0000")
            m = Format(Now.Date.Month, "00")
            If m < 4 Then
                y = y - 1
            End If

            ' Indexes 1 to 9 are April to December and 10 to 12 are January to March, so the year
            ' steps up at 10. From February 2024 the list reads Apr.2023 through Dec.2023, then
            ' Jan.2024 through Mar.2024.
            For i = 1 To 12
                If i = 10 Then
                    y = y + 1
                End If
                cMon.Items.Add(mon(i) & y)
            Next

            Try
                Dim r3 As Integer
                st = "select * from dealer order by Dname"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds = New DataSet
                dg1.DataSource = ds
                r3 = adp.Fill(ds, "com")


                dcod.Items.Clear()
                dnam.Items.Clear()

                ' Column 0 fills dcod and column 2 fills dnam from the same row, so matching
                ' indexes in the two combos belong to the same dealer.
                For h As Integer = 0 To r3 - 1
                    dcod.Items.Add(ds.Tables("com").Rows(h).Item(0).ToString)
                    dnam.Items.Add(ds.Tables("com").Rows(h).Item(2).ToString)
                Next

                If r3 = 0 Then
                    dcod.Text = ""
                    dnam.Text = ""
                End If
            Catch ex As Exception
                MsgBox("Check Selection.")
            End Try

            Try
                st = "select distinct MemoRemark from NonMemoMaster order by MemoRemark"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                rema.Items.Clear()
                ' A single-space entry goes in first, so a blank remark can be picked ahead of the
                ' stored remarks.
                rema.Items.Add(" ")

                For i = 0 To r - 1
                    rema.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
                Next
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub idTy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    Public Sub makeEmpty()
        TOT.Text = ""
        co.Text = 0

        ' Rates are reset to "0" rather than blank, so an unused row multiplies to zero when
        ' calculating.
        For p = 1 To 12
            TableLayoutPanel1.Controls.Item("amt" & p).Text = ""
            TableLayoutPanel1.Controls.Item("rat" & p).Text = "0"
            TableLayoutPanel1.Controls.Item("com" & p).Text = ""
            TableLayoutPanel1.Controls.Item("un" & p).Text = ""
        Next

        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    Private Sub com7_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles com12.SelectedIndexChanged, com11.SelectedIndexChanged, com10.SelectedIndexChanged, com9.SelectedIndexChanged, com8.SelectedIndexChanged, com7.SelectedIndexChanged, com6.SelectedIndexChanged, com5.SelectedIndexChanged, com4.SelectedIndexChanged, com3.SelectedIndexChanged, com2.SelectedIndexChanged, com1.SelectedIndexChanged
        Try
            Dim st9 As String = sender.name
            ' Dropping the three-character prefix of the sender's name leaves the row number, so
            ' com7 gives "7" and the lookup writes to rat7 and un7.
            st9 = st9.Substring(3)

            st = "select * from NonCommo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CStr(sender.text))
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            ' Columns 1 and 4 of the first matching row fill the rate and unit boxes. If no row
            ' matches, Rows(0) throws and the error is shown in a message box.
            TableLayoutPanel1.Controls.Item("rat" & st9).Text = ds.Tables("cha").Rows(0).Item(1).ToString
            TableLayoutPanel1.Controls.Item("un" & st9).Text = ds.Tables("cha").Rows(0).Item(4).ToString
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub new_inv_Click(sender As Object, e As System.EventArgs) Handles new_inv.Click
        ' The picker is set to today's date directly, so no text is parsed.
        cdat.Value = Now.Date
        cnam.Text = ""
        qty0.Text = ""
        ' The header fields are reset here, and the row controls are then reset through
        ' cnew_Click.
        amt0.Text = 0
        rat0.Text = 0
        uni0.Text = ""

        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""

        TOT.Text = ""
        cnew_Click(sender, e)
    End Sub

    Private Sub calcu_Click(sender As Object, e As System.EventArgs) Handles calcu.Click
        SAVE.Visible = True

        Try
            For p = 1 To 12
                ' Val reads text that is blank or not numeric as 0. For example, qt "2.5" times
                ' rat "4" gives "10.00".
                TableLayoutPanel1.Controls.Item("amt" & p).Text = Format(Val(TableLayoutPanel1.Controls.Item("qt" & p).Text.ToString) * Val(TableLayoutPanel1.Controls.Item("rat" & p).Text.ToString), "0.00")
            Next

            Dim t As Double = 0
            For p = 1 To 12
                t = t + 0 + Val(TableLayoutPanel1.Controls.Item("amt" & p).Text)
            Next
            TOT.Text = Format(t, "0.00")

            Dim r As Integer = 0

            ' Rows whose amount is zero are blanked so they show as empty, and r counts only the
            ' rows that have a nonzero amount.
            For p = 1 To 12
                If Val(TableLayoutPanel1.Controls.Item("amt" & p).Text) = 0 Then
                    TableLayoutPanel1.Controls.Item("amt" & p).Text = ""

                Else
                    r = r + 1
                End If
            Next
            ' The count of filled rows shows in co. The grand total set above already includes
            ' every row, zero rows included, so the total is unchanged.
            co.Text = r
            SAVE.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
