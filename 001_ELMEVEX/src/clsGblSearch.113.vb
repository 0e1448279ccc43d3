' Declares record structures nested in clsGblSearch, each a flat set of fields with no methods,
' constructors or validation; inside a Structure, Dim fields are Public. Every structure has a
' Boolean Ret field next to its data fields, and nothing here sets or reads it. These are value
' types, so assigning one or passing it ByVal copies every field, and changing the copy leaves the
' original as it was. In a new instance, String fields are Nothing, numeric fields are zero, Ret
' is False and Date fields hold Date.MinValue.
Namespace ELMEVEX
Partial Public Class clsGblSearch



    ''' <summary>
    ''' WODate and DelDt are Strings, while the other structures use Date fields, so any text fits
    ''' and nothing parses it. Id widths are mixed: UnitId, CompanyId and DeliverId are Long, but
    ''' BuyerID, Orderid, DelTId and Ipono are Integer. Copying a Long id above Integer.MaxValue
    ''' into one of the Integer fields raises an overflow.
    ''' </summary>
    Public Structure WOTYPE
        Dim Ret As Boolean
        Dim WONO As String
        Dim WODate As String
        Dim Unit As String
        Dim UnitId As Long
        Dim DelDt As String
        Dim Buyer As String
        Dim BuyerID As Integer
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Fabric As String
        Dim Article As String
        Dim Garment As String
        Dim Season As String
        Dim Qty As Double
        Dim Started As String
        Dim Company As String
        Dim CompanyId As Long
        Dim DeliverFrom As String
        Dim DeliverId As Long
        Dim Type As String
        Dim GrColor As String
        Dim DelTId As Integer
        Dim DelT As String
        Dim delType As String
        Dim SuppCostNo As String
        Dim ConfirmCost As Double
        Dim Division As String
        Dim ImageFileName As String
        Dim StrOurRefNo As String
        Dim StrJwpNo As String

    End Structure
    ''' <summary>
    ''' YarnId, YarnTypeID, ContentId and CountId are Integer here, while YarnDetailsType holds
    ''' YarnId, TypeId and ContentId as Long, so moving values from that record into this one is a
    ''' narrowing conversion.
    ''' </summary>
    Public Structure YarnItemType
        Dim ItemCode As String
        Dim YarnId As Integer
        Dim YarnType As String
        Dim YarnTypeID As Integer
        Dim Content As String
        Dim ContentId As Integer
        Dim CntCns As String
        Dim CountId As Integer
        Dim Color As String
        Dim YarnName As String
        Dim Width As String
        Dim YarnRef As String
        Dim YarnRate As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Width and WidthUnit are kept as text, unlike the Double quantities and Rate, so any
    ''' arithmetic on a width needs a parse first.
    ''' </summary>
    Public Structure YarnDetailsType
        Dim Ret As Boolean
        Dim YarnId As Long
        Dim Yarnname As String
        Dim ItemType As String
        Dim TypeId As Long
        Dim ContentId As Long
        Dim Content As String
        Dim Counts As String
        Dim Reference As String
        Dim Pattern As String
        Dim Color As String
        Dim Rate As Double
        Dim OpStock As Double
        Dim StockQTy As Double
        Dim Active As String
        Dim Unit As String
        Dim secUnit As String
        Dim ItemCode As String
        Dim UserCode As String
        Dim WidthUnit As String
        Dim Width As String
    End Structure

    ''' <summary>
    ''' Gr_No is a Long and compares numerically, while Dc_No and Pono are Strings and compare as
    ''' text.
    ''' </summary>
    Public Structure Yarn_GrNoType
        Dim Ret As Boolean
        Dim Gr_Id As Long
        Dim Gr_No As Long
        Dim Gr_Date As Date
        Dim Dc_No As String
        Dim Dc_Date As Date
        Dim Pono As String
        Dim PoDate As Date
        Dim AccName As String
        Dim VendorId As Long
    End Structure

    ''' <summary>
    ''' Holds only an id and one text value besides Ret; YarnCount_Type and WashType_Type below have
    ''' the same shape.
    ''' </summary>
    Public Structure YarnTypeMst_Type
        Dim Ret As Boolean
        Dim YARN_TYPE_ID As Long
        Dim YARN_TYPE As String
    End Structure
    Public Structure YarnCount_Type
        Dim Ret As Boolean
        Dim YARN_COUNT_ID As Long
        Dim YARN_COUNT_DESCRIPTION As String
    End Structure

    Public Structure Yarn_QCPassType
        Dim Ret As Boolean
        Dim Yarn_QC_Id As Long
        Dim Yarn_QC_No As Long
        Dim Yarn_QC_Date As Date
        Dim Yarn_Gr_Id As Long
        Dim Yarn_Gr_No As Long
        Dim Yarn_Gr_Date As Date
        Dim Yarn_Dc_No As String
        Dim Yarn_Dc_Date As Date
    End Structure

    ''' <summary>
    ''' COMPANY_ID is a Long here, while YarnStockTransferRequest_Type keeps CompanyId and UserId as
    ''' Integer.
    ''' </summary>
    Public Structure YarnPurchaseReturn_Type
        Dim Ret As Boolean
        Dim COMPANY_ID As Long
        Dim COMPANY_NAME As String
        Dim Yarn_Return_Id As Long
        Dim Yarn_Return_No As Long
        Dim Yarn_Return_Date As Date
        Dim Purpose As String
        Dim Remarks As String
        Dim Yarn_Gr_Id As Long
        Dim Yarn_Gr_No As Long
        Dim Yarn_Gr_Date As Date
        Dim Yarn_Dc_No As String
        Dim Yarn_Dc_Date As Date
        Dim Gate_Pass_No As String
    End Structure
    Public Structure YarnReturnReceipt_Type
        Dim Ret As Boolean
        Dim AccId As Integer
        Dim AccName As String
        Dim KP_WorkOrder_Id As Long
        Dim KP_WorkOrder_No As Long
        Dim KP_WorkOrder_Date As Date
        Dim KP_WorkOrder_DelDate As Date
        Dim IpoNo As Integer
        Dim IpoDt As Date
        Dim StyleNo As String
        Dim JWPNo As String
        Dim Yarn_ReturnReceipt_Id As Long
        Dim Yarn_ReturnReceipt_No As Long
        Dim ReturnType As String
        Dim Yarn_ReturnReceipt_Date As Date
        Dim Yarn_ReturnReceipt_Dc_No As String
        Dim Yarn_ReturnReceipt_Dc_Date As Date
        Dim Gate_Pass_No As String
    End Structure
    Public Structure WashType_Type
        Dim Ret As Boolean
        Dim WashType_Id As Long
        Dim Wash_Type_Description As String
    End Structure
    ''' <summary>
    ''' UOMId (Integer) and UOM_ID (Long) are separate fields, so setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Structure Yarn_Type
        Dim Ret As Boolean
        Dim Content As String
        Dim ContentId As Integer
        Dim UOMId As Integer
        Dim UOMCode As String
        Dim UOMDesc As String
        Dim YARN_COUNT_ID As Long
        Dim YARN_COUNT_DESCRIPTION As String
        Dim YARN_TYPE_ID As Long
        Dim YARN_TYPE As String
        Dim YARN_ID As Long
        Dim YARN_CODE As String
        Dim COMPOSITION_ID As Long
        Dim STOCK_QTY As Double
        Dim UOM_ID As Long
        Dim SOURCE As String
        Dim RATE As Double
        Dim REORDERQTY As Double
        Dim LOT_ID As Long
        Dim LOT_NO As String
    End Structure
    ''' <summary>
    ''' Nothing here derives Lot_Total_Qty or Lot_Available_Qty from Lot_In_Qty and Lot_Out_Qty, so
    ''' the code that fills the record must keep all four consistent.
    ''' </summary>
    Public Structure YarnLotMaster_Type
        Dim Ret As Boolean
        Dim Lot_Id As Long
        Dim Lot_No As String
        Dim Lot_Type As String
        Dim Lot_In_Qty As Double
        Dim Lot_Out_Qty As Double
        Dim Lot_Total_Qty As Double
        Dim Lot_Available_Qty As Double
        Dim COMPANY_ID As Long
        Dim COMPANY_NAME As String
    End Structure
    Public Structure YarnLot_Type
        Dim Ret As Boolean
        Dim Lot_Id As Long
        Dim Lot_No As String
        Dim Lot_Type As String
        Dim Lot_In_Qty As Double
        Dim Lot_Out_Qty As Double
        Dim Yarn_ReturnReceipt_Detail_Id As Long
        Dim Yarn_Gr_Detail_Id As Long
        Dim YarnId As Long
    End Structure
    Public Structure YarnStockTransferRequest_Type
        Dim Ret As Boolean
        Dim Yarn_Stock_Request_Id As Long
        Dim Yarn_Stock_RequestNo As Long
        Dim Yarn_Stock_RequestDate As Date
        Dim StyleRef As String
        Dim Purpose As String
        Dim Remarks As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim UserId As Integer
        Dim UserName As String
    End Structure
    ''' <summary>
    ''' The request id, number and date are separate copies of the values in
    ''' YarnStockTransferRequest_Type, so a later change to a request record does not reach them.
    ''' </summary>
    Public Structure YarnStockTransfer_Type
        Dim Ret As Boolean
        Dim Yarn_Stock_Transfer_Id As Long
        Dim Yarn_Stock_TransferNo As Long
        Dim Yarn_Stock_TransferDate As Date
        Dim Yarn_Stock_Request_Id As Long
        Dim Yarn_Stock_RequestNo As Long
        Dim Yarn_Stock_RequestDate As Date
        Dim Yarn_Stock_RequiredDate As Date
    End Structure

    ''' <summary>
    ''' Factory_Id is a String, unlike the numeric ids elsewhere, so it compares as text: "10" sorts
    ''' before "9".
    ''' </summary>
    Public Structure Yarn_IssueNoType
        Dim Ret As Boolean
        Dim Yarn_Issue_Id As Long
        Dim Yarn_IssueNo As Long
        Dim Yarn_Issue_Date As Date
        Dim Wono As String
        Dim Factory_Id As String
        Dim Factory As String
        Dim Receiver_Name As String
    End Structure

End Class
End Namespace
