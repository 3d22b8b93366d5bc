<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonPurch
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.purNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pdat = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.recNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.rdat = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.supp = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.remark = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.unit = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.qty11 = New System.Windows.Forms.TextBox
        Me.pnew = New System.Windows.Forms.Button
        Me.psave = New System.Windows.Forms.Button
        Me.pshow = New System.Windows.Forms.Button
        Me.pdelete = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.Label3.Location = New System.Drawing.Point(320, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Non-PDS Purchase"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Purchase No.:"
        '
        'purNo
        '
        Me.purNo.Location = New System.Drawing.Point(110, 52)
        Me.purNo.Name = "purNo"
        Me.purNo.Size = New System.Drawing.Size(80, 20)
        Me.purNo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Purchase Date:"
        '
        'pdat
        '
        Me.pdat.CustomFormat = "dd-MM-yyyy"
        Me.pdat.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.pdat.Location = New System.Drawing.Point(300, 52)
        Me.pdat.Name = "pdat"
        Me.pdat.Size = New System.Drawing.Size(110, 20)
        Me.pdat.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Rec. Memo No.:"
        '
        'recNo
        '
        Me.recNo.Location = New System.Drawing.Point(110, 82)
        Me.recNo.Name = "recNo"
        Me.recNo.Size = New System.Drawing.Size(100, 20)
        Me.recNo.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(210, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Rec. Memo Date:"
        '
        'rdat
        '
        Me.rdat.CustomFormat = "dd-MM-yyyy"
        Me.rdat.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.rdat.Location = New System.Drawing.Point(300, 82)
        Me.rdat.Name = "rdat"
        Me.rdat.Size = New System.Drawing.Size(110, 20)
        Me.rdat.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Supplier:"
        '
        'supp
        '
        Me.supp.FormattingEnabled = True
        Me.supp.Location = New System.Drawing.Point(110, 112)
        Me.supp.Name = "supp"
        Me.supp.Size = New System.Drawing.Size(200, 21)
        Me.supp.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(320, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Remark:"
        '
        'remark
        '
        Me.remark.Location = New System.Drawing.Point(370, 112)
        Me.remark.Name = "remark"
        Me.remark.Size = New System.Drawing.Size(200, 20)
        Me.remark.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Commodity:"
        '
        'cnam
        '
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(110, 142)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(170, 21)
        Me.cnam.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(290, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Unit:"
        '
        'unit
        '
        Me.unit.ReadOnly = True
        Me.unit.Location = New System.Drawing.Point(320, 142)
        Me.unit.Name = "unit"
        Me.unit.Size = New System.Drawing.Size(60, 20)
        Me.unit.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(390, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Qty:"
        '
        'qty11
        '
        Me.qty11.Text = "0"
        Me.qty11.Location = New System.Drawing.Point(420, 142)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(80, 20)
        Me.qty11.TabIndex = 20
        '
        'pnew
        '
        Me.pnew.BackColor = System.Drawing.Color.Yellow
        Me.pnew.ForeColor = System.Drawing.Color.Red
        Me.pnew.Location = New System.Drawing.Point(600, 45)
        Me.pnew.Name = "pnew"
        Me.pnew.Size = New System.Drawing.Size(90, 35)
        Me.pnew.TabIndex = 21
        Me.pnew.Text = "New Purchase"
        Me.pnew.UseVisualStyleBackColor = False
        '
        'psave
        '
        Me.psave.BackColor = System.Drawing.Color.Yellow
        Me.psave.ForeColor = System.Drawing.Color.Red
        Me.psave.Location = New System.Drawing.Point(700, 45)
        Me.psave.Name = "psave"
        Me.psave.Size = New System.Drawing.Size(90, 35)
        Me.psave.TabIndex = 22
        Me.psave.Text = "Save Item"
        Me.psave.UseVisualStyleBackColor = False
        '
        'pshow
        '
        Me.pshow.BackColor = System.Drawing.Color.Yellow
        Me.pshow.ForeColor = System.Drawing.Color.Red
        Me.pshow.Location = New System.Drawing.Point(600, 85)
        Me.pshow.Name = "pshow"
        Me.pshow.Size = New System.Drawing.Size(90, 35)
        Me.pshow.TabIndex = 23
        Me.pshow.Text = "Show"
        Me.pshow.UseVisualStyleBackColor = False
        '
        'pdelete
        '
        Me.pdelete.BackColor = System.Drawing.Color.Yellow
        Me.pdelete.ForeColor = System.Drawing.Color.Red
        Me.pdelete.Location = New System.Drawing.Point(700, 85)
        Me.pdelete.Name = "pdelete"
        Me.pdelete.Size = New System.Drawing.Size(90, 35)
        Me.pdelete.TabIndex = 24
        Me.pdelete.Text = "Delete Purchase"
        Me.pdelete.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(20, 175)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 13)
        Me.Label40.TabIndex = 25
        Me.Label40.Text = "No. of Items:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(100, 175)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(40, 13)
        Me.co.TabIndex = 26
        Me.co.Text = "count"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(150, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "To Delete a Purchase Click on its Row"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(20, 195)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(860, 320)
        Me.dg1.TabIndex = 28
        '
        'NonPurch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(900, 530)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.pdelete)
        Me.Controls.Add(Me.pshow)
        Me.Controls.Add(Me.psave)
        Me.Controls.Add(Me.pnew)
        Me.Controls.Add(Me.qty11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.unit)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cnam)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.remark)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.supp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rdat)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.recNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pdat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.purNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "NonPurch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Non-PDS Purchase"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents purNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents recNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents supp As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents remark As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents unit As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents qty11 As System.Windows.Forms.TextBox
    Friend WithEvents pnew As System.Windows.Forms.Button
    Friend WithEvents psave As System.Windows.Forms.Button
    Friend WithEvents pshow As System.Windows.Forms.Button
    Friend WithEvents pdelete As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
