' Shows or prints one of many Crystal Reports depending on the string in `type`, which must
' already hold a value when the form loads. In most branches the SQL held in `stPrint` (or a fixed
' query) fills a DataSet through an OleDbDataAdapter on the connection `cn`, the resulting "INV"
' table is bound to a report class, and that report is shown in the viewer CRV1. The
' "CashMemoAllPrint" branch works differently: for each memo number in `arr` it rebuilds the
' MemoPrint table, writes per-commodity quantity totals into it and sends a report straight to the
' printer. `type`, `stPrint`, `st`, `adp`, `pds`, `r`, `cn`, `cmd`, `arr` and `CH` are not
' declared in this class, so they are state shared with other code. On close, the report bound to
' the viewer is detached and disposed.
Imports System.Data.OleDb
Public Class SaleReg_PRINT

    ''' <summary>
    ''' Chooses the branch by exact, case-sensitive comparison with `type`. A value that matches no
    ''' branch, or matches the empty "consol" branch, leaves CRV1 with no report source. Most
    ''' branches call Fill on a closed `cn`, so the adapter opens and closes the connection itself;
    ''' only the memo-printing branch opens it explicitly.
    ''' </summary>
    Private Sub SaleReg_PRINT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Called before any source is assigned, so it only resets the viewer; the report shown
            ' comes from the ReportSource assignment in the chosen branch.
            CRV1.Refresh()
            If type = "register" Then

                ' cdate converts the stored MemoDate text to a date, so rows sort in calendar
                ' order rather than text order (as text, "10" sorts before "9"). MemoNo orders
                ' memos that share a date.
                st = "select * from SaleReg order by cdate(MemoDate),MemoNo"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                ' Fill returns the number of rows loaded into `r`; the report is bound even when
                ' that number is zero, which gives an empty report.
                r = adp.Fill(pds, "INV")
                Dim cry As New saleRegRepo
                ' The table name "INV" must match the name passed to Fill, or Tables returns
                ' Nothing and SetDataSource fails into the outer Catch.
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "SummledgerBalanceALL" Then
                ' From here on, most branches run whatever query `stPrint` holds. Its result
                ' columns must match the fields the chosen report expects.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim i As Integer = adp.Fill(pds, "INV")
                Dim cry As New BalanceQtyALL
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry

            ElseIf type = "newsale" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New saleRegNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "RebateBill" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New RebateBillOrgNew1st
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "RebateBillRKSY" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New RebateBillOrgRKSYNew1st
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "RebateBillDO" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New RebateBillStockNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "CashMemoAllPrint" Then
                ' This inner Try has its own Finally, so the cursor is reset and `cn` is closed
                ' even if opening the connection or a later step throws.
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' Opened explicitly because ExecuteNonQuery, unlike Fill, does not open a
                    ' closed connection.
                    cn.Open()
                    ' Runs from index 0 to arr.Length - 2, so the last element of `arr` is never
                    ' printed; with four elements, indexes 0, 1 and 2 are processed.
                    For i = 0 To arr.Length - 2
                        Try
                            Dim j As Integer
                            CH = arr(i)
                            ' MemoPrint is emptied before each memo so that it holds only the
                            ' current memo's rows; the totals and the printed report below cover
                            ' that one memo.
                            st = "delete from MemoPrint"
                            cmd = New OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()
                            ' The insert has no column list, so values map to MemoPrint by
                            ' position. The select's column count and order (all MemoMaster
                            ' columns, then the item columns with Amount repeated) must match
                            ' MemoPrint's layout exactly. The positional "?" is bound to CH.
                            st = "insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount,Bag,Amount,Amount,Amount,Amount from MemoMaster m ,Memoitem i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("?", CH)
                            cmd.ExecuteNonQuery()
                            ' SUM over no matching rows returns one row holding DBNull, whose
                            ' ToString is "", which sends control to the Else branch and stores 0.
                            ' The LIKE pattern matches any commodity name that contains the word.
                            st = "Select sum(Qty) from MemoPrint where Commodity like '%RICE%'"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            j = adp.Fill(pds, "INV")
                            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                                ' The update has no WHERE clause, so the total is written into
                                ' every MemoPrint row; for example, rice lines with Qty 5 and 3
                                ' give tQtyRice=8 on each row of the memo.
                                st = "update MemoPrint set tQtyRice=" & pds.Tables("INV").Rows(0).Item(0).ToString
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Else
                                st = "update MemoPrint set tQtyRice=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End If
                            ' Same pattern as rice: the summed wheat quantity, or 0 when no wheat
                            ' lines exist, is written into every row.
                            st = "Select sum(Qty) from MemoPrint where Commodity like '%WHEAT%'"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            j = adp.Fill(pds, "INV")
                            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                                st = "update MemoPrint set tQtyWheat=" & pds.Tables("INV").Rows(0).Item(0).ToString
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Else
                                st = "update MemoPrint set tQtyWheat=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End If
                            ' Same pattern for sugar, stored in tQtySugar.
                            st = "Select sum(Qty) from MemoPrint where Commodity like '%SUGAR%'"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            j = adp.Fill(pds, "INV")
                            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                                st = "update MemoPrint set tQtySugar=" & pds.Tables("INV").Rows(0).Item(0).ToString
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Else
                                st = "update MemoPrint set tQtySugar=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End If
                            ' Same pattern for atta, stored in tQtyAtta; this is the last total
                            ' written before the rows are read back.
                            st = "Select sum(Qty) from MemoPrint where Commodity like '%ATTA%'"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            j = adp.Fill(pds, "INV")
                            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                                st = "update MemoPrint set tQtyAtta=" & pds.Tables("INV").Rows(0).Item(0).ToString
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Else
                                st = "update MemoPrint set tQtyAtta=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End If
                            ' Read only after all four updates, so each row carries all four
                            ' totals when the report receives it.
                            st = "select * from MemoPrint order by Commodity"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            j = adp.Fill(pds, "INV")
                            ' Using disposes each report after it prints, so one report object
                            ' does not stay open for every memo in the loop.
                            Using cry As New cr2_memoAllPrint
                                cry.SetDataSource(pds.Tables("INV"))
                                ' Prints one copy without collation; a start page and end page of
                                ' 0 print all pages. Nothing is shown in CRV1 for this branch.
                                cry.PrintToPrinter(1, False, 0, 0)
                            End Using
                        Catch ex As Exception
                            ' An error on one memo is reported and the loop continues with the
                            ' next memo number.
                            MsgBox(ex.ToString)
                        End Try

                    Next
                    Me.Cursor = Cursors.Default
                    ' After the For loop, `i` is one past the last index, so it equals the number
                    ' of memos attempted, including any that failed; with four elements in `arr`
                    ' the message reports 3.
                    MsgBox(i & " Memos' Print Completed.")


                Catch ex As Exception
                    ' Reached for failures outside the per-memo Try, such as cn.Open throwing; no
                    ' memo is printed in that case.
                    MsgBox(ex.ToString)
                Finally
                    Me.Cursor = Cursors.Default
                    cn.Close()
                End Try
            ElseIf type = "TranDist" Then
                ' Same fill-and-bind pattern using `stPrint`, here with the TransferDistributor
                ' report.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New TransferDistributor
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "dAccount" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New dealerAccount
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "checkReg" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New checkReg
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "sregister" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New saleRegSummTotal
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "TotSale" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New SaleRegRiceTotal
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "oneday" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New saleRegSummOneDay
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "block" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                ' The row count is kept in a local variable and not checked, so an empty result
                ' still binds an empty report.
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_Blockwise
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "CommDistribu" Then

                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New RateAmtTransport
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "Distribu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New RateAmtDistribu
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry



            ElseIf type = "Godown" Then
                ' "Godown" and "GodownDetail" both use `stPrint` but bind different reports, so
                ' the query must supply the columns that each report needs.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New RateAmtDO
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry



            ElseIf type = "GodownDetail" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New RateAmtDOdetails
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry

            ElseIf type = "ArrivalReport" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New ArrivalReportNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry

            ElseIf type = "scheme" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_Schemewise
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "schemeAmount" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_SchemewiseAmount
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "schemeRebate" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_SchemewiseRebate
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "period" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                ' "period" and "NewNewperiod" use the same report class; "period" runs `stPrint`,
                ' while "NewNewperiod" uses the fixed CommoStockTemp query below.
                Dim cry As New cr2_MonthlyNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "week" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_Weekly
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "stock" Then
                ' Reads the CommoStockTemp table, which must already be filled before this form
                ' opens; cdate makes the SDate text sort by calendar date.
                st = "select * from CommoStockTemp order by cdate(SDate)"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_CommoReg
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "year" Then
                ' No ORDER BY here, so row order is whatever the provider returns. "yearMonth"
                ' binds the same cr2_Yearly report to `stPrint` instead.
                st = "select * from CommoStockTemp"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_Yearly
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "yearMonth" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_Yearly
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "NewNewperiod" Then
                ' The same report class as "period", fed from CommoStockTemp and grouped by
                ' commodity name through the sort.
                st = "select * from CommoStockTemp order by Commodity"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New cr2_MonthlyNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "consol" Then


            ElseIf type = "NonArrivalReport" Then
                ' The "NonArrivalReport" and "Non..." branches below follow the same `stPrint`
                ' fill-and-bind pattern with their own report classes.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New NonArrivalReportNew
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "Nonsregister" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New NonsaleRegSummTotal
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "Nononeday" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New NonsaleRegSummOneDay
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "CommoSale" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New saleRegCommoSale
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            ElseIf type = "ALLsale" Then
                ' "ALLsale" binds NonsaleRegAllSale to the `stPrint` result.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cry As New NonsaleRegAllSale
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry

            ElseIf type = "nonperiod" Then
                ' Drops rows whose total is 0 before binding, so commodities with no movement do
                ' not appear in Noncr2_Monthly.
                st = "select * from CommoStockTemp  where total<>0 " & " order by commodity"
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")

                Dim cry As New Noncr2_Monthly
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry

            ElseIf type = "nonweek" Then
                ' The last branch; any other `type` value falls through with nothing bound.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim a As Integer = adp.Fill(pds, "INV")
                Dim cry As New Noncr2_Weekly
                cry.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cry
            End If


        Catch ex As Exception
            ' Catches errors from every branch except those handled inside the memo-printing
            ' branch; the viewer is left without a new report source.
            MsgBox(" Database error:" & ex.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the report document bound to the viewer when the form closes.
    ''' </summary>
    Private Sub SaleReg_PRINT_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' TryCast yields Nothing when no report was assigned (for example after
        ' "CashMemoAllPrint", "consol" or an error), so the disposal below is skipped.
        Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CRV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' Detaching the source before disposing prevents the viewer from referring to a closed
        ' document while the form tears down.
        CRV1.ReportSource = Nothing
        If doc IsNot Nothing Then
            ' Close releases the report's loaded data before Dispose frees the object itself.
            doc.Close()
            doc.Dispose()
        End If
    End Sub
End Class
