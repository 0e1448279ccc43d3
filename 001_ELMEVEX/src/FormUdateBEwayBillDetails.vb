' Lets the user choose a sales bill or delivery challan whose e-way bill is still valid, change
' its transport details, post them as JSON to an HTTP endpoint read from TblApiConfig, and on
' success write the returned dates and the new details back through WovenService.ExecuteQuery. The
' form opens either straight into the sales e-way lookup (when its Tag is its own name) or through
' Clear, which refills the state, city and company-location controls. Enter or F2 on the code box
' runs ExecGSTIGST and then SalesbillHelp or DC_Help, which fill the controls. cmdChange_Click
' then validates, confirms, logs the request, posts it, updates the tables, logs the reply and
' clears. The selected document id travels in txtCode.Tag, RBSales chooses INV or DC, and StateDS
' backs the state lookup.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Public Class FormUdateBEwayBillDetails
    ''' <summary>
    ''' Set from Eid when the form is opened with its Tag equal to its own name.
    ''' </summary>
    Private salesewayid As Long
    ''' <summary>
    ''' Upper-cased parameter value read on load; it picks the TblApiConfig row by Productiontype
    ''' and is sent as the Environment-type header.
    ''' </summary>
    Dim Etype As String
    ''' <summary>
    ''' The document-type radio button last acted on; the click handlers compare against it so that
    ''' clicking the type already in use does not clear the entries.
    ''' </summary>
    Dim currentCheckedRadioButton As RadioButton = Nothing
    ''' <summary>
    ''' State list loaded by LoadState; CmbState_SelectedIndexChanged searches its first table by
    ''' name to get the state code.
    ''' </summary>
    Dim StateDS As DataSet
    ''' <summary>
    ''' Closing is handed to Esc_FormClosing along with the form and its caption.
    ''' </summary>
    Private Sub frmChangePass_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    ''' <summary>
    ''' Etype is read for the current company and branch before any lookup or posting can use it.
    ''' </summary>
    Private Sub frmChangePass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Etype = UCase(gblParameterValue("Etype", gblCompDet.CompanyId, gblBranchId))
        ' Opened with this Tag, the form skips Clear and goes straight to the sales e-way lookup;
        ' otherwise it resets and defaults to sales bills.
        If Me.Tag = "FormUdateBEwayBillDetails" Then
            salesewayid = Eid
            SalesbillHelp()
        Else
            Clear()
            RBSales.Checked = True
            If RBSales.Checked = True Then
                ' Recording RBSales here lets a later click on it leave the freshly cleared form
                ' alone.
                currentCheckedRadioButton = RBSales
                Label1.Text = "Sales Bill No"
                currentCheckedRadioButton = RBSales
            End If
        End If
    End Sub
    ''' <summary>
    ''' The order matters: LoadState and RetriveCity bind the state and city lists before
    ''' GetCmpDispatchDtl sets their text to the company's location. Clear is also the reset after
    ''' each update and after every switch of document type.
    ''' </summary>
    Private Sub Clear()
        txtCode.Text = ""
        txtCode.Tag = ""
        TxtName.Text = ""
        TxtName.Tag = ""
        txtboxtransmode.SelectedIndex = 0
        txtboxtransmode.Text = ""
        txtboxvehicleno.Text = ""
        txtboxvehicletype.SelectedIndex = 0
        txtboxdocno.Text = ""
        TxtEwbno.Text = ""
        ' Rebinding the states also sets StateDS again, so the state-code lookup works after every
        ' reset.
        LoadState()
        RetriveCity()
        GetCmpDispatchDtl()
        txtCode.Enabled = True
        chkactivetrans.Checked = False
        ComboBoxReason.SelectedIndex = 0
        Dtptrans.Value = Today

    End Sub
    ''' <summary>
    ''' Defaults the place of change to the company's own city and state, read from
    ''' ELMEVEX_COMPANY_MST for gblCompId. When there is no dataset or no row, the controls stay as
    ''' LoadState left them, and any error is swallowed.
    ''' </summary>
    Private Sub GetCmpDispatchDtl()
        Dim strsql As String
        Dim returnValue As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As Object = New DataSet
        Try
            strsql = "SELECT City,StateId,State,StateCode,Zip_Code FROM ELMEVEX_COMPANY_MST AS CM WHERE COMPANY_ID=" & Val(gblCompId)

            returnValue = WovenServiceObj.ExecuteQuery(Trim(strsql)).OuterXml
            DS = GetDataSet(returnValue)
            If DS Is Nothing Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            If DS.Tables.Count > 0 Then
                CmbCity.Text = Trim(DS.Tables(0).Rows(0).Item("City"))
                ' StateId is used as a list position; the Text assignment that follows then
                ' selects the item whose name matches the company's state.
                CmbState.SelectedIndex = Val(DS.Tables(0).Rows(0).Item("StateId"))
                CmbState.Text = Trim(DS.Tables(0).Rows(0).Item("State"))
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtOldPassword_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub
    Private Sub txtNewPassword_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub
    Private Sub txtConfirmPassword_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub
    ''' <summary>
    ''' Calls UpdatePassword and returns True whatever that call returns.
    ''' </summary>
    Private Function UpdateValidate() As Boolean

        Dim response2 As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument
        Dim passchld As New userpasswlogin

        Dim header2 As userpasswlogin.loginuserType
        header2 = New userpasswlogin.loginuserType

        Call UpdatePassword()
        Return True
    End Function
    ''' <summary>
    ''' Posts the user id from txtCode.Tag with the Passw of a new loginuserType. A Nothing response
    ''' counts as success: the global user password is updated, True is returned and the form
    ''' clears.
    ''' </summary>
    Private Function UpdatePassword() As Boolean
        Dim responsechange As String
        Dim Newpassword As String
        Dim Oldpassword As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument
        Dim passchld As New userpasswlogin

        Dim header3 As userpasswlogin.loginuserType
        header3 = New userpasswlogin.loginuserType

        Newpassword = header3.Passw
        responsechange = WovenServiceObj.UserPasswordUpdate(Val(txtCode.Tag), Trim(Newpassword), Trim(Oldpassword))
        If responsechange = Nothing Then
            MsgBox("Password  Updated", MsgBoxStyle.Information, Me.Text)
            gblUserDet.UserPwd = Newpassword
            UpdatePassword = True
            Clear()
        End If
    End Function
    ''' <summary>
    ''' Follows the same pattern as UpdatePassword: a Nothing response from UserDeviceIdUpdate is
    ''' shown as success and clears the form.
    ''' </summary>
    Private Function Updatedeviceid() As Boolean
        Dim responseid As String
        Dim deviceid As String
        Dim deviceno As String
        Dim devicemodel As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument
        Dim passchld As New userpasswlogin

        Dim header3 As userpasswlogin.loginuserType
        header3 = New userpasswlogin.loginuserType

        responseid = WovenServiceObj.UserDeviceIdUpdate(Val(txtCode.Tag), Trim(deviceid), Trim(deviceno), Trim(devicemodel))
        If responseid = Nothing Then
            MsgBox("Record  Updated", MsgBoxStyle.Information, Me.Text)
            Updatedeviceid = True
            Clear()
        End If
    End Function
    ''' <summary>
    ''' Turns the transport controls into service codes, checks the required fields for the chosen
    ''' mode, and calls UpdateEwaybilldetails with the document id from txtCode.Tag. A Nothing
    ''' response is treated as success, after which the form clears and closes.
    ''' </summary>
    Private Function UpdateEwayBilldetails() As Boolean

        Dim Reponse As String
        Dim dcritnumber As String
        Dim cstate As String
        Dim DTid As String
        Dim ccity As String
        Dim cstates As String
        Dim modeofreport As String
        Dim modeofdocument As String
        Dim mode As String
        Dim vehicleno As String
        Dim documentdate As String
        Dim cstatecode As String
        Dim vehicletype As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument


        ' Mode index n maps to code n+1, except that indexes 3 and 4 both map to "4"; for example,
        ' index 2 sends "3".
        If Val(txtboxtransmode.SelectedIndex) = 0 Then
            mode = "1"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 1 Then
            mode = "2"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 2 Then
            mode = "3"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 3 Then
            mode = "4"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 4 Then
            mode = "4"
        End If
        modeofreport = Trim(txtboxdocno.Text)
        modeofdocument = DtToYMD(Dtptrans.Value)
        vehicleno = Trim(txtboxvehicleno.Text)


        ' Vehicle-type index 0 gives an empty code, index 1 gives "R", and any other index gives
        ' "O".
        If txtboxvehicletype.SelectedIndex = 0 Then
            vehicletype = ""
        ElseIf txtboxvehicletype.SelectedIndex = 1 Then
            vehicletype = "R"
        Else
            vehicletype = "O"

        End If
        ' Mode index 0 has no required fields here. Index 1 needs a date that is not in the
        ' future, a vehicle number and a vehicle type. Index 2 needs a document number and the
        ' date. Indexes 3 and 4 need all of them.
        If txtboxtransmode.SelectedIndex = 0 Then


        ElseIf txtboxtransmode.SelectedIndex = 1 Then

            If Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                Dtptrans.Focus()
                Exit Function
            End If


            If txtboxvehicleno.Text = "" Then
                MsgBox("Please Enter the Vehicle No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            End If
            If txtboxvehicletype.SelectedIndex = 0 Then
                MsgBox("Please select the Vehicle type for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicletype.Focus()
                Exit Function
            End If
        ElseIf txtboxtransmode.SelectedIndex = 2 Then
            If txtboxdocno.Text = "" Then
                MsgBox("Please Enter the Doc No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxdocno.Focus()
                Exit Function
            End If
            If Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                Dtptrans.Focus()
                Exit Function
            End If
        Else


            If txtboxdocno.Text = "" Then
                MsgBox("Please Enter the Doc No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxdocno.Focus()
                Exit Function
            End If

            If txtboxvehicleno.Text = "" Then
                MsgBox("Please Enter the Vehicle No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            End If
            If txtboxvehicletype.Text = "" Then
                MsgBox("Please Enter thr Vehicle type for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicletype.Focus()
                Exit Function
            End If

            If Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                Dtptrans.Focus()
                Exit Function
            End If

        End If

        Reponse = WovenServiceObj.UpdateEwaybilldetails(Val((txtCode.Tag)), Trim(dcritnumber), Trim(DTid), Trim(mode), Trim(cstates), Trim(modeofreport), Trim(modeofdocument), Trim(vehicleno), Trim(vehicletype), Trim(ccity), Trim(cstate), Trim(documentdate), Trim(cstatecode))

        If Reponse = Nothing Then
            MsgBox("Record  Updated", MsgBoxStyle.Information, Me.Text)
            Clear()
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Only shows the select-factory message and returns focus to the code box.
    ''' </summary>
    Private Function UpdateFactoryValidate() As Boolean
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument
        MsgBox("Please Select the Factory.", MsgBoxStyle.Information, Me.Text)
        txtCode.Focus()
    End Function
    ''' <summary>
    ''' Shares the Nothing-means-success message-and-clear pattern with UpdatePassword.
    ''' </summary>
    Private Function UpdateFactoryPassword() As Boolean
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim Reponse As String
        Dim DS As New DataSet
        Dim xmldoc As New XmlDocument
        If Reponse = Nothing Then
            MsgBox("Password  Updated", MsgBoxStyle.Information, Me.Text)
            UpdateFactoryPassword = True
            Clear()
        End If
    End Function

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a one-row table, tbl_Log_EInv_Eway, holding the request, the response, status,
    ''' messages and company/user context, wraps it in a DataSet and sends it as XML through
    ''' EInvoiceLogSave. A service error is shown in a critical box, and the reply is not inspected.
    ''' </summary>
    Private Sub Log_Save(ByVal ReqId As Long, ByVal RequestUrl As String, ByVal JsonReq As String, ByVal JsonRes As String, ByVal Etype As String, ByVal status_code As String, ByVal ErrorMessage As String, ByVal SuccessMessage As String, ByVal eOptype As String, ByVal TRType As String, ByVal TransId As String)
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim xmldoc As New XmlDocument
        Dim obj As New WovenServ.WovenService
        dt = New DataTable("tbl_Log_EInv_Eway")

        With dt
            .Columns.Add("ReqId", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestUrl", System.Type.GetType("System.String"))
            .Columns.Add("JsonReq", System.Type.GetType("System.String"))
            .Columns.Add("JsonRes", System.Type.GetType("System.String"))
            .Columns.Add("Etype", System.Type.GetType("System.String"))
            .Columns.Add("status_code", System.Type.GetType("System.String"))
            .Columns.Add("ErrorMessage", System.Type.GetType("System.String"))
            .Columns.Add("SuccessMessage", System.Type.GetType("System.String"))
            .Columns.Add("Company_Id", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestBy", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestDate", System.Type.GetType("System.String"))
            .Columns.Add("TR_Type", System.Type.GetType("System.String"))
            .Columns.Add("Trans_Id", System.Type.GetType("System.Int32"))
            .Columns.Add("Optype", System.Type.GetType("System.String"))
        End With
        dr = dt.NewRow
        ' The ReqId column is filled from Salesbillid rather than from the ReqId argument, so
        ' callers must set Salesbillid first; cmdChange_Click does this before its first log call.
        dr("ReqId") = Val(Salesbillid)
        dr("RequestUrl") = Trim(RequestUrl)
        dr("JsonReq") = Trim(JsonReq)
        dr("JsonRes") = Trim(JsonRes)
        dr("Etype") = Trim(Etype)
        dr("status_code") = Trim(status_code)
        dr("ErrorMessage") = Trim(ErrorMessage)
        dr("SuccessMessage") = Trim(SuccessMessage)
        dr("Company_Id") = Val(gblCompId)
        dr("RequestBy") = Val(gblUserId)
        ' RequestDate is stored as the DtToYMD text of gDate rather than as a date value.
        dr("RequestDate") = DtToYMD(gDate)
        dr("TR_Type") = Trim(TRType)
        ' Val turns a non-numeric TransId into 0.
        dr("Trans_Id") = Val(TransId)
        dr("Optype") = eOptype
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        obj = New WovenServ.WovenService
        Dim Reponse As String
        Try
            Reponse = obj.EInvoiceLogSave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End Try


    End Sub


    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Checks the fields the vehicle update needs for the chosen mode and returns True only when
    ''' every check passes; each failure shows a message, moves focus and returns False. Reason
    ''' index 0 counts as nothing selected. The sets match the labels that
    ''' txtboxtransmode_SelectedIndexChanged shows.
    ''' </summary>
    Private Function UpdateEwayBillValidate() As Boolean

        ' Mode index 0 needs a vehicle number, a city and a reason. Index 1 needs a city, a
        ' document number, a date that is not in the future and a reason. Every other index needs
        ' all of these.
        If txtboxtransmode.SelectedIndex = 0 Then
            If Trim(txtboxvehicleno.Text) = "" Then
                MsgBox("Please Enter the Vehicle No", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            ElseIf CmbCity.Text = "" Then
                MsgBox("Please Select City", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                CmbCity.Focus()
                Exit Function
            ElseIf Val(ComboBoxReason.SelectedIndex) = 0 Then
                MsgBox("Please Select Reason", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                ComboBoxReason.Focus()
                Exit Function
            End If
        ElseIf txtboxtransmode.SelectedIndex = 1 Then

            If CmbCity.Text = "" Then
                MsgBox("Please Select City", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                CmbCity.Focus()
                Exit Function
            ElseIf Trim(txtboxdocno.Text) = "" Then
                MsgBox("Please Enter the Doc No", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            ElseIf Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                Dtptrans.Focus()
                Exit Function
            ElseIf Val(ComboBoxReason.SelectedIndex) = 0 Then
                MsgBox("Please Select Reason", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                ComboBoxReason.Focus()
                Exit Function
            End If

        Else
            If Trim(txtboxvehicleno.Text) = "" Then
                MsgBox("Please Enter the Vehicle No", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            ElseIf CmbCity.Text = "" Then
                MsgBox("Please Select City", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                CmbCity.Focus()
                Exit Function
            ElseIf Trim(txtboxdocno.Text) = "" Then
                MsgBox("Please Enter the Doc No", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            ElseIf Dtptrans.Value > Today Then
                MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
                Dtptrans.Focus()
                Exit Function
            ElseIf Val(ComboBoxReason.SelectedIndex) = 0 Then
                MsgBox("Please Select Reason", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                ComboBoxReason.Focus()
                Exit Function
            End If

        End If


        Return True
    End Function

    ''' <summary>
    ''' Sends the vehicle update for the selected e-way bill. The flow is: validate, confirm, build
    ''' the payload, read the API settings, log the request, POST it, then, on status 1, update
    ''' TBL_SALES_E_Invoice_E_WAY and the matching detail table, log the reply and clear.
    ''' </summary>
    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        If UpdateEwayBillValidate() = False Then Exit Sub
        ' Cancel ends the handler before anything is logged or sent.
        If MsgBox("Do You Want to Update  E-Way Bill Vehicle No ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub

        ' Must be set before any Log_Save call, since Log_Save reads Salesbillid for its ReqId
        ' column; the database updates below also match on it.
        Salesbillid = Val(txtCode.Tag)
        Dim json As String
        Dim TransMode As String
        Dim VehType As String
        Dim status_code As Object
        Dim resstatus As String
        Dim UpdateEwayLst As New List(Of UpdateEwbDtls)
        Dim UpdateEway As New UpdateEwbDtls
        UpdateEway.EwbNo = TxtEwbno.Text
        UpdateEway.vehicleNo = txtboxvehicleno.Text
        UpdateEway.fromplace = CmbCity.Text
        ' txtStateCode is filled by CmbState_SelectedIndexChanged from the chosen state name.
        UpdateEway.fromState = txtStateCode.Text
        ' Validation rules out index 0, so reason indexes 1 to 4 each send the same digit as the
        ' reason code.
        If Val(ComboBoxReason.SelectedIndex) = 1 Then
            UpdateEway.reasonCode = "1"
        ElseIf Val(ComboBoxReason.SelectedIndex) = 2 Then
            UpdateEway.reasonCode = "2"
        ElseIf Val(ComboBoxReason.SelectedIndex) = 3 Then
            UpdateEway.reasonCode = "3"
        ElseIf Val(ComboBoxReason.SelectedIndex) = 4 Then
            UpdateEway.reasonCode = "4"
        End If
        UpdateEway.reasonRem = txtRemarks.Text
        UpdateEway.TransDocNo = txtboxdocno.Text
        ' The picker's displayed Text is sent, so the date format in the payload follows the
        ' picker's format, while the database update below uses DtToYMD of the picker's Value.
        UpdateEway.TransDocDate = Dtptrans.Text

        ' Uses the same index-to-code mapping as UpdateEwayBilldetails (indexes 3 and 4 both give
        ' "4"); TransMode keeps the code for the detail-table update.
        If Val(txtboxtransmode.SelectedIndex) = 0 Then
            UpdateEway.TransMode = "1"
            TransMode = "1"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 1 Then
            UpdateEway.TransMode = "2"
            TransMode = "2"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 2 Then
            UpdateEway.TransMode = "3"
            TransMode = "3"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 3 Then
            UpdateEway.TransMode = "4"
            TransMode = "4"
        ElseIf Val(txtboxtransmode.SelectedIndex) = 4 Then
            UpdateEway.TransMode = "4"
            TransMode = "4"
        End If
        ' VehType keeps the same code for the detail-table update.
        If txtboxvehicletype.SelectedIndex = 0 Then
            UpdateEway.vehicleType = ""
            VehType = ""
        ElseIf txtboxvehicletype.SelectedIndex = 1 Then
            UpdateEway.vehicleType = "R"
            VehType = "R"
        Else
            UpdateEway.vehicleType = "O"
            VehType = "O"
        End If

        UpdateEwayLst.Add(UpdateEway)

        ' This serialized object is both the body that is posted (through UpdateBody and
        ' jsonstring) and the JsonReq that is logged.
        json = JsonConvert.SerializeObject(UpdateEway)
        Dim UpdateBody = json
        Dim jsondata = JsonConvert.SerializeObject(UpdateBody)

        Dim path As String = My.Computer.FileSystem.SpecialDirectories.Desktop
        Dim doctype As String
        ' doctype picks the InvType of the e-way row to update, the TR_Type that is logged, and
        ' whether ewbdtls or DCewbdtls receives the new details.
        If RBSales.Checked = True Then
            doctype = "INV"
        Else
            doctype = "DC"
        End If
        Dim jsonstring As String = UpdateBody

        Try
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim strsql As String

        ' Reads the settings row for BillType UpEwaybill, the current company and branch, and
        ' Productiontype equal to Etype.
        strsql = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='UpEwaybill'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId & " and A.Productiontype='" & Etype & "'"

        Dim returnValue As String

        returnValue = WovenServiceObj.ExecuteQuery(strsql).OuterXml
        Dim DS As DataSet
        DS = GetDataSet(returnValue)
        Dim gstn As String
        Dim UserName As String
        Dim pasd As String
        Dim cuid As String
        Dim apiid As String
        Dim apisec As String
        Dim compname As String
        Dim Url As String
        Dim Branch As String
        Dim SourceType As String

        ' Only the first row is read; with no matching row, Rows(0) throws and control passes to
        ' the outer Catch.
        gstn = Trim(DS.Tables(0).Rows(0).Item("TNGST"))
        compname = Trim(DS.Tables(0).Rows(0).Item("Company_Name"))
        Branch = Trim(DS.Tables(0).Rows(0).Item("Branch_Name"))
        UserName = Trim(DS.Tables(0).Rows(0).Item("E_invoice_username"))
        pasd = Trim(DS.Tables(0).Rows(0).Item("E_invoice_password"))
        cuid = Trim(DS.Tables(0).Rows(0).Item("CustomerCode"))
        apiid = Trim(DS.Tables(0).Rows(0).Item("APIId"))
        apisec = Trim(DS.Tables(0).Rows(0).Item("APISecret"))
        Url = Trim(DS.Tables(0).Rows(0).Item("URL"))
        SourceType = "API"

        Try
            ' The request is logged with Optype "New" before the call, and a logging failure is
            ' ignored so that it cannot stop the update.
            Log_Save(0, Url, json, "", "UpEwaybill", "", "", "", "New", doctype, Salesbillid)
        Catch ex As Exception
        End Try


        ' Sets the protocol for the whole process, so later requests made through
        ' ServicePointManager also use TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim jsonBody As Object = UpdateBody

        Dim httpWebRequest = CType(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)

        ' The remaining headers carry values from the settings row, plus Etype as
        ' Environment-type.
        httpWebRequest.Headers.Add("Source", "API")

        httpWebRequest.Headers.Add("Gstin", gstn)

        httpWebRequest.Headers.Add("Username", UserName)

        httpWebRequest.Headers.Add("Password", pasd)

        httpWebRequest.Headers.Add("CustomerId", cuid)

        httpWebRequest.Headers.Add("APIId", apiid)

        httpWebRequest.Headers.Add("APISecret", apisec)

        httpWebRequest.Headers.Add("Environment-type", Etype)

        httpWebRequest.ContentType = "application/json;charset=utf-8"

        httpWebRequest.Method = "POST"

        ' ContentLength is the UTF-8 byte count, not the character count; for example, a
        ' two-character text ending in "é" is three bytes.
        Dim data As [Byte]() = Encoding.UTF8.GetBytes(jsonstring)
        httpWebRequest.ContentLength = data.Length
        Using requestStream As Stream = httpWebRequest.GetRequestStream()
            requestStream.Write(data, 0, data.Length)
        End Using


        ' A non-success HTTP status makes GetResponse throw a WebException, which goes to the
        ' outer Catch where the server's reply body is shown.
        Using httpResponse As WebResponse = httpWebRequest.GetResponse()
            Using reader As New StreamReader(httpResponse.GetResponseStream())
                Dim objText = reader.ReadToEnd()
                Dim resp As JObject = JObject.Parse(objText)
                Dim UpdServiceObj As New WovenServ.WovenService


                ' The status token's text is compared with the number 1, so a reply of "1" counts
                ' as success; a reply without a status token throws at ToString and goes to the
                ' outer Catch.
                If ((resp).SelectToken("status").ToString = 1) Then


                    ' A missing vehUpdDate becomes "1990-01-01"; otherwise quotes are stripped
                    ' before DtToYMD formats the value. validUpto is handled the same way.
                    Dim vehUpdDate As String = (resp).SelectToken("data.vehUpdDate")
                    If vehUpdDate = Nothing Then
                        vehUpdDate = "1990-01-01"
                    Else
                        vehUpdDate = vehUpdDate.Replace("""", "").Trim()
                    End If

                    Dim validUpto As String = (resp).SelectToken("data.validUpto")
                    If validUpto = Nothing Then
                        validUpto = "1990-01-01"
                    Else
                        validUpto = validUpto.Replace("""", "").Trim()
                    End If

                    ' Stores the new e-way dates and the remarks in the row for this document id
                    ' and doctype, with single quotes in the remarks doubled so the SQL literal
                    ' stays intact.
                    Dim strsqlgst As String = "Update TBL_SALES_E_Invoice_E_WAY Set EwbDt='" & DtToYMD(vehUpdDate) & "' ,EwbValidTill='" & DtToYMD(validUpto) & "',Remarks='" & Replace(txtRemarks.Text, "'", "''") & " '   Where SalesBillId = " & Val(Salesbillid) & " and InvType='" & doctype & "'"
                    UpdServiceObj.ExecuteQuery(strsqlgst)
                    Dim strsqlgsts As String
                    ' Sales bills update ewbdtls by Sales_Bill_Id and challans update DCewbdtls by
                    ' Delivery_Chellan_Id, each with the codes and the DtToYMD date worked out
                    ' above.
                    If RBSales.Checked = True Then
                        strsqlgsts = "Update ewbdtls Set VehNo='" & Replace(txtboxvehicleno.Text, "'", "''") & "',VehType='" & VehType & "',TransMode='" & TransMode & "',TransDocNo='" & Replace(txtboxdocno.Text, "'", "''") & "', TransDocDt='" & DtToYMD(Dtptrans.Value) & "'  Where Sales_Bill_Id = " & Val(Salesbillid) & ""
                        UpdServiceObj.ExecuteQuery(strsqlgsts)
                    Else
                        strsqlgsts = "Update DCewbdtls Set VehNo='" & Replace(txtboxvehicleno.Text, "'", "''") & "',VehType='" & VehType & "',TransMode='" & TransMode & "',TransDocNo='" & Replace(txtboxdocno.Text, "'", "''") & "', TransDocDt='" & DtToYMD(Dtptrans.Value) & "'  Where Delivery_Chellan_Id = " & Val(Salesbillid) & ""
                        UpdServiceObj.ExecuteQuery(strsqlgsts)
                    End If
                    MsgBox("Vehicle Details Successfully Updated  ")
                    Try
                        Log_Save(1, Url, json, objText, "UpEwaybill", resstatus, "", "Vehicle Details Successfully Updated ", "Edit", doctype, Salesbillid)
                    Catch ex As Exception
                    End Try
                Else
                    ' When the status is not 1, the reply's Error token is shown and logged as the
                    ' error message; resperr falls back to an empty string when there is no token.
                    status_code = resp.SelectToken("Error")
                    Dim resperr As String = If(status_code Is Nothing, "", status_code.ToString)
                    Try
                        MsgBox(status_code.ToString)
                        Log_Save(1, Url, json, objText, "UpEwaybill", resstatus, resperr, "", "Edit", doctype, Salesbillid)
                    Catch ex As Exception
                    End Try
                End If
                ' Clear runs on both the success path and the rejected-status path; only the
                ' exception path below keeps the entries.
                Clear()
            End Using
        End Using
        Catch ex As Exception
            ' No setting for this company, branch and environment, or a failed call (an error status, no network): told and
            ' logged as the e-way bill screens do; the entries stay for another try.
            Try
                Log_Save(0, "", "", "", "UpEwaybill", "0", ex.ToString, "", "Edit", doctype, Salesbillid)
                Dim resp As WebResponse = Nothing
                ' A WebException that carries a response has that response's body shown instead of
                ' the exception message.
                If TypeOf ex Is WebException Then resp = DirectCast(ex, WebException).Response
                If resp Is Nothing Then
                    MsgBox(ex.Message)
                Else
                    Using sr As New StreamReader(resp.GetResponseStream())
                        MsgBox(sr.ReadToEnd())
                    End Using
                End If
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    Private Sub frmChangePass_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    ''' <summary>
    ''' Runs USP_SalesBill_Ewaybill_Edit for the id in txtCode.Tag and fills the transport controls
    ''' from the first row. Stored mode code n selects list index n here, vehicle type "R" or "O"
    ''' selects index 1 or 2, and anything else selects 0. An empty result, or any error, leaves the
    ''' controls as they were.
    ''' </summary>
    Private Sub GridEwaybilldtls()
        Try
            Dim Vchamt As Double = 0
            Dim vVchtaxAmt As Double = 0
            Dim vVchCessAmt As Double = 0
            Dim vVchotherAmt As Double = 0
            Dim returnValue As String
            Dim xmldoc As New XmlDocument
            Dim WovenServiceObj As New WovenServ.WovenService


            Dim param(0) As WovenServ.SqlParameter
            Dim p0 As WovenServ.SqlParameter = New WovenServ.SqlParameter
            Dim DS As DataSet


            Dim Rate As Double = 0.0
            Dim Qty As Double = 0.0
            Dim Amount As Double = 0.0

            p0.ParameterName = "@Sales_Bill_Id"
            p0.DbType = WovenServ.DbType.Int64
            p0.Value = Val(txtCode.Tag)
            param = New WovenServ.SqlParameter() {p0}
            returnValue = WovenServiceObj.FillDatasetFromProcedure("USP_SalesBill_Ewaybill_Edit", param).OuterXml
            DS = GetDataSet(returnValue)

            If DS Is Nothing Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            If Trim(DS.Tables(0).Rows(0).Item("TransMode")) = "0" Then

                txtboxtransmode.SelectedIndex = 0
            ElseIf Trim(DS.Tables(0).Rows(0).Item("TransMode")) = "1" Then
                txtboxtransmode.SelectedIndex = 1


            ElseIf Trim(DS.Tables(0).Rows(0).Item("TransMode")) = "2" Then
                txtboxtransmode.SelectedIndex = 2


            ElseIf Trim(DS.Tables(0).Rows(0).Item("TransMode")) = "3" Then
                txtboxtransmode.SelectedIndex = 3

            ElseIf Trim(DS.Tables(0).Rows(0).Item("TransMode")) = "4" Then
                txtboxtransmode.SelectedIndex = 4
            End If

            txtboxdocno.Text = Trim(DS.Tables(0).Rows(0).Item("TransDocNo"))
            txtboxtransmode.Text = Trim(DS.Tables(0).Rows(0).Item("TransMode"))
            txtboxvehicleno.Text = Trim(DS.Tables(0).Rows(0).Item("VehNo"))

            If Trim(DS.Tables(0).Rows(0).Item("VehType")) = "R" Then
                txtboxvehicletype.SelectedIndex = 1
            ElseIf Trim(DS.Tables(0).Rows(0).Item("VehType")) = "O" Then
                txtboxvehicletype.SelectedIndex = 2
            Else
                txtboxvehicletype.SelectedIndex = 0
            End If
            ' The stored date text is assigned to the picker's Text and parsed by it; a value that
            ' cannot be parsed ends in the empty Catch.
            Dtptrans.Text = Trim(DS.Tables(0).Rows(0).Item("TransDocDt"))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the caption acts like pressing F2 in the code box, opening the lookup for the
    ''' current document type; the key handler ignores its sender.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim ky As KeyEventArgs = New KeyEventArgs(Keys.F2)
        txtUserName_KeyDown(sender, ky)
    End Sub
    ''' <summary>
    ''' Looks up sales bills that have neither an e-invoice nor an e-way bill for the company and
    ''' fiscal year, then loads their transport details. GridEwaybilldtls runs even when the lookup
    ''' is cancelled, using whatever id txtCode.Tag already holds.
    ''' </summary>
    Private Sub SalesBill_Help()
        Dim strCondition As String = ""
        Dim objcommon As New clsGblSearch
        Dim RH As New clsGblSearch.ELMEVEX_SalesBillHeaderType
        Try
            strCondition = ConditionForEWaybill("")
            strCondition = strCondition & " AND E_InvoiceStatus='N' AND E_WaybillStatus='N' And SBH.Company_Id = " & Val(gblCompDet.CompanyId)

            strCondition = strCondition & " And Fiscal_Year='" & gblFiscalYear & "'"
            RH = objcommon.ELMEVEX_SalesBillHeaderHelp(Trim(txtCode.Text), strCondition, True)

            If RH.Ret = True Then
                txtCode.Text = Trim(RH.Sales_Bill_No)
                txtCode.Tag = Val(RH.Sales_Bill_Id)
            End If
            Call GridEwaybilldtls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' ExecGSTIGST runs before each lookup, ahead of the ConditionForEWaybill clauses, which read
    ''' TempStatecodeID and the amount-threshold tables.
    ''' </summary>
    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown, txtUserName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call ExecGSTIGST()
            If RBSales.Checked Then
                SalesbillHelp()
            Else
                DC_Help()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up sales bills with an e-way bill (InvType INV) for the company that is still valid
    ''' today and fills the controls from the choice. TxtName gets the Irn text with AckNo in its
    ''' Tag, and txtCode gets the bill number with the id in its Tag.
    ''' </summary>
    Private Sub SalesbillHelp()
        Dim strCondition As String = ""
        Dim objcommon As New clsGblSearch
        Dim RH As New clsGblSearch.ELMEVEX_EwaybillDetails
        Try
            strCondition = ConditionForEWaybill("")
            strCondition = strCondition & " and E_WaybillStatus='Y' and SE.InvType='INV' and SB.Company_Id = " & Val(gblCompDet.CompanyId)
            ' Style 112 renders EwbValidTill as yyyymmdd text, and it is compared as text with
            ' DtToYMD(Today), so the two formats must sort alike for the validity filter to hold.
            strCondition = strCondition & "  and convert(varchar(10),EwbValidTill,112) > = '" & DtToYMD(Today) & "'"
            RH = objcommon.ELMEVEX_Sales_Eway(Trim(txtCode.Text), strCondition)
            If RH.Ret = True Then

                TxtName.Text = Trim(RH.Irn)
                TxtName.Tag = Val(RH.AckNo)
                txtCode.Text = Trim(RH.Sales_Bill_No)
                txtCode.Tag = Val(RH.SalesBillId)
                ' Stored mode codes "1" to "4" select indexes 0 to 3; any other code leaves the
                ' previous selection unchanged.
                If Trim(RH.TransMode) = "1" Then
                    txtboxtransmode.SelectedIndex = 0

                ElseIf Trim(RH.TransMode) = "2" Then
                    txtboxtransmode.SelectedIndex = 1
                ElseIf Trim(RH.TransMode) = "3" Then
                    txtboxtransmode.SelectedIndex = 2
                ElseIf Trim(RH.TransMode) = "4" Then
                    txtboxtransmode.SelectedIndex = 3
                End If
                TxtEwbno.Text = Trim(RH.EwbNo)
                txtboxvehicleno.Text = Trim(RH.VehNo)
                If Trim(RH.VehType) = "R" Then
                    txtboxvehicletype.SelectedIndex = 1
                ElseIf Trim(RH.VehType) = "O" Then
                    txtboxvehicletype.SelectedIndex = 2
                Else
                    txtboxvehicletype.SelectedIndex = 0
                End If
                txtboxdocno.Text = Trim(RH.TransDocNo)
                ' The trimmed text is converted to a date on assignment; a value that cannot be
                ' converted is reported by the Catch below, and the fields already filled stay as
                ' they are.
                Dtptrans.Value = Trim(RH.TransDocDt)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as SalesbillHelp for delivery challans: it uses ConditionForEWaybill_DC,
    ''' InvType DC and the DH company filter, shows the challan number in txtCode, and puts the id
    ''' from RH.SalesBillId in its Tag.
    ''' </summary>
    Private Sub DC_Help()
        Dim strCondition As String = ""
        Dim objcommon As New clsGblSearch
        Dim RH As New clsGblSearch.ELMEVEX_EwaybillDetails
        Try
            strCondition = ConditionForEWaybill_DC("")
            strCondition = strCondition & " and E_WaybillStatus='Y' and SE.InvType='DC' and DH.Company_Id = " & Val(gblCompDet.CompanyId)
            strCondition = strCondition & "  and convert(varchar(10),EwbValidTill,112) > = '" & DtToYMD(Today) & "'"
            RH = objcommon.ELMEVEX_DC_Eway(Trim(txtCode.Text), strCondition)
            If RH.Ret = True Then

                TxtName.Text = Trim(RH.Irn)
                TxtName.Tag = Val(RH.AckNo)
                txtCode.Text = Trim(RH.Delivery_Chellan_No)
                txtCode.Tag = Val(RH.SalesBillId)
                If Trim(RH.TransMode) = "1" Then
                    txtboxtransmode.SelectedIndex = 0

                ElseIf Trim(RH.TransMode) = "2" Then
                    txtboxtransmode.SelectedIndex = 1
                ElseIf Trim(RH.TransMode) = "3" Then
                    txtboxtransmode.SelectedIndex = 2
                ElseIf Trim(RH.TransMode) = "4" Then
                    txtboxtransmode.SelectedIndex = 3
                End If
                TxtEwbno.Text = Trim(RH.EwbNo)
                txtboxvehicleno.Text = Trim(RH.VehNo)
                If Trim(RH.VehType) = "R" Then
                    txtboxvehicletype.SelectedIndex = 1
                ElseIf Trim(RH.VehType) = "O" Then
                    txtboxvehicletype.SelectedIndex = 2
                Else
                    txtboxvehicletype.SelectedIndex = 0
                End If

                txtboxdocno.Text = Trim(RH.TransDocNo)
                Dtptrans.Value = Trim(RH.TransDocDt)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the states, sorted by name, with StateDS assigned first so the selection events raised
    ''' by binding can find the table. It then preselects by gblCompDet.StateCode as a position and
    ''' by gblCompDet.State as a name; errors are swallowed.
    ''' </summary>
    Private Sub LoadState()
        Dim strsql As String
        Dim returnValue As String
        Dim WovenServiceObj As New WovenServ.WovenService
        StateDS = New DataSet
        Try
            strsql = "Select StateId,StateName,StateCode from StateMst order by StateName asc"

            returnValue = WovenServiceObj.ExecuteQuery(Trim(strsql)).OuterXml
            StateDS = GetDataSet(returnValue)
            If StateDS Is Nothing Then Exit Sub
            If StateDS.Tables(0).Rows.Count = 0 Then Exit Sub

            If StateDS.Tables.Count > 0 Then
                CmbState.DataSource = StateDS.Tables(0)
                CmbState.ValueMember = "StateId"
                CmbState.DisplayMember = "StateName"
            End If
            CmbState.SelectedIndex = gblCompDet.StateCode
            CmbState.Text = gblCompDet.State
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds the city list, sorted by name, that the place of change is chosen from; an empty
    ''' result or an error leaves the combo as it was.
    ''' </summary>
    Private Sub RetriveCity()
        Dim strsql As String
        Dim returnValue As String
        Dim WovenServiceObj As New WovenServ.WovenService
        Dim DS As New DataSet
        Try
            strsql = "Select City_Id,City_Name from Elmevex_City_mst order by City_Name asc"

            returnValue = WovenServiceObj.ExecuteQuery(Trim(strsql)).OuterXml
            DS = GetDataSet(returnValue)
            If DS Is Nothing Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            If DS.Tables.Count > 0 Then
                CmbCity.DataSource = DS.Tables(0)
                CmbCity.ValueMember = "City_Id"
                CmbCity.DisplayMember = "City_Name"
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the code and name boxes from a user lookup and puts the user id in both their Tags.
    ''' </summary>
    Private Sub UserHelp_Device()
        Dim clsObjcmn As New clsGblSearch
        Dim UserDev As New clsGblSearch.ELMEVEX_UserType_Device
        Try
            UserDev = clsObjcmn.ELMEVEX_UserHelp_Device(Trim(txtCode.Text), "")
            If UserDev.Ret = True Then
                TxtName.Text = Trim(UserDev.User_Name)
                TxtName.Tag = Val(UserDev.User_Id)
                txtCode.Text = Trim(UserDev.User_Code)
                txtCode.Tag = Val(UserDev.User_Id)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' When the code box is blank or whitespace, its Tag and the name box are cleared too, so a
    ''' stale id is not used by later lookups or by the update.
    ''' </summary>
    Private Sub txtUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyUp, txtUserName.KeyUp
        If Trim(txtCode.Text) = "" Then
            txtCode.Text = ""
            txtCode.Tag = ""
            TxtName.Text = ""
            TxtName.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, and the close goes through the FormClosing handler above.
    ''' </summary>
    Private Sub frmChangePass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Minimizing switches to the tool-window border and restoring switches back; a maximized
    ''' window keeps its border.
    ''' </summary>
    Private Sub frmChangePass_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub
    ''' <summary>
    ''' Returns an AND clause meaning "Net_Amount &gt;= CASE … END". A WHEN that matches yields
    ''' Net_Amount, so the test passes; when no WHEN matches, CASE yields NULL and the row is
    ''' dropped. The GST threshold applies when bm equals TempStatecodeID, or when bm is 0 and CM
    ''' equals it. The IGST threshold applies to the other listed pairs. Each subquery must return a
    ''' single value. Example: bm = CM = TempStatecodeID with a threshold of 50000 lets 60000
    ''' through but drops 40000.
    ''' </summary>
    Private Function ConditionForEWaybill(ByVal RptName As String) As String
        ConditionForEWaybill = ""
        ConditionForEWaybill = " and Net_Amount >= " & _
 " case  when isnull(bm.STATECODE,0)=(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID)  " & _
 " and Net_Amount >(select * from ETempGSTAmountValue)" & _
 "then Net_Amount " & _
 " when isnull(bm.STATECODE,0)=(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID)  " & _
 " and Net_Amount >(select * from ETempGSTAmountValue)" & _
 "then Net_Amount  " & _
 " when isnull(bm.STATECODE,0)<>(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID) " & _
 " AND isnull(bm.STATECODE,0)<> 0  " & _
 " and Net_Amount >(select * from ETempIGSTAmountValue)" & _
 "then Net_Amount  " & _
 " when isnull(bm.STATECODE,0)=isnull(CM.StateCode,0)" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) " & _
 " AND isnull(bm.STATECODE,0)<> 0 " & _
 " and Net_Amount >(select * from ETempIGSTAmountValue)" & _
 "then Net_Amount  " & _
 " when isnull(bm.STATECODE,0)=0" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) " & _
 " and Net_Amount >(select * from ETempIGSTAmountValue)" & _
"then Net_Amount" & _
 " when isnull(bm.STATECODE,0)=0" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID)  " & _
 " and Net_Amount >(select * from ETempGSTAmountValue)" & _
"then Net_Amount" & _
"" & _
 " End "
    End Function
    ''' <summary>
    ''' Applies the same state-and-threshold CASE as ConditionForEWaybill to Total_Amount instead of
    ''' Net_Amount.
    ''' </summary>
    Private Function ConditionForEWaybill_DC(ByVal RptName As String) As String
        ConditionForEWaybill_DC = ""
        ConditionForEWaybill_DC = " and Total_Amount >= " & _
 " case  when isnull(bm.STATECODE,0)=(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID)  " & _
 " and Total_Amount >(select * from ETempGSTAmountValue)" & _
 "then Total_Amount " & _
 " when isnull(bm.STATECODE,0)=(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID)  " & _
 " and Total_Amount >(select * from ETempGSTAmountValue)" & _
 "then Total_Amount  " & _
 " when isnull(bm.STATECODE,0)<>(select * from TempStatecodeID)" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID) " & _
 " AND isnull(bm.STATECODE,0)<> 0  " & _
 " and Total_Amount >(select * from ETempIGSTAmountValue)" & _
 "then Total_Amount  " & _
 " when isnull(bm.STATECODE,0)=isnull(CM.StateCode,0)" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) " & _
 " AND isnull(bm.STATECODE,0)<> 0 " & _
 " and Total_Amount >(select * from ETempIGSTAmountValue)" & _
 "then Total_Amount  " & _
 " when isnull(bm.STATECODE,0)=0" & _
 " and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) " & _
 " and Total_Amount >(select * from ETempIGSTAmountValue)" & _
"then Total_Amount" & _
 " when isnull(bm.STATECODE,0)=0" & _
 " and isnull(CM.StateCode,0)=(select * from TempStatecodeID)  " & _
 " and Total_Amount >(select * from ETempGSTAmountValue)" & _
"then Total_Amount" & _
"" & _
 " End "
    End Function
    ''' <summary>
    ''' Runs execGSTAmountIGSTAmount for the current company and branch and assigns the result to
    ''' DS; DoEvents lets pending window messages run before the call blocks.
    ''' </summary>
    Private Function ExecGSTIGST()
        Dim Returntable As String
        Dim xmldoc As New XmlDocument
        Dim FHC As New WovenServ.WovenService
        Dim Param(1) As WovenServ.SqlParameter
        Dim P0 As New WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter
        P0.ParameterName = "@Company_id"
        P0.DbType = WovenServ.DbType.Int64
        P0.Value = Val(gblCompId)
        P1.ParameterName = "@branch_id"
        P1.DbType = WovenServ.DbType.Int64
        P1.Value = Val(gblBranchId)
        Param = New WovenServ.SqlParameter() {P0, P1}
        Application.DoEvents()
        Returntable = FHC.FillDatasetFromProcedure("execGSTAmountIGSTAmount", Param).OuterXml
        DS = GetDataSet(Returntable)
    End Function
    ''' <summary>
    ''' Shows the required-field labels for the chosen mode. Index 0 hides the document date and
    ''' number labels, index 1 hides the vehicle label, and other indexes show all of them, matching
    ''' UpdateEwayBillValidate.
    ''' </summary>
    Private Sub txtboxtransmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxtransmode.SelectedIndexChanged

        If txtboxtransmode.SelectedIndex = 0 Then
            Labelplaceofchange.Visible = True
            LabelVehno.Visible = True
            LabelDocDate.Visible = False
            LabelDocNo.Visible = False
            LabelReason.Visible = True
        ElseIf txtboxtransmode.SelectedIndex = 1 Then
            Labelplaceofchange.Visible = True
            LabelVehno.Visible = False
            LabelDocDate.Visible = True
            LabelDocNo.Visible = True
            LabelReason.Visible = True
        Else
            Labelplaceofchange.Visible = True
            LabelVehno.Visible = True
            LabelDocDate.Visible = True
            LabelDocNo.Visible = True
            LabelReason.Visible = True
        End If

    End Sub
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click

    End Sub
    ''' <summary>
    ''' Finds the row whose StateName equals the shown text and copies its StateCode into
    ''' txtStateCode, which is sent as fromState; empty text or no match leaves the code box
    ''' unchanged.
    ''' </summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        If CmbState.Text.ToString <> "" Then
            Dim drs() As DataRow
            drs = StateDS.Tables(0).Select("StateName='" & CmbState.Text & "'")
            If drs.Length <> 0 Then
                txtStateCode.Text = (drs(0)("StateCode"))
            End If
        End If
    End Sub

    Private Sub lblvehicletype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvehicletype.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The caption is set only when the button is checked and does not have focus; Clear runs only
    ''' when switching from the other document type.
    ''' </summary>
    Private Sub RBSales_Click(sender As Object, e As EventArgs) Handles RBSales.Click
        If RBSales.Checked = True And Not RBSales.Focused = True Then
            Label1.Text = "Sales Bill No"
        End If

        If Not RBSales.Equals(currentCheckedRadioButton) Then
            currentCheckedRadioButton = RBSales
            Clear()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors RBSales_Click for challans and sets the caption to the challan label.
    ''' </summary>
    Private Sub RBDC_Click(sender As Object, e As EventArgs) Handles RBDC.Click
        If RBDC.Checked = True And Not RBDC.Focused = True Then
            Label1.Text = "DC No"
        End If

        If Not RBDC.Equals(currentCheckedRadioButton) Then
            currentCheckedRadioButton = RBDC
            Clear()
        End If
    End Sub

    Private Sub PanelType_Paint(sender As Object, e As PaintEventArgs) Handles PanelType.Paint

        ' Draws a one-pixel solid border in the same colour on all four sides of the panel.
        ControlPaint.DrawBorder(e.Graphics, PanelType.ClientRectangle, Color.FromArgb(82, 109, 130), 1, ButtonBorderStyle.Solid, Color.FromArgb(82, 109, 130), 1, ButtonBorderStyle.Solid, Color.FromArgb(82, 109, 130), 1, ButtonBorderStyle.Solid, Color.FromArgb(82, 109, 130), 1, ButtonBorderStyle.Solid)

    End Sub


    Private Sub RBSales_CheckedChanged(sender As Object, e As EventArgs) Handles RBSales.CheckedChanged

    End Sub

    Private Sub RBDC_CheckedChanged(sender As Object, e As EventArgs) Handles RBDC.CheckedChanged

    End Sub

    ''' <summary>
    ''' Upper-casing applies to the characters typed after this point, so the vehicle number that is
    ''' sent and stored is in capitals.
    ''' </summary>
    Private Sub txtboxvehicleno_TextChanged(sender As Object, e As EventArgs) Handles txtboxvehicleno.TextChanged
        txtboxvehicleno.CharacterCasing = CharacterCasing.Upper

    End Sub
End Class
End Namespace
