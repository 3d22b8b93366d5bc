<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockReg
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
        Me.exp_excel = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.shortag = New System.Windows.Forms.Button
        Me.co = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cWee = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.newNewMonth = New System.Windows.Forms.Button
        Me.newMonth = New System.Windows.Forms.Button
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.periodic = New System.Windows.Forms.Button
        Me.weekly = New System.Windows.Forms.Button
        Me.perrepo = New System.Windows.Forms.Button
        Me.weerepo = New System.Windows.Forms.Button
        Me.tranReceiDisplay = New System.Windows.Forms.Button
        Me.conPrint = New System.Windows.Forms.Button
        Me.conDisp = New System.Windows.Forms.Button
        Me.yearly = New System.Windows.Forms.Button
        Me.stock = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.monthly = New System.Windows.Forms.Button
        Me.ti = New System.Windows.Forms.Label
        Me.dgSum = New System.Windows.Forms.Button
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.dg3 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(1161, 39)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(106, 30)
        Me.exp_excel.TabIndex = 301
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1121, 1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(62, 29)
        Me.Button9.TabIndex = 299
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1051, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 29)
        Me.Button1.TabIndex = 300
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'shortag
        '
        Me.shortag.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shortag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shortag.Location = New System.Drawing.Point(1161, 70)
        Me.shortag.Margin = New System.Windows.Forms.Padding(4)
        Me.shortag.Name = "shortag"
        Me.shortag.Size = New System.Drawing.Size(106, 29)
        Me.shortag.TabIndex = 296
        Me.shortag.Text = "Shortage Entry"
        Me.shortag.UseVisualStyleBackColor = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(429, 111)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 292
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(341, 111)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 291
        Me.Label40.Text = "No. of Items:"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(5, 131)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(820, 565)
        Me.dg1.TabIndex = 290
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(324, -1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Stock Register/Report"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 36)
        Me.Panel1.TabIndex = 284
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(9, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(220, 66)
        Me.Panel3.TabIndex = 318
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(90, 37)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 13)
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
        Me.Label8.Location = New System.Drawing.Point(21, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(90, 9)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.cWee)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.newNewMonth)
        Me.Panel4.Controls.Add(Me.cMon)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.periodic)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.weekly)
        Me.Panel4.Location = New System.Drawing.Point(4, 33)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1150, 67)
        Me.Panel4.TabIndex = 307
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(284, 36)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(105, 21)
        Me.cWee.TabIndex = 1398
        Me.cWee.Text = "NA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(237, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 1397
        Me.Label2.Text = "Month"
        '
        'newNewMonth
        '
        Me.newNewMonth.BackColor = System.Drawing.Color.Cyan
        Me.newNewMonth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newNewMonth.Location = New System.Drawing.Point(833, 5)
        Me.newNewMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.newNewMonth.Name = "newNewMonth"
        Me.newNewMonth.Size = New System.Drawing.Size(84, 54)
        Me.newNewMonth.TabIndex = 1396
        Me.newNewMonth.Text = "Receipt && Delivery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of Month"
        Me.newNewMonth.UseVisualStyleBackColor = False
        '
        'newMonth
        '
        Me.newMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.newMonth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newMonth.Location = New System.Drawing.Point(635, 295)
        Me.newMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.newMonth.Name = "newMonth"
        Me.newMonth.Size = New System.Drawing.Size(84, 54)
        Me.newMonth.TabIndex = 1391
        Me.newMonth.Text = "NEW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Monthly Return"
        Me.newMonth.UseVisualStyleBackColor = False
        Me.newMonth.Visible = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(284, 3)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(105, 23)
        Me.cMon.TabIndex = 1389
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(237, 38)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 15)
        Me.Label37.TabIndex = 1388
        Me.Label37.Text = "Week:"
        '
        'periodic
        '
        Me.periodic.BackColor = System.Drawing.Color.Lime
        Me.periodic.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodic.Location = New System.Drawing.Point(532, 6)
        Me.periodic.Margin = New System.Windows.Forms.Padding(4)
        Me.periodic.Name = "periodic"
        Me.periodic.Size = New System.Drawing.Size(110, 54)
        Me.periodic.TabIndex = 319
        Me.periodic.Text = "Monthly/Forenightly Return" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.periodic.UseVisualStyleBackColor = False
        '
        'weekly
        '
        Me.weekly.BackColor = System.Drawing.Color.Lime
        Me.weekly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weekly.Location = New System.Drawing.Point(408, 6)
        Me.weekly.Margin = New System.Windows.Forms.Padding(4)
        Me.weekly.Name = "weekly"
        Me.weekly.Size = New System.Drawing.Size(71, 56)
        Me.weekly.TabIndex = 295
        Me.weekly.Text = "Weekly Return"
        Me.weekly.UseVisualStyleBackColor = False
        '
        'perrepo
        '
        Me.perrepo.BackColor = System.Drawing.Color.White
        Me.perrepo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.perrepo.Location = New System.Drawing.Point(523, 295)
        Me.perrepo.Margin = New System.Windows.Forms.Padding(4)
        Me.perrepo.Name = "perrepo"
        Me.perrepo.Size = New System.Drawing.Size(53, 54)
        Me.perrepo.TabIndex = 325
        Me.perrepo.Text = "Print Monthly"
        Me.perrepo.UseVisualStyleBackColor = False
        Me.perrepo.Visible = False
        '
        'weerepo
        '
        Me.weerepo.BackColor = System.Drawing.Color.White
        Me.weerepo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weerepo.Location = New System.Drawing.Point(399, 304)
        Me.weerepo.Margin = New System.Windows.Forms.Padding(4)
        Me.weerepo.Name = "weerepo"
        Me.weerepo.Size = New System.Drawing.Size(53, 56)
        Me.weerepo.TabIndex = 324
        Me.weerepo.Text = "Print Weekly"
        Me.weerepo.UseVisualStyleBackColor = False
        Me.weerepo.Visible = False
        '
        'tranReceiDisplay
        '
        Me.tranReceiDisplay.BackColor = System.Drawing.Color.Yellow
        Me.tranReceiDisplay.ForeColor = System.Drawing.Color.Red
        Me.tranReceiDisplay.Location = New System.Drawing.Point(715, 180)
        Me.tranReceiDisplay.Margin = New System.Windows.Forms.Padding(4)
        Me.tranReceiDisplay.Name = "tranReceiDisplay"
        Me.tranReceiDisplay.Size = New System.Drawing.Size(99, 54)
        Me.tranReceiDisplay.TabIndex = 1387
        Me.tranReceiDisplay.Text = "Display Transfer/Receive Commodity"
        Me.tranReceiDisplay.UseVisualStyleBackColor = False
        Me.tranReceiDisplay.Visible = False
        '
        'conPrint
        '
        Me.conPrint.BackColor = System.Drawing.Color.White
        Me.conPrint.Enabled = False
        Me.conPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.conPrint.Location = New System.Drawing.Point(598, 180)
        Me.conPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.conPrint.Name = "conPrint"
        Me.conPrint.Size = New System.Drawing.Size(109, 54)
        Me.conPrint.TabIndex = 327
        Me.conPrint.Text = "Print Report from 1st Apr. to End-Date "
        Me.conPrint.UseVisualStyleBackColor = False
        Me.conPrint.Visible = False
        '
        'conDisp
        '
        Me.conDisp.BackColor = System.Drawing.Color.Lime
        Me.conDisp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.conDisp.Location = New System.Drawing.Point(486, 180)
        Me.conDisp.Margin = New System.Windows.Forms.Padding(4)
        Me.conDisp.Name = "conDisp"
        Me.conDisp.Size = New System.Drawing.Size(109, 54)
        Me.conDisp.TabIndex = 326
        Me.conDisp.Text = "Display Report from 1st Apr. to End-Date "
        Me.conDisp.UseVisualStyleBackColor = False
        Me.conDisp.Visible = False
        '
        'yearly
        '
        Me.yearly.BackColor = System.Drawing.Color.Lime
        Me.yearly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.yearly.Location = New System.Drawing.Point(249, 14)
        Me.yearly.Margin = New System.Windows.Forms.Padding(4)
        Me.yearly.Name = "yearly"
        Me.yearly.Size = New System.Drawing.Size(68, 54)
        Me.yearly.TabIndex = 319
        Me.yearly.Text = "Monthwise Stock"
        Me.yearly.UseVisualStyleBackColor = False
        '
        'stock
        '
        Me.stock.BackColor = System.Drawing.Color.Lime
        Me.stock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stock.Location = New System.Drawing.Point(159, 15)
        Me.stock.Margin = New System.Windows.Forms.Padding(4)
        Me.stock.Name = "stock"
        Me.stock.Size = New System.Drawing.Size(72, 53)
        Me.stock.TabIndex = 327
        Me.stock.Text = "Stock Register"
        Me.stock.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "Commodity:"
        '
        'cnam
        '
        Me.cnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(6, 45)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(146, 23)
        Me.cnam.TabIndex = 264
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.monthly)
        Me.GroupBox1.Controls.Add(Me.yearly)
        Me.GroupBox1.Controls.Add(Me.stock)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cnam)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(832, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(438, 82)
        Me.GroupBox1.TabIndex = 308
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "OPERATION"
        '
        'monthly
        '
        Me.monthly.BackColor = System.Drawing.Color.Lime
        Me.monthly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthly.Location = New System.Drawing.Point(335, 15)
        Me.monthly.Margin = New System.Windows.Forms.Padding(4)
        Me.monthly.Name = "monthly"
        Me.monthly.Size = New System.Drawing.Size(78, 53)
        Me.monthly.TabIndex = 329
        Me.monthly.Text = "Monthly Based Yearly Stock"
        Me.monthly.UseVisualStyleBackColor = False
        '
        'ti
        '
        Me.ti.AutoSize = True
        Me.ti.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ti.Location = New System.Drawing.Point(8, 110)
        Me.ti.Name = "ti"
        Me.ti.Size = New System.Drawing.Size(99, 16)
        Me.ti.TabIndex = 1343
        Me.ti.Text = "Stock Register"
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(610, 100)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 1381
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'dg2
        '
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(832, 218)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(438, 211)
        Me.dg2.TabIndex = 1382
        '
        'dg3
        '
        Me.dg3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg3.Location = New System.Drawing.Point(832, 460)
        Me.dg3.Name = "dg3"
        Me.dg3.Size = New System.Drawing.Size(436, 234)
        Me.dg3.TabIndex = 1383
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(835, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 1384
        Me.Label1.Text = "Transfered Quantity of the Commodity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(835, 441)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 16)
        Me.Label5.TabIndex = 1386
        Me.Label5.Text = "Received Quantity of the Commodity"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Location = New System.Drawing.Point(1116, 435)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 24)
        Me.Button2.TabIndex = 1387
        Me.Button2.Text = "Sum of Selected Recei."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(158, 101)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 1388
        Me.Button3.Text = "Test"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'StockReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 706)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.newMonth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tranReceiDisplay)
        Me.Controls.Add(Me.conPrint)
        Me.Controls.Add(Me.perrepo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.weerepo)
        Me.Controls.Add(Me.conDisp)
        Me.Controls.Add(Me.dg3)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.ti)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.shortag)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "StockReg"
        Me.Text = "Stock Register/Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents shortag As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents yearly As System.Windows.Forms.Button
    Friend WithEvents periodic As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ti As System.Windows.Forms.Label
    Friend WithEvents weekly As System.Windows.Forms.Button
    Friend WithEvents perrepo As System.Windows.Forms.Button
    Friend WithEvents weerepo As System.Windows.Forms.Button
    Friend WithEvents stock As System.Windows.Forms.Button
    Friend WithEvents conDisp As System.Windows.Forms.Button
    Friend WithEvents conPrint As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents dg3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tranReceiDisplay As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents newMonth As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents monthly As System.Windows.Forms.Button
    Friend WithEvents newNewMonth As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cWee As System.Windows.Forms.ComboBox
End Class
