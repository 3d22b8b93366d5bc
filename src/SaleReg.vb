Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.Windows.Forms
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frees one Excel interop object; release child objects before the workbook and application
    ''' that own them.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' ReleaseComObject lowers the wrapper's reference count by one, and Excel can only
            ' shut down once every wrapper it handed out has been released.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Finally runs whether the release succeeded or not, so a full collection is forced on
            ' every call; calling this for many cells in a loop will be slow.
            GC.Collect()
        End Try
    End Sub
End Class
