Imports System.Data.OleDb

''' <summary>
''' Start-up login. A user of the PASSWORD table with the right password sets uuid, uuname
''' and utype and goes on to MainMenu; Cancel, or closing the window before a right login,
''' ends the program. A wrong password leaves the window open for another try.
''' useStatus: a login marks the user's row 'y' (in use); Tools > Refresh sets every row
''' back to 'n'. A user already marked is told so but still let in, because nothing clears
''' the mark on exit and Refresh is reachable only after a login.
''' </summary>
Public Class login
    Dim passed As Boolean = False

    Private Sub blogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blogin.Click
        Try
            If uname.Text.Trim = "" Then
                MsgBox("Enter User Name.")
                Exit Sub
            End If
            st = "select UserId,UserName,[Password],UserType,useStatus from PASSWORD where UserName=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@UserName", uname.Text.Trim)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 OrElse ds1.Tables("cha").Rows(0).Item(2).ToString <> upass.Text Then
                MsgBox("Wrong User Name or Password.")
                upass.Text = ""
                upass.Focus()
                Exit Sub
            End If
            uuid = ds1.Tables("cha").Rows(0).Item(0).ToString
            uuname = ds1.Tables("cha").Rows(0).Item(1).ToString
            utype = ds1.Tables("cha").Rows(0).Item(3).ToString
            If ds1.Tables("cha").Rows(0).Item(4).ToString.ToLower = "y" Then
                MsgBox("User " & uuname & " is already marked in use (another computer, or not refreshed since the last use). Tools > Refresh clears the mark.")
            End If
            cn.Open()
            st = "update PASSWORD set useStatus='y' where UserName=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@UserName", uuname)
            cmd.ExecuteNonQuery()
            passed = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcancel.Click
        Me.Close()
    End Sub

    Private Sub login_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' MainMenu_Load goes on after ShowDialog, so a closing without a right login ends here.
        If Not passed Then
            Environment.Exit(0)
        End If
    End Sub
End Class
