<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
        Me.uname = New System.Windows.Forms.TextBox
        Me.upass = New System.Windows.Forms.TextBox
        Me.blogin = New System.Windows.Forms.Button
        Me.bcancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password"
        '
        'uname
        '
        Me.uname.Location = New System.Drawing.Point(110, 21)
        Me.uname.Name = "uname"
        Me.uname.Size = New System.Drawing.Size(180, 21)
        Me.uname.TabIndex = 1
        '
        'upass
        '
        Me.upass.Location = New System.Drawing.Point(110, 57)
        Me.upass.Name = "upass"
        Me.upass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.upass.Size = New System.Drawing.Size(180, 21)
        Me.upass.TabIndex = 3
        '
        'blogin
        '
        Me.blogin.Location = New System.Drawing.Point(110, 96)
        Me.blogin.Name = "blogin"
        Me.blogin.Size = New System.Drawing.Size(85, 27)
        Me.blogin.TabIndex = 4
        Me.blogin.Text = "&Login"
        Me.blogin.UseVisualStyleBackColor = True
        '
        'bcancel
        '
        Me.bcancel.Location = New System.Drawing.Point(205, 96)
        Me.bcancel.Name = "bcancel"
        Me.bcancel.Size = New System.Drawing.Size(85, 27)
        Me.bcancel.TabIndex = 5
        Me.bcancel.Text = "&Cancel"
        Me.bcancel.UseVisualStyleBackColor = True
        '
        'login
        '
        Me.AcceptButton = Me.blogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cyan
        Me.CancelButton = Me.bcancel
        Me.ClientSize = New System.Drawing.Size(314, 141)
        Me.Controls.Add(Me.bcancel)
        Me.Controls.Add(Me.blogin)
        Me.Controls.Add(Me.upass)
        Me.Controls.Add(Me.uname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uname As System.Windows.Forms.TextBox
    Friend WithEvents upass As System.Windows.Forms.TextBox
    Friend WithEvents blogin As System.Windows.Forms.Button
    Friend WithEvents bcancel As System.Windows.Forms.Button
End Class
