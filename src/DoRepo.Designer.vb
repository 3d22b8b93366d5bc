<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DoRepo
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ltno1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.loadDO = New System.Windows.Forms.Button()
        Me.loadTruckDo = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ArrPrin = New System.Windows.Forms.Button()
        Me.ArrDisp = New System.Windows.Forms.Button()
        Me.godownComm = New System.Windows.Forms.Button()
        Me.godBase = New System.Windows.Forms.Button()
        Me.periodBased = New System.Windows.Forms.Button()
        Me.commBased = New System.Windows.Forms.Button()
        Me.ddat = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.godown = New System.Windows.Forms.Button()
        Me.dNo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dGod = New System.Windows.Forms.ComboBox()
        Me.dnam = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.truckComm = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lifted = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.totqty11 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dp1 = New System.Windows.Forms.DateTimePicker()
        Me.ltno = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.exp_excel = New System.Windows.Forms.Button()
        Me.l1 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.ltno1)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.loadDO)
        Me.Panel5.Controls.Add(Me.loadTruckDo)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.co)
        Me.Panel5.Controls.Add(Me.totqty11)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.exp_excel)
        Me.Panel5.Controls.Add(Me.l1)
        Me.Panel5.Controls.Add(Me.dg1)
        Me.Panel5.Location = New System.Drawing.Point(12, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1234, 683)
        Me.Panel5.TabIndex = 1308
        '
        'ltno1
        '
        Me.ltno1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltno1.FormatString = "N0"
        Me.ltno1.FormattingEnabled = True
        Me.ltno1.Location = New System.Drawing.Point(379, 85)
        Me.ltno1.Name = "ltno1"
        Me.ltno1.Size = New System.Drawing.Size(108, 23)
        Me.ltno1.TabIndex = 1428
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(396, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 15)
        Me.Label15.TabIndex = 1427
        Me.Label15.Text = "New Truck No.:"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Cyan
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(379, 5)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(108, 47)
        Me.Button4.TabIndex = 1417
        Me.Button4.Text = "Load Truck No. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used for Lifting."
        Me.Button4.UseVisualStyleBackColor = False
        '
        'loadDO
        '
        Me.loadDO.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.loadDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadDO.Location = New System.Drawing.Point(277, 57)
        Me.loadDO.Name = "loadDO"
        Me.loadDO.Size = New System.Drawing.Size(93, 51)
        Me.loadDO.TabIndex = 1414
        Me.loadDO.Text = "Load D.O.No. Based on Truck No."
        Me.loadDO.UseVisualStyleBackColor = False
        '
        'loadTruckDo
        '
        Me.loadTruckDo.BackColor = System.Drawing.Color.White
        Me.loadTruckDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadTruckDo.Location = New System.Drawing.Point(277, 5)
        Me.loadTruckDo.Name = "loadTruckDo"
        Me.loadTruckDo.Size = New System.Drawing.Size(93, 47)
        Me.loadTruckDo.TabIndex = 1413
        Me.loadTruckDo.Text = "Load Truck No. Based on D.O.No."
        Me.loadTruckDo.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.ArrPrin)
        Me.Panel2.Controls.Add(Me.ArrDisp)
        Me.Panel2.Controls.Add(Me.godownComm)
        Me.Panel2.Controls.Add(Me.godBase)
        Me.Panel2.Controls.Add(Me.periodBased)
        Me.Panel2.Controls.Add(Me.commBased)
        Me.Panel2.Controls.Add(Me.ddat)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.ch1)
        Me.Panel2.Controls.Add(Me.godown)
        Me.Panel2.Controls.Add(Me.dNo)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.dGod)
        Me.Panel2.Controls.Add(Me.dnam)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.truckComm)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.lifted)
        Me.Panel2.Location = New System.Drawing.Point(493, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(736, 121)
        Me.Panel2.TabIndex = 1407
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lime
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(212, 29)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 38)
        Me.Button2.TabIndex = 1426
        Me.Button2.Text = "Truck Based  Lifted Qty "
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ArrPrin
        '
        Me.ArrPrin.BackColor = System.Drawing.Color.White
        Me.ArrPrin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArrPrin.ForeColor = System.Drawing.Color.Black
        Me.ArrPrin.Location = New System.Drawing.Point(644, 58)
        Me.ArrPrin.Name = "ArrPrin"
        Me.ArrPrin.Size = New System.Drawing.Size(70, 57)
        Me.ArrPrin.TabIndex = 1425
        Me.ArrPrin.Text = "Print Arrival Report"
        Me.ArrPrin.UseVisualStyleBackColor = False
        '
        'ArrDisp
        '
        Me.ArrDisp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ArrDisp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArrDisp.ForeColor = System.Drawing.Color.White
        Me.ArrDisp.Location = New System.Drawing.Point(644, 8)
        Me.ArrDisp.Name = "ArrDisp"
        Me.ArrDisp.Size = New System.Drawing.Size(70, 48)
        Me.ArrDisp.TabIndex = 1424
        Me.ArrDisp.Text = "Display Arrival Report"
        Me.ArrDisp.UseVisualStyleBackColor = False
        '
        'godownComm
        '
        Me.godownComm.BackColor = System.Drawing.Color.Lime
        Me.godownComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.godownComm.Location = New System.Drawing.Point(291, 28)
        Me.godownComm.Name = "godownComm"
        Me.godownComm.Size = New System.Drawing.Size(98, 39)
        Me.godownComm.TabIndex = 1377
        Me.godownComm.Text = "Truck and Godown Based"
        Me.godownComm.UseVisualStyleBackColor = False
        '
        'godBase
        '
        Me.godBase.BackColor = System.Drawing.Color.Lime
        Me.godBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.godBase.Location = New System.Drawing.Point(212, 69)
        Me.godBase.Name = "godBase"
        Me.godBase.Size = New System.Drawing.Size(77, 47)
        Me.godBase.TabIndex = 1414
        Me.godBase.Text = "Godown " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Based " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lifted Qty "
        Me.godBase.UseVisualStyleBackColor = False
        '
        'periodBased
        '
        Me.periodBased.BackColor = System.Drawing.Color.White
        Me.periodBased.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodBased.Location = New System.Drawing.Point(394, 87)
        Me.periodBased.Name = "periodBased"
        Me.periodBased.Size = New System.Drawing.Size(102, 28)
        Me.periodBased.TabIndex = 1413
        Me.periodBased.Text = "Period Based"
        Me.periodBased.UseVisualStyleBackColor = False
        '
        'commBased
        '
        Me.commBased.BackColor = System.Drawing.Color.Lime
        Me.commBased.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commBased.ForeColor = System.Drawing.Color.Black
        Me.commBased.Location = New System.Drawing.Point(291, 69)
        Me.commBased.Name = "commBased"
        Me.commBased.Size = New System.Drawing.Size(98, 47)
        Me.commBased.TabIndex = 1415
        Me.commBased.Text = "Commodity Based" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Lifted Qty"
        Me.commBased.UseVisualStyleBackColor = False
        '
        'ddat
        '
        Me.ddat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ddat.Location = New System.Drawing.Point(286, 1)
        Me.ddat.Name = "ddat"
        Me.ddat.Size = New System.Drawing.Size(103, 22)
        Me.ddat.TabIndex = 1412
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(211, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 1411
        Me.Label21.Text = "D.O. Date:"
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch1.Location = New System.Drawing.Point(413, 5)
        Me.ch1.Name = "ch1"
        Me.ch1.Size = New System.Drawing.Size(118, 17)
        Me.ch1.TabIndex = 1410
        Me.ch1.Text = "Include D.O.No."
        Me.ch1.UseVisualStyleBackColor = True
        Me.ch1.Visible = False
        '
        'godown
        '
        Me.godown.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.godown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.godown.Location = New System.Drawing.Point(575, 58)
        Me.godown.Name = "godown"
        Me.godown.Size = New System.Drawing.Size(63, 58)
        Me.godown.TabIndex = 1409
        Me.godown.Text = "Godown" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wise " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lifted Qty "
        Me.godown.UseVisualStyleBackColor = False
        '
        'dNo
        '
        Me.dNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNo.FormatString = "N0"
        Me.dNo.FormattingEnabled = True
        Me.dNo.Location = New System.Drawing.Point(70, 1)
        Me.dNo.Name = "dNo"
        Me.dNo.Size = New System.Drawing.Size(135, 24)
        Me.dNo.TabIndex = 1408
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 4)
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
        Me.dGod.Location = New System.Drawing.Point(7, 87)
        Me.dGod.Name = "dGod"
        Me.dGod.Size = New System.Drawing.Size(198, 23)
        Me.dGod.TabIndex = 1405
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormatString = "N0"
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(7, 45)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(198, 23)
        Me.dnam.TabIndex = 1401
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 1400
        Me.Label7.Text = "Commodity:"
        '
        'truckComm
        '
        Me.truckComm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.truckComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.truckComm.ForeColor = System.Drawing.Color.Black
        Me.truckComm.Location = New System.Drawing.Point(498, 58)
        Me.truckComm.Name = "truckComm"
        Me.truckComm.Size = New System.Drawing.Size(74, 58)
        Me.truckComm.TabIndex = 1406
        Me.truckComm.Text = "Commodity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Lifted Qty"
        Me.truckComm.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 16)
        Me.Label9.TabIndex = 1404
        Me.Label9.Text = "Name of Godown:"
        '
        'lifted
        '
        Me.lifted.BackColor = System.Drawing.Color.White
        Me.lifted.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lifted.Location = New System.Drawing.Point(394, 58)
        Me.lifted.Name = "lifted"
        Me.lifted.Size = New System.Drawing.Size(102, 28)
        Me.lifted.TabIndex = 1379
        Me.lifted.Text = "D.O. Based"
        Me.lifted.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(238, 649)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(91, 13)
        Me.Label54.TabIndex = 1403
        Me.Label54.Text = "No. of Liftings:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(337, 648)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1402
        Me.co.Text = "count"
        '
        'totqty11
        '
        Me.totqty11.Enabled = False
        Me.totqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty11.Location = New System.Drawing.Point(525, 645)
        Me.totqty11.Name = "totqty11"
        Me.totqty11.Size = New System.Drawing.Size(95, 22)
        Me.totqty11.TabIndex = 1387
        Me.totqty11.Text = "0"
        Me.totqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(403, 650)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(119, 14)
        Me.Label45.TabIndex = 1386
        Me.Label45.Text = "Total Quantity Lifted:"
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
        Me.Panel3.Size = New System.Drawing.Size(254, 102)
        Me.Panel3.TabIndex = 1383
        '
        'dp2
        '
        Me.dp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp2.Location = New System.Drawing.Point(99, 35)
        Me.dp2.Name = "dp2"
        Me.dp2.Size = New System.Drawing.Size(128, 20)
        Me.dp2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(25, 11)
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
        Me.Label8.Location = New System.Drawing.Point(30, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "End Date:"
        '
        'dp1
        '
        Me.dp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp1.Location = New System.Drawing.Point(99, 7)
        Me.dp1.Name = "dp1"
        Me.dp1.Size = New System.Drawing.Size(128, 20)
        Me.dp1.TabIndex = 9
        '
        'ltno
        '
        Me.ltno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltno.FormatString = "N0"
        Me.ltno.FormattingEnabled = True
        Me.ltno.Location = New System.Drawing.Point(99, 64)
        Me.ltno.Name = "ltno"
        Me.ltno.Size = New System.Drawing.Size(128, 23)
        Me.ltno.TabIndex = 1331
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(12, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 18)
        Me.Label34.TabIndex = 1330
        Me.Label34.Text = "Truck No.:"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(932, 639)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 27)
        Me.Button3.TabIndex = 1382
        Me.Button3.Text = "Sum of Selected Item"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(807, 640)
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
        Me.l1.Location = New System.Drawing.Point(7, 111)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(93, 14)
        Me.l1.TabIndex = 1341
        Me.l1.Text = "Quantity Lifted :"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(6, 131)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(1223, 502)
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
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(324, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Report on DO"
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
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(557, 8)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 48)
        Me.Button5.TabIndex = 1427
        Me.Button5.Text = "NON-PDS Arrival Report"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'DoRepo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 719)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "DoRepo"
        Me.Text = "Report on DO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lifted As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents godownComm As System.Windows.Forms.Button
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents ltno As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Public WithEvents totqty11 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dnam As System.Windows.Forms.ComboBox
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents dGod As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents truckComm As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents dNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents godown As System.Windows.Forms.Button
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents ddat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents loadTruckDo As System.Windows.Forms.Button
    Friend WithEvents loadDO As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents periodBased As System.Windows.Forms.Button
    Friend WithEvents godBase As System.Windows.Forms.Button
    Friend WithEvents commBased As System.Windows.Forms.Button
    Friend WithEvents ArrDisp As System.Windows.Forms.Button
    Friend WithEvents ArrPrin As System.Windows.Forms.Button
    Friend WithEvents ltno1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
