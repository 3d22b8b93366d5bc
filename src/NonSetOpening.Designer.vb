<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonSetOpening
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.unit = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.qty11 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.sdat = New System.Windows.Forms.DateTimePicker
        Me.save = New System.Windows.Forms.Button
        Me.shows = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 34)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(300, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Non-PDS Opening Balance"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Yellow
        Me.Button9.ForeColor = System.Drawing.Color.Red
        Me.Button9.Location = New System.Drawing.Point(810, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 26)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(720, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Commodity:"
        '
        'cnam
        '
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(130, 52)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(180, 21)
        Me.cnam.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Rate:"
        '
        'rate
        '
        Me.rate.Location = New System.Drawing.Point(130, 82)
        Me.rate.Name = "rate"
        Me.rate.Size = New System.Drawing.Size(100, 20)
        Me.rate.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(250, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Unit:"
        '
        'unit
        '
        Me.unit.Location = New System.Drawing.Point(290, 82)
        Me.unit.Name = "unit"
        Me.unit.Size = New System.Drawing.Size(60, 20)
        Me.unit.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Opening Qty:"
        '
        'qty11
        '
        Me.qty11.Text = "0"
        Me.qty11.Location = New System.Drawing.Point(130, 112)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(100, 20)
        Me.qty11.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Opening Date:"
        '
        'sdat
        '
        Me.sdat.CustomFormat = "dd-MM-yyyy"
        Me.sdat.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.sdat.Location = New System.Drawing.Point(130, 142)
        Me.sdat.Name = "sdat"
        Me.sdat.Size = New System.Drawing.Size(110, 20)
        Me.sdat.TabIndex = 13
        '
        'save
        '
        Me.save.BackColor = System.Drawing.Color.Yellow
        Me.save.ForeColor = System.Drawing.Color.Red
        Me.save.Location = New System.Drawing.Point(380, 52)
        Me.save.Name = "save"
        Me.save.Size = New System.Drawing.Size(100, 40)
        Me.save.TabIndex = 14
        Me.save.Text = "Save"
        Me.save.UseVisualStyleBackColor = False
        '
        'shows
        '
        Me.shows.BackColor = System.Drawing.Color.Yellow
        Me.shows.ForeColor = System.Drawing.Color.Red
        Me.shows.Location = New System.Drawing.Point(380, 100)
        Me.shows.Name = "shows"
        Me.shows.Size = New System.Drawing.Size(100, 40)
        Me.shows.TabIndex = 15
        Me.shows.Text = "Show Commodities"
        Me.shows.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(20, 180)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 13)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "No. of Items:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(100, 180)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(40, 13)
        Me.co.TabIndex = 17
        Me.co.Text = "count"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(20, 200)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(860, 330)
        Me.dg1.TabIndex = 18
        '
        'NonSetOpening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(900, 550)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.shows)
        Me.Controls.Add(Me.save)
        Me.Controls.Add(Me.sdat)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.qty11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.unit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cnam)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "NonSetOpening"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Non-PDS Set Opening Balance"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents unit As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents qty11 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents save As System.Windows.Forms.Button
    Friend WithEvents shows As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
