<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonSaleReg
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
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dp2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dp1 = New System.Windows.Forms.DateTimePicker
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rdALL = New System.Windows.Forms.RadioButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.rdR2 = New System.Windows.Forms.RadioButton
        Me.Button9 = New System.Windows.Forms.Button
        Me.rdS = New System.Windows.Forms.RadioButton
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.co = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ti = New System.Windows.Forms.Label
        Me.exp_excel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dayTotalPrint = New System.Windows.Forms.Button
        Me.PrintDay = New System.Windows.Forms.Button
        Me.monthWisePr = New System.Windows.Forms.Button
        Me.printSumm = New System.Windows.Forms.Button
        Me.blockRepo = New System.Windows.Forms.Button
        Me.printDetail = New System.Windows.Forms.Button
        Me.Prin = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dealDetail = New System.Windows.Forms.Button
        Me.dadd = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.dnam = New System.Windows.Forms.ComboBox
        Me.dcod = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.rd3 = New System.Windows.Forms.RadioButton
        Me.rd2 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.dealCommBased = New System.Windows.Forms.Button
        Me.dayTotal = New System.Windows.Forms.Button
        Me.dayByDay = New System.Windows.Forms.Button
        Me.monthWise = New System.Windows.Forms.Button
        Me.summa = New System.Windows.Forms.Button
        Me.detail = New System.Windows.Forms.Button
        Me.dgSum = New System.Windows.Forms.Button
        Me.toS = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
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
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Location = New System.Drawing.Point(7, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(180, 116)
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
        Me.Button14.Location = New System.Drawing.Point(1085, 267)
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
        Me.Label3.Location = New System.Drawing.Point(62, 1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(267, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Non-PDS Sale Register / Report"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rdALL)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.rdR2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.rdS)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1201, 34)
        Me.Panel1.TabIndex = 308
        '
        'rdALL
        '
        Me.rdALL.AutoSize = True
        Me.rdALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdALL.Location = New System.Drawing.Point(762, 3)
        Me.rdALL.Name = "rdALL"
        Me.rdALL.Size = New System.Drawing.Size(52, 20)
        Me.rdALL.TabIndex = 10010
        Me.rdALL.TabStop = True
        Me.rdALL.Text = "ALL"
        Me.rdALL.UseVisualStyleBackColor = True
        Me.rdALL.Visible = False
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
        'rdR2
        '
        Me.rdR2.AutoSize = True
        Me.rdR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdR2.Location = New System.Drawing.Point(657, 3)
        Me.rdR2.Name = "rdR2"
        Me.rdR2.Size = New System.Drawing.Size(82, 20)
        Me.rdR2.TabIndex = 10009
        Me.rdR2.TabStop = True
        Me.rdR2.Text = "RKSY_II"
        Me.rdR2.UseVisualStyleBackColor = True
        Me.rdR2.Visible = False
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
        'rdS
        '
        Me.rdS.AutoSize = True
        Me.rdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdS.Location = New System.Drawing.Point(563, 3)
        Me.rdS.Name = "rdS"
        Me.rdS.Size = New System.Drawing.Size(68, 20)
        Me.rdS.TabIndex = 10007
        Me.rdS.TabStop = True
        Me.rdS.Text = "SPHH"
        Me.rdS.UseVisualStyleBackColor = True
        Me.rdS.Visible = False
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(7, 228)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1189, 413)
        Me.dg1.TabIndex = 1303
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(454, 209)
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
        Me.Label40.Location = New System.Drawing.Point(366, 209)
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
        Me.Label5.Location = New System.Drawing.Point(124, 208)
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
        Me.ti.Location = New System.Drawing.Point(12, 205)
        Me.ti.Name = "ti"
        Me.ti.Size = New System.Drawing.Size(93, 16)
        Me.ti.TabIndex = 1342
        Me.ti.Text = "Sale Register"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(900, 190)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(135, 23)
        Me.exp_excel.TabIndex = 1343
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.dayTotalPrint)
        Me.GroupBox1.Controls.Add(Me.PrintDay)
        Me.GroupBox1.Controls.Add(Me.monthWisePr)
        Me.GroupBox1.Controls.Add(Me.printSumm)
        Me.GroupBox1.Controls.Add(Me.blockRepo)
        Me.GroupBox1.Controls.Add(Me.printDetail)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(977, 253)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(94, 324)
        Me.GroupBox1.TabIndex = 1345
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PRINT"
        Me.GroupBox1.Visible = False
        '
        'dayTotalPrint
        '
        Me.dayTotalPrint.BackColor = System.Drawing.Color.Yellow
        Me.dayTotalPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dayTotalPrint.Location = New System.Drawing.Point(9, 255)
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
        Me.PrintDay.Location = New System.Drawing.Point(9, 203)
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
        Me.monthWisePr.Location = New System.Drawing.Point(9, 149)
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
        Me.printSumm.Location = New System.Drawing.Point(9, 94)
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
        Me.blockRepo.Location = New System.Drawing.Point(9, 19)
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
        Me.printDetail.Location = New System.Drawing.Point(9, 57)
        Me.printDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.printDetail.Name = "printDetail"
        Me.printDetail.Size = New System.Drawing.Size(79, 36)
        Me.printDetail.TabIndex = 319
        Me.printDetail.Text = "Print Detail Sales"
        Me.printDetail.UseVisualStyleBackColor = False
        Me.printDetail.Visible = False
        '
        'Prin
        '
        Me.Prin.BackColor = System.Drawing.Color.Silver
        Me.Prin.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prin.Location = New System.Drawing.Point(291, 152)
        Me.Prin.Margin = New System.Windows.Forms.Padding(4)
        Me.Prin.Name = "Prin"
        Me.Prin.Size = New System.Drawing.Size(91, 37)
        Me.Prin.TabIndex = 1410
        Me.Prin.Text = "Print"
        Me.Prin.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.dealDetail)
        Me.GroupBox2.Controls.Add(Me.dadd)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.dblo)
        Me.GroupBox2.Controls.Add(Me.dnam)
        Me.GroupBox2.Controls.Add(Me.dcod)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.rd3)
        Me.GroupBox2.Controls.Add(Me.rd2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cnam)
        Me.GroupBox2.Controls.Add(Me.dealCommBased)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(192, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1084, 116)
        Me.GroupBox2.TabIndex = 1347
        Me.GroupBox2.TabStop = False
        '
        'dealDetail
        '
        Me.dealDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dealDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealDetail.Location = New System.Drawing.Point(628, 20)
        Me.dealDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.dealDetail.Name = "dealDetail"
        Me.dealDetail.Size = New System.Drawing.Size(105, 40)
        Me.dealDetail.TabIndex = 1412
        Me.dealDetail.Text = "Sales of the Dealer"
        Me.dealDetail.UseVisualStyleBackColor = False
        '
        'dadd
        '
        Me.dadd.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadd.Location = New System.Drawing.Point(270, 52)
        Me.dadd.Name = "dadd"
        Me.dadd.Size = New System.Drawing.Size(205, 22)
        Me.dadd.TabIndex = 1420
        Me.dadd.Text = "NA"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(628, 64)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 42)
        Me.Button1.TabIndex = 1411
        Me.Button1.Text = "Total Sales"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(211, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 16)
        Me.Label43.TabIndex = 1419
        Me.Label43.Text = "Address :"
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(270, 77)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(130, 23)
        Me.dblo.TabIndex = 1414
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(270, 27)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(333, 24)
        Me.dnam.TabIndex = 1417
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(483, 79)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(130, 23)
        Me.dcod.Sorted = True
        Me.dcod.TabIndex = 1416
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(213, 82)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 16)
        Me.Label38.TabIndex = 1413
        Me.Label38.Text = "Block:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(222, 29)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 16)
        Me.Label42.TabIndex = 1418
        Me.Label42.Text = "Name:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(414, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 15)
        Me.Label39.TabIndex = 1415
        Me.Label39.Text = "Dealer No."
        '
        'rd3
        '
        Me.rd3.AutoSize = True
        Me.rd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd3.Location = New System.Drawing.Point(33, 54)
        Me.rd3.Name = "rd3"
        Me.rd3.Size = New System.Drawing.Size(157, 17)
        Me.rd3.TabIndex = 1412
        Me.rd3.Text = "Non-PDS Details Memo"
        Me.rd3.UseVisualStyleBackColor = True
        '
        'rd2
        '
        Me.rd2.AutoSize = True
        Me.rd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd2.Location = New System.Drawing.Point(33, 30)
        Me.rd2.Name = "rd2"
        Me.rd2.Size = New System.Drawing.Size(168, 17)
        Me.rd2.TabIndex = 1411
        Me.rd2.Text = "Non-PDS Summary Memo"
        Me.rd2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(836, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 334
        Me.Label4.Text = "Commodity:"
        '
        'cnam
        '
        Me.cnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(839, 37)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(158, 21)
        Me.cnam.TabIndex = 335
        '
        'dealCommBased
        '
        Me.dealCommBased.BackColor = System.Drawing.Color.White
        Me.dealCommBased.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealCommBased.Location = New System.Drawing.Point(839, 66)
        Me.dealCommBased.Margin = New System.Windows.Forms.Padding(4)
        Me.dealCommBased.Name = "dealCommBased"
        Me.dealCommBased.Size = New System.Drawing.Size(158, 36)
        Me.dealCommBased.TabIndex = 333
        Me.dealCommBased.Text = "Commodity Based Sale Details"
        Me.dealCommBased.UseVisualStyleBackColor = False
        '
        'dayTotal
        '
        Me.dayTotal.BackColor = System.Drawing.Color.Yellow
        Me.dayTotal.Location = New System.Drawing.Point(117, 150)
        Me.dayTotal.Name = "dayTotal"
        Me.dayTotal.Size = New System.Drawing.Size(68, 39)
        Me.dayTotal.TabIndex = 1409
        Me.dayTotal.Text = "One Day Total"
        Me.dayTotal.UseVisualStyleBackColor = False
        Me.dayTotal.Visible = False
        '
        'dayByDay
        '
        Me.dayByDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dayByDay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dayByDay.Location = New System.Drawing.Point(659, 152)
        Me.dayByDay.Margin = New System.Windows.Forms.Padding(4)
        Me.dayByDay.Name = "dayByDay"
        Me.dayByDay.Size = New System.Drawing.Size(90, 42)
        Me.dayByDay.TabIndex = 1397
        Me.dayByDay.Text = "Day-wise Sales (PDS)"
        Me.dayByDay.UseVisualStyleBackColor = False
        Me.dayByDay.Visible = False
        '
        'monthWise
        '
        Me.monthWise.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monthWise.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthWise.Location = New System.Drawing.Point(568, 152)
        Me.monthWise.Margin = New System.Windows.Forms.Padding(4)
        Me.monthWise.Name = "monthWise"
        Me.monthWise.Size = New System.Drawing.Size(79, 42)
        Me.monthWise.TabIndex = 1396
        Me.monthWise.Text = "Monthwise Sales (PDS)"
        Me.monthWise.UseVisualStyleBackColor = False
        Me.monthWise.Visible = False
        '
        'summa
        '
        Me.summa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.summa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.summa.Location = New System.Drawing.Point(192, 152)
        Me.summa.Margin = New System.Windows.Forms.Padding(4)
        Me.summa.Name = "summa"
        Me.summa.Size = New System.Drawing.Size(76, 37)
        Me.summa.TabIndex = 1395
        Me.summa.Text = "Summary Sales"
        Me.summa.UseVisualStyleBackColor = False
        '
        'detail
        '
        Me.detail.BackColor = System.Drawing.Color.Lime
        Me.detail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.detail.Location = New System.Drawing.Point(50, 150)
        Me.detail.Margin = New System.Windows.Forms.Padding(4)
        Me.detail.Name = "detail"
        Me.detail.Size = New System.Drawing.Size(60, 39)
        Me.detail.TabIndex = 319
        Me.detail.Text = "Detail Sales "
        Me.detail.UseVisualStyleBackColor = False
        Me.detail.Visible = False
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(1042, 189)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(136, 24)
        Me.dgSum.TabIndex = 1382
        Me.dgSum.Text = "Sum of Selected Trans."
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'toS
        '
        Me.toS.AutoSize = True
        Me.toS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toS.ForeColor = System.Drawing.Color.Red
        Me.toS.Location = New System.Drawing.Point(672, 209)
        Me.toS.Name = "toS"
        Me.toS.Size = New System.Drawing.Size(26, 13)
        Me.toS.TabIndex = 1408
        Me.toS.Text = "toS"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(571, 207)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(95, 15)
        Me.Label51.TabIndex = 1407
        Me.Label51.Text = "Total Amount:"
        '
        'NonSaleReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 679)
        Me.Controls.Add(Me.Prin)
        Me.Controls.Add(Me.toS)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.dgSum)
        Me.Controls.Add(Me.dayByDay)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.monthWise)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.ti)
        Me.Controls.Add(Me.dayTotal)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.summa)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.detail)
        Me.Name = "NonSaleReg"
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
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ti As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents blockRepo As System.Windows.Forms.Button
    Friend WithEvents printDetail As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dealCommBased As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents toS As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents detail As System.Windows.Forms.Button
    Friend WithEvents printSumm As System.Windows.Forms.Button
    Friend WithEvents summa As System.Windows.Forms.Button
    Friend WithEvents monthWise As System.Windows.Forms.Button
    Friend WithEvents monthWisePr As System.Windows.Forms.Button
    Friend WithEvents dayByDay As System.Windows.Forms.Button
    Friend WithEvents PrintDay As System.Windows.Forms.Button
    Friend WithEvents dayTotalPrint As System.Windows.Forms.Button
    Friend WithEvents dayTotal As System.Windows.Forms.Button
    Friend WithEvents Prin As System.Windows.Forms.Button
    Friend WithEvents rd2 As System.Windows.Forms.RadioButton
    Friend WithEvents rd3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdALL As System.Windows.Forms.RadioButton
    Friend WithEvents rdR2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdS As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dadd As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents dblo As System.Windows.Forms.ComboBox
    Friend WithEvents dnam As System.Windows.Forms.ComboBox
    Friend WithEvents dcod As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dealDetail As System.Windows.Forms.Button
End Class
