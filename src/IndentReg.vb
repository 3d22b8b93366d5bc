' Declares the controls of a Windows Forms window, plus a few instance fields that every method of
' this partial class shares. The constructor builds the controls through InitializeComponent.
' Dispose then releases the designer's component container before handing off to the base form's
' cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IndentReg
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls with Handles clauses.
    ''' Assigning a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents damt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtotamt As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dnetamt As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' dNo, cNo, tGod1 and tCom1 are the form's combo boxes, and dp1 and dp2 its date pickers.
    ''' Their contents depend on whatever code populates them.
    ''' </summary>
    Friend WithEvents dNo As System.Windows.Forms.ComboBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents godown As System.Windows.Forms.Button
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents scheme As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents schemePrint As System.Windows.Forms.Button
    Friend WithEvents damtDea As System.Windows.Forms.TextBox
    Friend WithEvents damtDis As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dratDea As System.Windows.Forms.TextBox
    Friend WithEvents dratDis As System.Windows.Forms.TextBox
    Friend WithEvents allDo As System.Windows.Forms.Button
    Friend WithEvents commDo As System.Windows.Forms.Button
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents doDetail As System.Windows.Forms.Button
    Friend WithEvents doSumm As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CommLifted As System.Windows.Forms.Button
    Friend WithEvents schemePrintAmt As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LiftingMonth As System.Windows.Forms.Button
    Friend WithEvents nbag As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents fci As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tGod1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tCom1 As System.Windows.Forms.ComboBox
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label

    ''' <summary>
    ''' r and i are instance fields, not locals, so their values persist between calls and are
    ''' visible to every method of the form.
    ''' </summary>
    Dim r, i As Integer
    ''' <summary>
    ''' In Visual Basic the number in a declaration is the upper bound, not the count. So u holds 11
    ''' strings (indices 0 to 10), t and teen hold 10 each, and mon holds 13, which leaves room for
    ''' indices 1 to 12 alongside an unused slot 0.
    ''' </summary>
    Dim u(10) As String
    Dim t(9) As String
    Dim teen(9) As String
    Dim mon(12) As String
    Dim w As String

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent has run, so any code touching
    ''' controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base form's Dispose runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose, where disposing is True, and
            ' only when the designer actually created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
