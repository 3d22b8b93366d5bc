Partial Class CashMemo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cNo = New System.Windows.Forms.ComboBox
        Me.cdat = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.new_inv = New System.Windows.Forms.Button
        Me.ccopy = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.allMemo = New System.Windows.Forms.Button
        Me.print = New System.Windows.Forms.Button
        Me.cUpdate = New System.Windows.Forms.Button
        Me.cDELETE = New System.Windows.Forms.Button
        Me.SAVE = New System.Windows.Forms.Button
        Me.TOT = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.bYear = New System.Windows.Forms.Label
        Me.cMon = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.cWee = New System.Windows.Forms.ComboBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label62 = New System.Windows.Forms.Label
        Me.deleteAll = New System.Windows.Forms.Button
        Me.busi = New System.Windows.Forms.ComboBox
        Me.deleteIndvi = New System.Windows.Forms.Button
        Me.printIndvi = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.cnam1 = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.createIndvi = New System.Windows.Forms.Button
        Me.printAll = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.createALLMemo = New System.Windows.Forms.Button
        Me.upMemo = New System.Windows.Forms.Button
        Me.downMemo = New System.Windows.Forms.Button
        Me.cSCF = New System.Windows.Forms.ComboBox
        Me.AdvDealer = New System.Windows.Forms.Button
        Me.loadAdvList = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.MemoName = New System.Windows.Forms.Button
        Me.dnam = New System.Windows.Forms.ComboBox
        Me.dealerMemo = New System.Windows.Forms.Button
        Me.ctno = New System.Windows.Forms.ComboBox
        Me.tit = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dadd = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.dcod = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.cnew = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cinw1 = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.qty11 = New System.Windows.Forms.TextBox
        Me.qty21 = New System.Windows.Forms.TextBox
        Me.qty31 = New System.Windows.Forms.TextBox
        Me.com1 = New System.Windows.Forms.Label
        Me.com2 = New System.Windows.Forms.Label
        Me.com3 = New System.Windows.Forms.Label
        Me.com4 = New System.Windows.Forms.Label
        Me.com5 = New System.Windows.Forms.Label
        Me.com6 = New System.Windows.Forms.Label
        Me.com7 = New System.Windows.Forms.Label
        Me.com8 = New System.Windows.Forms.Label
        Me.com9 = New System.Windows.Forms.Label
        Me.com10 = New System.Windows.Forms.Label
        Me.com11 = New System.Windows.Forms.Label
        Me.com12 = New System.Windows.Forms.Label
        Me.rat1 = New System.Windows.Forms.TextBox
        Me.amt1 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.qty12 = New System.Windows.Forms.TextBox
        Me.qty22 = New System.Windows.Forms.TextBox
        Me.qty32 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.qty13 = New System.Windows.Forms.TextBox
        Me.qty23 = New System.Windows.Forms.TextBox
        Me.qty33 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.qty14 = New System.Windows.Forms.TextBox
        Me.qty24 = New System.Windows.Forms.TextBox
        Me.qty34 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.qty15 = New System.Windows.Forms.TextBox
        Me.qty25 = New System.Windows.Forms.TextBox
        Me.qty35 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.qty16 = New System.Windows.Forms.TextBox
        Me.qty26 = New System.Windows.Forms.TextBox
        Me.qty36 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.qty17 = New System.Windows.Forms.TextBox
        Me.qty27 = New System.Windows.Forms.TextBox
        Me.qty37 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.qty18 = New System.Windows.Forms.TextBox
        Me.qty28 = New System.Windows.Forms.TextBox
        Me.qty38 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.qty19 = New System.Windows.Forms.TextBox
        Me.qty29 = New System.Windows.Forms.TextBox
        Me.qty39 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.qty110 = New System.Windows.Forms.TextBox
        Me.qty210 = New System.Windows.Forms.TextBox
        Me.qty310 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.qty111 = New System.Windows.Forms.TextBox
        Me.qty211 = New System.Windows.Forms.TextBox
        Me.qty311 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.qty112 = New System.Windows.Forms.TextBox
        Me.qty212 = New System.Windows.Forms.TextBox
        Me.qty312 = New System.Windows.Forms.TextBox
        Me.rat2 = New System.Windows.Forms.TextBox
        Me.rat3 = New System.Windows.Forms.TextBox
        Me.rat4 = New System.Windows.Forms.TextBox
        Me.rat5 = New System.Windows.Forms.TextBox
        Me.rat6 = New System.Windows.Forms.TextBox
        Me.rat7 = New System.Windows.Forms.TextBox
        Me.rat8 = New System.Windows.Forms.TextBox
        Me.rat9 = New System.Windows.Forms.TextBox
        Me.rat10 = New System.Windows.Forms.TextBox
        Me.rat11 = New System.Windows.Forms.TextBox
        Me.rat12 = New System.Windows.Forms.TextBox
        Me.amt2 = New System.Windows.Forms.TextBox
        Me.amt3 = New System.Windows.Forms.TextBox
        Me.amt4 = New System.Windows.Forms.TextBox
        Me.amt5 = New System.Windows.Forms.TextBox
        Me.amt6 = New System.Windows.Forms.TextBox
        Me.amt7 = New System.Windows.Forms.TextBox
        Me.amt8 = New System.Windows.Forms.TextBox
        Me.amt9 = New System.Windows.Forms.TextBox
        Me.amt10 = New System.Windows.Forms.TextBox
        Me.amt11 = New System.Windows.Forms.TextBox
        Me.amt12 = New System.Windows.Forms.TextBox
        Me.rat0 = New System.Windows.Forms.TextBox
        Me.amt0 = New System.Windows.Forms.TextBox
        Me.cnam = New System.Windows.Forms.ComboBox
        Me.calcu = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.caddList = New System.Windows.Forms.Button
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.deleList = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.qty10 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.qty30 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.qty20 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.cStock = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.dgSum = New System.Windows.Forms.Button
        Me.deleList2 = New System.Windows.Forms.Button
        Me.caddList2 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.totqty11 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.totqty31 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.totqty21 = New System.Windows.Forms.TextBox
        Me.gtot = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.crevert = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.toA = New System.Windows.Forms.Label
        Me.toR = New System.Windows.Forms.Label
        Me.toW = New System.Windows.Forms.Label
        Me.toS = New System.Windows.Forms.Label
        Me.rema = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.unUpdatedcm = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.depoDat = New System.Windows.Forms.TextBox
        Me.depoAmt = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.depoban = New System.Windows.Forms.ComboBox
        Me.depoche = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'cNo
        '
        Me.cNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cNo.FormatString = "N0"
        Me.cNo.FormattingEnabled = True
        Me.cNo.Location = New System.Drawing.Point(94, 3)
        Me.cNo.Name = "cNo"
        Me.cNo.Size = New System.Drawing.Size(66, 24)
        Me.cNo.TabIndex = 100
        '
        'cdat
        '
        Me.cdat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cdat.Location = New System.Drawing.Point(94, 34)
        Me.cdat.Name = "cdat"
        Me.cdat.Size = New System.Drawing.Size(99, 21)
        Me.cdat.TabIndex = 101
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Memo No:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 16)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Memo Date:"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.new_inv)
        Me.Panel1.Controls.Add(Me.ccopy)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Location = New System.Drawing.Point(403, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1180, 48)
        Me.Panel1.TabIndex = 32
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(3, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(349, 24)
        Me.Label31.TabIndex = 223
        Me.Label31.Text = "Cash Memorandum/Delivery Challan"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(581, 4)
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
        Me.new_inv.Location = New System.Drawing.Point(515, 3)
        Me.new_inv.Name = "new_inv"
        Me.new_inv.Size = New System.Drawing.Size(64, 28)
        Me.new_inv.TabIndex = 37
        Me.new_inv.Text = "Refresh"
        Me.new_inv.UseVisualStyleBackColor = False
        '
        'ccopy
        '
        Me.ccopy.BackColor = System.Drawing.Color.Cyan
        Me.ccopy.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ccopy.Location = New System.Drawing.Point(371, 3)
        Me.ccopy.Name = "ccopy"
        Me.ccopy.Size = New System.Drawing.Size(134, 26)
        Me.ccopy.TabIndex = 1312
        Me.ccopy.Text = "Copy Selected Cash Memo"
        Me.ccopy.UseVisualStyleBackColor = False
        Me.ccopy.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(690, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 16)
        Me.Label61.TabIndex = 1404
        Me.Label61.Text = "Commodity"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'allMemo
        '
        Me.allMemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.allMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allMemo.Location = New System.Drawing.Point(300, 0)
        Me.allMemo.Name = "allMemo"
        Me.allMemo.Size = New System.Drawing.Size(97, 27)
        Me.allMemo.TabIndex = 1409
        Me.allMemo.Text = "Refresh Remark"
        Me.allMemo.UseVisualStyleBackColor = False
        Me.allMemo.Visible = False
        '
        'print
        '
        Me.print.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.print.Location = New System.Drawing.Point(443, 9)
        Me.print.Name = "print"
        Me.print.Size = New System.Drawing.Size(95, 28)
        Me.print.TabIndex = 39
        Me.print.Text = "Single Print"
        Me.print.UseVisualStyleBackColor = False
        '
        'cUpdate
        '
        Me.cUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cUpdate.Location = New System.Drawing.Point(248, 8)
        Me.cUpdate.Name = "cUpdate"
        Me.cUpdate.Size = New System.Drawing.Size(88, 58)
        Me.cUpdate.TabIndex = 41
        Me.cUpdate.Text = "UPDATE Old" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cash Memo"
        Me.cUpdate.UseVisualStyleBackColor = False
        '
        'cDELETE
        '
        Me.cDELETE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cDELETE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDELETE.Location = New System.Drawing.Point(343, 9)
        Me.cDELETE.Name = "cDELETE"
        Me.cDELETE.Size = New System.Drawing.Size(94, 57)
        Me.cDELETE.TabIndex = 43
        Me.cDELETE.Text = "DELETE Old" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cash Memo"
        Me.cDELETE.UseVisualStyleBackColor = False
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SAVE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAVE.Location = New System.Drawing.Point(10, 6)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(73, 60)
        Me.SAVE.TabIndex = 1300
        Me.SAVE.Text = "Save New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cash Memo"
        Me.SAVE.UseVisualStyleBackColor = False
        Me.SAVE.Visible = False
        '
        'TOT
        '
        Me.TOT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOT.Location = New System.Drawing.Point(66, 3)
        Me.TOT.Name = "TOT"
        Me.TOT.Size = New System.Drawing.Size(110, 25)
        Me.TOT.TabIndex = 121
        Me.TOT.Text = "0"
        Me.TOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(10, 8)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(50, 15)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "TOTAL::"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.TOT)
        Me.Panel8.Controls.Add(Me.Label60)
        Me.Panel8.Location = New System.Drawing.Point(458, 602)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(186, 40)
        Me.Panel8.TabIndex = 121
        '
        'bYear
        '
        Me.bYear.AutoSize = True
        Me.bYear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bYear.Location = New System.Drawing.Point(786, 311)
        Me.bYear.Name = "bYear"
        Me.bYear.Size = New System.Drawing.Size(70, 16)
        Me.bYear.TabIndex = 224
        Me.bYear.Text = "Busi_year"
        Me.bYear.Visible = False
        '
        'cMon
        '
        Me.cMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cMon.FormatString = "N0"
        Me.cMon.FormattingEnabled = True
        Me.cMon.Location = New System.Drawing.Point(425, 7)
        Me.cMon.Name = "cMon"
        Me.cMon.Size = New System.Drawing.Size(69, 21)
        Me.cMon.TabIndex = 229
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(377, 11)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 228
        Me.Label37.Text = "Month:"
        '
        'cWee
        '
        Me.cWee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cWee.FormatString = "N0"
        Me.cWee.FormattingEnabled = True
        Me.cWee.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "1st-Fortnight", "2nd-Fortnight"})
        Me.cWee.Location = New System.Drawing.Point(549, 8)
        Me.cWee.Name = "cWee"
        Me.cWee.Size = New System.Drawing.Size(93, 21)
        Me.cWee.TabIndex = 230
        Me.cWee.Text = "NA"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label62)
        Me.Panel11.Controls.Add(Me.deleteAll)
        Me.Panel11.Controls.Add(Me.busi)
        Me.Panel11.Controls.Add(Me.deleteIndvi)
        Me.Panel11.Controls.Add(Me.printIndvi)
        Me.Panel11.Controls.Add(Me.Label22)
        Me.Panel11.Controls.Add(Me.cnam1)
        Me.Panel11.Controls.Add(Me.Label55)
        Me.Panel11.Controls.Add(Me.createIndvi)
        Me.Panel11.Controls.Add(Me.printAll)
        Me.Panel11.Controls.Add(Me.Button1)
        Me.Panel11.Controls.Add(Me.createALLMemo)
        Me.Panel11.Controls.Add(Me.upMemo)
        Me.Panel11.Controls.Add(Me.downMemo)
        Me.Panel11.Controls.Add(Me.cSCF)
        Me.Panel11.Controls.Add(Me.AdvDealer)
        Me.Panel11.Controls.Add(Me.loadAdvList)
        Me.Panel11.Controls.Add(Me.Button4)
        Me.Panel11.Controls.Add(Me.MemoName)
        Me.Panel11.Controls.Add(Me.dnam)
        Me.Panel11.Controls.Add(Me.dealerMemo)
        Me.Panel11.Controls.Add(Me.ctno)
        Me.Panel11.Controls.Add(Me.tit)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.dadd)
        Me.Panel11.Controls.Add(Me.Label42)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.dcod)
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.dblo)
        Me.Panel11.Controls.Add(Me.cdat)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.Label38)
        Me.Panel11.Controls.Add(Me.cNo)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.cWee)
        Me.Panel11.Controls.Add(Me.cMon)
        Me.Panel11.Controls.Add(Me.Label37)
        Me.Panel11.Location = New System.Drawing.Point(2, 36)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1201, 103)
        Me.Panel11.TabIndex = 1301
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 58)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(81, 13)
        Me.Label62.TabIndex = 1425
        Me.Label62.Text = "Dealer Code."
        '
        'deleteAll
        '
        Me.deleteAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.deleteAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleteAll.ForeColor = System.Drawing.Color.White
        Me.deleteAll.Location = New System.Drawing.Point(816, 66)
        Me.deleteAll.Name = "deleteAll"
        Me.deleteAll.Size = New System.Drawing.Size(266, 26)
        Me.deleteAll.TabIndex = 1416
        Me.deleteAll.Text = "AdviceList: Delete ALL Memos"
        Me.deleteAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.deleteAll.UseVisualStyleBackColor = False
        '
        'busi
        '
        Me.busi.DisplayMember = "0"
        Me.busi.Enabled = False
        Me.busi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.busi.FormattingEnabled = True
        Me.busi.Location = New System.Drawing.Point(751, 76)
        Me.busi.Name = "busi"
        Me.busi.Size = New System.Drawing.Size(61, 23)
        Me.busi.TabIndex = 244
        Me.busi.Text = "2526"
        Me.busi.ValueMember = "1"
        Me.busi.Visible = False
        '
        'deleteIndvi
        '
        Me.deleteIndvi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.deleteIndvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleteIndvi.ForeColor = System.Drawing.Color.White
        Me.deleteIndvi.Location = New System.Drawing.Point(1094, 73)
        Me.deleteIndvi.Name = "deleteIndvi"
        Me.deleteIndvi.Size = New System.Drawing.Size(102, 25)
        Me.deleteIndvi.TabIndex = 1420
        Me.deleteIndvi.Text = "Delete Memos"
        Me.deleteIndvi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.deleteIndvi.UseVisualStyleBackColor = False
        '
        'printIndvi
        '
        Me.printIndvi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.printIndvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printIndvi.ForeColor = System.Drawing.Color.Black
        Me.printIndvi.Location = New System.Drawing.Point(1094, 51)
        Me.printIndvi.Name = "printIndvi"
        Me.printIndvi.Size = New System.Drawing.Size(101, 19)
        Me.printIndvi.TabIndex = 1421
        Me.printIndvi.Text = "Print Memo"
        Me.printIndvi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.printIndvi.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(804, 81)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 15)
        Me.Label22.TabIndex = 245
        Me.Label22.Text = "Business Year:"
        Me.Label22.Visible = False
        '
        'cnam1
        '
        Me.cnam1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cnam1.FormattingEnabled = True
        Me.cnam1.Location = New System.Drawing.Point(1084, 2)
        Me.cnam1.Name = "cnam1"
        Me.cnam1.Size = New System.Drawing.Size(112, 21)
        Me.cnam1.TabIndex = 1403
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(503, 11)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 13)
        Me.Label55.TabIndex = 1418
        Me.Label55.Text = "Week"
        '
        'createIndvi
        '
        Me.createIndvi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.createIndvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.createIndvi.ForeColor = System.Drawing.Color.Black
        Me.createIndvi.Location = New System.Drawing.Point(1092, 28)
        Me.createIndvi.Name = "createIndvi"
        Me.createIndvi.Size = New System.Drawing.Size(103, 20)
        Me.createIndvi.TabIndex = 1419
        Me.createIndvi.Text = "Create Memos"
        Me.createIndvi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.createIndvi.UseVisualStyleBackColor = False
        '
        'printAll
        '
        Me.printAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.printAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printAll.ForeColor = System.Drawing.Color.Black
        Me.printAll.Location = New System.Drawing.Point(817, 36)
        Me.printAll.Name = "printAll"
        Me.printAll.Size = New System.Drawing.Size(265, 24)
        Me.printAll.TabIndex = 1417
        Me.printAll.Text = "AdviceList : Print ALL Memos"
        Me.printAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.printAll.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lime
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(744, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 34)
        Me.Button1.TabIndex = 1313
        Me.Button1.Text = "Memos of Week"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'createALLMemo
        '
        Me.createALLMemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.createALLMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.createALLMemo.ForeColor = System.Drawing.Color.Black
        Me.createALLMemo.Location = New System.Drawing.Point(817, 6)
        Me.createALLMemo.Name = "createALLMemo"
        Me.createALLMemo.Size = New System.Drawing.Size(265, 23)
        Me.createALLMemo.TabIndex = 1415
        Me.createALLMemo.Text = "Advice List : Create Memos' of ALL Dealers"
        Me.createALLMemo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.createALLMemo.UseVisualStyleBackColor = False
        '
        'upMemo
        '
        Me.upMemo.Location = New System.Drawing.Point(195, 2)
        Me.upMemo.Name = "upMemo"
        Me.upMemo.Size = New System.Drawing.Size(21, 23)
        Me.upMemo.TabIndex = 1412
        Me.upMemo.Text = ">"
        Me.upMemo.UseVisualStyleBackColor = True
        '
        'downMemo
        '
        Me.downMemo.Location = New System.Drawing.Point(168, 2)
        Me.downMemo.Name = "downMemo"
        Me.downMemo.Size = New System.Drawing.Size(21, 23)
        Me.downMemo.TabIndex = 1411
        Me.downMemo.Text = "<"
        Me.downMemo.UseVisualStyleBackColor = True
        '
        'cSCF
        '
        Me.cSCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSCF.FormatString = "N0"
        Me.cSCF.FormattingEnabled = True
        Me.cSCF.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th"})
        Me.cSCF.Location = New System.Drawing.Point(7, 76)
        Me.cSCF.Name = "cSCF"
        Me.cSCF.Size = New System.Drawing.Size(169, 20)
        Me.cSCF.TabIndex = 1413
        '
        'AdvDealer
        '
        Me.AdvDealer.BackColor = System.Drawing.Color.Yellow
        Me.AdvDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvDealer.Location = New System.Drawing.Point(652, 1)
        Me.AdvDealer.Name = "AdvDealer"
        Me.AdvDealer.Size = New System.Drawing.Size(88, 35)
        Me.AdvDealer.TabIndex = 1410
        Me.AdvDealer.Text = "Advice List : Dealers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.AdvDealer.UseVisualStyleBackColor = False
        '
        'loadAdvList
        '
        Me.loadAdvList.BackColor = System.Drawing.Color.Yellow
        Me.loadAdvList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loadAdvList.Location = New System.Drawing.Point(652, 35)
        Me.loadAdvList.Name = "loadAdvList"
        Me.loadAdvList.Size = New System.Drawing.Size(88, 37)
        Me.loadAdvList.TabIndex = 1408
        Me.loadAdvList.Text = "Advice List : Commodity"
        Me.loadAdvList.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lime
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(385, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(81, 25)
        Me.Button4.TabIndex = 1314
        Me.Button4.Text = "Show Name"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'MemoName
        '
        Me.MemoName.BackColor = System.Drawing.Color.Lime
        Me.MemoName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoName.Location = New System.Drawing.Point(450, 62)
        Me.MemoName.Name = "MemoName"
        Me.MemoName.Size = New System.Drawing.Size(70, 36)
        Me.MemoName.TabIndex = 1314
        Me.MemoName.Text = "Show Dealer No."
        Me.MemoName.UseVisualStyleBackColor = False
        '
        'dnam
        '
        Me.dnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnam.FormattingEnabled = True
        Me.dnam.Location = New System.Drawing.Point(233, 70)
        Me.dnam.Name = "dnam"
        Me.dnam.Size = New System.Drawing.Size(216, 20)
        Me.dnam.TabIndex = 224
        '
        'dealerMemo
        '
        Me.dealerMemo.BackColor = System.Drawing.Color.Lime
        Me.dealerMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dealerMemo.Location = New System.Drawing.Point(744, 38)
        Me.dealerMemo.Name = "dealerMemo"
        Me.dealerMemo.Size = New System.Drawing.Size(67, 34)
        Me.dealerMemo.TabIndex = 1314
        Me.dealerMemo.Text = "Memos of Dealer"
        Me.dealerMemo.UseVisualStyleBackColor = False
        '
        'ctno
        '
        Me.ctno.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctno.FormatString = "N0"
        Me.ctno.FormattingEnabled = True
        Me.ctno.Location = New System.Drawing.Point(554, 34)
        Me.ctno.Name = "ctno"
        Me.ctno.Size = New System.Drawing.Size(92, 20)
        Me.ctno.TabIndex = 243
        '
        'tit
        '
        Me.tit.AutoSize = True
        Me.tit.Font = New System.Drawing.Font("Arial Narrow", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tit.Location = New System.Drawing.Point(1028, 64)
        Me.tit.Name = "tit"
        Me.tit.Size = New System.Drawing.Size(54, 16)
        Me.tit.TabIndex = 3
        Me.tit.Text = "Operation"
        Me.tit.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "Vehicle No.:"
        '
        'dadd
        '
        Me.dadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadd.Location = New System.Drawing.Point(585, 74)
        Me.dadd.Name = "dadd"
        Me.dadd.Size = New System.Drawing.Size(155, 18)
        Me.dadd.TabIndex = 239
        Me.dadd.Text = "NA"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(182, 69)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(54, 18)
        Me.Label42.TabIndex = 236
        Me.Label42.Text = "Name:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(522, 75)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 16)
        Me.Label43.TabIndex = 237
        Me.Label43.Text = "Address:"
        '
        'dcod
        '
        Me.dcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dcod.FormatString = "N0"
        Me.dcod.FormattingEnabled = True
        Me.dcod.Location = New System.Drawing.Point(279, 34)
        Me.dcod.Name = "dcod"
        Me.dcod.Size = New System.Drawing.Size(100, 21)
        Me.dcod.TabIndex = 234
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(207, 37)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(68, 13)
        Me.Label39.TabIndex = 233
        Me.Label39.Text = "Dealer No."
        '
        'dblo
        '
        Me.dblo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dblo.FormatString = "N0"
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(268, 6)
        Me.dblo.Name = "dblo"
        Me.dblo.Size = New System.Drawing.Size(106, 21)
        Me.dblo.TabIndex = 232
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(225, 11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Block:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial Narrow", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(693, 354)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(103, 16)
        Me.Label44.TabIndex = 1414
        Me.Label44.Text = "Order No. && Date: "
        Me.Label44.Visible = False
        '
        'cnew
        '
        Me.cnew.BackColor = System.Drawing.Color.Cyan
        Me.cnew.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnew.Location = New System.Drawing.Point(14, 5)
        Me.cnew.Name = "cnew"
        Me.cnew.Size = New System.Drawing.Size(129, 28)
        Me.cnew.TabIndex = 246
        Me.cnew.Text = "New Cash Memo"
        Me.cnew.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "In Words :"
        '
        'cinw1
        '
        Me.cinw1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cinw1.Location = New System.Drawing.Point(70, 6)
        Me.cinw1.Multiline = True
        Me.cinw1.Name = "cinw1"
        Me.cinw1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cinw1.Size = New System.Drawing.Size(567, 24)
        Me.cinw1.TabIndex = 1231
        Me.cinw1.Text = "Rs."
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.cinw1)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Location = New System.Drawing.Point(2, 648)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(642, 31)
        Me.Panel7.TabIndex = 204
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Commodity"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(85, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Quantity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Rate Per Qtl."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Amount"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.30263!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.14474!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.95395!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.26974!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.com1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.com2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.com3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.com4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.com5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.com6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.com7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.com8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.com9, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.com10, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.com11, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.com12, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.rat1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.amt1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel8, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel9, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel10, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel11, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel12, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel13, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.rat2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.rat3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rat4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rat5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rat6, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.rat7, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.rat8, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rat9, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.rat10, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.rat11, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.rat12, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.amt2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.amt3, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.amt4, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.amt5, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.amt6, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.amt7, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.amt8, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.amt9, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.amt10, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.amt11, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.amt12, 3, 11)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(35, 186)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(609, 410)
        Me.TableLayoutPanel1.TabIndex = 1302
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.qty11, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.qty21, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.qty31, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(170, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'qty11
        '
        Me.qty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty11.Location = New System.Drawing.Point(4, 4)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(69, 22)
        Me.qty11.TabIndex = 0
        Me.qty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty21
        '
        Me.qty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty21.Location = New System.Drawing.Point(80, 4)
        Me.qty21.Name = "qty21"
        Me.qty21.Size = New System.Drawing.Size(69, 22)
        Me.qty21.TabIndex = 1
        Me.qty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty31
        '
        Me.qty31.Enabled = False
        Me.qty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty31.Location = New System.Drawing.Point(156, 4)
        Me.qty31.Name = "qty31"
        Me.qty31.Size = New System.Drawing.Size(69, 22)
        Me.qty31.TabIndex = 2
        Me.qty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'com1
        '
        Me.com1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com1.AutoSize = True
        Me.com1.Location = New System.Drawing.Point(102, 11)
        Me.com1.Name = "com1"
        Me.com1.Size = New System.Drawing.Size(61, 13)
        Me.com1.TabIndex = 1
        Me.com1.Text = "PHH_RICE"
        Me.com1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com2
        '
        Me.com2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com2.AutoSize = True
        Me.com2.Location = New System.Drawing.Point(99, 45)
        Me.com2.Name = "com2"
        Me.com2.Size = New System.Drawing.Size(64, 13)
        Me.com2.TabIndex = 2
        Me.com2.Text = "PHH_ATTA"
        '
        'com3
        '
        Me.com3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com3.AutoSize = True
        Me.com3.Location = New System.Drawing.Point(87, 79)
        Me.com3.Name = "com3"
        Me.com3.Size = New System.Drawing.Size(76, 13)
        Me.com3.TabIndex = 3
        Me.com3.Text = "PHH_WHEAT"
        '
        'com4
        '
        Me.com4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com4.AutoSize = True
        Me.com4.Location = New System.Drawing.Point(82, 113)
        Me.com4.Name = "com4"
        Me.com4.Size = New System.Drawing.Size(81, 13)
        Me.com4.TabIndex = 4
        Me.com4.Text = "SPHH_SUGAR"
        '
        'com5
        '
        Me.com5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com5.AutoSize = True
        Me.com5.Location = New System.Drawing.Point(104, 147)
        Me.com5.Name = "com5"
        Me.com5.Size = New System.Drawing.Size(59, 13)
        Me.com5.TabIndex = 5
        Me.com5.Text = "AAY_RICE"
        '
        'com6
        '
        Me.com6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com6.AutoSize = True
        Me.com6.Location = New System.Drawing.Point(101, 181)
        Me.com6.Name = "com6"
        Me.com6.Size = New System.Drawing.Size(62, 13)
        Me.com6.TabIndex = 6
        Me.com6.Text = "AAY_ATTA"
        '
        'com7
        '
        Me.com7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com7.AutoSize = True
        Me.com7.Location = New System.Drawing.Point(89, 215)
        Me.com7.Name = "com7"
        Me.com7.Size = New System.Drawing.Size(74, 13)
        Me.com7.TabIndex = 7
        Me.com7.Text = "AAY_WHEAT"
        '
        'com8
        '
        Me.com8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com8.AutoSize = True
        Me.com8.Location = New System.Drawing.Point(91, 249)
        Me.com8.Name = "com8"
        Me.com8.Size = New System.Drawing.Size(72, 13)
        Me.com8.TabIndex = 8
        Me.com8.Text = "AAY_SUGAR"
        '
        'com9
        '
        Me.com9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com9.AutoSize = True
        Me.com9.Location = New System.Drawing.Point(87, 283)
        Me.com9.Name = "com9"
        Me.com9.Size = New System.Drawing.Size(76, 13)
        Me.com9.TabIndex = 10
        Me.com9.Text = "RKSY_I_RICE"
        '
        'com10
        '
        Me.com10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com10.AutoSize = True
        Me.com10.Location = New System.Drawing.Point(72, 317)
        Me.com10.Name = "com10"
        Me.com10.Size = New System.Drawing.Size(91, 13)
        Me.com10.TabIndex = 11
        Me.com10.Text = "RKSY_I_WHEAT"
        '
        'com11
        '
        Me.com11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com11.AutoSize = True
        Me.com11.Location = New System.Drawing.Point(84, 351)
        Me.com11.Name = "com11"
        Me.com11.Size = New System.Drawing.Size(79, 13)
        Me.com11.TabIndex = 12
        Me.com11.Text = "RKSY_II_RICE"
        '
        'com12
        '
        Me.com12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.com12.AutoSize = True
        Me.com12.Location = New System.Drawing.Point(69, 385)
        Me.com12.Name = "com12"
        Me.com12.Size = New System.Drawing.Size(94, 13)
        Me.com12.TabIndex = 13
        Me.com12.Text = "RKSY_II_WHEAT"
        '
        'rat1
        '
        Me.rat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat1.Location = New System.Drawing.Point(408, 4)
        Me.rat1.Name = "rat1"
        Me.rat1.Size = New System.Drawing.Size(90, 22)
        Me.rat1.TabIndex = 1311
        Me.rat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt1
        '
        Me.amt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt1.Location = New System.Drawing.Point(505, 4)
        Me.amt1.Name = "amt1"
        Me.amt1.ReadOnly = True
        Me.amt1.Size = New System.Drawing.Size(100, 22)
        Me.amt1.TabIndex = 1312
        Me.amt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.qty12, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.qty22, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.qty32, 2, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(170, 38)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'qty12
        '
        Me.qty12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty12.Location = New System.Drawing.Point(4, 4)
        Me.qty12.Name = "qty12"
        Me.qty12.Size = New System.Drawing.Size(69, 22)
        Me.qty12.TabIndex = 0
        Me.qty12.Text = "0"
        Me.qty12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty22
        '
        Me.qty22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty22.Location = New System.Drawing.Point(80, 4)
        Me.qty22.Name = "qty22"
        Me.qty22.Size = New System.Drawing.Size(69, 22)
        Me.qty22.TabIndex = 1
        Me.qty22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty32
        '
        Me.qty32.Enabled = False
        Me.qty32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty32.Location = New System.Drawing.Point(156, 4)
        Me.qty32.Name = "qty32"
        Me.qty32.Size = New System.Drawing.Size(69, 22)
        Me.qty32.TabIndex = 2
        Me.qty32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.qty13, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.qty23, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.qty33, 2, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(170, 72)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'qty13
        '
        Me.qty13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty13.Location = New System.Drawing.Point(4, 4)
        Me.qty13.Name = "qty13"
        Me.qty13.Size = New System.Drawing.Size(69, 22)
        Me.qty13.TabIndex = 0
        Me.qty13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty23
        '
        Me.qty23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty23.Location = New System.Drawing.Point(80, 4)
        Me.qty23.Name = "qty23"
        Me.qty23.Size = New System.Drawing.Size(69, 22)
        Me.qty23.TabIndex = 1
        Me.qty23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty33
        '
        Me.qty33.Enabled = False
        Me.qty33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty33.Location = New System.Drawing.Point(156, 4)
        Me.qty33.Name = "qty33"
        Me.qty33.Size = New System.Drawing.Size(69, 22)
        Me.qty33.TabIndex = 2
        Me.qty33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.Controls.Add(Me.qty14, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.qty24, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.qty34, 2, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(170, 106)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'qty14
        '
        Me.qty14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty14.Location = New System.Drawing.Point(4, 4)
        Me.qty14.Name = "qty14"
        Me.qty14.Size = New System.Drawing.Size(69, 22)
        Me.qty14.TabIndex = 0
        Me.qty14.Text = "2"
        Me.qty14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty24
        '
        Me.qty24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty24.Location = New System.Drawing.Point(80, 4)
        Me.qty24.Name = "qty24"
        Me.qty24.Size = New System.Drawing.Size(69, 22)
        Me.qty24.TabIndex = 1
        Me.qty24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty34
        '
        Me.qty34.Enabled = False
        Me.qty34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty34.Location = New System.Drawing.Point(156, 4)
        Me.qty34.Name = "qty34"
        Me.qty34.Size = New System.Drawing.Size(69, 22)
        Me.qty34.TabIndex = 2
        Me.qty34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.Controls.Add(Me.qty15, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.qty25, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.qty35, 2, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(170, 140)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'qty15
        '
        Me.qty15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty15.Location = New System.Drawing.Point(4, 4)
        Me.qty15.Name = "qty15"
        Me.qty15.Size = New System.Drawing.Size(69, 22)
        Me.qty15.TabIndex = 0
        Me.qty15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty25
        '
        Me.qty25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty25.Location = New System.Drawing.Point(80, 4)
        Me.qty25.Name = "qty25"
        Me.qty25.Size = New System.Drawing.Size(69, 22)
        Me.qty25.TabIndex = 1
        Me.qty25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty35
        '
        Me.qty35.Enabled = False
        Me.qty35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty35.Location = New System.Drawing.Point(156, 4)
        Me.qty35.Name = "qty35"
        Me.qty35.Size = New System.Drawing.Size(69, 22)
        Me.qty35.TabIndex = 2
        Me.qty35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.Controls.Add(Me.qty16, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.qty26, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.qty36, 2, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(170, 174)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'qty16
        '
        Me.qty16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty16.Location = New System.Drawing.Point(4, 4)
        Me.qty16.Name = "qty16"
        Me.qty16.Size = New System.Drawing.Size(69, 22)
        Me.qty16.TabIndex = 0
        Me.qty16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty26
        '
        Me.qty26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty26.Location = New System.Drawing.Point(80, 4)
        Me.qty26.Name = "qty26"
        Me.qty26.Size = New System.Drawing.Size(69, 22)
        Me.qty26.TabIndex = 1
        Me.qty26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty36
        '
        Me.qty36.Enabled = False
        Me.qty36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty36.Location = New System.Drawing.Point(156, 4)
        Me.qty36.Name = "qty36"
        Me.qty36.Size = New System.Drawing.Size(69, 22)
        Me.qty36.TabIndex = 2
        Me.qty36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.Controls.Add(Me.qty17, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.qty27, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.qty37, 2, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(170, 208)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel8.TabIndex = 0
        '
        'qty17
        '
        Me.qty17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty17.Location = New System.Drawing.Point(4, 4)
        Me.qty17.Name = "qty17"
        Me.qty17.Size = New System.Drawing.Size(69, 22)
        Me.qty17.TabIndex = 0
        Me.qty17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty27
        '
        Me.qty27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty27.Location = New System.Drawing.Point(80, 4)
        Me.qty27.Name = "qty27"
        Me.qty27.Size = New System.Drawing.Size(69, 22)
        Me.qty27.TabIndex = 1
        Me.qty27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty37
        '
        Me.qty37.Enabled = False
        Me.qty37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty37.Location = New System.Drawing.Point(156, 4)
        Me.qty37.Name = "qty37"
        Me.qty37.Size = New System.Drawing.Size(69, 22)
        Me.qty37.TabIndex = 2
        Me.qty37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.Controls.Add(Me.qty18, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.qty28, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.qty38, 2, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(170, 242)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'qty18
        '
        Me.qty18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty18.Location = New System.Drawing.Point(4, 4)
        Me.qty18.Name = "qty18"
        Me.qty18.Size = New System.Drawing.Size(69, 22)
        Me.qty18.TabIndex = 0
        Me.qty18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty28
        '
        Me.qty28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty28.Location = New System.Drawing.Point(80, 4)
        Me.qty28.Name = "qty28"
        Me.qty28.Size = New System.Drawing.Size(69, 22)
        Me.qty28.TabIndex = 1
        Me.qty28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty38
        '
        Me.qty38.Enabled = False
        Me.qty38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty38.Location = New System.Drawing.Point(156, 4)
        Me.qty38.Name = "qty38"
        Me.qty38.Size = New System.Drawing.Size(69, 22)
        Me.qty38.TabIndex = 2
        Me.qty38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 3
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel10.Controls.Add(Me.qty19, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.qty29, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.qty39, 2, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(170, 276)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'qty19
        '
        Me.qty19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty19.Location = New System.Drawing.Point(4, 4)
        Me.qty19.Name = "qty19"
        Me.qty19.Size = New System.Drawing.Size(69, 22)
        Me.qty19.TabIndex = 0
        Me.qty19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty29
        '
        Me.qty29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty29.Location = New System.Drawing.Point(80, 4)
        Me.qty29.Name = "qty29"
        Me.qty29.Size = New System.Drawing.Size(69, 22)
        Me.qty29.TabIndex = 1
        Me.qty29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty39
        '
        Me.qty39.Enabled = False
        Me.qty39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty39.Location = New System.Drawing.Point(156, 4)
        Me.qty39.Name = "qty39"
        Me.qty39.Size = New System.Drawing.Size(69, 22)
        Me.qty39.TabIndex = 2
        Me.qty39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel11.ColumnCount = 3
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.Controls.Add(Me.qty110, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.qty210, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.qty310, 2, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(170, 310)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'qty110
        '
        Me.qty110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty110.Location = New System.Drawing.Point(4, 4)
        Me.qty110.Name = "qty110"
        Me.qty110.Size = New System.Drawing.Size(69, 22)
        Me.qty110.TabIndex = 0
        Me.qty110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty210
        '
        Me.qty210.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty210.Location = New System.Drawing.Point(80, 4)
        Me.qty210.Name = "qty210"
        Me.qty210.Size = New System.Drawing.Size(69, 22)
        Me.qty210.TabIndex = 1
        Me.qty210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty310
        '
        Me.qty310.Enabled = False
        Me.qty310.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty310.Location = New System.Drawing.Point(156, 4)
        Me.qty310.Name = "qty310"
        Me.qty310.Size = New System.Drawing.Size(69, 22)
        Me.qty310.TabIndex = 2
        Me.qty310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel12.ColumnCount = 3
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.Controls.Add(Me.qty111, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.qty211, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.qty311, 2, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(170, 344)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'qty111
        '
        Me.qty111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty111.Location = New System.Drawing.Point(4, 4)
        Me.qty111.Name = "qty111"
        Me.qty111.Size = New System.Drawing.Size(69, 22)
        Me.qty111.TabIndex = 0
        Me.qty111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty211
        '
        Me.qty211.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty211.Location = New System.Drawing.Point(80, 4)
        Me.qty211.Name = "qty211"
        Me.qty211.Size = New System.Drawing.Size(69, 22)
        Me.qty211.TabIndex = 1
        Me.qty211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty311
        '
        Me.qty311.Enabled = False
        Me.qty311.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty311.Location = New System.Drawing.Point(156, 4)
        Me.qty311.Name = "qty311"
        Me.qty311.Size = New System.Drawing.Size(69, 22)
        Me.qty311.TabIndex = 2
        Me.qty311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.Controls.Add(Me.qty112, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.qty212, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.qty312, 2, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(170, 378)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(229, 27)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'qty112
        '
        Me.qty112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty112.Location = New System.Drawing.Point(4, 4)
        Me.qty112.Name = "qty112"
        Me.qty112.Size = New System.Drawing.Size(69, 22)
        Me.qty112.TabIndex = 0
        Me.qty112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty212
        '
        Me.qty212.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty212.Location = New System.Drawing.Point(80, 4)
        Me.qty212.Name = "qty212"
        Me.qty212.Size = New System.Drawing.Size(69, 22)
        Me.qty212.TabIndex = 1
        Me.qty212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qty312
        '
        Me.qty312.Enabled = False
        Me.qty312.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty312.Location = New System.Drawing.Point(156, 4)
        Me.qty312.Name = "qty312"
        Me.qty312.Size = New System.Drawing.Size(69, 22)
        Me.qty312.TabIndex = 2
        Me.qty312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat2
        '
        Me.rat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat2.Location = New System.Drawing.Point(408, 38)
        Me.rat2.Name = "rat2"
        Me.rat2.Size = New System.Drawing.Size(90, 22)
        Me.rat2.TabIndex = 1311
        Me.rat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat3
        '
        Me.rat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat3.Location = New System.Drawing.Point(408, 72)
        Me.rat3.Name = "rat3"
        Me.rat3.Size = New System.Drawing.Size(90, 22)
        Me.rat3.TabIndex = 1311
        Me.rat3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat4
        '
        Me.rat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat4.Location = New System.Drawing.Point(408, 106)
        Me.rat4.Name = "rat4"
        Me.rat4.Size = New System.Drawing.Size(90, 22)
        Me.rat4.TabIndex = 1311
        Me.rat4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat5
        '
        Me.rat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat5.Location = New System.Drawing.Point(408, 140)
        Me.rat5.Name = "rat5"
        Me.rat5.Size = New System.Drawing.Size(90, 22)
        Me.rat5.TabIndex = 1311
        Me.rat5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat6
        '
        Me.rat6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat6.Location = New System.Drawing.Point(408, 174)
        Me.rat6.Name = "rat6"
        Me.rat6.Size = New System.Drawing.Size(90, 22)
        Me.rat6.TabIndex = 1311
        Me.rat6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat7
        '
        Me.rat7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat7.Location = New System.Drawing.Point(408, 208)
        Me.rat7.Name = "rat7"
        Me.rat7.Size = New System.Drawing.Size(90, 22)
        Me.rat7.TabIndex = 1311
        Me.rat7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat8
        '
        Me.rat8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat8.Location = New System.Drawing.Point(408, 242)
        Me.rat8.Name = "rat8"
        Me.rat8.Size = New System.Drawing.Size(90, 22)
        Me.rat8.TabIndex = 1311
        Me.rat8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat9
        '
        Me.rat9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat9.Location = New System.Drawing.Point(408, 276)
        Me.rat9.Name = "rat9"
        Me.rat9.Size = New System.Drawing.Size(90, 22)
        Me.rat9.TabIndex = 1311
        Me.rat9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat10
        '
        Me.rat10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat10.Location = New System.Drawing.Point(408, 310)
        Me.rat10.Name = "rat10"
        Me.rat10.Size = New System.Drawing.Size(90, 22)
        Me.rat10.TabIndex = 1311
        Me.rat10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat11
        '
        Me.rat11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat11.Location = New System.Drawing.Point(408, 344)
        Me.rat11.Name = "rat11"
        Me.rat11.Size = New System.Drawing.Size(90, 22)
        Me.rat11.TabIndex = 1311
        Me.rat11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat12
        '
        Me.rat12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat12.Location = New System.Drawing.Point(408, 378)
        Me.rat12.Name = "rat12"
        Me.rat12.Size = New System.Drawing.Size(90, 22)
        Me.rat12.TabIndex = 1311
        Me.rat12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt2
        '
        Me.amt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt2.Location = New System.Drawing.Point(505, 38)
        Me.amt2.Name = "amt2"
        Me.amt2.ReadOnly = True
        Me.amt2.Size = New System.Drawing.Size(100, 22)
        Me.amt2.TabIndex = 1312
        Me.amt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt3
        '
        Me.amt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt3.Location = New System.Drawing.Point(505, 72)
        Me.amt3.Name = "amt3"
        Me.amt3.ReadOnly = True
        Me.amt3.Size = New System.Drawing.Size(100, 22)
        Me.amt3.TabIndex = 1312
        Me.amt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt4
        '
        Me.amt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt4.Location = New System.Drawing.Point(505, 106)
        Me.amt4.Name = "amt4"
        Me.amt4.ReadOnly = True
        Me.amt4.Size = New System.Drawing.Size(100, 22)
        Me.amt4.TabIndex = 1312
        Me.amt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt5
        '
        Me.amt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt5.Location = New System.Drawing.Point(505, 140)
        Me.amt5.Name = "amt5"
        Me.amt5.ReadOnly = True
        Me.amt5.Size = New System.Drawing.Size(100, 22)
        Me.amt5.TabIndex = 1312
        Me.amt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt6
        '
        Me.amt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt6.Location = New System.Drawing.Point(505, 174)
        Me.amt6.Name = "amt6"
        Me.amt6.ReadOnly = True
        Me.amt6.Size = New System.Drawing.Size(100, 22)
        Me.amt6.TabIndex = 1312
        Me.amt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt7
        '
        Me.amt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt7.Location = New System.Drawing.Point(505, 208)
        Me.amt7.Name = "amt7"
        Me.amt7.ReadOnly = True
        Me.amt7.Size = New System.Drawing.Size(100, 22)
        Me.amt7.TabIndex = 1312
        Me.amt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt8
        '
        Me.amt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt8.Location = New System.Drawing.Point(505, 242)
        Me.amt8.Name = "amt8"
        Me.amt8.ReadOnly = True
        Me.amt8.Size = New System.Drawing.Size(100, 22)
        Me.amt8.TabIndex = 1312
        Me.amt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt9
        '
        Me.amt9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt9.Location = New System.Drawing.Point(505, 276)
        Me.amt9.Name = "amt9"
        Me.amt9.ReadOnly = True
        Me.amt9.Size = New System.Drawing.Size(100, 22)
        Me.amt9.TabIndex = 1312
        Me.amt9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt10
        '
        Me.amt10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt10.Location = New System.Drawing.Point(505, 310)
        Me.amt10.Name = "amt10"
        Me.amt10.ReadOnly = True
        Me.amt10.Size = New System.Drawing.Size(100, 22)
        Me.amt10.TabIndex = 1312
        Me.amt10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt11
        '
        Me.amt11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt11.Location = New System.Drawing.Point(505, 344)
        Me.amt11.Name = "amt11"
        Me.amt11.ReadOnly = True
        Me.amt11.Size = New System.Drawing.Size(100, 22)
        Me.amt11.TabIndex = 1312
        Me.amt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt12
        '
        Me.amt12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt12.Location = New System.Drawing.Point(505, 378)
        Me.amt12.Name = "amt12"
        Me.amt12.ReadOnly = True
        Me.amt12.Size = New System.Drawing.Size(100, 22)
        Me.amt12.TabIndex = 1312
        Me.amt12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rat0
        '
        Me.rat0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rat0.Location = New System.Drawing.Point(380, 42)
        Me.rat0.Name = "rat0"
        Me.rat0.Size = New System.Drawing.Size(76, 22)
        Me.rat0.TabIndex = 1314
        Me.rat0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'amt0
        '
        Me.amt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amt0.Location = New System.Drawing.Point(466, 42)
        Me.amt0.Name = "amt0"
        Me.amt0.ReadOnly = True
        Me.amt0.Size = New System.Drawing.Size(102, 22)
        Me.amt0.TabIndex = 1315
        Me.amt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cnam
        '
        Me.cnam.FormattingEnabled = True
        Me.cnam.Location = New System.Drawing.Point(9, 43)
        Me.cnam.Name = "cnam"
        Me.cnam.Size = New System.Drawing.Size(176, 21)
        Me.cnam.TabIndex = 1316
        '
        'calcu
        '
        Me.calcu.BackColor = System.Drawing.Color.Cyan
        Me.calcu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calcu.Location = New System.Drawing.Point(378, 602)
        Me.calcu.Name = "calcu"
        Me.calcu.Size = New System.Drawing.Size(74, 42)
        Me.calcu.TabIndex = 1310
        Me.calcu.Text = "Calculate Total"
        Me.calcu.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(31, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 16)
        Me.Label23.TabIndex = 1303
        Me.Label23.Text = "Bag"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(109, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 13)
        Me.Label24.TabIndex = 1304
        Me.Label24.Text = "Qtl."
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(201, 142)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(239, 43)
        Me.Panel2.TabIndex = 1306
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(2, 142)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 43)
        Me.Panel3.TabIndex = 1307
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(78, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 16)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Name"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Location = New System.Drawing.Point(439, 143)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(98, 42)
        Me.Panel4.TabIndex = 1308
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Location = New System.Drawing.Point(539, 143)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(105, 42)
        Me.Panel5.TabIndex = 1309
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label8)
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
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(2, 187)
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
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(31, 419)
        Me.TableLayoutPanel14.TabIndex = 1310
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "1."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "2."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "3."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "4."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 134)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "5."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "6."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 202)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "7."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 236)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "8."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 268)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "9."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 302)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "10"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 338)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 15)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "11"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 373)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 15)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "12"
        '
        'caddList
        '
        Me.caddList.BackColor = System.Drawing.Color.Lime
        Me.caddList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caddList.Location = New System.Drawing.Point(4, 75)
        Me.caddList.Name = "caddList"
        Me.caddList.Size = New System.Drawing.Size(132, 43)
        Me.caddList.TabIndex = 1312
        Me.caddList.Text = "Add Extra Commodity to List"
        Me.caddList.UseVisualStyleBackColor = False
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(650, 330)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(581, 237)
        Me.dg1.TabIndex = 1313
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(657, 309)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 1314
        Me.Label2.Text = "Item List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'deleList
        '
        Me.deleList.BackColor = System.Drawing.Color.Lime
        Me.deleList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleList.Location = New System.Drawing.Point(137, 76)
        Me.deleList.Name = "deleList"
        Me.deleList.Size = New System.Drawing.Size(92, 42)
        Me.deleList.TabIndex = 1331
        Me.deleList.Text = "Delete  Extra from List"
        Me.deleList.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(960, 311)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(229, 15)
        Me.Label27.TabIndex = 1377
        Me.Label27.Text = "To Delete Entry Click on Any Cell of Row"
        Me.Label27.UseWaitCursor = True
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(1150, 570)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(42, 15)
        Me.co.TabIndex = 1379
        Me.co.Text = "count"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(1033, 573)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(118, 13)
        Me.Label54.TabIndex = 1378
        Me.Label54.Text = "No. of  Items listed:"
        '
        'qty10
        '
        Me.qty10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty10.Location = New System.Drawing.Point(200, 42)
        Me.qty10.Name = "qty10"
        Me.qty10.Size = New System.Drawing.Size(70, 22)
        Me.qty10.TabIndex = 1380
        Me.qty10.Text = "0"
        Me.qty10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(300, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 1384
        Me.Label28.Text = "Qtl."
        '
        'qty30
        '
        Me.qty30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty30.Location = New System.Drawing.Point(874, 356)
        Me.qty30.Name = "qty30"
        Me.qty30.Size = New System.Drawing.Size(48, 22)
        Me.qty30.TabIndex = 1382
        Me.qty30.Text = "000"
        Me.qty30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qty30.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(880, 340)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 13)
        Me.Label29.TabIndex = 1385
        Me.Label29.Text = "Grm."
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(212, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 13)
        Me.Label30.TabIndex = 1383
        Me.Label30.Text = "Bag"
        '
        'qty20
        '
        Me.qty20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty20.Location = New System.Drawing.Point(276, 42)
        Me.qty20.Name = "qty20"
        Me.qty20.Size = New System.Drawing.Size(89, 22)
        Me.qty20.TabIndex = 1381
        Me.qty20.Text = "00"
        Me.qty20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Button3)
        Me.Panel6.Controls.Add(Me.Button2)
        Me.Panel6.Controls.Add(Me.cStock)
        Me.Panel6.Controls.Add(Me.SAVE)
        Me.Panel6.Controls.Add(Me.print)
        Me.Panel6.Controls.Add(Me.cDELETE)
        Me.Panel6.Controls.Add(Me.cUpdate)
        Me.Panel6.Location = New System.Drawing.Point(652, 629)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(579, 74)
        Me.Panel6.TabIndex = 1386
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(443, 38)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(95, 28)
        Me.Button3.TabIndex = 1394
        Me.Button3.Text = "Double Print"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(87, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 59)
        Me.Button2.TabIndex = 1393
        Me.Button2.Text = "Show Memo Items"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cStock
        '
        Me.cStock.BackColor = System.Drawing.Color.Red
        Me.cStock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cStock.ForeColor = System.Drawing.Color.White
        Me.cStock.Location = New System.Drawing.Point(167, 7)
        Me.cStock.Name = "cStock"
        Me.cStock.Size = New System.Drawing.Size(74, 59)
        Me.cStock.TabIndex = 1392
        Me.cStock.Text = "Update Stock Register"
        Me.cStock.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(389, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 16)
        Me.Label32.TabIndex = 1387
        Me.Label32.Text = "Rate "
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(285, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 16)
        Me.Label33.TabIndex = 1388
        Me.Label33.Text = "Quantity"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(494, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 16)
        Me.Label34.TabIndex = 1389
        Me.Label34.Text = "Amount"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.dgSum)
        Me.Panel9.Controls.Add(Me.deleList2)
        Me.Panel9.Controls.Add(Me.caddList2)
        Me.Panel9.Controls.Add(Me.Label35)
        Me.Panel9.Controls.Add(Me.Label36)
        Me.Panel9.Controls.Add(Me.rat0)
        Me.Panel9.Controls.Add(Me.Label34)
        Me.Panel9.Controls.Add(Me.amt0)
        Me.Panel9.Controls.Add(Me.deleList)
        Me.Panel9.Controls.Add(Me.Label33)
        Me.Panel9.Controls.Add(Me.caddList)
        Me.Panel9.Controls.Add(Me.cnam)
        Me.Panel9.Controls.Add(Me.Label32)
        Me.Panel9.Controls.Add(Me.qty20)
        Me.Panel9.Controls.Add(Me.Label30)
        Me.Panel9.Controls.Add(Me.qty10)
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Location = New System.Drawing.Point(650, 142)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(581, 123)
        Me.Panel9.TabIndex = 1390
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSum.Location = New System.Drawing.Point(459, 74)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(74, 43)
        Me.dgSum.TabIndex = 1402
        Me.dgSum.Text = "Sum of Selected Cells"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'deleList2
        '
        Me.deleList2.BackColor = System.Drawing.Color.Lime
        Me.deleList2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deleList2.Location = New System.Drawing.Point(371, 75)
        Me.deleList2.Name = "deleList2"
        Me.deleList2.Size = New System.Drawing.Size(88, 42)
        Me.deleList2.TabIndex = 1393
        Me.deleList2.Text = "Delete  from List"
        Me.deleList2.UseVisualStyleBackColor = False
        Me.deleList2.Visible = False
        '
        'caddList2
        '
        Me.caddList2.BackColor = System.Drawing.Color.Lime
        Me.caddList2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caddList2.Location = New System.Drawing.Point(232, 74)
        Me.caddList2.Name = "caddList2"
        Me.caddList2.Size = New System.Drawing.Size(133, 43)
        Me.caddList2.TabIndex = 1392
        Me.caddList2.Text = "Add Commodity to List"
        Me.caddList2.UseVisualStyleBackColor = False
        Me.caddList2.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(58, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 16)
        Me.Label35.TabIndex = 1391
        Me.Label35.Text = "Name"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(42, 5)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 16)
        Me.Label36.TabIndex = 1390
        Me.Label36.Text = "Commodity"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'totqty11
        '
        Me.totqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty11.Location = New System.Drawing.Point(782, 598)
        Me.totqty11.Name = "totqty11"
        Me.totqty11.Size = New System.Drawing.Size(74, 22)
        Me.totqty11.TabIndex = 1391
        Me.totqty11.Text = "0"
        Me.totqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(898, 582)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 1395
        Me.Label40.Text = "Qtl."
        '
        'totqty31
        '
        Me.totqty31.Enabled = False
        Me.totqty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty31.Location = New System.Drawing.Point(957, 526)
        Me.totqty31.Name = "totqty31"
        Me.totqty31.Size = New System.Drawing.Size(48, 22)
        Me.totqty31.TabIndex = 1393
        Me.totqty31.Text = "000"
        Me.totqty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.totqty31.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(963, 510)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 13)
        Me.Label45.TabIndex = 1396
        Me.Label45.Text = "Grm."
        Me.Label45.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(810, 582)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(26, 13)
        Me.Label46.TabIndex = 1394
        Me.Label46.Text = "Bag"
        '
        'totqty21
        '
        Me.totqty21.Enabled = False
        Me.totqty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty21.Location = New System.Drawing.Point(862, 598)
        Me.totqty21.Name = "totqty21"
        Me.totqty21.Size = New System.Drawing.Size(93, 22)
        Me.totqty21.TabIndex = 1392
        Me.totqty21.Text = "00"
        Me.totqty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gtot
        '
        Me.gtot.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gtot.Location = New System.Drawing.Point(1089, 597)
        Me.gtot.Name = "gtot"
        Me.gtot.Size = New System.Drawing.Size(102, 25)
        Me.gtot.TabIndex = 1398
        Me.gtot.Text = "0"
        Me.gtot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(671, 602)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(101, 15)
        Me.Label47.TabIndex = 1397
        Me.Label47.Text = "GRAND TOTAL=>"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(1026, 602)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(57, 15)
        Me.Label48.TabIndex = 1399
        Me.Label48.Text = "Amount::"
        '
        'crevert
        '
        Me.crevert.BackColor = System.Drawing.Color.Red
        Me.crevert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crevert.ForeColor = System.Drawing.Color.White
        Me.crevert.Location = New System.Drawing.Point(323, 677)
        Me.crevert.Name = "crevert"
        Me.crevert.Size = New System.Drawing.Size(301, 31)
        Me.crevert.TabIndex = 1394
        Me.crevert.Text = "Revert Stock Register for Selected Memo"
        Me.crevert.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(43, 602)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 15)
        Me.Label41.TabIndex = 1314
        Me.Label41.Text = "Atta:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(38, 623)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 15)
        Me.Label50.TabIndex = 1401
        Me.Label50.Text = "Rice:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(207, 602)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(49, 15)
        Me.Label51.TabIndex = 1402
        Me.Label51.Text = "Sugar:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(207, 626)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 15)
        Me.Label52.TabIndex = 1403
        Me.Label52.Text = "Wheat:"
        '
        'toA
        '
        Me.toA.AutoSize = True
        Me.toA.Location = New System.Drawing.Point(82, 605)
        Me.toA.Name = "toA"
        Me.toA.Size = New System.Drawing.Size(23, 13)
        Me.toA.TabIndex = 1404
        Me.toA.Text = "toA"
        '
        'toR
        '
        Me.toR.AutoSize = True
        Me.toR.Location = New System.Drawing.Point(82, 625)
        Me.toR.Name = "toR"
        Me.toR.Size = New System.Drawing.Size(24, 13)
        Me.toR.TabIndex = 1405
        Me.toR.Text = "toR"
        '
        'toW
        '
        Me.toW.AutoSize = True
        Me.toW.Location = New System.Drawing.Point(262, 628)
        Me.toW.Name = "toW"
        Me.toW.Size = New System.Drawing.Size(27, 13)
        Me.toW.TabIndex = 1407
        Me.toW.Text = "toW"
        '
        'toS
        '
        Me.toS.AutoSize = True
        Me.toS.Location = New System.Drawing.Point(261, 605)
        Me.toS.Name = "toS"
        Me.toS.Size = New System.Drawing.Size(23, 13)
        Me.toS.TabIndex = 1406
        Me.toS.Text = "toS"
        '
        'rema
        '
        Me.rema.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rema.Location = New System.Drawing.Point(823, 267)
        Me.rema.Multiline = True
        Me.rema.Name = "rema"
        Me.rema.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rema.Size = New System.Drawing.Size(287, 36)
        Me.rema.TabIndex = 1408
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(654, 268)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(161, 32)
        Me.Label53.TabIndex = 1232
        Me.Label53.Text = "Remark ( Don't Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " the character  ' and "" ) :"
        '
        'unUpdatedcm
        '
        Me.unUpdatedcm.BackColor = System.Drawing.Color.Red
        Me.unUpdatedcm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unUpdatedcm.ForeColor = System.Drawing.Color.White
        Me.unUpdatedcm.Location = New System.Drawing.Point(46, 678)
        Me.unUpdatedcm.Name = "unUpdatedcm"
        Me.unUpdatedcm.Size = New System.Drawing.Size(246, 30)
        Me.unUpdatedcm.TabIndex = 1395
        Me.unUpdatedcm.Text = "Load Unupdated Cash Mmo No."
        Me.unUpdatedcm.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(149, 5)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(145, 27)
        Me.Button5.TabIndex = 1413
        Me.Button5.Text = "Load ALL Name && Code"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.Controls.Add(Me.depoDat)
        Me.Panel10.Controls.Add(Me.depoAmt)
        Me.Panel10.Controls.Add(Me.Label59)
        Me.Panel10.Controls.Add(Me.depoban)
        Me.Panel10.Controls.Add(Me.depoche)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Controls.Add(Me.Label56)
        Me.Panel10.Location = New System.Drawing.Point(655, 387)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(551, 63)
        Me.Panel10.TabIndex = 1414
        Me.Panel10.Visible = False
        '
        'depoDat
        '
        Me.depoDat.Location = New System.Drawing.Point(105, 7)
        Me.depoDat.Name = "depoDat"
        Me.depoDat.Size = New System.Drawing.Size(90, 20)
        Me.depoDat.TabIndex = 1423
        '
        'depoAmt
        '
        Me.depoAmt.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoAmt.Location = New System.Drawing.Point(381, 5)
        Me.depoAmt.Name = "depoAmt"
        Me.depoAmt.Size = New System.Drawing.Size(117, 22)
        Me.depoAmt.TabIndex = 1422
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(265, 7)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 16)
        Me.Label59.TabIndex = 1421
        Me.Label59.Text = "Cheque Amount"
        '
        'depoban
        '
        Me.depoban.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoban.FormatString = "N0"
        Me.depoban.FormattingEnabled = True
        Me.depoban.Location = New System.Drawing.Point(317, 32)
        Me.depoban.Name = "depoban"
        Me.depoban.Size = New System.Drawing.Size(181, 23)
        Me.depoban.TabIndex = 1415
        '
        'depoche
        '
        Me.depoche.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.depoche.Location = New System.Drawing.Point(105, 33)
        Me.depoche.Name = "depoche"
        Me.depoche.Size = New System.Drawing.Size(90, 22)
        Me.depoche.TabIndex = 1418
        Me.depoche.Text = "0"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(225, 36)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(85, 16)
        Me.Label58.TabIndex = 1416
        Me.Label58.Text = "Bank Name:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(7, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(94, 16)
        Me.Label57.TabIndex = 1420
        Me.Label57.Text = "Cheque Date:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(7, 36)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 16)
        Me.Label56.TabIndex = 1417
        Me.Label56.Text = "Cheque No.:"
        '
        'CashMemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1263, 714)
        Me.Controls.Add(Me.bYear)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.unUpdatedcm)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.allMemo)
        Me.Controls.Add(Me.rema)
        Me.Controls.Add(Me.toW)
        Me.Controls.Add(Me.toS)
        Me.Controls.Add(Me.toR)
        Me.Controls.Add(Me.toA)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.cnew)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.crevert)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.qty30)
        Me.Controls.Add(Me.gtot)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.totqty11)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.totqty31)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.totqty21)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.calcu)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.TableLayoutPanel14)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "CashMemo"
        Me.Text = "CASH MEMO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
