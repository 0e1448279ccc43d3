' Shows pending item receipts for a chosen company, branch, supplier and date range in a
' spreadsheet grid. Each lookup helper fills its text box with a display name and stores the
' chosen id in the box's Tag. Buttonload_Click reads those Tags and the date pickers and builds a
' SQL condition string. It sends that string as one parameter to a stored procedure through the
' WovenServ web service. The XML result becomes a DataSet, which is copied row by row into
' GridDetails while the quantities are summed into TextTotalQty.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Xml
Imports Microsoft.office.interop
Imports Microsoft.Office.Interop.Excel
Namespace ELMEVEX
Public Class FormPendingReceiptReport
    ''' <summary>
    ''' Condition clause passed to the report procedure; Buttonload_Click rebuilds it from empty on
    ''' every load, so nothing carries over between runs.
    ''' </summary>
    Dim StrCond As String
    Private companyAddress As String
    Private TAX1 As Decimal
    Private TAX2 As Decimal
    Dim IncPDC As String
    ''' <summary>
    ''' Grid column numbers, 1-based in the spread control; Buttonload_Click writes the same
    ''' positions with literal numbers, so changing one side means changing the other.
    ''' </summary>
    Private Const COLSupName As Integer = 1
    Private Const COLIRNo As Integer = 2
    Private Const COLIRDate As Integer = 3
    Private Const COLRefNo As Integer = 4
    Private Const ColRefDate As Integer = 5
    Private Const COLItemName As Integer = 6
    Private Const COLQty As Integer = 7
    Private Const COLUnit As Integer = 8
    Private ToTtl As Decimal

    ''' <summary>
    ''' Resets the filters, then fills the company box from the global company details; the company
    ''' Tag is what Buttonload_Click filters on.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub
    Private Sub ClearText()
        StrCond = ""

        ' Both pickers start at gDate, but the later ComboBoxDateType assignment fires its change
        ' handler, which may overwrite DTPFrom.
        DTPFrom.Value = gDate
        DTPTo.Value = gDate
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""


        TextBoxdelaydays.Text = ""
        TextBoxdelaydays.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxPayMode.SelectedIndex = 3

        txtsalesman.Text = ""
        txtsalesman.Tag = ""
        TextTotalQty.Text = ""

        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Only special users may pick another branch; everyone else is locked to the branch in
        ' gblBranchDet, and that branch id stays in the Tag for the filter.
        If Trim(gblUserDet.Special_User = "Y") Then
            txtBranchName.Enabled = True
            txtBranchName.BackColor = Color.White
            lblBranchName.Enabled = True
        Else
            txtBranchName.Enabled = False
            txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
            txtBranchName.BackColor = Color.LightYellow
            lblBranchName.Enabled = False
        End If
        ' This assignment comes after the earlier one to index 0, so the form opens on index 3,
        ' where From is fixed to 1 January of the current year and To stays editable.
        ComboBoxDateType.SelectedIndex = 3

    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub

    ''' <summary>
    ''' Opens the customer search and stores the chosen name in the text box and the id in its Tag;
    ''' a Customer_Log value other than "N" or "Y" leaves the box unchanged.
    ''' </summary>
    Private Sub Customer_Help()
        Dim Condstr As String = ""
        Dim [Ctype] As New clsGblSearch

        Dim retsearch As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then
                ' Report type "R" hides customers of type B; every other report type hides type A
                ' instead.
                If UCase(CommonMessages.ReportType) = "R" Then
                    Condstr = Condstr & " And tc.Type<>'B' "
                Else
                    Condstr = Condstr & " And tc.Type<>'A' "
                End If

                Condstr = Condstr & " and tc.Active = 'Y'"
                Condstr = Condstr & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "

                ' Limits the search to the Sundry Creditors group, so the id picked here is the
                ' one Buttonload_Click matches against PH.Supplier_Id.
                Condstr = Condstr & " and GroupName = 'Sundry Creditors'"

                retsearch = [Ctype].ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), Condstr, "")
                If retsearch.Ret = True Then
                    TextBoxCustomer.Text = Trim(retsearch.Customer_Name)
                    TextBoxCustomer.Tag = Val(retsearch.Customer_Id)
                End If
            Else
                If Trim(gblUserDet.Customer_Log) = "Y" Then
                    ' Users with customer logging see only the customers linked to their own user
                    ' id, and the group and type conditions above are not applied.
                    Condstr = " Customer_Log = 'Y' "
                    Condstr = Condstr & " and userID = " & Val(gblUserId)

                    retsearch = [Ctype].ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), Condstr)
                    If retsearch.Ret = True Then
                        TextBoxCustomer.Text = Trim(retsearch.Customer_Name)
                        TextBoxCustomer.Tag = Val(retsearch.Customer_Id)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Company lookup restricted to active companies; its Tag becomes the mandatory PH.Company_Id
    ''' filter.
    ''' </summary>
    Private Sub Company_Help()
        Dim Condstr As String = ""
        Dim [Ctype] As New clsGblSearch
        Dim retsearch As New clsGblSearch.ELMEVEX_CompanyType

        Try
            Condstr = Condstr & " and Active = 'Y'"
            retsearch = [Ctype].ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), Condstr)
            If retsearch.Ret = True Then
                TextBoxCompany.Text = Trim(retsearch.Company_Name)
                TextBoxCompany.Tag = Val(retsearch.Company_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Turns an escaped field name back into text. For example, "Qty_x0020_Total" becomes
    ''' "Qty%u0020Total" after the two replacements, and UrlDecode then reads %u0020 as a space,
    ''' giving "Qty Total". A Nothing input returns Nothing.
    ''' </summary>
    Private Function DecodeInternalField(ByVal toDecode As String) As String
        Dim result As String
        If toDecode IsNot Nothing Then
            ' Replace found escaped characters
            result = toDecode.Replace("_x", "%u").Replace("_", "")

            ' Decode
            Return System.Web.HttpUtility.UrlDecode(result)
        End If

        Return Nothing
    End Function

    Private Sub FormDCReport_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Rebuilt on every activation, so changes to the global company details show up the next
        ' time the form gets focus.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormDCReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Init()

        ' The IncPDC parameter for the current company and branch only ever turns the PDC box on;
        ' any value other than "Y" leaves it as the designer set it.
        IncPDC = Trim(TBSMODCommon.gblParameterValue("IncPDC", gblCompDet.CompanyId, gblBranchId))
        If IncPDC = "Y" Then
            ChkPDC.Checked = True
        End If
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
    End Sub

    Private Sub clearItemsSR()

    End Sub

    Private Sub clearItemsDN()

    End Sub

    ''' <summary>
    ''' Setting MaxRows to 0 first discards all existing cell contents; raising it to 10 then leaves
    ''' ten empty rows.
    ''' </summary>
    Private Sub clearFields()
        TextTotalQty.Text = ""
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 10
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Init()
        clearFields()
    End Sub

    Private Sub LabelCustomerName_Click(sender As Object, e As EventArgs) Handles LabelCustomerName.Click
        ' Clicking the label fakes an F2 key press so the lookup runs through the same KeyDown
        ' path as the keyboard.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, e1)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If


    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' Once the box is emptied the Tag is cleared as well, so Val(Tag) is 0 and the supplier
        ' filter is dropped on the next load.
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' Index 0 is a free range, 1 is a single day (only DTPFrom is used by the load), 2 is
        ' month-to-date and 3 is year-to-date.
        If ComboBoxDateType.SelectedIndex = 0 Then
            DTPFrom.Enabled = True
            DTPTo.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DTPFrom.Text = DTPTo.Text
            DTPFrom.Enabled = True
            DTPTo.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DTPFrom.Enabled = False
            ' The start date is assigned as day/month/year text, so it is read according to the
            ' picker's date format.
            DTPFrom.Text = "01/" + Today.Month.ToString + "/" + Today.Year.ToString
            DTPTo.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DTPFrom.Enabled = False
            DTPFrom.Text = "01/01/" + Today.Year.ToString
            DTPTo.Enabled = True
        End If
    End Sub

    Private Sub TextBoxdelaydays_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxdelaydays.KeyPress
        Dim clsObj As New clsGblSearch
        ' The keystroke is rejected whenever CheckNumber returns True, because that result goes
        ' straight into e.Handled.
        e.Handled = clsObj.CheckNumber(Me.TextBoxdelaydays.Text, 2, e)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, e1)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(sender As Object, e As EventArgs) Handles LabelNameError.Click

    End Sub

    Private Sub TextBoxCompany_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCompany.TextChanged

    End Sub

    Private Sub lblSalesMan_Click(sender As Object, e As EventArgs) Handles lblSalesMan.Click
        ' Simulates Enter rather than F2; txtsalesman_KeyDown accepts both keys.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.Enter)
        txtsalesman_KeyDown(sender, e1)
    End Sub

    Private Sub txtsalesman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SalesMan_Help()
        End If
    End Sub

    Private Sub txtsalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyUp
        If Trim(txtsalesman.Text = "") Then
            txtsalesman.Text = ""
            txtsalesman.Tag = ""
        End If
    End Sub

    Private Sub SalesMan_Help()
        Dim Condstr As String = ""
        Dim [Ctype] As New clsGblSearch
        Dim ua As String
        Dim retsearch As New clsGblSearch.ELMEVEX_UserType

        Try
            ' Only active users flagged as salesmen are offered. The chosen user's Customer_Log
            ' flag is kept in lblSalesMan.Tag.
            Condstr = "and SalesMan = 'Y' and  User_Active='Y'"

            retsearch = [Ctype].ELMEVEX_UserHelp(Trim(txtsalesman.Text), Condstr)
            If retsearch.Ret = True Then
                txtsalesman.Text = Trim(retsearch.User_Name)
                txtsalesman.Tag = Val(retsearch.User_Id)
                lblSalesMan.Tag = Trim(retsearch.Customer_Log)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    Private Sub Buttonload_Click(sender As Object, e As EventArgs) Handles Buttonload.Click
        Dim TotalQty As Double = 0

        ' A company is required because the condition always filters on its id; without a
        ' selection, Val of an empty Tag would give 0.
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If


        Try
            Dim str As String
            StrCond = ""
            Dim xd As New XmlDocument
            Dim objWS As New WovenServ.WovenService()

            Dim SqlParam() As WovenServ.SqlParameter
            Dim ds As New DataSet

            Dim SqlParam0 As New WovenServ.SqlParameter

            ' Every clause starts with " and", so the procedure must append the string after a
            ' condition of its own.
            StrCond = StrCond & " and PH.Company_Id =" & Val(TextBoxCompany.Tag)

            If Val(txtBranchName.Tag) <> 0 Then
                StrCond = StrCond & " and  PH.Branch_Id = " & Val(txtBranchName.Tag)
            End If
            If Val(TextBoxCustomer.Tag) <> 0 Then
                StrCond = StrCond & " and  PH.Supplier_Id = " & Val(TextBoxCustomer.Tag)
            End If
            ' Style 112 renders the receipt date as yyyymmdd text. That form sorts in date order,
            ' so BETWEEN works on strings as long as DtToYMD produces the same format. For
            ' example, a 1 to 31 March range of one year covers only that month.
            If ComboBoxDateType.SelectedIndex = 1 Then
                StrCond = StrCond & " and  convert(varchar(10),PO_Receipt_Date,112) = '" & DtToYMD(DTPFrom.Value) & "'"
            Else
                StrCond = StrCond & " and  convert(varchar(10),PO_Receipt_Date,112) between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"
            End If
            SqlParam0.ParameterName = "@Strcon"
            SqlParam0.DbType = WovenServ.DbType.String
            SqlParam0.Value = StrCond


            SqlParam = {SqlParam0}
            ' The procedure's result comes back as XML and is parsed into a DataSet by GetDataSet.
            str = objWS.FillDatasetFromProcedure("ItemReceiptPendingReceiptReport", SqlParam).OuterXml

            ds = GetDataSet(str, "")
            ' An empty result, whether a null DataSet, no tables or no rows, resets the grid to
            ' ten blank rows and clears the total before leaving.
            If ds Is Nothing Then
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 10
                MsgBox("Records Not Found")
                Me.TextTotalQty.Text = ""
                Exit Sub
            End If
            If ds.Tables.Count = 0 Then
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 10
                MsgBox("Records Not Found")
                Me.TextTotalQty.Text = ""
                Exit Sub
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 10
                MsgBox("Records Not Found")
                Me.TextTotalQty.Text = ""
                Exit Sub
            End If


            With GridDetails
                ' The grid is sized to the exact row count, and data row intCntr is written to
                ' grid row intCntr + 1 because the spread rows start at 1.
                .MaxRows = ds.Tables(0).Rows.Count

                For intCntr As Integer = 0 To (ds.Tables(0).Rows.Count - 1)
                    .Row = intCntr + 1

                    .Col = 1 : .Text = Trim(ds.Tables(0).Rows(intCntr)("Customer_Name"))
                    ' CellTag keeps the id behind each displayed name, so the supplier, receipt
                    ' and product ids stay attached to their cells.
                    .CellTag = Val(ds.Tables(0).Rows(intCntr)("Supplier_Id"))

                    .Col = 2 : .Text = Trim(ds.Tables(0).Rows(intCntr)("PO_Receipt_No"))
                    .CellTag = Val(ds.Tables(0).Rows(intCntr)("PO_Receipt_Id"))

                    .Col = 3 : .Text = Trim(ds.Tables(0).Rows(intCntr)("PO_Receipt_Date"))

                    .Col = 4 : .Text = Trim(ds.Tables(0).Rows(intCntr)("DC_No"))
                    .Col = 5 : .Text = Trim(ds.Tables(0).Rows(intCntr)("Date"))

                    .Col = 6 : .Text = Trim(ds.Tables(0).Rows(intCntr)("Product_Details_Description"))
                    .CellTag = Val(ds.Tables(0).Rows(intCntr)("Product_Details_Id"))

                    ' Each quantity is shown with two decimals and also added unrounded to the
                    ' running total. For example, quantities 2.5 and 4 display as 2.50 and 4.00,
                    ' and the total shows 6.50.
                    .Col = 7 : .Text = Format(Val(ds.Tables(0).Rows(intCntr)("Qty")), "#0.00")
                    TotalQty = TotalQty + Val(ds.Tables(0).Rows(intCntr)("Qty"))
                    .Col = 8 : .Text = Trim(ds.Tables(0).Rows(intCntr)("UOM_Description"))

                Next


            End With

            Me.TextTotalQty.Text = TotalQty.ToString("#0.00")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs)
        ' Closes only after the user confirms the shared close message with Yes.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            Me.Close()

        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ChkWithProfit_CheckedChanged(sender As Object, e As EventArgs) Handles ChkWithProfit.CheckedChanged

    End Sub

    Private Sub GridCusSOA_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)

    End Sub

    Private Sub lblBranchName_Click(sender As Object, e As EventArgs) Handles lblBranchName.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Offers only branches belonging to the logged-in company id, gblCompId, rather than the
    ''' company chosen in TextBoxCompany.
    ''' </summary>
    Private Sub Branch_Help()
        Dim Condstr As String = ""
        Dim ClsObj As New clsGblSearch
        Dim retsearch As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            Condstr = Condstr & " And TCM.Company_Id= " & Val(gblCompId)
            retsearch = ClsObj.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), Condstr)
            If retsearch.Ret = True Then
                txtBranchName.Text = Trim(retsearch.Branch_Name)
                txtBranchName.Tag = Val(retsearch.Branch_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            ' Stores 0 rather than an empty string; either way Val gives 0, and the branch filter
            ' is dropped on the next load.
            txtBranchName.Tag = 0
        End If
    End Sub

    Private Sub FormDCReport_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Switches the border to a tool window while minimized and back to sizable when restored;
        ' a maximized window keeps whatever border it had.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub GridDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetails.Advance
    End Sub
End Class
End Namespace
