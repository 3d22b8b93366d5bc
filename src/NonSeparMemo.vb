' Declares part of a Windows Forms form, including its combo boxes, text boxes, labels and
' buttons, along with a set of per-instance counters, doubles and string arrays. The constructor
' builds the controls, and Dispose releases the designer's component container before the base
' form cleans up.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NonSeparMemo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and Friend access lets other code
    ''' in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ctno As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cSCF As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents qt1 As System.Windows.Forms.TextBox
    Friend WithEvents qt2 As System.Windows.Forms.TextBox
    Friend WithEvents qt3 As System.Windows.Forms.TextBox
    Friend WithEvents qt4 As System.Windows.Forms.TextBox
    Friend WithEvents qt5 As System.Windows.Forms.TextBox
    Friend WithEvents qt6 As System.Windows.Forms.TextBox
    Friend WithEvents qt7 As System.Windows.Forms.TextBox
    Friend WithEvents qt8 As System.Windows.Forms.TextBox
    Friend WithEvents qt9 As System.Windows.Forms.TextBox
    Friend WithEvents qt10 As System.Windows.Forms.TextBox
    Friend WithEvents qt11 As System.Windows.Forms.TextBox
    Friend WithEvents qt12 As System.Windows.Forms.TextBox
    Friend WithEvents AdvDealer As System.Windows.Forms.Button
    Friend WithEvents loadAdvList As System.Windows.Forms.Button
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents rema As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' None of these fields is shared, so each form instance keeps its own copy, starting at zero
    ''' or Nothing unless given a value.
    ''' </summary>
    Dim pFlag As Integer
    ''' <summary>
    ''' totamt and count are Public, so code outside the form can read or reset them.
    ''' </summary>
    Public totamt As Double = 0.0
    Public count As Integer = 0
    Dim r As Integer
    Dim i As Integer
    ''' <summary>
    ''' A VB array bound is the upper index, so u(10) holds 11 elements (0 to 10), t(9) holds 10 and
    ''' mon(12) holds 13.
    ''' </summary>
    Dim u(10) As String
    Dim t(9) As String
    Dim teen(9) As String
    Dim mon(12) As String
    Dim w As String
    Dim q0 As Double
    Private q1 As Double
    Private q2 As Double
    Private q3 As Double
    Private q4 As Double
    Private q5 As Double
    Private q6 As Double
    Private q7 As Double
    Private q8 As Double
    Private q9 As Double
    Private q10 As Double
    Private q11 As Double
    Private q12 As Double

    ''' <summary>
    ''' InitializeComponent must run first, or the control fields stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing, and the check avoids calling Dispose on it; when
            ' disposing is False, only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this call in Finally makes the base form dispose even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
