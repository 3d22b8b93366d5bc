' Holds program-wide shared state: one Jet OLE DB connection, an adapter, several datasets and
' many public variables that any code can read and overwrite. noCommo and NONnoCommo each query a
' table ordered by commodity, fill ds1 and copy the first column into sitem from index 1, setting
' a count of twice the row count. Both reuse st, adp, ds1, r, i and sitem, so whichever runs last
' decides what sitem holds. initItem fills sblock and smonth from index 1, leaving index 0 empty.
Imports System.Data.OleDb

Module Module1
    ''' <summary>
    ''' cn is built from this string when the module initialises, so later reassigning st to SQL
    ''' text leaves the connection unchanged.
    ''' </summary>
    Public st As String = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=Distributor.mdb"
    Public cn As New OleDbConnection(st)
    Public cmd As OleDbCommand
    Public ds As New DataSet
    Public adp As New OleDbDataAdapter
    Public dsDepo As New DataSet
    Public ds1 As New DataSet
    Public dsPri As New DataSet
    Public pds As New DataSet
    Public CH As String
    Public PNO As String
    Public INV As String
    Public BIL As String
    Public CHstr As String
    Public stPrint As String
    Public ponum As String
    Public bty As String
    Public CHty As String = "DELIVERY CHALLAN"
    Public startDat As String
    Public r As Integer
    Public i As Integer
    Public k As Integer
    Public p As Integer
    Public PrintFlag As Integer
    Public t As Double
    Public b As Double
    Public diff As Double = 0
    Public secFl As Integer = 0
    Public conFl As Integer = 0
    Public type As String
    Public noOfField As Integer
    Public NONnoOfField As Integer
    Public BUSI_YEAR As String = ""
    Public sitem() As String
    Public period As String
    Public sblock(5) As String
    Public smonth(12) As String
    Public uuid As String
    Public uuname As String
    Public utype As String
    Public arr() As Integer
    Public mm As New MainMenu
    Public stock_ds As New DataSet

    Public Sub noCommo()
        Try
            st = "select * from Commo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Fill opens and closes cn itself when it is closed, and returns the number of rows
            ' added.
            r = adp.Fill(ds1, "cha")
            ' For example, 3 rows give noOfField = 6.
            noOfField = 2 * r
            ' ReDim sitem(r) makes r+1 slots; index 0 stays Nothing, so rows A, B, C land in
            ' sitem(1) to sitem(3).
            ReDim sitem(r)
            For i = 0 To r - 1
                sitem(i + 1) = ds1.Tables("cha").Rows(i).Item(0).ToString
            Next
        Catch ex As Exception
            ' If Fill throws, r, noOfField and sitem keep their earlier values, but ds1 is already
            ' a new empty DataSet.
            MsgBox("Could not load the Commo list: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    Public Sub NONnoCommo()
        Try
            st = "select * from NonCommo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            NONnoOfField = 2 * r
            ' This replaces any list left in sitem by noCommo.
            ReDim sitem(r)
            For i = 0 To r - 1
                sitem(i + 1) = ds1.Tables("cha").Rows(i).Item(0).ToString
            Next
        Catch ex As Exception
            MsgBox("Could not load the NonCommo list: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' The arrays are declared with upper bounds 5 and 12, so a month number indexes smonth
    ''' directly.
    ''' </summary>
    Public Sub initItem()
        sblock(1) = "TORVETRA_I"
        sblock(2) = "TORVETRA_II"
        sblock(3) = "SAMSERGANJ"
        sblock(4) = "Farakka"
        sblock(5) = "Borjora"
        smonth(1) = "Jan."
        smonth(2) = "Feb."
        smonth(3) = "Mar."
        smonth(4) = "Apr."
        smonth(5) = "May."
        smonth(6) = "Jun."
        smonth(7) = "Jul."
        smonth(8) = "Aug."
        smonth(9) = "Sep."
        smonth(10) = "Oct."
        smonth(11) = "Nov."
        smonth(12) = "Dec."
    End Sub
End Module
