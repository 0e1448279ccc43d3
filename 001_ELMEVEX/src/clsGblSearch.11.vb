' Three look-up routines let the user pick a cold-call record from a help dialog and return its
' fields as an ELMEVEX_ColdCallType. Each one runs the same sequence. It fills the shared
' StrColName, StrColCap and StrColWidth arrays and builds the shared HelpQry text with the
' caller's condition spliced in. Then it opens frmHelp, disposes it, and copies the first row of
' the shared HelpDT table into the result. PopulateControls receives none of those shared values
' as arguments, and they are all set before it runs. The routines differ in data source, sort
' order, the first PopulateControls argument and whether the city column gets a width.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Lets the user pick a cold call from the cold-call table joined to the company table, listed
    ''' by customer name in descending order. StrDefText is trimmed before it is handed to the
    ''' dialog.
    ''' </summary>
    Public Function ELMEVEX_COLD_CALL_CP_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ColdCallType
        ' Each array is declared with upper bound 22, giving 23 slots, but only indexes 0 to 21
        ' are filled, so slot 22 stays Nothing. Entry i of names, captions and widths describes
        ' the same column.
        StrColName = New Object(22) {} : StrColCap = New Object(22) {} : StrColWidth = New Object(22) {}

        StrColName(0) = "CALL_ID" : StrColName(1) = "CALL_DATE"
        ' Slot 5 carries the table-qualified name tcc.CONTACT_PERSON, while its caption stays
        ' plain.
        StrColName(2) = "COMPANY_ID" : StrColName(3) = "BRANCH_ID" : StrColName(4) = "CUSTOMER_NAME" : StrColName(5) = "tcc.CONTACT_PERSON" : StrColName(6) = "ADDRESS1" : StrColName(7) = "ADDRESS2" : StrColName(8) = "PINCODE" : StrColName(9) = "CITY" : StrColName(10) = "STATE_ID" : StrColName(11) = "STATE_CODE" : StrColName(12) = "STATE_NAME" : StrColName(13) = "COUNTRY" : StrColName(14) = "EMAIL_ID" : StrColName(15) = "CUSTOMER_STATUS" : StrColName(16) = "CALL_DESC" : StrColName(17) = "GSTIN" : StrColName(18) = "PHONE" : StrColName(19) = "MOBILE" : StrColName(20) = "FAX" : StrColName(21) = "RegisterType"

        StrColCap(0) = "CALL_ID" : StrColCap(1) = "CALL_DATE"
        StrColCap(2) = "COMPANY_ID" : StrColCap(3) = "BRANCH_ID" : StrColCap(4) = "CUSTOMER_NAME" : StrColCap(5) = "CONTACT_PERSON" : StrColCap(6) = "ADDRESS1" : StrColCap(7) = "ADDRESS2" : StrColCap(8) = "PINCODE" : StrColCap(9) = "CITY" : StrColCap(10) = "STATE_ID" : StrColCap(11) = "STATE_CODE" : StrColCap(12) = "STATE_NAME" : StrColCap(13) = "COUNTRY" : StrColCap(14) = "EMAIL_ID" : StrColCap(15) = "CUSTOMER_STATUS" : StrColCap(16) = "CALL_DESC" : StrColCap(17) = "GSTIN" : StrColCap(18) = "PHONE" : StrColCap(19) = "MOBILE" : StrColCap(20) = "FAX" : StrColCap(21) = "RegisterType"

        StrColWidth(0) = 0 : StrColWidth(1) = 0
        ' Only customer name, contact person, city, customer status, phone and mobile get a width
        ' of 200; every other column is given 0.
        StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 200 : StrColWidth(5) = 200 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 200 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 200 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 200 : StrColWidth(19) = 200 : StrColWidth(20) = 0 : StrColWidth(21) = 0

        ' TCM is joined only so that calls whose COMPANY_ID has a match in the company table are
        ' listed; none of its columns are selected. Select-list order matters, because contact
        ' person is read back by ordinal 5.
        HelpQry = " Select " & _
       "TCC.CALL_ID," & _
       "TCC.CALL_DATE," & _
       "TCC.COMPANY_ID," & _
       "TCC.BRANCH_ID," & _
       "TCC.CUSTOMER_NAME," & _
       "TCC.CONTACT_PERSON," & _
       "TCC.ADDRESS1," & _
       "TCC.ADDRESS2," & _
       "TCC.PINCODE," & _
       "TCC.CITY," & _
       "TCC.STATE_ID," & _
       "TCC.STATE_CODE," & _
       "TCC.STATE_NAME," & _
       "TCC.COUNTRY," & _
       "TCC.EMAIL_ID," & _
        "TCC.CUSTOMER_STATUS," & _
        "TCC.CALL_DESC," & _
        "TCC.GSTIN," & _
        "TCC.PHONE," & _
        "TCC.MOBILE," & _
        "TCC.FAX," & _
        "TCC.RegisterType" & _
        " from ELMEVEX_CRM_COLD_CALL as TCC,elmevex_company_mst as TCM where TCC.COMPANY_ID = TCM.COMPANY_ID "
        ' StrCond is appended raw right after the join condition, so it must begin with a
        ' connective. For example, " And TCC.BRANCH_ID = 2" gives "... where TCC.COMPANY_ID =
        ' TCM.COMPANY_ID  And TCC.BRANCH_ID = 2 Order by TCC.CUSTOMER_NAME Desc"; an empty StrCond
        ' leaves just the join.
        HelpQry = HelpQry & StrCond & " Order by TCC.CUSTOMER_NAME Desc"
        Dim RetTop As New ELMEVEX_ColdCallType
        Dim Help As New frmHelp
        ' The dialog is shown only when PopulateControls returns True; otherwise nothing is shown
        ' and the code goes straight on to read HelpDT.
        If Help.PopulateControls(5, "Cold Call Help", 1, Trim(StrDefText), True) = True Then Help.ShowDialog()
        ' The form is disposed before anything is read, so the selection has to come from the
        ' HelpDT field rather than from the form.
        Help.Dispose()
        ' Any failure while reading, such as HelpDT being Nothing or a DBNull in a column not
        ' followed by & "", is shown in a message box and turned into Ret = False.
        Try
            ' Only the first row is used. An empty table leaves RetTop exactly as it was created,
            ' with Ret never assigned here.
            If HelpDT.Rows.Count <> 0 Then
                RetTop.Ret = True
                ' Val reads the leading numeric part of the ID, so "12" gives 12 and text with no
                ' leading number gives 0.
                RetTop.CALL_ID = Val(HelpDT.Rows(0)("CALL_ID"))
                ' CALL_DATE, COMPANY_ID, BRANCH_ID and CUSTOMER_NAME, and STATE_ID below, are
                ' trimmed without & "", so a DBNull in any of them raises an exception. The other
                ' columns turn DBNull into an empty string through the concatenation.
                RetTop.CALL_DATE = Trim(HelpDT.Rows(0)("CALL_DATE"))
                RetTop.COMPANY_ID = Trim(HelpDT.Rows(0)("COMPANY_ID"))
                RetTop.BRANCH_ID = Trim(HelpDT.Rows(0)("BRANCH_ID"))
                RetTop.CUSTOMER_NAME = Trim(HelpDT.Rows(0)("CUSTOMER_NAME"))
                ' Read by ordinal, not by name: index 5 is CONTACT_PERSON in the select list, so
                ' moving that column changes what lands here.
                RetTop.CONTACT_PERSON = Trim(HelpDT.Rows(0)(5) & "")
                RetTop.ADDRESS1 = Trim(HelpDT.Rows(0)("ADDRESS1") & "")
                RetTop.ADDRESS2 = Trim(HelpDT.Rows(0)("ADDRESS2") & "")
                RetTop.PINCODE = Trim(HelpDT.Rows(0)("PINCODE") & "")
                RetTop.CITY = Trim(HelpDT.Rows(0)("CITY") & "")
                RetTop.STATE_ID = Trim(HelpDT.Rows(0)("STATE_ID"))
                RetTop.STATE_CODE = Trim(HelpDT.Rows(0)("STATE_CODE") & "")
                RetTop.STATE_NAME = Trim(HelpDT.Rows(0)("STATE_NAME") & "")
                RetTop.COUNTRY = Trim(HelpDT.Rows(0)("COUNTRY") & "")
                RetTop.EMAIL_ID = Trim(HelpDT.Rows(0)("EMAIL_ID") & "")
                RetTop.CUSTOMER_STATUS = Trim(HelpDT.Rows(0)("CUSTOMER_STATUS") & "")
                RetTop.CALL_DESC = Trim(HelpDT.Rows(0)("CALL_DESC") & "")
                RetTop.GSTIN = Trim(HelpDT.Rows(0)("GSTIN") & "")
                RetTop.PHONE = Trim(HelpDT.Rows(0)("PHONE") & "")
                RetTop.MOBILE = Trim(HelpDT.Rows(0)("MOBILE") & "")
                RetTop.FAX = Trim(HelpDT.Rows(0)("FAX") & "")
                RetTop.RegType = Trim(HelpDT.Rows(0)("RegisterType") & "")
            End If
        Catch ex As Exception
            ' Ret was set True at the start of the row read, so it is forced back to False here.
            ' Fields filled before the failure keep their values.
            MsgBox(ex.ToString)
            RetTop.Ret = False
        End Try
        Return RetTop
    End Function
    ''' <summary>
    ''' Same look-up over the same join, but listed with the highest call ID first and with a plain
    ''' CONTACT_PERSON column name. StrCond still needs a leading And, since it follows the join
    ''' condition directly.
    ''' </summary>
    Public Function ELMEVEX_COLD_CALL_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ColdCallType
        StrColName = New Object(22) {} : StrColCap = New Object(22) {} : StrColWidth = New Object(22) {}

        StrColName(0) = "CALL_ID" : StrColName(1) = "CALL_DATE"
        StrColName(2) = "COMPANY_ID" : StrColName(3) = "BRANCH_ID" : StrColName(4) = "CUSTOMER_NAME" : StrColName(5) = "CONTACT_PERSON" : StrColName(6) = "ADDRESS1" : StrColName(7) = "ADDRESS2" : StrColName(8) = "PINCODE" : StrColName(9) = "CITY" : StrColName(10) = "STATE_ID" : StrColName(11) = "STATE_CODE" : StrColName(12) = "STATE_NAME" : StrColName(13) = "COUNTRY" : StrColName(14) = "EMAIL_ID" : StrColName(15) = "CUSTOMER_STATUS" : StrColName(16) = "CALL_DESC" : StrColName(17) = "GSTIN" : StrColName(18) = "PHONE" : StrColName(19) = "MOBILE" : StrColName(20) = "FAX" : StrColName(21) = "RegisterType"

        StrColCap(0) = "CALL_ID" : StrColCap(1) = "CALL_DATE"
        StrColCap(2) = "COMPANY_ID" : StrColCap(3) = "BRANCH_ID" : StrColCap(4) = "CUSTOMER_NAME" : StrColCap(5) = "CONTACT_PERSON" : StrColCap(6) = "ADDRESS1" : StrColCap(7) = "ADDRESS2" : StrColCap(8) = "PINCODE" : StrColCap(9) = "CITY" : StrColCap(10) = "STATE_ID" : StrColCap(11) = "STATE_CODE" : StrColCap(12) = "STATE_NAME" : StrColCap(13) = "COUNTRY" : StrColCap(14) = "EMAIL_ID" : StrColCap(15) = "CUSTOMER_STATUS" : StrColCap(16) = "CALL_DESC" : StrColCap(17) = "GSTIN" : StrColCap(18) = "PHONE" : StrColCap(19) = "MOBILE" : StrColCap(20) = "FAX" : StrColCap(21) = "RegisterType"

        StrColWidth(0) = 0 : StrColWidth(1) = 0
        ' City (slot 9) gets width 0 here, unlike the other two routines; customer name, contact
        ' person, customer status, phone and mobile keep 200.
        StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 200 : StrColWidth(5) = 200 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 200 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 200 : StrColWidth(19) = 200 : StrColWidth(20) = 0 : StrColWidth(21) = 0

        HelpQry = " Select " & _
       "TCC.CALL_ID," & _
       "TCC.CALL_DATE," & _
       "TCC.COMPANY_ID," & _
       "TCC.BRANCH_ID," & _
       "TCC.CUSTOMER_NAME," & _
       "TCC.CONTACT_PERSON," & _
       "TCC.ADDRESS1," & _
       "TCC.ADDRESS2," & _
       "TCC.PINCODE," & _
       "TCC.CITY," & _
       "TCC.STATE_ID," & _
       "TCC.STATE_CODE," & _
       "TCC.STATE_NAME," & _
       "TCC.COUNTRY," & _
       "TCC.EMAIL_ID," & _
        "TCC.CUSTOMER_STATUS," & _
        "TCC.CALL_DESC," & _
        "TCC.GSTIN," & _
        "TCC.PHONE," & _
        "TCC.MOBILE," & _
        "TCC.FAX," & _
        "TCC.RegisterType" & _
        " from ELMEVEX_CRM_COLD_CALL as TCC,elmevex_company_mst as TCM where TCC.COMPANY_ID = TCM.COMPANY_ID "
        HelpQry = HelpQry & StrCond & " Order by TCC.CALL_ID Desc"
        Dim RetTop As New ELMEVEX_ColdCallType
        Dim Help As New frmHelp
        ' The first argument is 4 here, against 5 in the customer-name routine; the other
        ' arguments match.
        If Help.PopulateControls(4, "Cold Call Help", 1, Trim(StrDefText), True) = True Then Help.ShowDialog()
        Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RetTop.Ret = True
                RetTop.CALL_ID = Val(HelpDT.Rows(0)("CALL_ID"))
                RetTop.CALL_DATE = Trim(HelpDT.Rows(0)("CALL_DATE"))
                RetTop.COMPANY_ID = Trim(HelpDT.Rows(0)("COMPANY_ID"))
                RetTop.BRANCH_ID = Trim(HelpDT.Rows(0)("BRANCH_ID"))
                RetTop.CUSTOMER_NAME = Trim(HelpDT.Rows(0)("CUSTOMER_NAME"))
                ' CONTACT_PERSON is read by name here, matching the plain name in StrColName(5).
                RetTop.CONTACT_PERSON = Trim(HelpDT.Rows(0)("CONTACT_PERSON") & "")
                RetTop.ADDRESS1 = Trim(HelpDT.Rows(0)("ADDRESS1") & "")
                RetTop.ADDRESS2 = Trim(HelpDT.Rows(0)("ADDRESS2") & "")
                RetTop.PINCODE = Trim(HelpDT.Rows(0)("PINCODE") & "")
                RetTop.CITY = Trim(HelpDT.Rows(0)("CITY") & "")
                RetTop.STATE_ID = Trim(HelpDT.Rows(0)("STATE_ID"))
                RetTop.STATE_CODE = Trim(HelpDT.Rows(0)("STATE_CODE") & "")
                RetTop.STATE_NAME = Trim(HelpDT.Rows(0)("STATE_NAME") & "")
                RetTop.COUNTRY = Trim(HelpDT.Rows(0)("COUNTRY") & "")
                RetTop.EMAIL_ID = Trim(HelpDT.Rows(0)("EMAIL_ID") & "")
                RetTop.CUSTOMER_STATUS = Trim(HelpDT.Rows(0)("CUSTOMER_STATUS") & "")
                RetTop.CALL_DESC = Trim(HelpDT.Rows(0)("CALL_DESC") & "")
                RetTop.GSTIN = Trim(HelpDT.Rows(0)("GSTIN") & "")
                RetTop.PHONE = Trim(HelpDT.Rows(0)("PHONE") & "")
                RetTop.MOBILE = Trim(HelpDT.Rows(0)("MOBILE") & "")
                RetTop.FAX = Trim(HelpDT.Rows(0)("FAX") & "")
                RetTop.RegType = Trim(HelpDT.Rows(0)("RegisterType") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            RetTop.Ret = False
        End Try
        Return RetTop
    End Function

    ''' <summary>
    ''' Same pick and the same returned fields, but rows come from View_GET_Cold_Customer, aliased
    ''' as TCC, instead of the cold-call and company join.
    ''' </summary>
    Public Function ELMEVEX_COLD_CALL_Help_Customer(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ColdCallType
        StrColName = New Object(22) {} : StrColCap = New Object(22) {} : StrColWidth = New Object(22) {}

        StrColName(0) = "CALL_ID" : StrColName(1) = "CALL_DATE"
        StrColName(2) = "COMPANY_ID" : StrColName(3) = "BRANCH_ID" : StrColName(4) = "CUSTOMER_NAME" : StrColName(5) = "CONTACT_PERSON" : StrColName(6) = "ADDRESS1" : StrColName(7) = "ADDRESS2" : StrColName(8) = "PINCODE" : StrColName(9) = "CITY" : StrColName(10) = "STATE_ID" : StrColName(11) = "STATE_CODE" : StrColName(12) = "STATE_NAME" : StrColName(13) = "COUNTRY" : StrColName(14) = "EMAIL_ID" : StrColName(15) = "CUSTOMER_STATUS" : StrColName(16) = "CALL_DESC" : StrColName(17) = "GSTIN" : StrColName(18) = "PHONE" : StrColName(19) = "MOBILE" : StrColName(20) = "FAX" : StrColName(21) = "RegisterType"

        StrColCap(0) = "CALL_ID" : StrColCap(1) = "CALL_DATE"
        StrColCap(2) = "COMPANY_ID" : StrColCap(3) = "BRANCH_ID" : StrColCap(4) = "CUSTOMER_NAME" : StrColCap(5) = "CONTACT_PERSON" : StrColCap(6) = "ADDRESS1" : StrColCap(7) = "ADDRESS2" : StrColCap(8) = "PINCODE" : StrColCap(9) = "CITY" : StrColCap(10) = "STATE_ID" : StrColCap(11) = "STATE_CODE" : StrColCap(12) = "STATE_NAME" : StrColCap(13) = "COUNTRY" : StrColCap(14) = "EMAIL_ID" : StrColCap(15) = "CUSTOMER_STATUS" : StrColCap(16) = "CALL_DESC" : StrColCap(17) = "GSTIN" : StrColCap(18) = "PHONE" : StrColCap(19) = "MOBILE" : StrColCap(20) = "FAX" : StrColCap(21) = "RegisterType"

        StrColWidth(0) = 0 : StrColWidth(1) = 0
        StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 200 : StrColWidth(5) = 200 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 200 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 200 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 200 : StrColWidth(19) = 200 : StrColWidth(20) = 0 : StrColWidth(21) = 0

        ' Columns are unqualified because only one source is named. The trailing where 1=1 lets
        ' StrCond take the same leading-And form the other routines use, and an empty StrCond
        ' still leaves a complete query.
        HelpQry = " Select " & _
       "CALL_ID," & _
       "CALL_DATE," & _
       "COMPANY_ID," & _
       "BRANCH_ID," & _
       "CUSTOMER_NAME," & _
       "CONTACT_PERSON," & _
       "ADDRESS1," & _
       "ADDRESS2," & _
       "PINCODE," & _
       "CITY," & _
       "STATE_ID," & _
       "STATE_CODE," & _
       "STATE_NAME," & _
       "COUNTRY," & _
       "EMAIL_ID," & _
        "CUSTOMER_STATUS," & _
        "CALL_DESC," & _
        "GSTIN," & _
        "PHONE," & _
        "MOBILE," & _
        "FAX," & _
                "RegisterType " & _
         " from View_GET_Cold_Customer TCC where 1=1 "
        ' The sort names the TCC alias given to the view, so the alias and this clause must change
        ' together. Like the first routine, it lists customer names in descending order.
        HelpQry = HelpQry & StrCond & " Order by TCC.CUSTOMER_NAME Desc"
        Dim RetTop As New ELMEVEX_ColdCallType
        Dim Help As New frmHelp
        ' The first argument is 4, as in the call-ID routine, with the same title, trimmed default
        ' text and flags.
        If Help.PopulateControls(4, "Cold Call Help", 1, Trim(StrDefText), True) = True Then Help.ShowDialog()
        Help.Dispose()
        Try
            ' The field mapping matches the other two routines column by column, with RegisterType
            ' stored in RegType.
            If HelpDT.Rows.Count <> 0 Then
                RetTop.Ret = True
                RetTop.CALL_ID = Val(HelpDT.Rows(0)("CALL_ID"))
                RetTop.CALL_DATE = Trim(HelpDT.Rows(0)("CALL_DATE"))
                RetTop.COMPANY_ID = Trim(HelpDT.Rows(0)("COMPANY_ID"))
                RetTop.BRANCH_ID = Trim(HelpDT.Rows(0)("BRANCH_ID"))
                RetTop.CUSTOMER_NAME = Trim(HelpDT.Rows(0)("CUSTOMER_NAME"))
                RetTop.CONTACT_PERSON = Trim(HelpDT.Rows(0)("CONTACT_PERSON") & "")
                RetTop.ADDRESS1 = Trim(HelpDT.Rows(0)("ADDRESS1") & "")
                RetTop.ADDRESS2 = Trim(HelpDT.Rows(0)("ADDRESS2") & "")
                RetTop.PINCODE = Trim(HelpDT.Rows(0)("PINCODE") & "")
                RetTop.CITY = Trim(HelpDT.Rows(0)("CITY") & "")
                RetTop.STATE_ID = Trim(HelpDT.Rows(0)("STATE_ID"))
                RetTop.STATE_CODE = Trim(HelpDT.Rows(0)("STATE_CODE") & "")
                RetTop.STATE_NAME = Trim(HelpDT.Rows(0)("STATE_NAME") & "")
                RetTop.COUNTRY = Trim(HelpDT.Rows(0)("COUNTRY") & "")
                RetTop.EMAIL_ID = Trim(HelpDT.Rows(0)("EMAIL_ID") & "")
                RetTop.CUSTOMER_STATUS = Trim(HelpDT.Rows(0)("CUSTOMER_STATUS") & "")
                RetTop.CALL_DESC = Trim(HelpDT.Rows(0)("CALL_DESC") & "")
                RetTop.GSTIN = Trim(HelpDT.Rows(0)("GSTIN") & "")
                RetTop.PHONE = Trim(HelpDT.Rows(0)("PHONE") & "")
                RetTop.MOBILE = Trim(HelpDT.Rows(0)("MOBILE") & "")
                RetTop.FAX = Trim(HelpDT.Rows(0)("FAX") & "")
                RetTop.RegType = Trim(HelpDT.Rows(0)("RegisterType") & "")
            End If
        Catch ex As Exception
            ' A failed read ends with Ret False, and any fields set before the error keep their
            ' values.
            MsgBox(ex.ToString)
            RetTop.Ret = False
        End Try
        ' The caller gets Ret True only when a first row was read without error.
        Return RetTop
    End Function
End Class
End Namespace
