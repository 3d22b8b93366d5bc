' Partial definition of a Windows Forms window whose fields are the controls for entering several
' item rows plus one further row, shown beside a DataGridView. Its twelve numbered ComboBox fields
' (com1–com12), twelve unit ComboBoxes (un1–un12) and twelve NumericUpDown spinners (qt1–qt12)
' form parallel sets that share index numbers. The form also holds a running total and a counter
' as public fields. Its constructor builds the controls, and Dispose tears them down.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NonCashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control is declared WithEvents so handlers in the partial class can attach with
    ''' Handles clauses, and Friend so other code in the same assembly can read or set them
    ''' directly.
    ''' </summary>
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These are declared out of numeric order, so code that walks the sets should address controls
    ''' by name rather than rely on declaration order.
    ''' </summary>
    Friend WithEvents com12 As System.Windows.Forms.ComboBox
    Friend WithEvents com11 As System.Windows.Forms.ComboBox
    Friend WithEvents com10 As System.Windows.Forms.ComboBox
    Friend WithEvents com9 As System.Windows.Forms.ComboBox
    Friend WithEvents com8 As System.Windows.Forms.ComboBox
    Friend WithEvents com7 As System.Windows.Forms.ComboBox
    Friend WithEvents qt2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents qt9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents un1 As System.Windows.Forms.ComboBox
    Friend WithEvents qt12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents un11 As System.Windows.Forms.ComboBox
    Friend WithEvents un10 As System.Windows.Forms.ComboBox
    Friend WithEvents un9 As System.Windows.Forms.ComboBox
    Friend WithEvents un8 As System.Windows.Forms.ComboBox
    Friend WithEvents un7 As System.Windows.Forms.ComboBox
    Friend WithEvents un6 As System.Windows.Forms.ComboBox
    Friend WithEvents un5 As System.Windows.Forms.ComboBox
    Friend WithEvents un4 As System.Windows.Forms.ComboBox
    Friend WithEvents un3 As System.Windows.Forms.ComboBox
    Friend WithEvents un12 As System.Windows.Forms.ComboBox
    Friend WithEvents com6 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents deleList2 As System.Windows.Forms.Button
    Friend WithEvents caddList2 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents rat0 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents amt0 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents uni0 As System.Windows.Forms.ComboBox
    Friend WithEvents un2 As System.Windows.Forms.ComboBox
    Friend WithEvents com5 As System.Windows.Forms.ComboBox
    Friend WithEvents com4 As System.Windows.Forms.ComboBox
    Friend WithEvents com3 As System.Windows.Forms.ComboBox
    Friend WithEvents com2 As System.Windows.Forms.ComboBox
    Friend WithEvents com1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared with Dim at class level, so it is private to the form and starts at zero for each
    ''' instance.
    ''' </summary>
    Dim pFlag As Integer
    ''' <summary>
    ''' Both are Public, so other forms can read or overwrite them. Each new NonCashMemo instance
    ''' starts with totamt at 0.0 and count at 0.
    ''' </summary>
    Public totamt As Double = 0.0
    Public count As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first: until it does, the WithEvents control fields are
    ''' Nothing, and any code touching them would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form disposal run even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone. The container is Nothing when the form has no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
