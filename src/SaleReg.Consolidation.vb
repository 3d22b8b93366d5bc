' Rebuilds a sales register from SaleRegTemp and then derives consolidated and summarised views of
' it, all through the shared connection cn and the shared fields st, cmd, adp and r. saleRegCreate
' fills SaleReg with nine fixed columns, followed by a Qty/Amount column pair for each commodity
' in commo. saleConsol or saleConsol2 copies the data into SaleRegTempTem, drops commodity pairs
' whose totals are zero, and writes the remaining column names as one header row into SaleRegHead.
' saleSumm, saleSummMonth and saleSummDayByDay then total SaleRegTempTem per dealer and memo, per
' month or per day into SaleRegSumm, padding each row to noOfField values. Each method shows its
' result in dg1, puts the row count in co, and closes cn in its Finally block.
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one INSERT … SELECT whose target and source column lists are generated from the same
    ''' commodity rows, so the two lists always have the same length and order.
    ''' </summary>
    Public Sub saleRegCreate()
        Try
            Dim s As String
            Dim s1 As String
            Dim s2 As String
            Dim s3 As String
            Dim s4 As String
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' SaleReg is cleared first, so each run fully replaces its contents rather than
            ' appending to them.
            st = "delete from SaleReg"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' For commodities A and B, the two loops add ",A_Qty,A_Amount,B_Qty,B_Amount" after
            ' the nine fixed columns, which puts every Qty column at an odd index from 9 onward.
            ' If commo is empty, only the fixed columns are copied.
            s = "insert into SaleReg(MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,TrackNo,NoOfHead,DealerName,DealerAddress"
            For i = 0 To r - 1
                s2 = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                s1 = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                s &= "," & s2 & "," & s1
            Next
            ' Columns are matched by position, so the source column Truck fills the target column
            ' TrackNo.
            s &= ") select MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,Truck,NoOfHead,DealerName,DealerAddress"
            For i = 0 To r - 1
                s4 = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                s3 = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                s &= "," & s4 & "," & s3
            Next
            s &= " from SaleRegTemp"
            cmd = New OleDb.OleDbCommand(s, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Reads from SaleReg, so saleRegCreate must have run first. SaleRegTempTem is recreated here
    ''' and is what every summary method reads.
    ''' </summary>
    Public Sub saleConsol()
        Dim s As String
        Dim ds As DataSet
        Dim st1 As String
        Dim ncomm As Integer
        Dim colTotal As Double
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegHead"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' A failed drop is ignored, so the copy still runs when SaleRegTempTem does not exist
            ' yet.
            Try
                st = "drop table SaleRegTempTem"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            s = ""
            s = "Select * into SaleRegTempTem from SaleReg"
            cmd = New OleDb.OleDbCommand(s, cn)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This block runs even if the first block failed. The first block has no Finally, so cn is
        ' still open here.
        Try
            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            st1 = "insert into SaleRegHead values('" & period
            ncomm = 0
            ' Column indexes come from the DataSet loaded before any ALTER runs. Dropping table
            ' columns therefore never shifts the indexes used in this loop.
            For i = 9 To ds.Tables("INV").Columns.Count - 1
                colTotal = 0
                For k = 0 To r - 1
                    colTotal += Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                Next
                ' A zero-total Qty column (odd index) is dropped together with the Amount column
                ' after it. An Amount column is never dropped on its own. For example, with A_Qty
                ' at 9 summing to 0, columns 9 and 10 are dropped and the loop continues at 11.
                If colTotal = 0 And i Mod 2 = 1 Then
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i).ColumnName
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i + 1).ColumnName
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' Changing the For variable skips the Amount column that has just been
                    ' dropped.
                    i += 1
                Else
                    ' When a Qty column is kept, this branch also runs for its Amount column on
                    ' the next pass, so both names reach the header.
                    st1 &= "','" & ds.Tables("INV").Columns(i).ColumnName
                    ncomm += 1
                End If
            Next
            s = ""
            ' Pads the header with empty values until it holds period plus noOfField values. If
            ' more than noOfField names were added, no padding is done.
            While ncomm < noOfField
                s &= "','"
                ncomm += 1
            End While
            st1 &= s & "')"
            st = st1
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as saleConsol, but it copies from SaleRegTemp and judges each pair only by the
    ''' total of its first column.
    ''' </summary>
    Public Sub saleConsol2()
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegHead"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' This drop is not wrapped in its own Try. If SaleRegTempTem is missing, control jumps
            ' to the Catch and nothing else runs.
            st = "drop table SaleRegTempTem"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim s As String = ""
            s = "Select * into SaleRegTempTem from SaleRegTemp"

            cmd = New OleDb.OleDbCommand(s, cn)
            cmd.ExecuteNonQuery()

            Dim colTotal As Double
            Dim ds As New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            Dim st1 As String = "insert into SaleRegHead values('" & period

            Dim ncomm As Integer = 0
            ' Steps two columns at a time and reads Columns(i + 1), so it needs an even number of
            ' columns after the ninth.
            For i = 9 To ds.Tables("INV").Columns.Count - 1 Step 2
                colTotal = 0
                For k = 0 To r - 1
                    colTotal += Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                Next
                If colTotal = 0 Then
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i).ColumnName
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i + 1).ColumnName
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Else
                    st1 &= "','" & ds.Tables("INV").Columns(i).ColumnName
                    ncomm += 1
                    st1 &= "','" & ds.Tables("INV").Columns(i + 1).ColumnName
                    ncomm += 1
                End If
            Next

            s = ""
            While ncomm < noOfField
                s &= "','"
                ncomm += 1
            End While
            st1 &= s & "')"
            st = st1
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one summary row per row of SaleRegTempTem. Its totals cover every row that shares
    ''' that row's DealerCode and MemoNo, so two rows with the same pair produce two identical
    ''' summary rows.
    ''' </summary>
    Public Sub saleSumm()
        Dim ds As DataSet
        Dim ds1 As DataSet
        Dim d7, partyCode, st1, stIns As String
        Dim tot() As Double
        Dim n, tno As Integer
        Dim t As Integer
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegSumm"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")

            n = ds.Tables("INV").Columns.Count
            ' The upper bound n - 9 gives n - 8 slots. Only indexes 0 to n - 10 are filled, one
            ' for each column from index 9 up.
            ReDim tot(n - 9)
            ds1 = New DataSet
            st = "select * from SaleRegTempTem"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            t = adp.Fill(ds1, "INV")
            ' The first query is used only for its column count. This second, unordered query
            ' supplies the dealer and memo pairs.
            For p = 0 To t - 1
                partyCode = ds1.Tables("INV").Rows(p).Item(2).ToString
                tno = CInt(ds1.Tables("INV").Rows(p).Item(1).ToString)
                d7 = ""
                st1 = ""
                For i = 9 To n - 1
                    tot(i - 9) = 0
                    ds = New DataSet
                    ' The same filtered query is repeated for every column, so each row issues n -
                    ' 9 queries.
                    st = "select * from SaleRegTempTem where DealerCode=? and MemoNo=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@DealerCode", partyCode)
                    adp.SelectCommand.Parameters.AddWithValue("@MemoNo", tno)
                    r = adp.Fill(ds, "INV")
                    For k = 0 To r - 1
                        tot(i - 9) += Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                        ' Column 7 is DealerName and column 1 is MemoNo, so d7 and st1 end up
                        ' holding the last matching row's values.
                        d7 = ds.Tables("INV").Rows(k).Item(7).ToString
                        st1 = ds.Tables("INV").Rows(k).Item(1).ToString
                    Next
                Next
                stIns = "insert into SaleRegSumm values(?,?,?"
                ' tot(0) comes from column 9, a Qty column. Even i (Qty) is formatted with five
                ' decimals and odd i (Amount) with two. Slots from tot.Length - 1 up to noOfField
                ' - 1 get '0'. For example, with n = 13, slots 0–3 carry totals and the rest are
                ' '0'.
                For i = 0 To noOfField - 1
                    If i < tot.Length - 1 Then
                        If i Mod 2 = 1 Then
                            stIns &= ",'" & Format(tot(i), "0.00") & "'"
                        Else
                            stIns &= ",'" & Format(tot(i), "0.00000") & "'"
                        End If
                    Else
                        stIns &= ",'" & 0 & "'"
                    End If
                Next
                stIns &= ")"
                cmd = New OleDb.OleDbCommand(stIns, cn)
                ' OleDb binds ? placeholders by position, so the order of these AddWithValue calls
                ' must match the three leading ? marks. The parameter names are not used.
                cmd.Parameters.AddWithValue("@Period", period)
                cmd.Parameters.AddWithValue("@DealerName", d7)
                cmd.Parameters.AddWithValue("@MemoNo", st1)
                cmd.ExecuteNonQuery()
            Next
            ds = New DataSet
            ' Sorts by the numeric value of DealerAddress.
            st = "select * from SaleRegSumm order by val(DealerAddress)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes a single pass over the rows sorted by date, totalling commodity columns per calendar
    ''' month and writing one row for each month when it changes.
    ''' </summary>
    Public Sub saleSummMonth()
        Dim ds As DataSet
        Dim d7, tno, month1, stIns As String
        Dim n As Integer
        Dim tot() As Double
        Dim d2, d3 As Date
        Dim mon, curMon As Integer
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegSumm"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            ' With no rows, there is no first date to seed the month, so the method stops here.
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub
            End If
            ' The first row's MemoDate string is converted to Date using the current culture.
            ' Seeding mon and d3 from it means the first row never triggers a write.
            d3 = ds.Tables("INV").Rows(0).Item(0).ToString
            mon = d3.Month
            month1 = smonth(mon) & d3.Year
            n = ds.Tables("INV").Columns.Count
            ReDim tot(n - 9)
            d7 = "" : tno = ""
            For p = 0 To r - 1
                d2 = ds.Tables("INV").Rows(p).Item(0).ToString
                curMon = d2.Month
                ' For example, with rows on 5 Jan, 20 Jan and 3 Feb, the row for 3 Feb causes the
                ' January totals from the first two rows to be written. The totals are then reset,
                ' and the 3 Feb amounts start the February totals.
                If mon <> curMon Or d3.Year <> d2.Year Then
                    ' tno is never assigned, so the third value is always empty.
                    stIns = "insert into SaleRegSumm values('" & period & "','" & month1 & "','" & tno & "'"
                    For i = 0 To noOfField - 1
                        If i < tot.Length - 1 Then
                            If i Mod 2 = 1 Then
                                stIns &= ",'" & Format(tot(i), "0.00") & "'"
                            Else
                                stIns &= ",'" & Format(tot(i), "0.00000") & "'"
                            End If
                        Else
                            stIns &= ",'" & 0 & "'"
                        End If
                    Next
                    stIns &= ")"
                    cmd = New OleDb.OleDbCommand(stIns, cn)
                    cmd.ExecuteNonQuery()
                    For i = 9 To n - 1
                        tot(i - 9) = 0
                    Next
                End If
                For i = 9 To n - 1
                    tot(i - 9) += Val(ds.Tables("INV").Rows(p).Item(i).ToString)
                Next
                ' Both the month number and the year are compared.
                mon = curMon
                d3 = d2
                ' The label is refreshed after every row, so it always names the month currently
                ' being totalled.
                month1 = smonth(mon) & d2.Year
            Next
            ' After the loop, the totals for the last month have not been written yet. This insert
            ' writes them.
            stIns = "insert into SaleRegSumm values('" & period & "','" & month1 & "','" & tno & "'"
            For i = 0 To noOfField - 1
                If i < tot.Length - 1 Then
                    If i Mod 2 = 1 Then
                        stIns &= ",'" & Format(tot(i), "0.00") & "'"
                    Else
                        stIns &= ",'" & Format(tot(i), "0.00000") & "'"
                    End If
                Else
                    stIns &= ",'" & 0 & "'"
                End If
            Next
            stIns &= ")"
            cmd = New OleDb.OleDbCommand(stIns, cn)
            cmd.ExecuteNonQuery()
            ' Clears DealerAddress on every summary row.
            st = "update SaleRegSumm set DealerAddress=''"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegSumm"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows saleSummMonth, but starts a new group whenever the full MemoDate value changes,
    ''' giving one row per distinct date.
    ''' </summary>
    Public Sub saleSummDayByDay()
        Dim ds As DataSet
        Dim d, tno, stIns As String
        Dim n As Integer
        Dim tot() As Double
        Dim d2, d3 As Date
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegSumm"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub
            End If
            d3 = ds.Tables("INV").Rows(0).Item(0).ToString
            n = ds.Tables("INV").Columns.Count
            ReDim tot(n - 9)
            d = "" : tno = ""
            For p = 0 To r - 1
                d2 = ds.Tables("INV").Rows(p).Item(0).ToString
                ' The Date comparison includes the time of day, so the same day with different
                ' times forms separate groups.
                If d3 <> d2 Then
                    ' d3 is converted to text using the current culture's date format.
                    stIns = "insert into SaleRegSumm values('" & period & "','" & d3 & "','" & tno & "'"
                    For i = 0 To noOfField - 1
                        If i < tot.Length - 1 Then
                            If i Mod 2 = 1 Then
                                stIns &= ",'" & Format(tot(i), "0.00") & "'"
                            Else
                                stIns &= ",'" & Format(tot(i), "0.00000") & "'"
                            End If
                        Else
                            stIns &= ",'" & 0 & "'"
                        End If
                    Next
                    stIns &= ")"
                    cmd = New OleDb.OleDbCommand(stIns, cn)
                    cmd.ExecuteNonQuery()
                    ' Resets only the indexes that were summed, so the next date starts from zero.
                    For i = 9 To n - 1
                        tot(i - 9) = 0
                    Next
                End If
                For i = 9 To n - 1
                    tot(i - 9) += Val(ds.Tables("INV").Rows(p).Item(i).ToString)
                Next
                d3 = d2
            Next
            ' Writes the totals for the last date, which the loop never reaches.
            stIns = "insert into SaleRegSumm values('" & period & "','" & d3 & "','" & tno & "'"
            For i = 0 To noOfField - 1
                If i < tot.Length - 1 Then
                    If i Mod 2 = 1 Then
                        stIns &= ",'" & Format(tot(i), "0.00") & "'"
                    Else
                        stIns &= ",'" & Format(tot(i), "0.00000") & "'"
                    End If
                Else
                    stIns &= ",'" & 0 & "'"
                End If
            Next
            stIns &= ")"
            cmd = New OleDb.OleDbCommand(stIns, cn)
            cmd.ExecuteNonQuery()
            st = "update SaleRegSumm set DealerAddress=''"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegSumm"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
