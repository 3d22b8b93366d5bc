Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: a fresh Distributor.mdb (SQLite, from src/Distributor.sql) in a new temporary
''' folder that becomes the working directory, and a watcher that answers MsgBox and InputBox.
''' </summary>
Public Class TestDb
    Implements IDisposable

    Public ReadOnly Folder As String

    Public Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "belraVan-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Folder, "Distributor.mdb"))
            c.Open()
            Using k As New SqliteCommand(File.ReadAllText(SchemaFile()), c)
                k.ExecuteNonQuery()
            End Using
        End Using
        If cn.State <> ConnectionState.Closed Then cn.Close()
        Environment.CurrentDirectory = Folder
    End Sub

    Private Shared Function SchemaFile() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(d.FullName, "src", "Distributor.sql"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "src", "Distributor.sql")
    End Function

    ''' <summary>Runs SQL (setup data) through the program's own connection.</summary>
    Public Sub Exec(sql As String, ParamArray values() As Object)
        Dim c = Jet("OleDbCommand", sql, cn)
        For Each v In values
            c.Parameters.AddWithValue("?", v)
        Next
        Dim wasClosed = cn.State = ConnectionState.Closed
        If wasClosed Then cn.Open()
        c.ExecuteNonQuery()
        If wasClosed Then cn.Close()
    End Sub

    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        Dim a = Jet("OleDbDataAdapter", sql, cn)
        For Each v In values
            a.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim d As New DataSet
        a.Fill(d, "t")
        Return d.Tables("t")
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim t = Query(sql, values)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ' Creates one of the program's OleDb classes: the stand-in in belraVan.exe, which the test
    ' project cannot name apart from System.Data's.
    Public Shared Function Jet(typeName As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(cn.GetType().Assembly.GetType("System.Data.OleDb." & typeName), args)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If cn.State <> ConnectionState.Closed Then cn.Close()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = Path.GetTempPath()
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

''' <summary>
''' Closes the MsgBox windows a handler opens, recording their text, and fills InputBox windows
''' with the queued answers. Create it on the test's thread before calling the handler.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    Private WithEvents tick As New Timer With {.Interval = 50}

    Public Sub New(ParamArray inputs() As String)
        For Each s In inputs
            Answers.Enqueue(s)
        Next
        tick.Start()
    End Sub

    Private Sub tick_Tick(sender As Object, e As EventArgs) Handles tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(fld.GetValue(f)))
                f.Close()
            ElseIf f.Modal AndAlso f.GetType().Assembly Is GetType(Form).Assembly Then
                Dim box = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                If box IsNot Nothing Then
                    box.Text = If(Answers.Count > 0, Answers.Dequeue(), "")
                    Messages.Add("InputBox")
                    f.DialogResult = DialogResult.OK
                    f.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>All recorded messages joined by a line feed.</summary>
    Public ReadOnly Property Text As String
        Get
            Return String.Join(vbLf, Messages)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Stop()
        tick.Dispose()
    End Sub
End Class

''' <summary>Raises a control's event as a user's action does, through the form's Handles wiring.</summary>
Public Module Ui
    Public Sub Raise(target As Object, eventName As String, Optional args As EventArgs = Nothing)
        Dim m = target.GetType().GetMethods(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).
            First(Function(x) x.Name = "On" & eventName AndAlso x.GetParameters().Length = 1)
        m.Invoke(target, New Object() {If(args, EventArgs.Empty)})
    End Sub

    Public Sub Click(target As Control)
        Raise(target, "Click")
    End Sub
End Module
