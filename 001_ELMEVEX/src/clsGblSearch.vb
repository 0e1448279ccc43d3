' Lookup helpers that let the user pick one record from a master or API configuration table and
' hand it back as a typed result. Each method takes the same path: it sizes and fills the
' StrColName, StrColCap and StrColWidth arrays, builds the SQL text in HelpQry, opens a frmHelp
' dialog through PopulateControls, disposes the dialog, and then copies the first row of HelpDT
' into the return value. These arrays, HelpQry and HelpDT are held outside the methods rather than
' passed in. So the setup must come before PopulateControls, the read must come after the dialog
' closes, and two lookups must not interleave. Ret in each result tells the caller whether a row
' was read.
Imports ADODB
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Declared without As clauses, so both fields are typed Object and start as Nothing.
    ''' </summary>
    Dim CheckSingleProduct, CheckProductCodeRequired
#Region "SampleType"
    ''' <summary>
    ''' Lists every sample type with the highest STypeId first and returns the chosen id and name.
    ''' strDefText is trimmed and passed to PopulateControls as the starting text.
    ''' </summary>
    Function SampleTypeMaster(Optional ByVal strDefText As String = "") As SType
        ' ReDim (1) gives indices 0 and 1, one per selected column. Their order must match the
        ' SELECT order because the result below is read by position.
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "STypeId" : StrColName(1) = "SampleType"
        StrColCap(0) = "STypeId" : StrColCap(1) = "Sample Type"
        StrColWidth(0) = 0 : StrColWidth(1) = 520
        HelpQry = " Select STypeId, SampleType From  tblSampleTypeMst   Order by STypeId Desc "
        Dim RSampleTypeMaster As New frmHelp
        Dim SType1 As SType
        Dim cellval As String
        ' The dialog opens only when PopulateControls returns True. HelpDT is read either way, so
        ' whatever it holds after PopulateControls decides the result.
        If RSampleTypeMaster.PopulateControls(1, "SampleType Selection", 1, Trim(strDefText), True) = True Then RSampleTypeMaster.ShowDialog()
        ' The form is disposed before the result is read, because the selection is taken from
        ' HelpDT rather than from the form.
        RSampleTypeMaster.Dispose()
        Try

            ' Only row 0 is read, so when HelpDT holds several rows the first one wins. An empty
            ' table sets Ret False and leaves the other fields at their defaults.
            If HelpDT.Rows.Count <> 0 Then
                SType1.Ret = True
                ' Val reads the leading number in the cell's text, so "12" gives 12 and
                ' non-numeric text gives 0.
                SType1.STypeId = Val(HelpDT.Rows(0)(0))
                SType1.SampleType = Trim(HelpDT.Rows(0)(1))
            Else
                SType1.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return SType1
    End Function
    ''' <summary>
    ''' Same lookup as SampleTypeMaster, except that the query aliases tblSampleTypeMst as T and the
    ''' column names carry the same T. prefix.
    ''' </summary>
    Function SampleTypeMasterCourier(Optional ByVal strDefText As String = "") As SType
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "T.STypeId" : StrColName(1) = "T.SampleType"
        StrColCap(0) = "STypeId" : StrColCap(1) = "Sample Type"
        StrColWidth(0) = 0 : StrColWidth(1) = 520
        HelpQry = " Select  T.STypeId, T.SampleType From  tblSampleTypeMst T  Order by T.STypeId Desc "
        Dim RSampleTypeMaster As New frmHelp
        Dim SType1 As SType
        Dim cellval As String
        If RSampleTypeMaster.PopulateControls(1, "SampleType Selection", 1, Trim(strDefText), True) = True Then RSampleTypeMaster.ShowDialog()
        RSampleTypeMaster.Dispose()
        Try

            If HelpDT.Rows.Count <> 0 Then
                SType1.Ret = True
                SType1.STypeId = Val(HelpDT.Rows(0)(0))
                SType1.SampleType = Trim(HelpDT.Rows(0)(1))
            Else
                SType1.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return SType1
    End Function
    'APIPASSWORD
    Function ELMEVEX_Company_ApiConfigHelp(Optional ByVal StrDefText As String = "", _
                            Optional ByVal StrCond As String = "", Optional ByVal orderby As String = "") As ELMEVEX_Company_ApiConfigHelpType
        ' Lists API login rows with their company name and returns CompanyID, USERName and
        ' Password of the chosen row.
        ReDim StrColName(13), StrColCap(13), StrColWidth(13)
        StrColName(0) = "CompanyID" : StrColName(1) = "USERName" : StrColName(2) = "Password" : StrColName(3) = "Company_Name"
        StrColCap(0) = "CompanyID" : StrColCap(1) = "USERName" : StrColCap(2) = "Password" : StrColCap(3) = "Company_Name"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 0
        ' The where 1=1 lets StrCond start with " and ". For example, " and CompanyID=5" yields
        ' "... where 1=1  and CompanyID=5".
        HelpQry = "select companyid,username,password,company_name from  tblapiconfig as Ap left outer join ELMEVEX_COMPANY_MST CM on Ap.CompanyID=CM.Company_Id where  1=1 "
        HelpQry = HelpQry & StrCond

        Dim RTBS_ApiConfigHelp As New frmHelp
        Dim ELMEVEX_Company_ApiConfigHelpType1 As ELMEVEX_Company_ApiConfigHelpType
        If RTBS_ApiConfigHelp.PopulateControls(3, "Company ApiConfig Help", 1, Trim(StrDefText), True) = True Then RTBS_ApiConfigHelp.ShowDialog()
        RTBS_ApiConfigHelp.Dispose()
        Try
            ' There is no Else branch here, so an empty HelpDT leaves Ret as it was rather than
            ' setting it False.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_Company_ApiConfigHelpType1.Ret = True
                ' Cells are read by column name here, so the names must match those in HelpQry,
                ' not the array order.
                ELMEVEX_Company_ApiConfigHelpType1.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                ELMEVEX_Company_ApiConfigHelpType1.USERName = Trim(HelpDT.Rows(0)("USERName") & "")
                ELMEVEX_Company_ApiConfigHelpType1.Password = Trim(HelpDT.Rows(0)("Password") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Ret is forced False after any failed read, even when it was already set True before
            ' the failing cell.
            ELMEVEX_Company_ApiConfigHelpType1.Ret = False
        End Try
        Return ELMEVEX_Company_ApiConfigHelpType1
    End Function
    ''' <summary>
    ''' Lists every API configuration row with its company and branch names and returns all thirteen
    ''' selected columns of the chosen row.
    ''' </summary>
    Function ELMEVEX_ApiConfigHelp(Optional ByVal StrDefText As String = "", _
                            Optional ByVal StrCond As String = "", Optional ByVal orderby As String = "") As ELMEVEX_ApiConfigType
        ReDim StrColName(13), StrColCap(13), StrColWidth(13)

        ' The thirteen names follow the SELECT list one for one. The reads further down use the
        ' query's column names, so renaming a column in HelpQry means changing those reads too.
        StrColName(0) = "AId" : StrColName(1) = "CompanyID" : StrColName(2) = "BranchID" : StrColName(3) = "USERName"
        StrColName(4) = "BillType" : StrColName(5) = "Productiontype" : StrColName(6) = "URL" : StrColName(7) = "CustomerCode"
        StrColName(8) = "APIId" : StrColName(9) = "APISecret" : StrColName(10) = "Company_Name" : StrColName(11) = "Branch_Name"
        StrColName(12) = "Password"

        StrColCap(0) = "AId" : StrColCap(1) = "CompanyID" : StrColCap(2) = "BranchID" : StrColCap(3) = "User Name"
        StrColCap(4) = "Bill Type" : StrColCap(5) = "Production type" : StrColCap(6) = "URL" : StrColCap(7) = "CustomerCode"
        StrColCap(8) = "APIId" : StrColCap(9) = "APISecret" : StrColCap(10) = "Company Name" : StrColCap(11) = "Branch Name"
        StrColCap(12) = "Password"

        ' Only the user name, bill type, production type, APISecret and company name columns get a
        ' nonzero width.
        StrColWidth(0) = 0 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 150
        StrColWidth(4) = 150 : StrColWidth(5) = 150 : StrColWidth(6) = 0 : StrColWidth(7) = 0
        StrColWidth(8) = 0 : StrColWidth(9) = 200 : StrColWidth(10) = 200 : StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' This query has no WHERE clause of its own, so any filter in StrCond must begin with "
        ' where ". For example, " where AC.CompanyID=2" with an empty orderby gives "... Branch_Id
        ' where AC.CompanyID=2 Order by  AId desc".
        HelpQry = "select AId,CompanyID,BranchID,USERName,BillType,Productiontype,URL,CustomerCode,APIId,APISecret,Company_Name,Branch_Name,Password from TblApiConfig as AC left outer join ELMEVEX_COMPANY_MST as CM on AC.CompanyID=CM.Company_Id left outer join  ELMEVEX_COMPANY_BRANCH as CBM on AC.BranchID=CBM.Branch_Id "
        HelpQry = HelpQry & StrCond
        ' A non-empty orderby must end with a comma, because AId desc is always appended after it.
        ' For example, "Company_Name," gives "Order by Company_Name, AId desc".
        HelpQry = HelpQry & " Order by " & orderby & " AId desc"
        Dim RTBS_ApiConfigHelp As New frmHelp
        Dim ELMEVEX_ApiConfigType1 As ELMEVEX_ApiConfigType
        If RTBS_ApiConfigHelp.PopulateControls(3, "Api Config Help", 1, Trim(StrDefText), True) = True Then RTBS_ApiConfigHelp.ShowDialog()
        RTBS_ApiConfigHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_ApiConfigType1.Ret = True
                ELMEVEX_ApiConfigType1.AId = Val(HelpDT.Rows(0)("AId"))
                ' Appending "" turns a NULL CompanyID into "", and Val("") gives 0, so a missing
                ' value reads as 0.
                ELMEVEX_ApiConfigType1.CompanyID = Val(HelpDT.Rows(0)("CompanyID") & "")
                ELMEVEX_ApiConfigType1.BranchID = Val(HelpDT.Rows(0)("BranchID") & "")
                ' USERName is trimmed without the & "" guard used elsewhere. A NULL here raises in
                ' the conversion, lands in the Catch, and returns Ret False.
                ELMEVEX_ApiConfigType1.USERName = Trim(HelpDT.Rows(0)("USERName"))
                ELMEVEX_ApiConfigType1.BillType = Trim(HelpDT.Rows(0)("BillType") & "")
                ELMEVEX_ApiConfigType1.Productiontype = Trim(HelpDT.Rows(0)("Productiontype") & "")
                ELMEVEX_ApiConfigType1.URL = Trim(HelpDT.Rows(0)("URL") & "")
                ELMEVEX_ApiConfigType1.CustomerCode = Trim(HelpDT.Rows(0)("CustomerCode") & "")
                ELMEVEX_ApiConfigType1.APIId = Trim(HelpDT.Rows(0)("APIId") & "")
                ELMEVEX_ApiConfigType1.APISecret = Trim(HelpDT.Rows(0)("APISecret") & "")
                ' Company_Name and Branch_Name come from left outer joins, so they are NULL when
                ' no company or branch row matches; they then read as empty text.
                ELMEVEX_ApiConfigType1.Company_Name = Trim(HelpDT.Rows(0)("Company_Name") & "")
                ELMEVEX_ApiConfigType1.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name") & "")
                ELMEVEX_ApiConfigType1.Password = Trim(HelpDT.Rows(0)("Password") & "")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ELMEVEX_ApiConfigType1.Ret = False
        End Try
        Return ELMEVEX_ApiConfigType1
    End Function
   
    ''' <summary>
    ''' Customer contact lookup. StrCond is added after where 1=1, so it should start with " and ".
    ''' Orderby_Decending picks descending or ascending Customer_Id order, with descending as the
    ''' default.
    ''' </summary>
    Function ELMEVEX_SBH_Contact(Optional ByVal StrDefText As String = "", _
                        Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_CustomerType
        ReDim StrColName(69), StrColCap(69), StrColWidth(69)
        ' Only indices 0 to 3 are filled, matching the four selected columns. Area_Code is shown
        ' under the caption "Contact Number".
        StrColName(0) = "Customer_Id" : StrColName(1) = "Customer_Name" : StrColName(2) = "Contact_Person"
        StrColName(3) = "Area_Code"
        StrColCap(0) = "Customer Id" : StrColCap(1) = "Customer Name" : StrColCap(2) = "Contact Person"
        StrColCap(3) = "Contact Number"
        StrColWidth(0) = 40 : StrColWidth(1) = 250 : StrColWidth(2) = 80
        StrColWidth(3) = 80

        HelpQry = " select distinct Customer_Id,Customer_Name,Contact_Person,Area_Code From  ELMEVEX_CUSTOMER_MST   where 1=1 "
        HelpQry = HelpQry & StrCond
        ' With the default True, the highest Customer_Id is listed first.
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by Customer_Id desc"
        Else
            HelpQry = HelpQry & " Order by Customer_Id asc"
        End If

        Dim RTBS_CustomerHelpCon As New frmHelp
        Dim ELMEVEX_CustomerType1 As ELMEVEX_CustomerType
        If RTBS_CustomerHelpCon.PopulateControls(2, " Contact Person Help", 1, Trim(StrDefText), True) = True Then RTBS_CustomerHelpCon.ShowDialog()
        RTBS_CustomerHelpCon.Dispose()
        Try
            ' An empty HelpDT leaves Ret unchanged, because Ret is only set inside this branch or
            ' in the Catch.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CustomerType1.Ret = True
                ELMEVEX_CustomerType1.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ' Customer_Name has no & "" guard, so a NULL name fails here and the Catch sets
                ' Ret False.
                ELMEVEX_CustomerType1.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_CustomerType1.Contact_Person = Trim(HelpDT.Rows(0)("Contact_Person") & "")
                ELMEVEX_CustomerType1.Area_Code = Trim(HelpDT.Rows(0)("Area_Code") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ELMEVEX_CustomerType1.Ret = False
        End Try
        Return ELMEVEX_CustomerType1
    End Function
    ''' <summary>
    ''' Same query, columns and result as ELMEVEX_SBH_Contact. Only the first PopulateControls
    ''' argument differs, 3 here against 2 there.
    ''' </summary>
    Function ELMEVEX_SBH_Contact_No(Optional ByVal StrDefText As String = "", _
                    Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_CustomerType
        ReDim StrColName(69), StrColCap(69), StrColWidth(69)
        StrColName(0) = "Customer_Id" : StrColName(1) = "Customer_Name" : StrColName(2) = "Contact_Person"
        StrColName(3) = "Area_Code"
        StrColCap(0) = "Customer Id" : StrColCap(1) = "Customer Name" : StrColCap(2) = "Contact Person"
        StrColCap(3) = "Contact Number"
        StrColWidth(0) = 40 : StrColWidth(1) = 250 : StrColWidth(2) = 80
        StrColWidth(3) = 80

        ' StrCond sits between where 1=1 and the ORDER BY appended below. It can add filters but
        ' cannot carry its own ORDER BY.
        HelpQry = " select distinct Customer_Id,Customer_Name,Contact_Person,Area_Code From  ELMEVEX_CUSTOMER_MST   where 1=1 "
        HelpQry = HelpQry & StrCond
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by Customer_Id desc"
        Else
            HelpQry = HelpQry & " Order by Customer_Id asc"
        End If

        Dim RTBS_CustomerHelpCon As New frmHelp
        Dim ELMEVEX_CustomerType1 As ELMEVEX_CustomerType
        If RTBS_CustomerHelpCon.PopulateControls(3, " Contact Person Help", 1, Trim(StrDefText), True) = True Then RTBS_CustomerHelpCon.ShowDialog()
        RTBS_CustomerHelpCon.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CustomerType1.Ret = True
                ' Fields are copied by column name, in the same way as in ELMEVEX_SBH_Contact, so
                ' both methods return identical values for the same row.
                ELMEVEX_CustomerType1.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_CustomerType1.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_CustomerType1.Contact_Person = Trim(HelpDT.Rows(0)("Contact_Person") & "")
                ELMEVEX_CustomerType1.Area_Code = Trim(HelpDT.Rows(0)("Area_Code") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ELMEVEX_CustomerType1.Ret = False
        End Try
        Return ELMEVEX_CustomerType1
    End Function
#End Region
#Region "YARN TYPE"
    ''' <summary>
    ''' Lists every yarn type with the highest id first. StrDefHelpName is passed as the caption
    ''' argument of PopulateControls, and the query takes no caller filter.
    ''' </summary>
    Function YarnTypeMst_Help(Optional ByVal StrDefText As String = "", _
                                     Optional ByVal StrDefHelpName As String = "") As YarnTypeMst_Type
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "YARN_TYPE_ID" : StrColName(1) = "YARN_TYPE"
        StrColCap(0) = "YARN TYPE ID" : StrColCap(1) = "YARN TYPE"
        StrColWidth(0) = 0 : StrColWidth(1) = 550
        HelpQry = " Select tblYARNTYPEMST.YARN_TYPE_ID,tblYARNTYPEMST.YARN_TYPE From tblYARNTYPEMST Where 1=1 ORDER BY YARN_TYPE_ID DESC"
        Dim RYarnTypeMst As New frmHelp
        ' The local shares its name with the structure type. From here on, YarnTypeMst_Type inside
        ' the method refers to this variable.
        Dim YarnTypeMst_Type As YarnTypeMst_Type
        If RYarnTypeMst.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then RYarnTypeMst.ShowDialog()
        RYarnTypeMst.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnTypeMst_Type.Ret = True
                ' Values are read by position: index 0 is YARN_TYPE_ID and index 1 is YARN_TYPE,
                ' in SELECT order.
                YarnTypeMst_Type.YARN_TYPE_ID = Val(HelpDT.Rows(0)(0))
                YarnTypeMst_Type.YARN_TYPE = Trim(HelpDT.Rows(0)(1))
            Else
                YarnTypeMst_Type.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return YarnTypeMst_Type
    End Function
#End Region

#Region "YARN COUNT"
    ''' <summary>
    ''' Lists yarn counts, optionally filtered by StrCond, with the highest id first, and returns
    ''' the chosen id and description.
    ''' </summary>
    Function YarnCount_Help(Optional ByVal StrDefText As String = "", _
                                    Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As YarnCount_Type
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "YARN_COUNT_ID" : StrColName(1) = "YARN_COUNT_DESCRIPTION"
        StrColCap(0) = "YARN COUNT iD" : StrColCap(1) = "YARN COUNT"
        StrColWidth(0) = 0 : StrColWidth(1) = 550
        ' StrCond is placed between WHERE 1=1 and the ORDER BY. For example, " AND
        ' YARN_COUNT_ID=4" yields "... WHERE 1=1  AND YARN_COUNT_ID=4 ORDER BY YARN_COUNT_ID
        ' DESC".
        HelpQry = " SELECT TBLYARNCOUNTMST.YARN_COUNT_ID,TBLYARNCOUNTMST.YARN_COUNT_DESCRIPTION FROM TBLYARNCOUNTMST WHERE 1=1 " & StrCond & " ORDER BY YARN_COUNT_ID DESC"
        Dim RYarnCountMst As New frmHelp
        ' As in YarnTypeMst_Help, the local hides the type name for the rest of the method.
        Dim YarnCount_Type As YarnCount_Type
        If RYarnCountMst.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then RYarnCountMst.ShowDialog()
        RYarnCountMst.Dispose()
        Try
            ' Only the first row of HelpDT is used. An empty table returns Ret False with the id
            ' at 0.
            If HelpDT.Rows.Count <> 0 Then
                YarnCount_Type.Ret = True
                YarnCount_Type.YARN_COUNT_ID = Val(HelpDT.Rows(0)(0))
                YarnCount_Type.YARN_COUNT_DESCRIPTION = Trim(HelpDT.Rows(0)(1))
            Else
                YarnCount_Type.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return YarnCount_Type
    End Function
#End Region
End Class
End Namespace
