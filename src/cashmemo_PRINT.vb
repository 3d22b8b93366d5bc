' Prepares the cash-memo print preview: on load, the form empties the MemoPrint table, refills it
' with the lines of the memo numbered by the shared CH, and binds Crystal Reports documents built
' on that table to the viewers CRV1 and CRV3. PrintFlag picks the path: 3 reads the NonMemo tables
' and sets both viewers, while other values read MemoMaster and MemoItem, write per-commodity
' quantity totals into every row, and set CRV3 only for 1 or 2. When the form closes, the bound
' documents are closed and disposed. checkReg ties a report class to an embedded report resource,
' and CachedcheckReg creates it for the report cache.
Imports System.ComponentModel

Public Class CashMemo_PRINT

    ''' <summary>
    ''' The load opens cn itself; an OleDbConnection that is already open throws here, and the outer
    ''' Catch shows the message.
    ''' </summary>
    Private Sub INVOICE_PRINT_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        r = 0
        Try
            cn.Open()
            CRV1.Refresh()

            If PrintFlag = 3 Then
                Try
                    ' The insert fills MemoPrint by column position, so its select list must
                    ' follow MemoPrint's column order; Truck and Amount are repeated to fill the
                    ' remaining columns, and the commodity is shown as its name followed by its
                    ' unit in brackets.
                    st = "delete from MemoPrint"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "insert into MemoPrint select m.MemoNo,MemoDate,forMonth,forWeek,DealerCode,Block,IndentNoDate,Truck,Amount,Truck,Truck,MemoRemark,Dname,Daddress,Commodity&' ( in '&Unit&' )' as commod,Qty,Rate,Amount,Amount,Amount,Amount,Amount,Amount from NonMemoMaster m ,NonMemoitem i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", CH)
                    cmd.ExecuteNonQuery()

                    ' Both viewers get the same table, sorted by commodity.
                    st = "select * from MemoPrint order by Commodity"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    pds = New DataSet
                    adp.Fill(pds, "INV")

                    Dim rptdoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
                    rptdoc = New Noncr2_orig

                    rptdoc.SetDataSource(pds.Tables("INV"))
                    CRV1.ReportSource = rptdoc


                    Dim rptdoc4 As CrystalDecisions.CrystalReports.Engine.ReportDocument
                    rptdoc4 = New Noncr2_orig_2_Orginal

                    rptdoc4.SetDataSource(pds.Tables("INV"))
                    CRV3.ReportSource = rptdoc4


                Catch erro As Exception
                    MsgBox(" Database error:" & erro.ToString)
                Finally
                    cn.Close()
                End Try
                ' Leaving here still runs the outer Finally, so cn.Close runs a second time, which
                ' an already closed OleDbConnection accepts.
                Exit Sub
            End If

            st = "delete from MemoPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The same positional insert for regular memos: the header columns of m.* followed by
            ' the item columns, with four copies of Amount occupying the tQty columns that the
            ' updates below overwrite.
            st = "insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount,Bag,Amount as tQtyRice,Amount as tQtyWheat,Amount as tQtySugar,Amount as tQtyAtta from MemoMaster m ,Memoitem i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CH)
            cmd.ExecuteNonQuery()

            Dim cnt As Integer

            ' The Qty of every line whose commodity name contains RICE is summed and written into
            ' tQtyRice on every row, so the report can show the total on any line: RICE 50 and
            ' BOILED RICE 25 give 75. SUM over no matching rows returns null, which ToString turns
            ' into an empty string, so the else branch writes 0.
            st = "Select sum(Qty) from MemoPrint where Commodity like '%RICE%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            cnt = adp.Fill(pds, "INV")
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtyRice=" & pds.Tables("INV").Rows(0).Item(0).ToString
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyRice=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            ' WHEAT, SUGAR and ATTA follow the same pattern, each into its own column; a name
            ' containing two of these words counts toward both totals.
            st = "Select sum(Qty) from MemoPrint where Commodity like '%WHEAT%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            cnt = adp.Fill(pds, "INV")
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtyWheat=" & pds.Tables("INV").Rows(0).Item(0).ToString
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyWheat=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            st = "Select sum(Qty) from MemoPrint where Commodity like '%SUGAR%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            cnt = adp.Fill(pds, "INV")
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtySugar=" & pds.Tables("INV").Rows(0).Item(0).ToString
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtySugar=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            st = "Select sum(Qty) from MemoPrint where Commodity like '%ATTA%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            cnt = adp.Fill(pds, "INV")
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtyAtta=" & pds.Tables("INV").Rows(0).Item(0).ToString
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyAtta=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            ' Read after all four updates, so the report sees the totals.
            st = "select * from MemoPrint"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            cnt = adp.Fill(pds, "INV")

            Dim rptdoc3 As CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' CRV1 shows cr2_orig for every regular memo; CRV3 is set only for PrintFlag 1 or 2
            ' and is otherwise left as it was.
            rptdoc3 = New cr2_orig

            rptdoc3.SetDataSource(pds.Tables("INV"))
            CRV1.ReportSource = rptdoc3

            If PrintFlag = 1 Then

                Dim rptdoc5 As CrystalDecisions.CrystalReports.Engine.ReportDocument
                rptdoc5 = New cr2_orig_2

                rptdoc5.SetDataSource(pds.Tables("INV"))
                CRV3.ReportSource = rptdoc5

            End If
            If PrintFlag = 2 Then

                Dim rptdoc6 As CrystalDecisions.CrystalReports.Engine.ReportDocument
                rptdoc6 = New cr2_orig_2_Orginal

                rptdoc6.SetDataSource(pds.Tables("INV"))
                CRV3.ReportSource = rptdoc6

            End If

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the report documents bound to the viewers when the form closes.
    ''' </summary>
    Private Sub CashMemo_PRINT_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Both sources are captured before the viewers are cleared, so each document is closed
        ' only once it is detached; TryCast skips empty viewers and sources that are not
        ' ReportDocument.
        Dim sources() As Object = {CRV1.ReportSource, CRV3.ReportSource}
        CRV1.ReportSource = Nothing
        CRV3.ReportSource = Nothing
        For Each src As Object In sources
            Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(src, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If doc IsNot Nothing Then
                doc.Close()
                doc.Dispose()
            End If
        Next
    End Sub
End Class

''' <summary>
''' A report class bound to the embedded checkReg.rpt; the property setters ignore any value, so the
''' resource names stay fixed.
''' </summary>
Public Class checkReg
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "checkReg.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The full name includes the root namespace prefix that the report engine uses to find the
    ''' report among the assembly's embedded resources.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "belraVan.checkReg.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1 to Section5 return ReportDefinition.Sections(0) to (4); the attributes hide them
    ''' from the property grid and from designer serialization.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

'''<summary>
'''Summary description for CachedcheckReg.
'''</summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcheckReg
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The report is cacheable, does not share database logon information, and uses the library's
    ''' default cache timeout; each setter discards its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan _
            Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' A new checkReg is made on each call and shares this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
            Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As checkReg = New checkReg()
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String _
            Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        '
        ' The default is to use the SQL command and database tokens
        ' to uniquely identify a report.  If you have a different
        ' way of uniquely identifying a report, override this method
        ' and put your code here.
        '

        GetCustomizedCacheKey = key
    End Function

End Class
