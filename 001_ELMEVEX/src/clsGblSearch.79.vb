' Each function sets up a lookup over one kind of record, shows it in an frmHelp dialog and
' returns the chosen record as a structure. It first fills the shared arrays StrColName, StrColCap
' and StrColWidth, where index i in all three describes the same column, and builds the SQL text
' in HelpQry. Only then does it call PopulateControls and ShowDialog, and it reads HelpDT after
' the dialog closes, so that order must be kept. The caller's condition text is pasted into the
' WHERE clause as it stands. Ret becomes True only when HelpDT holds at least one row, and only
' the first row is ever read.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Math
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Returns the chosen BOM receipt with its work order, unit and issue fields. The intType
    ''' argument picks which issue header table supplies IssuesNo and IssueDt.
    ''' </summary>
    Public Function BomRecHelp(ByVal DefText As String, ByVal StrCond As String, ByVal intType As Integer) As BomRecType
        ' Ten slots are allocated, and indexes 0 to 8 are filled. Columns given a width of 0 here
        ' are UnitId, Issueno and Remarks.
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}
        StrColName(0) = "BomRecNo"
        StrColName(1) = "BomRecDt"
        StrColName(2) = "WONO"
        StrColName(3) = "Unit"
        StrColName(4) = "UnitId"
        StrColName(5) = "IssueSNo"
        StrColName(6) = "Issueno"
        StrColName(7) = "IssueDt"
        StrColName(8) = "Remarks"
        StrColCap(0) = "BomRecNo"
        StrColCap(1) = "BomRecDt"
        StrColCap(2) = "WONO"
        StrColCap(3) = "Unit"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "IssueNo"
        StrColCap(6) = "Issueno"
        StrColCap(7) = "IssueDt"
        StrColCap(8) = "Remarks"
        StrColWidth(0) = 50
        StrColWidth(1) = 100
        StrColWidth(2) = 60
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0

        ' When intType is 0 the query joins tblFabIssuehdr. Any other value joins tblTrimIssuehdr,
        ' which returns the same column names, so the read-back code below serves both.
        If intType = 0 Then
            ' Date style 103 turns BomRecDT into dd/mm/yyyy text, so BomRecDt comes back as a
            ' string. StrCond is appended after the last join condition and before ORDER BY, so it
            ' must be empty or start with " And ". Sorting on BomRecNo descending lists the
            ' highest numbers first.
            HelpQry = " Select BomRecNo,convert(varchar(10),BomRecDT,103) as BomRecDt,H.WoNo,G.AccName as Unit,G.accId as UnitID,I.IssuesNo,H.IssueNo,I.IssueDt,H.Remarks  from tblBomRecHdr H,tblWOHdr W,tblGenMst G,tblFabIssuehdr I,tblOrderDtl O  where W.UnitID=G.AccID And H.WONO=W.WONo And H.IssueNo=I.IssueNo And O.ORderID =W.OrderID " & StrCond & " Order by BomRecNo Desc"
        Else
            HelpQry = " Select BomRecNo,convert(varchar(10),BomRecDT,103) as BomRecDt,H.WoNo,G.AccName as Unit,G.accId as UnitID,I.IssuesNo,H.IssueNo,I.IssueDt,H.Remarks  from tblBomRecHdr H,tblWOHdr W,tblGenMst G,tblTrimIssuehdr I,tblOrderDtl O  where W.UnitID=G.AccID And H.WONO=W.WONo And H.IssueNo=I.IssueNo And O.ORderID =W.OrderID " & StrCond & " Order by BomRecNo Desc"
        End If
        With New frmHelp
            ' ShowDialog runs only when PopulateControls returns True. HelpDT is read either way.
            If .PopulateControls(0, "BOM Fabric Receipt Help", 1, Trim(DefText), True) = True Then .ShowDialog()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    BomRecHelp.ret = True
                    ' Val turns each numeric column into a number. Text that does not start with
                    ' digits yields 0.
                    BomRecHelp.BomRecNo = Val(HelpDT.Rows(0).Item("BomRecNo"))
                    BomRecHelp.IssuesNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                    BomRecHelp.IssueNo = Val(HelpDT.Rows(0).Item("IssueNo"))
                    BomRecHelp.BomRecDt = Trim(HelpDT.Rows(0).Item("BomRecDt"))
                    ' Concatenating "" turns a DBNull Remarks into an empty string before Trim.
                    ' Fields read without this, such as Unit, raise an exception on null and fall
                    ' into the Catch.
                    BomRecHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                    BomRecHelp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                    BomRecHelp.UnitId = Val(HelpDT.Rows(0).Item("UnitId"))
                    BomRecHelp.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                    BomRecHelp.WONO = Val(HelpDT.Rows(0).Item("WONO"))

                End If
            Catch ex As Exception
                ' Fields assigned before the failing column keep their values, but Ret is forced
                ' back to False.
                BomRecHelp.Ret = False
                MsgBox(ex.ToString)
            End Try
            ' Dispose sits after the Try block, so the form is released whether or not reading
            ' HelpDT failed.
            .Dispose()
        End With
    End Function
    ''' <summary>
    ''' Returns the chosen fabric issue with its receiving unit, company and reference fields.
    ''' </summary>
    Public Function GenFabIss(ByVal DefText As String, ByVal StrCond As String) As GenFabIssHelp
        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}
        StrColName(0) = "IssueSNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "Unit"
        StrColName(4) = "UnitId"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Remarks"
        StrColName(8) = "RefNo"
        StrColName(9) = "RefType"
        StrColName(10) = "WoNo"
        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "Unit"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "RefNo"
        StrColCap(9) = "RefType"
        StrColCap(10) = "woNo"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        ' H.ToUnit is exposed under the name UnitId, and Unit is that account's name from
        ' tblGenMst. StrCond must start with " And " because it follows the company join directly.
        HelpQry = " Select h.IssueSNo,H.IssueNo,Convert(varchar(10),H.IssueDt,103) as Issuedt, G.AccName as Unit,H.ToUnit as UnitId, C.Company,C.companyId,H.Remarks,H.RefNo,H.RefType,H.woNo  from tblFabIssuehdr H,tblCompanyMst C,tblGenMst G  Where H.ToUnit = G.AccID  And H.CompanyId=C.CompanyId " & StrCond & " Order by H.IssueNo Desc"
        With New frmHelp
            If .PopulateControls(0, "Fabric Issues Help", 1, Trim(DefText), True) = True Then .ShowDialog()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    GenFabIss.Ret = True
                    ' HelpDT's columns are looked up by name here, with IssuesNo the spelling read
                    ' back.
                    GenFabIss.issuesNo = Val(HelpDT.Rows(0).Item("IssuesNo"))
                    GenFabIss.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                    GenFabIss.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                    GenFabIss.wono = Val(HelpDT.Rows(0).Item("WoNo"))
                    GenFabIss.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                    GenFabIss.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                    GenFabIss.Company = Trim(HelpDT.Rows(0).Item("Company"))
                    GenFabIss.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                    GenFabIss.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                    ' A null RefNo becomes "" and Val of "" gives 0, so a missing reference reads
                    ' as 0 rather than failing.
                    GenFabIss.Refno = Val(HelpDT.Rows(0).Item("RefNo") & "")
                    GenFabIss.RefType = Trim(HelpDT.Rows(0).Item("RefType") & "")


                End If
            Catch ex As Exception
                GenFabIss.Ret = False
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With
    End Function
    ''' <summary>
    ''' Returns the chosen trim item. With intType 0, lngOrderId is matched against
    ''' tblTrimSpec.OrderID. With any other value it is matched against IPONO through tblOrderDtl.
    ''' </summary>
    Public Function TrimITemCodeFilter(ByVal intType As Integer, ByVal lngOrderId As Long, Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0) As TrimCodeType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "TrimID"
        StrColName(1) = "ItemType"
        StrColName(2) = "ItemDesc"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Trim Name"
        StrColCap(2) = "TrimDesc"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100

        If intType = 0 Then
            ' Distinct lists each trim once even when the order has several spec rows for it. Val
            ' keeps only a number in the SQL text. For example, lngOrderId 12 gives "S.OrderID =12
            ' And ...".
            HelpQry = " Select Distinct Q.TrimId as TrimId,Q.Type as ItemType,ItemDesc  from QryTrimMst Q,tblTrimSpec S Where S.OrderID =" & Val(lngOrderId) & " And Q.TrimID=s.TrimID " & strCond & ""
        Else
            ' Nothing separates the number from strCond here, so strCond must begin with a space.
            ' For example, 12 and " And Q.Type='X'" give "IPONO=12 And Q.Type='X'".
            HelpQry = " Select Distinct Q.TrimID as TrimId,Q.Type as ItemType,ItemDesc  from QryTrimMst Q,tblTrimSpec S,tblOrderDtl O  where S.OrderID = O.OrderID And Q.TrimID = s.TrimID And IPONO=" & Val(lngOrderId) & strCond
        End If
        With New frmHelp
            If .PopulateControls(1, "Item Help", 1, Trim(strDefText), True) = True Then .ShowDialog()
            Try
                If HelpDT.Rows.Count <> 0 Then

                    ' Ret is set to True only on this path.
                    TrimITemCodeFilter.Ret = True
                    TrimITemCodeFilter.TrimID = Val(HelpDT.Rows(0).Item("TrimId"))
                    TrimITemCodeFilter.TrimType = Trim(HelpDT.Rows(0).Item("ItemType"))
                    TrimITemCodeFilter.TrimDesc = Trim(HelpDT.Rows(0).Item("ItemDesc"))
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With
    End Function
    ''' <summary>
    ''' Returns the chosen invoice with its company, buyer, agent and consignee fields.
    ''' </summary>
    Public Function InvoiceHelp(ByVal DefText As String, ByVal StrCond As String) As LCType
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}
        StrColName(0) = "InvNO"
        StrColName(1) = "InvID"
        StrColName(2) = "InvDt"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyID"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerID"
        StrColName(7) = "AgentID"
        StrColName(8) = "Cons"
        StrColName(9) = "ConsID"


        StrColCap(0) = "InvNO"
        StrColCap(1) = "InvID"
        StrColCap(2) = "InvDt"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "AgentID"
        StrColCap(8) = "Consignee"
        StrColCap(9) = "ConsigneeID"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0


        ' tblBuyerMst is joined twice: as B through I.BuyerID for the buyer, and as CO through
        ' I.ConsigneeID for the consignee. Both names therefore come from the same master table
        ' under the aliases Buyer and Cons. Rows are sorted by InvID, highest first.
        HelpQry = " Select Distinct InvNo,InvID,Convert(varchar(10),InvDt,103) as InvDt,C.company,c.CompanyId,b.buyer,B.BuyerID,I.AgentID,Co.Buyer as Cons,Co.BuyerID as consID  from tblInvoicehdr I,tblCompanyMst C,tblBuyerMst B,tblBuyerMst CO  Where C.CompanyID=I.CompanyId And B.BuyerID=I.BuyerID And CO.BuyerID=I.ConsigneeID " & StrCond & " Order by InvID Desc"
        With New frmHelp
            If .PopulateControls(1, "Invoice Help", 1, Trim(DefText), True) = True Then .ShowDialog()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    InvoiceHelp.Ret = True
                    ' InvNo is kept as trimmed text rather than passed through Val, so any letters
                    ' in the number are preserved. InvID is the numeric key.
                    InvoiceHelp.InvNO = Trim(HelpDT.Rows(0).Item("InvNo"))
                    InvoiceHelp.InvDt = Trim(HelpDT.Rows(0).Item("InvDt"))
                    InvoiceHelp.InvId = Val(HelpDT.Rows(0).Item("InvID"))
                    InvoiceHelp.company = Trim(HelpDT.Rows(0).Item("Company"))
                    InvoiceHelp.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                    InvoiceHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                    InvoiceHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    InvoiceHelp.AgentId = Val(HelpDT.Rows(0).Item("AgentID"))
                    InvoiceHelp.Cons = Trim(HelpDT.Rows(0).Item("Cons"))
                    InvoiceHelp.ConsID = Val(HelpDT.Rows(0).Item("ConsID"))


                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With

    End Function
    ''' <summary>
    ''' Returns the chosen shipment with its invoice number, dates, company, buyer and remarks.
    ''' </summary>
    Public Function KShipHelp(ByVal DefText As String, ByVal StrCond As String) As KShipType
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}
        StrColName(0) = "Shipno"
        StrColName(1) = "InvNo"
        StrColName(2) = "InvDt"
        StrColName(3) = "EntryDt"
        StrColName(4) = "Remarks"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColCap(0) = "ShipNo"
        StrColCap(1) = "InvNo"
        StrColCap(2) = "InvDt"
        StrColCap(3) = "EntryDt"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Company"
        StrColCap(6) = "companyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        ' Both InvDt and EntryDt are converted to dd/mm/yyyy text with style 103. StrCond follows
        ' the buyer join, so it must be empty or start with " And ".
        HelpQry = " Select ShipNo,InvNo,convert(varchar(10),Invdt,103) as InvDt,convert(varchar(10),EntryDt,103) as EntryDt,S.remarks,C.company,C.CompanyID,B.Buyer,B.BuyerID  from tblShipmentMst S,tblCompanyMst c,tblBuyerMst B  Where C.CompanyID = S.CompanyId And B.BuyerID = s.BuyerID " & StrCond & " Order by ShipNo Desc"
        With New frmHelp
            If .PopulateControls(0, "Shipment Help", 1, Trim(DefText), True) = True Then .ShowDialog()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    KShipHelp.Ret = True
                    ' ShipNo is read by position rather than by name, so it must remain the first
                    ' column in the SELECT list.
                    KShipHelp.ShipNo = Val(HelpDT.Rows(0).Item(0))
                    KShipHelp.InvNo = Trim(HelpDT.Rows(0).Item("InvNo"))
                    KShipHelp.invDt = Trim(HelpDT.Rows(0).Item("InvDt"))
                    ' The name "EntryDT" differs only in case from the "EntryDt" alias, and
                    ' DataRow name lookup resolves it to that column.
                    KShipHelp.entryDt = Trim(HelpDT.Rows(0).Item("EntryDT"))
                    KShipHelp.company = Trim(HelpDT.Rows(0).Item("company"))
                    KShipHelp.CompanyId = Val(HelpDT.Rows(0).Item("companyId"))
                    KShipHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                    KShipHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    KShipHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")

                End If
            Catch ex As Exception
                ' Ret is forced to False when reading any column fails.
                KShipHelp.Ret = False
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With
    End Function


End Class
End Namespace
