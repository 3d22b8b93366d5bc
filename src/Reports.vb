Imports CrystalDecisions.CrystalReports.Engine

' The typed reports that CashMemo_PRINT and SaleReg_PRINT create, in the style of checkReg
' (cashmemo_PRINT.vb): each names its report resource; its data comes from SetDataSource.

Public Class cr2_orig
    Inherits ReportClass
    ''' <summary>
    ''' The initializer sets the overriding auto-property when the report object is created. The
    ''' string must match the embedded report file's name exactly, or the engine cannot find the
    ''' layout it is asked to load.
    ''' </summary>
    Public Overrides Property ResourceName() As String = "cr2_orig.rpt"
End Class

''' <summary>
''' Every class below follows the same pattern: only ResourceName is overridden. Loading, data
''' binding, printing and export all come from ReportClass.
''' </summary>
Public Class cr2_orig_2
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_orig_2.rpt"
End Class

''' <summary>
''' The string repeats the class name letter for letter. Renaming either the class or the .rpt file
''' must be mirrored in the other.
''' </summary>
Public Class cr2_orig_2_Orginal
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_orig_2_Orginal.rpt"
End Class

Public Class Noncr2_orig
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "Noncr2_orig.rpt"
End Class

Public Class Noncr2_orig_2_Orginal
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "Noncr2_orig_2_Orginal.rpt"
End Class

''' <summary>
''' saleRegRepo and saleRegNew load separate files. A caller chooses a layout only by which of these
''' classes it creates.
''' </summary>
Public Class saleRegRepo
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "saleRegRepo.rpt"
End Class

Public Class BalanceQtyALL
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "BalanceQtyALL.rpt"
End Class

Public Class saleRegNew
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "saleRegNew.rpt"
End Class

Public Class RebateBillOrgNew1st
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RebateBillOrgNew1st.rpt"
End Class

Public Class RebateBillOrgRKSYNew1st
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RebateBillOrgRKSYNew1st.rpt"
End Class

Public Class RebateBillStockNew
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RebateBillStockNew.rpt"
End Class

Public Class cr2_memoAllPrint
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_memoAllPrint.rpt"
End Class

Public Class TransferDistributor
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "TransferDistributor.rpt"
End Class

Public Class dealerAccount
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "dealerAccount.rpt"
End Class

''' <summary>
''' The report's fields are defined in the .rpt file, not here. The data source a caller supplies
''' must provide the tables and columns that file expects.
''' </summary>
Public Class saleRegSummTotal
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "saleRegSummTotal.rpt"
End Class

Public Class SaleRegRiceTotal
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "SaleRegRiceTotal.rpt"
End Class

Public Class saleRegSummOneDay
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "saleRegSummOneDay.rpt"
End Class

Public Class cr2_Blockwise
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_Blockwise.rpt"
End Class

Public Class RateAmtTransport
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RateAmtTransport.rpt"
End Class

Public Class RateAmtDistribu
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RateAmtDistribu.rpt"
End Class

Public Class RateAmtDO
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RateAmtDO.rpt"
End Class

Public Class RateAmtDOdetails
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "RateAmtDOdetails.rpt"
End Class

Public Class ArrivalReportNew
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "ArrivalReportNew.rpt"
End Class

Public Class cr2_Schemewise
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_Schemewise.rpt"
End Class

Public Class cr2_SchemewiseAmount
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_SchemewiseAmount.rpt"
End Class

Public Class cr2_MonthlyNew
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_MonthlyNew.rpt"
End Class

Public Class cr2_Weekly
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_Weekly.rpt"
End Class

Public Class cr2_CommoReg
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_CommoReg.rpt"
End Class

Public Class cr2_Yearly
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "cr2_Yearly.rpt"
End Class

''' <summary>
''' Names with and without the Non prefix are independent classes with their own files. Changing one
''' layout leaves its counterpart unchanged.
''' </summary>
Public Class NonArrivalReportNew
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "NonArrivalReportNew.rpt"
End Class

Public Class NonsaleRegSummTotal
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "NonsaleRegSummTotal.rpt"
End Class

Public Class NonsaleRegSummOneDay
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "NonsaleRegSummOneDay.rpt"
End Class

Public Class Noncr2_Monthly
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "Noncr2_Monthly.rpt"
End Class

Public Class Noncr2_Weekly
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "Noncr2_Weekly.rpt"
End Class

''' <summary>
''' The report printed after "Scheme-wise Daily/Monthly Sale" (type "CommoSale"): the SaleReg rows
''' those jobs stage (date or month, quantity and amount in the PHH_RICE columns, the commodity in
''' NoOfHead, the dates in DealerName and DealerAddress).
''' </summary>
Public Class saleRegCommoSale
    Inherits ReportClass
    ''' <summary>
    ''' As with the other classes, the quoted name must resolve to a report file embedded with this
    ''' exact name, or loading the report fails at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String = "saleRegCommoSale.rpt"
End Class

''' <summary>
''' The report printed after "Total Sales" (type "ALLsale"): the NonSaleRegSumm rows that job
''' builds (period in DealerCode, commodity, unit, total quantity and total amount).
''' </summary>
Public Class NonsaleRegAllSale
    Inherits ReportClass
    Public Overrides Property ResourceName() As String = "NonsaleRegAllSale.rpt"
End Class

''' <summary>
''' The report of IndentReg's "Display Schemewise Rebate" (type "schemeRebate"): the D.O.s of the period.
''' </summary>
Public Class cr2_SchemewiseRebate
    Inherits ReportClass
    ''' <summary>
    ''' Adding a new report means adding another class in this same form, with a ResourceName that
    ''' matches its embedded file.
    ''' </summary>
    Public Overrides Property ResourceName() As String = "cr2_SchemewiseRebate.rpt"
End Class
