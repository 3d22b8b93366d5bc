' Builds a per-memo sales register for the date range in dp1 and dp2 and shows it in dg1.
' Button7_Click recreates the work table SaleRegTemp, adding a quantity column and an "_Amount"
' column for each commodity sold in the range. It then inserts one row per memo and adds each memo
' item's quantity and amount into that memo's columns. It relies on the class's shared connection
' cn and the shared st, cmd, adp, ds1, r and dsDepo variables. QuoteColumn brackets every
' commodity-derived column name.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Try

            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Dropping the table fails when it does not exist yet, for example on the first run,
            ' so that error is ignored.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' Both date bounds are inclusive, and the comparison is made on the text of the two
            ' pickers.
            st = "select distinct Commodity from MemoItem where MemoNo in(select MemoNo from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))  order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")


            Dim st1 As String = ""
            Dim n As String
            Dim kh As String
            st1 = "CREATE TABLE SaleRegTemp(DealerCode text,DealerName text, DealerAddress text,IndentNoDate text,MonthWeek text, Truck text,Block text,MemoDate text,MemoNo NUMBER"
            ' Each commodity adds two columns. For example, "Rice" gives [Rice] and [Rice_Amount].
            For i = 0 To r - 1
                n = ds1.Tables("cha").Rows(i)(0).ToString()
                kh = ds1.Tables("cha").Rows(i)(0).ToString() & "_Amount"
                st1 = st1 & ", " & QuoteColumn(n) & " NUMBER, " & QuoteColumn(kh) & " NUMBER "
            Next
            st1 = st1 & ")"
            cmd = New OleDbCommand(st1, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(DealerCode,DealerName,DealerAddress,IndentNoDate,MonthWeek,Truck,Block,MemoDate,MemoNo) "
            ' Month and week are joined with a comma into MonthWeek. The commodity columns start
            ' as NULL.
            st = st & "select  DealerCode,Dname,Daddress,IndentNoDate,forMonth&','&forWeek,Truck,Block,MemoDate,MemoNo from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),MemoNo"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from MemoMaster where cdate(MemoDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(MemoDate),MemoNo"

            adp = New OleDbDataAdapter(st, cn)
            Dim dsMemo As DataSet
            dsMemo = New DataSet
            Dim memoCount As Integer
            memoCount = adp.Fill(dsMemo, "cha")
            For i = 0 To memoCount - 1
                Dim g As String
                g = dsMemo.Tables("cha").Rows(i)(0).ToString()
                st = "select  Commodity,Qty as Quantity,Rate,Amount from MemoItem where MemoNo=?"
                adp = New OleDbDataAdapter(st, cn)
                ' The first column of each MemoMaster row is the value matched against
                ' MemoItem.MemoNo.
                adp.SelectCommand.Parameters.AddWithValue("@MemoNo", dsMemo.Tables("cha").Rows(i)(0))
                dsDepo = New DataSet
                Dim r1 As Integer
                r1 = adp.Fill(dsDepo, "cha")
                Dim n2 As String
                Dim l As String
                Dim qty As Double


                For k = 0 To r1 - 1
                    n = dsDepo.Tables("cha").Rows(k)(0).ToString()


                    n2 = dsDepo.Tables("cha").Rows(k)(1).ToString()
                    ' The amount is read as a number in the machine's culture; a non-numeric amount
                    ' becomes 0. It is then fixed to two decimals, e.g. 1250.5 gives "1250.50".
                    l = Format(If(IsNumeric(dsDepo.Tables("cha").Rows(k)(3)), CDbl(dsDepo.Tables("cha").Rows(k)(3)), 0), "0.00")

                    ' The quantity text is converted to Double here. Non-numeric text throws, and
                    ' the outer handler catches it.
                    qty = n2
                    ' If a memo lists the same commodity twice, the later row is added to the
                    ' earlier one.
                    st = "Update SaleRegTemp set " & QuoteColumn(n) & "=IIf(" & QuoteColumn(n) & " Is Null,0," & QuoteColumn(n) & ")+?," & QuoteColumn(n & "_Amount") & "=IIf(" & QuoteColumn(n & "_Amount") & " Is Null,0," & QuoteColumn(n & "_Amount") & ")+? where MemoNo=?"


                    cmd = New OleDbCommand(st, cn)
                    ' OleDb binds "?" placeholders by position, so quantity, amount and MemoNo
                    ' must be added in this order.
                    cmd.Parameters.AddWithValue("@Qty", qty)
                    cmd.Parameters.AddWithValue("@Amount", CDbl(l))
                    cmd.Parameters.AddWithValue("@MemoNo", dsMemo.Tables("cha").Rows(i)(0))
                    cmd.ExecuteNonQuery()
                Next
            Next

            toS.Text = 0

        Catch ex As Exception
            ' Any failure in the build step ends up here. The grid below still shows whatever
            ' SaleRegTemp holds.
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        Me.detail.Enabled = True
        Try


            ' cn was closed above. The adapter opens and closes a closed connection by itself
            ' while filling.
            st = "select * from SaleRegTemp order by MemoNo"

            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' co shows the number of memo rows loaded.
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a commodity name in brackets so it can be used as a column name, for example "Rice"
    ''' becomes "[Rice]". A name containing a bracket, dot, "!" or backtick is rejected with an
    ''' exception instead.
    ''' </summary>
    Private Shared Function QuoteColumn(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c, "."c, "!"c, "`"c}) >= 0 Then
            Throw New ArgumentException("Invalid column name: " & name)
        End If
        Return "[" & name & "]"
    End Function


End Class
