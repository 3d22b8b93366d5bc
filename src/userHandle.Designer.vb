<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userHandle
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.uid = New System.Windows.Forms.TextBox
        Me.uname = New System.Windows.Forms.TextBox
        Me.upass = New System.Windows.Forms.TextBox
        Me.utyp = New System.Windows.Forms.ComboBox
        Me.bsave = New System.Windows.Forms.Button
        Me.bupdate = New System.Windows.Forms.Button
        Me.bdelete = New System.Windows.Forms.Button
        Me.bclose = New System.Windows.Forms.Button
        Me.co = New System.Windows.Forms.Label
        Me.dg1 = New System.Windows.Forms.DataGridView
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Id"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "User Type"
        '
        'uid
        '
        Me.uid.Location = New System.Drawing.Point(100, 12)
        Me.uid.Name = "uid"
        Me.uid.ReadOnly = True
        Me.uid.Size = New System.Drawing.Size(80, 21)
        Me.uid.TabIndex = 1
        '
        'uname
        '
        Me.uname.Location = New System.Drawing.Point(100, 42)
        Me.uname.Name = "uname"
        Me.uname.Size = New System.Drawing.Size(180, 21)
        Me.uname.TabIndex = 3
        '
        'upass
        '
        Me.upass.Location = New System.Drawing.Point(100, 72)
        Me.upass.Name = "upass"
        Me.upass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.upass.Size = New System.Drawing.Size(180, 21)
        Me.upass.TabIndex = 5
        '
        'utyp
        '
        Me.utyp.FormattingEnabled = True
        Me.utyp.Items.AddRange(New Object() {"admin", "user"})
        Me.utyp.Location = New System.Drawing.Point(100, 102)
        Me.utyp.Name = "utyp"
        Me.utyp.Size = New System.Drawing.Size(180, 23)
        Me.utyp.TabIndex = 7
        Me.utyp.Text = "user"
        '
        'bsave
        '
        Me.bsave.Location = New System.Drawing.Point(12, 138)
        Me.bsave.Name = "bsave"
        Me.bsave.Size = New System.Drawing.Size(75, 27)
        Me.bsave.TabIndex = 8
        Me.bsave.Text = "&Add"
        Me.bsave.UseVisualStyleBackColor = True
        '
        'bupdate
        '
        Me.bupdate.Location = New System.Drawing.Point(93, 138)
        Me.bupdate.Name = "bupdate"
        Me.bupdate.Size = New System.Drawing.Size(75, 27)
        Me.bupdate.TabIndex = 9
        Me.bupdate.Text = "C&hange"
        Me.bupdate.UseVisualStyleBackColor = True
        '
        'bdelete
        '
        Me.bdelete.Location = New System.Drawing.Point(174, 138)
        Me.bdelete.Name = "bdelete"
        Me.bdelete.Size = New System.Drawing.Size(75, 27)
        Me.bdelete.TabIndex = 10
        Me.bdelete.Text = "&Delete"
        Me.bdelete.UseVisualStyleBackColor = True
        '
        'bclose
        '
        Me.bclose.Location = New System.Drawing.Point(255, 138)
        Me.bclose.Name = "bclose"
        Me.bclose.Size = New System.Drawing.Size(75, 27)
        Me.bclose.TabIndex = 11
        Me.bclose.Text = "&Close"
        Me.bclose.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Users :"
        '
        'co
        '
        Me.co.AutoSize = True
        Me.co.Location = New System.Drawing.Point(67, 178)
        Me.co.Name = "co"
        Me.co.Size = New System.Drawing.Size(15, 15)
        Me.co.TabIndex = 13
        Me.co.Text = "0"
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(12, 200)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        Me.dg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg1.Size = New System.Drawing.Size(460, 220)
        Me.dg1.TabIndex = 14
        '
        'userHandle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(484, 432)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.co)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bclose)
        Me.Controls.Add(Me.bdelete)
        Me.Controls.Add(Me.bupdate)
        Me.Controls.Add(Me.bsave)
        Me.Controls.Add(Me.utyp)
        Me.Controls.Add(Me.upass)
        Me.Controls.Add(Me.uname)
        Me.Controls.Add(Me.uid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "userHandle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Handle"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uid As System.Windows.Forms.TextBox
    Friend WithEvents uname As System.Windows.Forms.TextBox
    Friend WithEvents upass As System.Windows.Forms.TextBox
    Friend WithEvents utyp As System.Windows.Forms.ComboBox
    Friend WithEvents bsave As System.Windows.Forms.Button
    Friend WithEvents bupdate As System.Windows.Forms.Button
    Friend WithEvents bdelete As System.Windows.Forms.Button
    Friend WithEvents bclose As System.Windows.Forms.Button
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
