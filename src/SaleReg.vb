' Fills a form's dealer, block, commodity and month pickers from an OLE DB database reached
' through the connection cn. On load it fills the dealer code and name lists, the commodity list
' and the months of the financial year. Picking a dealer by code or by name looks that dealer up
' and fills the other dealer fields. The handlers share the fields st, adp and r, and each handler
' overwrites them before reading them, so no query result carries over from one handler to the
' next.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.Windows.Forms
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases the COM reference held by obj and swallows any error in doing so. The Finally block
    ''' forces a garbage collection whether or not the release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the dealer lists (code and name), the commodity list and the month list cMon (the
    ''' months of the current financial year, April to March, in forMonth's form, e.g. "Apr.2024").
    ''' </summary>
    Private Sub SaleReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            initItem()
            Dim ds As New DataSet
            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            ' r is the row count that Fill returned, so an empty dealer table leaves both lists
            ' empty. Code (column 0) and name (column 2) are added together, so index i in dcod
            ' and index i in dnam belong to the same dealer.
            For i = 0 To r - 1
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next

            ds = New DataSet
            st = "select * from commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "cha")
            cnam.Items.Clear()
            For i = 0 To r - 1
                cnam.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next

            ' January to March belong to the year that began the previous April.
            Dim year As Integer = Now.Date.Year
            If Now.Date.Month < 4 Then year = year - 1
            cMon.Items.Clear()
            ' i runs from 4 to 15 so the list runs April to March. For example, i = 13 gives month
            ' (12 Mod 12) + 1 = 1, January, and year + 12 \ 12 = year + 1, so a run in February
            ' 2025 gives year 2024 and a January entry for 2025.
            For i = 4 To 15
                cMon.Items.Add(smonth((i - 1) Mod 12 + 1) & (year + (i - 1) \ 12))
            Next
        Catch ex As Exception
            ' One Try covers the whole load, so a failed dealer query also leaves the commodity
            ' and month lists unfilled.
            MsgBox("" & ex.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cnam.Text = ""
        toS.Text = 0
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub dcod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.Click

    End Sub

    ''' <summary>
    ''' Looks the dealer up by its trimmed code through a positional parameter. On a match it fills
    ''' block, name and address from columns 1, 2 and 3. With no match it clears name and address
    ''' but leaves the block as it was.
    ''' </summary>
    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from dealer where DealerCode=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text.Trim)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dnam.Text = ds.Tables("com").Rows(0).Item(2).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
            Else
                dnam.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the code lookup, keyed on the trimmed name. It shows the same message when no dealer
    ''' matches.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from dealer where Dname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
            Else
                dcod.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the block list with the distinct blocks on every click, so blocks added to the
    ''' database since the last click appear.
    ''' </summary>
    Private Sub dblo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.Click
        st = "select Distinct Block from dealer order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged

    End Sub
End Class
