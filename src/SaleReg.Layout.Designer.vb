Partial Class SaleReg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.co = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ti = New System.Windows.Forms.Label()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Prin = New System.Windows.Forms.Button()
        Me.dealerAccount = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.dayTotalPrint = New System.Windows.Forms.Button()
        Me.PrintDay = New System.Windows.Forms.Button()
        Me.monthWisePr = New System.Windows.Forms.Button()
        Me.printSumm = New System.Windows.Forms.Button()
        Me.blockRepo = New System.Windows.Forms.Button()
        Me.printDetail = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.dateWiseCommo = New System.Windows.Forms.Button()
        Me.monthComm = New System.Windows.Forms.Button()
        Me.cWee = New System.Windows.Forms.ComboBox()
        Me.dayTotal = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dayByDay = New System.Windows.Forms.Button()
        Me.monthWise = New System.Windows.Forms.Button()
        Me.summa = New System.Windows.Forms.Button()
        Me.dealDetail = New System.Windows.Forms.Button()
        Me.cMon = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dadd = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cnam = New System.Windows.Forms.ComboBox()
        Me.dealCommBased = New System.Windows.Forms.Button()
        Me.dealSumm = New System.Windows.Forms.Button()
        Me.dnam = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.dcod = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dblo = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.detail = New System.Windows.Forms.Button()
        Me.blockr = New System.Windows.Forms.Button()
        Me.dgSum = New System.Windows.Forms.Button()
        Me.toS = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(7, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(179, 64)
        Me.Panel3.TabIndex = 318
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(78, 42)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(95, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(4, 20)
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
        Me.Label8.Location = New System.Drawing.Point(9, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(78, 16)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(95, 20)
        Me.dp1.TabIndex = 9
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.White
        Me.Button14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(898, 203)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(79, 42)
        Me.Button14.TabIndex = 326
        Me.Button14.Text = "Yearly Sale Report"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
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
        Me.Label3.Text = "Sale Register / Report"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1276, 34)
        Me.Panel1.TabIndex = 308
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(1015, -1)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 29)
        Me.Button2.TabIndex = 1349
        Me.Button2.Text = "Refresh"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1108, -1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(87, 29)
        Me.Button9.TabIndex = 1346
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(7, 180)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1123, 461)
        Me.dg1.TabIndex = 1303
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(114, 657)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 1306
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(26, 657)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 1305
        Me.Label40.Text = "No. of Items:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(200, 161)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(206, 14)
        Me.Label5.TabIndex = 1304
        Me.Label5.Text = "To Update or Delete Record Double  Click:"
        Me.Label5.Visible = False
        '
        'ti
        '
        Me.ti.AutoSize = True
        Me.ti.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ti.Location = New System.Drawing.Point(6, 159)
        Me.ti.Name = "ti"
        Me.ti.Size = New System.Drawing.Size(93, 16)
        Me.ti.TabIndex = 1342
        Me.ti.Text = "Sale Register"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(828, 147)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(135, 30)
        Me.exp_excel.TabIndex = 1343
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Prin)
        Me.GroupBox1.Controls.Add(Me.dealerAccount)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(1136, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(94, 495)
        Me.GroupBox1.TabIndex = 1345
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PRINT"
        '
        'Prin
        '
        Me.Prin.BackColor = System.Drawing.Color.Silver
        Me.Prin.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prin.Location = New System.Drawing.Point(8, 34)
        Me.Prin.Margin = New System.Windows.Forms.Padding(4)
        Me.Prin.Name = "Prin"
        Me.Prin.Size = New System.Drawing.Size(79, 58)
        Me.Prin.TabIndex = 1410
        Me.Prin.Text = "Print"
        Me.Prin.UseVisualStyleBackColor = False
        '
        'dealerAccount
        '
        Me.dealerAccount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dealerAccount.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealerAccount.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.dealerAccount.Location = New System.Drawing.Point(8, 349)
        Me.dealerAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.dealerAccount.Name = "dealerAccount"
        Me.dealerAccount.Size = New System.Drawing.Size(75, 39)
        Me.dealerAccount.TabIndex = 1411
        Me.dealerAccount.Text = "Dealer A/c"
        Me.dealerAccount.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(8, 311)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 31)
        Me.Button3.TabIndex = 1409
        Me.Button3.Text = "Sugar Sale"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'dayTotalPrint
        '
        Me.dayTotalPrint.BackColor = System.Drawing.Color.Yellow
        Me.dayTotalPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dayTotalPrint.Location = New System.Drawing.Point(998, 482)
        Me.dayTotalPrint.Name = "dayTotalPrint"
        Me.dayTotalPrint.Size = New System.Drawing.Size(79, 52)
        Me.dayTotalPrint.TabIndex = 1410
        Me.dayTotalPrint.Text = "Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "One Day Total"
        Me.dayTotalPrint.UseVisualStyleBackColor = False
        Me.dayTotalPrint.Visible = False
        '
        'PrintDay
        '
        Me.PrintDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PrintDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintDay.Location = New System.Drawing.Point(998, 430)
        Me.PrintDay.Margin = New System.Windows.Forms.Padding(4)
        Me.PrintDay.Name = "PrintDay"
        Me.PrintDay.Size = New System.Drawing.Size(79, 52)
        Me.PrintDay.TabIndex = 327
        Me.PrintDay.Text = "Print Day-wise Total"
        Me.PrintDay.UseVisualStyleBackColor = False
        Me.PrintDay.Visible = False
        '
        'monthWisePr
        '
        Me.monthWisePr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monthWisePr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthWisePr.Location = New System.Drawing.Point(998, 376)
        Me.monthWisePr.Margin = New System.Windows.Forms.Padding(4)
        Me.monthWisePr.Name = "monthWisePr"
        Me.monthWisePr.Size = New System.Drawing.Size(79, 52)
        Me.monthWisePr.TabIndex = 326
        Me.monthWisePr.Text = "Print Monthwise Sales"
        Me.monthWisePr.UseVisualStyleBackColor = False
        Me.monthWisePr.Visible = False
        '
        'printSumm
        '
        Me.printSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.printSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printSumm.Location = New System.Drawing.Point(998, 321)
        Me.printSumm.Margin = New System.Windows.Forms.Padding(4)
        Me.printSumm.Name = "printSumm"
        Me.printSumm.Size = New System.Drawing.Size(79, 53)
        Me.printSumm.TabIndex = 325
        Me.printSumm.Text = "Print Summary Sales"
        Me.printSumm.UseVisualStyleBackColor = False
        Me.printSumm.Visible = False
        '
        'blockRepo
        '
        Me.blockRepo.BackColor = System.Drawing.Color.White
        Me.blockRepo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blockRepo.Location = New System.Drawing.Point(998, 246)
        Me.blockRepo.Margin = New System.Windows.Forms.Padding(4)
        Me.blockRepo.Name = "blockRepo"
        Me.blockRepo.Size = New System.Drawing.Size(79, 37)
        Me.blockRepo.TabIndex = 324
        Me.blockRepo.Text = "Blockwise Sale Report"
        Me.blockRepo.UseVisualStyleBackColor = False
        Me.blockRepo.Visible = False
        '
        'printDetail
        '
        Me.printDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.printDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printDetail.Location = New System.Drawing.Point(998, 284)
        Me.printDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.printDetail.Name = "printDetail"
        Me.printDetail.Size = New System.Drawing.Size(79, 36)
        Me.printDetail.TabIndex = 319
        Me.printDetail.Text = "Print Detail Sales"
        Me.printDetail.UseVisualStyleBackColor = False
        Me.printDetail.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.dateWiseCommo)
        Me.GroupBox2.Controls.Add(Me.monthComm)
        Me.GroupBox2.Controls.Add(Me.cWee)
        Me.GroupBox2.Controls.Add(Me.dayTotal)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.dayByDay)
        Me.GroupBox2.Controls.Add(Me.monthWise)
        Me.GroupBox2.Controls.Add(Me.summa)
        Me.GroupBox2.Controls.Add(Me.dealDetail)
        Me.GroupBox2.Controls.Add(Me.cMon)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.dadd)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cnam)
        Me.GroupBox2.Controls.Add(Me.dealCommBased)
        Me.GroupBox2.Controls.Add(Me.dealSumm)
        Me.GroupBox2.Controls.Add(Me.dnam)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.dcod)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.dblo)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.detail)
        Me.GroupBox2.Controls.Add(Me.blockr)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(192, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1084, 120)
        Me.GroupBox2.TabIndex = 1347
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DISPLAY"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(212, 88)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(146, 26)
        Me.Button5.TabIndex = 1464
        Me.Button5.Text = "Month Sales"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(7, 87)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(202, 26)
        Me.Button4.TabIndex = 1463
        Me.Button4.Text = "Total Rice, Wheat, Atta, Sugar"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'dateWiseCommo
        '
        Me.dateWiseCommo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dateWiseCommo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dateWiseCommo.Location = New System.Drawing.Point(790, 57)
        Me.dateWiseCommo.Margin = New System.Windows.Forms.Padding(4)
        Me.dateWiseCommo.Name = "dateWiseCommo"
        Me.dateWiseCommo.Size = New System.Drawing.Size(67, 51)
        Me.dateWiseCommo.TabIndex = 1462
        Me.dateWiseCommo.Text = "Scheme-wise Daily Sale"
        Me.dateWiseCommo.UseVisualStyleBackColor = False
        '
        'monthComm
        '
        Me.monthComm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monthComm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthComm.Location = New System.Drawing.Point(702, 57)
        Me.monthComm.Margin = New System.Windows.Forms.Padding(4)
        Me.monthComm.Name = "monthComm"
        Me.monthComm.Size = New System.Drawing.Size(85, 51)
        Me.monthComm.TabIndex = 1461
        Me.monthComm.Text = "Scheme- wise Monthly Sale"
        Me.monthComm.UseVisualStyleBackColor = False
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Location = New System.Drawing.Point(143, 14)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(105, 23)
        Me.cWee.TabIndex = 1460
        Me.cWee.Visible = False
        '
        'dayTotal
        '
        Me.dayTotal.BackColor = System.Drawing.Color.Yellow
        Me.dayTotal.Location = New System.Drawing.Point(254, 12)
        Me.dayTotal.Name = "dayTotal"
        Me.dayTotal.Size = New System.Drawing.Size(104, 29)
        Me.dayTotal.TabIndex = 1409
        Me.dayTotal.Text = "One Day Total"
        Me.dayTotal.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(882, 12)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 51)
        Me.Button1.TabIndex = 1398
        Me.Button1.Text = "Block and Commodity Based Sale"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dayByDay
        '
        Me.dayByDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dayByDay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dayByDay.Location = New System.Drawing.Point(291, 43)
        Me.dayByDay.Margin = New System.Windows.Forms.Padding(4)
        Me.dayByDay.Name = "dayByDay"
        Me.dayByDay.Size = New System.Drawing.Size(67, 42)
        Me.dayByDay.TabIndex = 1397
        Me.dayByDay.Text = "Day-wise Total"
        Me.dayByDay.UseVisualStyleBackColor = False
        '
        'monthWise
        '
        Me.monthWise.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monthWise.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthWise.Location = New System.Drawing.Point(212, 43)
        Me.monthWise.Margin = New System.Windows.Forms.Padding(4)
        Me.monthWise.Name = "monthWise"
        Me.monthWise.Size = New System.Drawing.Size(79, 42)
        Me.monthWise.TabIndex = 1396
        Me.monthWise.Text = "Monthwise Sales"
        Me.monthWise.UseVisualStyleBackColor = False
        '
        'summa
        '
        Me.summa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.summa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.summa.Location = New System.Drawing.Point(136, 43)
        Me.summa.Margin = New System.Windows.Forms.Padding(4)
        Me.summa.Name = "summa"
        Me.summa.Size = New System.Drawing.Size(73, 42)
        Me.summa.TabIndex = 1395
        Me.summa.Text = "Summary Sales"
        Me.summa.UseVisualStyleBackColor = False
        '
        'dealDetail
        '
        Me.dealDetail.BackColor = System.Drawing.Color.Lime
        Me.dealDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealDetail.Location = New System.Drawing.Point(606, 10)
        Me.dealDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.dealDetail.Name = "dealDetail"
        Me.dealDetail.Size = New System.Drawing.Size(71, 23)
        Me.dealDetail.TabIndex = 1394
        Me.dealDetail.Text = "Detail " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dealer Sales"
        Me.dealDetail.UseVisualStyleBackColor = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(55, 15)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(82, 23)
        Me.cMon.TabIndex = 1392
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 15)
        Me.Label37.TabIndex = 1391
        Me.Label37.Text = "Week:"
        '
        'dadd
        '
        Me.dadd.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadd.Location = New System.Drawing.Point(469, 89)
        Me.dadd.Name = "dadd"
        Me.dadd.Size = New System.Drawing.Size(205, 22)
        Me.dadd.TabIndex = 337
        Me.dadd.Text = "NA"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(410, 92)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 16)
        Me.Label43.TabIndex = 336
        Me.Label43.Text = "Address :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(703, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 334
        Me.Label4.Text = "Commodity:"
        '
        'cnam
        '
        Me.cnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(706, 33)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(146, 23)
        Me.cnam.TabIndex = 335
        '
        'dealCommBased
        '
        Me.dealCommBased.BackColor = System.Drawing.Color.White
        Me.dealCommBased.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealCommBased.Location = New System.Drawing.Point(993, 13)
        Me.dealCommBased.Margin = New System.Windows.Forms.Padding(4)
        Me.dealCommBased.Name = "dealCommBased"
        Me.dealCommBased.Size = New System.Drawing.Size(78, 50)
        Me.dealCommBased.TabIndex = 333
        Me.dealCommBased.Text = "Commodity Based Sale Details"
        Me.dealCommBased.UseVisualStyleBackColor = False
        '
        'dealSumm
        '
        Me.dealSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dealSumm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealSumm.Location = New System.Drawing.Point(606, 37)
        Me.dealSumm.Margin = New System.Windows.Forms.Padding(4)
        Me.dealSumm.Name = "dealSumm"
        Me.dealSumm.Size = New System.Drawing.Size(71, 21)
        Me.dealSumm.TabIndex = 331
        Me.dealSumm.Text = "Summary Dealer Sale"
        Me.dealSumm.UseVisualStyleBackColor = False
        '
        'dnam
        '
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(469, 62)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(205, 21)
        Me.dnam.TabIndex = 329
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(361, 64)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 16)
        Me.Label42.TabIndex = 330
        Me.Label42.Text = "M.R.Dealer's Name:"
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(469, 36)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(130, 23)
        Me.dcod.Sorted = True
        Me.dcod.TabIndex = 328
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(403, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 15)
        Me.Label39.TabIndex = 327
        Me.Label39.Text = "Dealer No."
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(469, 11)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(130, 23)
        Me.dblo.TabIndex = 326
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(412, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 16)
        Me.Label38.TabIndex = 325
        Me.Label38.Text = "Block:"
        '
        'detail
        '
        Me.detail.BackColor = System.Drawing.Color.Lime
        Me.detail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.detail.Location = New System.Drawing.Point(77, 43)
        Me.detail.Margin = New System.Windows.Forms.Padding(4)
        Me.detail.Name = "detail"
        Me.detail.Size = New System.Drawing.Size(60, 42)
        Me.detail.TabIndex = 319
        Me.detail.Text = "Detail Sales "
        Me.detail.UseVisualStyleBackColor = False
        '
        'blockr
        '
        Me.blockr.BackColor = System.Drawing.Color.White
        Me.blockr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blockr.Location = New System.Drawing.Point(7, 43)
        Me.blockr.Margin = New System.Windows.Forms.Padding(4)
        Me.blockr.Name = "blockr"
        Me.blockr.Size = New System.Drawing.Size(71, 42)
        Me.blockr.TabIndex = 324
        Me.blockr.Text = "Blockwise Sale Report"
        Me.blockr.UseVisualStyleBackColor = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(970, 155)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(154, 24)
        Me.dgSum.TabIndex = 1382
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'toS
        '
        Me.toS.AutoSize = True
        Me.toS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toS.ForeColor = System.Drawing.Color.Red
        Me.toS.Location = New System.Drawing.Point(326, 657)
        Me.toS.Name = "toS"
        Me.toS.Size = New System.Drawing.Size(26, 13)
        Me.toS.TabIndex = 1408
        Me.toS.Text = "toS"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(239, 655)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(76, 15)
        Me.Label51.TabIndex = 1407
        Me.Label51.Text = "Total Sale:"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lime
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(8, 99)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(91, 41)
        Me.Button6.TabIndex = 1411
        Me.Button6.Text = "Sales withot Amt "
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lime
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(106, 99)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 40)
        Me.Button7.TabIndex = 1413
        Me.Button7.Text = "Sales with Amt "
        Me.Button7.UseVisualStyleBackColor = False
        '
        'SaleReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 679)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.toS)
        Me.Controls.Add(Me.dayTotalPrint)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.PrintDay)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.monthWisePr)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.printSumm)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.blockRepo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.printDetail)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.ti)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button14)
        Me.Name = "SaleReg"
        Me.Text = "  "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
