' Each function opens a search dialog over one master table and returns the row the user picked as
' a typed result. Every function follows the same steps. It fills the shared column arrays
' StrColName, StrColCap and StrColWidth, builds the shared SQL text HelpQry with the caller's
' StrCond appended, runs frmHelp through PopulateControls and ShowDialog, and disposes the form.
' It then copies row 0 of the shared HelpDT table into the result. Ret is True only when HelpDT
' had a row and copying did not fail. The shared fields are overwritten on every call, so only the
' last lookup's layout and query remain in them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists consignees joined to their customers, sorted by consignee name, and returns the chosen
    ''' consignee with its customer's name and code. StrDefText is trimmed and passed to
    ''' PopulateControls as the starting text. StrCond must start with a connective such as " and
    ''' CO.Customer_Id=5", because it is appended directly after the join condition.
    ''' </summary>
    Function ELMEVEX_ConsigneeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ConsigneeType
        ' The three arrays are index-aligned, so entry i of each describes the same column. Only
        ' name, code and contact person get a nonzero width. The other columns are still selected
        ' and copied into the result.
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}
        StrColName(0) = "Consignee_Id"
        StrColName(1) = "Consignee_Name"
        StrColName(2) = "Consignee_Code"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Contact_Person"
        StrColName(5) = "Address1"
        StrColName(6) = "Address2"
        StrColName(7) = "Area_Code"
        StrColName(8) = "City"
        StrColName(9) = "Zip_Code"
        StrColName(10) = "State"
        StrColName(11) = "Country"
        StrColName(12) = "Phone"
        StrColName(13) = "Fax"
        StrColName(14) = "EmailId"
        StrColName(15) = "TIN_No"
        StrColName(16) = "Company_Id"
        StrColName(17) = "Active"
        StrColName(18) = "Customer_Name"
        StrColName(19) = "Customer_Code"

        StrColCap(0) = "Consignee_Id"
        StrColCap(1) = "Consignee Name"
        StrColCap(2) = "Consignee Code"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Contact Person"
        StrColCap(5) = "Address1"
        StrColCap(6) = "Address2"
        StrColCap(7) = "Area_Code"
        StrColCap(8) = "City"
        StrColCap(9) = "Zip_Code"
        StrColCap(10) = "State"
        StrColCap(11) = "Country"
        StrColCap(12) = "Phone"
        StrColCap(13) = "Fax"
        StrColCap(14) = "EmailId"
        StrColCap(15) = "TIN_No"
        StrColCap(16) = "Company_Id"
        StrColCap(17) = "Active"
        StrColCap(18) = "Customer Name"
        StrColCap(19) = "Customer Code"

        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 170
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
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0

        ' The comma join with CO.Customer_Id=CU.Customer_Id acts as an inner join, so a consignee
        ' whose customer row does not exist is not listed. "1=1" lets every StrCond begin with
        ' "and".
        HelpQry = " select CO.Consignee_Id,CO.Consignee_Name,CO.Consignee_Code,CO.Customer_Id,CO.Contact_Person,CO.Address1,CO.Address2,CO.Area_Code,CO.City, " & _
                  " CO.Zip_Code,CO.State, " & _
                  " CO.Country,CO.Phone,CO.Fax,CO.EmailId,CO.TIN_No,CO.Company_Id,CO.Active,CU.Customer_Name,CU.Customer_Code from TblConsigneeMaster as CO,ELMEVEX_CUSTOMER_MST as CU where 1=1 and CO.Customer_Id=CU.Customer_Id"

        ' StrCond goes in before ORDER BY, so it can only add WHERE conditions.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by CO.Consignee_Name asc"
        Dim type As ELMEVEX_ConsigneeType
        Dim FRMHLP As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise the form is
        ' disposed unseen and HelpDT is read as it stands.
        If FRMHLP.PopulateControls(1, "Consignee Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        ' The result is taken from HelpDT rather than from the form, so disposing the form before
        ' reading it does not lose the selection.
        FRMHLP.Dispose()
        Try
            ' With no row the result keeps its default values: Ret False, numbers 0 and strings
            ' Nothing.
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                ' Appending "" turns a DBNull value into an empty string, so Val gives 0 and Trim
                ' gives "" for NULL columns. Consignee_Code also goes through Val: "0045" becomes
                ' 45, and a code with no leading digits, such as "C12", becomes 0.
                type.Consignee_Id = Val(HelpDT.Rows(0).Item("Consignee_Id") & "")
                type.Consignee_Name = Trim(HelpDT.Rows(0).Item("Consignee_Name") & "")
                type.Consignee_Code = Val(HelpDT.Rows(0).Item("Consignee_Code") & "")
                type.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id") & "")
                type.Contact_Person = Trim(HelpDT.Rows(0).Item("Contact_Person") & "")
                type.Address1 = Trim(HelpDT.Rows(0).Item("Address1") & "")
                type.Address2 = Trim(HelpDT.Rows(0).Item("Address2") & "")
                type.Area_Code = Trim(HelpDT.Rows(0).Item("Area_Code") & "")
                type.City = Trim(HelpDT.Rows(0).Item("City") & "")
                type.Zip_Code = Trim(HelpDT.Rows(0).Item("Zip_Code") & "")
                type.State = Trim(HelpDT.Rows(0).Item("State") & "")
                type.Country = Trim(HelpDT.Rows(0).Item("Country") & "")
                type.Phone = Trim(HelpDT.Rows(0).Item("Phone") & "")
                type.Fax = Trim(HelpDT.Rows(0).Item("Fax") & "")
                type.EmailId = Trim(HelpDT.Rows(0).Item("EmailId") & "")
                type.TIN_No = Trim(HelpDT.Rows(0).Item("TIN_No") & "")
                type.Company_Id = Val(HelpDT.Rows(0).Item("Company_Id") & "")
                type.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
                ' Customer_Code and Customer_Name come from the CU side of the join.
                type.Customer_Code = Val(HelpDT.Rows(0).Item("Customer_Code") & "")
                type.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name") & "")
            End If
        Catch ex As System.Exception
            ' The full exception text is shown and Ret is forced to False. Fields copied before
            ' the failing column keep their values.
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists company parameter rows joined to company names, newest company id first, and returns
    ''' the chosen row's flags as trimmed text.
    ''' </summary>
    Function ELMEVEX_ParameterHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ParameterType
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Company_Id"
        StrColName(1) = "Company_Name"
        StrColName(2) = "With_DCRate"
        StrColName(3) = "Direct_Print"
        StrColName(4) = "With_Inventory"
        StrColName(5) = "Signature_Required"

        StrColCap(0) = "Company_Id"
        StrColCap(1) = "Company_Name"
        StrColCap(2) = "With_DCRate"
        StrColCap(3) = "Direct_Print"
        StrColCap(4) = "With_Inventory"
        StrColCap(5) = "Signature_Required"

        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 50
        StrColWidth(3) = 50
        StrColWidth(4) = 50
        StrColWidth(5) = 50

        ' The WHERE clause already holds the join condition, so StrCond must still start with
        ' "AND".
        HelpQry = "SELECT P.COMPANY_ID,C.COMPANY_NAME, P.WITH_DCRATE,P.DIRECT_PRINT,P.WITH_INVENTORY ,P.SIGNATURE_REQUIRED" & _
                  " FROM ELMEVEX_PARAMETERS_MST AS P,ELMEVEX_COMPANY_MST AS C WHERE(P.COMPANY_ID = C.COMPANY_ID)"

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " ORDER BY P.COMPANY_ID DESC"
        Dim typ As ELMEVEX_ParameterType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Parameter Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                typ.Ret = True
                typ.Company_Id = Val(HelpDT.Rows(0).Item("Company_Id") & "")
                ' Company_Name is the only column here read without appending "". A NULL name
                ' makes Trim fail its conversion, which the Catch reports, and Ret becomes False.
                typ.Company_Name = Trim(HelpDT.Rows(0).Item("Company_Name"))
                typ.With_DCRate = Trim(HelpDT.Rows(0).Item("With_DCRate") & "")
                typ.Direct_Print = Trim(HelpDT.Rows(0).Item("Direct_Print") & "")
                typ.With_Inventory = Trim(HelpDT.Rows(0).Item("With_Inventory") & "")
                typ.Signature_Required = Trim(HelpDT.Rows(0).Item("Signature_Required") & "")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            typ.Ret = False
        End Try
        Return typ
    End Function

    ''' <summary>
    ''' Lists tax masters in descending description order and returns the chosen tax. The percentage
    ''' is returned as text with two decimals.
    ''' </summary>
    Function ELMEVEX_TaxHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_TaxType

        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Tax_Id"
        StrColName(1) = "Tax_Description"
        StrColName(2) = "Tax_Code"
        StrColName(3) = "Tax_Percentage"
        StrColName(4) = "Active"
        StrColName(5) = "Tax_Type"
        StrColName(6) = "Comp_Id"

        StrColCap(0) = "Tax_Id"
        StrColCap(1) = "Tax_Description"
        StrColCap(2) = "Tax_Code"
        StrColCap(3) = "Tax_Percentage"
        StrColCap(4) = "Active"
        StrColCap(5) = "Tax_Type"
        StrColCap(6) = "Comp_Id"

        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 150
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0

        ' The T alias is used only on Active. StrCond may therefore name columns with or without
        ' "T.".
        HelpQry = "select Tax_Id,Tax_Description,Tax_Code,Tax_Percentage,T.Active,Tax_Type,Comp_Id from ELMEVEX_TAX_MST T where 1=1  "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Tax_Description Desc"
        Dim type As ELMEVEX_TaxType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Tax Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                ' Columns are read by position, so the select list must keep the order Tax_Id,
                ' Tax_Description, Tax_Code, Tax_Percentage, Active, Tax_Type, Comp_Id. Tax_Id and
                ' Tax_Description have no "" appended, so a NULL in either raises the error
                ' handled below.
                type.Tax_Id = Val(HelpDT.Rows(0).Item(0))
                type.Tax_Description = Trim(HelpDT.Rows(0).Item(1))
                type.Tax_Code = Trim(HelpDT.Rows(0).Item(2) & "")
                ' Val then Format gives a fixed two-decimal string: "18" becomes "18.00", "5.5"
                ' becomes "5.50", and NULL becomes "0.00".
                type.Tax_Percentage = Format(Val(HelpDT.Rows(0).Item(3) & ""), "#0.00")
                ' The table's Active column is stored in the Tax_Active field, and Comp_Id is
                ' stored in Company_Id.
                type.Tax_Active = Trim(HelpDT.Rows(0).Item(4) & "")
                type.Tax_Type = Trim(HelpDT.Rows(0).Item(5) & "")
                type.Company_Id = Val(HelpDT.Rows(0).Item(6) & "")

            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists units of measure in descending description order. PopulateControls receives 2 as its
    ''' first argument here, where the consignee, parameter and tax lookups pass 1.
    ''' </summary>
    Function ELMEVEX_UOMHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UOMType

        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "UOM_Id"
        StrColName(1) = "UOM_Code"
        StrColName(2) = "UOM_Description"
        StrColName(3) = "formalName"
        StrColName(4) = "UQC"
        StrColName(5) = "Active"

        StrColCap(0) = "UOM_Id"
        StrColCap(1) = "UOM_Code"
        StrColCap(2) = "UOM_Description"
        StrColCap(3) = "formalName"
        StrColCap(4) = "UQC"
        StrColCap(5) = "Active"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 150
        StrColWidth(3) = 250
        StrColWidth(4) = 250
        StrColWidth(5) = 0

        HelpQry = " select UOM_Id,UOM_Code,UOM_Description,formalName,UQC,Active  from ELMEVEX_UOM_MST where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by UOM_Description Desc"
        Dim type As ELMEVEX_UOMType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "UOM Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.UOM_Id = Val(HelpDT.Rows(0).Item(0))
                ' UOM_Code is converted with Val, so "12" becomes 12 and a code with no leading
                ' digits becomes 0. UOM_Id and UOM_Description are read without appending "".
                type.UOM_Code = Val(HelpDT.Rows(0).Item(1) & "")
                type.UOM_Description = Trim(HelpDT.Rows(0).Item(2))
                type.formalName = Trim(HelpDT.Rows(0).Item(3) & "")
                type.UQC = Trim(HelpDT.Rows(0).Item(4) & "")
                type.Active = Trim(HelpDT.Rows(0).Item(5) & "")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists product categories by ascending description and returns the chosen category with its
    ''' tax and VAT settings.
    ''' </summary>
    Function ELMEVEX_ProductCategoryHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductCategoryType

        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "Category_Id"
        StrColName(1) = "Category_Code"
        StrColName(2) = "Category_Description"
        ' The database column CHSNCode is captioned HSNCode and ends up in the HsnCode field.
        StrColName(3) = "CHSNCode"
        StrColName(4) = "Active"
        StrColName(5) = "Tax_Id"
        StrColName(6) = "VAT_Percentage"
        StrColName(7) = "ApplicableForAll"

        StrColCap(0) = "Category Id"
        StrColCap(1) = "Category Code"
        StrColCap(2) = "Category Description"
        StrColCap(3) = "HSNCode"
        StrColCap(4) = "Active"
        StrColCap(5) = "Tax_Id"
        StrColCap(6) = "VAT_Percentage"
        StrColCap(7) = "ApplicableForAll"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 300
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0

        HelpQry = " select Category_Id,Category_Code,Category_Description,CHSNCode,Active,Tax_Id,VAT_Percentage,ApplicableForAll " & _
        " from ELMEVEX_PRODUCT_CATEGORY_MST as pc where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Category_Description asc"
        Dim type As ELMEVEX_ProductCategoryType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Product Category Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                ' Columns 0 to 3, 5 and 6 are read by position, while Active and ApplicableForAll
                ' are read by name. Reordering the select list therefore affects only the
                ' positional reads.
                type.Category_Id = Val(HelpDT.Rows(0).Item(0))
                type.Category_Code = Val(HelpDT.Rows(0).Item(1) & "")
                type.Category_Description = Trim(HelpDT.Rows(0).Item(2))
                type.HsnCode = Trim(HelpDT.Rows(0).Item(3) & "")
                type.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
                type.Tax_Id = Val(HelpDT.Rows(0).Item(5) & "")
                ' VAT_Percentage stays numeric through Val, so "12.5" becomes 12.5 and is not
                ' formatted the way the tax lookup formats Tax_Percentage.
                type.VAT_Percentage = Val(HelpDT.Rows(0).Item(6) & "")
                type.ApplicableForAll = Trim(HelpDT.Rows(0).Item("ApplicableForAll") & "")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists brands alphabetically with only the brand text visible, and returns id, brand and
    ''' Active.
    ''' </summary>
    Function ELMEVEX_BrandHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_Brand

        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "Brand_Id"
        StrColName(1) = "Brand"
        StrColName(2) = "Active"

        StrColCap(0) = "Brand_Id"
        StrColCap(1) = "Brand"
        StrColCap(2) = "Active"

        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 0

        HelpQry = " select Brand_Id,Brand,Active  from ELMEVEX_Brand_MST where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Brand asc"
        Dim type As ELMEVEX_Brand
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Brand Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.Brand_Id = Val(HelpDT.Rows(0).Item(0))
                ' The Brand text is read without appending "", so a NULL brand raises the error
                ' reported below.
                type.Brand = Trim(HelpDT.Rows(0).Item(1))
                type.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function
    ''' <summary>
    ''' Lists currencies alphabetically by name and returns code, symbol, decimals and exchange
    ''' rate.
    ''' </summary>
    Function ELMEVEX_CurrencyHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CurrencyType

        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "CurrencyId"
        StrColName(1) = "CurrencyCode"
        StrColName(2) = "Currency"
        StrColName(3) = "Symbol"
        StrColName(4) = "Active"
        StrColName(5) = "BaseCurrency"
        StrColName(6) = "CURRENCY_DECIMAL"
        StrColName(7) = "EXCHANGE_RATE"

        StrColCap(0) = "Currency Id"
        StrColCap(1) = "Currency Code"
        StrColCap(2) = "Currency"
        StrColCap(3) = "Symbol"
        StrColCap(4) = "Active"
        StrColCap(5) = "BaseCurrency"
        StrColCap(6) = "CURRENCY_DECIMAL"
        StrColCap(7) = "EXCHANGE_RATE"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 300
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0

        HelpQry = " Select CurrencyId,CurrencyCode,Currency,Symbol,Active,BaseCurrency,CURRENCY_DECIMAL,EXCHANGE_RATE " & _
        " from CurrencyMaster where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Currency asc"
        Dim type As ELMEVEX_CurrencyType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Currency Help", 1, Trim(StrDefText), True) = True Then
            FRMHLP.ShowDialog()
        End If
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.CurrencyId = Val(HelpDT.Rows(0).Item(0))
                ' CurrencyCode and Currency are read without appending "", so NULL in either
                ' raises the error reported below.
                type.CurrencyCode = Trim(HelpDT.Rows(0).Item(1))
                type.Currency = Trim(HelpDT.Rows(0).Item(2))
                type.Symbol = Trim(HelpDT.Rows(0).Item(3) & "")
                type.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
                type.BaseCurrency = Trim(HelpDT.Rows(0).Item("BaseCurrency") & "")
                ' CURRENCY_DECIMAL is kept as trimmed text. EXCHANGE_RATE is converted with Val,
                ' which reads only a period as the decimal point whatever the culture, so "82.50"
                ' becomes 82.5.
                type.CURRENCY_DECIMAL = Trim(HelpDT.Rows(0).Item("CURRENCY_DECIMAL") & "")
                type.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE") & "")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            type.Ret = False
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Department and designation lookups return their id, code and description in the UOM fields.
    ''' </summary>
    Function ELMEVEX_DEPARTMENTHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UOMType
        ' ReDim sizes each array to exactly three entries. Each following line sets the name,
        ' caption and width of one column together, so the arrays stay aligned.
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "DEPARTMENT_Id" : StrColCap(0) = "Department Id" : StrColWidth(0) = 0
        StrColName(1) = "DEPARTMENT_Code" : StrColCap(1) = "Department Code" : StrColWidth(1) = 100
        StrColName(2) = "DEPARTMENT_Description" : StrColCap(2) = "Department" : StrColWidth(2) = 300
        ' StrCond sits between "where 1=1" and ORDER BY, so it must begin with "and".
        HelpQry = " select DEPARTMENT_Id,DEPARTMENT_Code,DEPARTMENT_Description from ELMEVEX_DEPARTMENT_MST where 1=1 " & StrCond & " Order by DEPARTMENT_Description"
        Dim type As ELMEVEX_UOMType
        Dim FRMHLP As New frmHelp
        ' A single-line If with the same rule as the others: the dialog is shown only when
        ' PopulateControls returns True.
        If FRMHLP.PopulateControls(2, "Department Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.UOM_Id = Val(HelpDT.Rows(0).Item(0))
                ' Department_Code goes through Val, so a code with no leading digits becomes 0.
                ' None of the three columns has "" appended.
                type.UOM_Code = Val(HelpDT.Rows(0).Item(1))
                type.UOM_Description = Trim(HelpDT.Rows(0).Item(2))
            End If
        Catch ex As System.Exception
            ' Unlike the earlier lookups, this Catch leaves Ret unchanged. A failure after Ret =
            ' True therefore returns Ret True with the fields filled up to the failing column.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Same layout and flow as the department lookup, but over the designation table, again
    ''' returning id, code and description in the UOM fields.
    ''' </summary>
    Function ELMEVEX_DesignationHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UOMType
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "Designation_Id" : StrColCap(0) = "Designation Id" : StrColWidth(0) = 0
        StrColName(1) = "Designation_Code" : StrColCap(1) = "Designation Code" : StrColWidth(1) = 100
        StrColName(2) = "Designation_Description" : StrColCap(2) = "Designation" : StrColWidth(2) = 300
        HelpQry = " select Designation_Id,Designation_Code,Designation_Description from ELMEVEX_Designation_MST where 1=1 " & StrCond & " Order by Designation_Description"
        Dim type As ELMEVEX_UOMType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Designation Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.UOM_Id = Val(HelpDT.Rows(0).Item(0))
                type.UOM_Code = Val(HelpDT.Rows(0).Item(1))
                type.UOM_Description = Trim(HelpDT.Rows(0).Item(2))
            End If
        Catch ex As System.Exception
            ' Ret is not reset here either, so a failure partway through copying still returns Ret
            ' True.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists drivers by name and returns id, code, name, contact number and Active.
    ''' </summary>
    Function ELMEVEX_DriverHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DriverType
        ReDim StrColName(4), StrColCap(4), StrColWidth(4)
        StrColName(0) = "Driver_ID" : StrColCap(0) = "Driver Id" : StrColWidth(0) = 0
        StrColName(1) = "Driver_code" : StrColCap(1) = "Driver Code" : StrColWidth(1) = 100
        StrColName(2) = "Driver_Name" : StrColCap(2) = "Driver Name" : StrColWidth(2) = 250
        StrColName(3) = "Driver_Contact_Number" : StrColCap(3) = "Contact Number" : StrColWidth(3) = 150
        StrColName(4) = "Active" : StrColCap(4) = "Active" : StrColWidth(4) = 0
        ' isnull makes Driver_Contact_Number and Active empty strings instead of NULL, so their
        ' Trim calls below get text. Driver_code and Driver_Name are selected as stored.
        HelpQry = " select Driver_ID,Driver_code,Driver_Name,isnull(Driver_Contact_Number,'') as Driver_Contact_Number,isnull(Active,'') as Active" & _
                  " from ELMEVEX_Driver_Mst where 1=1 " & StrCond & " Order by Driver_Name"
        Dim type As ELMEVEX_DriverType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Driver Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.Driver_ID = Val(HelpDT.Rows(0).Item(0))
                ' Driver_code is converted with Val, so "007" becomes 7. All columns are read by
                ' position, matching the select order.
                type.Driver_code = Val(HelpDT.Rows(0).Item(1))
                type.Driver_Name = Trim(HelpDT.Rows(0).Item(2))
                type.Driver_Contact_Number = Trim(HelpDT.Rows(0).Item(3))
                type.Active = Trim(HelpDT.Rows(0).Item(4))
            End If
        Catch ex As System.Exception
            ' Ret is not reset on failure, so a caller can receive Ret True with later fields left
            ' at defaults.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists transporters by name and returns id, code, name, GSTIN and vehicle number.
    ''' </summary>
    Function ELMEVEX_TransporterHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_TransporterType
        ReDim StrColName(4), StrColCap(4), StrColWidth(4)
        StrColName(0) = "Trans_Id" : StrColCap(0) = "Trans Id" : StrColWidth(0) = 0
        StrColName(1) = "Trans_code" : StrColCap(1) = "Code" : StrColWidth(1) = 80
        StrColName(2) = "Transport_Name" : StrColCap(2) = "Transporter Name" : StrColWidth(2) = 250
        StrColName(3) = "GSTIN" : StrColCap(3) = "GSTIN" : StrColWidth(3) = 150
        StrColName(4) = "Vehicle_Number" : StrColCap(4) = "Vehicle Number" : StrColWidth(4) = 120
        ' GSTIN and Vehicle_Number are wrapped in isnull and aliased back to their own names, so
        ' NULLs arrive as empty strings and the names in StrColName still match the result
        ' columns.
        HelpQry = " select Trans_Id,Trans_code,Transport_Name,isnull(GSTIN,'') as GSTIN,isnull(Vehicle_Number,'') as Vehicle_Number" & _
                  " from ELMEVEX_Transporter_Mst where 1=1 " & StrCond & " Order by Transport_Name"
        Dim type As ELMEVEX_TransporterType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Transporter Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.Trans_Id = Val(HelpDT.Rows(0).Item(0))
                ' Trans_code is converted with Val, so only its leading digits are kept: "15"
                ' becomes 15, and a code with no leading digits becomes 0.
                type.Trans_code = Val(HelpDT.Rows(0).Item(1))
                type.Transport_Name = Trim(HelpDT.Rows(0).Item(2))
                type.GSTIN = Trim(HelpDT.Rows(0).Item(3))
                type.Vehicle_Number = Trim(HelpDT.Rows(0).Item(4))
            End If
        Catch ex As System.Exception
            ' Ret is not reset on failure, as in the other lookups after the currency lookup.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Lists banks by name and returns the chosen bank with address, contact details and opening
    ''' balance.
    ''' </summary>
    Function ELMEVEX_BankHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BankType
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "Bank_Id" : StrColCap(0) = "Bank Id" : StrColWidth(0) = 0
        StrColName(1) = "Bank_Code" : StrColCap(1) = "Bank Code" : StrColWidth(1) = 100
        StrColName(2) = "Bank_Name" : StrColCap(2) = "Bank Name" : StrColWidth(2) = 250
        StrColName(3) = "City" : StrColCap(3) = "City" : StrColWidth(3) = 150
        StrColName(4) = "Opening_Balance" : StrColCap(4) = "Opening Balance" : StrColWidth(4) = 0
        StrColName(5) = "Address1" : StrColCap(5) = "Address1" : StrColWidth(5) = 0
        StrColName(6) = "Address2" : StrColCap(6) = "Address2" : StrColWidth(6) = 0
        StrColName(7) = "Zip_Code" : StrColCap(7) = "Zip Code" : StrColWidth(7) = 0
        StrColName(8) = "State" : StrColCap(8) = "State" : StrColWidth(8) = 0
        StrColName(9) = "Country" : StrColCap(9) = "Country" : StrColWidth(9) = 0
        StrColName(10) = "Phone" : StrColCap(10) = "Phone" : StrColWidth(10) = 0
        StrColName(11) = "Fax" : StrColCap(11) = "Fax" : StrColWidth(11) = 0
        StrColName(12) = "EmailId" : StrColCap(12) = "EmailId" : StrColWidth(12) = 0
        ' Every column except Bank_Id, Bank_Code and Bank_Name is wrapped in isnull and aliased to
        ' its own name. This keeps the by-name reads below working and gives NULL text as "" and a
        ' NULL balance as 0.
        HelpQry = " select Bank_Id,Bank_Code,Bank_Name,isnull(City,'') as City,isnull(Opening_Balance,0) as Opening_Balance," & _
                  "isnull(Address1,'') as Address1,isnull(Address2,'') as Address2,isnull(Zip_Code,'') as Zip_Code,isnull(State,'') as State," & _
                  "isnull(Country,'') as Country,isnull(Phone,'') as Phone,isnull(Fax,'') as Fax,isnull(EmailId,'') as EmailId" & _
                  " from ELMEVEX_BANK_MST where 1=1 " & StrCond & " Order by Bank_Name"
        Dim type As ELMEVEX_BankType
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(2, "Bank Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                type.Bank_Id = Val(HelpDT.Rows(0).Item("Bank_Id"))
                ' Fields are read by column name, so the select list order can change as long as
                ' the aliases stay the same. Bank_Code goes through Val, so "0101" becomes 101.
                type.Bank_Code = Val(HelpDT.Rows(0).Item("Bank_Code"))
                type.Bank_Name = Trim(HelpDT.Rows(0).Item("Bank_Name"))
                type.City = Trim(HelpDT.Rows(0).Item("City"))
                ' A NULL Opening_Balance reaches Val as 0 because of the isnull in the query.
                type.Opening_Balance = Val(HelpDT.Rows(0).Item("Opening_Balance"))
                type.Address1 = Trim(HelpDT.Rows(0).Item("Address1"))
                type.Address2 = Trim(HelpDT.Rows(0).Item("Address2"))
                type.Zip_Code = Trim(HelpDT.Rows(0).Item("Zip_Code"))
                type.State = Trim(HelpDT.Rows(0).Item("State"))
                type.Country = Trim(HelpDT.Rows(0).Item("Country"))
                type.Phone = Trim(HelpDT.Rows(0).Item("Phone"))
                type.Fax = Trim(HelpDT.Rows(0).Item("Fax"))
                type.EmailId = Trim(HelpDT.Rows(0).Item("EmailId"))
            End If
        Catch ex As System.Exception
            ' Ret is not reset on failure.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

    ''' <summary>
    ''' Customer branches (ELMEVEX_BRANCH_MST as TBM); callers filter with " And TBM.Customer_Id=...".
    ''' Read by position, since the column names carry the table aliases.
    ''' </summary>
    Function ELMEVEX_BranchHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BranchType
        ' Entries 6 to 8 (customer id, state code and distance) have width 0 but are still
        ' selected and copied into the result.
        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "TBM.Branch_Id" : StrColCap(0) = "Branch Id" : StrColWidth(0) = 0
        StrColName(1) = "TBM.Branch_Name" : StrColCap(1) = "Branch Name" : StrColWidth(1) = 200
        StrColName(2) = "TCM.Customer_Name" : StrColCap(2) = "Customer Name" : StrColWidth(2) = 200
        StrColName(3) = "TBM.Contact_Person" : StrColCap(3) = "Contact Person" : StrColWidth(3) = 150
        StrColName(4) = "TBM.City" : StrColCap(4) = "City" : StrColWidth(4) = 100
        StrColName(5) = "TBM.Phone" : StrColCap(5) = "Phone" : StrColWidth(5) = 100
        StrColName(6) = "TBM.Customer_Id" : StrColCap(6) = "Customer Id" : StrColWidth(6) = 0
        StrColName(7) = "TBM.StateCode" : StrColCap(7) = "State Code" : StrColWidth(7) = 0
        StrColName(8) = "TBM.Distance" : StrColCap(8) = "Distance" : StrColWidth(8) = 0
        ' The left outer join keeps branches whose customer row is missing. For those branches
        ' Customer_Name comes back as "" through isnull, and Customer_Id is returned as stored.
        HelpQry = " select TBM.Branch_Id,TBM.Branch_Name,isnull(TCM.Customer_Name,'') as Customer_Name,isnull(TBM.Contact_Person,'') as Contact_Person," & _
                  "isnull(TBM.City,'') as City,isnull(TBM.Phone,'') as Phone,TBM.Customer_Id,isnull(TBM.StateCode,'') as StateCode,isnull(TBM.Distance,0) as Distance" & _
                  " from ELMEVEX_BRANCH_MST as TBM left outer join ELMEVEX_CUSTOMER_MST as TCM on TCM.Customer_Id = TBM.Customer_Id where 1=1 " & StrCond & " Order by TBM.Branch_Name"
        Dim type As ELMEVEX_BranchType
        Dim FRMHLP As New frmHelp
        ' PopulateControls receives 1 as its first argument here, unlike the lookups from UOM
        ' through bank, which pass 2.
        If FRMHLP.PopulateControls(1, "Customer Branch Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                type.Ret = True
                ' Branch_Id is converted with Val, and Branch_Name is read without a NULL guard,
                ' so a NULL name raises the error reported below.
                type.Branch_Id = Val(HelpDT.Rows(0).Item(0))
                type.Branch_Name = Trim(HelpDT.Rows(0).Item(1))
                type.Customer_Name = Trim(HelpDT.Rows(0).Item(2))
                type.Contact_Person = Trim(HelpDT.Rows(0).Item(3))
                type.City = Trim(HelpDT.Rows(0).Item(4))
                type.Phone = Trim(HelpDT.Rows(0).Item(5))
                type.Customer_Id = Val(HelpDT.Rows(0).Item(6))
                type.StateCode = Trim(HelpDT.Rows(0).Item(7))
                ' Distance is wrapped in isnull with 0 in the query, so a branch with no distance
                ' returns 0.
                type.Distance = Val(HelpDT.Rows(0).Item(8))
            End If
        Catch ex As System.Exception
            ' Ret is not reset, so a failure after Ret = True still returns Ret True with the
            ' fields copied so far.
            MsgBox(ex.ToString)
        End Try
        Return type
    End Function

End Class
End Namespace
