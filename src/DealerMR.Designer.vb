<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DealerMR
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.dcod = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dblo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dnam = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dadd = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dpho = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dord = New System.Windows.Forms.TextBox
        Me.bsave = New System.Windows.Forms.Button
        Me.bupdate = New System.Windows.Forms.Button
        Me.bdelete = New System.Windows.Forms.Button
        Me.bclose = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.co = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Dealer Code"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'dcod
        '
        Me.dcod.Location = New System.Drawing.Point(140, 12)
        Me.dcod.Size = New System.Drawing.Size(220, 21)
        Me.dcod.Name = "dcod"
        Me.dcod.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Text = "Block"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        '
        'dblo
        '
        Me.dblo.FormattingEnabled = True
        Me.dblo.Location = New System.Drawing.Point(140, 42)
        Me.dblo.Size = New System.Drawing.Size(220, 23)
        Me.dblo.Name = "dblo"
        Me.dblo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Text = "Dealer Name"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        '
        'dnam
        '
        Me.dnam.Location = New System.Drawing.Point(140, 72)
        Me.dnam.Size = New System.Drawing.Size(220, 21)
        Me.dnam.Name = "dnam"
        Me.dnam.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Text = "Address"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        '
        'dadd
        '
        Me.dadd.Location = New System.Drawing.Point(140, 102)
        Me.dadd.Size = New System.Drawing.Size(400, 21)
        Me.dadd.Name = "dadd"
        Me.dadd.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Text = "Phone"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        '
        'dpho
        '
        Me.dpho.Location = New System.Drawing.Point(140, 132)
        Me.dpho.Size = New System.Drawing.Size(220, 21)
        Me.dpho.Name = "dpho"
        Me.dpho.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 165)
        Me.Label6.Text = "Order No. && Date"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        '
        'dord
        '
        Me.dord.Location = New System.Drawing.Point(140, 162)
        Me.dord.Size = New System.Drawing.Size(400, 21)
        Me.dord.Name = "dord"
        Me.dord.TabIndex = 11
        '
        'bsave
        '
        Me.bsave.Location = New System.Drawing.Point(12, 198)
        Me.bsave.Size = New System.Drawing.Size(75, 27)
        Me.bsave.Text = "&Add"
        Me.bsave.UseVisualStyleBackColor = True
        Me.bsave.Name = "bsave"
        Me.bsave.TabIndex = 12
        '
        'bupdate
        '
        Me.bupdate.Location = New System.Drawing.Point(93, 198)
        Me.bupdate.Size = New System.Drawing.Size(75, 27)
        Me.bupdate.Text = "C&hange"
        Me.bupdate.UseVisualStyleBackColor = True
        Me.bupdate.Name = "bupdate"
        Me.bupdate.TabIndex = 13
        '
        'bdelete
        '
        Me.bdelete.Location = New System.Drawing.Point(174, 198)
        Me.bdelete.Size = New System.Drawing.Size(75, 27)
        Me.bdelete.Text = "&Delete"
        Me.bdelete.UseVisualStyleBackColor = True
        Me.bdelete.Name = "bdelete"
        Me.bdelete.TabIndex = 14
        '
        'bclose
        '
        Me.bclose.Location = New System.Drawing.Point(255, 198)
        Me.bclose.Size = New System.Drawing.Size(75, 27)
        Me.bclose.Text = "&Close"
        Me.bclose.UseVisualStyleBackColor = True
        Me.bclose.Name = "bclose"
        Me.bclose.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 238)
        Me.Label7.Text = "Dealers :"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 16
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(80, 238)
        Me.co.Text = "0"
        Me.co.Name = "co"
        Me.co.TabIndex = 17
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(12, 260)
        Me.dg1.ReadOnly = True
        Me.dg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg1.Size = New System.Drawing.Size(760, 300)
        Me.dg1.Name = "dg1"
        Me.dg1.TabIndex = 18
        '
        'DealerMR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(784, 572)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bclose)
        Me.Controls.Add(Me.bdelete)
        Me.Controls.Add(Me.bupdate)
        Me.Controls.Add(Me.bsave)
        Me.Controls.Add(Me.dord)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dpho)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dadd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dnam)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dblo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dcod)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "DealerMR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dealer"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dcod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dblo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dnam As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dadd As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dpho As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dord As System.Windows.Forms.TextBox
    Friend WithEvents bsave As System.Windows.Forms.Button
    Friend WithEvents bupdate As System.Windows.Forms.Button
    Friend WithEvents bdelete As System.Windows.Forms.Button
    Friend WithEvents bclose As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
