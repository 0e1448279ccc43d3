Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemGSTRSellerReport As IsstControls.IsstMenu
    Friend WithEvents MnuCustPrLs As IsstControls.IsstMenu
    Friend WithEvents mnuHSNSACsummaryReport As IsstControls.IsstMenu
    Friend WithEvents MenuHSNSum As IsstControls.IsstMenu
    Friend WithEvents MnuDispatch As IsstControls.IsstMenu
    Friend WithEvents MnuDelivaryNfy As IsstControls.IsstMenu
    Friend WithEvents Menudis As IsstControls.IsstMenu
    Friend WithEvents MenuCustomerReg As IsstControls.IsstMenu
    Friend WithEvents MnuCusAprv As IsstControls.IsstMenu
    Friend WithEvents LblBlink As System.Windows.Forms.Label
    Friend WithEvents MnuPendingInvoice As IsstControls.IsstMenu
    Friend WithEvents MenuPriceList As IsstControls.IsstMenu
    Friend WithEvents MnuCustomerdetailupdate As IsstControls.IsstMenu
    Friend WithEvents MnuUpdateDeviceid As IsstControls.IsstMenu
    Friend WithEvents MnuDelHis As IsstControls.IsstMenu
    Friend WithEvents MenuItemMonthWiseSalesRegisterWithoutReceipt As IsstControls.IsstMenu
    Friend WithEvents MnuCustomerWiseSales As IsstControls.IsstMenu
    Friend WithEvents MnuCustomerWiseBillDetails As IsstControls.IsstMenu
    Friend WithEvents MnubillwiseItemDtls As IsstControls.IsstMenu
    Friend WithEvents MnuItemZeroSales As IsstControls.IsstMenu
    Friend WithEvents MnuItemContractDetails As IsstControls.IsstMenu
    Friend WithEvents MnuItemSalesPrint As IsstControls.IsstMenu
    Friend WithEvents Mnuitemcontractdetailsrpt As IsstControls.IsstMenu
    Friend WithEvents MenuItemQuotationReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemMailLogStatus As IsstControls.IsstMenu
    Friend WithEvents MnuitemPrpductwisetracking As IsstControls.IsstMenu
    Friend WithEvents MnuEinvitems As IsstControls.IsstMenu
    Friend WithEvents MnuEway As IsstControls.IsstMenu
    Friend WithEvents MnuCrNote As IsstControls.IsstMenu
    Friend WithEvents MnuDebitNote As IsstControls.IsstMenu
    Friend WithEvents MenuEwbDetails As IsstControls.IsstMenu
    Friend WithEvents Mnueinvoice As IsstControls.IsstMenu
    Friend WithEvents MnuInvdetails As IsstControls.IsstMenu
    Friend WithEvents MnuUpdatedintally As IsstControls.IsstMenu
    Friend WithEvents MenuApiConfig As IsstControls.IsstMenu
    Friend WithEvents MenuItemTransporterMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemEInvoiceLogDetail As IsstControls.IsstMenu
    Friend WithEvents MenuItemDriverMaster As IsstControls.IsstMenu
    Friend WithEvents MnuEwayDC As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustomBillPrint As IsstControls.IsstMenu
End Class
End Namespace
