<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonAdvisedEntry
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.chkAmt = New System.Windows.Forms.Button
        Me.ShowAL = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.sfdSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.imp_excel = New System.Windows.Forms.Button
        Me.od1 = New System.Windows.Forms.OpenFileDialog
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.forCashMemo = New System.Windows.Forms.Button
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.adjustQty = New System.Windows.Forms.Button
        Me.noWee = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.consolidate = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.dgSum = New System.Windows.Forms.Button
        Me.co = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.cPanel = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.cWee1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.sfna = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.cMon1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dblo1 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cWee = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.cSCF = New System.Windows.Forms.ComboBox
        Me.allMemo = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.saveAllot = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.rGr = New System.Windows.Forms.RadioButton
        Me.rKg = New System.Windows.Forms.RadioButton
        Me.rQtl = New System.Windows.Forms.RadioButton
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.fna = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.scan = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.chkAmt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 40)
        Me.Panel1.TabIndex = 34
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(1031, 7)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 27)
        Me.Button2.TabIndex = 1434
        Me.Button2.Text = "Refresh"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(206, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(298, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "NonPDS-Entry from Advice List"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 1425
        Me.Label2.Text = "Item List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1106, 7)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 27)
        Me.Button9.TabIndex = 1311
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'chkAmt
        '
        Me.chkAmt.BackColor = System.Drawing.Color.Lime
        Me.chkAmt.Enabled = False
        Me.chkAmt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAmt.Location = New System.Drawing.Point(584, 0)
        Me.chkAmt.Name = "chkAmt"
        Me.chkAmt.Size = New System.Drawing.Size(117, 31)
        Me.chkAmt.TabIndex = 1434
        Me.chkAmt.Text = "Check Amount"
        Me.chkAmt.UseVisualStyleBackColor = False
        Me.chkAmt.Visible = False
        '
        'ShowAL
        '
        Me.ShowAL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ShowAL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowAL.Location = New System.Drawing.Point(975, 55)
        Me.ShowAL.Margin = New System.Windows.Forms.Padding(4)
        Me.ShowAL.Name = "ShowAL"
        Me.ShowAL.Size = New System.Drawing.Size(87, 39)
        Me.ShowAL.TabIndex = 1429
        Me.ShowAL.Text = "Show Advice List"
        Me.ShowAL.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.exp_excel.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Black
        Me.exp_excel.Location = New System.Drawing.Point(11, 41)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(105, 34)
        Me.exp_excel.TabIndex = 1429
        Me.exp_excel.Text = "Write in Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'dg1
        '
        Me.dg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(12, 129)
        Me.dg1.MultiSelect = False
        Me.dg1.Name = "dg1"
        Me.dg1.RowHeadersVisible = False
        Me.dg1.Size = New System.Drawing.Size(1257, 599)
        Me.dg1.TabIndex = 1424
        '
        'sfdSaveFile
        '
        Me.sfdSaveFile.FileName = "Untitlled"
        Me.sfdSaveFile.Filter = "Excel File|*.xls"
        '
        'imp_excel
        '
        Me.imp_excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imp_excel.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imp_excel.ForeColor = System.Drawing.Color.Black
        Me.imp_excel.Location = New System.Drawing.Point(124, 5)
        Me.imp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.imp_excel.Name = "imp_excel"
        Me.imp_excel.Size = New System.Drawing.Size(120, 34)
        Me.imp_excel.TabIndex = 1433
        Me.imp_excel.Text = "Read from Excel"
        Me.imp_excel.UseVisualStyleBackColor = False
        '
        'od1
        '
        Me.od1.FileName = "OpenFileDialog1"
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(63, 98)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(124, 23)
        Me.dblo.TabIndex = 1441
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(10, 100)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 16)
        Me.Label38.TabIndex = 1440
        Me.Label38.Text = "Block:"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(124, 41)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 34)
        Me.Button3.TabIndex = 1442
        Me.Button3.Text = "Edit in Excel"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'forCashMemo
        '
        Me.forCashMemo.BackColor = System.Drawing.Color.Lime
        Me.forCashMemo.Enabled = False
        Me.forCashMemo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.forCashMemo.Location = New System.Drawing.Point(670, 50)
        Me.forCashMemo.Margin = New System.Windows.Forms.Padding(4)
        Me.forCashMemo.Name = "forCashMemo"
        Me.forCashMemo.Size = New System.Drawing.Size(102, 52)
        Me.forCashMemo.TabIndex = 1443
        Me.forCashMemo.Text = "Save for Cash Memo"
        Me.forCashMemo.UseVisualStyleBackColor = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(63, 45)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(124, 23)
        Me.cMon.TabIndex = 1445
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(7, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 16)
        Me.Label37.TabIndex = 1444
        Me.Label37.Text = "Month:"
        '
        'adjustQty
        '
        Me.adjustQty.BackColor = System.Drawing.Color.Lime
        Me.adjustQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adjustQty.Location = New System.Drawing.Point(875, 54)
        Me.adjustQty.Name = "adjustQty"
        Me.adjustQty.Size = New System.Drawing.Size(93, 40)
        Me.adjustQty.TabIndex = 1448
        Me.adjustQty.Text = "Adjust Quantity"
        Me.adjustQty.UseVisualStyleBackColor = False
        '
        'noWee
        '
        Me.noWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noWee.Location = New System.Drawing.Point(809, 77)
        Me.noWee.Name = "noWee"
        Me.noWee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.noWee.Size = New System.Drawing.Size(49, 24)
        Me.noWee.TabIndex = 1450
        Me.noWee.Text = "1"
        Me.noWee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(779, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 15)
        Me.Label3.TabIndex = 1449
        Me.Label3.Text = "No. of Week:"
        '
        'consolidate
        '
        Me.consolidate.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.consolidate.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consolidate.ForeColor = System.Drawing.Color.Black
        Me.consolidate.Location = New System.Drawing.Point(12, 361)
        Me.consolidate.Name = "consolidate"
        Me.consolidate.Size = New System.Drawing.Size(337, 54)
        Me.consolidate.TabIndex = 1451
        Me.consolidate.Text = "Consolidated Advised List of Commodity of ALL Dealer"
        Me.consolidate.UseVisualStyleBackColor = False
        Me.consolidate.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(1057, 102)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 23)
        Me.Button4.TabIndex = 1453
        Me.Button4.Text = "Export to Excel"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(907, 103)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(143, 23)
        Me.dgSum.TabIndex = 1452
        Me.dgSum.Text = "Sum of Selected Cells"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(806, 110)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1455
        Me.co.Text = "count"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(697, 112)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 13)
        Me.Label54.TabIndex = 1454
        Me.Label54.Text = "No. of Item listed:"
        '
        'cPanel
        '
        Me.cPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cPanel.Controls.Add(Me.Label11)
        Me.cPanel.Controls.Add(Me.cWee1)
        Me.cPanel.Controls.Add(Me.Label6)
        Me.cPanel.Controls.Add(Me.sfna)
        Me.cPanel.Controls.Add(Me.Button6)
        Me.cPanel.Controls.Add(Me.Button5)
        Me.cPanel.Controls.Add(Me.cMon1)
        Me.cPanel.Controls.Add(Me.Label4)
        Me.cPanel.Controls.Add(Me.dblo1)
        Me.cPanel.Controls.Add(Me.Label5)
        Me.cPanel.Location = New System.Drawing.Point(12, 129)
        Me.cPanel.Name = "cPanel"
        Me.cPanel.Size = New System.Drawing.Size(337, 212)
        Me.cPanel.TabIndex = 1457
        Me.cPanel.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 16)
        Me.Label11.TabIndex = 1463
        Me.Label11.Text = "Copy to Week:"
        '
        'cWee1
        '
        Me.cWee1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee1.FormatString = "N0"
        Me.cWee1.FormattingEnabled = True
        Me.cWee1.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee1.Location = New System.Drawing.Point(123, 98)
        Me.cWee1.Name = "cWee1"
        Me.cWee1.Size = New System.Drawing.Size(138, 23)
        Me.cWee1.TabIndex = 1460
        Me.cWee1.Text = "NA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(205, 16)
        Me.Label6.TabIndex = 1462
        Me.Label6.Text = "Copy From Advice List File : "
        '
        'sfna
        '
        Me.sfna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sfna.Location = New System.Drawing.Point(13, 32)
        Me.sfna.Multiline = True
        Me.sfna.Name = "sfna"
        Me.sfna.Size = New System.Drawing.Size(317, 34)
        Me.sfna.TabIndex = 1461
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(43, 163)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 28)
        Me.Button6.TabIndex = 1460
        Me.Button6.Text = "Close"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(123, 163)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(138, 28)
        Me.Button5.TabIndex = 1459
        Me.Button5.Text = "Copy "
        Me.Button5.UseVisualStyleBackColor = False
        '
        'cMon1
        '
        Me.cMon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon1.FormatString = "N0"
        Me.cMon1.FormattingEnabled = True
        Me.cMon1.Location = New System.Drawing.Point(123, 72)
        Me.cMon1.Name = "cMon1"
        Me.cMon1.Size = New System.Drawing.Size(138, 23)
        Me.cMon1.TabIndex = 1450
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 1449
        Me.Label4.Text = "Copy to Month:"
        '
        'dblo1
        '
        Me.dblo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo1.FormatString = "N0"
        Me.dblo1.FormattingEnabled = True
        Me.dblo1.Location = New System.Drawing.Point(123, 125)
        Me.dblo1.Name = "dblo1"
        Me.dblo1.Size = New System.Drawing.Size(138, 23)
        Me.dblo1.TabIndex = 1448
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 1447
        Me.Label5.Text = "Copy to Block:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(11, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 35)
        Me.Button1.TabIndex = 1458
        Me.Button1.Text = "Copy Advice List"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(63, 71)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(124, 23)
        Me.cWee.TabIndex = 1459
        Me.cWee.Text = "NA"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial Narrow", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(463, 57)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(103, 16)
        Me.Label44.TabIndex = 1491
        Me.Label44.Text = "Order No. && Date: "
        '
        'cSCF
        '
        Me.cSCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSCF.FormatString = "N0"
        Me.cSCF.FormattingEnabled = True
        Me.cSCF.Location = New System.Drawing.Point(463, 81)
        Me.cSCF.Name = "cSCF"
        Me.cSCF.Size = New System.Drawing.Size(200, 23)
        Me.cSCF.TabIndex = 1490
        Me.cSCF.Text = "NA"
        '
        'allMemo
        '
        Me.allMemo.BackColor = System.Drawing.Color.Lime
        Me.allMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allMemo.Location = New System.Drawing.Point(1074, 55)
        Me.allMemo.Name = "allMemo"
        Me.allMemo.Size = New System.Drawing.Size(73, 37)
        Me.allMemo.TabIndex = 1492
        Me.allMemo.Text = "Show All Advice List"
        Me.allMemo.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.saveAllot)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.rGr)
        Me.Panel2.Controls.Add(Me.rKg)
        Me.Panel2.Controls.Add(Me.rQtl)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.fna)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.scan)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(436, 129)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(746, 259)
        Me.Panel2.TabIndex = 1463
        Me.Panel2.Visible = False
        '
        'saveAllot
        '
        Me.saveAllot.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.saveAllot.Enabled = False
        Me.saveAllot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveAllot.Location = New System.Drawing.Point(159, 191)
        Me.saveAllot.Margin = New System.Windows.Forms.Padding(4)
        Me.saveAllot.Name = "saveAllot"
        Me.saveAllot.Size = New System.Drawing.Size(138, 30)
        Me.saveAllot.TabIndex = 1495
        Me.saveAllot.Text = "Check Allotment"
        Me.saveAllot.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(15, 10)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(159, 41)
        Me.Button10.TabIndex = 1493
        Me.Button10.Text = "Select Allotment Excel Formatted File"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(383, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 24)
        Me.Label9.TabIndex = 1467
        Me.Label9.Text = "Note::"
        '
        'rGr
        '
        Me.rGr.AutoSize = True
        Me.rGr.Checked = True
        Me.rGr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rGr.ForeColor = System.Drawing.Color.Red
        Me.rGr.Location = New System.Drawing.Point(405, 59)
        Me.rGr.Name = "rGr"
        Me.rGr.Size = New System.Drawing.Size(63, 20)
        Me.rGr.TabIndex = 1466
        Me.rGr.TabStop = True
        Me.rGr.Text = "Gram"
        Me.rGr.UseVisualStyleBackColor = True
        '
        'rKg
        '
        Me.rKg.AutoSize = True
        Me.rKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rKg.ForeColor = System.Drawing.Color.Red
        Me.rKg.Location = New System.Drawing.Point(329, 59)
        Me.rKg.Name = "rKg"
        Me.rKg.Size = New System.Drawing.Size(48, 20)
        Me.rKg.TabIndex = 1465
        Me.rKg.TabStop = True
        Me.rKg.Text = "Kg."
        Me.rKg.UseVisualStyleBackColor = True
        '
        'rQtl
        '
        Me.rQtl.AutoSize = True
        Me.rQtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rQtl.ForeColor = System.Drawing.Color.Red
        Me.rQtl.Location = New System.Drawing.Point(258, 59)
        Me.rQtl.Name = "rQtl"
        Me.rQtl.Size = New System.Drawing.Size(49, 20)
        Me.rQtl.TabIndex = 1464
        Me.rQtl.TabStop = True
        Me.rQtl.Text = "Qtl."
        Me.rQtl.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Yellow
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(15, 143)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(138, 30)
        Me.Button11.TabIndex = 1463
        Me.Button11.Text = "Edit Excel File"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 16)
        Me.Label1.TabIndex = 1462
        Me.Label1.Text = "Excel File name:"
        '
        'fna
        '
        Me.fna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fna.Location = New System.Drawing.Point(15, 106)
        Me.fna.Multiline = True
        Me.fna.Name = "fna"
        Me.fna.Size = New System.Drawing.Size(682, 26)
        Me.fna.TabIndex = 1461
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(15, 191)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 30)
        Me.Button7.TabIndex = 1460
        Me.Button7.Text = "OFF"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'scan
        '
        Me.scan.BackColor = System.Drawing.Color.Yellow
        Me.scan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scan.Location = New System.Drawing.Point(159, 143)
        Me.scan.Name = "scan"
        Me.scan.Size = New System.Drawing.Size(138, 30)
        Me.scan.TabIndex = 1459
        Me.scan.Text = "Display Excel File"
        Me.scan.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(12, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(228, 16)
        Me.Label7.TabIndex = 1449
        Me.Label7.Text = "Unit of Quantity in Allotment List:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(447, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(266, 80)
        Me.Label8.TabIndex = 1447
        Me.Label8.Text = "Write ""CODE""  in place of ""SL.NO."" " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Write Phh Atta as ""PHH_ATTA" & _
            """" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Write Phh Rice as ""PHH_RICE""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Write RKSY-I-R" & _
            "ice as ""RKSY_I_RICE""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and So On......" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(1154, 54)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(99, 69)
        Me.Button8.TabIndex = 1494
        Me.Button8.Text = "Excel ALLOTMENT ON"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 1495
        Me.Label10.Text = "Week:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.imp_excel)
        Me.Panel3.Controls.Add(Me.exp_excel)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Location = New System.Drawing.Point(200, 45)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(255, 78)
        Me.Panel3.TabIndex = 1496
        '
        'NonAdvisedEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1276, 752)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.allMemo)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.cSCF)
        Me.Controls.Add(Me.cWee)
        Me.Controls.Add(Me.cPanel)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.consolidate)
        Me.Controls.Add(Me.adjustQty)
        Me.Controls.Add(Me.noWee)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cMon)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.forCashMemo)
        Me.Controls.Add(Me.dblo)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.ShowAL)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "NonAdvisedEntry"
        Me.Text = "NonPDS-Advice Entry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cPanel.ResumeLayout(False)
        Me.cPanel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents sfdSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents imp_excel As System.Windows.Forms.Button
    Friend WithEvents od1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ShowAL As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chkAmt As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents forCashMemo As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents adjustQty As System.Windows.Forms.Button
    Public WithEvents noWee As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents consolidate As System.Windows.Forms.Button
    Public WithEvents dblo As System.Windows.Forms.ComboBox
    Public WithEvents cMon As System.Windows.Forms.ComboBox
    Friend WithEvents cPanel As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents cMon1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents dblo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents sfna As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cWee1 As System.Windows.Forms.ComboBox
    Friend WithEvents cWee As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cSCF As System.Windows.Forms.ComboBox
    Friend WithEvents allMemo As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fna As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents scan As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents rGr As System.Windows.Forms.RadioButton
    Friend WithEvents rKg As System.Windows.Forms.RadioButton
    Friend WithEvents rQtl As System.Windows.Forms.RadioButton
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents saveAllot As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
