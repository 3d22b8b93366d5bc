Partial Class NonSeparMemo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rat2 = New System.Windows.Forms.TextBox()
        Me.rat3 = New System.Windows.Forms.TextBox()
        Me.cNo = New System.Windows.Forms.ComboBox()
        Me.rat4 = New System.Windows.Forms.TextBox()
        Me.rat7 = New System.Windows.Forms.TextBox()
        Me.rat8 = New System.Windows.Forms.TextBox()
        Me.rat9 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rat10 = New System.Windows.Forms.TextBox()
        Me.rat11 = New System.Windows.Forms.TextBox()
        Me.rat12 = New System.Windows.Forms.TextBox()
        Me.amt2 = New System.Windows.Forms.TextBox()
        Me.amt3 = New System.Windows.Forms.TextBox()
        Me.amt4 = New System.Windows.Forms.TextBox()
        Me.amt5 = New System.Windows.Forms.TextBox()
        Me.amt6 = New System.Windows.Forms.TextBox()
        Me.amt7 = New System.Windows.Forms.TextBox()
        Me.calcu = New System.Windows.Forms.Button()
        Me.amt8 = New System.Windows.Forms.TextBox()
        Me.amt9 = New System.Windows.Forms.TextBox()
        Me.amt10 = New System.Windows.Forms.TextBox()
        Me.amt11 = New System.Windows.Forms.TextBox()
        Me.amt12 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cDELETE = New System.Windows.Forms.Button()
        Me.cUpdate = New System.Windows.Forms.Button()
        Me.SAVE = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.co = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.upMemo = New System.Windows.Forms.Button()
        Me.downMemo = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cSCF = New System.Windows.Forms.ComboBox()
        Me.cnew = New System.Windows.Forms.Button()
        Me.cdat = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cWee = New System.Windows.Forms.ComboBox()
        Me.cMon = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.busi = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.new_inv = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.com6 = New System.Windows.Forms.ComboBox()
        Me.un11 = New System.Windows.Forms.ComboBox()
        Me.un10 = New System.Windows.Forms.ComboBox()
        Me.un9 = New System.Windows.Forms.ComboBox()
        Me.un8 = New System.Windows.Forms.ComboBox()
        Me.un7 = New System.Windows.Forms.ComboBox()
        Me.un6 = New System.Windows.Forms.ComboBox()
        Me.un5 = New System.Windows.Forms.ComboBox()
        Me.un4 = New System.Windows.Forms.ComboBox()
        Me.un3 = New System.Windows.Forms.ComboBox()
        Me.un2 = New System.Windows.Forms.ComboBox()
        Me.rat6 = New System.Windows.Forms.TextBox()
        Me.rat5 = New System.Windows.Forms.TextBox()
        Me.com12 = New System.Windows.Forms.ComboBox()
        Me.com11 = New System.Windows.Forms.ComboBox()
        Me.com10 = New System.Windows.Forms.ComboBox()
        Me.com9 = New System.Windows.Forms.ComboBox()
        Me.com8 = New System.Windows.Forms.ComboBox()
        Me.rat1 = New System.Windows.Forms.TextBox()
        Me.amt1 = New System.Windows.Forms.TextBox()
        Me.com7 = New System.Windows.Forms.ComboBox()
        Me.un1 = New System.Windows.Forms.ComboBox()
        Me.un12 = New System.Windows.Forms.ComboBox()
        Me.com5 = New System.Windows.Forms.ComboBox()
        Me.com4 = New System.Windows.Forms.ComboBox()
        Me.com3 = New System.Windows.Forms.ComboBox()
        Me.com2 = New System.Windows.Forms.ComboBox()
        Me.com1 = New System.Windows.Forms.ComboBox()
        Me.qt1 = New System.Windows.Forms.TextBox()
        Me.qt2 = New System.Windows.Forms.TextBox()
        Me.qt3 = New System.Windows.Forms.TextBox()
        Me.qt4 = New System.Windows.Forms.TextBox()
        Me.qt5 = New System.Windows.Forms.TextBox()
        Me.qt6 = New System.Windows.Forms.TextBox()
        Me.qt7 = New System.Windows.Forms.TextBox()
        Me.qt8 = New System.Windows.Forms.TextBox()
        Me.qt9 = New System.Windows.Forms.TextBox()
        Me.qt10 = New System.Windows.Forms.TextBox()
        Me.qt11 = New System.Windows.Forms.TextBox()
        Me.qt12 = New System.Windows.Forms.TextBox()
        Me.TOT = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.uni0 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.deleList2 = New System.Windows.Forms.Button()
        Me.caddList2 = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.rat0 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.amt0 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cnam = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.qty0 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dnam = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.dcod = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dblo = New System.Windows.Forms.ComboBox()
        Me.dadd = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.MemoName = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ctno = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.AdvDealer = New System.Windows.Forms.Button()
        Me.loadAdvList = New System.Windows.Forms.Button()
        Me.rema = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel23.SuspendLayout()
        Me.SuspendLayout()
        '
        'rat2
        '
        Me.rat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat2.Location = New System.Drawing.Point(285, 38)
        Me.rat2.Name = "rat2"
        Me.rat2.Size = New System.Drawing.Size(59, 21)
        Me.rat2.TabIndex = 1311
        Me.rat2.Text = " "
        Me.rat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat3
        '
        Me.rat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat3.Location = New System.Drawing.Point(285, 72)
        Me.rat3.Name = "rat3"
        Me.rat3.Size = New System.Drawing.Size(59, 21)
        Me.rat3.TabIndex = 1311
        Me.rat3.Text = " "
        Me.rat3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(78, 5)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(75, 24)
        Me.cNo.TabIndex = 100
        '
        'rat4
        '
        Me.rat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat4.Location = New System.Drawing.Point(285, 106)
        Me.rat4.Name = "rat4"
        Me.rat4.Size = New System.Drawing.Size(59, 21)
        Me.rat4.TabIndex = 1311
        Me.rat4.Text = " "
        Me.rat4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat7
        '
        Me.rat7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat7.Location = New System.Drawing.Point(285, 208)
        Me.rat7.Name = "rat7"
        Me.rat7.Size = New System.Drawing.Size(59, 21)
        Me.rat7.TabIndex = 1311
        Me.rat7.Text = " "
        Me.rat7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat8
        '
        Me.rat8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat8.Location = New System.Drawing.Point(285, 242)
        Me.rat8.Name = "rat8"
        Me.rat8.Size = New System.Drawing.Size(59, 21)
        Me.rat8.TabIndex = 1311
        Me.rat8.Text = " "
        Me.rat8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat9
        '
        Me.rat9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat9.Location = New System.Drawing.Point(285, 276)
        Me.rat9.Name = "rat9"
        Me.rat9.Size = New System.Drawing.Size(59, 21)
        Me.rat9.TabIndex = 1311
        Me.rat9.Text = " "
        Me.rat9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.Label11, 0, 4)
        Me.TableLayoutPanel14.Controls.Add(Me.Label12, 0, 5)
        Me.TableLayoutPanel14.Controls.Add(Me.Label13, 0, 6)
        Me.TableLayoutPanel14.Controls.Add(Me.Label14, 0, 7)
        Me.TableLayoutPanel14.Controls.Add(Me.Label16, 0, 8)
        Me.TableLayoutPanel14.Controls.Add(Me.Label17, 0, 9)
        Me.TableLayoutPanel14.Controls.Add(Me.Label18, 0, 10)
        Me.TableLayoutPanel14.Controls.Add(Me.Label19, 0, 11)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(5, 149)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 12
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.843137!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.088235!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.843137!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.068627!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.823529!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.04902!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(31, 420)
        Me.TableLayoutPanel14.TabIndex = 1425
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "1."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "2."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "3."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "4."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 134)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "5."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "6."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 203)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "7."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 238)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "8."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 270)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "9."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 305)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "10"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 342)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 15)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "11"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 378)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 15)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "12"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(264, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(68, 31)
        Me.Panel2.TabIndex = 1421
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Quantity"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(39, 116)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(216, 31)
        Me.Panel3.TabIndex = 1422
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(47, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Commodity"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Location = New System.Drawing.Point(489, 117)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(73, 29)
        Me.Panel5.TabIndex = 1424
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Amount"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Location = New System.Drawing.Point(338, 117)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(56, 29)
        Me.Panel4.TabIndex = 1423
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Rate"
        '
        'rat10
        '
        Me.rat10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat10.Location = New System.Drawing.Point(285, 310)
        Me.rat10.Name = "rat10"
        Me.rat10.Size = New System.Drawing.Size(59, 21)
        Me.rat10.TabIndex = 1311
        Me.rat10.Text = " "
        Me.rat10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat11
        '
        Me.rat11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat11.Location = New System.Drawing.Point(285, 344)
        Me.rat11.Name = "rat11"
        Me.rat11.Size = New System.Drawing.Size(59, 21)
        Me.rat11.TabIndex = 1311
        Me.rat11.Text = " "
        Me.rat11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat12
        '
        Me.rat12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat12.Location = New System.Drawing.Point(285, 378)
        Me.rat12.Name = "rat12"
        Me.rat12.Size = New System.Drawing.Size(59, 21)
        Me.rat12.TabIndex = 1311
        Me.rat12.Text = "  "
        Me.rat12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt2
        '
        Me.amt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt2.Location = New System.Drawing.Point(423, 38)
        Me.amt2.Name = "amt2"
        Me.amt2.ReadOnly = True
        Me.amt2.Size = New System.Drawing.Size(67, 22)
        Me.amt2.TabIndex = 1312
        Me.amt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt3
        '
        Me.amt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt3.Location = New System.Drawing.Point(423, 72)
        Me.amt3.Name = "amt3"
        Me.amt3.ReadOnly = True
        Me.amt3.Size = New System.Drawing.Size(67, 22)
        Me.amt3.TabIndex = 1312
        Me.amt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt4
        '
        Me.amt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt4.Location = New System.Drawing.Point(423, 106)
        Me.amt4.Name = "amt4"
        Me.amt4.ReadOnly = True
        Me.amt4.Size = New System.Drawing.Size(67, 22)
        Me.amt4.TabIndex = 1312
        Me.amt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt5
        '
        Me.amt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt5.Location = New System.Drawing.Point(423, 140)
        Me.amt5.Name = "amt5"
        Me.amt5.ReadOnly = True
        Me.amt5.Size = New System.Drawing.Size(67, 22)
        Me.amt5.TabIndex = 1312
        Me.amt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt6
        '
        Me.amt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt6.Location = New System.Drawing.Point(423, 174)
        Me.amt6.Name = "amt6"
        Me.amt6.ReadOnly = True
        Me.amt6.Size = New System.Drawing.Size(67, 22)
        Me.amt6.TabIndex = 1312
        Me.amt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt7
        '
        Me.amt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt7.Location = New System.Drawing.Point(423, 208)
        Me.amt7.Name = "amt7"
        Me.amt7.ReadOnly = True
        Me.amt7.Size = New System.Drawing.Size(67, 22)
        Me.amt7.TabIndex = 1312
        Me.amt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'calcu
        '
        Me.calcu.BackColor = System.Drawing.Color.Cyan
        Me.calcu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calcu.Location = New System.Drawing.Point(569, 505)
        Me.calcu.Name = "calcu"
        Me.calcu.Size = New System.Drawing.Size(89, 53)
        Me.calcu.TabIndex = 1426
        Me.calcu.Text = "Calculate Total"
        Me.calcu.UseVisualStyleBackColor = False
        '
        'amt8
        '
        Me.amt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt8.Location = New System.Drawing.Point(423, 242)
        Me.amt8.Name = "amt8"
        Me.amt8.ReadOnly = True
        Me.amt8.Size = New System.Drawing.Size(67, 22)
        Me.amt8.TabIndex = 1312
        Me.amt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt9
        '
        Me.amt9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt9.Location = New System.Drawing.Point(423, 276)
        Me.amt9.Name = "amt9"
        Me.amt9.ReadOnly = True
        Me.amt9.Size = New System.Drawing.Size(67, 22)
        Me.amt9.TabIndex = 1312
        Me.amt9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt10
        '
        Me.amt10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt10.Location = New System.Drawing.Point(423, 310)
        Me.amt10.Name = "amt10"
        Me.amt10.ReadOnly = True
        Me.amt10.Size = New System.Drawing.Size(67, 22)
        Me.amt10.TabIndex = 1312
        Me.amt10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt11
        '
        Me.amt11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt11.Location = New System.Drawing.Point(423, 344)
        Me.amt11.Name = "amt11"
        Me.amt11.ReadOnly = True
        Me.amt11.Size = New System.Drawing.Size(67, 22)
        Me.amt11.TabIndex = 1312
        Me.amt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt12
        '
        Me.amt12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt12.Location = New System.Drawing.Point(423, 378)
        Me.amt12.Name = "amt12"
        Me.amt12.ReadOnly = True
        Me.amt12.Size = New System.Drawing.Size(67, 22)
        Me.amt12.TabIndex = 1312
        Me.amt12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(909, 299)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 52)
        Me.Button2.TabIndex = 1393
        Me.Button2.Text = "Show All Memo"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(770, 507)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(62, 51)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "DELETE "
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'cUpdate
        '
        Me.cUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cUpdate.Location = New System.Drawing.Point(834, 507)
        Me.cUpdate.Name = "cUpdate"
        Me.cUpdate.Size = New System.Drawing.Size(69, 51)
        Me.cUpdate.TabIndex = 41
        Me.cUpdate.Text = "UPDATE "
        Me.cUpdate.UseVisualStyleBackColor = False
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.Yellow
        Me.SAVE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAVE.Location = New System.Drawing.Point(663, 505)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(100, 52)
        Me.SAVE.TabIndex = 1300
        Me.SAVE.Text = "Save Memo"
        Me.SAVE.UseVisualStyleBackColor = False
        Me.SAVE.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(804, 473)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 15)
        Me.Label54.TabIndex = 1433
        Me.Label54.Text = "No.of Items :"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(891, 473)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1434
        Me.co.Text = "count"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.Label25)
        Me.Panel11.Controls.Add(Me.cSCF)
        Me.Panel11.Controls.Add(Me.cnew)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Location = New System.Drawing.Point(5, 35)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(439, 73)
        Me.Panel11.TabIndex = 1419
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(187, 5)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 10026
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(160, 5)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 10025
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial Narrow", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(276, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(103, 16)
        Me.Label25.TabIndex = 10024
        Me.Label25.Text = "Order No. && Date: "
        '
        'cSCF
        '
        Me.cSCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSCF.FormatString = "N0"
        Me.cSCF.FormattingEnabled = True
        Me.cSCF.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th"})
        Me.cSCF.Location = New System.Drawing.Point(288, 48)
        Me.cSCF.Name = "cSCF"
        Me.cSCF.Size = New System.Drawing.Size(146, 20)
        Me.cSCF.TabIndex = 10023
        Me.cSCF.Text = "NA"
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Cyan
        Me.cnew.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(217, 5)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(55, 61)
        Me.cnew.TabIndex = 10020
        Me.cnew.Text = "New Cash Memo"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.CustomFormat = "dd-MM-yyyy"
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cdat.Location = New System.Drawing.Point(78, 33)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(103, 22)
        Me.cdat.TabIndex = 101
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 16)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Date:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Memo No:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(926, 122)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 13)
        Me.Label37.TabIndex = 10025
        Me.Label37.Text = "Remark"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(926, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 16)
        Me.Label23.TabIndex = 10019
        Me.Label23.Text = "Month:"
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(1155, 40)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(110, 23)
        Me.cWee.TabIndex = 10018
        Me.cWee.Text = "NA"
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(986, 40)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(86, 23)
        Me.cMon.TabIndex = 10017
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(1100, 43)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 16)
        Me.Label39.TabIndex = 10016
        Me.Label39.Text = "Week:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(470, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 15)
        Me.Label22.TabIndex = 245
        Me.Label22.Text = "Business Year:"
        Me.Label22.Visible = False
        '
        'busi
        '
        Me.busi.DisplayMember = "0"
        Me.busi.Enabled = False
        Me.busi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.busi.FormattingEnabled = True
        Me.busi.Location = New System.Drawing.Point(510, 3)
        Me.busi.Name = "busi"
        Me.busi.Size = New System.Drawing.Size(61, 23)
        Me.busi.TabIndex = 244
        Me.busi.Text = "2526"
        Me.busi.ValueMember = "1"
        Me.busi.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.busi)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1280, 35)
        Me.Panel1.TabIndex = 1414
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(778, 2)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 27)
        Me.Button9.TabIndex = 1311
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(22, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(388, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Non-PDS  Cash Memo / Delivery Challan"
        '
        'new_inv
        '
        Me.new_inv.BackColor = System.Drawing.Color.Yellow
        Me.new_inv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.new_inv.Location = New System.Drawing.Point(702, 2)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(71, 28)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.34899!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.84919!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.77726!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.1875!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.com6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.un11, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.un10, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.un9, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.un8, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.un7, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.un6, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.un5, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.un4, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.un3, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.un2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.rat6, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.rat5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rat12, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.rat11, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.rat2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.com12, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.com11, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.com10, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.com9, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.com8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rat1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rat7, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.rat8, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rat9, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.rat10, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.amt1, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.amt2, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.amt3, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.amt4, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.amt5, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.amt6, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.amt7, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.amt8, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.amt9, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.amt10, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.amt11, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.amt12, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.com7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.un1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.un12, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.rat4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rat3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.com5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.com4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.com3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.com2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.com1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.qt1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.qt2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.qt3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.qt4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.qt5)
        Me.TableLayoutPanel1.Controls.Add(Me.qt6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.qt7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.qt8, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.qt9, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.qt10)
        Me.TableLayoutPanel1.Controls.Add(Me.qt11, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.qt12, 1, 11)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(38, 148)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692544!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(525, 410)
        Me.TableLayoutPanel1.TabIndex = 1420
        '
        'com6
        '
        Me.com6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com6.FormattingEnabled = True
        Me.com6.Location = New System.Drawing.Point(4, 174)
        Me.com6.Name = "com6"
        Me.com6.Size = New System.Drawing.Size(212, 26)
        Me.com6.TabIndex = 1462
        '
        'un11
        '
        Me.un11.FormattingEnabled = True
        Me.un11.Location = New System.Drawing.Point(351, 344)
        Me.un11.Name = "un11"
        Me.un11.Size = New System.Drawing.Size(59, 21)
        Me.un11.TabIndex = 1372
        '
        'un10
        '
        Me.un10.FormattingEnabled = True
        Me.un10.Location = New System.Drawing.Point(351, 310)
        Me.un10.Name = "un10"
        Me.un10.Size = New System.Drawing.Size(59, 21)
        Me.un10.TabIndex = 1371
        '
        'un9
        '
        Me.un9.FormattingEnabled = True
        Me.un9.Location = New System.Drawing.Point(351, 276)
        Me.un9.Name = "un9"
        Me.un9.Size = New System.Drawing.Size(59, 21)
        Me.un9.TabIndex = 1370
        '
        'un8
        '
        Me.un8.FormattingEnabled = True
        Me.un8.Location = New System.Drawing.Point(351, 242)
        Me.un8.Name = "un8"
        Me.un8.Size = New System.Drawing.Size(59, 21)
        Me.un8.TabIndex = 1369
        '
        'un7
        '
        Me.un7.FormattingEnabled = True
        Me.un7.Location = New System.Drawing.Point(351, 208)
        Me.un7.Name = "un7"
        Me.un7.Size = New System.Drawing.Size(59, 21)
        Me.un7.TabIndex = 1368
        '
        'un6
        '
        Me.un6.FormattingEnabled = True
        Me.un6.Location = New System.Drawing.Point(351, 174)
        Me.un6.Name = "un6"
        Me.un6.Size = New System.Drawing.Size(59, 21)
        Me.un6.TabIndex = 1367
        '
        'un5
        '
        Me.un5.FormattingEnabled = True
        Me.un5.Location = New System.Drawing.Point(351, 140)
        Me.un5.Name = "un5"
        Me.un5.Size = New System.Drawing.Size(59, 21)
        Me.un5.TabIndex = 1366
        '
        'un4
        '
        Me.un4.FormattingEnabled = True
        Me.un4.Location = New System.Drawing.Point(351, 106)
        Me.un4.Name = "un4"
        Me.un4.Size = New System.Drawing.Size(59, 21)
        Me.un4.TabIndex = 1365
        '
        'un3
        '
        Me.un3.FormattingEnabled = True
        Me.un3.Location = New System.Drawing.Point(351, 72)
        Me.un3.Name = "un3"
        Me.un3.Size = New System.Drawing.Size(59, 21)
        Me.un3.TabIndex = 1364
        '
        'un2
        '
        Me.un2.FormattingEnabled = True
        Me.un2.Location = New System.Drawing.Point(351, 38)
        Me.un2.Name = "un2"
        Me.un2.Size = New System.Drawing.Size(59, 21)
        Me.un2.TabIndex = 1363
        '
        'rat6
        '
        Me.rat6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat6.Location = New System.Drawing.Point(285, 174)
        Me.rat6.Name = "rat6"
        Me.rat6.Size = New System.Drawing.Size(59, 21)
        Me.rat6.TabIndex = 1320
        Me.rat6.Text = " "
        Me.rat6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat5
        '
        Me.rat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat5.Location = New System.Drawing.Point(285, 140)
        Me.rat5.Name = "rat5"
        Me.rat5.Size = New System.Drawing.Size(59, 21)
        Me.rat5.TabIndex = 1319
        Me.rat5.Text = " "
        Me.rat5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'com12
        '
        Me.com12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com12.FormattingEnabled = True
        Me.com12.Location = New System.Drawing.Point(4, 378)
        Me.com12.Name = "com12"
        Me.com12.Size = New System.Drawing.Size(212, 26)
        Me.com12.TabIndex = 1349
        '
        'com11
        '
        Me.com11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com11.FormattingEnabled = True
        Me.com11.Location = New System.Drawing.Point(4, 344)
        Me.com11.Name = "com11"
        Me.com11.Size = New System.Drawing.Size(212, 26)
        Me.com11.TabIndex = 1348
        '
        'com10
        '
        Me.com10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com10.FormattingEnabled = True
        Me.com10.Location = New System.Drawing.Point(4, 310)
        Me.com10.Name = "com10"
        Me.com10.Size = New System.Drawing.Size(212, 26)
        Me.com10.TabIndex = 1347
        '
        'com9
        '
        Me.com9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com9.FormattingEnabled = True
        Me.com9.Location = New System.Drawing.Point(4, 276)
        Me.com9.Name = "com9"
        Me.com9.Size = New System.Drawing.Size(212, 26)
        Me.com9.TabIndex = 1346
        '
        'com8
        '
        Me.com8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com8.FormattingEnabled = True
        Me.com8.Location = New System.Drawing.Point(4, 242)
        Me.com8.Name = "com8"
        Me.com8.Size = New System.Drawing.Size(212, 26)
        Me.com8.TabIndex = 1345
        '
        'rat1
        '
        Me.rat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat1.Location = New System.Drawing.Point(285, 4)
        Me.rat1.Name = "rat1"
        Me.rat1.Size = New System.Drawing.Size(59, 21)
        Me.rat1.TabIndex = 1311
        Me.rat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt1
        '
        Me.amt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt1.Location = New System.Drawing.Point(423, 4)
        Me.amt1.Name = "amt1"
        Me.amt1.ReadOnly = True
        Me.amt1.Size = New System.Drawing.Size(67, 22)
        Me.amt1.TabIndex = 1312
        Me.amt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'com7
        '
        Me.com7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com7.FormattingEnabled = True
        Me.com7.Location = New System.Drawing.Point(4, 208)
        Me.com7.Name = "com7"
        Me.com7.Size = New System.Drawing.Size(212, 26)
        Me.com7.TabIndex = 1344
        '
        'un1
        '
        Me.un1.FormattingEnabled = True
        Me.un1.Location = New System.Drawing.Point(351, 4)
        Me.un1.Name = "un1"
        Me.un1.Size = New System.Drawing.Size(59, 21)
        Me.un1.TabIndex = 1362
        '
        'un12
        '
        Me.un12.FormattingEnabled = True
        Me.un12.Location = New System.Drawing.Point(351, 378)
        Me.un12.Name = "un12"
        Me.un12.Size = New System.Drawing.Size(59, 21)
        Me.un12.TabIndex = 1373
        '
        'com5
        '
        Me.com5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com5.FormattingEnabled = True
        Me.com5.Location = New System.Drawing.Point(4, 140)
        Me.com5.Name = "com5"
        Me.com5.Size = New System.Drawing.Size(212, 26)
        Me.com5.TabIndex = 1462
        '
        'com4
        '
        Me.com4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com4.FormattingEnabled = True
        Me.com4.Location = New System.Drawing.Point(4, 106)
        Me.com4.Name = "com4"
        Me.com4.Size = New System.Drawing.Size(212, 26)
        Me.com4.TabIndex = 1462
        '
        'com3
        '
        Me.com3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com3.FormattingEnabled = True
        Me.com3.Location = New System.Drawing.Point(4, 72)
        Me.com3.Name = "com3"
        Me.com3.Size = New System.Drawing.Size(212, 26)
        Me.com3.TabIndex = 1462
        '
        'com2
        '
        Me.com2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com2.FormattingEnabled = True
        Me.com2.Location = New System.Drawing.Point(4, 38)
        Me.com2.Name = "com2"
        Me.com2.Size = New System.Drawing.Size(212, 26)
        Me.com2.TabIndex = 1462
        '
        'com1
        '
        Me.com1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com1.FormattingEnabled = True
        Me.com1.Location = New System.Drawing.Point(4, 4)
        Me.com1.Name = "com1"
        Me.com1.Size = New System.Drawing.Size(212, 26)
        Me.com1.TabIndex = 1462
        '
        'qt1
        '
        Me.qt1.Location = New System.Drawing.Point(223, 4)
        Me.qt1.Name = "qt1"
        Me.qt1.Size = New System.Drawing.Size(55, 20)
        Me.qt1.TabIndex = 1463
        Me.qt1.Text = "0"
        '
        'qt2
        '
        Me.qt2.Location = New System.Drawing.Point(223, 38)
        Me.qt2.Name = "qt2"
        Me.qt2.Size = New System.Drawing.Size(55, 20)
        Me.qt2.TabIndex = 1464
        Me.qt2.Text = "0"
        '
        'qt3
        '
        Me.qt3.Location = New System.Drawing.Point(223, 72)
        Me.qt3.Name = "qt3"
        Me.qt3.Size = New System.Drawing.Size(55, 20)
        Me.qt3.TabIndex = 1465
        Me.qt3.Text = "0"
        '
        'qt4
        '
        Me.qt4.Location = New System.Drawing.Point(223, 106)
        Me.qt4.Name = "qt4"
        Me.qt4.Size = New System.Drawing.Size(55, 20)
        Me.qt4.TabIndex = 1466
        Me.qt4.Text = "0"
        '
        'qt5
        '
        Me.qt5.Location = New System.Drawing.Point(223, 140)
        Me.qt5.Name = "qt5"
        Me.qt5.Size = New System.Drawing.Size(55, 20)
        Me.qt5.TabIndex = 1467
        Me.qt5.Text = "0"
        '
        'qt6
        '
        Me.qt6.Location = New System.Drawing.Point(223, 174)
        Me.qt6.Name = "qt6"
        Me.qt6.Size = New System.Drawing.Size(55, 20)
        Me.qt6.TabIndex = 1468
        Me.qt6.Text = "0"
        '
        'qt7
        '
        Me.qt7.Location = New System.Drawing.Point(223, 208)
        Me.qt7.Name = "qt7"
        Me.qt7.Size = New System.Drawing.Size(55, 20)
        Me.qt7.TabIndex = 1469
        Me.qt7.Text = "0"
        '
        'qt8
        '
        Me.qt8.Location = New System.Drawing.Point(223, 242)
        Me.qt8.Name = "qt8"
        Me.qt8.Size = New System.Drawing.Size(55, 20)
        Me.qt8.TabIndex = 1470
        Me.qt8.Text = "0"
        '
        'qt9
        '
        Me.qt9.Location = New System.Drawing.Point(223, 276)
        Me.qt9.Name = "qt9"
        Me.qt9.Size = New System.Drawing.Size(55, 20)
        Me.qt9.TabIndex = 1471
        Me.qt9.Text = "0"
        '
        'qt10
        '
        Me.qt10.Location = New System.Drawing.Point(223, 310)
        Me.qt10.Name = "qt10"
        Me.qt10.Size = New System.Drawing.Size(55, 20)
        Me.qt10.TabIndex = 1472
        Me.qt10.Text = "0"
        '
        'qt11
        '
        Me.qt11.Location = New System.Drawing.Point(223, 344)
        Me.qt11.Name = "qt11"
        Me.qt11.Size = New System.Drawing.Size(55, 20)
        Me.qt11.TabIndex = 1473
        Me.qt11.Text = "0"
        '
        'qt12
        '
        Me.qt12.Location = New System.Drawing.Point(223, 378)
        Me.qt12.Name = "qt12"
        Me.qt12.Size = New System.Drawing.Size(55, 20)
        Me.qt12.TabIndex = 1474
        Me.qt12.Text = "0"
        '
        'TOT
        '
        Me.TOT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOT.Location = New System.Drawing.Point(638, 469)
        Me.TOT.Name = "TOT"
        Me.TOT.Size = New System.Drawing.Size(94, 25)
        Me.TOT.TabIndex = 121
        Me.TOT.Text = "0"
        Me.TOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial Black", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(571, 473)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(60, 17)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "TOTAL :"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label38)
        Me.Panel10.Location = New System.Drawing.Point(400, 117)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(67, 29)
        Me.Panel10.TabIndex = 1424
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(5, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 16)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Unit"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Location = New System.Drawing.Point(4, 334)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(60, 23)
        Me.Panel9.TabIndex = 1430
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Unit"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label30, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label32, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label33, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label34, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label35, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label36, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label40, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label41, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label44, 0, 11)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(126, 334)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 12
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.843137!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.088235!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.843137!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.578431!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.068627!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.823529!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.04902!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(31, 23)
        Me.TableLayoutPanel2.TabIndex = 1432
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 1)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "1."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(17, 1)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "2."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 1)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "3."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 1)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "4."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(4, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(17, 1)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "5."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 1)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "6."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 1)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "7."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 1)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "8."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 1)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "9."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(21, 1)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = "10"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(21, 1)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "11"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(4, 12)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(21, 10)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "12"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label45)
        Me.Panel12.Location = New System.Drawing.Point(126, 364)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(65, 14)
        Me.Panel12.TabIndex = 1427
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(5, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(56, 16)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Quantity"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label46)
        Me.Panel13.Location = New System.Drawing.Point(4, 385)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(115, 21)
        Me.Panel13.TabIndex = 1428
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(47, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(76, 16)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Commodity"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label47)
        Me.Panel14.Location = New System.Drawing.Point(333, 364)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(73, 14)
        Me.Panel14.TabIndex = 1431
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 16)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Amount"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label49)
        Me.Panel15.Location = New System.Drawing.Point(198, 364)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(71, 14)
        Me.Panel15.TabIndex = 1429
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(27, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(37, 16)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "Rate"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.12575!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.85629!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.65269!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.36527!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox15, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox16, 1, 4)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 6
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(48, 109)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(19, 22)
        Me.TextBox15.TabIndex = 1337
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(48, 88)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(19, 22)
        Me.TextBox16.TabIndex = 1336
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(-6, 7)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(1, 22)
        Me.TextBox17.TabIndex = 1335
        Me.TextBox17.Text = "2"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(569, 249)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 16)
        Me.Label48.TabIndex = 1461
        Me.Label48.Text = "Item List"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(569, 273)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(699, 190)
        Me.dg1.TabIndex = 1460
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.uni0)
        Me.Panel23.Controls.Add(Me.Label26)
        Me.Panel23.Controls.Add(Me.deleList2)
        Me.Panel23.Controls.Add(Me.caddList2)
        Me.Panel23.Controls.Add(Me.Label65)
        Me.Panel23.Controls.Add(Me.rat0)
        Me.Panel23.Controls.Add(Me.Label66)
        Me.Panel23.Controls.Add(Me.amt0)
        Me.Panel23.Controls.Add(Me.Label67)
        Me.Panel23.Controls.Add(Me.cnam)
        Me.Panel23.Controls.Add(Me.Label68)
        Me.Panel23.Controls.Add(Me.qty0)
        Me.Panel23.Location = New System.Drawing.Point(569, 149)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(462, 95)
        Me.Panel23.TabIndex = 1462
        '
        'uni0
        '
        Me.uni0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uni0.FormatString = "N0"
        Me.uni0.FormattingEnabled = True
        Me.uni0.Location = New System.Drawing.Point(219, 31)
        Me.uni0.Name = "uni0"
        Me.uni0.Size = New System.Drawing.Size(76, 23)
        Me.uni0.TabIndex = 1424
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(231, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 16)
        Me.Label26.TabIndex = 1394
        Me.Label26.Text = "Unit"
        '
        'deleList2
        '
        Me.deleList2.BackColor = System.Drawing.Color.Lime
        Me.deleList2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleList2.Location = New System.Drawing.Point(172, 63)
        Me.deleList2.Name = "deleList2"
        Me.deleList2.Size = New System.Drawing.Size(159, 25)
        Me.deleList2.TabIndex = 1393
        Me.deleList2.Text = "Delete  from List"
        Me.deleList2.UseVisualStyleBackColor = False
        '
        'caddList2
        '
        Me.caddList2.BackColor = System.Drawing.Color.Lime
        Me.caddList2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caddList2.Location = New System.Drawing.Point(8, 63)
        Me.caddList2.Name = "caddList2"
        Me.caddList2.Size = New System.Drawing.Size(159, 25)
        Me.caddList2.TabIndex = 1392
        Me.caddList2.Text = "Add Commodity to List"
        Me.caddList2.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(45, 11)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(76, 16)
        Me.Label65.TabIndex = 1390
        Me.Label65.Text = "Commodity"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rat0
        '
        Me.rat0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat0.Location = New System.Drawing.Point(301, 32)
        Me.rat0.Name = "rat0"
        Me.rat0.Size = New System.Drawing.Size(48, 22)
        Me.rat0.TabIndex = 1314
        Me.rat0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(355, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 16)
        Me.Label66.TabIndex = 1389
        Me.Label66.Text = "Amount"
        '
        'amt0
        '
        Me.amt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt0.Location = New System.Drawing.Point(354, 31)
        Me.amt0.Name = "amt0"
        Me.amt0.ReadOnly = True
        Me.amt0.Size = New System.Drawing.Size(69, 22)
        Me.amt0.TabIndex = 1315
        Me.amt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(157, 10)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 16)
        Me.Label67.TabIndex = 1388
        Me.Label67.Text = "Quantity"
        '
        'cnam
        '
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(9, 34)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(145, 21)
        Me.cnam.TabIndex = 1316
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(309, 9)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 16)
        Me.Label68.TabIndex = 1387
        Me.Label68.Text = "Rate "
        '
        'qty0
        '
        Me.qty0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty0.Location = New System.Drawing.Point(160, 33)
        Me.qty0.Name = "qty0"
        Me.qty0.Size = New System.Drawing.Size(53, 22)
        Me.qty0.TabIndex = 1380
        Me.qty0.Text = "0"
        Me.qty0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Red
        Me.Label72.Location = New System.Drawing.Point(660, 249)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(266, 15)
        Me.Label72.TabIndex = 1463
        Me.Label72.Text = "To Delete/Update Entry Click on Any Cell of Row"
        Me.Label72.UseWaitCursor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(941, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 1469
        Me.Label4.Text = "Block:"
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(554, 44)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(338, 23)
        Me.dnam.TabIndex = 1464
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(500, 46)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(52, 18)
        Me.Label42.TabIndex = 1468
        Me.Label42.Text = "Name:"
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(648, 100)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(100, 21)
        Me.dcod.TabIndex = 1467
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(577, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 1466
        Me.Label15.Text = "Dealer No:"
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(986, 76)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(94, 21)
        Me.dblo.TabIndex = 1465
        '
        'dadd
        '
        Me.dadd.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadd.Location = New System.Drawing.Point(587, 72)
        Me.dadd.Name = "dadd"
        Me.dadd.Size = New System.Drawing.Size(161, 22)
        Me.dadd.TabIndex = 1471
        Me.dadd.Text = "NA"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(530, 75)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 16)
        Me.Label43.TabIndex = 1470
        Me.Label43.Text = "Address :"
        '
        'MemoName
        '
        Me.MemoName.BackColor = System.Drawing.Color.Lime
        Me.MemoName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoName.Location = New System.Drawing.Point(763, 75)
        Me.MemoName.Name = "MemoName"
        Me.MemoName.Size = New System.Drawing.Size(69, 36)
        Me.MemoName.TabIndex = 1472
        Me.MemoName.Text = "Show Dealer No."
        Me.MemoName.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(932, 505)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(95, 28)
        Me.Button3.TabIndex = 10020
        Me.Button3.Text = "Double Print"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ctno
        '
        Me.ctno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctno.FormatString = "N0"
        Me.ctno.FormattingEnabled = True
        Me.ctno.Location = New System.Drawing.Point(677, 124)
        Me.ctno.Name = "ctno"
        Me.ctno.Size = New System.Drawing.Size(155, 21)
        Me.ctno.TabIndex = 10022
        Me.ctno.Text = "NA"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(593, 127)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 16)
        Me.Label24.TabIndex = 10021
        Me.Label24.Text = "Vehicle No.:"
        '
        'AdvDealer
        '
        Me.AdvDealer.BackColor = System.Drawing.Color.Yellow
        Me.AdvDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvDealer.Location = New System.Drawing.Point(1063, 148)
        Me.AdvDealer.Name = "AdvDealer"
        Me.AdvDealer.Size = New System.Drawing.Size(132, 49)
        Me.AdvDealer.TabIndex = 10023
        Me.AdvDealer.Text = "Advise List : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dealer Load ALL"
        Me.AdvDealer.UseVisualStyleBackColor = False
        '
        'loadAdvList
        '
        Me.loadAdvList.BackColor = System.Drawing.Color.Yellow
        Me.loadAdvList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadAdvList.Location = New System.Drawing.Point(1063, 203)
        Me.loadAdvList.Name = "loadAdvList"
        Me.loadAdvList.Size = New System.Drawing.Size(132, 51)
        Me.loadAdvList.TabIndex = 10024
        Me.loadAdvList.Text = "Advise List : Commodity Load ALL of a Dealer"
        Me.loadAdvList.UseVisualStyleBackColor = False
        '
        'rema
        '
        Me.rema.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rema.FormattingEnabled = True
        Me.rema.Location = New System.Drawing.Point(992, 116)
        Me.rema.Name = "rema"
        Me.rema.Size = New System.Drawing.Size(276, 24)
        Me.rema.TabIndex = 10026
        '
        'NonSeparMemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 565)
        Me.Controls.Add(Me.dadd)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dnam)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.dcod)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.dblo)
        Me.Controls.Add(Me.rema)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.loadAdvList)
        Me.Controls.Add(Me.AdvDealer)
        Me.Controls.Add(Me.ctno)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.MemoName)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cWee)
        Me.Controls.Add(Me.cMon)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TOT)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.cUpdate)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.SAVE)
        Me.Controls.Add(Me.cDELETE)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.TableLayoutPanel14)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.calcu)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "NonSeparMemo"
        Me.Text = "BillDealer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
