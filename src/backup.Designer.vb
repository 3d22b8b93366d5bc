<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class backup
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
        Me.fnam = New System.Windows.Forms.TextBox
        Me.bbrowse = New System.Windows.Forms.Button
        Me.bbackup = New System.Windows.Forms.Button
        Me.bclose = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Copy the database Distributor.mdb to this file :"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'fnam
        '
        Me.fnam.Location = New System.Drawing.Point(12, 40)
        Me.fnam.Size = New System.Drawing.Size(400, 21)
        Me.fnam.Name = "fnam"
        Me.fnam.TabIndex = 1
        '
        'bbrowse
        '
        Me.bbrowse.Location = New System.Drawing.Point(420, 37)
        Me.bbrowse.Size = New System.Drawing.Size(75, 27)
        Me.bbrowse.Text = "&Browse"
        Me.bbrowse.UseVisualStyleBackColor = True
        Me.bbrowse.Name = "bbrowse"
        Me.bbrowse.TabIndex = 2
        '
        'bbackup
        '
        Me.bbackup.Location = New System.Drawing.Point(12, 75)
        Me.bbackup.Size = New System.Drawing.Size(75, 27)
        Me.bbackup.Text = "&Backup"
        Me.bbackup.UseVisualStyleBackColor = True
        Me.bbackup.Name = "bbackup"
        Me.bbackup.TabIndex = 3
        '
        'bclose
        '
        Me.bclose.Location = New System.Drawing.Point(93, 75)
        Me.bclose.Size = New System.Drawing.Size(75, 27)
        Me.bclose.Text = "&Close"
        Me.bclose.UseVisualStyleBackColor = True
        Me.bclose.Name = "bclose"
        Me.bclose.TabIndex = 4
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mdb"
        Me.SaveFileDialog1.Filter = "Access Database (*.mdb)|*.mdb|All Files (*.*)|*.*"
        '
        'backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(510, 117)
        Me.Controls.Add(Me.bclose)
        Me.Controls.Add(Me.bbackup)
        Me.Controls.Add(Me.bbrowse)
        Me.Controls.Add(Me.fnam)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Backup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fnam As System.Windows.Forms.TextBox
    Friend WithEvents bbrowse As System.Windows.Forms.Button
    Friend WithEvents bbackup As System.Windows.Forms.Button
    Friend WithEvents bclose As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
