' Copies the dg1 grid into a new Excel workbook through COM interop, saves it as report.xls under
' the current working directory and opens it in Excel. Each COM object is released by
' releaseObject once the export succeeds or fails.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class IndentReg
    Inherits System.Windows.Forms.Form

    Public WithEvents drat As System.Windows.Forms.TextBox
    Public WithEvents hea As System.Windows.Forms.Label
    Public WithEvents lab As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label

    ''' <summary>
    ''' ReleaseComObject drops this reference, and any failure is swallowed. Because obj is ByVal,
    ''' clearing it leaves the caller's variable unchanged.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs after every release, whether or not it succeeded.
            GC.Collect()
        End Try
    End Sub
    Private Sub exp_excel_Click(sender As System.Object, e As System.EventArgs) Handles exp_excel.Click
        Dim excelapp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim excelbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            'Create new WB and WS
            Dim missing = System.Reflection.Missing.Value
            excelapp = New Microsoft.Office.Interop.Excel.Application
            excelbook = excelapp.Workbooks.Add(missing)
            Dim excelsheet As Microsoft.Office.Interop.Excel.Worksheet
            excelsheet = excelbook.Sheets("sheet1")

            'Export Header
            For c As Integer = 0 To dg1.ColumnCount - 1
                ' Headers fill row 1, and Excel cells are 1-based, so grid column 0 goes to cell
                ' (1,1).
                excelsheet.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next

            'Export DataGridView data
            For r As Integer = 0 To dg1.RowCount - 2
                For c As Integer = 0 To dg1.ColumnCount - 1
                    ' Data starts at row 2: grid cell (c=1, r=0) lands in cell (2,2).
                    excelsheet.Cells(r + 2, c + 1) = Convert.ToString(dg1(c, r).Value)
                Next
            Next

            'Save and release resources
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            excelsheet.SaveAs(reportPath)
            excelbook.Close()
            excelapp.Quit()
            releaseObject(excelapp)
            releaseObject(excelbook)
            releaseObject(excelsheet)
            excelapp = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so spaces in it stay one argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            If excelapp IsNot Nothing Then
                ' Closes without saving before quitting.
                If excelbook IsNot Nothing Then excelbook.Close(False)
                excelapp.Quit()
                releaseObject(excelbook)
                releaseObject(excelapp)
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
