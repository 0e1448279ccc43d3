' Provides three lookup dialogs over CRM enquiry and cold call records. Each function fills the
' shared arrays StrColName, StrColCap and StrColWidth and the shared SQL string HelpQry, then
' opens frmHelp through PopulateControls and ShowDialog. After the form is disposed, each function
' copies the first row of the shared HelpDT table into a typed result and sets its Ret flag. The
' arrays and HelpQry must be in place before PopulateControls is called, and HelpDT is read only
' after the dialog closes. Callers narrow the rows through StrCond and can pass starting search
' text in StrDefText.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Shows enquiry headers with the highest ENQUIRY_NO first and returns the chosen header's
    ''' fields. StrCond is appended verbatim after where 1=1, so it must begin with a space and AND,
    ''' for example " and eh.BRANCH_ID=3", and may use the alias eh.
    ''' </summary>
    Public Function ELMEVEX_Enquiry_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_EnquiryType
        ' ReDim without Preserve discards whatever an earlier lookup left in the shared arrays. An
        ' upper bound of 26 gives 27 slots, indices 0 to 26, and indices 0 to 25 are filled below.
        ReDim StrColName(26)
        ReDim StrColCap(26)
        ReDim StrColWidth(26)
        ' Entries in StrColName, StrColCap and StrColWidth line up by index with each other and
        ' with the order of the select list in HelpQry, so adding a column means updating all four
        ' in step.
        StrColName(0) = "ENQUIRY_ID"
        StrColName(1) = "ENQUIRY_NO"
        StrColName(2) = "ENQUIRY_DATE"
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
        StrColName(16) = "Remarks"
        StrColName(17) = "FISCAL_YEAR"
        StrColName(18) = "TOTAL_AMOUNT"
        StrColName(19) = "PHONE"
        StrColName(20) = "MOBILE"
        StrColName(21) = "ENQUIRY_STATUS"
        StrColName(22) = "CustomerType"
        StrColName(23) = "CustomerId"
        StrColName(24) = "FileType"
        StrColName(25) = "FileName"
        StrColCap(0) = "ENQUIRY_ID"
        StrColCap(1) = "ENQUIRY_NO"
        StrColCap(2) = "ENQUIRY_DATE"
        StrColCap(3) = "COMPANY_ID"
        StrColCap(4) = "BRANCH_ID"
        StrColCap(5) = "CUSTOMER_NAME"
        StrColCap(6) = "CONTACT_PERSON"
        StrColCap(7) = "ADDRESS1"
        StrColCap(8) = "ADDRESS2"
        StrColCap(9) = "PINCODE"
        StrColCap(10) = "CITY"
        StrColCap(11) = "STATE_ID"
        StrColCap(12) = "STATE_CODE"
        StrColCap(13) = "STATE_NAME"
        StrColCap(14) = "COUNTRY"
        StrColCap(15) = "EMAIL_ID"
        StrColCap(16) = "Remarks"
        StrColCap(17) = "FISCAL_YEAR"
        StrColCap(18) = "TOTAL_AMOUNT"
        StrColCap(19) = "PHONE"
        StrColCap(20) = "MOBILE"
        StrColCap(21) = "ENQUIRY_STATUS"
        StrColCap(22) = "CustomerType"
        StrColCap(23) = "CustomerId"
        StrColCap(24) = "FileType"
        StrColCap(25) = "FileName"
        ' Four columns get a nonzero width: ENQUIRY_NO and ENQUIRY_DATE at 100, and CUSTOMER_NAME
        ' and PHONE at 200. The other columns are still selected, so their values are in HelpDT to
        ' be copied into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 200
        StrColWidth(6) = 0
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
        StrColWidth(19) = 200
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0

        ' CONVERT with style 103 turns ENQUIRY_DATE into ten-character day/month/year text, so the
        ' result receives a string rather than a date value. The where 1=1 clause lets any StrCond
        ' start with AND.
        HelpQry = "select ENQUIRY_ID,ENQUIRY_NO,convert(varchar(10),ENQUIRY_DATE,103) as ENQUIRY_DATE ,COMPANY_ID,BRANCH_ID,CUSTOMER_NAME,CONTACT_PERSON,ADDRESS1,ADDRESS2,PINCODE,CITY,STATE_ID,STATE_CODE,STATE_NAME,COUNTRY,EMAIL_ID,REMARKS,FISCAL_YEAR,TOTAL_AMOUNT,PHONE,MOBILE,ENQUIRY_STATUS,CustomerType,CustomerId ,FileType,FileName from ELMEVEX_CRM_ENQUIRY_HEADER as eh where 1=1 "
        HelpQry = HelpQry & StrCond
        ' The leading space keeps ORDER BY separate from StrCond when StrCond is empty or has no
        ' trailing space.
        HelpQry = HelpQry & " Order by eh.ENQUIRY_NO Desc"

        Dim HLP As New frmHelp
        ' The dialog opens only when PopulateControls returns True. The HelpDT check below runs
        ' either way, so the result depends on what PopulateControls and the dialog leave in the
        ' shared HelpDT.
        If HLP.PopulateControls(1, "Enquiry Help", 1, Trim(StrDefText), True) = True Then HLP.ShowDialog()
        ' Disposing the form before reading is possible because the selection is read from HelpDT,
        ' which this class reaches without going through HLP.
        HLP.Dispose()
        Try
            ' Only row 0 is read. If there are no rows, Ret is never set to True here, so the
            ' caller gets that field's default, and every other field is left unset.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_Enquiry_Help.Ret = True
                ' Val reads leading digits, so "42" gives 42 and text with no leading number gives
                ' 0.
                ELMEVEX_Enquiry_Help.ENQUIRY_ID = Val(HelpDT.Rows(0).Item("ENQUIRY_ID"))
                ELMEVEX_Enquiry_Help.ENQUIRY_NO = Val(HelpDT.Rows(0).Item("ENQUIRY_NO"))
                ' Columns read without & "" (ENQUIRY_DATE, COMPANY_ID, BRANCH_ID, CUSTOMER_NAME,
                ' STATE_ID, FISCAL_YEAR, ENQUIRY_STATUS) must not be NULL. Converting DBNull to
                ' String throws, and control goes to the Catch. Columns read with & "" turn NULL
                ' into an empty string first.
                ELMEVEX_Enquiry_Help.ENQUIRY_DATE = Trim(HelpDT.Rows(0).Item("ENQUIRY_DATE"))
                ELMEVEX_Enquiry_Help.COMPANY_ID = Trim(HelpDT.Rows(0).Item("COMPANY_ID"))
                ELMEVEX_Enquiry_Help.BRANCH_ID = Trim(HelpDT.Rows(0).Item("BRANCH_ID"))
                ELMEVEX_Enquiry_Help.CUSTOMER_NAME = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))
                ELMEVEX_Enquiry_Help.CONTACT_PERSON = Trim(HelpDT.Rows(0).Item("CONTACT_PERSON") & "")
                ELMEVEX_Enquiry_Help.ADDRESS1 = Trim(HelpDT.Rows(0).Item("ADDRESS1") & "")
                ELMEVEX_Enquiry_Help.ADDRESS2 = Trim(HelpDT.Rows(0).Item("ADDRESS2") & "")
                ELMEVEX_Enquiry_Help.PINCODE = Trim(HelpDT.Rows(0).Item("PINCODE") & "")
                ELMEVEX_Enquiry_Help.CITY = Trim(HelpDT.Rows(0).Item("CITY") & "")
                ELMEVEX_Enquiry_Help.STATE_ID = Trim(HelpDT.Rows(0).Item("STATE_ID"))
                ELMEVEX_Enquiry_Help.STATE_CODE = Trim(HelpDT.Rows(0).Item("STATE_CODE") & "")
                ELMEVEX_Enquiry_Help.STATE_NAME = Trim(HelpDT.Rows(0).Item("STATE_NAME") & "")
                ELMEVEX_Enquiry_Help.COUNTRY = Trim(HelpDT.Rows(0).Item("COUNTRY") & "")
                ELMEVEX_Enquiry_Help.EMAIL_ID = Trim(HelpDT.Rows(0).Item("EMAIL_ID") & "")
                ELMEVEX_Enquiry_Help.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                ELMEVEX_Enquiry_Help.FiscalYear = Trim(HelpDT.Rows(0).Item("FISCAL_YEAR"))
                ELMEVEX_Enquiry_Help.PHONE = Trim(HelpDT.Rows(0).Item("PHONE") & "")
                ELMEVEX_Enquiry_Help.MOBILE = Trim(HelpDT.Rows(0).Item("MOBILE") & "")
                ' Appending "" before Val means a NULL amount becomes Val(""), which is 0.
                ELMEVEX_Enquiry_Help.TotalAmt = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT") & "")
                ELMEVEX_Enquiry_Help.EnqStatus = Trim(HelpDT.Rows(0).Item("ENQUIRY_STATUS"))
                ELMEVEX_Enquiry_Help.CustomerType = Trim(HelpDT.Rows(0).Item("CustomerType") & "")
                ELMEVEX_Enquiry_Help.CustomerId = Trim(HelpDT.Rows(0).Item("CustomerId") & "")
                ELMEVEX_Enquiry_Help.FileName = Trim(HelpDT.Rows(0).Item("FileName") & "")
                ELMEVEX_Enquiry_Help.fileType = Trim(HelpDT.Rows(0).Item("FileType") & "")
            End If
        Catch ex As Exception
            ' On any failure the full exception text is shown and Ret is set to False. Fields
            ' copied before the failing line keep their values in the returned result.
            MsgBox(ex.ToString())
            ELMEVEX_Enquiry_Help.Ret = False
        End Try
    End Function
    ''' <summary>
    ''' Lists distinct customer details taken from enquiry headers, in descending name order, and
    ''' returns the chosen row in the enquiry result type. DISTINCT covers all sixteen columns, so
    ''' one customer with two different remarks or totals appears as two rows. Only the customer,
    ''' contact, address, state, email, remarks, fiscal year and phone fields are copied. The ID,
    ''' number, date, amount and status fields stay unset.
    ''' </summary>
    Public Function ELMEVEX_EnquiryCustomer_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_EnquiryType
        ' A bound of 21 gives 22 slots, and indices 0 to 15 are filled. The columns given width
        ' are CUSTOMER_NAME, CONTACT_PERSON and MOBILE, at 200 each.
        ReDim StrColName(21)
        ReDim StrColCap(21)
        ReDim StrColWidth(21)
        StrColName(0) = "CUSTOMER_NAME"
        StrColName(1) = "CONTACT_PERSON"
        StrColName(2) = "ADDRESS1"
        StrColName(3) = "ADDRESS2"
        StrColName(4) = "PINCODE"
        StrColName(5) = "CITY"
        StrColName(6) = "STATE_ID"
        StrColName(7) = "STATE_CODE"
        StrColName(8) = "STATE_NAME"
        StrColName(9) = "COUNTRY"
        StrColName(10) = "EMAIL_ID"
        StrColName(11) = "Remarks"
        StrColName(12) = "FISCAL_YEAR"
        StrColName(13) = "TOTAL_AMOUNT"
        StrColName(14) = "PHONE"
        StrColName(15) = "MOBILE"
        StrColCap(0) = "CUSTOMER_NAME"
        StrColCap(1) = "CONTACT_PERSON"
        StrColCap(2) = "ADDRESS1"
        StrColCap(3) = "ADDRESS2"
        StrColCap(4) = "PINCODE"
        StrColCap(5) = "CITY"
        StrColCap(6) = "STATE_ID"
        StrColCap(7) = "STATE_CODE"
        StrColCap(8) = "STATE_NAME"
        StrColCap(9) = "COUNTRY"
        StrColCap(10) = "EMAIL_ID"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "FISCAL_YEAR"
        StrColCap(13) = "TOTAL_AMOUNT"
        StrColCap(14) = "PHONE"
        StrColCap(15) = "MOBILE"

        StrColWidth(0) = 200
        StrColWidth(1) = 200
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 200
        ' The line continuation joins the select list to the FROM clause. Here too, where 1=1 lets
        ' StrCond start with AND.
        HelpQry = "select distinct CUSTOMER_NAME,CONTACT_PERSON,ADDRESS1,ADDRESS2,PINCODE,CITY,STATE_ID,STATE_CODE,STATE_NAME,COUNTRY,EMAIL_ID,REMARKS,FISCAL_YEAR,TOTAL_AMOUNT,PHONE,MOBILE " _
                  & " from ELMEVEX_CRM_ENQUIRY_HEADER as eh where 1=1 "

        HelpQry = HelpQry & StrCond
        ' Descending order puts names later in the alphabet first, for example Zenith before
        ' Alpha.
        HelpQry = HelpQry & " Order by eh.CUSTOMER_NAME desc"
        Dim HLP As New frmHelp
        ' Uses the same show-then-read sequence as the enquiry lookup. The first PopulateControls
        ' argument is 0 here and is passed as it stands.
        If HLP.PopulateControls(0, "Enquiry Customer Help", 1, Trim(StrDefText), True) = True Then HLP.ShowDialog()
        HLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_EnquiryCustomer_Help.Ret = True
                ' CUSTOMER_NAME, STATE_ID and FISCAL_YEAR have no & "" guard, so a NULL in any of
                ' them ends in the Catch with Ret False.
                ELMEVEX_EnquiryCustomer_Help.CUSTOMER_NAME = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))

                ELMEVEX_EnquiryCustomer_Help.CONTACT_PERSON = Trim(HelpDT.Rows(0).Item("CONTACT_PERSON") & "")
                ELMEVEX_EnquiryCustomer_Help.ADDRESS1 = Trim(HelpDT.Rows(0).Item("ADDRESS1") & "")
                ELMEVEX_EnquiryCustomer_Help.ADDRESS2 = Trim(HelpDT.Rows(0).Item("ADDRESS2") & "")
                ELMEVEX_EnquiryCustomer_Help.PINCODE = Trim(HelpDT.Rows(0).Item("PINCODE") & "")
                ELMEVEX_EnquiryCustomer_Help.CITY = Trim(HelpDT.Rows(0).Item("CITY") & "")
                ELMEVEX_EnquiryCustomer_Help.STATE_ID = Trim(HelpDT.Rows(0).Item("STATE_ID"))
                ELMEVEX_EnquiryCustomer_Help.STATE_CODE = Trim(HelpDT.Rows(0).Item("STATE_CODE") & "")
                ELMEVEX_EnquiryCustomer_Help.STATE_NAME = Trim(HelpDT.Rows(0).Item("STATE_NAME") & "")
                ELMEVEX_EnquiryCustomer_Help.COUNTRY = Trim(HelpDT.Rows(0).Item("COUNTRY") & "")
                ELMEVEX_EnquiryCustomer_Help.EMAIL_ID = Trim(HelpDT.Rows(0).Item("EMAIL_ID") & "")
                ELMEVEX_EnquiryCustomer_Help.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                ELMEVEX_EnquiryCustomer_Help.FiscalYear = Trim(HelpDT.Rows(0).Item("FISCAL_YEAR"))
                ELMEVEX_EnquiryCustomer_Help.PHONE = Trim(HelpDT.Rows(0).Item("PHONE") & "")
                ELMEVEX_EnquiryCustomer_Help.MOBILE = Trim(HelpDT.Rows(0).Item("MOBILE") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            ELMEVEX_EnquiryCustomer_Help.Ret = False
        End Try
    End Function
    ''' <summary>
    ''' Looks up cold call records whose COMPANY_ID also appears in elmevex_company_mst and returns
    ''' the chosen call as ELMEVEX_ColdCallType. The help columns, query and copied fields follow
    ''' the same index order, from CALL_ID through FAX.
    ''' </summary>
    Public Function ELMEVEX_COLD_CALLCustomer_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ColdCallType
        ' A bound of 21 gives 22 slots, and indices 0 to 20 are filled, one for each selected
        ' column.
        ReDim StrColName(21)
        ReDim StrColCap(21)
        ReDim StrColWidth(21)
        StrColName(0) = "CALL_ID"
        StrColName(1) = "CALL_DATE"
        StrColName(2) = "COMPANY_ID"
        StrColName(3) = "BRANCH_ID"
        StrColName(4) = "CUSTOMER_NAME"
        StrColName(5) = "CONTACT_PERSON"
        StrColName(6) = "ADDRESS1"
        StrColName(7) = "ADDRESS2"
        StrColName(8) = "PINCODE"
        StrColName(9) = "CITY"
        StrColName(10) = "STATE_ID"
        StrColName(11) = "STATE_CODE"
        StrColName(12) = "STATE_NAME"
        StrColName(13) = "COUNTRY"
        StrColName(14) = "EMAIL_ID"
        StrColName(15) = "CUSTOMER_STATUS"
        StrColName(16) = "CALL_DESC"
        StrColName(17) = "GSTIN"
        StrColName(18) = "PHONE"
        StrColName(19) = "MOBILE"
        StrColName(20) = "FAX"
        StrColCap(0) = "CALL_ID"
        StrColCap(1) = "CALL_DATE"
        StrColCap(2) = "COMPANY_ID"
        StrColCap(3) = "BRANCH_ID"
        StrColCap(4) = "CUSTOMER_NAME"
        StrColCap(5) = "CONTACT_PERSON"
        StrColCap(6) = "ADDRESS1"
        StrColCap(7) = "ADDRESS2"
        StrColCap(8) = "PINCODE"
        StrColCap(9) = "CITY"
        StrColCap(10) = "STATE_ID"
        StrColCap(11) = "STATE_CODE"
        StrColCap(12) = "STATE_NAME"
        StrColCap(13) = "COUNTRY"
        StrColCap(14) = "EMAIL_ID"
        StrColCap(15) = "CUSTOMER_STATUS"
        StrColCap(16) = "CALL_DESC"
        StrColCap(17) = "GSTIN"
        StrColCap(18) = "PHONE"
        StrColCap(19) = "MOBILE"
        StrColCap(20) = "FAX"
        ' Only CUSTOMER_NAME, CONTACT_PERSON and PHONE get a width, at 200 each. CALL_ID and the
        ' other hidden columns still reach HelpDT for copying.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 200
        StrColWidth(5) = 200
        StrColWidth(6) = 0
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
        StrColWidth(18) = 200
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        ' The comma join with TCC.COMPANY_ID = TCM.COMPANY_ID is already the WHERE condition, so
        ' StrCond must still begin with AND. No TCM column is selected, so the join only filters
        ' rows. DISTINCT removes repeats if several company rows share one COMPANY_ID. A column
        ' name that exists in both tables, such as COMPANY_ID, must carry the TCC or TCM alias in
        ' StrCond.
        HelpQry = " Select distinct TCC.CALL_ID,TCC.CALL_DATE,TCC.COMPANY_ID,TCC.BRANCH_ID,TCC.CUSTOMER_NAME,TCC.CONTACT_PERSON,TCC.ADDRESS1,TCC.ADDRESS2,TCC.PINCODE,TCC.CITY,TCC.STATE_ID,TCC.STATE_CODE,TCC.STATE_NAME,TCC.COUNTRY,TCC.EMAIL_ID,TCC.CUSTOMER_STATUS,TCC.CALL_DESC,TCC.GSTIN,TCC.PHONE,TCC.MOBILE,TCC.FAX from ELMEVEX_CRM_COLD_CALL as TCC,elmevex_company_mst as TCM where TCC.COMPANY_ID = TCM.COMPANY_ID "

        HelpQry = HelpQry & StrCond
        ' Sorts by customer name, not by call, so several calls for one customer appear next to
        ' each other in no set order.
        HelpQry = HelpQry & " Order by TCC.CUSTOMER_NAME Desc"
        Dim HLP As New frmHelp
        If HLP.PopulateControls(4, "Cold Call Help", 1, Trim(StrDefText), True) = True Then HLP.ShowDialog()
        HLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_COLD_CALLCustomer_Help.Ret = True
                ' CALL_ID goes through Val just like ENQUIRY_ID above. Text with no leading digits
                ' gives 0.
                ELMEVEX_COLD_CALLCustomer_Help.CALL_ID = Val(HelpDT.Rows(0).Item("CALL_ID"))
                ' CALL_DATE is not converted in the query, so Trim turns the date value into text
                ' using VB's default date-to-string conversion. This is unlike the fixed
                ' day/month/year text of ENQUIRY_DATE.
                ELMEVEX_COLD_CALLCustomer_Help.CALL_DATE = Trim(HelpDT.Rows(0).Item("CALL_DATE"))
                ELMEVEX_COLD_CALLCustomer_Help.COMPANY_ID = Trim(HelpDT.Rows(0).Item("COMPANY_ID"))
                ELMEVEX_COLD_CALLCustomer_Help.BRANCH_ID = Trim(HelpDT.Rows(0).Item("BRANCH_ID"))
                ' CALL_DATE, COMPANY_ID, BRANCH_ID, CUSTOMER_NAME and STATE_ID have no & "" guard,
                ' so a NULL in any of them sends control to the Catch.
                ELMEVEX_COLD_CALLCustomer_Help.CUSTOMER_NAME = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))
                ELMEVEX_COLD_CALLCustomer_Help.CONTACT_PERSON = Trim(HelpDT.Rows(0).Item("CONTACT_PERSON") & "")
                ELMEVEX_COLD_CALLCustomer_Help.ADDRESS1 = Trim(HelpDT.Rows(0).Item("ADDRESS1") & "")
                ELMEVEX_COLD_CALLCustomer_Help.ADDRESS2 = Trim(HelpDT.Rows(0).Item("ADDRESS2") & "")
                ELMEVEX_COLD_CALLCustomer_Help.PINCODE = Trim(HelpDT.Rows(0).Item("PINCODE") & "")
                ELMEVEX_COLD_CALLCustomer_Help.CITY = Trim(HelpDT.Rows(0).Item("CITY") & "")
                ELMEVEX_COLD_CALLCustomer_Help.STATE_ID = Trim(HelpDT.Rows(0).Item("STATE_ID"))
                ELMEVEX_COLD_CALLCustomer_Help.STATE_CODE = Trim(HelpDT.Rows(0).Item("STATE_CODE") & "")
                ELMEVEX_COLD_CALLCustomer_Help.STATE_NAME = Trim(HelpDT.Rows(0).Item("STATE_NAME") & "")
                ELMEVEX_COLD_CALLCustomer_Help.COUNTRY = Trim(HelpDT.Rows(0).Item("COUNTRY") & "")
                ELMEVEX_COLD_CALLCustomer_Help.EMAIL_ID = Trim(HelpDT.Rows(0).Item("EMAIL_ID") & "")
                ELMEVEX_COLD_CALLCustomer_Help.CUSTOMER_STATUS = Trim(HelpDT.Rows(0).Item("CUSTOMER_STATUS") & "")
                ELMEVEX_COLD_CALLCustomer_Help.CALL_DESC = Trim(HelpDT.Rows(0).Item("CALL_DESC") & "")
                ELMEVEX_COLD_CALLCustomer_Help.GSTIN = Trim(HelpDT.Rows(0).Item("GSTIN") & "")
                ELMEVEX_COLD_CALLCustomer_Help.PHONE = Trim(HelpDT.Rows(0).Item("PHONE") & "")
                ELMEVEX_COLD_CALLCustomer_Help.MOBILE = Trim(HelpDT.Rows(0).Item("MOBILE") & "")
                ELMEVEX_COLD_CALLCustomer_Help.FAX = Trim(HelpDT.Rows(0).Item("FAX") & "")
            End If
        Catch ex As Exception
            ' Shows the exception text and sets Ret to False. Fields copied before the failure
            ' stay in the returned result.
            MsgBox(ex.ToString())
            ELMEVEX_COLD_CALLCustomer_Help.Ret = False
        End Try
    End Function


End Class
End Namespace
