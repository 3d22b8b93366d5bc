' Stand-in for System.Data.OleDb and the Jet engine (Access .mdb files), whose Mono version throws
' "not implemented". It carries the program's Access SQL to an SQLite file through Mono.Data.Sqlite:
' "Provider=...;Data Source=X" opens the SQLite file X. With "Extended Properties=Excel ..." the data
' source is a sheet the Excel stand-in saved as UTF-8 tab-separated text, first line the column names.
' Only the members the program calls are here. Dates are text ('dd-MM-yyyy'); cdate() turns such
' text into a day number (as Access keeps dates) so that dates order and compare as dates.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly source As String
        Private ReadOnly excel As Boolean
        Private opened As Boolean
        Friend Db As SqliteConnection
        Friend Pending As OleDbTransaction
        Private Shared registered As Boolean

        Public Sub New(ByVal connectionString As String)
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            If Not b.ContainsKey("provider") OrElse b("provider").ToString.Trim = "" Then
                Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.  An example would be, 'Provider=SQLOLEDB;'.")
            End If
            If b.ContainsKey("data source") Then source = b("data source").ToString
            excel = b.ContainsKey("extended properties") AndAlso b("extended properties").ToString.IndexOf("excel", StringComparison.OrdinalIgnoreCase) >= 0
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(opened, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return Path.GetFullPath(source)
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return excel
            End Get
        End Property

        Public Sub Open()
            If opened Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim full As String = Path.GetFullPath(source)
            If Not File.Exists(full) Then Throw New FileNotFoundException("Could not find file '" & full & "'.", full)
            If Not excel Then
                If Not registered Then
                    For Each f As Type In {GetType(CDateFunction), GetType(FormatFunction), GetType(ValFunction), GetType(MidFunction)}
                        SqliteFunction.RegisterFunction(f)
                    Next
                    registered = True
                End If
                Db = New SqliteConnection("Data Source=" & full)
                Db.Open()
            End If
            opened = True
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close() : Db = Nothing
            opened = False
            If Pending IsNot Nothing Then Pending.Connection = Nothing : Pending = Nothing
        End Sub

        ''' <summary>One local transaction at a time, as Jet has; closing the connection rolls it back.</summary>
        Public Function BeginTransaction() As OleDbTransaction
            If Not opened Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            If Pending IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            Pending = New OleDbTransaction With {.Connection = Me, .Db = Db.BeginTransaction()}
            Return Pending
        End Function

        ''' <summary>Reads the tab-separated sheet file as a table of text cells (blank cells are DBNull).</summary>
        Friend Function ReadSheet() As DataTable
            Dim tb As New DataTable
            Dim lines As String() = File.ReadAllLines(source, Encoding.UTF8)
            If lines.Length = 0 Then Return tb
            For Each h As String In lines(0).Split(ControlChars.Tab)
                Dim name As String = If(h.Trim = "", "F" & (tb.Columns.Count + 1), h.Trim)
                tb.Columns.Add(UniqueName(tb, name), GetType(String))
            Next
            For Each line As String In lines.Skip(1)
                If line.Trim = "" Then Continue For
                Dim cells As String() = line.Split(ControlChars.Tab)
                Dim row As DataRow = tb.NewRow
                For c As Integer = 0 To Math.Min(cells.Length, tb.Columns.Count) - 1
                    If cells(c) <> "" Then row(c) = cells(c)
                Next
                tb.Rows.Add(row)
            Next
            Return tb
        End Function

        Friend Shared Function UniqueName(ByVal tb As DataTable, ByVal name As String) As String
            Dim n As String = name, k As Integer = 0
            While tb.Columns.Contains(n)
                k += 1 : n = name & k
            End While
            Return n
        End Function
    End Class

    Public Class OleDbTransaction
        Friend Connection As OleDbConnection
        Friend Db As SqliteTransaction

        Public Sub Commit()
            Db.Commit() : Connection.Pending = Nothing : Connection = Nothing
        End Sub

        Public Sub Rollback()
            Db.Rollback() : Connection.Pending = Nothing : Connection = Nothing
        End Sub
    End Class

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        ''' <summary>Names are ignored: the parameters fill the ? marks in the order they are added.</summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Items.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Friend CommandText As String
        Friend Connection As OleDbConnection
        Public Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = ToSqlite("ExecuteNonQuery")
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The translated statement with its ? marks bound, in order, to @p1, @p2, ...</summary>
        Friend Function ToSqlite(ByVal caller As String) As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(caller & " requires an open and available Connection. The connection's current state is closed.")
            End If
            If Transaction IsNot Connection.Pending Then
                Throw New InvalidOperationException(caller & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.")
            End If
            Dim marks As Integer
            Dim sql As String = AccessSql.Translate(CommandText, marks)
            If Parameters.Items.Count < marks Then Throw New InvalidOperationException("No value given for one or more required parameters.")
            Dim c As New SqliteCommand(sql, Connection.Db)
            For i As Integer = 0 To Math.Min(marks, Parameters.Items.Count) - 1
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), AccessSql.ParameterValue(Parameters.Items(i).Value)))
            Next
            Return c
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Opens the connection if it is closed (and closes it again), adds the rows to the
        ''' named table (created if missing) and returns the number of rows added.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim cn As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = cn.State = ConnectionState.Closed
            If wasClosed Then cn.Open()
            Try
                Dim got As DataTable
                If cn.IsExcel Then
                    got = cn.ReadSheet()
                Else
                    Using c As SqliteCommand = SelectCommand.ToSqlite("Fill"), rd As SqliteDataReader = c.ExecuteReader()
                        got = ReadTable(rd)
                    End Using
                End If
                If Not dataSet.Tables.Contains(srcTable) Then
                    got.TableName = srcTable
                    dataSet.Tables.Add(got)
                Else
                    Dim tb As DataTable = dataSet.Tables(srcTable)
                    For Each col As DataColumn In got.Columns
                        If Not tb.Columns.Contains(col.ColumnName) Then tb.Columns.Add(col.ColumnName, col.DataType)
                    Next
                    For Each r As DataRow In got.Rows
                        Dim row As DataRow = tb.NewRow
                        For Each col As DataColumn In got.Columns
                            row(col.ColumnName) = r(col)
                        Next
                        tb.Rows.Add(row)
                    Next
                End If
                Return got.Rows.Count
            Finally
                If wasClosed Then cn.Close()
            End Try
        End Function

        ''' <summary>Numbers come back as Double, text as String; a column holding both is Object.</summary>
        Private Shared Function ReadTable(ByVal rd As SqliteDataReader) As DataTable
            Dim n As Integer = rd.FieldCount
            Dim rows As New List(Of Object())
            While rd.Read()
                Dim v(n - 1) As Object
                For i As Integer = 0 To n - 1
                    v(i) = rd.GetValue(i)
                    If TypeOf v(i) Is Long OrElse TypeOf v(i) Is Integer OrElse TypeOf v(i) Is Decimal Then v(i) = Convert.ToDouble(v(i))
                Next
                rows.Add(v)
            End While
            Dim tb As New DataTable
            For i As Integer = 0 To n - 1
                Dim ci As Integer = i
                Dim kinds As List(Of Type) = rows.Select(Function(r) r(ci)).Where(Function(x) Not IsDBNull(x)).Select(Function(x) x.GetType).Distinct.ToList
                Dim t As Type = If(kinds.Count = 1, kinds(0), GetType(Object))
                If kinds.Count = 0 Then
                    t = If(Regex.IsMatch(If(rd.GetDataTypeName(i), ""), "num|int|real|doub|floa|dec|curr", RegexOptions.IgnoreCase), GetType(Double), GetType(String))
                End If
                Dim name As String = rd.GetName(i)
                If Not Regex.IsMatch(name, "^\w+$") Then name = "Expr" & (1000 + i)  ' Jet's name for an expression
                tb.Columns.Add(OleDbConnection.UniqueName(tb, name), t)
            Next
            For Each v As Object() In rows
                tb.Rows.Add(v)
            Next
            Return tb
        End Function
    End Class

    ''' <summary>The one translation step from Access SQL to SQLite, and the Access value rules.</summary>
    Friend NotInheritable Class AccessSql
        Private Shared ReadOnly Tokens As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|\d+(?:\.\d+)?[eE][-+]?\d+|\d+\.\d+|[A-Za-z0-9_]+|<>|<=|>=|!=|\|\||\S", RegexOptions.Singleline)

        ''' <summary>? -> @p1.., mod -> %, a&amp;b -> ifnull(a,'')||ifnull(b,''), select .. into T .. ->
        ''' create table T as select .., an alias used later in the same select list -> its expression,
        ''' text columns of create/alter table -> text COLLATE NOCASE. [names] and % in LIKE are SQLite's too.</summary>
        Friend Shared Function Translate(ByVal sql As String, ByRef marks As Integer) As String
            Dim t As List(Of String) = Tokens.Matches(sql).Cast(Of Match).Select(Function(m) m.Value).ToList
            marks = 0
            For i As Integer = 0 To t.Count - 1
                If t(i) = "?" Then
                    marks += 1 : t(i) = "@p" & marks
                ElseIf t(i).ToLower = "mod" Then
                    t(i) = "%"
                End If
            Next
            Dim k As Integer = t.IndexOf("&")
            While k >= 0
                Dim a As Integer = OperandStart(t, k - 1), b As Integer = OperandEnd(t, k + 1)
                t(k) = "||"
                NullAsEmpty(t, k + 1, b)
                NullAsEmpty(t, a, k - 1)
                k = t.IndexOf("&")
            End While
            Dim first As String = If(t.Count > 0, t(0).ToLower, "")
            If first = "select" Then
                Dim d As Integer = 0
                For i As Integer = 1 To t.Count - 2
                    d += If(t(i) = "(", 1, If(t(i) = ")", -1, 0))
                    If d = 0 AndAlso t(i).ToLower = "from" Then Exit For
                    If d = 0 AndAlso t(i).ToLower = "into" Then
                        Dim target As String = t(i + 1)
                        t.RemoveRange(i, 2)
                        t.InsertRange(0, {"create", "table", target, "as"})
                        Exit For
                    End If
                Next
            End If
            If first = "create" OrElse first = "alter" Then
                For i As Integer = t.Count - 1 To 1 Step -1
                    If t(i).ToLower = "text" AndAlso IsName(t(i - 1)) Then
                        Dim p As Integer = If(i + 1 < t.Count AndAlso t(i + 1) = "(", Pair(t, i + 1, 1), i)
                        t.InsertRange(p + 1, {"COLLATE", "NOCASE"})
                    End If
                Next
            End If
            InlineAliases(t)
            Dim sb As New StringBuilder
            For i As Integer = 0 To t.Count - 1
                If i > 0 AndAlso t(i) <> "." AndAlso t(i - 1) <> "." Then sb.Append(" ")
                sb.Append(t(i))
            Next
            Return sb.ToString
        End Function

        ''' <summary>Access lets a select item use the alias of an earlier item (Sum(Qty) as TotQty,
        ''' TotQty*Rate); SQLite does not, so the alias is replaced by the expression.</summary>
        Private Shared Sub InlineAliases(ByVal t As List(Of String))
            Dim s As Integer = t.FindIndex(Function(x) x.ToLower = "select")
            If s < 0 Then Return
            Dim aliases As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim d As Integer = 0, start As Integer = s + 1, i As Integer = s + 1
            While i <= t.Count
                Dim tk As String = If(i < t.Count, t(i), ",")
                d += If(tk = "(", 1, If(tk = ")", -1, 0))
                If d = 0 AndAlso (tk = "," OrElse tk.ToLower = "from" OrElse i = t.Count) Then
                    Dim j As Integer = start
                    While j < i
                        If aliases.ContainsKey(t(j)) AndAlso t(j - 1) <> "." AndAlso (j + 1 >= t.Count OrElse t(j + 1) <> "(") AndAlso Not (j = i - 1 AndAlso t(j - 1).ToLower = "as") Then
                            Dim e As New List(Of String) From {"("}
                            e.AddRange(aliases(t(j))) : e.Add(")")
                            t.RemoveAt(j) : t.InsertRange(j, e)
                            i += e.Count - 1 : j += e.Count - 1
                        End If
                        j += 1
                    End While
                    If i - start >= 3 AndAlso t(i - 2).ToLower = "as" Then aliases(t(i - 1)) = t.GetRange(start, i - 2 - start)
                    If tk.ToLower = "from" Then Return
                    start = i + 1
                End If
                i += 1
            End While
        End Sub

        ''' <summary>Access &amp; takes Null as "": ifnull(x,'') around tokens a..b (not around a literal).</summary>
        Private Shared Sub NullAsEmpty(ByVal t As List(Of String), ByVal a As Integer, ByVal b As Integer)
            If (a = b AndAlso t(a).StartsWith("'")) OrElse t(a) = "ifnull" Then Return
            t.InsertRange(b + 1, {",", "''", ")"})
            t.InsertRange(a, {"ifnull", "("})
        End Sub

        Private Shared Function IsName(ByVal s As String) As Boolean
            Return Regex.IsMatch(s, "^[A-Za-z_\[]")
        End Function

        ''' <summary>Index of the bracket that closes (dir 1) or opens (dir -1) the one at i.</summary>
        Private Shared Function Pair(ByVal t As List(Of String), ByVal i As Integer, ByVal dir As Integer) As Integer
            Dim d As Integer = 0
            Do
                d += If(t(i) = "(", dir, If(t(i) = ")", -dir, 0))
                If d = 0 Then Return i
                i += dir
            Loop
        End Function

        Private Shared Function OperandStart(ByVal t As List(Of String), ByVal j As Integer) As Integer
            If t(j) = ")" Then
                j = Pair(t, j, -1)
                If j > 0 AndAlso IsName(t(j - 1)) Then j -= 1
            Else
                While j >= 2 AndAlso t(j - 1) = "."
                    j -= 2
                End While
            End If
            Return j
        End Function

        Private Shared Function OperandEnd(ByVal t As List(Of String), ByVal j As Integer) As Integer
            While j + 2 < t.Count AndAlso t(j + 1) = "."
                j += 2
            End While
            If t(j) = "(" Then Return Pair(t, j, 1)
            If j + 1 < t.Count AndAlso t(j + 1) = "(" AndAlso IsName(t(j)) Then Return Pair(t, j + 1, 1)
            Return j
        End Function

        ''' <summary>Access keeps a Date put into a text column as its short-date text (general date
        ''' when it has a time of day).</summary>
        Friend Shared Function ParameterValue(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "d", "G"), CultureInfo.CurrentCulture)
            End If
            Return v
        End Function

        ''' <summary>Access CDate: day-first text ('dd-MM-yyyy', '/', '.' or ' ' between, an optional
        ''' time), 'yyyy-MM-dd', or text the culture reads as a date. Result is the day number (OADate);
        ''' Nothing (NULL) for text that is not a date, so such rows just fail every comparison.</summary>
        Friend Shared Function ToDay(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            If TypeOf v Is Double OrElse TypeOf v Is Long Then Return Convert.ToDouble(v)
            Dim s As String = v.ToString.Trim
            Dim m As Match = Regex.Match(s, "^(\d{1,4})[-/. ](\d{1,2})[-/. ](\d{1,4})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2}))?\s*([AaPp][Mm])?)?$")
            Dim d As Date
            If m.Success Then
                Dim g As Func(Of Integer, Integer) = Function(n) If(m.Groups(n).Success, Integer.Parse(m.Groups(n).Value), 0)
                Dim day As Integer = g(1), mon As Integer = g(2), yr As Integer = g(3)
                If m.Groups(1).Value.Length = 4 Then day = g(3) : yr = g(1)
                If mon > 12 AndAlso day <= 12 Then Dim x As Integer = day : day = mon : mon = x
                If yr < 100 Then yr += If(yr < 30, 2000, 1900)
                Dim hr As Integer = g(4)
                If m.Groups(7).Success Then hr = hr Mod 12 + If(m.Groups(7).Value.ToUpper = "PM", 12, 0)
                If mon < 1 OrElse mon > 12 OrElse yr < 100 OrElse day < 1 OrElse day > Date.DaysInMonth(yr, mon) OrElse hr > 23 OrElse g(5) > 59 OrElse g(6) > 59 Then Return Nothing
                d = New Date(yr, mon, day, hr, g(5), g(6))
            ElseIf Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then
                Return Nothing
            End If
            Return d.ToOADate
        End Function
    End Class

    <SqliteFunction(Name:="cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class CDateFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return AccessSql.ToDay(args(0))
        End Function
    End Class

    ''' <summary>Access Format: number patterns ('0.00000', '0.00', '0', ...) and date patterns
    ''' ('mmm', 'yyyy', ...); text that is not a number is returned as it is.</summary>
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FormatFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim v As Object = args(0), f As String = If(IsDBNull(args(1)), "", args(1).ToString)
            If IsDBNull(v) Then Return Nothing
            If Regex.IsMatch(f, "[dmyhnsDMYHNS]") Then
                Dim day As Object = AccessSql.ToDay(v)
                If day Is Nothing Then Return v.ToString
                f = f.Replace("m", "M").Replace("n", "m").Replace("h", "H")
                Return Date.FromOADate(CDbl(day)).ToString(If(f.Length = 1, "%" & f, f), CultureInfo.CurrentCulture)
            End If
            Dim x As Double
            If TypeOf v Is String AndAlso Not Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return v
            If Not TypeOf v Is String Then x = Convert.ToDouble(v)
            Return x.ToString(f, CultureInfo.InvariantCulture)
        End Function
    End Class

    <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class ValFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return Nothing
            If TypeOf args(0) Is String Then Return Conversion.Val(CStr(args(0)))
            Return Convert.ToDouble(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="mid", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class MidFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return Nothing
            Dim s As String = args(0).ToString, start As Integer = Math.Max(1, Convert.ToInt32(args(1)))
            If start > s.Length Then Return ""
            If args.Length > 2 Then Return s.Substring(start - 1, Math.Min(Convert.ToInt32(args(2)), s.Length - start + 1))
            Return s.Substring(start - 1)
        End Function
    End Class

End Namespace
