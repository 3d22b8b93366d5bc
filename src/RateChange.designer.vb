<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RateChange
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
        Me.refre = New System.Windows.Forms.Button
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.draU = New System.Windows.Forms.TextBox
        Me.dno = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ddele = New System.Windows.Forms.Button
        Me.draL = New System.Windows.Forms.TextBox
        Me.ddisp = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.draF = New System.Windows.Forms.TextBox
        Me.dSAVE = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.ddi = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.MemoName = New System.Windows.Forms.Button
        Me.dnam = New System.Windows.Forms.ComboBox
        Me.dadd = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.dcod = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.NonNfsaDealer = New System.Windows.Forms.Button
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.NfsaDealer = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.graU = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.graL = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.gno = New System.Windows.Forms.Label
        Me.gdele = New System.Windows.Forms.Button
        Me.graF = New System.Windows.Forms.TextBox
        Me.gdisp = New System.Windows.Forms.Button
        Me.gsave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.gdi = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.gna = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label7 = New System.Windows.Forms.Label
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.co2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.l1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.exp_excel = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.NonNfsaRebate = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.refre)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1214, 34)
        Me.Panel1.TabIndex = 260
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(10, 8)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(303, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Transportation Rate  and Rebate Bill"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(776, -1)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(73, 29)
        Me.Button9.TabIndex = 249
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'refre
        '
        Me.refre.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refre.Location = New System.Drawing.Point(698, -1)
        Me.refre.Margin = New System.Windows.Forms.Padding(4)
        Me.refre.Name = "refre"
        Me.refre.Size = New System.Drawing.Size(72, 29)
        Me.refre.TabIndex = 250
        Me.refre.Text = "Refresh"
        Me.refre.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Button2)
        Me.Panel11.Controls.Add(Me.draU)
        Me.Panel11.Controls.Add(Me.dno)
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.ddele)
        Me.Panel11.Controls.Add(Me.draL)
        Me.Panel11.Controls.Add(Me.ddisp)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Controls.Add(Me.draF)
        Me.Panel11.Controls.Add(Me.dSAVE)
        Me.Panel11.Controls.Add(Me.Label14)
        Me.Panel11.Controls.Add(Me.ddi)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.Button4)
        Me.Panel11.Controls.Add(Me.MemoName)
        Me.Panel11.Controls.Add(Me.dnam)
        Me.Panel11.Controls.Add(Me.dadd)
        Me.Panel11.Controls.Add(Me.Label42)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.dcod)
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.dblo)
        Me.Panel11.Controls.Add(Me.Label38)
        Me.Panel11.Location = New System.Drawing.Point(5, 41)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(491, 252)
        Me.Panel11.TabIndex = 1302
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(399, 176)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 57)
        Me.Button2.TabIndex = 1415
        Me.Button2.Text = "Display Unupdated Dealer"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'draU
        '
        Me.draU.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.draU.Location = New System.Drawing.Point(171, 196)
        Me.draU.Name = "draU"
        Me.draU.Size = New System.Drawing.Size(86, 22)
        Me.draU.TabIndex = 1357
        Me.draU.Text = "0"
        '
        'dno
        '
        Me.dno.AutoSize = True
        Me.dno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dno.ForeColor = System.Drawing.Color.Red
        Me.dno.Location = New System.Drawing.Point(277, 36)
        Me.dno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dno.Name = "dno"
        Me.dno.Size = New System.Drawing.Size(39, 13)
        Me.dno.TabIndex = 1348
        Me.dno.Text = "count"
        Me.dno.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 16)
        Me.Label2.TabIndex = 1356
        Me.Label2.Text = "Unloading Rate per Qtl. :"
        '
        'ddele
        '
        Me.ddele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ddele.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddele.Location = New System.Drawing.Point(329, 176)
        Me.ddele.Name = "ddele"
        Me.ddele.Size = New System.Drawing.Size(63, 57)
        Me.ddele.TabIndex = 1340
        Me.ddele.Text = "Update Dealer Rate"
        Me.ddele.UseVisualStyleBackColor = False
        '
        'draL
        '
        Me.draL.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.draL.Location = New System.Drawing.Point(171, 170)
        Me.draL.Name = "draL"
        Me.draL.Size = New System.Drawing.Size(86, 22)
        Me.draL.TabIndex = 1355
        Me.draL.Text = "0"
        '
        'ddisp
        '
        Me.ddisp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ddisp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddisp.Location = New System.Drawing.Point(399, 115)
        Me.ddisp.Margin = New System.Windows.Forms.Padding(4)
        Me.ddisp.Name = "ddisp"
        Me.ddisp.Size = New System.Drawing.Size(86, 57)
        Me.ddisp.TabIndex = 1339
        Me.ddisp.Text = "Display All Dealer Rate"
        Me.ddisp.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 170)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 16)
        Me.Label13.TabIndex = 1354
        Me.Label13.Text = "Loading Rate per Qtl. :"
        '
        'draF
        '
        Me.draF.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.draF.Location = New System.Drawing.Point(171, 144)
        Me.draF.Name = "draF"
        Me.draF.Size = New System.Drawing.Size(86, 22)
        Me.draF.TabIndex = 1353
        Me.draF.Text = "0"
        '
        'dSAVE
        '
        Me.dSAVE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dSAVE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dSAVE.Location = New System.Drawing.Point(329, 115)
        Me.dSAVE.Name = "dSAVE"
        Me.dSAVE.Size = New System.Drawing.Size(63, 57)
        Me.dSAVE.TabIndex = 1338
        Me.dSAVE.Text = "Save Dealer Rate"
        Me.dSAVE.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(23, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(145, 16)
        Me.Label14.TabIndex = 1352
        Me.Label14.Text = "Freight Rate per Qtl. :"
        '
        'ddi
        '
        Me.ddi.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddi.Location = New System.Drawing.Point(140, 109)
        Me.ddi.Name = "ddi"
        Me.ddi.Size = New System.Drawing.Size(86, 22)
        Me.ddi.TabIndex = 1335
        Me.ddi.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 16)
        Me.Label1.TabIndex = 1334
        Me.Label1.Text = "Distance in Km :"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(263, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(192, 25)
        Me.Button4.TabIndex = 1314
        Me.Button4.Text = "Load Dealer Code based on Block"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'MemoName
        '
        Me.MemoName.BackColor = System.Drawing.Color.Yellow
        Me.MemoName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoName.Location = New System.Drawing.Point(329, 49)
        Me.MemoName.Name = "MemoName"
        Me.MemoName.Size = New System.Drawing.Size(147, 30)
        Me.MemoName.TabIndex = 1314
        Me.MemoName.Text = "Name based Code  Select"
        Me.MemoName.UseVisualStyleBackColor = False
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(140, 58)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(185, 21)
        Me.dnam.TabIndex = 224
        '
        'dadd
        '
        Me.dadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadd.Location = New System.Drawing.Point(140, 84)
        Me.dadd.Name = "dadd"
        Me.dadd.Size = New System.Drawing.Size(185, 20)
        Me.dadd.TabIndex = 239
        Me.dadd.Text = "NA"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 60)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(132, 16)
        Me.Label42.TabIndex = 236
        Me.Label42.Text = "M.R.Dealer's Name:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(70, 87)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 16)
        Me.Label43.TabIndex = 237
        Me.Label43.Text = "Address :"
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(140, 31)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(123, 23)
        Me.dcod.TabIndex = 234
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(24, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 16)
        Me.Label39.TabIndex = 233
        Me.Label39.Text = "Dealer No/Code:"
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(140, 4)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(117, 23)
        Me.dblo.TabIndex = 232
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(88, 7)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 16)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Block:"
        '
        'NonNfsaDealer
        '
        Me.NonNfsaDealer.BackColor = System.Drawing.Color.Cyan
        Me.NonNfsaDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonNfsaDealer.Location = New System.Drawing.Point(559, 141)
        Me.NonNfsaDealer.Name = "NonNfsaDealer"
        Me.NonNfsaDealer.Size = New System.Drawing.Size(164, 57)
        Me.NonNfsaDealer.TabIndex = 1418
        Me.NonNfsaDealer.Text = "Non-NFSA Details Table-B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Above 8 km"
        Me.NonNfsaDealer.UseVisualStyleBackColor = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(621, 40)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(102, 23)
        Me.cMon.TabIndex = 1417
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(563, 44)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 15)
        Me.Label37.TabIndex = 1416
        Me.Label37.Text = "Month:"
        '
        'NfsaDealer
        '
        Me.NfsaDealer.BackColor = System.Drawing.Color.Cyan
        Me.NfsaDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NfsaDealer.Location = New System.Drawing.Point(561, 82)
        Me.NfsaDealer.Name = "NfsaDealer"
        Me.NfsaDealer.Size = New System.Drawing.Size(164, 36)
        Me.NfsaDealer.TabIndex = 1414
        Me.NfsaDealer.Text = "NFSA Details Table-A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Above 8 km"
        Me.NfsaDealer.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.graU)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.graL)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.gno)
        Me.Panel2.Controls.Add(Me.gdele)
        Me.Panel2.Controls.Add(Me.graF)
        Me.Panel2.Controls.Add(Me.gdisp)
        Me.Panel2.Controls.Add(Me.gsave)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.gdi)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.gna)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(752, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(454, 252)
        Me.Panel2.TabIndex = 1338
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(364, 176)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 57)
        Me.Button3.TabIndex = 1352
        Me.Button3.Text = "Display Unupdated  Godown"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'graU
        '
        Me.graU.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graU.Location = New System.Drawing.Point(174, 176)
        Me.graU.Name = "graU"
        Me.graU.Size = New System.Drawing.Size(86, 22)
        Me.graU.TabIndex = 1351
        Me.graU.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 16)
        Me.Label8.TabIndex = 1350
        Me.Label8.Text = "Unloading Rate per Qtl. :"
        '
        'graL
        '
        Me.graL.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graL.Location = New System.Drawing.Point(174, 140)
        Me.graL.Name = "graL"
        Me.graL.Size = New System.Drawing.Size(86, 22)
        Me.graL.TabIndex = 1349
        Me.graL.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 16)
        Me.Label6.TabIndex = 1348
        Me.Label6.Text = "Loading Rate per Qtl. :"
        '
        'gno
        '
        Me.gno.AutoSize = True
        Me.gno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gno.ForeColor = System.Drawing.Color.Red
        Me.gno.Location = New System.Drawing.Point(136, 7)
        Me.gno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.gno.Name = "gno"
        Me.gno.Size = New System.Drawing.Size(39, 13)
        Me.gno.TabIndex = 1347
        Me.gno.Text = "count"
        Me.gno.Visible = False
        '
        'gdele
        '
        Me.gdele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gdele.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gdele.Location = New System.Drawing.Point(289, 177)
        Me.gdele.Name = "gdele"
        Me.gdele.Size = New System.Drawing.Size(68, 57)
        Me.gdele.TabIndex = 1343
        Me.gdele.Text = "Update Godown Rate"
        Me.gdele.UseVisualStyleBackColor = False
        '
        'graF
        '
        Me.graF.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graF.Location = New System.Drawing.Point(174, 106)
        Me.graF.Name = "graF"
        Me.graF.Size = New System.Drawing.Size(86, 22)
        Me.graF.TabIndex = 1337
        Me.graF.Text = "0"
        '
        'gdisp
        '
        Me.gdisp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gdisp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gdisp.Location = New System.Drawing.Point(364, 115)
        Me.gdisp.Margin = New System.Windows.Forms.Padding(4)
        Me.gdisp.Name = "gdisp"
        Me.gdisp.Size = New System.Drawing.Size(84, 57)
        Me.gdisp.TabIndex = 1342
        Me.gdisp.Text = "Display All Godown Rate"
        Me.gdisp.UseVisualStyleBackColor = False
        '
        'gsave
        '
        Me.gsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gsave.Location = New System.Drawing.Point(289, 115)
        Me.gsave.Name = "gsave"
        Me.gsave.Size = New System.Drawing.Size(68, 57)
        Me.gsave.TabIndex = 1341
        Me.gsave.Text = "Save Godown Rate"
        Me.gsave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 16)
        Me.Label4.TabIndex = 1336
        Me.Label4.Text = "Freight Rate per Qtl. :"
        '
        'gdi
        '
        Me.gdi.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gdi.Location = New System.Drawing.Point(174, 68)
        Me.gdi.Name = "gdi"
        Me.gdi.Size = New System.Drawing.Size(86, 22)
        Me.gdi.TabIndex = 1335
        Me.gdi.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(51, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 16)
        Me.Label5.TabIndex = 1334
        Me.Label5.Text = "Distance in Km :"
        '
        'gna
        '
        Me.gna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gna.FormatString = "N0"
        Me.gna.FormattingEnabled = True
        Me.gna.Location = New System.Drawing.Point(174, 34)
        Me.gna.Name = "gna"
        Me.gna.Size = New System.Drawing.Size(226, 23)
        Me.gna.TabIndex = 234
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(93, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 16)
        Me.Label9.TabIndex = 233
        Me.Label9.Text = "Godown :"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(372, 308)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 1342
        Me.co.Text = "count"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(291, 309)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 1341
        Me.Label40.Text = "No. of Items:"
        '
        'dg1
        '
        Me.dg1.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(5, 331)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(623, 384)
        Me.dg1.TabIndex = 1340
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(127, 307)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(156, 14)
        Me.Label7.TabIndex = 1339
        Me.Label7.Text = "To Delete Record Double  Click:"
        '
        'dg2
        '
        Me.dg2.BackgroundColor = System.Drawing.Color.Cyan
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(636, 331)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(570, 384)
        Me.dg2.TabIndex = 1343
        '
        'co2
        '
        Me.co2.AutoSize = True
        Me.co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co2.ForeColor = System.Drawing.Color.Red
        Me.co2.Location = New System.Drawing.Point(1014, 308)
        Me.co2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co2.Name = "co2"
        Me.co2.Size = New System.Drawing.Size(39, 13)
        Me.co2.TabIndex = 1345
        Me.co2.Text = "count"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(932, 308)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 1344
        Me.Label10.Text = "No. of Items:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(749, 307)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 14)
        Me.Label11.TabIndex = 1346
        Me.Label11.Text = "To Delete Record Double  Click:"
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l1.Location = New System.Drawing.Point(6, 308)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(107, 15)
        Me.l1.TabIndex = 1347
        Me.l1.Text = "Distribution Rate :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(644, 306)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 15)
        Me.Label12.TabIndex = 1348
        Me.Label12.Text = "Godown Rate :"
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(440, 302)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(135, 22)
        Me.exp_excel.TabIndex = 1349
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(1071, 300)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 22)
        Me.Button1.TabIndex = 1350
        Me.Button1.Text = "Export to Excel"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'NonNfsaRebate
        '
        Me.NonNfsaRebate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NonNfsaRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonNfsaRebate.Location = New System.Drawing.Point(559, 206)
        Me.NonNfsaRebate.Name = "NonNfsaRebate"
        Me.NonNfsaRebate.Size = New System.Drawing.Size(164, 35)
        Me.NonNfsaRebate.TabIndex = 1420
        Me.NonNfsaRebate.Text = "Rebate Bill"
        Me.NonNfsaRebate.UseVisualStyleBackColor = False
        Me.NonNfsaRebate.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gray
        Me.Panel4.Location = New System.Drawing.Point(503, 69)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(241, 10)
        Me.Panel4.TabIndex = 1425
        '
        'RateChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1214, 728)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.NonNfsaRebate)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NonNfsaDealer)
        Me.Controls.Add(Me.exp_excel)
        Me.Controls.Add(Me.cMon)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.NfsaDealer)
        Me.Controls.Add(Me.co2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "RateChange"
        Me.Text = "Transportation Rate  and Rebate Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents refre As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents MemoName As System.Windows.Forms.Button
    Friend WithEvents dnam As System.Windows.Forms.ComboBox
    Friend WithEvents dadd As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents dcod As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dblo As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents graF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gdi As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gna As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dSAVE As System.Windows.Forms.Button
    Friend WithEvents ddisp As System.Windows.Forms.Button
    Friend WithEvents ddele As System.Windows.Forms.Button
    Friend WithEvents gdele As System.Windows.Forms.Button
    Friend WithEvents gdisp As System.Windows.Forms.Button
    Friend WithEvents gsave As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dno As System.Windows.Forms.Label
    Friend WithEvents gno As System.Windows.Forms.Label
    Friend WithEvents graU As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents graL As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents draU As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents draL As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents draF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NfsaDealer As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents NonNfsaDealer As System.Windows.Forms.Button
    Friend WithEvents NonNfsaRebate As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
