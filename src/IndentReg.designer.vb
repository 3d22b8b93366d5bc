Partial Class IndentReg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.hea = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.dScf = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.depoTotPaid = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.depoche = New System.Windows.Forms.TextBox()
        Me.depoban = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.depoDat = New System.Windows.Forms.DateTimePicker()
        Me.r1 = New System.Windows.Forms.RadioButton()
        Me.r2 = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.depoShoPaid = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.depoAmt = New System.Windows.Forms.TextBox()
        Me.depoExcPaid = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lupdate = New System.Windows.Forms.Button()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tCom1 = New System.Windows.Forms.ComboBox()
        Me.tGod1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.nbag = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LiftingMonth = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.schemePrintAmt = New System.Windows.Forms.Button()
        Me.CommLifted = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.doDetail = New System.Windows.Forms.Button()
        Me.doSumm = New System.Windows.Forms.Button()
        Me.schemePrint = New System.Windows.Forms.Button()
        Me.scheme = New System.Windows.Forms.Button()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.godown = New System.Windows.Forms.Button()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lrefresh = New System.Windows.Forms.Button()
        Me.ldelete = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.co = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lsave = New System.Windows.Forms.Button()
        Me.shoqty11 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.excqty11 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.totqty11 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.lshow = New System.Windows.Forms.Button()
        Me.lqty11 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ltno = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ltim = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ldat = New System.Windows.Forms.DateTimePicker()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dMon = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ddat = New System.Windows.Forms.DateTimePicker()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.series = New System.Windows.Forms.ComboBox()
        Me.lab = New System.Windows.Forms.Label()
        Me.dGod = New System.Windows.Forms.ComboBox()
        Me.cnam = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.qty11 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.drat = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.damt = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtotamt = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dnetamt = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.dNo = New System.Windows.Forms.ComboBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.fci = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.allDo = New System.Windows.Forms.Button()
        Me.commDo = New System.Windows.Forms.Button()
        Me.dratDea = New System.Windows.Forms.TextBox()
        Me.dratDis = New System.Windows.Forms.TextBox()
        Me.damtDea = New System.Windows.Forms.TextBox()
        Me.damtDis = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'hea
        '
        Me.hea.AutoSize = True
        Me.hea.BackColor = System.Drawing.Color.White
        Me.hea.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hea.ForeColor = System.Drawing.Color.Red
        Me.hea.Location = New System.Drawing.Point(11, 5)
        Me.hea.Name = "hea"
        Me.hea.Size = New System.Drawing.Size(378, 24)
        Me.hea.TabIndex = 1303
        Me.hea.Text = "Indent Register for Delivery Order(D.O.)"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1266, 2)
        Me.Panel1.TabIndex = 1304
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Cyan
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.hea)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1266, 36)
        Me.Panel2.TabIndex = 1305
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1062, 3)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(92, 31)
        Me.Button9.TabIndex = 1327
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(977, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(78, 32)
        Me.Button12.TabIndex = 1332
        Me.Button12.Text = "Refresh D.O."
        Me.Button12.UseVisualStyleBackColor = False
        '
        'dScf
        '
        Me.dScf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dScf.Location = New System.Drawing.Point(388, 132)
        Me.dScf.Name = "dScf"
        Me.dScf.Size = New System.Drawing.Size(80, 22)
        Me.dScf.TabIndex = 1322
        Me.dScf.Text = "NA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(280, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 16)
        Me.Label4.TabIndex = 1321
        Me.Label4.Text = "Distance in KM"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.dg2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.co2)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Controls.Add(Me.Label56)
        Me.Panel3.Controls.Add(Me.Button11)
        Me.Panel3.Controls.Add(Me.depoTotPaid)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Controls.Add(Me.depoche)
        Me.Panel3.Controls.Add(Me.depoban)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.depoDat)
        Me.Panel3.Controls.Add(Me.r1)
        Me.Panel3.Controls.Add(Me.r2)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.depoShoPaid)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.depoAmt)
        Me.Panel3.Controls.Add(Me.depoExcPaid)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(4, 447)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(542, 299)
        Me.Panel3.TabIndex = 1306
        '
        'dg2
        '
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(3, 99)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(529, 92)
        Me.dg2.TabIndex = 1375
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(202, 82)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(206, 14)
        Me.Label7.TabIndex = 1374
        Me.Label7.Text = "To Update or Delete Record Double  Click:"
        Me.Label7.UseWaitCursor = True
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(432, 215)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(94, 24)
        Me.Button10.TabIndex = 1373
        Me.Button10.Text = "Refresh Amt"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(452, 42)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 24)
        Me.Button8.TabIndex = 1372
        Me.Button8.Text = "Delete Amt"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(452, 17)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 24)
        Me.Button7.TabIndex = 1371
        Me.Button7.Text = "Update "
        Me.Button7.UseVisualStyleBackColor = False
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(385, 199)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(42, 15)
        Me.co2.TabIndex = 1370
        Me.co2.Text = "count"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(287, 200)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 13)
        Me.Label59.TabIndex = 1369
        Me.Label59.Text = "No. of Deposts:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(11, 194)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(168, 16)
        Me.Label56.TabIndex = 1368
        Me.Label56.Text = "Total Amount Paid in Rs.:"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(452, 68)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 24)
        Me.Button11.TabIndex = 1368
        Me.Button11.Text = "Save Amt."
        Me.Button11.UseVisualStyleBackColor = False
        '
        'depoTotPaid
        '
        Me.depoTotPaid.AutoSize = True
        Me.depoTotPaid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoTotPaid.Location = New System.Drawing.Point(190, 194)
        Me.depoTotPaid.Name = "depoTotPaid"
        Me.depoTotPaid.Size = New System.Drawing.Size(61, 16)
        Me.depoTotPaid.TabIndex = 1367
        Me.depoTotPaid.Text = "Amount:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(7, 82)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(177, 14)
        Me.Label55.TabIndex = 1366
        Me.Label55.Text = "Amount Deposited Information"
        '
        'depoche
        '
        Me.depoche.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoche.Location = New System.Drawing.Point(95, 53)
        Me.depoche.Name = "depoche"
        Me.depoche.Size = New System.Drawing.Size(79, 22)
        Me.depoche.TabIndex = 1328
        '
        'depoban
        '
        Me.depoban.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoban.FormatString = "N0"
        Me.depoban.FormattingEnabled = True
        Me.depoban.Location = New System.Drawing.Point(285, 52)
        Me.depoban.Name = "depoban"
        Me.depoban.Size = New System.Drawing.Size(123, 23)
        Me.depoban.TabIndex = 1323
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(93, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 16)
        Me.Label28.TabIndex = 1327
        Me.Label28.Text = "Cheque No.:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(224, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(145, 16)
        Me.Label29.TabIndex = 1330
        Me.Label29.Text = "Cheque/Deposit Date:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(194, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 16)
        Me.Label27.TabIndex = 1327
        Me.Label27.Text = "Bank Name:"
        '
        'depoDat
        '
        Me.depoDat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.depoDat.Location = New System.Drawing.Point(370, 14)
        Me.depoDat.Name = "depoDat"
        Me.depoDat.Size = New System.Drawing.Size(77, 20)
        Me.depoDat.TabIndex = 1329
        '
        'r1
        '
        Me.r1.AutoSize = True
        Me.r1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r1.Location = New System.Drawing.Point(15, 39)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(53, 17)
        Me.r1.TabIndex = 1328
        Me.r1.Text = "Cash"
        Me.r1.UseVisualStyleBackColor = True
        '
        'r2
        '
        Me.r2.AutoSize = True
        Me.r2.Checked = True
        Me.r2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r2.Location = New System.Drawing.Point(15, 58)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(68, 17)
        Me.r2.TabIndex = 1328
        Me.r2.TabStop = True
        Me.r2.Text = "Cheque"
        Me.r2.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 235)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(171, 16)
        Me.Label22.TabIndex = 1326
        Me.Label22.Text = "Amount Short Paid in Rs.:"
        '
        'depoShoPaid
        '
        Me.depoShoPaid.AutoSize = True
        Me.depoShoPaid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoShoPaid.Location = New System.Drawing.Point(190, 235)
        Me.depoShoPaid.Name = "depoShoPaid"
        Me.depoShoPaid.Size = New System.Drawing.Size(61, 16)
        Me.depoShoPaid.TabIndex = 1325
        Me.depoShoPaid.Text = "Amount:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 215)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(180, 16)
        Me.Label19.TabIndex = 1324
        Me.Label19.Text = "Amount Excess Paid in Rs.:"
        '
        'depoAmt
        '
        Me.depoAmt.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoAmt.Location = New System.Drawing.Point(140, 10)
        Me.depoAmt.Name = "depoAmt"
        Me.depoAmt.Size = New System.Drawing.Size(79, 22)
        Me.depoAmt.TabIndex = 1323
        '
        'depoExcPaid
        '
        Me.depoExcPaid.AutoSize = True
        Me.depoExcPaid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoExcPaid.Location = New System.Drawing.Point(190, 215)
        Me.depoExcPaid.Name = "depoExcPaid"
        Me.depoExcPaid.Size = New System.Drawing.Size(61, 16)
        Me.depoExcPaid.TabIndex = 1322
        Me.depoExcPaid.Text = "Amount:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 16)
        Me.Label18.TabIndex = 1321
        Me.Label18.Text = "Amount Deposited :"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.lupdate)
        Me.Panel5.Controls.Add(Me.cNo)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.tCom1)
        Me.Panel5.Controls.Add(Me.tGod1)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.nbag)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.LiftingMonth)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.exp_excel)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.lrefresh)
        Me.Panel5.Controls.Add(Me.ldelete)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Controls.Add(Me.co)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.lsave)
        Me.Panel5.Controls.Add(Me.shoqty11)
        Me.Panel5.Controls.Add(Me.Label53)
        Me.Panel5.Controls.Add(Me.excqty11)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.totqty11)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.dg1)
        Me.Panel5.Controls.Add(Me.lshow)
        Me.Panel5.Controls.Add(Me.lqty11)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.ltno)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.ltim)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.ldat)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Location = New System.Drawing.Point(550, 61)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(709, 685)
        Me.Panel5.TabIndex = 1307
        '
        'lupdate
        '
        Me.lupdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lupdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lupdate.Location = New System.Drawing.Point(554, 333)
        Me.lupdate.Name = "lupdate"
        Me.lupdate.Size = New System.Drawing.Size(66, 45)
        Me.lupdate.TabIndex = 1328
        Me.lupdate.Text = "UPDATE Lifting"
        Me.lupdate.UseVisualStyleBackColor = False
        Me.lupdate.Visible = False
        '
        'cNo
        '
        Me.cNo.Enabled = False
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(156, 149)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(129, 24)
        Me.cNo.TabIndex = 1835
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(2, 155)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(162, 16)
        Me.Label24.TabIndex = 1834
        Me.Label24.Text = "To Own  Transaction No:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 208)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 16)
        Me.Label23.TabIndex = 3004
        Me.Label23.Text = "To Own  Commodity:"
        '
        'tCom1
        '
        Me.tCom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCom1.FormatString = "N0"
        Me.tCom1.FormattingEnabled = True
        Me.tCom1.Location = New System.Drawing.Point(156, 204)
        Me.tCom1.Name = "tCom1"
        Me.tCom1.Size = New System.Drawing.Size(129, 23)
        Me.tCom1.TabIndex = 3005
        '
        'tGod1
        '
        Me.tGod1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tGod1.FormatString = "N0"
        Me.tGod1.FormattingEnabled = True
        Me.tGod1.Location = New System.Drawing.Point(156, 177)
        Me.tGod1.Name = "tGod1"
        Me.tGod1.Size = New System.Drawing.Size(221, 23)
        Me.tGod1.TabIndex = 3003
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(33, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 16)
        Me.Label15.TabIndex = 3002
        Me.Label15.Text = "To Own Godown:"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(198, 598)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 60)
        Me.Button5.TabIndex = 1389
        Me.Button5.Text = "Display Schemewise Rebate"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'nbag
        '
        Me.nbag.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbag.Location = New System.Drawing.Point(156, 64)
        Me.nbag.Name = "nbag"
        Me.nbag.Size = New System.Drawing.Size(103, 22)
        Me.nbag.TabIndex = 1391
        Me.nbag.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 1390
        Me.Label1.Text = "No of Bags:"
        '
        'LiftingMonth
        '
        Me.LiftingMonth.BackColor = System.Drawing.Color.Lime
        Me.LiftingMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiftingMonth.Location = New System.Drawing.Point(12, 598)
        Me.LiftingMonth.Name = "LiftingMonth"
        Me.LiftingMonth.Size = New System.Drawing.Size(181, 60)
        Me.LiftingMonth.TabIndex = 1389
        Me.LiftingMonth.Text = "Lifting of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected Month and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sele" & _
    "cted Commodity"
        Me.LiftingMonth.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(467, 227)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 24)
        Me.Button3.TabIndex = 1382
        Me.Button3.Text = "Sum of Selected Item"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(605, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 83)
        Me.Button1.TabIndex = 1379
        Me.Button1.Text = "Show Already Lifted Qty By Truck"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(587, 227)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(108, 24)
        Me.exp_excel.TabIndex = 1378
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.schemePrintAmt)
        Me.Panel4.Controls.Add(Me.CommLifted)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.doDetail)
        Me.Panel4.Controls.Add(Me.doSumm)
        Me.Panel4.Controls.Add(Me.schemePrint)
        Me.Panel4.Controls.Add(Me.scheme)
        Me.Panel4.Controls.Add(Me.dp2)
        Me.Panel4.Controls.Add(Me.godown)
        Me.Panel4.Controls.Add(Me.dp1)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Location = New System.Drawing.Point(304, 470)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(397, 204)
        Me.Panel4.TabIndex = 1377
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(158, 35)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(136, 35)
        Me.Button4.TabIndex = 1388
        Me.Button4.Text = "Selected D.O. Details"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'schemePrintAmt
        '
        Me.schemePrintAmt.BackColor = System.Drawing.Color.White
        Me.schemePrintAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schemePrintAmt.Location = New System.Drawing.Point(13, 106)
        Me.schemePrintAmt.Name = "schemePrintAmt"
        Me.schemePrintAmt.Size = New System.Drawing.Size(143, 34)
        Me.schemePrintAmt.TabIndex = 1387
        Me.schemePrintAmt.Text = "Print Scheme with Amount Lifting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.schemePrintAmt.UseVisualStyleBackColor = False
        '
        'CommLifted
        '
        Me.CommLifted.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CommLifted.Location = New System.Drawing.Point(159, 142)
        Me.CommLifted.Name = "CommLifted"
        Me.CommLifted.Size = New System.Drawing.Size(136, 36)
        Me.CommLifted.TabIndex = 1385
        Me.CommLifted.Text = "Periodic Lifting of ALL Commodity"
        Me.CommLifted.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(13, 142)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(143, 36)
        Me.Button2.TabIndex = 1384
        Me.Button2.Text = "Periodic Lifting of Selected Commodity"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'doDetail
        '
        Me.doDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.doDetail.Location = New System.Drawing.Point(158, 105)
        Me.doDetail.Name = "doDetail"
        Me.doDetail.Size = New System.Drawing.Size(136, 33)
        Me.doDetail.TabIndex = 1383
        Me.doDetail.Text = "D.O. Detailsv in Period"
        Me.doDetail.UseVisualStyleBackColor = False
        '
        'doSumm
        '
        Me.doSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.doSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.doSumm.Location = New System.Drawing.Point(157, 71)
        Me.doSumm.Name = "doSumm"
        Me.doSumm.Size = New System.Drawing.Size(137, 34)
        Me.doSumm.TabIndex = 1382
        Me.doSumm.Text = "D.O. Summary in Period"
        Me.doSumm.UseVisualStyleBackColor = False
        '
        'schemePrint
        '
        Me.schemePrint.BackColor = System.Drawing.Color.White
        Me.schemePrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schemePrint.Location = New System.Drawing.Point(13, 71)
        Me.schemePrint.Name = "schemePrint"
        Me.schemePrint.Size = New System.Drawing.Size(143, 34)
        Me.schemePrint.TabIndex = 1379
        Me.schemePrint.Text = "Print Schemewise Lifting"
        Me.schemePrint.UseVisualStyleBackColor = False
        '
        'scheme
        '
        Me.scheme.BackColor = System.Drawing.Color.Lime
        Me.scheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scheme.Location = New System.Drawing.Point(12, 33)
        Me.scheme.Name = "scheme"
        Me.scheme.Size = New System.Drawing.Size(144, 39)
        Me.scheme.TabIndex = 1378
        Me.scheme.Text = "Display Schemewise Lifting"
        Me.scheme.UseVisualStyleBackColor = False
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(227, 11)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(87, 20)
        Me.dp2.TabIndex = 10
        '
        'godown
        '
        Me.godown.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.godown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.godown.Location = New System.Drawing.Point(299, 106)
        Me.godown.Name = "godown"
        Me.godown.Size = New System.Drawing.Size(91, 71)
        Me.godown.TabIndex = 1377
        Me.godown.Text = "Show Qty Lifted  of Commodity  from Godown"
        Me.godown.UseVisualStyleBackColor = False
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(76, 10)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(80, 20)
        Me.dp1.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(7, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "Start Date:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(161, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "End Date:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(229, 236)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(223, 15)
        Me.Label9.TabIndex = 1376
        Me.Label9.Text = "To Delete Entry Click on Any Cell of Row"
        Me.Label9.UseWaitCursor = True
        '
        'lrefresh
        '
        Me.lrefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lrefresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrefresh.Location = New System.Drawing.Point(458, 6)
        Me.lrefresh.Name = "lrefresh"
        Me.lrefresh.Size = New System.Drawing.Size(104, 41)
        Me.lrefresh.TabIndex = 1328
        Me.lrefresh.Text = "Refresh Lifing"
        Me.lrefresh.UseVisualStyleBackColor = False
        '
        'ldelete
        '
        Me.ldelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ldelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldelete.Location = New System.Drawing.Point(460, 48)
        Me.ldelete.Name = "ldelete"
        Me.ldelete.Size = New System.Drawing.Size(104, 40)
        Me.ldelete.TabIndex = 1329
        Me.ldelete.Text = "Delete Lifting"
        Me.ldelete.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(12, 270)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(63, 41)
        Me.Button16.TabIndex = 1335
        Me.Button16.Text = "New Commodity"
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Visible = False
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(106, 454)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1364
        Me.co.Text = "count"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(7, 455)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(91, 13)
        Me.Label54.TabIndex = 1363
        Me.Label54.Text = "No. of Liftings:"
        '
        'lsave
        '
        Me.lsave.BackColor = System.Drawing.Color.Lime
        Me.lsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsave.Location = New System.Drawing.Point(362, 6)
        Me.lsave.Name = "lsave"
        Me.lsave.Size = New System.Drawing.Size(90, 82)
        Me.lsave.TabIndex = 1330
        Me.lsave.Text = "Save Lifting"
        Me.lsave.UseVisualStyleBackColor = False
        '
        'shoqty11
        '
        Me.shoqty11.Enabled = False
        Me.shoqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shoqty11.Location = New System.Drawing.Point(198, 563)
        Me.shoqty11.Name = "shoqty11"
        Me.shoqty11.Size = New System.Drawing.Size(81, 22)
        Me.shoqty11.TabIndex = 1357
        Me.shoqty11.Text = "0"
        Me.shoqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 567)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(185, 14)
        Me.Label53.TabIndex = 1356
        Me.Label53.Text = "Remaining Quantity to Lift in Qtl.:"
        '
        'excqty11
        '
        Me.excqty11.Enabled = False
        Me.excqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.excqty11.Location = New System.Drawing.Point(198, 523)
        Me.excqty11.Name = "excqty11"
        Me.excqty11.Size = New System.Drawing.Size(81, 22)
        Me.excqty11.TabIndex = 1350
        Me.excqty11.Text = "0"
        Me.excqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(27, 528)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(166, 14)
        Me.Label49.TabIndex = 1349
        Me.Label49.Text = "Excess Quantity Lifted in Qtl.:"
        '
        'totqty11
        '
        Me.totqty11.Enabled = False
        Me.totqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty11.Location = New System.Drawing.Point(198, 482)
        Me.totqty11.Name = "totqty11"
        Me.totqty11.Size = New System.Drawing.Size(81, 22)
        Me.totqty11.TabIndex = 1343
        Me.totqty11.Text = "0"
        Me.totqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(40, 487)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(153, 14)
        Me.Label45.TabIndex = 1342
        Me.Label45.Text = "Total Quantity Lifted in Qtl.:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 237)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 14)
        Me.Label40.TabIndex = 1341
        Me.Label40.Text = "Quantity Lifted Information :"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(3, 255)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(701, 197)
        Me.dg1.TabIndex = 1340
        '
        'lshow
        '
        Me.lshow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lshow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lshow.Location = New System.Drawing.Point(605, 92)
        Me.lshow.Name = "lshow"
        Me.lshow.Size = New System.Drawing.Size(66, 73)
        Me.lshow.TabIndex = 1339
        Me.lshow.Text = "Show Already Lifted Qty "
        Me.lshow.UseVisualStyleBackColor = False
        Me.lshow.Visible = False
        '
        'lqty11
        '
        Me.lqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lqty11.Location = New System.Drawing.Point(156, 123)
        Me.lqty11.Name = "lqty11"
        Me.lqty11.Size = New System.Drawing.Size(103, 22)
        Me.lqty11.TabIndex = 1333
        Me.lqty11.Text = "0"
        Me.lqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 128)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(147, 16)
        Me.Label39.TabIndex = 1332
        Me.Label39.Text = "Quantity Lifted in Qtl.:"
        '
        'ltno
        '
        Me.ltno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltno.FormatString = "N0"
        Me.ltno.FormattingEnabled = True
        Me.ltno.Location = New System.Drawing.Point(156, 94)
        Me.ltno.Name = "ltno"
        Me.ltno.Size = New System.Drawing.Size(156, 23)
        Me.ltno.TabIndex = 1331
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(81, 97)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 16)
        Me.Label34.TabIndex = 1330
        Me.Label34.Text = "Truck No.:"
        '
        'ltim
        '
        Me.ltim.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltim.Location = New System.Drawing.Point(156, 34)
        Me.ltim.Name = "ltim"
        Me.ltim.Size = New System.Drawing.Size(103, 22)
        Me.ltim.TabIndex = 1329
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(48, 37)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "Time of Lifting:"
        '
        'ldat
        '
        Me.ldat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ldat.Location = New System.Drawing.Point(156, 5)
        Me.ldat.Name = "ldat"
        Me.ldat.Size = New System.Drawing.Size(103, 22)
        Me.ldat.TabIndex = 103
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(52, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 16)
        Me.Label32.TabIndex = 102
        Me.Label32.Text = "Date of Lifting:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(693, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(175, 16)
        Me.Label30.TabIndex = 1321
        Me.Label30.Text = "Commodity Lifting Details:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(138, 102)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 15)
        Me.Label37.TabIndex = 228
        Me.Label37.Text = "Month:"
        '
        'dMon
        '
        Me.dMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dMon.FormatString = "N0"
        Me.dMon.FormattingEnabled = True
        Me.dMon.Location = New System.Drawing.Point(189, 99)
        Me.dMon.Name = "dMon"
        Me.dMon.Size = New System.Drawing.Size(89, 23)
        Me.dMon.TabIndex = 229
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "D.O. No."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(254, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "D.O. Date:"
        '
        'ddat
        '
        Me.ddat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ddat.Location = New System.Drawing.Point(328, 11)
        Me.ddat.Name = "ddat"
        Me.ddat.Size = New System.Drawing.Size(103, 22)
        Me.ddat.TabIndex = 101
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(11, 216)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(397, 16)
        Me.Label44.TabIndex = 240
        Me.Label44.Text = "Rate of Transport Rebate Per Quintal to M.R.Distributor in Rs.:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(374, 16)
        Me.Label10.TabIndex = 240
        Me.Label10.Text = "Rate of Transport Rebate Per Quintal to M.R.Dealer in Rs.:"
        '
        'series
        '
        Me.series.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.series.FormatString = "N0"
        Me.series.FormattingEnabled = True
        Me.series.Location = New System.Drawing.Point(76, 9)
        Me.series.Name = "series"
        Me.series.Size = New System.Drawing.Size(40, 24)
        Me.series.TabIndex = 246
        Me.series.Text = "D"
        Me.series.Visible = False
        '
        'lab
        '
        Me.lab.AutoSize = True
        Me.lab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab.Location = New System.Drawing.Point(26, 45)
        Me.lab.Name = "lab"
        Me.lab.Size = New System.Drawing.Size(159, 16)
        Me.lab.TabIndex = 247
        Me.lab.Text = "Name of  Govt.Godown:"
        '
        'dGod
        '
        Me.dGod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dGod.FormatString = "N0"
        Me.dGod.FormattingEnabled = True
        Me.dGod.Location = New System.Drawing.Point(188, 42)
        Me.dGod.Name = "dGod"
        Me.dGod.Size = New System.Drawing.Size(221, 23)
        Me.dGod.TabIndex = 248
        '
        'cnam
        '
        Me.cnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnam.FormatString = "N0"
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(189, 71)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(220, 23)
        Me.cnam.TabIndex = 266
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(97, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 265
        Me.Label2.Text = "Commodity:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 16)
        Me.Label3.TabIndex = 267
        Me.Label3.Text = "Alloted Quantity in Qtl.:"
        '
        'qty11
        '
        Me.qty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty11.Location = New System.Drawing.Point(189, 129)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(78, 22)
        Me.qty11.TabIndex = 1306
        Me.qty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 16)
        Me.Label5.TabIndex = 1312
        Me.Label5.Text = "Rate Per Quintal in Rs.:"
        '
        'drat
        '
        Me.drat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drat.Location = New System.Drawing.Point(188, 160)
        Me.drat.Name = "drat"
        Me.drat.Size = New System.Drawing.Size(79, 22)
        Me.drat.TabIndex = 1313
        Me.drat.Text = "0"
        Me.drat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(83, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 1314
        Me.Label6.Text = "Amount in Rs.:"
        '
        'damt
        '
        Me.damt.AutoSize = True
        Me.damt.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.damt.Location = New System.Drawing.Point(190, 191)
        Me.damt.Name = "damt"
        Me.damt.Size = New System.Drawing.Size(33, 16)
        Me.damt.TabIndex = 1316
        Me.damt.Text = "0.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(341, 16)
        Me.Label8.TabIndex = 1317
        Me.Label8.Text = "Amount of Transport Rebate to M.R.Distributor in Rs.:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 297)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(318, 16)
        Me.Label11.TabIndex = 1317
        Me.Label11.Text = "Amount of Transport Rebate to M.R.Dealer in Rs.:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 332)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(247, 16)
        Me.Label13.TabIndex = 1317
        Me.Label13.Text = "Total Transport Rebate Amount in Rs.:"
        '
        'dtotamt
        '
        Me.dtotamt.AutoSize = True
        Me.dtotamt.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtotamt.Location = New System.Drawing.Point(264, 332)
        Me.dtotamt.Name = "dtotamt"
        Me.dtotamt.Size = New System.Drawing.Size(33, 16)
        Me.dtotamt.TabIndex = 1318
        Me.dtotamt.Text = "0.00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 359)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(129, 16)
        Me.Label16.TabIndex = 1319
        Me.Label16.Text = "Net  Amount in Rs.:"
        '
        'dnetamt
        '
        Me.dnetamt.AutoSize = True
        Me.dnetamt.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnetamt.Location = New System.Drawing.Point(148, 359)
        Me.dnetamt.Name = "dnetamt"
        Me.dnetamt.Size = New System.Drawing.Size(33, 16)
        Me.dnetamt.TabIndex = 1320
        Me.dnetamt.Text = "0.00"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(469, 208)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(63, 91)
        Me.Button6.TabIndex = 1321
        Me.Button6.Text = "Calculate Amount"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(349, 324)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(155, 32)
        Me.Button15.TabIndex = 1334
        Me.Button15.Text = "Save D.O."
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Lime
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(349, 359)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(66, 24)
        Me.Button14.TabIndex = 1331
        Me.Button14.Text = "UPDATE "
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Lime
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(436, 359)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(68, 24)
        Me.Button13.TabIndex = 1333
        Me.Button13.Text = "DELETE"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'dNo
        '
        Me.dNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNo.FormatString = "N0"
        Me.dNo.FormattingEnabled = True
        Me.dNo.Location = New System.Drawing.Point(95, 9)
        Me.dNo.Name = "dNo"
        Me.dNo.Size = New System.Drawing.Size(97, 24)
        Me.dNo.TabIndex = 100
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.fci)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.allDo)
        Me.Panel11.Controls.Add(Me.commDo)
        Me.Panel11.Controls.Add(Me.dratDea)
        Me.Panel11.Controls.Add(Me.dratDis)
        Me.Panel11.Controls.Add(Me.damtDea)
        Me.Panel11.Controls.Add(Me.damtDis)
        Me.Panel11.Controls.Add(Me.dNo)
        Me.Panel11.Controls.Add(Me.Button13)
        Me.Panel11.Controls.Add(Me.Button14)
        Me.Panel11.Controls.Add(Me.Button15)
        Me.Panel11.Controls.Add(Me.Button6)
        Me.Panel11.Controls.Add(Me.dnetamt)
        Me.Panel11.Controls.Add(Me.Label16)
        Me.Panel11.Controls.Add(Me.dtotamt)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Controls.Add(Me.Label11)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.damt)
        Me.Panel11.Controls.Add(Me.dScf)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.drat)
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Controls.Add(Me.qty11)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.cnam)
        Me.Panel11.Controls.Add(Me.dGod)
        Me.Panel11.Controls.Add(Me.lab)
        Me.Panel11.Controls.Add(Me.series)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Controls.Add(Me.ddat)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.dMon)
        Me.Panel11.Controls.Add(Me.Label37)
        Me.Panel11.Location = New System.Drawing.Point(4, 56)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(542, 389)
        Me.Panel11.TabIndex = 1302
        '
        'fci
        '
        Me.fci.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fci.Location = New System.Drawing.Point(366, 160)
        Me.fci.Name = "fci"
        Me.fci.Size = New System.Drawing.Size(166, 22)
        Me.fci.TabIndex = 1418
        Me.fci.Text = "NA"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(284, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 15)
        Me.Label17.TabIndex = 1417
        Me.Label17.Text = "FCI RO & Date"
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(228, 11)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1414
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(201, 11)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1413
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'allDo
        '
        Me.allDo.BackColor = System.Drawing.Color.Lime
        Me.allDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allDo.Location = New System.Drawing.Point(436, 8)
        Me.allDo.Name = "allDo"
        Me.allDo.Size = New System.Drawing.Size(90, 36)
        Me.allDo.TabIndex = 1344
        Me.allDo.Text = "Load ALL D.O. "
        Me.allDo.UseVisualStyleBackColor = False
        '
        'commDo
        '
        Me.commDo.BackColor = System.Drawing.Color.Lime
        Me.commDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commDo.Location = New System.Drawing.Point(436, 61)
        Me.commDo.Name = "commDo"
        Me.commDo.Size = New System.Drawing.Size(87, 36)
        Me.commDo.TabIndex = 1343
        Me.commDo.Text = "Load D.O. of the Commodity"
        Me.commDo.UseVisualStyleBackColor = False
        '
        'dratDea
        '
        Me.dratDea.Location = New System.Drawing.Point(411, 269)
        Me.dratDea.Name = "dratDea"
        Me.dratDea.Size = New System.Drawing.Size(46, 20)
        Me.dratDea.TabIndex = 1340
        Me.dratDea.Text = "0"
        Me.dratDea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dratDis
        '
        Me.dratDis.Location = New System.Drawing.Point(411, 213)
        Me.dratDis.Name = "dratDis"
        Me.dratDis.Size = New System.Drawing.Size(46, 20)
        Me.dratDis.TabIndex = 1339
        Me.dratDis.Text = "0"
        Me.dratDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'damtDea
        '
        Me.damtDea.Location = New System.Drawing.Point(357, 296)
        Me.damtDea.Name = "damtDea"
        Me.damtDea.Size = New System.Drawing.Size(100, 20)
        Me.damtDea.TabIndex = 1337
        Me.damtDea.Text = "0"
        Me.damtDea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'damtDis
        '
        Me.damtDis.Location = New System.Drawing.Point(358, 241)
        Me.damtDis.Name = "damtDis"
        Me.damtDis.Size = New System.Drawing.Size(99, 20)
        Me.damtDis.TabIndex = 1336
        Me.damtDis.Text = "0"
        Me.damtDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndentReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1266, 748)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel11)
        Me.MaximizeBox = False
        Me.Name = "IndentReg"
        Me.Text = "Indent Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
