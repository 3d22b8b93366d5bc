<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransferNtoN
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
        Me.tranNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tdat = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.ttim = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cnamF = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cnamT = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.qty11 = New System.Windows.Forms.TextBox
        Me.qty21 = New System.Windows.Forms.TextBox
        Me.qty31 = New System.Windows.Forms.TextBox
        Me.tnew = New System.Windows.Forms.Button
        Me.lsave = New System.Windows.Forms.Button
        Me.lshow = New System.Windows.Forms.Button
        Me.ldelete = New System.Windows.Forms.Button
        Me.lrefresh = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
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
        Me.Label3.Location = New System.Drawing.Point(300, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Transfer Normal To Normal"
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
        Me.Label1.Text = "Transfer No.:"
        '
        'tranNo
        '
        Me.tranNo.Location = New System.Drawing.Point(110, 52)
        Me.tranNo.Name = "tranNo"
        Me.tranNo.Size = New System.Drawing.Size(80, 20)
        Me.tranNo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Date:"
        '
        'tdat
        '
        Me.tdat.CustomFormat = "dd-MM-yyyy"
        Me.tdat.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdat.Location = New System.Drawing.Point(250, 52)
        Me.tdat.Name = "tdat"
        Me.tdat.Size = New System.Drawing.Size(110, 20)
        Me.tdat.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(380, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Time:"
        '
        'ttim
        '
        Me.ttim.Location = New System.Drawing.Point(420, 52)
        Me.ttim.Name = "ttim"
        Me.ttim.Size = New System.Drawing.Size(80, 20)
        Me.ttim.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "From Commodity:"
        '
        'cnamF
        '
        Me.cnamF.FormattingEnabled = True
        Me.cnamF.Location = New System.Drawing.Point(120, 87)
        Me.cnamF.Name = "cnamF"
        Me.cnamF.Size = New System.Drawing.Size(170, 21)
        Me.cnamF.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(310, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "To Commodity:"
        '
        'cnamT
        '
        Me.cnamT.FormattingEnabled = True
        Me.cnamT.Location = New System.Drawing.Point(400, 87)
        Me.cnamT.Name = "cnamT"
        Me.cnamT.Size = New System.Drawing.Size(170, 21)
        Me.cnamT.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Qty (Qtl / Kg / Grm):"
        '
        'qty11
        '
        Me.qty11.Text = "0"
        Me.qty11.Location = New System.Drawing.Point(140, 122)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(60, 20)
        Me.qty11.TabIndex = 14
        '
        'qty21
        '
        Me.qty21.Text = "00"
        Me.qty21.Location = New System.Drawing.Point(205, 122)
        Me.qty21.Name = "qty21"
        Me.qty21.Size = New System.Drawing.Size(40, 20)
        Me.qty21.TabIndex = 15
        '
        'qty31
        '
        Me.qty31.Text = "000"
        Me.qty31.Location = New System.Drawing.Point(250, 122)
        Me.qty31.Name = "qty31"
        Me.qty31.Size = New System.Drawing.Size(50, 20)
        Me.qty31.TabIndex = 16
        '
        'tnew
        '
        Me.tnew.BackColor = System.Drawing.Color.Yellow
        Me.tnew.ForeColor = System.Drawing.Color.Red
        Me.tnew.Location = New System.Drawing.Point(600, 45)
        Me.tnew.Name = "tnew"
        Me.tnew.Size = New System.Drawing.Size(90, 35)
        Me.tnew.TabIndex = 17
        Me.tnew.Text = "New"
        Me.tnew.UseVisualStyleBackColor = False
        '
        'lsave
        '
        Me.lsave.BackColor = System.Drawing.Color.Yellow
        Me.lsave.ForeColor = System.Drawing.Color.Red
        Me.lsave.Location = New System.Drawing.Point(700, 45)
        Me.lsave.Name = "lsave"
        Me.lsave.Size = New System.Drawing.Size(90, 35)
        Me.lsave.TabIndex = 18
        Me.lsave.Text = "Save"
        Me.lsave.UseVisualStyleBackColor = False
        '
        'lshow
        '
        Me.lshow.BackColor = System.Drawing.Color.Yellow
        Me.lshow.ForeColor = System.Drawing.Color.Red
        Me.lshow.Location = New System.Drawing.Point(600, 85)
        Me.lshow.Name = "lshow"
        Me.lshow.Size = New System.Drawing.Size(90, 35)
        Me.lshow.TabIndex = 19
        Me.lshow.Text = "Show"
        Me.lshow.UseVisualStyleBackColor = False
        '
        'ldelete
        '
        Me.ldelete.BackColor = System.Drawing.Color.Yellow
        Me.ldelete.ForeColor = System.Drawing.Color.Red
        Me.ldelete.Location = New System.Drawing.Point(700, 85)
        Me.ldelete.Name = "ldelete"
        Me.ldelete.Size = New System.Drawing.Size(90, 35)
        Me.ldelete.TabIndex = 20
        Me.ldelete.Text = "Delete"
        Me.ldelete.UseVisualStyleBackColor = False
        '
        'lrefresh
        '
        Me.lrefresh.BackColor = System.Drawing.Color.Yellow
        Me.lrefresh.ForeColor = System.Drawing.Color.Red
        Me.lrefresh.Location = New System.Drawing.Point(800, 45)
        Me.lrefresh.Name = "lrefresh"
        Me.lrefresh.Size = New System.Drawing.Size(90, 35)
        Me.lrefresh.TabIndex = 21
        Me.lrefresh.Text = "Refresh"
        Me.lrefresh.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(20, 165)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 13)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "No. of Items:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(100, 165)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(40, 13)
        Me.co.TabIndex = 23
        Me.co.Text = "count"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(150, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "To Delete a Transfer Click on its Row"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(20, 185)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(860, 330)
        Me.dg1.TabIndex = 25
        '
        'TransferNtoN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(900, 530)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lrefresh)
        Me.Controls.Add(Me.ldelete)
        Me.Controls.Add(Me.lshow)
        Me.Controls.Add(Me.lsave)
        Me.Controls.Add(Me.tnew)
        Me.Controls.Add(Me.qty31)
        Me.Controls.Add(Me.qty21)
        Me.Controls.Add(Me.qty11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cnamT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cnamF)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ttim)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tdat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tranNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "TransferNtoN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer Normal To Normal"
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
    Friend WithEvents tranNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ttim As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cnamF As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cnamT As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents qty11 As System.Windows.Forms.TextBox
    Friend WithEvents qty21 As System.Windows.Forms.TextBox
    Friend WithEvents qty31 As System.Windows.Forms.TextBox
    Friend WithEvents tnew As System.Windows.Forms.Button
    Friend WithEvents lsave As System.Windows.Forms.Button
    Friend WithEvents lshow As System.Windows.Forms.Button
    Friend WithEvents ldelete As System.Windows.Forms.Button
    Friend WithEvents lrefresh As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
