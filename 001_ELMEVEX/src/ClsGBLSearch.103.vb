' Opens lookup dialogs for CRM quotations and turns the row the user picks into an
' ELMEVEX_CRMQuotation. Each function first fills the class-level column arrays StrColName,
' StrColCap and StrColWidth and the query text HelpQry. It then builds frmHelp and shows the
' dialog only when PopulateControls returns True. After the form is disposed, the first row of
' HelpDT is read as the selection and copied field by field into the return value. Both functions
' write the same shared fields, so each call replaces whatever the previous lookup left there.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class clsGblSearch

    Public Function ELMEVEX_CRMQuotationHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CRMQuotation
        ' The three arrays are matched by index, so StrColName(n), StrColCap(n) and StrColWidth(n)
        ' describe the same column; New Object(33) creates slots 0 through 33.
        StrColName = New Object(33) {}
        StrColCap = New Object(33) {}
        StrColWidth = New Object(33) {}

        ' Entries follow the select list of HelpQry in order, one per returned column alias.
        StrColName(0) = "QUOTATION_NO"
        StrColName(1) = "QUOTATION_DATE"
        StrColName(2) = "ENQUIRY_ID"
        StrColName(3) = "COMPANY_ID"
        StrColName(4) = "BRANCH_ID"
        StrColName(5) = "CUSTOMER_NAME"
        StrColName(6) = "CONTACT_PERSON"
        StrColName(7) = "ADDRESS1"
        StrColName(8) = "ADDRESS2"
        StrColName(9) = "PINCODE"
        StrColName(10) = "CITY"
        StrColName(11) = "STATE_ID"
        StrColName(12) = "STATE_CODE"
        StrColName(13) = "STATE_NAME"
        StrColName(14) = "COUNTRY"
        StrColName(15) = "EMAIL_ID"
        StrColName(16) = "REMARKS"
        StrColName(17) = "DELIVERY_TERMS"
        StrColName(18) = "PAYMENT_TERMS"
        StrColName(19) = "PHONE"
        StrColName(20) = "MOBILE"
        StrColName(21) = "GROSS_AMOUNT"
        StrColName(22) = "DISC_AMOUNT"
        StrColName(23) = "GST_AMOUNT"
        StrColName(24) = "CESS_AMOUNT"
        StrColName(25) = "NET_AMOUNT"
        StrColName(26) = "QUOTATION_ID"
        StrColName(27) = "ENQUIRY_NO"
        StrColName(28) = "QUOTATION_STATUS"
        StrColName(29) = "FileType"
        StrColName(30) = "FileName"
        StrColName(31) = "Subjects"
        StrColName(32) = "Customer_Id"

        StrColCap(0) = "Quotation_No"
        StrColCap(1) = "Quotation_Date"
        StrColCap(2) = "ENQUIRY_ID"
        StrColCap(3) = "COMPANY_ID"
        StrColCap(4) = "BRANCH_ID"
        StrColCap(5) = "Customer_Name"
        StrColCap(6) = "Contact_No"
        StrColCap(7) = "ADDRESS1"
        StrColCap(8) = "ADDRESS2"
        StrColCap(9) = "PINCODE"
        StrColCap(10) = "CITY"
        StrColCap(11) = "STATE_ID"
        StrColCap(12) = "STATE_CODE"
        StrColCap(13) = "STATE_NAME"
        StrColCap(14) = "COUNTRY"
        StrColCap(15) = "EMAIL_ID"
        StrColCap(16) = "REMARKS"
        StrColCap(17) = "DELIVERY_TERMS"
        StrColCap(18) = "PAYMENT_TERMS"
        StrColCap(19) = "PHONE"
        StrColCap(20) = "MOBILE"
        StrColCap(21) = "GROSS_AMOUNT"
        StrColCap(22) = "DISC_AMOUNT"
        StrColCap(23) = "GST_AMOUNT"
        StrColCap(24) = "CESS_AMOUNT"
        StrColCap(25) = "NET_AMOUNT"
        StrColCap(26) = "QUOTATION_ID"
        StrColCap(27) = "ENQUIRY_NO"
        StrColCap(28) = "QUOTATION_STATUS"
        StrColCap(29) = "FileType"
        StrColCap(30) = "FileName"
        StrColCap(31) = "Subjects"
        StrColCap(32) = "Customer_Id"

        ' Among the widths set here, only indices 0, 1, 5, 6 and 19 are nonzero: number, date,
        ' customer name, contact person and phone.
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 220
        StrColWidth(6) = 150
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 100
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0

        ' Style 103 formats the date as dd/mm/yyyy text. Customer_Name comes from
        ' ELMEVEX_CUSTOMER_MST when CUSTOMER_ID is nonzero, and is empty if no master row matches;
        ' otherwise it comes from the header. A NULL CUSTOMER_ID makes the test unknown, so it
        ' also falls to the header name. Both joins are left joins, so a quotation without an
        ' enquiry still appears, with ENQUIRY_NO '0'. The "where 1=1" lets StrCond be appended
        ' without checking for an existing WHERE.
        HelpQry = "SELECT isnull(QUOTATION_NO,'') as Quotation_No ,Convert(varchar(10),QUOTATION_DATE,103) as Quotation_Date,isnull(PH.ENQUIRY_ID,'0') as ENQUIRY_ID,PH.COMPANY_ID,PH.BRANCH_ID,case when ph.CUSTOMER_ID <> 0 then isnull(cm.Customer_Name,'') else PH.CUSTOMER_NAME end as Customer_Name, PH.CONTACT_PERSON as CONTACT_PERSON,PH.ADDRESS1,PH.ADDRESS2,PH.PINCODE,PH.CITY,PH.STATE_ID,PH.STATE_CODE,PH.STATE_NAME,PH.COUNTRY,PH.EMAIL_ID,PH.REMARKS,PH.DELIVERY_TERMS,PH.PAYMENT_TERMS,PH.PHONE,PH.MOBILE,PH.GROSS_AMOUNT,PH.DISC_AMOUNT,PH.GST_AMOUNT,PH.CESS_AMOUNT,PH.NET_AMOUNT,QUOTATION_ID,isnull(EH.ENQUIRY_NO,'0') as ENQUIRY_NO,PH.QUOTATION_STATUS ,ph.FileType ,ph.FileName,ph.Subjects,ph.Customer_ID FROM ELMEVEX_CRM_QUOTATION_HEADER AS PH Left outer join ELMEVEX_CRM_ENQUIRY_HEADER EH on EH.ENQUIRY_ID=PH.ENQUIRY_ID  left outer join ELMEVEX_CUSTOMER_MST as cm on ph.CUSTOMER_ID=cm.Customer_Id where 1=1"
        ' StrCond is appended as raw SQL, so it must start with its own AND. For example, " and
        ' PH.BRANCH_ID=2" gives "... where 1=1 and PH.BRANCH_ID=2 Order by QUOTATION_ID Desc". An
        ' empty StrCond leaves every quotation in the list.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by QUOTATION_ID Desc"
        Dim objHelp As New frmHelp
        ' If PopulateControls returns anything but True, the dialog is skipped, yet HelpDT is
        ' still read below.
        If objHelp.PopulateControls(0, "CRM Quotation", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        ' Dispose runs whether or not the dialog was shown; the selection is taken from HelpDT,
        ' not from the form.
        objHelp.Dispose()
        Try
            ' An empty HelpDT falls through without touching Ret, so Ret becomes True only when a
            ' row was read.
            If HelpDT.Rows.Count = 0 Then

            Else
                ELMEVEX_CRMQuotationHelp.Ret = True
                ELMEVEX_CRMQuotationHelp.CRMQuotation_Id = Val(HelpDT.Rows(0).Item("QUOTATION_ID"))
                ' Val reads only leading numeric text and returns a Double. "123" gives 123, "Q12"
                ' gives 0, and the '' that isnull puts in place of a NULL QUOTATION_NO also gives
                ' 0.
                ELMEVEX_CRMQuotationHelp.CRMQuotation_No = Val(HelpDT.Rows(0).Item("QUOTATION_NO"))
                ELMEVEX_CRMQuotationHelp.DateQuotation = Trim(HelpDT.Rows(0).Item("QUOTATION_DATE"))
                ' ENQUIRY_ID and ENQUIRY_NO are wrapped in isnull(...,'0') in the query, so a
                ' quotation with no enquiry yields Enqid "0" and Enqno 0 instead of failing.
                ELMEVEX_CRMQuotationHelp.Enqid = Trim(HelpDT.Rows(0).Item("ENQUIRY_ID"))
                ELMEVEX_CRMQuotationHelp.Enqno = Val(HelpDT.Rows(0).Item("ENQUIRY_NO"))
                ELMEVEX_CRMQuotationHelp.COMPANY_ID = Val(HelpDT.Rows(0).Item("COMPANY_ID"))
                ELMEVEX_CRMQuotationHelp.Branch_Id = Val(HelpDT.Rows(0).Item("BRANCH_ID"))
                ' Trim throws on a DBNull value, so any column here that is not wrapped in isnull
                ' or read through ToString must never be NULL. Otherwise the Catch runs and Ret
                ' comes back False.
                ELMEVEX_CRMQuotationHelp.Customer_Name = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))
                ' ToString turns a DBNull into an empty string, so these nullable text columns
                ' come back as "" rather than throwing.
                ELMEVEX_CRMQuotationHelp.Conectperson = Trim(HelpDT.Rows(0).Item("CONTACT_PERSON").ToString)
                ELMEVEX_CRMQuotationHelp.Add1 = Trim(HelpDT.Rows(0).Item("ADDRESS1").ToString)
                ELMEVEX_CRMQuotationHelp.Add2 = Trim(HelpDT.Rows(0).Item("ADDRESS2").ToString)
                ELMEVEX_CRMQuotationHelp.pincode = Trim(HelpDT.Rows(0).Item("PINCODE").ToString)
                ELMEVEX_CRMQuotationHelp.City = Trim(HelpDT.Rows(0).Item("CITY").ToString)
                ' STATE_ID goes through Val, while STATE_CODE on the next line goes through Trim
                ' with no ToString or isnull.
                ELMEVEX_CRMQuotationHelp.sTATEID = Val(HelpDT.Rows(0).Item("STATE_ID"))
                ELMEVEX_CRMQuotationHelp.sTATE_cODE = Trim(HelpDT.Rows(0).Item("STATE_CODE"))
                ELMEVEX_CRMQuotationHelp.sTATE_NAME = Trim(HelpDT.Rows(0).Item("STATE_NAME").ToString)
                ELMEVEX_CRMQuotationHelp.Country = Trim(HelpDT.Rows(0).Item("COUNTRY").ToString)
                ELMEVEX_CRMQuotationHelp.Emaild = Trim(HelpDT.Rows(0).Item("EMAIL_ID").ToString)
                ELMEVEX_CRMQuotationHelp.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS").ToString)
                ELMEVEX_CRMQuotationHelp.DELIVERY_TERMS = Trim(HelpDT.Rows(0).Item("DELIVERY_TERMS").ToString)
                ELMEVEX_CRMQuotationHelp.PAYMENT_TERMS = Trim(HelpDT.Rows(0).Item("PAYMENT_TERMS"))
                ELMEVEX_CRMQuotationHelp.Phno = Trim(HelpDT.Rows(0).Item("PHONE").ToString)
                ELMEVEX_CRMQuotationHelp.MobNo = Trim(HelpDT.Rows(0).Item("MOBILE").ToString)

                ELMEVEX_CRMQuotationHelp.Total_Amount = Val(HelpDT.Rows(0).Item("GROSS_AMOUNT"))
                ELMEVEX_CRMQuotationHelp.Discount_Amount = Val(HelpDT.Rows(0).Item("DISC_AMOUNT"))
                ELMEVEX_CRMQuotationHelp.GSt_Amount = Val(HelpDT.Rows(0).Item("GST_AMOUNT"))
                ELMEVEX_CRMQuotationHelp.Cess_Amount = Val(HelpDT.Rows(0).Item("CESS_AMOUNT"))
                ELMEVEX_CRMQuotationHelp.Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))
                ELMEVEX_CRMQuotationHelp.QUOTATION_STATUS = Trim(HelpDT.Rows(0).Item("QUOTATION_STATUS"))

                ELMEVEX_CRMQuotationHelp.fileName = Trim(HelpDT.Rows(0).Item("FileName"))
                ELMEVEX_CRMQuotationHelp.fileType = Trim(HelpDT.Rows(0).Item("FileType"))
                ELMEVEX_CRMQuotationHelp.Subjects = Trim(HelpDT.Rows(0).Item("Subjects"))
                ELMEVEX_CRMQuotationHelp.CustomerId = Val(HelpDT.Rows(0).Item("Customer_Id"))

            End If
        Catch ex As Exception
            ' Fields assigned before the failing line keep their values, so callers must check Ret
            ' rather than trust the other fields.
            ELMEVEX_CRMQuotationHelp.Ret = False
            ' ex.ToString shows the full exception text, stack trace included.
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists only confirmed quotations (status 'C') that no ELMEVEX_Quotation_Header row refers to
    ''' through CRMquoId yet. It returns just the id, number and customer name.
    ''' </summary>
    Public Function ELMEVEX_CustomerCRMQuotationHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CRMQuotation
        StrColName = New Object(29) {}
        StrColCap = New Object(29) {}
        StrColWidth = New Object(29) {}

        ' Four columns are described here, matching in order the four selected by HelpQry.
        ' QUOTATION_Id gets width 0 but is still the column CRMQuotation_Id is read from.
        StrColName(0) = "QUOTATION_NO"
        StrColName(1) = "QUOTATION_DATE"
        StrColName(2) = "CUSTOMER_NAME"
        StrColName(3) = "QUOTATION_Id"


        StrColCap(0) = "Quotation_No"
        StrColCap(1) = "Quotation_Date"
        StrColCap(2) = "Customer_Name"
        StrColCap(3) = "QUOTATION_Id"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 150
        StrColWidth(3) = 0

        ' With NOT IN, a single NULL CRMquoId in ELMEVEX_Quotation_Header makes the filter match
        ' no rows, so the list would come back empty.
        HelpQry = "SELECT isnull(ph.QUOTATION_NO,'') as Quotation_No ,Convert(varchar(10),ph.QUOTATION_DATE,103) as Quotation_Date, PH.CUSTOMER_NAME as Customer_Name ,QUOTATION_Id FROM ELMEVEX_CRM_QUOTATION_HEADER AS PH where 1=1 and QUOTATION_STATUS='C'  and  QUOTATION_ID not in ( select CRMquoId from  ELMEVEX_Quotation_Header)  "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by QUOTATION_ID Desc"
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "CRM Quotation", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count = 0 Then

            Else
                ' Only Ret, the id, the number and the name are set; every other field of the
                ' result keeps whatever value the type starts with.
                ELMEVEX_CustomerCRMQuotationHelp.Ret = True
                ELMEVEX_CustomerCRMQuotationHelp.CRMQuotation_Id = Val(HelpDT.Rows(0).Item("QUOTATION_ID"))
                ' QUOTATION_NO is isnull'd to '', which Val turns into 0.
                ELMEVEX_CustomerCRMQuotationHelp.CRMQuotation_No = Val(HelpDT.Rows(0).Item("QUOTATION_NO"))
                ELMEVEX_CustomerCRMQuotationHelp.Customer_Name = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))
            End If
        Catch ex As Exception
            ' As in the first lookup, Ret is set to False only on an exception; an empty selection
            ' leaves it unset.
            ELMEVEX_CustomerCRMQuotationHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function


End Class
End Namespace
