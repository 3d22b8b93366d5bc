Partial Public Class NonCashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' qty0, cNo and cdat are Public rather than Friend, so code outside this assembly can reach
    ''' them. Narrowing them to Friend hides them from that code.
    ''' </summary>
    Public WithEvents qty0 As System.Windows.Forms.TextBox
    Public WithEvents cNo As System.Windows.Forms.ComboBox
    Public WithEvents cdat As System.Windows.Forms.DateTimePicker

    ' Handles button events to close the current window
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Close raises FormClosing first, and a handler that sets Cancel keeps the form open. A
        ' form shown with ShowDialog is only hidden, not disposed.
        Me.Close()  ' Closes the current form (window)
    End Sub

End Class
