' Stand-in for the Excel program reached through Microsoft.Office.Interop.Excel, which cannot be
' had here. A workbook holds one sheet, "Sheet1", whose cells are kept in memory; SaveAs writes
' them as UTF-8 tab-separated text (row 1 the headers). Only the members the program uses are
' declared, and no type that a file importing this namespace uses by its short name.

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks() As New Workbooks()

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly _sheets As New List(Of Worksheet) From {New Worksheet("Sheet1")}

        ''' <summary>A sheet by its name (any case) or its 1-based position.</summary>
        Public ReadOnly Property Sheets(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found = _sheets.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No sheet named " & CStr(Index))
                    Return found
                End If
                Return _sheets(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of (Row As Integer, Col As Integer), Object)

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String

        Public ReadOnly Property Cells() As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        ''' <summary>Writes rows 1 to the last used row, columns 1 to the last used column, tab-separated.</summary>
        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing,
                          Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AddToMru As Object = Nothing,
                          Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing,
                          Optional ByVal Local As Object = Nothing)
            Dim lastRow = If(Values.Count = 0, 0, Values.Keys.Max(Function(k) k.Row))
            Dim lastCol = If(Values.Count = 0, 0, Values.Keys.Max(Function(k) k.Col))
            Using w As New System.IO.StreamWriter(Filename, False, New System.Text.UTF8Encoding(False))
                For r As Integer = 1 To lastRow
                    Dim line(lastCol - 1) As String
                    For c As Integer = 1 To lastCol
                        Dim v As Object = Nothing
                        Values.TryGetValue((r, c), v)
                        line(c - 1) = Convert.ToString(v).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                    Next
                    w.WriteLine(String.Join(vbTab, line))
                Next
            End Using
        End Sub
    End Class

    ''' <summary>Cells of a sheet counted from (Row, Col); Item(r, c) is the cell r-1 rows and c-1 columns on.</summary>
    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _row, _col As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal col As Integer)
            _sheet = sheet : _row = row : _col = col
        End Sub

        ''' <summary>Setting a cell stores the value; a leading apostrophe only marks text, as in Excel.</summary>
        Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Return New Range(_sheet, _row + RowIndex - 1, _col + ColumnIndex - 1)
            End Get
            Set(ByVal value As Object)
                Dim cell As New Range(_sheet, _row + RowIndex - 1, _col + ColumnIndex - 1)
                cell.Value = value
            End Set
        End Property

        Public Property Value() As Object
            Get
                Dim v As Object = Nothing
                _sheet.Values.TryGetValue((_row, _col), v)
                Return v
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then value = CStr(value).Substring(1)
                _sheet.Values((_row, _col)) = value
            End Set
        End Property

        Public ReadOnly Property EntireColumn() As Range
            Get
                Return New Range(_sheet, 1, _col)
            End Get
        End Property

        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

End Namespace
