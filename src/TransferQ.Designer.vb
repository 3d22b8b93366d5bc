<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransferQ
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
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cnamT = New System.Windows.Forms.ComboBox
        Me.totqty11 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.totqty31 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.totqty21 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.qty11 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.qty31 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.qty21 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cnamF = New System.Windows.Forms.ComboBox
        Me.dgSum = New System.Windows.Forms.Button
        Me.exp_excel = New System.Windows.Forms.Button
        Me.ldelete = New System.Windows.Forms.Button
        Me.tnew = New System.Windows.Forms.Button
        Me.lsave = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.lshow = New System.Windows.Forms.Button
        Me.tranNo = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.ttim = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.tdat = New System.Windows.Forms.DateTimePicker
        Me.Label32 = New System.Windows.Forms.Label
        Me.lrefresh = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button9 = New System.Windows.Forms.Button
        Me.hea = New System.Windows.Forms.Label
        Me.Panel5.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.cnamT)
        Me.Panel5.Controls.Add(Me.totqty11)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.totqty31)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.totqty21)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.co)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.qty11)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.qty31)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.qty21)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.cnamF)
        Me.Panel5.Controls.Add(Me.dgSum)
        Me.Panel5.Controls.Add(Me.exp_excel)
        Me.Panel5.Controls.Add(Me.ldelete)
        Me.Panel5.Controls.Add(Me.tnew)
        Me.Panel5.Controls.Add(Me.lsave)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.dg1)
        Me.Panel5.Controls.Add(Me.lshow)
        Me.Panel5.Controls.Add(Me.tranNo)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.ttim)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.tdat)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Location = New System.Drawing.Point(0, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(750, 541)
        Me.Panel5.TabIndex = 1308
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(22, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(449, 16)
        Me.Label2.TabIndex = 1403
        Me.Label2.Text = "[N.B.- In a day, only one transfer entry is possible for one Commodity.]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(308, 272)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(223, 15)
        Me.Label9.TabIndex = 1402
        Me.Label9.Text = "To Delete Entry Click on Any Cell of Row"
        Me.Label9.UseWaitCursor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 16)
        Me.Label6.TabIndex = 1400
        Me.Label6.Text = "Additional Commodity Name:"
        '
        'cnamT
        '
        Me.cnamT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnamT.FormatString = "N0"
        Me.cnamT.FormattingEnabled = True
        Me.cnamT.Items.AddRange(New Object() {"RKSY_I_RICE", "RKSY_I_WHEAT", "RKSY_II_RICE", "RKSY_II_WHEAT", ""})
        Me.cnamT.Location = New System.Drawing.Point(219, 172)
        Me.cnamT.Name = "cnamT"
        Me.cnamT.Size = New System.Drawing.Size(189, 23)
        Me.cnamT.TabIndex = 1401
        '
        'totqty11
        '
        Me.totqty11.Enabled = False
        Me.totqty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty11.Location = New System.Drawing.Point(452, 505)
        Me.totqty11.Name = "totqty11"
        Me.totqty11.Size = New System.Drawing.Size(48, 22)
        Me.totqty11.TabIndex = 1394
        Me.totqty11.Text = "0"
        Me.totqty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(519, 489)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 1398
        Me.Label41.Text = "Kg."
        '
        'totqty31
        '
        Me.totqty31.Enabled = False
        Me.totqty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty31.Location = New System.Drawing.Point(560, 505)
        Me.totqty31.Name = "totqty31"
        Me.totqty31.Size = New System.Drawing.Size(48, 22)
        Me.totqty31.TabIndex = 1396
        Me.totqty31.Text = "000"
        Me.totqty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(566, 489)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 13)
        Me.Label42.TabIndex = 1399
        Me.Label42.Text = "Grm."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(464, 489)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(23, 13)
        Me.Label43.TabIndex = 1397
        Me.Label43.Text = "Qtl."
        '
        'totqty21
        '
        Me.totqty21.Enabled = False
        Me.totqty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totqty21.Location = New System.Drawing.Point(507, 505)
        Me.totqty21.Name = "totqty21"
        Me.totqty21.Size = New System.Drawing.Size(47, 22)
        Me.totqty21.TabIndex = 1395
        Me.totqty21.Text = "00"
        Me.totqty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(287, 508)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(153, 14)
        Me.Label45.TabIndex = 1393
        Me.Label45.Text = "Total Transferred Quantity:"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.co.ForeColor = System.Drawing.Color.Red
        Me.co.Location = New System.Drawing.Point(694, 265)
        Me.co.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(39, 13)
        Me.co.TabIndex = 1392
        Me.co.Text = "count"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(606, 265)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 1391
        Me.Label5.Text = "No. of Items:"
        '
        'qty11
        '
        Me.qty11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty11.Location = New System.Drawing.Point(220, 226)
        Me.qty11.Name = "qty11"
        Me.qty11.Size = New System.Drawing.Size(48, 22)
        Me.qty11.TabIndex = 1385
        Me.qty11.Text = "0"
        Me.qty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(283, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 13)
        Me.Label24.TabIndex = 1389
        Me.Label24.Text = "Kg."
        '
        'qty31
        '
        Me.qty31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty31.Location = New System.Drawing.Point(328, 226)
        Me.qty31.Name = "qty31"
        Me.qty31.Size = New System.Drawing.Size(48, 22)
        Me.qty31.TabIndex = 1387
        Me.qty31.Text = "000"
        Me.qty31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(334, 210)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 1390
        Me.Label25.Text = "Grm."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(232, 210)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(23, 13)
        Me.Label23.TabIndex = 1388
        Me.Label23.Text = "Qtl."
        '
        'qty21
        '
        Me.qty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty21.Location = New System.Drawing.Point(275, 226)
        Me.qty21.Name = "qty21"
        Me.qty21.Size = New System.Drawing.Size(48, 22)
        Me.qty21.TabIndex = 1386
        Me.qty21.Text = "00"
        Me.qty21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 15)
        Me.Label1.TabIndex = 1384
        Me.Label1.Text = "Transferred Quantity in Qtl.:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 16)
        Me.Label4.TabIndex = 1382
        Me.Label4.Text = "Normal Commodity Name:"
        '
        'cnamF
        '
        Me.cnamF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnamF.FormatString = "N0"
        Me.cnamF.FormattingEnabled = True
        Me.cnamF.Location = New System.Drawing.Point(219, 139)
        Me.cnamF.Name = "cnamF"
        Me.cnamF.Size = New System.Drawing.Size(189, 23)
        Me.cnamF.TabIndex = 1383
        '
        'dgSum
        '
        Me.dgSum.BackColor = System.Drawing.Color.Yellow
        Me.dgSum.Location = New System.Drawing.Point(591, 172)
        Me.dgSum.Name = "dgSum"
        Me.dgSum.Size = New System.Drawing.Size(135, 40)
        Me.dgSum.TabIndex = 1380
        Me.dgSum.Text = "Sum of Selected Items"
        Me.dgSum.UseVisualStyleBackColor = False
        '
        'exp_excel
        '
        Me.exp_excel.BackColor = System.Drawing.Color.Yellow
        Me.exp_excel.ForeColor = System.Drawing.Color.Red
        Me.exp_excel.Location = New System.Drawing.Point(591, 215)
        Me.exp_excel.Margin = New System.Windows.Forms.Padding(4)
        Me.exp_excel.Name = "exp_excel"
        Me.exp_excel.Size = New System.Drawing.Size(135, 45)
        Me.exp_excel.TabIndex = 1378
        Me.exp_excel.Text = "Export to Excel"
        Me.exp_excel.UseVisualStyleBackColor = False
        Me.exp_excel.UseWaitCursor = True
        '
        'ldelete
        '
        Me.ldelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ldelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldelete.Location = New System.Drawing.Point(591, 131)
        Me.ldelete.Name = "ldelete"
        Me.ldelete.Size = New System.Drawing.Size(135, 40)
        Me.ldelete.TabIndex = 1329
        Me.ldelete.Text = "DELETE "
        Me.ldelete.UseVisualStyleBackColor = False
        '
        'tnew
        '
        Me.tnew.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tnew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnew.Location = New System.Drawing.Point(591, 46)
        Me.tnew.Name = "tnew"
        Me.tnew.Size = New System.Drawing.Size(135, 38)
        Me.tnew.TabIndex = 1328
        Me.tnew.Text = "New Transfer"
        Me.tnew.UseVisualStyleBackColor = False
        '
        'lsave
        '
        Me.lsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsave.Location = New System.Drawing.Point(591, 3)
        Me.lsave.Name = "lsave"
        Me.lsave.Size = New System.Drawing.Size(135, 41)
        Me.lsave.TabIndex = 1330
        Me.lsave.Text = "Save "
        Me.lsave.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(19, 267)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(194, 14)
        Me.Label40.TabIndex = 1341
        Me.Label40.Text = "Quantity Transferred Information :"
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(15, 291)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(718, 184)
        Me.dg1.TabIndex = 1340
        '
        'lshow
        '
        Me.lshow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lshow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lshow.Location = New System.Drawing.Point(591, 84)
        Me.lshow.Name = "lshow"
        Me.lshow.Size = New System.Drawing.Size(135, 45)
        Me.lshow.TabIndex = 1339
        Me.lshow.Text = "Show Already Transferred Qty "
        Me.lshow.UseVisualStyleBackColor = False
        '
        'tranNo
        '
        Me.tranNo.Enabled = False
        Me.tranNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tranNo.FormatString = "N0"
        Me.tranNo.FormattingEnabled = True
        Me.tranNo.Location = New System.Drawing.Point(219, 16)
        Me.tranNo.Name = "tranNo"
        Me.tranNo.Size = New System.Drawing.Size(104, 23)
        Me.tranNo.TabIndex = 1331
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(19, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(186, 16)
        Me.Label34.TabIndex = 1330
        Me.Label34.Text = "Transferred Transaction No.:"
        '
        'ttim
        '
        Me.ttim.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttim.Location = New System.Drawing.Point(219, 100)
        Me.ttim.Name = "ttim"
        Me.ttim.Size = New System.Drawing.Size(103, 22)
        Me.ttim.TabIndex = 1329
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(19, 103)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(115, 16)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "Time of Transfer:"
        '
        'tdat
        '
        Me.tdat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdat.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tdat.Location = New System.Drawing.Point(219, 63)
        Me.tdat.Name = "tdat"
        Me.tdat.Size = New System.Drawing.Size(103, 22)
        Me.tdat.TabIndex = 103
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(22, 63)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 16)
        Me.Label32.TabIndex = 102
        Me.Label32.Text = "Date of Transfer:"
        '
        'lrefresh
        '
        Me.lrefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lrefresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrefresh.Location = New System.Drawing.Point(577, 3)
        Me.lrefresh.Name = "lrefresh"
        Me.lrefresh.Size = New System.Drawing.Size(68, 30)
        Me.lrefresh.TabIndex = 1328
        Me.lrefresh.Text = "Refresh"
        Me.lrefresh.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.hea)
        Me.Panel1.Controls.Add(Me.lrefresh)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(747, 38)
        Me.Panel1.TabIndex = 1309
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(652, 3)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(87, 29)
        Me.Button9.TabIndex = 300
        Me.Button9.Text = "Close"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'hea
        '
        Me.hea.AutoSize = True
        Me.hea.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hea.ForeColor = System.Drawing.Color.Red
        Me.hea.Location = New System.Drawing.Point(182, 5)
        Me.hea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.hea.Name = "hea"
        Me.hea.Size = New System.Drawing.Size(175, 20)
        Me.hea.TabIndex = 0
        Me.hea.Text = "Normal To Additional"
        '
        'TransferQ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(747, 579)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.MaximizeBox = False
        Me.Name = "TransferQ"
        Me.Text = "Transfer Qty from Normal to Additional"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents lrefresh As System.Windows.Forms.Button
    Friend WithEvents ldelete As System.Windows.Forms.Button
    Friend WithEvents tnew As System.Windows.Forms.Button
    Friend WithEvents lsave As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents lshow As System.Windows.Forms.Button
    Friend WithEvents tranNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ttim As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tdat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents qty11 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents qty31 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents qty21 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cnamF As System.Windows.Forms.ComboBox
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents totqty11 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents totqty31 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents totqty21 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cnamT As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents hea As System.Windows.Forms.Label
End Class
