' Holds part of a designer-generated Windows Forms form: its controls as event-bound fields,
' several class-level arrays and counters, and a constructor that builds the form.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class bind to these controls'
    ''' events, and Friend makes them reachable across the assembly.
    ''' </summary>
    Friend WithEvents depoche As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents depoAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cnam1 As System.Windows.Forms.ComboBox
    Friend WithEvents printIndvi As System.Windows.Forms.Button
    Friend WithEvents deleteIndvi As System.Windows.Forms.Button
    Friend WithEvents createIndvi As System.Windows.Forms.Button
    Friend WithEvents depoDat As System.Windows.Forms.TextBox
    Friend WithEvents qty34 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label

    Dim r, i As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so u and mon hold 11 and 13 elements (indices 0–10 and 0–12),
    ''' while t and teen hold 10 each.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String
    Dim q0, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10, q11, q12 As Double

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so any setup touching them
    ''' must follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
