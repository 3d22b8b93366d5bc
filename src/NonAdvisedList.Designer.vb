<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonAdvisedList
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
        Me.new_inv = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cWee = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.allMemo = New System.Windows.Forms.Button
        Me.ShowL = New System.Windows.Forms.Button
        Me.deleAdvList = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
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
        Me.Panel1.Controls.Add(Me.new_inv)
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
        Me.Label3.Location = New System.Drawing.Point(280, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(320, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Display or Delete Non-PDS Advice List"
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
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.Yellow
        Me.new_inv.ForeColor = System.Drawing.Color.Red
        Me.new_inv.Location = New System.Drawing.Point(720, 3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(80, 26)
        Me.new_inv.TabIndex = 3
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(20, 55)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Month:"
        '
        'cMon
        '
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(80, 52)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(110, 21)
        Me.cMon.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(210, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Week:"
        '
        'cWee
        '
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(250, 52)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(120, 21)
        Me.cWee.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(390, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 13)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Block:"
        '
        'dblo
        '
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(430, 52)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(150, 21)
        Me.dblo.TabIndex = 9
        '
        'allMemo
        '
        Me.allMemo.BackColor = System.Drawing.Color.Yellow
        Me.allMemo.ForeColor = System.Drawing.Color.Red
        Me.allMemo.Location = New System.Drawing.Point(20, 85)
        Me.allMemo.Name = "allMemo"
        Me.allMemo.Size = New System.Drawing.Size(130, 35)
        Me.allMemo.TabIndex = 10
        Me.allMemo.Text = "Show All Advice List"
        Me.allMemo.UseVisualStyleBackColor = False
        '
        'ShowL
        '
        Me.ShowL.BackColor = System.Drawing.Color.Yellow
        Me.ShowL.ForeColor = System.Drawing.Color.Red
        Me.ShowL.Location = New System.Drawing.Point(160, 85)
        Me.ShowL.Name = "ShowL"
        Me.ShowL.Size = New System.Drawing.Size(130, 35)
        Me.ShowL.TabIndex = 11
        Me.ShowL.Text = "Show Advice List"
        Me.ShowL.UseVisualStyleBackColor = False
        '
        'deleAdvList
        '
        Me.deleAdvList.BackColor = System.Drawing.Color.Yellow
        Me.deleAdvList.ForeColor = System.Drawing.Color.Red
        Me.deleAdvList.Location = New System.Drawing.Point(300, 85)
        Me.deleAdvList.Name = "deleAdvList"
        Me.deleAdvList.Size = New System.Drawing.Size(130, 35)
        Me.deleAdvList.TabIndex = 12
        Me.deleAdvList.Text = "Delete the Advice List"
        Me.deleAdvList.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(20, 130)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 13)
        Me.Label54.TabIndex = 13
        Me.Label54.Text = "No. of Item listed:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(120, 130)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(40, 13)
        Me.co.TabIndex = 14
        Me.co.Text = "count"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(170, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "To Select a Week Click on Any Cell of Row"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(20, 150)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(860, 360)
        Me.dg1.TabIndex = 16
        '
        'NonAdvisedList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(900, 530)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.deleAdvList)
        Me.Controls.Add(Me.ShowL)
        Me.Controls.Add(Me.allMemo)
        Me.Controls.Add(Me.dblo)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.cWee)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cMon)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "NonAdvisedList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Non-PDS Advice List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cWee As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents dblo As System.Windows.Forms.ComboBox
    Friend WithEvents allMemo As System.Windows.Forms.Button
    Friend WithEvents ShowL As System.Windows.Forms.Button
    Friend WithEvents deleAdvList As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
