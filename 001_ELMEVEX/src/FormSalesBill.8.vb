' Sales-bill form helpers that read the item grid into a stock table, look up the last bill number
' and date and a default discount ledger, delete a bill, pick tax ledgers for grid rows, total
' other charges, and run the save-time checks. Lookups send SQL text to WovenService.ExecuteQuery
' and turn the returned XML into a DataSet with GetDataSet. Get_LastBillNo and Get_LastBillDate
' leave their results in the form fields LastBillno and salesBillDate, which Validate_ToSave reads
' afterwards. Each validation function ends with Exit Function after showing a message and
' focusing the control, so it returns the default False; only reaching the end returns True.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Text
Imports System.Net.Mail

Imports BarcodeLib.Barcode.Linear
Imports BarcodeLib.Barcode
Imports zxing
Imports System.Globalization
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web
Imports System.Web.Script
Imports System.Web.Script.Serialization
Imports System.Runtime

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds StockDt through Create_Stock_Table, then adds one row per grid line whose
    ''' serial-number cell is non-zero, so blank lines are skipped. ProductId comes from the
    ''' description cell's tag and BillStock from the secondary-quantity cell. Grid rows are
    ''' numbered from 1 to MaxRows.
    ''' </summary>
    Public Sub GetStockValidation()
        Dim rsProd As DataRow
        Dim Curr_Active_Row As Integer
        With GridDetails
            Call Create_Stock_Table()
            For Curr_Active_Row = 1 To .MaxRows
                ' The grid exposes a single current cell, so Row and Col must be set before every
                ' read of Text or CellTag.
                .Row = Curr_Active_Row
                .Col = COLSno
                If Val(.Text) <> 0 Then
                    rsProd = StockDt.NewRow
                    .Row = Curr_Active_Row
                    .Col = COLDesc
                    rsProd("ProductId") = Val(.CellTag)
                    .Row = Curr_Active_Row
                    .Col = COLSec_Qty
                    rsProd("BillStock") = Val(.Text)
                    StockDt.Rows.Add(rsProd)
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Stores the highest bill number for the current invoice type, fiscal year and company in
    ''' LastBillno. Each early exit leaves LastBillno at its previous value. Errors are shown as a
    ''' warning and are not rethrown.
    ''' </summary>
    Private Sub Get_LastBillNo()
        Dim Xml As String
        Dim SqlStr As String
        Dim Bil As New ELMEVEX.WovenServ.WovenService
        Bil = New ELMEVEX.WovenServ.WovenService
        Dim ds As DataSet
        ds = New System.Data.DataSet
        Try

            ' Doubling apostrophes keeps the type and year inside their SQL literals. Val forces
            ' the company id to a number.
            SqlStr = " select Max(Sales_Bill_No) as Sales_Bill_No from ELMEVEX_SALES_BILL_HEADER where Type = '" & Replace(InvoiceType, "'", "''") & "' and Fiscal_Year ='" & Replace(gblFiscalYear, "'", "''") & "' and Company_Id = " & Val(gblCompDet.CompanyId)
            Xml = Bil.ExecuteQuery(Trim(SqlStr)).OuterXml
            ds = GetDataSet(Xml)
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Count = 0 Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables(0).Columns.Count = 0 Then Exit Sub
            ' No bill yet in this type, year and company: max gives NULL, the last number is 0.
            LastBillno = Val(ds.Tables(0).Rows(0).Item("Sales_Bill_No").ToString)
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The result goes into the salesBillDate field rather than the function's return value, and
    ''' that field is what Validate_ToSave reads. Unlike Get_LastBillNo, the query does not filter
    ''' by invoice type.
    ''' </summary>
    Private Function Get_LastBillDate() As String
        Dim Xml, SqlStr As String
        Dim Bil As New ELMEVEX.WovenServ.WovenService
        Bil = New ELMEVEX.WovenServ.WovenService
        Dim ds As DataSet
        ds = New System.Data.DataSet
        Try
            ' Takes the header with the highest Sales_Bill_Id in the year and company, not the
            ' latest date. Style 112 gives an eight-digit yyyyMMdd string, which matches the
            ' pattern Validate_ToSave passes to ParseExact.
            SqlStr = " select top 1 convert(varchar(10),Sales_Bill_Date,112) as Sales_Bill_Date from ELMEVEX_Sales_Bill_Header where 1=1  " &
            " and Fiscal_Year ='" & Replace(gblFiscalYear, "'", "''") & "' and Company_Id = " & Val(gblCompDet.CompanyId) & " order by Sales_Bill_Id desc"

            Xml = Bil.ExecuteQuery(Trim(SqlStr)).OuterXml
            ds = GetDataSet(Xml)
            If ds Is Nothing Then Exit Function
            If ds.Tables.Count = 0 Then Exit Function
            If ds.Tables(0).Rows.Count = 0 Then Exit Function
            If ds.Tables(0).Columns.Count = 0 Then Exit Function
            ' When no row comes back, salesBillDate keeps whatever value it held before.
            salesBillDate = Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_Date"))
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Fetches one inactive customer in the 'Indirect Expenses' group and shows its name on
    ''' lblBillDisc, with its id in the label's Tag. There is no Try block, so a service error
    ''' reaches the caller.
    ''' </summary>
    Private Sub Disc_Initial()
        Dim Xml As String
        Dim SqlStr As String
        Dim Bil As New ELMEVEX.WovenServ.WovenService
        Bil = New ELMEVEX.WovenServ.WovenService

        SqlStr = "Select top 1 Customer_Id,Customer_Name from elmevex_Customer_Mst C, V_AccGrpMst V" &
        " where C.Group_Id=V.Group_Id" &
        " and GroupName='Indirect Expenses' and C.Active='N' "

        Xml = Bil.ExecuteQuery(SqlStr).OuterXml
        Dim ds As DataSet = GetDataSet(Xml)
        If ds.Tables.Count >= 1 AndAlso ds.Tables(0).Rows.Count > 0 Then
            ' DataTable column lookup falls back to a case-insensitive match, so "Customer_NAme"
            ' still finds the Customer_Name column.
            lblBillDisc.Text = Trim(ds.Tables(0).Rows(0).Item("Customer_NAme"))
            lblBillDisc.Tag = Val(ds.Tables(0).Rows(0).Item("Customer_Id"))
        End If

        ' The discount text box is cleared only when the service returns no table at all, not when
        ' it returns a table with no rows.
        If ds.Tables.Count = 0 Then
            txtBillDisc.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Deletes the bill whose header id is in TextboxBillNo.Tag. SalesBillDelete returns an empty
    ''' string on success and an error text otherwise. The AppStarting cursor is put back to Default
    ''' on every path out.
    ''' </summary>
    Private Sub Delete()
        Dim Message As String
        Dim objGen As New WovenServ.WovenService
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting

        Try
            Message = objGen.SalesBillDelete(Val(TextboxBillNo.Tag))
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        If Message = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            ' After a successful delete, ClearText resets the form for the next bill.
            Call ClearText()
        Else
            MsgBox(Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Opens the ledger search for a row's tax ledger. It passes the text typed in the CGST
    ''' description cell plus a filter string whose clauses each start with " and ": active only,
    ''' tax groups, Output type when VatSepReq is "Y", VAT category, matching percent and company. A
    ''' RowNo of 0 means the grid's active row.
    ''' </summary>
    Private Sub VAT_Help(Optional ByVal RowNo As Integer = 0)
        Dim TMPSQLSTR As String = ""
        Dim PONO As String
        'CREATE OBJECT.
        Dim objGen As WovenServ.WovenService
        objGen = New WovenServ.WovenService
        Dim ds As DataSet
        'CREATE OBJECT.
        Dim objSearch As New clsGblSearch
        Dim rs As clsGblSearch.ELMEVEX_CustomerType
        rs = New clsGblSearch.ELMEVEX_CustomerType

        Try

            With GridDetails
                If RowNo = 0 Then RowNo = GridDetails.ActiveRow

                TMPSQLSTR = TMPSQLSTR & " and tc.Active = 'Y'"
                Dim groupids As String = ""
                groupids = Get_Tax_GrpIds()
                ' Get_Tax_GrpIds gives a comma-separated id list. An empty list adds no group
                ' filter at all.
                If groupids.Length <> 0 Then TMPSQLSTR = TMPSQLSTR & " and tc.Group_Id in (" & groupids & ")"
                If VatSepReq = "Y" Then TMPSQLSTR = TMPSQLSTR & " and tc.TaxType= 'Output'"
                TMPSQLSTR = TMPSQLSTR & " and tc.TaxCat in ('VAT')"
                .Row = RowNo
                .Col = COLCGSTPer
                ' The percent is normalized through Val, so a cell showing "9.00" becomes Val 9
                ' and is sent as "tc.TaxPer=9".
                TMPSQLSTR = TMPSQLSTR & " and tc.TaxPer=" & Val(.Text).ToString
                TMPSQLSTR = TMPSQLSTR & " and tc.Company_Id =" & Val(gblCompId)
                .Row = RowNo
                .Col = COLCGSTDesc
                rs = objSearch.ELMEVEX_CustomerHelp(Trim(.Text), TMPSQLSTR)
                ' The cells change only when the user picks a ledger. Cancelling leaves the row as
                ' it was.
                If rs.Ret = True Then
                    .Row = RowNo
                    .Col = COLCGSTDesc
                    .Text = rs.Customer_Name
                    ' The ledger id goes in the cell tag, while the visible text holds the ledger
                    ' name.
                    .CellTag = rs.Customer_Id
                    .Row = RowNo
                    .Col = COLCGSTPer
                    .Text = Val(rs.TaxPer)
                End If
            End With
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Works like VAT_Help, but the caller supplies the grid row, the percent and ledger columns,
    ''' and the tax category. Only company, percent, category and the optional Output type are
    ''' filtered here; there is no Active or tax-group clause.
    ''' </summary>
    Private Sub VAT_Help_new(ByVal rowNo As Long, ByVal Percol As Long, ByVal Ledgercol As Long, ByVal TaxCat As String)
        Dim Sqlstr As String = ""

        'CREATE OBJECT.
        Dim objSearch As New clsGblSearch
        Dim rs As clsGblSearch.ELMEVEX_CustomerType
        rs = New clsGblSearch.ELMEVEX_CustomerType


        Dim rowCount As String = ""
        Try
            With GridDetails

                .Row = rowNo
                .Col = Percol
                ' Here the percent is compared as a quoted literal, e.g. '9' for a cell holding
                ' "9.00". The category below has its apostrophes doubled before quoting.
                Sqlstr = " And tc.TaxPer='" & Val(.Text) & "'"
                Sqlstr = Sqlstr & " and tc.Company_Id =" & Val(gblCompId)
                If VatSepReq = "Y" Then Sqlstr = Sqlstr & " and tc.TaxType= 'Output'"
                Sqlstr = Sqlstr & " and tc.TaxCat='" & Replace(TaxCat, "'", "''") & "'"

                .Row = rowNo
                .Col = Ledgercol
                rs = objSearch.ELMEVEX_CustomerHelp(Trim(GridDetails.Text), Sqlstr)
                If rs.Ret = True Then
                    .Row = rowNo
                    .Col = Ledgercol
                    .Text = Trim(rs.Customer_Name)
                    .CellTag = Val(rs.Customer_Id)
                End If
            End With

        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    ''' <summary>
    ''' Adds up the Amount column of every other-charges row whose selection cell holds a non-zero
    ''' value. For example, selected rows of 100 and 50.5 plus an unselected 20 give 150.5. The
    ''' total is formatted with Gen_Roundoff_Format and written to both the visible and the Act text
    ''' boxes.
    ''' </summary>
    Public Sub GridCalc_Other()
        Dim SNO As Integer
        Dim CurVal As Double
        TxtOtherCharge.Text = "0"
        Dim Total As Double = 0
        With GrdOtherCharges
            For SNO = 1 To .MaxRows
                .Row = SNO
                .Col = COLOSel
                CurVal = Val(.Text)
                ' Unselected rows jump straight to NextSNO_SI, so their amount is never read.
                If CurVal = 0 Then
                    GoTo NextSNO_SI
                End If
                .Row = SNO
                .Col = COLOAmount

                CurVal = Val(.Text)
                Total = Total + CurVal
NextSNO_SI:
            Next
        End With

        TxtOtherCharge.Text = Format((Total), Gen_Roundoff_Format)

        TxtOtherChargeAct.Text = Format((Total), Gen_Roundoff_Format)
    End Sub

    ''' <summary>
    ''' Applies only when ewaybillmandatory is "Y". A same-state bill is compared with the GstValue
    ''' threshold and an inter-state bill with IGSTvalue. Only a net amount strictly above the
    ''' threshold requires the transport details, e.g. 60000 against 50000; an amount exactly at the
    ''' threshold passes.
    ''' </summary>
    Private Function validate_EinvEwb() As Boolean
        If ewaybillmandatory = "Y" Then
            ' With no branch tag, the state test compares the company state code with txtStateCode
            ' as text, so "07" and "7" differ. With a branch, it compares both values numerically
            ' through Val.
            If Val(TextBoxBranch.Tag) = 0 Then
                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                    If Val(TextBoxNetAmount.Text) > Val(GstValue) Then
                        If Not ValidateEwayontransmode() Then
                            Return False
                        End If
                    End If

                Else
                    If Val(TextBoxNetAmount.Text) > Val(IGSTvalue) Then
                        If Not ValidateEwayontransmode() Then
                            Return False
                        End If
                    End If

                End If
            Else
                If Val(gblCompDet.StateCode) = Val(txtContactNo.Tag) Then
                    If Val(TextBoxNetAmount.Text) > Val(GstValue) Then
                        If Not ValidateEwayontransmode() Then
                            Return False
                        End If
                    End If
                Else
                    If Val(TextBoxNetAmount.Text) > Val(IGSTvalue) Then
                        If Not ValidateEwayontransmode() Then
                            Return False
                        End If
                    End If
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The required fields depend on the transport-mode index. Index 0 needs distance and
    ''' transporter id. Index 1, Road, needs distance, vehicle number, a vehicle type other than
    ''' index 0, and a transport document date that is not in the future. Index 2 needs distance,
    ''' document number, transporter name and that same date check. Any other index passes.
    ''' </summary>
    Private Function ValidateEwayontransmode() As Boolean
        If txtboxtransmode.SelectedIndex = 0 Then
            ' Non-numeric text also fails here, because Val("abc") is 0.
            If txtboxdistance.Text = "" Or Val(txtboxdistance.Text) = 0 Then
                MsgBox("Please Enter the Distance for E way bill", MsgBoxStyle.Information, Me.Text)
                ' Every failure switches to the taxes tab first, so the focused field is visible.
                TabBill.SelectedTab = tbTaxes
                txtboxdistance.Focus()
                Exit Function
            End If
            If txtboxtransid.Text = "" Then
                MsgBox("Please Enter the trans_id for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxtransid.Focus()
                Exit Function
            End If
        ElseIf txtboxtransmode.SelectedIndex = 1 Then ' Road

            If txtboxdistance.Text = "" Or Val(txtboxdistance.Text) = 0 Then
                MsgBox("Please Enter the Distance for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxdistance.Focus()
                Exit Function
            End If

            If txtboxvehicleno.Text = "" Then
                MsgBox("Please Enter the Vehicle No for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxvehicleno.Focus()
                Exit Function
            End If
            If txtboxvehicletype.SelectedIndex = 0 Then
                MsgBox("Please select the Vehicle type for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxvehicletype.Focus()
                Exit Function
            End If
            If Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                Dtptrans.Focus()
                Exit Function
            End If

        ElseIf txtboxtransmode.SelectedIndex = 2 Then
            If txtboxdistance.Text = "" Or Val(txtboxdistance.Text) = 0 Then
                MsgBox("Please Enter the Distance for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxdistance.Focus()
                Exit Function
            End If

            If txtboxdocno.Text = "" Then
                MsgBox("Please Enter the Doc No for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxdocno.Focus()
                Exit Function
            End If

            If txtboxtransname.Text = "" Then
                MsgBox("Please Enter the trans_Name for E way bill", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                txtboxtransname.Focus()
                Exit Function
            End If
            If Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                TabBill.SelectedTab = tbTaxes
                Dtptrans.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the save checks in order and stops at the first failure. The checks cover ledger,
    ''' warehouse, bill date, currency, sales ledger, CGST/SGST balance and the manual bill number.
    ''' An empty Tag counts as not selected, because Val of it is 0.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        Dim CurQty As Double = 0
        Dim CurRate As Double = 0


        If Val(TextBoxCustomerName.Tag) = 0 Then
            MsgBox("Please Enter the Ledger ", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            If TextBoxCustomerName.Enabled = True Then TextBoxCustomerName.Focus()
            Exit Function

        End If
        If Val(TxtWarehouse.Tag) = 0 Then
            MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            TxtWarehouse.Focus()
            Exit Function
        End If

        Dim bilDate As String
        bilDate = DtToYMD(DateTimePickerBillDate.Value)

        Dim dt As DateTime
        ' Refreshes salesBillDate before parsing it. ParseExact throws if the stored text is not
        ' exactly eight yyyyMMdd digits, and nothing here catches that.
        Call Get_LastBillDate()
        If salesBillDate Is Nothing Then
        Else
            dt = DateTime.ParseExact(salesBillDate, "yyyyMMdd", CultureInfo.InvariantCulture)
        End If
        ' A future bill date is blocked only when PastDate is "N".
        If PastDate = "N" Then
            If DateTimePickerBillDate.Value > Today Then
                MsgBox("Future Bill Date Not Allowed", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                DateTimePickerBillDate.Focus()
                Exit Function
            End If
        End If

        If Val(txtCurrency.Tag) = 0 Then
            MsgBox("Please Select Currency", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            txtCurrency.Focus()
            Exit Function
        End If

        If Val(txtSalesLedger.Tag) = 0 Then
            MsgBox("Please Select Sales Ledger", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            txtSalesLedger.Focus()
            Exit Function
        End If

        ' The CGST and SGST totals must be equal after Val, so 45 and "45.00" match. On a mismatch
        ' the tab at index 3 opens.
        If Val(txtCGSTAmt.Text) <> Val(txtSGSTAmt.Text) Then
            MsgBox("Tax Amount does not match", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            TabBill.SelectedIndex = 3
            grdTaxes.Focus()
            Exit Function
        End If

        If Optype = "New" Then
            If Trim(TextboxBillNo.Text) <> "" Then
                If SINo_Manual_Required = "Y" Then
                    ' On a new bill with manual numbering, a number equal to LastBillno is
                    ' rejected. For example, if the last bill is 120, entering 120 fails here.
                    If LastBillno = Val(TextboxBillNo.Text) Then
                        MsgBox("Bill No Should Be Greater From Last Bill NO", MsgBoxStyle.Critical, Me.Text)
                        TextboxBillNo.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If
        If Optype = "New" Or Optype = "Edit" Then
            ' The literal text "0" is rejected for both new and edited bills, but only when manual
            ' numbering is on.
            If Trim(TextboxBillNo.Text) = "0" Then
                If SINo_Manual_Required = "Y" Then
                    MsgBox("Bill No Should Be Greater From Last Bill NO", MsgBoxStyle.Critical, Me.Text)
                    TextboxBillNo.Focus()
                    Exit Function
                End If
            End If
        End If
        Validate_ToSave = True
    End Function

    '*****Credit Limit Checking Process*****
    Private Function Validate_Credit_Limit() As Boolean
        'To get outstanding
        If Val(TextboxBillNo.Tag) <> 0 Then
            ' For a saved bill, the clause excludes this bill's own id from the outstanding
            ' calculation, so its previous amount is not counted twice. A new bill passes "Val"
            ' instead.
            Call DueAmtCalc(" and Sales_Bill_Id<>" & Val(TextboxBillNo.Tag).ToString)
            If EX = True Then
                EX = False
                Exit Function
            End If
        Else
            Call DueAmtCalc("Val")
        End If

        ' A true CreditPass skips the limit check for one save and is reset, so the next save
        ' checks again. A CreditLimit of 0 means no limit is enforced.
        If CreditPass = False Then
            If Not Val(CreditLimit) = 0 Then
                If Val(TextBoxNetAmount.Text) > AvailLimit Then
                    ' ValFive is the limit minus the net amount. With a limit of 100000 and a net
                    ' of 100000 it is 0, and the bill is accepted at once.
                    ValFive = Val(CreditLimit) - Val(TextBoxNetAmount.Text)
                    If Not ValFive = 0 Then
                        ' With a limit of 100000, available 0 and net 120000, the credit-limit
                        ' prompt appears first. A Yes then goes on to the available-limit prompt
                        ' below, unless the credit-access panel is shown.
                        If AvailLimit = 0 Then
                            If MsgBox("Sales Bill Amount Exceeds more than the Credit Limit " & Val(CreditLimit) & ".Do You want to continue ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                                GridDetails.Focus()
                                Exit Function
                            Else
                                ' If the user has credit access and the approval panel is
                                ' displayed, saving stops with False and waits for that panel.
                                If GetCreditAccess() Then
                                    If CreditAccessSave_PanelVisible() Then
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                    Else
                        Validate_Credit_Limit = True
                        Exit Function
                    End If
                    ' With available 30000 and net 50000, ValFive is non-zero but AvailLimit is
                    ' not 0, so only this prompt appears, quoting 30000.
                    If MsgBox("Sales Bill Amount Exceeds more than the Available Limit " & System.Convert.ToString(AvailLimit) & ".Do You want to continue ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        GridDetails.Focus()
                        Exit Function
                    Else
                        If GetCreditAccess() Then
                            If CreditAccessSave_PanelVisible() Then
                                Exit Function
                            End If
                        End If
                    End If
                End If
            End If
        Else
            CreditPass = False
        End If
        Validate_Credit_Limit = True
        Exit Function
    End Function

    ''' <summary>
    ''' Applies when getId is set and the invoice source is not index 0. Indexes 1 to 3 map to the
    ''' screen codes SO, DC and PI. If TblTransHistory lists any of the ids as open under that
    ''' screen, the holder's login is shown, Duplicate_Validate_Clear gets the TransNo, and the
    ''' function returns False. Any exception, including a malformed id list, is shown and also
    ''' returns False.
    ''' </summary>
    Private Function Duplicate_Validation() As Boolean
        Dim Xml As String
        Dim sql As String
        Dim transcreen As String
        Dim Bil As ELMEVEX.WovenServ.WovenService
        Bil = New ELMEVEX.WovenServ.WovenService
        Dim dsval As DataSet
        dsval = New System.Data.DataSet
        Try
            If getId <> "" Then
                ' An index of -1 or above 3 leaves transcreen as Nothing, which concatenates as an
                ' empty string.
                If ComboBoxInvoice.SelectedIndex <> 0 Then
                    If ComboBoxInvoice.SelectedIndex = 1 Then
                        transcreen = "SO"
                    ElseIf ComboBoxInvoice.SelectedIndex = 2 Then
                        transcreen = "DC"
                    ElseIf ComboBoxInvoice.SelectedIndex = 3 Then
                        transcreen = "PI"
                    End If

                    ' Get_IdList rebuilds getId as plain integers before it goes into the IN
                    ' clause.
                    sql = "select Transid,TransNo,createdBy from TblTransHistory WHERE Transid in ( " & Get_IdList(getId) & " ) and companyid = " & Val(gblCompId) & " AND TranScreen= '" & transcreen & "'"
                    Xml = Bil.ExecuteQuery(Trim(sql)).OuterXml
                    dsval = GetDataSet(Xml)
                    If dsval.Tables.Count > 0 Then
                        If dsval.Tables(0).Rows.Count > 0 Then
                            If Val(dsval.Tables(0).Rows(0).Item("Transid")) > 0 Then
                                MsgBox("Transaction (" & transcreen & ":" & dsval.Tables(0).Rows(0).Item("TransNo") & " ) is active in the " & dsval.Tables(0).Rows(0).Item("createdBy") & " login.You are not allowed to save this record unless the transaction is saved.", MsgBoxStyle.Information, Me.Text)
                                Duplicate_Validate_Clear(dsval.Tables(0).Rows(0).Item("TransNo"))
                                Exit Function
                            Else
                                Return True
                            End If
                        End If
                    End If
                    Return True
                Else
                    Return True
                End If
            Else
                Return True
            End If

        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Splits on commas, trims each part, and requires it to parse as a Long under the invariant
    ''' culture, then rejoins the values. For example, " 12, 7 ,30" becomes "12,7,30" and "-3" stays
    ''' "-3". An empty string or a trailing comma yields an empty part, which throws
    ''' FormatException.
    ''' </summary>
    Private Function Get_IdList(ByVal ids As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        For Each part As String In ids.Split(","c)
            Dim id As Long
            If Not Long.TryParse(Trim(part), NumberStyles.Integer, CultureInfo.InvariantCulture, id) Then
                Throw New FormatException("Invalid transaction id list")
            End If
            parts.Add(id.ToString(CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", parts)
    End Function

End Class
End Namespace
