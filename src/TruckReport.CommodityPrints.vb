' Builds commodity-wise lifting reports from delivery-order lift records for the TruckReport form,
' and sums selected grid cells. Both report buttons read the date range from dp1 and dp2, empty
' RateAmtTemp, refill it with an insert-select joining DoQtyLifted, DoMaster and RateGodown, then
' stamp the range on every row. Each leaves a print query in stPrint and a layout tag in type.
' Button2 lists each lift for one commodity and opens SaleReg_PRINT. Button7 shows per-commodity
' totals in dg1 before staging the same totals. Connection cn is closed in each Finally.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System
Imports System.Text
Imports System.Drawing.Printing
Imports System.Security.Permissions
Partial Public Class TruckReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stages one row per lift of the commodity in dnam within the date range, then opens the print
    ''' form.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click


        l1.Text = "Lifted Qty from Commodity :"
        ' The empty check runs before the Try, so the connection is never opened when it fails.
        If dnam.Text = "" Then
            MsgBox("Commodity Not Selected.")
            Exit Sub
        End If

        Try
            type = "GodownDetail"
            cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Title receives LiftDate and iName is godown and commodity joined by '*'. Each charge
            ' is quantity times the godown's rate. OleDb binds the ? markers by position, so the
            ' three parameters must be added in this order.
            st = "insert into RateAmtTemp(Title,Remark,iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) select LiftDate,Truck,dm.GoDown&'*'&dm.Commodity,format((QtyLifted),'0.00000'),FreightRate,format((QtyLifted*FreightRate),'0.00') ,LoadingRate,format((QtyLifted*LoadingRate),'0.00') ,UnloadingRate,format((QtyLifted*UnloadingRate),'0.00')  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono and dm.Commodity=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.Parameters.AddWithValue("@Commodity", dnam.Text)
            cmd.ExecuteNonQuery()

            ' The range is applied to every staged row, since the insert does not carry it.
            Dim stUpdate As String = "update RateAmtTemp set FromDate=?,ToDate=?"
            cmd = New OleDb.OleDbCommand(stUpdate, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Title holds the lift date, so converting it gives chronological order.
            stPrint = "select * from RateAmtTemp order by cdate(title)"
            Dim sr As New SaleReg_PRINT
            sr.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the values of the selected dg2 cells and shows them with their total in a Sum_Display
    ''' window.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim selectedCellCount As Integer
        selectedCellCount = dg2.GetCellCount(DataGridViewElementStates.Selected)


        If selectedCellCount > 0 Then
            Dim i As Integer
            MessageBox.Show("No of cells selected=" & selectedCellCount)
            ' When every cell is selected, only a message is shown and nothing is summed.
            If dg2.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try

                    Dim sb As New StringBuilder
                    Dim Total As Double = 0

                    For i = 0 To selectedCellCount - 1


                        sb.Append("Item " & (i + 1) & " : " & dg2.SelectedCells(i).Value.ToString())
                        ' Each value is converted from text to Double on addition. A non-numeric
                        ' value, or an empty cell whose Value is Nothing, throws and lands in the
                        ' "Invalid Data." handler.
                        Total = Total + 0 + dg2.SelectedCells(i).Value.ToString
                        sb.Append(Environment.NewLine)
                    Next
                    ' Rounds the total to five decimals. For example, 1.234567 becomes 1.23457.
                    Total = Format(Total, "0.00000")

                    sb.Append("Total:(" & selectedCellCount & ") = " & Total)
                    Dim t As New Sum_Display
                    t.t1.Text = sb.ToString()
                    t.Text = "Selected Cells Values."
                    t.Show()
                    t.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills dg1 with lifted quantity and charges per commodity for the range and shows the row
    ''' count in co. It then stages the same totals in RateAmtTemp.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        l1.Text = "Lifted Qty from Commodity :"

        Try
            ' Grouping also by the three rates gives a commodity served by godowns with different
            ' rates one row per rate set.
            st = "select dm.Commodity as Commodity_Name,dm.Commodity,format(sum(QtyLifted),'0.00000') as LiftedQty,sum(QtyLifted*FreightRate),format(sum(QtyLifted*FreightRate),'0.00') as FreightCharge,sum(QtyLifted*LoadingRate),format(sum(QtyLifted*LoadingRate),'0.00') as LoadCharge,sum(QtyLifted*UnloadingRate),format(sum(QtyLifted*UnloadingRate),'0.00') as UnloadCharge  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono group by dm.Commodity,FreightRate,LoadingRate,UnloadingRate"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 200

            Dim totqty1 As Double = 0
            For i = 0 To r - 1
                ' Column 2 is the formatted LiftedQty text, converted back to a number here.
                totqty1 = totqty1 + dsDepo.Tables("cha").Rows(i).Item(2).ToString
            Next
            ' Splits the total into the whole part and five decimals across three boxes. For
            ' 12.34567: 1234567 gives 12, then Int(1234.567) Mod 100 = 34, then 567.
            Dim totamt11 As Double = Math.Round(100000 * totqty1)
            totqty11.Text = Format(Int(totamt11 / 100000), "0")
            totqty21.Text = Format(Int(totamt11 / 1000) Mod 100, "00")
            totqty31.Text = Format(totamt11 Mod 1000, "000")

            '-------------------------------------------------------------------
            ' for Report
            type = "Godown"
            ' The adapter above manages the connection itself, so it is opened only for these
            ' commands.
            cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into RateAmtTemp(iName,Qty,Rate,Charge,LoadingRate,LoadingCharge,UnloadingRate,UnloadingCharge) select dm.Commodity&'*'&dm.Commodity,format(sum(QtyLifted),'0.00000'),sum(QtyLifted*FreightRate),format(sum(QtyLifted*FreightRate),'0.00'),sum(QtyLifted*LoadingRate),format(sum(QtyLifted*LoadingRate),'0.00'),sum(QtyLifted*UnloadingRate),format(sum(QtyLifted*UnloadingRate),'0.00')  from DoQtyLifted di,DoMaster dm,RateGodown where dm.Godown=RateGodown.Godown and cdate(LiftDate) between cdate(?) and cdate(?)  AND  di.DOno=dm.dono group by dm.Commodity,FreightRate,LoadingRate,UnloadingRate"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Also sets fixed Title and Remark text, because this insert leaves both empty.
            Dim stUpdate As String = "update RateAmtTemp set FromDate=?,ToDate=?,Title='Commo Name',Remark=' Commodity Report '"
            cmd = New OleDb.OleDbCommand(stUpdate, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Sorts by the text from the '*' onward, which is the commodity part of iName.
            stPrint = "select * from RateAmtTemp order by mid(iName,Instr(iName,'*'))"

            '-------------------------------------------------------------------------------

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
