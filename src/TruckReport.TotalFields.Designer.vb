Partial Class TruckReport
    Inherits System.Windows.Forms.Form

    Public WithEvents dtotqty11 As System.Windows.Forms.TextBox
    Public WithEvents totqty11 As System.Windows.Forms.TextBox
End Class
