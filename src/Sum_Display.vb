''' <summary>
''' Non-modal window that shows the text a caller puts into t1 (the values and total of
''' the selected grid cells).
''' </summary>
Public Class Sum_Display

End Class
