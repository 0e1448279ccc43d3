' Offers lookup dialogs over fabric, yarn, buyer comment, trim issue, cost amendment and post
' costing records, each returning the chosen record as a typed result. Every method follows the
' same order: it sizes and fills the shared StrColName, StrColCap and StrColWidth arrays, builds
' the SQL text in HelpQry, creates a frmHelp, shows it only if PopulateControls returns True, and
' disposes it. Only after that does it read the first row of the shared HelpDT into its result.
' Because the arrays and HelpQry are shared, each call overwrites what the previous call left
' there.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up a fabric from FabricMst; strCond is appended as raw SQL after "where 1=1", so it
    ''' must begin with a space and a conjunction.
    ''' </summary>
    Public Function FabricDetailsHelp(ByVal strCond As String) As FabricDetailsType
        ' ReDim without Preserve discards any column settings left by an earlier lookup; 19 gives
        ' twenty slots, indexes 0 to 19, one per selected column.
        ReDim StrColName(19), StrColCap(19), StrColWidth(19)
        StrColName(0) = "FabId" : StrColName(1) = "FabName" : StrColName(2) = "ItemType" : StrColName(3) = "TypeId" : StrColName(4) = "ContentId" : StrColName(5) = "Content" : StrColName(6) = "Counts" : StrColName(7) = "WeavenType" : StrColName(8) = "WeavenID" : StrColName(9) = "Color" : StrColName(10) = "Rate" : StrColName(11) = "OpStock" : StrColName(12) = "StockQty" : StrColName(13) = "Active" : StrColName(14) = "Unit" : StrColName(15) = "SecUnit" : StrColName(16) = "ItemCode" : StrColName(17) = "UserCode" : StrColName(18) = "WidthUnit" : StrColName(19) = "GSM"
        StrColCap(0) = "FabId" : StrColCap(1) = "FabName" : StrColCap(2) = "ItemType" : StrColCap(3) = "TypeId" : StrColCap(4) = "ContentId" : StrColCap(5) = "Content" : StrColCap(6) = "Counts" : StrColCap(7) = "Weaven Type" : StrColCap(8) = "WeavenId" : StrColCap(9) = "Color" : StrColCap(10) = "Rate" : StrColCap(11) = "OpStock" : StrColCap(12) = "StockQty" : StrColCap(13) = "Active" : StrColCap(14) = "Unit" : StrColCap(15) = "SecUnit" : StrColCap(16) = "ItemCode" : StrColCap(17) = "UserCode" : StrColCap(18) = "WidthUnit" : StrColCap(19) = "GSM"
        ' Only the first two widths are set, so entries 2 to 19 keep the default 0 of a freshly
        ' ReDimmed array.
        StrColWidth(0) = 0 : StrColWidth(1) = 380
        ' "where 1=1" gives every condition a clause to join with "And", for example " And
        ' TypeId=3" yields "...where 1=1 And TypeId=3 Order by FabName".
        HelpQry = " Select FabId,Fabname,ItemType,TypeId,ContentId,Content,Counts," & _
                  " WeavenType,WeavenId,Color,Rate,OpStock,StockQTy,Active,Unit,secUnit," & _
                  " ItemCode,UserCode,WidthUnit,GSM from FabricMst where 1=1"
        If strCond <> "" Then
            HelpQry = HelpQry & strCond
        End If
        ' The ordering is appended after any condition, because Order By must come last in the
        ' statement.
        HelpQry = HelpQry & " Order by FabName"
        Dim Ret As FabricDetailsType
        ' The dialog is shown only when PopulateControls reports True; otherwise it is disposed
        ' without being displayed.
        Dim objHelp As frmHelp : objHelp = New frmHelp
        If objHelp.PopulateControls(1, "Fabric Details Help", 1, "", True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            ' HelpDT is read after the form is disposed, and only its first row is used; an empty
            ' table leaves Ret as declared, with nothing assigned.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Columns copied without `& ""` must not be DBNull; a null there throws, the Catch
                ' sets Ret.Ret to False, and fields copied before the failing one keep their
                ' values.
                Ret.Fabid = HelpDT.Rows(0).Item("Fabid")
                Ret.Fabname = HelpDT.Rows(0).Item("FabName")
                Ret.ItemType = HelpDT.Rows(0).Item("ItemType")
                Ret.TypeId = HelpDT.Rows(0).Item("TypeId")
                Ret.ContentId = HelpDT.Rows(0).Item("ContentId")
                Ret.Content = HelpDT.Rows(0).Item("Content")
                Ret.Counts = HelpDT.Rows(0).Item("Counts")
                Ret.WeavenType = HelpDT.Rows(0).Item("WeavenType")
                Ret.WeavenId = HelpDT.Rows(0).Item("WeavenId")
                ' Concatenating with "" turns a DBNull Color into an empty string instead of
                ' raising an exception.
                Ret.Color = HelpDT.Rows(0).Item("Color") & ""
                Ret.Rate = HelpDT.Rows(0).Item("Rate")
                ' Val parses leading numeric text, so "12.5 kg" gives 12.5, and text with no
                ' leading digits gives 0.
                Ret.OpStock = Val(HelpDT.Rows(0).Item("OpStock"))
                Ret.StockQTy = Val(HelpDT.Rows(0).Item("StockQty"))
                Ret.Active = HelpDT.Rows(0).Item("Active")
                Ret.Unit = HelpDT.Rows(0).Item("Unit")
                Ret.secUnit = HelpDT.Rows(0).Item("SecUnit") & ""
                Ret.ItemCode = HelpDT.Rows(0).Item("ItemCode")
                Ret.USerCode = HelpDT.Rows(0).Item("USerCode") & ""
                Ret.WidthUnit = HelpDT.Rows(0).Item("WidthUnit") & ""
                ' The GSM column is stored in the Width field of the result.
                Ret.Width = HelpDT.Rows(0).Item("GSM") & ""

            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function


    ''' <summary>
    ''' Looks up a yarn from YarnMst using the same pattern as the fabric lookup; strCond is raw SQL
    ''' appended after "where 1=1".
    ''' </summary>
    Public Function YarnDetailsHelp(ByVal strCond As String) As YarnDetailsType
        ' Sixteen slots, indexes 0 to 15, match the sixteen columns in the select list below.
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)
        StrColName(0) = "YarnId" : StrColName(1) = "YarnName" : StrColName(2) = "ItemType" : StrColName(3) = "TypeId" : StrColName(4) = "ContentId" : StrColName(5) = "Content" : StrColName(6) = "Counts" : StrColName(7) = "Color" : StrColName(8) = "Rate" : StrColName(9) = "OpStock" : StrColName(10) = "StockQty" : StrColName(11) = "Active" : StrColName(12) = "Unit" : StrColName(13) = "SecUnit" : StrColName(14) = "ItemCode" : StrColName(15) = "UserCode"
        StrColCap(0) = "YarnId" : StrColCap(1) = "YarnName" : StrColCap(2) = "ItemType" : StrColCap(3) = "TypeId" : StrColCap(4) = "ContentId" : StrColCap(5) = "Content" : StrColCap(6) = "Counts" : StrColCap(7) = "Color" : StrColCap(8) = "Rate" : StrColCap(9) = "OpStock" : StrColCap(10) = "StockQty" : StrColCap(11) = "Active" : StrColCap(12) = "Unit" : StrColCap(13) = "SecUnit" : StrColCap(14) = "ItemCode" : StrColCap(15) = "UserCode"
        StrColWidth(0) = 0 : StrColWidth(1) = 380
        ' StockQty and Active are selected here but are not copied into the result further down.
        HelpQry = " Select YarnId,Yarnname,ItemType,TypeId,ContentId,Content,Counts, " & _
                  " Color,Rate,OpStock,StockQTy,Active,Unit,secUnit," & _
                  " ItemCode,UserCode from YarnMst where 1=1"
        If strCond <> "" Then
            HelpQry = HelpQry & strCond
        End If
        HelpQry = HelpQry & " Order by YarnName"
        Dim Ret As YarnDetailsType
        Dim objHelp As frmHelp : objHelp = New frmHelp
        If objHelp.PopulateControls(1, "Yarn Details Help", 1, "", True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            ' Only the first row of HelpDT is copied; when it has no rows, Ret is returned with
            ' nothing assigned.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.YarnId = HelpDT.Rows(0).Item("Yarnid")
                Ret.Yarnname = HelpDT.Rows(0).Item("YarnNAme")
                Ret.ItemType = HelpDT.Rows(0).Item("ItemType")
                Ret.TypeId = HelpDT.Rows(0).Item("TypeId")
                Ret.ContentId = HelpDT.Rows(0).Item("ContentId")
                Ret.Content = HelpDT.Rows(0).Item("Content")
                Ret.Counts = HelpDT.Rows(0).Item("Counts")
                Ret.Color = HelpDT.Rows(0).Item("Color") & ""
                Ret.Rate = HelpDT.Rows(0).Item("Rate")
                ' OpStock is assigned directly rather than through Val, so a DBNull value throws
                ' and is handled by the Catch.
                Ret.OpStock = HelpDT.Rows(0).Item("OpStock")
                Ret.Unit = HelpDT.Rows(0).Item("Unit")
                Ret.secUnit = HelpDT.Rows(0).Item("SecUnit") & ""
                Ret.ItemCode = HelpDT.Rows(0).Item("ItemCode")
                Ret.USerCode = HelpDT.Rows(0).Item("USerCode") & ""

            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Looks up buyer order comments; StrDefText is trimmed and passed to PopulateControls, and the
    ''' query takes no extra condition.
    ''' </summary>
    Public Function BuyerCmnt(Optional ByVal StrDefText As String = "") As BuyerCmntType
        ReDim StrColName(6), StrColCap(6), StrColWidth(6)
        StrColName(0) = "CommentNo" : StrColName(1) = "CommentDt" : StrColName(2) = "Refer" : StrColName(3) = "OrderNo" : StrColName(4) = "Style" : StrColName(5) = "ArtNo" : StrColName(6) = "Type"
        StrColCap(0) = "Comment No" : StrColCap(1) = "Comment Date" : StrColCap(2) = "Reference" : StrColCap(3) = "Order No" : StrColCap(4) = "Style" : StrColCap(5) = "Art No" : StrColCap(6) = "Type"
        StrColWidth(0) = 50 : StrColWidth(1) = 80 : StrColWidth(2) = 140 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 80 : StrColWidth(6) = 80
        ' Style 103 formats CommentDt as day/month/year text of ten characters. The CASE maps S, R
        ' and E to words, and any other code, including null, becomes 'General'.
        HelpQry = " Select CommentNo,Convert(Varchar(10),CommentDt,103)as CommentDt,Refer,OrderNo,Style,ArtNo,(Case When Type='S' then 'Sample' " & _
                  " When Type='R' then 'Regular' When Type='E' then 'Enquiry' Else 'General' End)as Type" & _
                  " From tblCommentHdr Order by CommentNo"
        Dim Ret As BuyerCmntType
        Dim objHelp As frmHelp : objHelp = New frmHelp
        If objHelp.PopulateControls(0, "BuyerOrder Comments Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            ' Type is copied as the mapped word produced by the CASE, not as the stored one-letter
            ' code.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.CommentNo = HelpDT.Rows(0).Item("CommentNo")
                Ret.CommentDt = HelpDT.Rows(0).Item("CommentDt")
                Ret.Refer = HelpDT.Rows(0).Item("Refer") & ""
                Ret.OrderNo = HelpDT.Rows(0).Item("OrderNo") & ""
                Ret.Style = HelpDT.Rows(0).Item("Style") & ""
                Ret.ArtNo = HelpDT.Rows(0).Item("ArtNo") & ""
                Ret.Type = HelpDT.Rows(0).Item("Type")
            End If
        Catch ex As Exception
            Ret.Ret = False
            ' Unlike the other lookups, only ex.Message is shown, not the full exception text.
            MsgBox(ex.Message)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Looks up regular trim issues, where H.Type is 'R'; StrCond is inserted into the Where clause
    ''' without a check, so an empty string simply adds nothing.
    ''' </summary>
    Public Function TrimRegIssueHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        ReDim StrColName(7), StrColCap(7), StrColWidth(7)
        StrColName(0) = "IssuesNo" : StrColName(1) = "IssueNo" : StrColName(2) = "IssueDt" : StrColName(3) = "AccName" : StrColName(4) = "UnitId" : StrColName(5) = "W.WoNo" : StrColName(6) = "PuPose"

        StrColCap(0) = "IssueNo" : StrColCap(1) = "IssueNo" : StrColCap(2) = "IssueDt" : StrColCap(3) = "Unit" : StrColCap(4) = "Unit Id" : StrColCap(5) = "Work Order No" : StrColCap(6) = "Remarks"
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 50 : StrColWidth(6) = 100

        ' Joining the detail table FD produces one row per detail line, and Distinct collapses
        ' these back to one row per header.
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo, H.IssueDt, G.AccName, H.UnitId, W.WoNo, PuPose " & _
                  " From tblWoHdr W, tblTrimIssueHdr H, tblGenMst G, tblOrderDtl O,tblTrimIssueDtl FD " & _
                  " Where W.WoNo = H.WoNo And H.UnitId = G.AccId And Fd.IssueNo=H.IssueNo and  W.OrderId = O.OrderId And H.Type = 'R' " & StrCond & _
                  " Order By H.IssueNo Desc "
        Dim Ret As FabIssType
        Dim objHelp As frmHelp : objHelp = New frmHelp
        ' DefText is trimmed before it is passed to PopulateControls.
        If objHelp.PopulateControls(0, "Trim Issues Help", 1, Trim(DefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' IssuesNo and IssueNo are both read through Val, so the result holds numbers even
                ' if the columns come back as text.
                Ret.IssueSNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                Ret.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                Ret.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                Ret.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                ' WoNo is read by position 5, the sixth column of the select list, so reordering
                ' the select list changes which value lands in WONO.
                Ret.WONO = Val(HelpDT.Rows(0).Item(5))
                Ret.Unit = Trim(HelpDT.Rows(0).Item("AccName"))
                ' AccName from tblGenMst becomes the Unit field, and the PuPose column becomes
                ' Remarks, with nulls turned into empty text.
                Ret.Remarks = Trim(HelpDT.Rows(0).Item("Pupose") & "")
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Looks up cost amendments in CostAmendHdr; both parameters are optional and default to empty
    ''' strings.
    ''' </summary>
    Public Function AmendmentHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Amendtype
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "AmendNo" : StrColName(1) = "AmendDt" : StrColName(2) = "Buyer" : StrColName(3) = "Style" : StrColName(4) = "Garment" : StrColName(5) = "EnqRef" : StrColName(6) = "ArrivedPrice" : StrColName(7) = "OrderNo" : StrColName(8) = "Company" : StrColName(9) = "CompanyId" : StrColName(10) = "BuyerID" : StrColName(11) = "CostNo" : StrColName(12) = "CostDt"
        StrColCap(0) = "AmendNo" : StrColCap(1) = "AmendDt" : StrColCap(2) = "Buyer" : StrColCap(3) = "Style" : StrColCap(4) = "Garment" : StrColCap(5) = "Reference" : StrColCap(6) = "FOB" : StrColCap(7) = "OrderNo" : StrColCap(8) = "Company" : StrColCap(9) = "CompanyId" : StrColCap(10) = "BuyerID" : StrColCap(11) = "CostNo" : StrColCap(12) = "CostDt"
        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 80 : StrColWidth(7) = 50
        StrColWidth(8) = 80 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0
        ' Both dates are converted to day/month/year text with style 103, so the result receives
        ' strings rather than date values.
        HelpQry = "Select AmendNo,Convert(Varchar(10),AmendDt,103) as AmendDt,Buyer,Style,Garment,EnqRef,ArrivedPrice,OrderNo,Company,CompanyId,BuyerID,CostNo,convert(varchar(10),CostDt,103) as CostDt From CostAmendHdr"
        ' The Where clause is added only when StrCond is non-empty, and StrCond must start with a
        ' conjunction, for example " And CompanyId=2".
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & " Where 1=1 " & StrCond
        End If
        ' Rows are listed by CostNo descending, so the highest cost numbers come first.
        HelpQry = HelpQry & " Order by Costno desc"
        Dim Ret As Amendtype
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.AmendNo = HelpDT.Rows(0).Item("AmendNo")
                Ret.AmendDt = HelpDT.Rows(0).Item("AmendDt")
                Ret.CostNo = HelpDT.Rows(0).Item("CostNo")
                Ret.CostDt = HelpDT.Rows(0).Item("CostDt")
                Ret.Buyer = HelpDT.Rows(0).Item("Buyer")
                Ret.Style = HelpDT.Rows(0).Item("Style") & ""
                Ret.Garment = HelpDT.Rows(0).Item("Garment") & ""
                Ret.Reference = HelpDT.Rows(0).Item("EnqRef") & ""
                Ret.Fob = HelpDT.Rows(0).Item("ArrivedPrice")
                Ret.OrderNo = HelpDT.Rows(0).Item("OrderNo") & ""
                Ret.Company = HelpDT.Rows(0).Item("Company")
                Ret.CompanyId = HelpDT.Rows(0).Item("CompanyId")
                ' BuyerID goes through Val, while CompanyId is assigned directly and throws if it
                ' is null.
                Ret.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
            End If
        Catch ex As Exception
            Ret.Ret = False
            ' The full exception text is shown in an information box captioned "Costing Help".
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Looks up post costings joined to QryBookedOrders on OrderID; StrCond is appended to a Where
    ''' clause that already exists.
    ''' </summary>
    Public Function PostCostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Costtype

        ' The arrays are sized for thirteen entries, but only indexes 0 to 10 are filled below,
        ' matching the eleven selected columns.
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "PCostNo" : StrColName(1) = "CostDt" : StrColName(2) = "IPoNo" : StrColName(3) = "OrderNo" : StrColName(4) = "Style" : StrColName(5) = "company" : StrColName(6) = "CompanyID" : StrColName(7) = "Buyer" : StrColName(8) = "BuyerID" : StrColName(9) = "ExRate" : StrColName(10) = "OrderID"
        StrColCap(0) = "CostNo" : StrColCap(1) = "CostDt" : StrColCap(2) = "IPONO" : StrColCap(3) = "OrderNo" : StrColCap(4) = "Style" : StrColCap(5) = "Company" : StrColCap(6) = "CompanyID" : StrColCap(7) = "Buyer" : StrColCap(8) = "BuyerID" : StrColCap(9) = "ExRate" : StrColCap(10) = "OrderID"
        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 80 : StrColWidth(7) = 50
        StrColWidth(8) = 80 : StrColWidth(9) = 0 : StrColWidth(10) = 0

        ' The join condition already opens the Where clause, so any StrCond must begin with "And"
        ' or another conjunction.
        HelpQry = " Select PcostNo,convert(Varchar(10),CostDt,103) as CostDT,O.IPONO, " & _
            " O.OrderNo, O.Style, O.company, O.companyID, O.Buyer, O.BuyerID, P.ExRate,O.ORderID " & _
            " from tblPostCosthdr P,QryBookedOrders O " & _
            " Where O.ORderID = P.OrderID "

        ' A space is added before StrCond so the text does not run into the join condition.
        If Len(StrCond) > 0 Then HelpQry = HelpQry & " " & StrCond
        HelpQry = HelpQry & " Order by PcostNo Desc"

        Dim Ret As Costtype
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.CostNo = HelpDT.Rows(0).Item("PCostNo")
                Ret.CostDt = HelpDT.Rows(0).Item("CostDt")
                ' IPONO, companyID, BuyerID, ExRate and OrderID go through Val, so non-numeric
                ' text becomes 0 instead of raising an error.
                Ret.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                Ret.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo") & "")
                Ret.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                ' Company and Buyer are trimmed without `& ""`, so a null in either column throws
                ' and the Catch reports it.
                Ret.Company = Trim(HelpDT.Rows(0).Item("company"))
                Ret.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                Ret.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                Ret.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                Ret.ExRate = Val(HelpDT.Rows(0).Item("ExRate"))
                Ret.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
        Return Ret
    End Function

End Class

End Namespace
