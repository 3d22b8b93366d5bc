<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvisedList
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
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.cSCF = New System.Windows.Forms.ComboBox
        Me.cWee = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.advLoad = New System.Windows.Forms.Button
        Me.deleAdvList = New System.Windows.Forms.Button
        Me.lastRepo = New System.Windows.Forms.Button
        Me.showAll = New System.Windows.Forms.Button
        Me.ShowAL = New System.Windows.Forms.Button
        Me.noWee = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.allMemo = New System.Windows.Forms.Button
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.dgSum = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.co = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.exp_excel = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 37)
        Me.Panel1.TabIndex = 33
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(28, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(281, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Display or Delete  Advice List"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1184, 4)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 27)
        Me.Button9.TabIndex = 1311
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(1120, 3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 28)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(1137, 7)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 56)
        Me.Button3.TabIndex = 1312
        Me.Button3.Text = "Goto Entry Page"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Controls.Add(Me.cSCF)
        Me.Panel11.Controls.Add(Me.cWee)
        Me.Panel11.Controls.Add(Me.Panel3)
        Me.Panel11.Controls.Add(Me.deleAdvList)
        Me.Panel11.Controls.Add(Me.lastRepo)
        Me.Panel11.Controls.Add(Me.showAll)
        Me.Panel11.Controls.Add(Me.ShowAL)
        Me.Panel11.Controls.Add(Me.noWee)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Controls.Add(Me.dblo)
        Me.Panel11.Controls.Add(Me.Label38)
        Me.Panel11.Controls.Add(Me.allMemo)
        Me.Panel11.Controls.Add(Me.Button3)
        Me.Panel11.Controls.Add(Me.cMon)
        Me.Panel11.Controls.Add(Me.Label37)
        Me.Panel11.Location = New System.Drawing.Point(0, 36)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1268, 106)
        Me.Panel11.TabIndex = 1302
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(98, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 1496
        Me.Label10.Text = "Week:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial Narrow", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(332, 69)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(103, 16)
        Me.Label44.TabIndex = 1493
        Me.Label44.Text = "Order No. && Date: "
        '
        'cSCF
        '
        Me.cSCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSCF.FormatString = "N0"
        Me.cSCF.FormattingEnabled = True
        Me.cSCF.Location = New System.Drawing.Point(441, 68)
        Me.cSCF.Name = "cSCF"
        Me.cSCF.Size = New System.Drawing.Size(193, 21)
        Me.cSCF.TabIndex = 1492
        Me.cSCF.Text = "NA"
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(153, 34)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(165, 20)
        Me.cWee.TabIndex = 1464
        Me.cWee.Text = "NA"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.advLoad)
        Me.Panel3.Location = New System.Drawing.Point(848, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(272, 58)
        Me.Panel3.TabIndex = 1317
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(73, 33)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(74, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Start Date:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(73, 5)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(74, 20)
        Me.dp1.TabIndex = 9
        '
        'advLoad
        '
        Me.advLoad.BackColor = System.Drawing.Color.Lime
        Me.advLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.advLoad.Location = New System.Drawing.Point(164, 9)
        Me.advLoad.Name = "advLoad"
        Me.advLoad.Size = New System.Drawing.Size(94, 42)
        Me.advLoad.TabIndex = 1316
        Me.advLoad.Text = "Load Advice List in the Period"
        Me.advLoad.UseVisualStyleBackColor = False
        '
        'deleAdvList
        '
        Me.deleAdvList.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.deleAdvList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleAdvList.ForeColor = System.Drawing.Color.White
        Me.deleAdvList.Location = New System.Drawing.Point(626, 14)
        Me.deleAdvList.Name = "deleAdvList"
        Me.deleAdvList.Size = New System.Drawing.Size(89, 48)
        Me.deleAdvList.TabIndex = 1319
        Me.deleAdvList.Text = "Delete the Advice List"
        Me.deleAdvList.UseVisualStyleBackColor = False
        '
        'lastRepo
        '
        Me.lastRepo.BackColor = System.Drawing.Color.Cyan
        Me.lastRepo.Location = New System.Drawing.Point(574, 26)
        Me.lastRepo.Name = "lastRepo"
        Me.lastRepo.Size = New System.Drawing.Size(75, 23)
        Me.lastRepo.TabIndex = 1463
        Me.lastRepo.Text = "Last Report"
        Me.lastRepo.UseVisualStyleBackColor = False
        Me.lastRepo.Visible = False
        '
        'showAll
        '
        Me.showAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.showAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.showAll.Location = New System.Drawing.Point(465, 12)
        Me.showAll.Margin = New System.Windows.Forms.Padding(4)
        Me.showAll.Name = "showAll"
        Me.showAll.Size = New System.Drawing.Size(102, 50)
        Me.showAll.TabIndex = 1462
        Me.showAll.Text = "Show Qty " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of All Dealer"
        Me.showAll.UseVisualStyleBackColor = False
        '
        'ShowAL
        '
        Me.ShowAL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ShowAL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowAL.Location = New System.Drawing.Point(356, 12)
        Me.ShowAL.Margin = New System.Windows.Forms.Padding(4)
        Me.ShowAL.Name = "ShowAL"
        Me.ShowAL.Size = New System.Drawing.Size(101, 50)
        Me.ShowAL.TabIndex = 1461
        Me.ShowAL.Text = "Show Qty " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Advice List"
        Me.ShowAL.UseVisualStyleBackColor = False
        '
        'noWee
        '
        Me.noWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noWee.Location = New System.Drawing.Point(790, 70)
        Me.noWee.Name = "noWee"
        Me.noWee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.noWee.Size = New System.Drawing.Size(49, 24)
        Me.noWee.TabIndex = 1459
        Me.noWee.Text = "1"
        Me.noWee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.noWee.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(685, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 16)
        Me.Label3.TabIndex = 1458
        Me.Label3.Text = "No. of Week:"
        Me.Label3.Visible = False
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(153, 64)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(165, 21)
        Me.dblo.TabIndex = 1443
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(96, 65)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 16)
        Me.Label38.TabIndex = 1442
        Me.Label38.Text = "Block:"
        '
        'allMemo
        '
        Me.allMemo.BackColor = System.Drawing.Color.Lime
        Me.allMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allMemo.Location = New System.Drawing.Point(12, 16)
        Me.allMemo.Name = "allMemo"
        Me.allMemo.Size = New System.Drawing.Size(73, 55)
        Me.allMemo.TabIndex = 1318
        Me.allMemo.Text = "Show All Advice List"
        Me.allMemo.UseVisualStyleBackColor = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(153, 7)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(164, 21)
        Me.cMon.TabIndex = 229
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(95, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 16)
        Me.Label37.TabIndex = 228
        Me.Label37.Text = "Month:"
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(1031, 138)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(126, 23)
        Me.dgSum.TabIndex = 1402
        Me.dgSum.Text = "Sum of Selected Items"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 1393
        Me.Label2.Text = "Item List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(13, 168)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1255, 536)
        Me.dg1.TabIndex = 1392
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(868, 146)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1396
        Me.co.Text = "count"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(754, 148)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 13)
        Me.Label54.TabIndex = 1395
        Me.Label54.Text = "No. of Item listed:"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(1159, 138)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(90, 23)
        Me.exp_excel.TabIndex = 1423
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(463, 145)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(267, 16)
        Me.Label9.TabIndex = 1424
        Me.Label9.Text = "To Select  Entry Click on Any Cell of Row"
        Me.Label9.UseWaitCursor = True
        '
        'AdvisedList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 728)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AdvisedList"
        Me.Text = "Entry from Advice List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents advLoad As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents allMemo As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents deleAdvList As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Public WithEvents noWee As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ShowAL As System.Windows.Forms.Button
    Public WithEvents cMon As System.Windows.Forms.ComboBox
    Public WithEvents dblo As System.Windows.Forms.ComboBox
    Public WithEvents co As System.Windows.Forms.Label
    Public WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents showAll As System.Windows.Forms.Button
    Friend WithEvents lastRepo As System.Windows.Forms.Button
    Friend WithEvents cWee As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cSCF As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
