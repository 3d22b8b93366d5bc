' Opens the cash memo form and works out its twelve item lines. On load, a date check may show a
' notice or end the process; otherwise fillLists builds the month, number-word, commodity and
' dealer lists, empties MemoItemTem and looks up each line's rate in Commo. calcu_Click_1 calls
' every amtN_Click to store quantities in q1–q12 and write amounts, then totals amounts,
' quantities, four quantity groups and per-line converted quantities. fun and nct only append
' words to the shared field w, so w must be emptied before each new number.
Imports System.Data.OleDb.OleDbCommand
Imports System.Data.OleDb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    Private Sub Cashmemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim yy, yyy, yyyy As String
        Dim days As Long
        ' Year, month and day are zero-padded and joined as text into one yyyymmdd-style number,
        ' so a later day always gives a larger value; for example month 3, day 7 ends in "0307".
        yy = Format(Now.Year, "0000")
        yyy = Format(Now.Month, "00")
        yyyy = Format(Now.Day, "00")
        days = yy + yyy + yyyy
        Dim a As Developer

        ' The later threshold must be tested first; if the ElseIf came first it would also catch
        ' days past expiry and the process would never exit.
        If days >= 20260401 Then
            a = New Developer()
            a.mes.Text = "Software Has Been Expired. Renew Immediately."
            a.ShowDialog()
            ' Environment.Exit ends the whole process once the dialog is closed, so fillLists is
            ' never reached in this branch.
            Environment.Exit(0)
        ElseIf days >= 20260301 Then
            a = New Developer()
            a.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            a.ShowDialog()

        End If
        Call fillLists(sender, e)
    End Sub

    ''' <summary>
    ''' The rest of Load, after the expiry check: numbering, months, number words, lists and rates.
    ''' </summary>
    Friend Sub fillLists(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call new_inv_Click(sender, e)
        Call initItem()
        bYear.Text = busi.Text
        ' mon is filled in financial-year order starting with April, so index 10 is January; the
        ' year change in the loop below relies on that position.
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

        Dim month, year As Integer
        ' Before April the financial year began in the previous calendar year. For example, in
        ' February of year Y the labels run "Apr.Y-1" to "Dec.Y-1", then from i = 10 they become
        ' "Jan.Y", "Feb.Y" and "Mar.Y".
        year = Format(Now.Date.Year(), "0000")
        month = Format(Now.Date.Month(), "00")
        If month < 4 Then
            year = year - 1
        End If
        For i = 1 To 12
            If i = 10 Then
                year = year + 1
            End If
            cMon.Items.Add(mon(i) & year)
        Next
        ' Each word starts with a space so that appended words stay separated. Only indices 1 to 9
        ' are set. Ten is t(1), and teen covers 11 to 19.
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

            st = "select * from commo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            Dim a1 As New DataSet
            Dim spon As Integer
            ' Fill returns the number of rows it loaded, which bounds the loop. The first column
            ' of each row goes into both cnam and cnam1.
            spon = adp.Fill(a1, "cha")
            cnam.Items.Clear()
            cnam1.Items.Clear()
            For i = 0 To spon - 1
                cnam.Items.Add(a1.Tables("cha").Rows(i).Item(0).ToString)
                cnam1.Items.Add(a1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select * from dealer order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            dg1.DataSource = ds1
            ' The dealer table is bound to dg1, and its first column fills dcod. r keeps the row
            ' count.
            r = adp.Fill(ds1, "com")
            dcod.Items.Clear()
            For i = 0 To r - 1
                dcod.Items.Add(ds1.Tables("com").Rows(i).Item(0).ToString)
            Next
            ' ExecuteNonQuery needs an open connection, while the data adapters above open and
            ' close it themselves. Every load deletes all rows of MemoItemTem.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MemoItemTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For p = 1 To 12
                Dim c As String
                c = TableLayoutPanel1.Controls("com" & p).Text
                ' A new DataSet for each line makes Rows(0) this line's commodity. OleDb binds "?"
                ' parameters by position, so the parameter name has no effect.
                ds1 = New DataSet
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", c)
                adp.Fill(ds1, "com")
                Dim rate As String

                ' A line whose commodity is not in Commo is skipped, and later lines still get
                ' their rates.
                If ds1.Tables("com").Rows.Count = 0 Then Continue For
                ' The rate is the row's second column. Val gives 0 for text that is not a number,
                ' and "12.5" becomes "12.50".
                rate = Format(Val(ds1.Tables("com").Rows(0).Item(1).ToString), "0.00")

                TableLayoutPanel1.Controls("rat" & p).Text = rate

            Next
        Catch ex As Exception
            ' Any failure shows the exception and skips the remaining steps, while Finally still
            ' closes the connection.
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' fun appends words for 1 to 99; Int(n / 10) takes the tens digit. For example, 15 gives "
    ''' Fifteen" and 10 gives " Ten" through the Mod 10 branch. 47 gives t(4) &amp; " " &amp; u(7),
    ''' which is " Fourty  Seven".
    ''' </summary>
    Sub fun(ByVal n As Integer)
        If n > 10 And n < 20 Then
            w += teen(n Mod 10)
        ElseIf n > 0 And n < 10 Then
            w += u(n)
        ElseIf n Mod 10 = 0 Then
            w += t(Int(n / 10))
        Else
            w += t(Int(n / 10)) + " " + u(n Mod 10)
        End If
    End Sub
    ''' <summary>
    ''' nct splits n in Indian grouping (crore = 10,000,000, lac = 100,000, then thousand and
    ''' hundred) and calls fun once per group. For example, 1234567 gives fun(12) " Lac ", then
    ''' fun(34) " Thousand ", then fun(5) " Hundred ", then fun(67).
    ''' </summary>
    Sub nct(ByVal n As Integer)
        If n > 9999999 And n < 1000000000 Then
            Call fun(Int(n / 10000000))
            w += " Crore "
            n = n Mod 10000000
        End If
        If n > 99999 And n < 10000000 Then
            Call fun(Int(n / 100000))
            w += " Lac "
            n = n Mod 100000
        End If
        If n > 999 And n < 100000 Then
            Call fun(Int(n / 1000))
            w += " Thousand "
            n = n Mod 1000
        End If
        If n > 99 And n < 1000 Then
            Call fun(Int(n / 100))
            w += " Hundred "
            n = n Mod 100
        End If
        If n <> 0 Then
            Call fun(n)
        End If
    End Sub

    Private Sub calcu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcu.Click
        Try
            ' Each amtN_Click call below sets its own qN again, and the totals further down read
            ' all twelve values.
            q1 = 0
            q2 = 0
            q3 = 0
            q4 = 0
            q5 = 0
            q6 = 0
            q7 = 0
            q8 = 0
            q9 = 0
            q10 = 0
            q11 = 0
            q12 = 0
            Call amt1_Click(sender, e)
            Call amt2_Click(sender, e)
            Call amt3_Click(sender, e)
            Call amt4_Click(sender, e)
            Call amt5_Click(sender, e)
            Call amt6_Click(sender, e)
            Call amt7_Click(sender, e)
            Call amt8_Click(sender, e)
            Call amt9_Click(sender, e)
            Call amt10_Click(sender, e)
            Call amt11_Click(sender, e)
            Call amt12_Click(sender, e)
            ' Adding a text box to the number 0 makes VB convert the text to a number. Joining
            ' amt1.Text + amt2.Text directly would concatenate the strings instead.
            TOT.Text = Format(0 + amt1.Text + 0 + amt2.Text + 0 + amt3.Text + 0 + amt4.Text + 0 + amt5.Text + 0 + amt6.Text + 0 + amt7.Text + 0 + amt8.Text + 0 + amt9.Text + 0 + amt10.Text + 0 + amt11.Text + 0 + amt12.Text, "0.00")
            SAVE.Visible = True
            Dim db As Double
            db = q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12
            Dim d As String
            d = Format(db, "0.00000")
            totqty21.Text = d
            Dim db1, db2, db3, db4 As Double
            db1 = q2 + q6
            db2 = q1 + q5 + q9 + q11
            db3 = q4 + q8
            db4 = q3 + q7 + q10 + q12

            toA.Text = Format(db1, "0.00000")
            toR.Text = Format(db2, "0.00000")
            toS.Text = Format(db3, "0.00000")
            toW.Text = Format(db4, "0.00000")
            ' Each group total is divided by 0.494 for toA and by 0.5 for the others. Math.Round
            ' rounds halves to even, so 2.47 / 0.494 gives 5, while 1.25 / 0.5 = 2.5 gives 2.
            toA.Text = toA.Text & " (B/s:" & Math.Round(db1 / 0.494) & ")"
            toR.Text = toR.Text & " (B/s:" & Math.Round(db2 / 0.5) & ")"
            toS.Text = toS.Text & " (B/s:" & Math.Round(db3 / 0.5) & ")"
            toW.Text = toW.Text & " (B/s:" & Math.Round(db4 / 0.5) & ")"

            Dim _c As String
            Dim _q As Double

            For p = 1 To 12
                If TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text <> "" Then
                    _q = TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text
                    _c = TableLayoutPanel1.Controls("com" & p).Text
                    ' Contains is case-sensitive, and only names containing "ATTA" use 0.494. For
                    ' example, 0.988 of such an item gives "2.00".
                    If (_c.Contains("ATTA")) Then
                        TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = Format(_q / 0.494, "0.00")
                    Else
                        TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = Format(_q / 0.5, "0.00")

                    End If
                End If
            Next
        Catch ex As Exception
            ' A non-numeric quantity or rate lands here and skips every later step, including
            ' making SAVE visible if the error comes before it.
            MsgBox("Data error::" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A blank quantity counts as 0, and any other text is converted to Double. q1 keeps the
    ''' quantity for calcu_Click_1's totals. The amount is quantity times rat1, so 2.5 and "40.00"
    ''' give "100.00".
    ''' </summary>
    Private Sub amt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt1.Click
        Dim ua, ub As Double
        ua = IIf(qty21.Text = "", 0, qty21.Text)
        q1 = ua
        amt1.Text = Format(q1 * rat1.Text, "0.00")
    End Sub
    Private Sub amt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt2.Click
        Dim ua, ub As Double
        ua = IIf(qty22.Text = "", 0, qty22.Text)
        q2 = ua
        amt2.Text = Format(q2 * rat2.Text, "0.00")
    End Sub
    Private Sub amt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt3.Click
        Dim ua, ub As Double
        ua = IIf(qty23.Text = "", 0, qty23.Text)
        q3 = ua
        amt3.Text = Format(q3 * rat3.Text, "0.00")
    End Sub
    Private Sub amt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt4.Click
        Dim ua, ub As Double
        ua = IIf(qty24.Text = "", 0, qty24.Text)
        q4 = ua
        amt4.Text = Format(q4 * rat4.Text, "0.00")

    End Sub
    Private Sub amt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt5.Click
        Dim ua, ub As Double
        ua = IIf(qty25.Text = "", 0, qty25.Text)
        q5 = ua
        amt5.Text = Format(q5 * rat5.Text, "0.00")

    End Sub
    Private Sub amt6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt6.Click
        Dim ua, ub As Double
        ua = IIf(qty26.Text = "", 0, qty26.Text)
        q6 = ua
        amt6.Text = Format(q6 * rat6.Text, "0.00")
    End Sub
    Private Sub amt7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt7.Click
        Dim ua, ub As Double
        ua = IIf(qty27.Text = "", 0, qty27.Text)
        q7 = ua
        amt7.Text = Format(q7 * rat7.Text, "0.00")
    End Sub

    Private Sub amt8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt8.Click
        Dim ua, ub As Double
        ua = IIf(qty28.Text = "", 0, qty28.Text)
        q8 = ua
        amt8.Text = Format(q8 * rat8.Text, "0.00")
    End Sub


    Private Sub amt9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt9.Click
        Dim ua, ub As Double
        ua = IIf(qty29.Text = "", 0, qty29.Text)
        q9 = ua
        amt9.Text = Format(q9 * rat9.Text, "0.00")
    End Sub
    Private Sub amt10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt10.Click
        Dim ua, ub As Double
        ua = IIf(qty210.Text = "", 0, qty210.Text)
        q10 = ua
        amt10.Text = Format(q10 * rat10.Text, "0.00")
    End Sub
    Private Sub amt11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt11.Click
        Dim ua, ub As Double
        ua = IIf(qty211.Text = "", 0, qty211.Text)
        q11 = ua
        amt11.Text = Format(q11 * rat11.Text, "0.00")
    End Sub
    Private Sub amt12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt12.Click
        Dim ua, ub As Double
        ua = IIf(qty212.Text = "", 0, qty212.Text)
        q12 = ua
        amt12.Text = Format(q12 * rat12.Text, "0.00")
    End Sub

End Class
