''' <summary>
''' Notice and support window. Callers put their message (the expiry notice) into mes;
''' opened from Tools > Support it keeps its own text.
''' </summary>
Public Class Developer

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Me.Close()
    End Sub
End Class
