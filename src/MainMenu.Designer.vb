<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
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
        Me.EXITToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.COMPANYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeliveryOrderHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrivalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListEntryOrEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviseListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CashMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckRegisterOfAWeekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceQtyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateStockRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TranserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferNormalToAdditionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferNormalToNormalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiveFromOtherDistributorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferToOtherDistributorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortageHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TruckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportOnTruckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RebateBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpeningBalanceEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListDisplayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateStockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnapurnaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DOToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ChallanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortageToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StockRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DistributorBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DealerBillToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SetOpeningBalanceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnapurnalDealerSchoolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.use = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EXITToolStripMenuItem1
        '
        Me.EXITToolStripMenuItem1.Name = "EXITToolStripMenuItem1"
        Me.EXITToolStripMenuItem1.Size = New System.Drawing.Size(51, 25)
        Me.EXITToolStripMenuItem1.Text = "&Exit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Lime
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMPANYToolStripMenuItem, Me.DOToolStripMenuItem, Me.MemoToolStripMenuItem, Me.BalanceQtyToolStripMenuItem, Me.SaleToolStripMenuItem1, Me.StockToolStripMenuItem1, Me.TranserToolStripMenuItem, Me.ShortageToolStripMenuItem, Me.TruckToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ToolStripMenuItem2, Me.EXITToolStripMenuItem1, Me.AnnapurnaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1182, 29)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'COMPANYToolStripMenuItem
        '
        Me.COMPANYToolStripMenuItem.Name = "COMPANYToolStripMenuItem"
        Me.COMPANYToolStripMenuItem.Size = New System.Drawing.Size(72, 25)
        Me.COMPANYToolStripMenuItem.Text = "&Dealer"
        '
        'DOToolStripMenuItem
        '
        Me.DOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeliveryOrderHandleToolStripMenuItem, Me.ArrivalReportToolStripMenuItem})
        Me.DOToolStripMenuItem.Name = "DOToolStripMenuItem"
        Me.DOToolStripMenuItem.Size = New System.Drawing.Size(52, 25)
        Me.DOToolStripMenuItem.Text = "D.O."
        '
        'DeliveryOrderHandleToolStripMenuItem
        '
        Me.DeliveryOrderHandleToolStripMenuItem.Name = "DeliveryOrderHandleToolStripMenuItem"
        Me.DeliveryOrderHandleToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.DeliveryOrderHandleToolStripMenuItem.Text = "Delivery Order Handle"
        '
        'ArrivalReportToolStripMenuItem
        '
        Me.ArrivalReportToolStripMenuItem.Name = "ArrivalReportToolStripMenuItem"
        Me.ArrivalReportToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.ArrivalReportToolStripMenuItem.Text = "Arrival Report && Others"
        '
        'MemoToolStripMenuItem
        '
        Me.MemoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdviceListEntryOrEditToolStripMenuItem, Me.AdviseListToolStripMenuItem, Me.CashMemoToolStripMenuItem, Me.CheckRegisterOfAWeekToolStripMenuItem})
        Me.MemoToolStripMenuItem.Name = "MemoToolStripMenuItem"
        Me.MemoToolStripMenuItem.Size = New System.Drawing.Size(71, 25)
        Me.MemoToolStripMenuItem.Text = "Memo"
        '
        'AdviceListEntryOrEditToolStripMenuItem
        '
        Me.AdviceListEntryOrEditToolStripMenuItem.Name = "AdviceListEntryOrEditToolStripMenuItem"
        Me.AdviceListEntryOrEditToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.AdviceListEntryOrEditToolStripMenuItem.Text = "Advice List Entry or Edit"
        '
        'AdviseListToolStripMenuItem
        '
        Me.AdviseListToolStripMenuItem.Name = "AdviseListToolStripMenuItem"
        Me.AdviseListToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.AdviseListToolStripMenuItem.Text = "Advice List Display or Delete"
        '
        'CashMemoToolStripMenuItem
        '
        Me.CashMemoToolStripMenuItem.Name = "CashMemoToolStripMenuItem"
        Me.CashMemoToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.CashMemoToolStripMenuItem.Text = "Cash Memo "
        '
        'CheckRegisterOfAWeekToolStripMenuItem
        '
        Me.CheckRegisterOfAWeekToolStripMenuItem.Name = "CheckRegisterOfAWeekToolStripMenuItem"
        Me.CheckRegisterOfAWeekToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.CheckRegisterOfAWeekToolStripMenuItem.Text = "Check Register of a Week"
        '
        'BalanceQtyToolStripMenuItem
        '
        Me.BalanceQtyToolStripMenuItem.Name = "BalanceQtyToolStripMenuItem"
        Me.BalanceQtyToolStripMenuItem.Size = New System.Drawing.Size(113, 25)
        Me.BalanceQtyToolStripMenuItem.Text = "Balance Qty"
        '
        'SaleToolStripMenuItem1
        '
        Me.SaleToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleReportToolStripMenuItem})
        Me.SaleToolStripMenuItem1.Name = "SaleToolStripMenuItem1"
        Me.SaleToolStripMenuItem1.Size = New System.Drawing.Size(54, 25)
        Me.SaleToolStripMenuItem1.Text = "Sale"
        '
        'SaleReportToolStripMenuItem
        '
        Me.SaleReportToolStripMenuItem.Name = "SaleReportToolStripMenuItem"
        Me.SaleReportToolStripMenuItem.Size = New System.Drawing.Size(178, 26)
        Me.SaleReportToolStripMenuItem.Text = "Sale Register"
        '
        'StockToolStripMenuItem1
        '
        Me.StockToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateStockRegisterToolStripMenuItem1, Me.StockReportToolStripMenuItem})
        Me.StockToolStripMenuItem1.Name = "StockToolStripMenuItem1"
        Me.StockToolStripMenuItem1.Size = New System.Drawing.Size(64, 25)
        Me.StockToolStripMenuItem1.Text = "Stock"
        '
        'CreateStockRegisterToolStripMenuItem1
        '
        Me.CreateStockRegisterToolStripMenuItem1.Name = "CreateStockRegisterToolStripMenuItem1"
        Me.CreateStockRegisterToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.CreateStockRegisterToolStripMenuItem1.Text = "Create Stock Register"
        '
        'StockReportToolStripMenuItem
        '
        Me.StockReportToolStripMenuItem.Name = "StockReportToolStripMenuItem"
        Me.StockReportToolStripMenuItem.Size = New System.Drawing.Size(241, 26)
        Me.StockReportToolStripMenuItem.Text = "Stock Report"
        '
        'TranserToolStripMenuItem
        '
        Me.TranserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransferNormalToAdditionalToolStripMenuItem, Me.TransferNormalToNormalToolStripMenuItem1, Me.ReceiveFromOtherDistributorToolStripMenuItem, Me.TransferToOtherDistributorToolStripMenuItem})
        Me.TranserToolStripMenuItem.Name = "TranserToolStripMenuItem"
        Me.TranserToolStripMenuItem.Size = New System.Drawing.Size(83, 25)
        Me.TranserToolStripMenuItem.Text = "Transfer"
        '
        'TransferNormalToAdditionalToolStripMenuItem
        '
        Me.TransferNormalToAdditionalToolStripMenuItem.Name = "TransferNormalToAdditionalToolStripMenuItem"
        Me.TransferNormalToAdditionalToolStripMenuItem.Size = New System.Drawing.Size(328, 26)
        Me.TransferNormalToAdditionalToolStripMenuItem.Text = "&Transfer Normal To Additional "
        Me.TransferNormalToAdditionalToolStripMenuItem.Visible = False
        '
        'TransferNormalToNormalToolStripMenuItem1
        '
        Me.TransferNormalToNormalToolStripMenuItem1.Name = "TransferNormalToNormalToolStripMenuItem1"
        Me.TransferNormalToNormalToolStripMenuItem1.Size = New System.Drawing.Size(328, 26)
        Me.TransferNormalToNormalToolStripMenuItem1.Text = "Transfer &Normal To Normal "
        '
        'ReceiveFromOtherDistributorToolStripMenuItem
        '
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Name = "ReceiveFromOtherDistributorToolStripMenuItem"
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Size = New System.Drawing.Size(328, 26)
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Text = "Purchase From other Distributor "
        '
        'TransferToOtherDistributorToolStripMenuItem
        '
        Me.TransferToOtherDistributorToolStripMenuItem.Name = "TransferToOtherDistributorToolStripMenuItem"
        Me.TransferToOtherDistributorToolStripMenuItem.Size = New System.Drawing.Size(328, 26)
        Me.TransferToOtherDistributorToolStripMenuItem.Text = "Sale To other Distributor"
        '
        'ShortageToolStripMenuItem
        '
        Me.ShortageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortageHandleToolStripMenuItem})
        Me.ShortageToolStripMenuItem.Name = "ShortageToolStripMenuItem"
        Me.ShortageToolStripMenuItem.Size = New System.Drawing.Size(91, 25)
        Me.ShortageToolStripMenuItem.Text = "Shortage"
        '
        'ShortageHandleToolStripMenuItem
        '
        Me.ShortageHandleToolStripMenuItem.Name = "ShortageHandleToolStripMenuItem"
        Me.ShortageHandleToolStripMenuItem.Size = New System.Drawing.Size(208, 26)
        Me.ShortageHandleToolStripMenuItem.Text = "Shortage Handle"
        '
        'TruckToolStripMenuItem
        '
        Me.TruckToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportOnTruckToolStripMenuItem, Me.ChangeRateToolStripMenuItem, Me.RebateBillToolStripMenuItem})
        Me.TruckToolStripMenuItem.Name = "TruckToolStripMenuItem"
        Me.TruckToolStripMenuItem.Size = New System.Drawing.Size(94, 25)
        Me.TruckToolStripMenuItem.Text = "Transport"
        '
        'ReportOnTruckToolStripMenuItem
        '
        Me.ReportOnTruckToolStripMenuItem.Name = "ReportOnTruckToolStripMenuItem"
        Me.ReportOnTruckToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.ReportOnTruckToolStripMenuItem.Text = "Report on Transportation"
        '
        'ChangeRateToolStripMenuItem
        '
        Me.ChangeRateToolStripMenuItem.Name = "ChangeRateToolStripMenuItem"
        Me.ChangeRateToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.ChangeRateToolStripMenuItem.Text = "Change Rate/Qtl"
        '
        'RebateBillToolStripMenuItem
        '
        Me.RebateBillToolStripMenuItem.Name = "RebateBillToolStripMenuItem"
        Me.RebateBillToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.RebateBillToolStripMenuItem.Text = "Rebate Bill"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpeningBalanceEntryToolStripMenuItem, Me.MonthlyOpeningBalanceEntryToolStripMenuItem, Me.UserHandleToolStripMenuItem, Me.SupportToolStripMenuItem, Me.HelpToolStripMenuItem, Me.DataBackupToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(62, 25)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OpeningBalanceEntryToolStripMenuItem
        '
        Me.OpeningBalanceEntryToolStripMenuItem.Name = "OpeningBalanceEntryToolStripMenuItem"
        Me.OpeningBalanceEntryToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.OpeningBalanceEntryToolStripMenuItem.Text = "&Opening Balance Entry"
        '
        'MonthlyOpeningBalanceEntryToolStripMenuItem
        '
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Name = "MonthlyOpeningBalanceEntryToolStripMenuItem"
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Text = "&Monthly Opening Balance Entry"
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Visible = False
        '
        'UserHandleToolStripMenuItem
        '
        Me.UserHandleToolStripMenuItem.Name = "UserHandleToolStripMenuItem"
        Me.UserHandleToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.UserHandleToolStripMenuItem.Text = "&User Handle"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.SupportToolStripMenuItem.Text = "&Support"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'DataBackupToolStripMenuItem
        '
        Me.DataBackupToolStripMenuItem.Name = "DataBackupToolStripMenuItem"
        Me.DataBackupToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.DataBackupToolStripMenuItem.Text = "&Data Backup"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.AdviceListEntryToolStripMenuItem1, Me.AdviceListDisplayToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.CreateStockRegisterToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(92, 25)
        Me.ToolStripMenuItem2.Text = "Non-PDS"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem8.Text = "Purchase"
        '
        'AdviceListEntryToolStripMenuItem1
        '
        Me.AdviceListEntryToolStripMenuItem1.Name = "AdviceListEntryToolStripMenuItem1"
        Me.AdviceListEntryToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.AdviceListEntryToolStripMenuItem1.Text = "Advice List Entry"
        '
        'AdviceListDisplayToolStripMenuItem1
        '
        Me.AdviceListDisplayToolStripMenuItem1.Name = "AdviceListDisplayToolStripMenuItem1"
        Me.AdviceListDisplayToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.AdviceListDisplayToolStripMenuItem1.Text = "Advice List Display"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem3.Text = "Memo"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem4.Text = "Shortage"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem5.Text = "Sale Register"
        '
        'CreateStockRegisterToolStripMenuItem
        '
        Me.CreateStockRegisterToolStripMenuItem.Name = "CreateStockRegisterToolStripMenuItem"
        Me.CreateStockRegisterToolStripMenuItem.Size = New System.Drawing.Size(241, 26)
        Me.CreateStockRegisterToolStripMenuItem.Text = "Create Stock Register"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem6.Text = "Stock Register"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem7.Text = "Set Opening Balance"
        '
        'AnnapurnaToolStripMenuItem
        '
        Me.AnnapurnaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DOToolStripMenuItem2, Me.ChallanToolStripMenuItem1, Me.ShortageToolStripMenuItem2, Me.SaleRegisterToolStripMenuItem1, Me.StockRegisterToolStripMenuItem1, Me.DistributorBillToolStripMenuItem, Me.DealerBillToolStripMenuItem1, Me.SetOpeningBalanceToolStripMenuItem1, Me.AnnapurnalDealerSchoolToolStripMenuItem})
        Me.AnnapurnaToolStripMenuItem.Name = "AnnapurnaToolStripMenuItem"
        Me.AnnapurnaToolStripMenuItem.Size = New System.Drawing.Size(107, 25)
        Me.AnnapurnaToolStripMenuItem.Text = "Annapurna"
        Me.AnnapurnaToolStripMenuItem.Visible = False
        '
        'DOToolStripMenuItem2
        '
        Me.DOToolStripMenuItem2.Name = "DOToolStripMenuItem2"
        Me.DOToolStripMenuItem2.Size = New System.Drawing.Size(278, 26)
        Me.DOToolStripMenuItem2.Text = "D.O."
        '
        'ChallanToolStripMenuItem1
        '
        Me.ChallanToolStripMenuItem1.Name = "ChallanToolStripMenuItem1"
        Me.ChallanToolStripMenuItem1.Size = New System.Drawing.Size(278, 26)
        Me.ChallanToolStripMenuItem1.Text = "Challan"
        '
        'ShortageToolStripMenuItem2
        '
        Me.ShortageToolStripMenuItem2.Name = "ShortageToolStripMenuItem2"
        Me.ShortageToolStripMenuItem2.Size = New System.Drawing.Size(278, 26)
        Me.ShortageToolStripMenuItem2.Text = "Shortage"
        '
        'SaleRegisterToolStripMenuItem1
        '
        Me.SaleRegisterToolStripMenuItem1.Name = "SaleRegisterToolStripMenuItem1"
        Me.SaleRegisterToolStripMenuItem1.Size = New System.Drawing.Size(278, 26)
        Me.SaleRegisterToolStripMenuItem1.Text = "Sale Register"
        '
        'StockRegisterToolStripMenuItem1
        '
        Me.StockRegisterToolStripMenuItem1.Name = "StockRegisterToolStripMenuItem1"
        Me.StockRegisterToolStripMenuItem1.Size = New System.Drawing.Size(278, 26)
        Me.StockRegisterToolStripMenuItem1.Text = "Stock Register"
        '
        'DistributorBillToolStripMenuItem
        '
        Me.DistributorBillToolStripMenuItem.Name = "DistributorBillToolStripMenuItem"
        Me.DistributorBillToolStripMenuItem.Size = New System.Drawing.Size(278, 26)
        Me.DistributorBillToolStripMenuItem.Text = "Distributor Bill"
        Me.DistributorBillToolStripMenuItem.Visible = False
        '
        'DealerBillToolStripMenuItem1
        '
        Me.DealerBillToolStripMenuItem1.Name = "DealerBillToolStripMenuItem1"
        Me.DealerBillToolStripMenuItem1.Size = New System.Drawing.Size(278, 26)
        Me.DealerBillToolStripMenuItem1.Text = "Dealer Bill"
        Me.DealerBillToolStripMenuItem1.Visible = False
        '
        'SetOpeningBalanceToolStripMenuItem1
        '
        Me.SetOpeningBalanceToolStripMenuItem1.Name = "SetOpeningBalanceToolStripMenuItem1"
        Me.SetOpeningBalanceToolStripMenuItem1.Size = New System.Drawing.Size(278, 26)
        Me.SetOpeningBalanceToolStripMenuItem1.Text = "Set Opening Balance"
        '
        'AnnapurnalDealerSchoolToolStripMenuItem
        '
        Me.AnnapurnalDealerSchoolToolStripMenuItem.Name = "AnnapurnalDealerSchoolToolStripMenuItem"
        Me.AnnapurnalDealerSchoolToolStripMenuItem.Size = New System.Drawing.Size(278, 26)
        Me.AnnapurnalDealerSchoolToolStripMenuItem.Text = "Annapurna Dealer/School"
        '
        'use
        '
        Me.use.AutoSize = True
        Me.use.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.use.ForeColor = System.Drawing.Color.Red
        Me.use.Location = New System.Drawing.Point(813, 42)
        Me.use.Name = "use"
        Me.use.Size = New System.Drawing.Size(120, 18)
        Me.use.TabIndex = 35
        Me.use.Text = "Current User : "
        Me.use.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 406)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1182, 174)
        Me.Panel1.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(90, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 31)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Anup Ghosh"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(22, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(358, 48)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "M.R. Distributor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "At. :Northvale-II,  Eastbrook, Westfield."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(85, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 73)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "2025 - 2026"
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 29)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1182, 551)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1182, 580)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(149, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(214, 108)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Northvale"
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1182, 580)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.use)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Name = "MainMenu"
        Me.Text = "Northvale-Anup Ghosh"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EXITToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents COMPANYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents use As System.Windows.Forms.Label
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents StockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStockRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryOrderHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviseListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashMemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortageHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferNormalToAdditionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferNormalToNormalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpeningBalanceEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TruckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOnTruckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListEntryOrEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckRegisterOfAWeekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrivalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyOpeningBalanceEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnapurnaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DOToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChallanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortageToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DistributorBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DealerBillToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetOpeningBalanceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnapurnalDealerSchoolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiveFromOtherDistributorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferToOtherDistributorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RebateBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListDisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStockRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceQtyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
