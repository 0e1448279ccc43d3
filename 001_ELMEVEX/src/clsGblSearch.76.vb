' Three lookup routines, one each for fabric issues, grey fabric issues and trim issues, each
' build the column names, captions, widths and SQL text for a help dialog. They open frmHelp, then
' copy the first row of HelpDT into a new FabIssType. StrColName, StrColCap, StrColWidth, HelpQry
' and HelpDT are not declared in these routines. Each routine assigns the first four before the
' dialog is created and shown, and reads HelpDT only after the dialog is disposed, so that order
' must be kept. With Option Strict Off, the Object items read from HelpDT convert implicitly when
' passed to Trim and Val.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Looks up fabric issues by joining issue headers to work orders, units, booked orders and the
    ''' fabric detail tables. StrCond is pasted between the fixed join conditions and the Order by
    ''' clause with no separator, so a non-empty value must begin with a space and a connective such
    ''' as " And ..." to keep the SQL valid.
    ''' </summary>
    Public Function FabIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        ' Object(19) gives 20 slots, indices 0 to 19, one for each selected column. The arrays are
        ' rebuilt on every call, so no columns from a previous lookup remain.
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}
        ' Entry i of StrColName, StrColCap and StrColWidth describes the same column, and each
        ' name matches a column or alias produced by HelpQry below.
        StrColName(0) = "IssuesNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "WONO"
        StrColName(4) = "WODt"
        StrColName(5) = "Unit"
        StrColName(6) = "UnitId"
        StrColName(7) = "OrderNo"
        StrColName(8) = "Style"
        StrColName(9) = "ArtNo"
        StrColName(10) = "IPONO"
        StrColName(11) = "OrderID"
        StrColName(12) = "Company"
        StrColName(13) = "CompanyID"
        StrColName(14) = "Buyer"
        StrColName(15) = "BuyerId"
        StrColName(16) = "Deliver"
        StrColName(17) = "AccId"
        StrColName(18) = "Remarks"
        StrColName(19) = "Garment"

        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "WONO"
        StrColCap(4) = "WODt"
        StrColCap(5) = "Unit"
        StrColCap(6) = "UnitId"
        StrColCap(7) = "OrderNo"
        StrColCap(8) = "Style"
        StrColCap(9) = "ArtNo"
        StrColCap(10) = "IpoNO"
        StrColCap(11) = "OrderID"
        StrColCap(12) = "Company"
        StrColCap(13) = "CompanyID"
        StrColCap(14) = "Buyer"
        StrColCap(15) = "BuyerId"
        StrColCap(16) = "Deliver"
        StrColCap(17) = "AccId"
        StrColCap(18) = "Remarks"
        StrColCap(19) = "Garment"

        ' Indices 1, 11, 13, 15 and 17 (IssueNO, OrderID, CompanyID, BuyerId, AccId) get width 0.
        ' The other columns get 50 to 150.
        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 150
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 100

        ' Distinct is needed because joining tblBomFabricDtl and tblFabIssueDtl gives one row per
        ' matching fabric line, and an issue with three such lines would otherwise appear three
        ' times. Convert style 103 returns the dates as dd/mm/yyyy text, which is why IssueDt and
        ' WODt are later read with Trim and not as dates. Sorting by IssueNo Desc puts the highest
        ' issue number first.
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo,Convert(varchar(10),H.IssueDt,103) as Issuedt,H.WONO,Convert(Varchar(10),W.WODt,103) as WODt, " & _
                  " G.AccName as Unit,W.UnitID,Q.OrderNo,Q.Style,Q.ArtNo,Q.IPONO,Q.OrderID, " & _
                  " Q.Company,Q.companyId,Q.Buyer,Q.BuyerID,C.AccName as Deliver,C.AccID,H.Remarks,Q.Garment  " & _
                  " from  tblFabIssuehdr H,tblWoHdr W,tblGenMst G,QryBookedOrders Q,tblGenMst C,tblBomFabricDtl D,tblFabIssueDtl FD  " & _
                  " Where H.WONO = W.WONO And W.UnitID = G.AccID And Q.OrderId = W.OrderId  " & _
                  " And H.TOUnit=C.AccID And D.WOno=H.WONo And H.IssueNo=FD.IssueNo And D.FabID=Fd.FABID " & _
                  " And D.SPNo=FD.SpNo " & StrCond & _
                  " Order by H.IssueNo Desc"
        Dim FromFabIssType As New FabIssType
        Dim nfrmHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. In either case the form is
        ' disposed and HelpDT is still read below.
        If nfrmHelp.PopulateControls(0, "Fabric Issues Help", 1, Trim(DefText), True) = True Then
            nfrmHelp.ShowDialog()
        End If
        nfrmHelp.Dispose()
        Try
            ' Only row 0 is used. When HelpDT has no rows, the returned object keeps whatever Ret
            ' value FabIssType starts with.
            If HelpDT.Rows.Count <> 0 Then
                FromFabIssType.Ret = True
                ' Column lookup on a DataTable falls back to a case-insensitive match, so
                ' "issuesNo" finds the IssuesNo column. Val keeps the leading numeric part of the
                ' text, so "12A" gives 12 and "A12" gives 0.
                FromFabIssType.IssueSNo = Val(HelpDT.Rows(0).Item("issuesNo"))
                FromFabIssType.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                FromFabIssType.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                FromFabIssType.WONO = Val(HelpDT.Rows(0).Item("WONO"))
                FromFabIssType.WoDt = Trim(HelpDT.Rows(0).Item("WODt"))
                FromFabIssType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FromFabIssType.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                FromFabIssType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                ' Appending "" turns a DBNull Style, ArtNo or Remarks into an empty string before
                ' Trim. Fields without it, such as Unit or Company, raise a cast error on NULL,
                ' which ends in the Catch below.
                FromFabIssType.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                FromFabIssType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                FromFabIssType.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                FromFabIssType.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                FromFabIssType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FromFabIssType.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                FromFabIssType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FromFabIssType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                FromFabIssType.Deliver = Trim(HelpDT.Rows(0).Item("Deliver"))
                FromFabIssType.AccId = Val(HelpDT.Rows(0).Item("AccID"))
                FromFabIssType.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                FromFabIssType.Garment = Trim(HelpDT.Rows(0).Item("garment"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing line stay set on the returned object, and the
            ' full exception text is shown to the user.
            FromFabIssType.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return FromFabIssType
    End Function

    ''' <summary>
    ''' Looks up grey fabric issues, limited to headers with Type 'Y' and linked through fabric
    ''' purchase orders. The column set replaces WONO and WODt with PurNo, PONO and PODt, and it has
    ''' no Garment column.
    ''' </summary>
    Public Function GreyIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}
        StrColName(0) = "IssuesNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "PurNo"
        StrColName(4) = "PONO"
        StrColName(5) = "PODt"
        StrColName(6) = "Unit"
        StrColName(7) = "UnitId"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Style"
        StrColName(10) = "ArtNo"
        StrColName(11) = "IPONO"
        StrColName(12) = "OrderID"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Buyer"
        StrColName(16) = "BuyerId"
        StrColName(17) = "Deliver"
        StrColName(18) = "AccId"
        StrColName(19) = "Remarks"

        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "PurNo"
        StrColCap(4) = "PONO"
        StrColCap(5) = "PODt"
        StrColCap(6) = "Unit"
        StrColCap(7) = "UnitId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Style"
        StrColCap(10) = "ArtNo"
        StrColCap(11) = "IpoNO"
        StrColCap(12) = "OrderID"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "Buyer"
        StrColCap(16) = "BuyerId"
        StrColCap(17) = "Deliver"
        StrColCap(18) = "AccId"
        StrColCap(19) = "Remarks"

        ' Unlike FabIssHelp, index 0 (IssuesNo) is 100 wide here. The zero widths fall on IssueNO,
        ' OrderID, CompanyID, BuyerId and AccId.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 150
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 100
        StrColWidth(18) = 0
        StrColWidth(19) = 100

        ' OrderNo, Style, ArtNo and IPONO are selected unqualified, so they must exist in only one
        ' of the joined tables. Adding a table with a column of the same name would make the query
        ' ambiguous. The unit name comes from KPurchaseUnit via P.ToUnit, and that same ToUnit
        ' value is returned as UnitID.
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo,convert(varchar(10),H.IssueDt,103) as IssueDt,P.PurNo,H.PONO, " & _
                  " Convert(varchar(10),P.PoDT,103) as PODT,PG.unitName as unit,P.ToUnit As UnitID,OrderNo,Style,ArtNo,IPONO,P.OrderID, " & _
                  " q.Company,Q.CompanyID,Q.Buyer,Q.BuyerID, " & _
                  " IG.AccName as Deliver,IG.AccID as AccID,H.Remarks " & _
                  " from tblFabIssuehdr H,tblFabIssueDtl as PD,tblFabPurhdr P,QryBookedOrders Q,tblFabSPec S,tblFabPurDtl D, " & _
                  " KPurchaseUnit PG,tblGenMst IG " & _
                  " Where H.Type='Y' and P.PoNo=H.PONO  " & _
                  " And H.IssueNo=PD.IssueNo and PD.Fabid=D.Fabid and PD.Poslno=D.PoSlno and PG.TypeID=P.toUnit" & _
                  " And H.companyID=Q.CompanyID and H.ToUnit=IG.AccID" & _
                  " And D.PoNo=P.PoNo And D.spNo=s.SpNo And S.OrderID=Q.ORderID " & StrCond & _
                  " Order by H.IssueNo desc"
        Dim FromFabIssType As New FabIssType
        Dim nfrmHelp As New frmHelp
        ' Passes the same arguments as FabIssHelp except for the dialog title.
        If nfrmHelp.PopulateControls(0, "Grey Fabric Issues Help", 1, Trim(DefText), True) = True Then
            nfrmHelp.ShowDialog()
        End If
        nfrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FromFabIssType.Ret = True
                FromFabIssType.IssueSNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                FromFabIssType.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                FromFabIssType.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                ' PurNo is kept as trimmed text, while PONO goes through Val and so becomes
                ' numeric.
                FromFabIssType.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                FromFabIssType.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                FromFabIssType.PoDT = Trim(HelpDT.Rows(0).Item("PODt"))
                FromFabIssType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FromFabIssType.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                FromFabIssType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                FromFabIssType.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                FromFabIssType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                FromFabIssType.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                FromFabIssType.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                FromFabIssType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FromFabIssType.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                FromFabIssType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FromFabIssType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                FromFabIssType.Deliver = Trim(HelpDT.Rows(0).Item("Deliver"))
                FromFabIssType.AccId = Val(HelpDT.Rows(0).Item("AccID"))
                FromFabIssType.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
            End If
        Catch ex As Exception
            FromFabIssType.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return FromFabIssType
    End Function

    ''' <summary>
    ''' Looks up trim issues with Type 'P', joined through trim purchase headers, details and specs.
    ''' It reuses FabIssType and the "Grey Fabric Issues Help" title.
    ''' </summary>
    Public Function TrimGreyIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        ' The arrays still get 20 slots, but only indices 0 to 17 are filled, so slots 18 and 19
        ' stay Nothing.
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}
        StrColName(0) = "IssuesNo"

        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "PurNo"
        StrColName(4) = "PONO"
        StrColName(5) = "PODt"
        StrColName(6) = "Unit"
        StrColName(7) = "UnitId"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Style"
        StrColName(10) = "ArtNo"
        StrColName(11) = "IPONO"
        StrColName(12) = "OrderID"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Buyer"
        StrColName(16) = "BuyerId"
        ' "Pupose" differs from the query's PuPose only in case, and the caption for this column
        ' is "Remarks".
        StrColName(17) = "Pupose"

        StrColCap(0) = "IssueSNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "PurNo"
        StrColCap(4) = "PONO"
        StrColCap(5) = "PODt"
        StrColCap(6) = "Unit"
        StrColCap(7) = "UnitId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Style"
        StrColCap(10) = "ArtNo"
        StrColCap(11) = "IpoNO"
        StrColCap(12) = "OrderID"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "Buyer"
        StrColCap(16) = "BuyerId"
        StrColCap(17) = "Remarks"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 150
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 100


        ' IssuesNo and IssueNo are also unqualified here. They resolve only while the IssueNo
        ' names stay unique among the joined trim tables.
        HelpQry = " Select Distinct IssuesNo,IssueNo,convert(varchar(10),H.IssueDt,103) as IssueDt,P.Purno,H.PONO," & _
                  " Convert(varchar(10),P.PoDT,103) as PODT,IG.AccName as Unit,IG.AccID as UnitID, " & _
                  " OrderNo,Style,ArtNo,IPONO,P.OrderID, " & _
                  " Company,Q.CompanyID,Q.Buyer,Q.BuyerID, " & _
                  " H.PuPose " & _
                  " from tblTrimIssuehdr H,tblTrimPurhdr P,QryBookedOrders Q,tblTrimPurDtl PD,tblTrimSpec S, " & _
                  " tblGenMst IG" & _
                  " Where H.Type='P' and P.PoNo=H.PONO And P.PoNo=Pd.PoNo and PD.SpNo=S.SPNo And S.OrderID=Q.OrderID " & _
                  " And H.companyID=Q.CompanyID and H.UnitID=IG.AccID " & _
                  StrCond & _
                  " Order by IssueNo desc "

        Dim FromFabIssType As New FabIssType
        Dim nfrmHelp As New frmHelp
        ' The first argument is 1 here, where the other two routines pass 0.
        If nfrmHelp.PopulateControls(1, "Grey Fabric Issues Help", 1, Trim(DefText), True) = True Then
            nfrmHelp.ShowDialog()
        End If
        nfrmHelp.Dispose()
        Try

            If HelpDT.Rows.Count <> 0 Then
                FromFabIssType.Ret = True
                FromFabIssType.IssueSNo = Val(HelpDT.Rows(0).Item("issuesNo"))
                FromFabIssType.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                FromFabIssType.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                FromFabIssType.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                FromFabIssType.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                FromFabIssType.PoDT = Trim(HelpDT.Rows(0).Item("PODt"))
                FromFabIssType.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FromFabIssType.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                FromFabIssType.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                FromFabIssType.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                FromFabIssType.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                FromFabIssType.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                FromFabIssType.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                FromFabIssType.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FromFabIssType.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                FromFabIssType.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FromFabIssType.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                ' The PuPose column is stored in the Remarks field. Appending "" maps a NULL
                ' purpose to an empty string.
                FromFabIssType.Remarks = Trim(HelpDT.Rows(0).Item("PuPose") & "")
            End If
        Catch ex As Exception
            FromFabIssType.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return FromFabIssType
    End Function

End Class
End Namespace
