''' <summary>
''' Tools > Data Backup: copies the database file Distributor.mdb from the working directory
''' to the file the user names.
''' </summary>
Public Class backup

    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fnam.Text = "Distributor_" & Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000") & ".mdb"
    End Sub

    Private Sub bbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbrowse.Click
        SaveFileDialog1.FileName = fnam.Text
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fnam.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub bbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbackup.Click
        Try
            If fnam.Text.Trim = "" Then
                MsgBox("Enter the backup file name.")
                Exit Sub
            End If
            Dim src As String = System.IO.Path.GetFullPath("Distributor.mdb")
            Dim dst As String = System.IO.Path.GetFullPath(fnam.Text.Trim)
            If String.Compare(src, dst, True) = 0 Then
                MsgBox("Choose another file than the database itself.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            System.IO.File.Copy(src, dst, True)
            MsgBox("Backup Done : " & dst)
        Catch ex As Exception
            MsgBox("Backup failed." & ex.ToString)
        End Try
    End Sub

    Private Sub bclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclose.Click
        Me.Close()
    End Sub
End Class
