' Lookup helpers that each define a grid of columns, build a SQL query, open the frmHelp picker
' and turn the first row left in HelpDT into a typed result. Every function follows the same
' order: size and fill the shared StrColName, StrColCap and StrColWidth arrays, set the shared
' HelpQry text, create frmHelp and call PopulateControls, show the dialog only when that returns
' True, dispose the form, then read HelpDT. These arrays, HelpQry and HelpDT are shared rather
' than passed, so one lookup must finish before the next one starts. Ret in each result is set
' True only once a row has been read from HelpDT.
Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "Structure" 

    ''' <summary>
    ''' Looks up yarn issues and joins them to the general master to get the factory name. StrCond
    ''' is appended straight after the join condition, so it must begin with its own " And ...". For
    ''' example, " And YH.Factory_Id=4" gives "where YH.Factory_Id=G.AccId And YH.Factory_Id=4".
    ''' </summary>
    Function Yarn_IssueNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As Yarn_IssueNoType

        ' ReDim without Preserve discards whatever a previous lookup left in the shared arrays, so
        ' each lookup starts with fresh column lists.
        ReDim StrColName(7), StrColCap(7), StrColWidth(7)

        ' These names must match the column aliases produced by HelpQry below.
        StrColName(0) = "Yarn_Issue_Id"
        StrColName(1) = "Yarn_Issue_No"
        StrColName(2) = "Yarn_Issue_Date"
        StrColName(3) = "Factoryid"
        StrColName(4) = "Factory"
        StrColName(5) = "Receiver_Name"


        StrColCap(0) = "Issue ID"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "Factoryid"
        StrColCap(4) = "Factory"
        StrColCap(5) = "Receiver Name"

        ' The ids get width 0 but stay in the select list, so their values still come back in
        ' HelpDT for the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 80

        ' Convert style 103 renders the date as dd/mm/yyyy text, so Yarn_Issue_Date comes back as
        ' a string and not as a date. Rows are ordered newest id first.
        HelpQry = " select YH.Yarn_Issue_Id,YH.Yarn_Issue_No,Convert(varchar(10),YH.Yarn_Issue_Date,103) as Yarn_Issue_Date," & _
                  "AccId as Factoryid,  AccName as Factory,YH.Receiver_Name From tblYarnIssueHdr YH,tblGenMst G where YH.Factory_Id=G.AccId " & StrCond & _
                  " Order by YH.Yarn_Issue_Id  Desc "

        Dim h As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read below in
        ' either case.
        If h.PopulateControls(1, "Issue No Help", 1, Trim(StrDefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            ' Columns are read by position here, so the select order Id, No, Date, Factoryid,
            ' Factory, Receiver_Name must stay aligned with Item(0) through Item(5).
            If HelpDT.Rows.Count <> 0 Then
                Yarn_IssueNoHelp.Ret = True
                Yarn_IssueNoHelp.Yarn_Issue_Id = Val(HelpDT.Rows(0).Item(0))
                ' Val turns the issue number into a number and drops leading zeros, so "00125"
                ' becomes 125. Text that does not start with digits gives 0.
                Yarn_IssueNoHelp.Yarn_IssueNo = Val(HelpDT.Rows(0).Item(1))
                Yarn_IssueNoHelp.Yarn_Issue_Date = Trim(HelpDT.Rows(0).Item(2))
                Yarn_IssueNoHelp.Factory_Id = Val(HelpDT.Rows(0).Item(3))
                Yarn_IssueNoHelp.Factory = Trim(HelpDT.Rows(0).Item(4))
                ' DBNull.ToString returns an empty string, so a null receiver name becomes empty
                ' text. The other Trim calls take the raw value.
                Yarn_IssueNoHelp.Receiver_Name = Trim(HelpDT.Rows(0).Item(5).ToString)
            Else
                Yarn_IssueNoHelp.Ret = False
            End If
        Catch err As Exception : Yarn_IssueNoHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up yarn stock transfer requests. The caller supplies the dialog title through
    ''' StrDefHelpName and an extra filter through StrCond.
    ''' </summary>
    Function YarnStockTransferRequest_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As YarnStockTransferRequest_Type
        ' Only indexes 0 through 9 are filled, giving ten columns.
        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        StrColName(0) = "Yarn_Stock_Request_Id" : StrColName(1) = "Yarn_Stock_RequestNo" : StrColName(2) = "Yarn_Stock_RequestDate" : StrColName(3) = "StyleRef" : StrColName(4) = "Purpose" : StrColName(5) = "Remarks" : StrColName(6) = "CompanyId"
        StrColName(7) = "Company" : StrColName(8) = "UserId" : StrColName(9) = "UserName"
        StrColCap(0) = "Request Id" : StrColCap(1) = "Request No" : StrColCap(2) = "Request Date" : StrColCap(3) = "Style" : StrColCap(4) = "Purpose" : StrColCap(5) = "Remarks" : StrColCap(6) = "CompanyId"
        StrColCap(7) = "Company" : StrColCap(8) = "UserId" : StrColCap(9) = "UserName"
        ' Only request no, date, style, purpose and remarks get a nonzero width. The id, company
        ' and user fields are fetched at width 0 so they can fill the result.
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 80 : StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 0
        StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0

        ' The join to tblYarnStockRequestdtl repeats each header once per detail line and keeps
        ' only requests that have at least one detail. Distinct collapses the repeats back to one
        ' row per request. "Where 1=1" lets StrCond be empty or start with " And". Every condition
        ' is ANDed, so placing StrCond before the joins does not change which rows are kept. The
        ' user is joined on Request_to_UserId, so UserName is the user the request is addressed
        ' to.
        HelpQry = " Select distinct tblYarnStockRequestHdr.Yarn_Stock_Request_Id,tblYarnStockRequestHdr.Yarn_Stock_RequestNo, Convert(Varchar(10),tblYarnStockRequestHdr.Yarn_Stock_RequestDate,103) as Yarn_Stock_RequestDate," &
                    "tblYarnStockRequestHdr.StyleRef, tblYarnStockRequestHdr.Purpose,tblYarnStockRequestHdr.Remarks,tblCompanyMst.CompanyId,tblCompanyMst.Company,tblUserMst.UserId,tblUserMst.UserName" &
                    " From tblYarnStockRequestHdr,tblCompanyMst,tblUserMst , tblYarnStockRequestdtl " &
                    " Where 1=1 " & StrCond & " And tblCompanyMst.CompanyId = tblYarnStockRequestHdr.CompanyId " &
                     "  and tblUserMst.UserId=tblYarnStockRequestHdr.Request_to_UserId and tblYarnStockRequestdtl.Yarn_Stock_Request_Id = tblYarnStockRequestHdr.Yarn_Stock_Request_Id" &
                    " order by tblYarnStockRequestHdr.Yarn_Stock_Request_Id desc"
        Dim h As New frmHelp
        If h.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnStockTransferRequest_Help.Ret = True
                ' Columns are read by name here, so the select list may be reordered, but its
                ' aliases must not change.
                YarnStockTransferRequest_Help.Yarn_Stock_Request_Id = Val(HelpDT.Rows(0).Item("Yarn_Stock_Request_Id"))
                YarnStockTransferRequest_Help.Yarn_Stock_RequestNo = Val(HelpDT.Rows(0).Item("Yarn_Stock_RequestNo"))
                YarnStockTransferRequest_Help.Yarn_Stock_RequestDate = Trim(HelpDT.Rows(0).Item("Yarn_Stock_RequestDate"))
                ' StyleRef, Purpose and Remarks go through ToString, so nulls come back as empty
                ' text. Company and UserName take the raw value.
                YarnStockTransferRequest_Help.StyleRef = Trim(HelpDT.Rows(0).Item("StyleRef").ToString)
                YarnStockTransferRequest_Help.Purpose = Trim(HelpDT.Rows(0).Item("Purpose").ToString)
                YarnStockTransferRequest_Help.Remarks = Trim(HelpDT.Rows(0).Item("Remarks").ToString)
                YarnStockTransferRequest_Help.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                YarnStockTransferRequest_Help.Company = Trim(HelpDT.Rows(0).Item("Company"))
                YarnStockTransferRequest_Help.UserId = Val(HelpDT.Rows(0).Item("UserId"))
                YarnStockTransferRequest_Help.UserName = Trim(HelpDT.Rows(0).Item("UserName"))

            Else
                YarnStockTransferRequest_Help.Ret = False
            End If
        Catch err As Exception
            ' Fields assigned before the exception keep their values. Ret becomes False and the
            ' full exception text is shown to the user.
            YarnStockTransferRequest_Help.Ret = False
            MsgBox(err.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up buyers from the table or view named by StrTblName, which is inserted as-is into
    ''' FROM and must provide BuyerId and Buyer columns. Only the buyer fields of the shared
    ''' IPONoType result are filled.
    ''' </summary>
    Function BuyerHelpRet(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "BuyerId" : StrColName(1) = "Buyer"

        StrColCap(0) = "BuyerId" : StrColCap(1) = "Buyer"

        StrColWidth(0) = 0 : StrColWidth(1) = 420

        ' Distinct returns one row per BuyerId and Buyer pair, with the highest BuyerId first.
        HelpQry = " Select Distinct BuyerId,Buyer  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by BuyerId Desc "

        Dim h As New frmHelp
        If h.PopulateControls(1, "Buyer Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            ' There is no Else branch here, so Ret is assigned only on this line or in the Catch.
            If HelpDT.Rows.Count <> 0 Then
                BuyerHelpRet.Ret = True
                BuyerHelpRet.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                BuyerHelpRet.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
            End If
        Catch err As Exception : BuyerHelpRet.Ret = False : MsgBox(err.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up IPO numbers with their style from the caller's table. Unlike the buyer id, IpoNo is
    ''' given a visible width of 100.
    ''' </summary>
    Function IPONOHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType

        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "IpoNo" : StrColName(1) = "Style"

        StrColCap(0) = "IpoNo" : StrColCap(1) = "Style"

        StrColWidth(0) = 100 : StrColWidth(1) = 420

        HelpQry = " Select Distinct IpoNo,Style  from " & StrTblName & " Where 1=1  " & StrCond & " Order by IpoNo Desc "

        Dim h As New frmHelp
        If h.PopulateControls(0, "IPoNo Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelp.Ret = True
                ' Val makes IpoNo numeric. Style goes through ToString, so a null style becomes
                ' empty text.
                IPONOHelp.IpoNo = Val(HelpDT.Rows(0).Item("IpoNo"))
                IPONOHelp.Style = Trim(HelpDT.Rows(0).Item("Style").ToString)
            End If
        Catch err As Exception : IPONOHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up suppliers from the caller's table. VendorId gets width 100 here, though the PO
    ''' lookups below give it width 0.
    ''' </summary>
    Function SupplierHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType

        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "VendorId" : StrColName(1) = "Supplier"

        StrColCap(0) = "VendorId" : StrColCap(1) = "Supplier"

        StrColWidth(0) = 100 : StrColWidth(1) = 420

        HelpQry = " Select Distinct VendorId,Supplier  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by VendorId Desc "

        Dim h As New frmHelp
        If h.PopulateControls(0, "Supplier Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                SupplierHelp.Ret = True
                SupplierHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                SupplierHelp.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch err As Exception : SupplierHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up trim purchase orders from a single caller-named source that already carries
    ''' company, buyer, IPO, style and supplier columns for each PO.
    ''' </summary>
    Function PoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)

        StrColName(0) = "TrimPoId" : StrColName(1) = "TrimPoNo" : StrColName(2) = "CompanyId" : StrColName(3) = "Company" : StrColName(4) = "BuyerID" : StrColName(5) = "Buyer"
        StrColName(6) = "IpoNo" : StrColName(7) = "Style" : StrColName(8) = "VendorId" : StrColName(9) = "Supplier"


        StrColCap(0) = "TrimPoId" : StrColCap(1) = "TrimPoNo" : StrColCap(2) = "CompanyId" : StrColCap(3) = "Company" : StrColCap(4) = "BuyerID" : StrColCap(5) = "Buyer"
        StrColCap(6) = "IpoNo" : StrColCap(7) = "Style" : StrColCap(8) = "VendorId" : StrColCap(9) = "Supplier"


        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 100
        StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 100

        ' Distinct applies to all ten columns together. A PO linked to two styles therefore
        ' appears twice, once per style, and the picked row decides which style is returned.
        HelpQry = " Select Distinct TrimPoId,TrimPoNo,CompanyId,Company,BuyerID,Buyer,IpoNo,Style,VendorId,Supplier  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by TrimPoId Desc "

        Dim h As New frmHelp
        If h.PopulateControls(1, "Trim PoNo Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                PoNoHelp.Ret = True
                ' Only the row the user picked, the first row of HelpDT, is read. The ids and
                ' numbers go through Val, and the names go through Trim.
                PoNoHelp.TrimPoId = Val(HelpDT.Rows(0).Item("TrimPoId"))
                PoNoHelp.TrimPoNo = Val(HelpDT.Rows(0).Item("TrimPoNo"))
                PoNoHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                PoNoHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                PoNoHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                PoNoHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                PoNoHelp.IpoNo = Val(HelpDT.Rows(0).Item("IpoNo"))
                PoNoHelp.Style = Trim(HelpDT.Rows(0).Item("Style").ToString)
                PoNoHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                PoNoHelp.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch err As Exception : PoNoHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up item descriptions as a single text column in reverse text order. Only ItemDesc of
    ''' the result is filled.
    ''' </summary>
    Function ItemDescHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType

        ReDim StrColName(1), StrColCap(1), StrColWidth(1)

        StrColName(0) = "ItemDesc"
        StrColCap(0) = "ItemDesc"
        StrColWidth(0) = 520

        HelpQry = " Select Distinct ItemDesc  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by ItemDesc Desc "

        Dim h As New frmHelp
        If h.PopulateControls(0, "Item Description Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ItemDescHelp.Ret = True
                ' Trim takes the raw column value here, without ToString.
                ItemDescHelp.ItemDesc = Trim(HelpDT.Rows(0).Item("ItemDesc"))
            End If
        Catch err As Exception : ItemDescHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up finished fabric purchase orders. It mirrors PoNoHelp, with the FinFabricPoId and
    ''' FinFabricPoNo columns in place of the trim PO columns.
    ''' </summary>
    Function FabricPoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)

        StrColName(0) = "FinFabricPoId" : StrColName(1) = "FinFabricPoNo" : StrColName(2) = "CompanyId" : StrColName(3) = "Company" : StrColName(4) = "BuyerID" : StrColName(5) = "Buyer"
        StrColName(6) = "IpoNo" : StrColName(7) = "Style" : StrColName(8) = "VendorId" : StrColName(9) = "Supplier"


        StrColCap(0) = "FinFabricPoId" : StrColCap(1) = "FinFabricPoNo" : StrColCap(2) = "CompanyId" : StrColCap(3) = "Company" : StrColCap(4) = "BuyerID" : StrColCap(5) = "Buyer"
        StrColCap(6) = "IpoNo" : StrColCap(7) = "Style" : StrColCap(8) = "VendorId" : StrColCap(9) = "Supplier"


        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 100
        StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 100

        ' As in PoNoHelp, Distinct covers the whole column set, so one PO can appear once for each
        ' distinct buyer, IPO, style or supplier combination.
        HelpQry = " Select Distinct FinFabricPoId,FinFabricPoNo,CompanyId,Company,BuyerID,Buyer,IpoNo,Style,VendorId,Supplier  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by FinFabricPoId Desc "

        Dim h As New frmHelp
        If h.PopulateControls(0, "Fabric PoNo Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabricPoNoHelp.Ret = True
                ' The FinFabric fields go into the same shared IPONoType result as the trim PO
                ' fields, which stay unset here.
                FabricPoNoHelp.FinFabricPoId = Val(HelpDT.Rows(0).Item("FinFabricPoId"))
                FabricPoNoHelp.FinFabricPoNo = Val(HelpDT.Rows(0).Item("FinFabricPoNo"))
                FabricPoNoHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                FabricPoNoHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FabricPoNoHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                FabricPoNoHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FabricPoNoHelp.IpoNo = Val(HelpDT.Rows(0).Item("IpoNo"))
                FabricPoNoHelp.Style = Trim(HelpDT.Rows(0).Item("Style").ToString)
                FabricPoNoHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                FabricPoNoHelp.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch err As Exception : FabricPoNoHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Looks up yarn purchase orders with company and supplier only. There are no buyer, IPO or
    ''' style columns, so those result fields stay unset.
    ''' </summary>
    Function YarnPoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)

        StrColName(0) = "YarnPoId" : StrColName(1) = "YarnPoNo" : StrColName(2) = "CompanyId" : StrColName(3) = "Company" : StrColName(4) = "VendorId" : StrColName(5) = "Supplier"


        StrColCap(0) = "YarnPoId" : StrColCap(1) = "YarnPoNo" : StrColCap(2) = "CompanyId" : StrColCap(3) = "Company" : StrColCap(4) = "VendorId" : StrColCap(5) = "Supplier"

        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 100

        ' Rows are ordered newest YarnPoId first. StrCond follows "Where 1=1", so it may be empty
        ' or start with " And".
        HelpQry = " Select Distinct YarnPoId,YarnPoNo,CompanyId,Company,VendorId,Supplier  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by YarnPoId Desc "

        Dim h As New frmHelp
        If h.PopulateControls(0, "Yarn PoNo Help", 1, Trim(DefText)) = True Then h.ShowDialog()
        h.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnPoNoHelp.Ret = True
                ' Only the yarn PO, company and supplier fields are filled. Id and number values
                ' go through Val, so a non-numeric PO number gives 0.
                YarnPoNoHelp.YarnPoId = Val(HelpDT.Rows(0).Item("YarnPoId"))
                YarnPoNoHelp.YarnPoNo = Val(HelpDT.Rows(0).Item("YarnPoNo"))
                YarnPoNoHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                YarnPoNoHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                YarnPoNoHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                YarnPoNoHelp.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch err As Exception : YarnPoNoHelp.Ret = False : MsgBox(err.ToString)
        End Try

    End Function

#End Region
End Class

End Namespace
