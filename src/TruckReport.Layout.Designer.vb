Partial Class TruckReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ltno1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.commWiseLift = New System.Windows.Forms.Button()
        Me.doTruck = New System.Windows.Forms.Button()
        Me.LifSumm = New System.Windows.Forms.Button()
        Me.LiftDetail = New System.Windows.Forms.Button()
        Me.liftAll = New System.Windows.Forms.Button()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.liftTruck = New System.Windows.Forms.Button()
        Me.printGodo = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.godownwise = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.loadDO = New System.Windows.Forms.Button()
        Me.loadTruckDo = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dna = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dcod = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.commWiseDeli = New System.Windows.Forms.Button()
        Me.replaceTruck = New System.Windows.Forms.Button()
        Me.salTrucSumm = New System.Windows.Forms.Button()
        Me.summa = New System.Windows.Forms.Button()
        Me.monthwise = New System.Windows.Forms.Button()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.printDist = New System.Windows.Forms.Button()
        Me.dealerwise = New System.Windows.Forms.Button()
        Me.detai = New System.Windows.Forms.Button()
        Me.truckDist = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.co2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ddat = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dNo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dGod = New System.Windows.Forms.ComboBox()
        Me.dnam = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.dtotqty11 = New System.Windows.Forms.TextBox()
        Me.dtotqty31 = New System.Windows.Forms.TextBox()
        Me.dtotqty21 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.totqty11 = New System.Windows.Forms.TextBox()
        Me.totqty31 = New System.Windows.Forms.TextBox()
        Me.totqty21 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.ltno = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.l1 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Button6)
        Me.Panel5.Controls.Add(Me.ltno1)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.loadDO)
        Me.Panel5.Controls.Add(Me.loadTruckDo)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.co2)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.co)
        Me.Panel5.Controls.Add(Me.dtotqty11)
        Me.Panel5.Controls.Add(Me.dtotqty31)
        Me.Panel5.Controls.Add(Me.dtotqty21)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.totqty11)
        Me.Panel5.Controls.Add(Me.totqty31)
        Me.Panel5.Controls.Add(Me.totqty21)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.l2)
        Me.Panel5.Controls.Add(Me.dg2)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.exp_excel)
        Me.Panel5.Controls.Add(Me.l1)
        Me.Panel5.Controls.Add(Me.dg1)
        Me.Panel5.Location = New System.Drawing.Point(12, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1234, 721)
        Me.Panel5.TabIndex = 1308
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Location = New System.Drawing.Point(701, 374)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(118, 28)
        Me.Button6.TabIndex = 1429
        Me.Button6.Text = "Sum of Selected Item"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'ltno1
        '
        Me.ltno1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltno1.FormatString = "N0"
        Me.ltno1.FormattingEnabled = True
        Me.ltno1.Location = New System.Drawing.Point(381, 33)
        Me.ltno1.Name = "ltno1"
        Me.ltno1.Size = New System.Drawing.Size(108, 23)
        Me.ltno1.TabIndex = 1428
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(398, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 15)
        Me.Label15.TabIndex = 1427
        Me.Label15.Text = "New Truck No.:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.Button2)
        Me.Panel6.Controls.Add(Me.commWiseLift)
        Me.Panel6.Controls.Add(Me.doTruck)
        Me.Panel6.Controls.Add(Me.LifSumm)
        Me.Panel6.Controls.Add(Me.LiftDetail)
        Me.Panel6.Controls.Add(Me.liftAll)
        Me.Panel6.Controls.Add(Me.cb1)
        Me.Panel6.Controls.Add(Me.liftTruck)
        Me.Panel6.Controls.Add(Me.printGodo)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.godownwise)
        Me.Panel6.Location = New System.Drawing.Point(931, 131)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(286, 237)
        Me.Panel6.TabIndex = 1422
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(121, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 39)
        Me.Button2.TabIndex = 1432
        Me.Button2.Text = "Print Single Commodity"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'commWiseLift
        '
        Me.commWiseLift.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.commWiseLift.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commWiseLift.ForeColor = System.Drawing.Color.White
        Me.commWiseLift.Location = New System.Drawing.Point(97, 158)
        Me.commWiseLift.Name = "commWiseLift"
        Me.commWiseLift.Size = New System.Drawing.Size(103, 57)
        Me.commWiseLift.TabIndex = 1431
        Me.commWiseLift.Text = "Display Commoditywise Charge"
        Me.commWiseLift.UseVisualStyleBackColor = False
        '
        'doTruck
        '
        Me.doTruck.Location = New System.Drawing.Point(203, 19)
        Me.doTruck.Name = "doTruck"
        Me.doTruck.Size = New System.Drawing.Size(75, 57)
        Me.doTruck.TabIndex = 1430
        Me.doTruck.Text = "Replace Truck in Lifting"
        Me.doTruck.UseVisualStyleBackColor = True
        '
        'LifSumm
        '
        Me.LifSumm.BackColor = System.Drawing.Color.Lime
        Me.LifSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LifSumm.Location = New System.Drawing.Point(8, 176)
        Me.LifSumm.Name = "LifSumm"
        Me.LifSumm.Size = New System.Drawing.Size(87, 39)
        Me.LifSumm.TabIndex = 1423
        Me.LifSumm.Text = "Truck-wise Summary "
        Me.LifSumm.UseVisualStyleBackColor = False
        '
        'LiftDetail
        '
        Me.LiftDetail.BackColor = System.Drawing.Color.Lime
        Me.LiftDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiftDetail.Location = New System.Drawing.Point(8, 148)
        Me.LiftDetail.Name = "LiftDetail"
        Me.LiftDetail.Size = New System.Drawing.Size(87, 29)
        Me.LiftDetail.TabIndex = 1422
        Me.LiftDetail.Text = "Details "
        Me.LiftDetail.UseVisualStyleBackColor = False
        '
        'liftAll
        '
        Me.liftAll.BackColor = System.Drawing.Color.Lime
        Me.liftAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.liftAll.Location = New System.Drawing.Point(8, 105)
        Me.liftAll.Name = "liftAll"
        Me.liftAll.Size = New System.Drawing.Size(87, 44)
        Me.liftAll.TabIndex = 1421
        Me.liftAll.Text = "Detail without Transport"
        Me.liftAll.UseVisualStyleBackColor = False
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1.Location = New System.Drawing.Point(9, 82)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(129, 17)
        Me.cb1.TabIndex = 1421
        Me.cb1.Text = "Include Truck No."
        Me.cb1.UseVisualStyleBackColor = True
        '
        'liftTruck
        '
        Me.liftTruck.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.liftTruck.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.liftTruck.Location = New System.Drawing.Point(8, 37)
        Me.liftTruck.Name = "liftTruck"
        Me.liftTruck.Size = New System.Drawing.Size(107, 39)
        Me.liftTruck.TabIndex = 1421
        Me.liftTruck.Text = "Load Truck No. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used for Lifting"
        Me.liftTruck.UseVisualStyleBackColor = False
        '
        'printGodo
        '
        Me.printGodo.BackColor = System.Drawing.Color.White
        Me.printGodo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printGodo.Location = New System.Drawing.Point(203, 162)
        Me.printGodo.Name = "printGodo"
        Me.printGodo.Size = New System.Drawing.Size(75, 50)
        Me.printGodo.TabIndex = 1416
        Me.printGodo.Text = "Print Charge"
        Me.printGodo.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 4)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(188, 18)
        Me.Label14.TabIndex = 1417
        Me.Label14.Text = "Transportation of Lifting"
        '
        'godownwise
        '
        Me.godownwise.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.godownwise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.godownwise.ForeColor = System.Drawing.Color.White
        Me.godownwise.Location = New System.Drawing.Point(97, 102)
        Me.godownwise.Name = "godownwise"
        Me.godownwise.Size = New System.Drawing.Size(103, 57)
        Me.godownwise.TabIndex = 1415
        Me.godownwise.Text = "Display Godownwise Charge"
        Me.godownwise.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.ForeColor = System.Drawing.Color.Red
        Me.Button5.Location = New System.Drawing.Point(820, 374)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(104, 27)
        Me.Button5.TabIndex = 1419
        Me.Button5.Text = "Export to Excel"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.UseWaitCursor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Cyan
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(585, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(127, 56)
        Me.Button4.TabIndex = 1417
        Me.Button4.Text = "Load Truck No. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used for Lifting and Distribution Both."
        Me.Button4.UseVisualStyleBackColor = False
        '
        'loadDO
        '
        Me.loadDO.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.loadDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadDO.Location = New System.Drawing.Point(712, 8)
        Me.loadDO.Name = "loadDO"
        Me.loadDO.Size = New System.Drawing.Size(93, 54)
        Me.loadDO.TabIndex = 1414
        Me.loadDO.Text = "Load D.O.No. Based on Truck No."
        Me.loadDO.UseVisualStyleBackColor = False
        '
        'loadTruckDo
        '
        Me.loadTruckDo.BackColor = System.Drawing.Color.White
        Me.loadTruckDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadTruckDo.Location = New System.Drawing.Point(492, 6)
        Me.loadTruckDo.Name = "loadTruckDo"
        Me.loadTruckDo.Size = New System.Drawing.Size(93, 56)
        Me.loadTruckDo.TabIndex = 1413
        Me.loadTruckDo.Text = "Load Truck No. Based on D.O.No."
        Me.loadTruckDo.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.dna)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.dcod)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.commWiseDeli)
        Me.Panel4.Controls.Add(Me.replaceTruck)
        Me.Panel4.Controls.Add(Me.salTrucSumm)
        Me.Panel4.Controls.Add(Me.summa)
        Me.Panel4.Controls.Add(Me.monthwise)
        Me.Panel4.Controls.Add(Me.cb2)
        Me.Panel4.Controls.Add(Me.printDist)
        Me.Panel4.Controls.Add(Me.dealerwise)
        Me.Panel4.Controls.Add(Me.detai)
        Me.Panel4.Controls.Add(Me.truckDist)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Location = New System.Drawing.Point(931, 374)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(286, 292)
        Me.Panel4.TabIndex = 1415
        '
        'dna
        '
        Me.dna.FormattingEnabled = True
        Me.dna.Location = New System.Drawing.Point(77, 63)
        Me.dna.Name = "dna"
        Me.dna.Size = New System.Drawing.Size(197, 21)
        Me.dna.TabIndex = 1435
        Me.dna.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1436
        Me.Label1.Text = "Name:"
        Me.Label1.Visible = False
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(77, 35)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(197, 23)
        Me.dcod.TabIndex = 1434
        Me.dcod.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(8, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(68, 13)
        Me.Label39.TabIndex = 1433
        Me.Label39.Text = "Dealer No."
        Me.Label39.Visible = False
        '
        'commWiseDeli
        '
        Me.commWiseDeli.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.commWiseDeli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commWiseDeli.ForeColor = System.Drawing.Color.White
        Me.commWiseDeli.Location = New System.Drawing.Point(97, 233)
        Me.commWiseDeli.Name = "commWiseDeli"
        Me.commWiseDeli.Size = New System.Drawing.Size(105, 54)
        Me.commWiseDeli.TabIndex = 1432
        Me.commWiseDeli.Text = "Uptodate Commoditywise Charge"
        Me.commWiseDeli.UseVisualStyleBackColor = False
        '
        'replaceTruck
        '
        Me.replaceTruck.Location = New System.Drawing.Point(203, 233)
        Me.replaceTruck.Name = "replaceTruck"
        Me.replaceTruck.Size = New System.Drawing.Size(75, 54)
        Me.replaceTruck.TabIndex = 1427
        Me.replaceTruck.Text = "Replace Truck in Memo"
        Me.replaceTruck.UseVisualStyleBackColor = True
        '
        'salTrucSumm
        '
        Me.salTrucSumm.BackColor = System.Drawing.Color.Lime
        Me.salTrucSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salTrucSumm.Location = New System.Drawing.Point(10, 193)
        Me.salTrucSumm.Name = "salTrucSumm"
        Me.salTrucSumm.Size = New System.Drawing.Size(87, 39)
        Me.salTrucSumm.TabIndex = 1424
        Me.salTrucSumm.Text = "Truck-wise Summary "
        Me.salTrucSumm.UseVisualStyleBackColor = False
        '
        'summa
        '
        Me.summa.BackColor = System.Drawing.Color.Lime
        Me.summa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.summa.Location = New System.Drawing.Point(10, 164)
        Me.summa.Name = "summa"
        Me.summa.Size = New System.Drawing.Size(87, 29)
        Me.summa.TabIndex = 1420
        Me.summa.Text = "Summary "
        Me.summa.UseVisualStyleBackColor = False
        '
        'monthwise
        '
        Me.monthwise.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.monthwise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthwise.ForeColor = System.Drawing.Color.White
        Me.monthwise.Location = New System.Drawing.Point(10, 233)
        Me.monthwise.Name = "monthwise"
        Me.monthwise.Size = New System.Drawing.Size(87, 54)
        Me.monthwise.TabIndex = 1419
        Me.monthwise.Text = "Month-wise Charge"
        Me.monthwise.UseVisualStyleBackColor = False
        Me.monthwise.Visible = False
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb2.Location = New System.Drawing.Point(7, 90)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(129, 17)
        Me.cb2.TabIndex = 1417
        Me.cb2.Text = "Include Truck No."
        Me.cb2.UseVisualStyleBackColor = True
        '
        'printDist
        '
        Me.printDist.BackColor = System.Drawing.Color.White
        Me.printDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printDist.Location = New System.Drawing.Point(200, 164)
        Me.printDist.Name = "printDist"
        Me.printDist.Size = New System.Drawing.Size(74, 59)
        Me.printDist.TabIndex = 1418
        Me.printDist.Text = "Print Charge"
        Me.printDist.UseVisualStyleBackColor = False
        '
        'dealerwise
        '
        Me.dealerwise.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dealerwise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealerwise.ForeColor = System.Drawing.Color.White
        Me.dealerwise.Location = New System.Drawing.Point(104, 164)
        Me.dealerwise.Name = "dealerwise"
        Me.dealerwise.Size = New System.Drawing.Size(92, 59)
        Me.dealerwise.TabIndex = 1417
        Me.dealerwise.Text = " Display Dealerwise Charge"
        Me.dealerwise.UseVisualStyleBackColor = False
        '
        'detai
        '
        Me.detai.BackColor = System.Drawing.Color.Lime
        Me.detai.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.detai.Location = New System.Drawing.Point(11, 127)
        Me.detai.Name = "detai"
        Me.detai.Size = New System.Drawing.Size(87, 36)
        Me.detai.TabIndex = 1415
        Me.detai.Text = "Detail "
        Me.detai.UseVisualStyleBackColor = False
        '
        'truckDist
        '
        Me.truckDist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.truckDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.truckDist.Location = New System.Drawing.Point(103, 127)
        Me.truckDist.Name = "truckDist"
        Me.truckDist.Size = New System.Drawing.Size(174, 36)
        Me.truckDist.TabIndex = 1416
        Me.truckDist.Text = "Load Truck No. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used for Distribution."
        Me.truckDist.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 9)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(229, 18)
        Me.Label13.TabIndex = 1416
        Me.Label13.Text = "Transportation of Distribution"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(197, 672)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 13)
        Me.Label11.TabIndex = 1409
        Me.Label11.Text = "No. of Distribution:"
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Yellow
        Me.co2.Location = New System.Drawing.Point(313, 670)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(45, 16)
        Me.co2.TabIndex = 1408
        Me.co2.Text = "count"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(687, 62)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 28)
        Me.Button3.TabIndex = 1382
        Me.Button3.Text = "Sum of Selected Item"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ddat)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.dNo)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.dGod)
        Me.Panel2.Controls.Add(Me.dnam)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(931, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(286, 121)
        Me.Panel2.TabIndex = 1407
        '
        'ddat
        '
        Me.ddat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ddat.Location = New System.Drawing.Point(89, 32)
        Me.ddat.Name = "ddat"
        Me.ddat.Size = New System.Drawing.Size(103, 22)
        Me.ddat.TabIndex = 1412
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 1411
        Me.Label21.Text = "D.O. Date:"
        '
        'dNo
        '
        Me.dNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNo.FormatString = "N0"
        Me.dNo.FormattingEnabled = True
        Me.dNo.Location = New System.Drawing.Point(89, 4)
        Me.dNo.Name = "dNo"
        Me.dNo.Size = New System.Drawing.Size(112, 24)
        Me.dNo.TabIndex = 1408
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 1407
        Me.Label20.Text = "D.O. No."
        '
        'dGod
        '
        Me.dGod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dGod.FormatString = "N0"
        Me.dGod.FormattingEnabled = True
        Me.dGod.Location = New System.Drawing.Point(91, 90)
        Me.dGod.Name = "dGod"
        Me.dGod.Size = New System.Drawing.Size(177, 23)
        Me.dGod.TabIndex = 1405
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormatString = "N0"
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(89, 60)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(179, 23)
        Me.dnam.TabIndex = 1401
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 1400
        Me.Label7.Text = "Commodity:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 16)
        Me.Label9.TabIndex = 1404
        Me.Label9.Text = "Godown:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(237, 378)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 13)
        Me.Label54.TabIndex = 1403
        Me.Label54.Text = "No. of Items:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Yellow
        Me.co.Location = New System.Drawing.Point(336, 377)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(45, 16)
        Me.co.TabIndex = 1402
        Me.co.Text = "count"
        '
        'dtotqty11
        '
        Me.dtotqty11.Enabled = False
        Me.dtotqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtotqty11.Location = New System.Drawing.Point(524, 667)
        Me.dtotqty11.Name = "dtotqty11"
        Me.dtotqty11.Size = New System.Drawing.Size(64, 22)
        Me.dtotqty11.TabIndex = 1394
        Me.dtotqty11.Text = "0"
        Me.dtotqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtotqty31
        '
        Me.dtotqty31.Enabled = False
        Me.dtotqty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtotqty31.Location = New System.Drawing.Point(632, 667)
        Me.dtotqty31.Name = "dtotqty31"
        Me.dtotqty31.Size = New System.Drawing.Size(35, 22)
        Me.dtotqty31.TabIndex = 1396
        Me.dtotqty31.Text = "000"
        Me.dtotqty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtotqty21
        '
        Me.dtotqty21.Enabled = False
        Me.dtotqty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtotqty21.Location = New System.Drawing.Point(594, 667)
        Me.dtotqty21.Name = "dtotqty21"
        Me.dtotqty21.Size = New System.Drawing.Size(32, 22)
        Me.dtotqty21.TabIndex = 1395
        Me.dtotqty21.Text = "00"
        Me.dtotqty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(373, 672)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 14)
        Me.Label5.TabIndex = 1393
        Me.Label5.Text = "Total Quantity Distributed:"
        '
        'totqty11
        '
        Me.totqty11.Enabled = False
        Me.totqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty11.Location = New System.Drawing.Point(524, 374)
        Me.totqty11.Name = "totqty11"
        Me.totqty11.Size = New System.Drawing.Size(64, 22)
        Me.totqty11.TabIndex = 1387
        Me.totqty11.Text = "0"
        Me.totqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'totqty31
        '
        Me.totqty31.Enabled = False
        Me.totqty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty31.Location = New System.Drawing.Point(632, 374)
        Me.totqty31.Name = "totqty31"
        Me.totqty31.Size = New System.Drawing.Size(35, 22)
        Me.totqty31.TabIndex = 1389
        Me.totqty31.Text = "000"
        Me.totqty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'totqty21
        '
        Me.totqty21.Enabled = False
        Me.totqty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty21.Location = New System.Drawing.Point(594, 374)
        Me.totqty21.Name = "totqty21"
        Me.totqty21.Size = New System.Drawing.Size(32, 22)
        Me.totqty21.TabIndex = 1388
        Me.totqty21.Text = "00"
        Me.totqty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(402, 379)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(119, 14)
        Me.Label45.TabIndex = 1386
        Me.Label45.Text = "Total Quantity Lifted:"
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.l2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l2.Location = New System.Drawing.Point(10, 379)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(122, 14)
        Me.l2.TabIndex = 1385
        Me.l2.Text = "Quantity Distributed :"
        '
        'dg2
        '
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(6, 404)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(919, 260)
        Me.dg2.TabIndex = 1384
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Controls.Add(Me.dp2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dp1)
        Me.Panel3.Controls.Add(Me.ltno)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Location = New System.Drawing.Point(10, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(365, 67)
        Me.Panel3.TabIndex = 1383
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(87, 35)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(128, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(13, 11)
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
        Me.Label8.Location = New System.Drawing.Point(18, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(87, 7)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(128, 20)
        Me.dp1.TabIndex = 9
        '
        'ltno
        '
        Me.ltno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltno.FormatString = "N0"
        Me.ltno.FormattingEnabled = True
        Me.ltno.Location = New System.Drawing.Point(221, 33)
        Me.ltno.Name = "ltno"
        Me.ltno.Size = New System.Drawing.Size(128, 23)
        Me.ltno.TabIndex = 1331
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(221, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 18)
        Me.Label34.TabIndex = 1330
        Me.Label34.Text = "Truck No.:"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(806, 61)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(118, 27)
        Me.exp_excel.TabIndex = 1378
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l1.Location = New System.Drawing.Point(10, 76)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(93, 14)
        Me.l1.TabIndex = 1341
        Me.l1.Text = "Quantity Lifted :"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(6, 93)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(919, 275)
        Me.dg1.TabIndex = 1340
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1246, 36)
        Me.Panel1.TabIndex = 1309
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(324, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Transport Report.   "
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(969, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 29)
        Me.Button1.TabIndex = 300
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(1039, 1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(62, 29)
        Me.Button9.TabIndex = 299
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(203, 102)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(74, 58)
        Me.Button7.TabIndex = 1433
        Me.Button7.Text = "Summary of Commodity"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'TruckReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 743)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "TruckReport"
        Me.Text = "Truck Related Information.    "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
