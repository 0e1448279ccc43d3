' Holds two separate sets of integer codes, one for stock movement kinds and one for voucher
' kinds, each numbered 1 to 11.
Namespace ELMEVEX
Public Class Stock_Constants
    Const GRN_INWARD = 1
    Const DC_OUTWARD = 2
    Const SALESBILL_OUTWARD = 3
    Const PRODUCTMST_OPENINGBAL = 4
    Const Branch_Wise_OPeningBal = 5
    Const MaterialReturn = 6
    Const DCReturn = 7
    Const BranchTransfer = 8
    Const BranchTransferReceipt = 9
    Const ItemReturnFromcust = 10
    Const PurchaseBill_Inward = 11

    'Added For Voucher Purpose'
    Const OpeningBal = 1
    ''' <summary>
    ''' Voucher codes reuse the stock numbers, so 3 means Sales here but SALESBILL_OUTWARD above.
    ''' </summary>
    Const Ledger = 2
    Const Sales = 3
    Const Purchase = 4
    Const Payment = 5
    Const Receipt = 6
    Const Contra = 7
    Const Journal = 8
    Const PurchaseBill = 9
    Const Sales_Return = 10
    Const Purchase_Return = 11
End Class
End Namespace
