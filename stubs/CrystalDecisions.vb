' Stand-in for the Crystal Reports renderer (CrystalDecisions.*), which cannot be had here.
' A report keeps the DataTable given to SetDataSource; PrintToPrinter writes the report's name
' and rows as text to standard output; CrystalReportViewer shows its report's table in a
' read-only grid. No .rpt file is read. Only the members the program uses are declared.

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private _data As DataTable
        Private ReadOnly _definition As New ReportDefinition()

        ''' <summary>The table last given to SetDataSource (Nothing before).</summary>
        Public ReadOnly Property Data() As DataTable
            Get
                Return _data
            End Get
        End Property

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _definition
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            _data = dataTable
        End Sub

        ''' <summary>Lets go of the report's data.</summary>
        Public Sub Close()
            _data = Nothing
        End Sub

        ''' <summary>Prints each copy as the report's name, a header line and one tab-separated line a row.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            For copy As Integer = 1 To Math.Max(1, nCopies)
                Console.WriteLine("Report: " & Me.GetType().Name)
                If _data Is Nothing Then Continue For
                Console.WriteLine(String.Join(vbTab, _data.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
                For Each row As DataRow In _data.Rows
                    Console.WriteLine(String.Join(vbTab, row.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Console.Out.Flush()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New List(Of Section)

        ''' <summary>Sections by position; a section is made the first time its position is asked for.</summary>
        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                While _sections.Count <= index
                    _sections.Add(New Section())
                End While
                Return _sections(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(48)
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    ''' <summary>Shows the data table of its ReportSource (a ReportDocument) in a read-only grid.</summary>
    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
        Private _source As Object

        Public Sub New()
            Controls.Add(_grid)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Dim report = TryCast(value, CrystalReports.Engine.ReportDocument)
                _grid.DataSource = If(report Is Nothing, Nothing, report.Data)
            End Set
        End Property

        Public Property BorderStyle() As BorderStyle
            Get
                Return _grid.BorderStyle
            End Get
            Set(ByVal value As BorderStyle)
                _grid.BorderStyle = value
            End Set
        End Property

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property SelectionFormula() As String = ""
        Public Property ViewTimeSelectionFormula() As String = ""
    End Class

End Namespace
