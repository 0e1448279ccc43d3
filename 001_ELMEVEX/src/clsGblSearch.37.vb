' Two lookups let the user pick one record from a help dialog and return it as a typed result.
' Each one fills the class-level column arrays StrColName, StrColCap and StrColWidth and builds
' HelpQry before it creates frmHelp. After the dialog closes, it reads the first row of the shared
' HelpDT table into the result and sets Ret to True. The dialog is shown only when
' PopulateControls returns True, and it is disposed in every case.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
    Public Function TallyInvoiceHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEXTallyBillHeaderType
        ' The arrays are created again on each call, so names, captions and widths from an earlier
        ' lookup do not carry over. Columns with width 0 are still read back into the result.
        StrColName = New Object(69) {} : StrColCap = New Object(69) {} : StrColWidth = New Object(69) {}
        StrColName(0) = "InvId" : StrColName(1) = "InvNo" : StrColName(2) = "Bill_Date" : StrColName(3) = "CompanyId" : StrColName(4) = "Cusid" : StrColName(5) = "Name" : StrColName(6) = "VTYPE" : StrColName(7) = "NetAmount" : StrColName(8) = "Updated_In_Tally"
        StrColCap(0) = "InvId" : StrColCap(1) = "InvNo" : StrColCap(2) = "Bill_Date" : StrColCap(3) = "CompanyId" : StrColCap(4) = "Cusid" : StrColCap(5) = "Name" : StrColCap(6) = "VTYPE" : StrColCap(7) = "NetAmount" : StrColCap(8) = "Updated_In_Tally"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 100 : StrColWidth(6) = 50 : StrColWidth(7) = 100 : StrColWidth(8) = 0

        ' WHERE 1=1 lets StrCond be empty or be appended as is. For example, StrCond " AND
        ' CompanyId=2" gives "...WHERE 1=1 AND CompanyId=2 Order by Invid desc", so StrCond must
        ' start with a space.
        HelpQry = "SELECT Invid,InvNo,Bill_Date,CompanyId,Cusid,Name,VTYPE,NetAmount,Updated_In_Tally FROM TEMPVOUCHERTYPEREPORTHELP WHERE 1=1"
        HelpQry = HelpQry & StrCond
        If Orderby_Decending = True Then HelpQry = HelpQry & " Order by Invid desc" Else HelpQry = HelpQry & " Order by Invid"
        Dim RtnBillDet As ELMEVEXTallyBillHeaderType
        With New frmHelp
            If .PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) Then .ShowDialog()
            .Dispose()
        End With
        Try
            ' When HelpDT has no rows, the result is returned without Ret being set.
            If HelpDT.Rows.Count <> 0 Then
                With RtnBillDet
                    .Ret = True
                    .Bill_Id = Val(HelpDT.Rows(0).Item("Invid"))
                    ' Val keeps only leading digits, so an invoice number "12A" becomes 12 and
                    ' "A12" becomes 0.
                    .Bill_No = Val(HelpDT.Rows(0)("InvNo"))
                    .Bill_Date = Trim(HelpDT.Rows(0)("Bill_Date").ToString())
                    .Customer_Id = Val(HelpDT.Rows(0)("Cusid"))
                    .Customer_Name = Trim(HelpDT.Rows(0)("Name").ToString())
                    ' Unlike the ToString calls above, Trim on the raw value converts it to String
                    ' late, so a null VTYPE raises an error that the Catch below handles.
                    .Vtype = Trim(HelpDT.Rows(0)("VTYPE"))
                    .Comp_Id = Val(HelpDT.Rows(0)("CompanyId"))
                    .Net_Amount = Val(HelpDT.Rows(0)("NetAmount"))
                    .Updatedintally = Val(HelpDT.Rows(0)("Updated_In_Tally"))
                End With
            End If
        Catch ex As Exception
            ' After an error, Ret and any fields already assigned keep their values.
            MsgBox(ex.ToString())
        End Try
        Return RtnBillDet
    End Function
    Public Function EInvoice_Log_INVNo_help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As TBSEInvoice_Log_INVNo_helpType
        StrColName = New Object(69) {} : StrColCap = New Object(69) {} : StrColWidth = New Object(69) {}
        StrColName(0) = "INVID" : StrColName(1) = "INVNO" : StrColName(2) = "INVDATE" : StrColName(3) = "Company_id" : StrColName(4) = "Customer_Id" : StrColName(5) = "Customer_Name" : StrColName(6) = "RequestBy"
        StrColCap(0) = "INVID" : StrColCap(1) = "INVNO" : StrColCap(2) = "INVDATE" : StrColCap(3) = "Company_id" : StrColCap(4) = "Customer_Id" : StrColCap(5) = "Customer_Name" : StrColCap(6) = "RequestBy"
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 80 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 250 : StrColWidth(6) = 100

        ' Because of the left outer join, log rows with no matching customer still appear. Their
        ' CM.Customer_Id and Customer_Name are null. DISTINCT removes repeated log rows for the
        ' same invoice.
        HelpQry = "SELECT  distinct INVID,INVNO,INVDATE,TML.Company_id,CM.Customer_Id,Customer_Name,RequestBy FROM TEMPAPIRESPONSELOG as TML left outer join ELMEVEX_CUSTOMER_MST as CM on TML.Customer_Id =CM.Customer_Id WHERE 1=1  "
        HelpQry = HelpQry & StrCond
        If Orderby_Decending = True Then HelpQry = HelpQry & " Order by INVNO desc" Else HelpQry = HelpQry & " Order by INVNO"
        Dim EInvoice_LogNo_Help As TBSEInvoice_Log_INVNo_helpType
        With New frmHelp
            If .PopulateControls(1, " EInvoice Log INVNo help", 1, Trim(StrDefText), True) Then .ShowDialog()
            .Dispose()
        End With
        Try
            If HelpDT.Rows.Count <> 0 Then
                With EInvoice_LogNo_Help
                    .Ret = True
                    .INVID = Val(HelpDT.Rows(0).Item("INVID"))
                    .INVNO = Val(HelpDT.Rows(0).Item("INVNO"))
                    .INVDATE = Trim(HelpDT.Rows(0).Item("INVDATE"))
                    .Company_id = Val(HelpDT.Rows(0).Item("Company_id"))
                    .Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                    ' ToString turns a null name from the outer join into an empty string.
                    .Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name").ToString())
                    .RequestBy = Trim(HelpDT.Rows(0).Item("RequestBy"))
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            ' Ret is set back to False, so a read that fails partway reports that nothing was
            ' selected.
            EInvoice_LogNo_Help.Ret = False
        End Try
        Return EInvoice_LogNo_Help
    End Function
End Class
End Namespace
