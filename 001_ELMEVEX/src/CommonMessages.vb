' Holds shared message texts for forms to display, plus a ReportType value readable and writable
' anywhere in the namespace. The message fields have no declared type, so they are Object fields
' holding strings, and their leading and trailing spaces are part of the text.
Namespace ELMEVEX
Module CommonMessages
    Public ReportType As String
    Public MsgToPrint = " Do You Want to Print ? "
    Public MsgPurchaseFilter = " No Order Selection Found to Get "
    Public MsgRecordSaved = " Record Saved "
    Public MsgRecordUpdated = " Record Updated "
    Public MsgRecordDeleted = " Record Deleted "
    Public MsgRecordCancelled = " Record Cancelled "
    Public MsgPoQtyExxced = " PoQty Exceed the Estimate Qty "
    Public MsgSelectItemToSave = " No Item Selected to Save "
    Public MsgFutureDateNotAllowed = " Future Date Not Allowed "
    Public MsgPastDateNotAllowed = " Past Date Not Allowed "
    Public MsgReceiptQtyExceed = "Received Qty Exceed the Available Qty to Receive"
    Public MsgStockQtyExceed = "IssueQty Exceed the StockQty to Issue"
    Public MsgIssueQtyExceed = "IssueQty Exceed the Available Qty to Issue"
    Public MsgRecordNotFound = " Record Not Found. "


End Module
End Namespace
