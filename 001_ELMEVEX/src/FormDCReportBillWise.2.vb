' Holds the filter state for a bill-wise delivery challan and outstanding report and turns it into
' SQL condition text. Init calls ClearText, which resets the filters to defaults and clears the
' grid, and then loads the current company. The customer and company search helpers put the picked
' name in each text box's Text and its id in Tag. Condition later reads those Tags, the date
' pickers and the combo boxes to build the shared StrCond string, and it rebuilds that string on
' every call.
Imports ADODB
Imports Microsoft.Office.Interop.Excel
Imports AxFPSpreadADO

Namespace ELMEVEX
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel


    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList

    ''' <summary>
    ''' ClearText never touches TextBoxCompany, so the company name and id are set here after it.
    ''' Customer_Help needs the id in TextBoxCompany.Tag for its Company_Id filter.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(True)
        Me.TextBoxCustomer.Focus()
        Me.TextBoxCompany.Text = Trim(gblCompDet.Company)
        Me.TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Empties the filters and the grid; the company branch goes back to the logged-in branch.
    ''' </summary>
    Private Sub ClearText()
        ' Condition clears this again on every call, so clearing it here only matters for code
        ' that reads StrCond before the next Condition call.
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomer.Text = ""
        ' Tags hold ids. Both "" and 0 give Val 0, which Condition treats as no filter for that
        ' field.
        TextBoxCustomer.Tag = ""
        TextBoxbranch.Text = ""
        TextBoxbranch.Tag = 0
        txtsalesman.Text = ""
        txtsalesman.Tag = ""
        TextBoxdelaydays.Text = ""
        ' Only index 1 means a single day, so index 0 makes Condition use the From-To range.
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxType.SelectedIndex = 0
        ' The company branch defaults to the logged-in branch, so reports filter on CBranch_Id
        ' unless its Tag is cleared to 0.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        clearGrid()
    End Sub

    ''' <summary>
    ''' Locks or frees the filters that picking a customer locks (see TextBoxCustomer_KeyDown/KeyUp).
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ComboBoxType.Enabled = Enable
        chkboxbillwise.Enabled = Enable
        Label2.Enabled = Enable
        TextBoxbranch.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Which search runs depends on gblUserDet.Customer_Log. "N" searches active Sundry Debtors of
    ''' the chosen company or marked Common. "Y" searches only customers logged for the current
    ''' user. Any other value does nothing. If the search returns no pick, Text and Tag keep their
    ''' old values.
    ''' </summary>
    Private Sub Customer_Help()
        Dim strFindQuery As String = ""
        Dim HelpCust As New clsGblSearch
        Dim RetCust As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then
                ' A ReportType of "R" hides customers of type 'B'. Any other value hides type 'A'.
                If UCase(CommonMessages.ReportType) = "R" Then
                    strFindQuery = strFindQuery & " And tc.Type<>'B' "
                Else
                    strFindQuery = strFindQuery & " And tc.Type<>'A' "
                End If
                strFindQuery = strFindQuery & " and tc.Active = 'Y'"
                strFindQuery = strFindQuery & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                strFindQuery = strFindQuery & " and GroupName = 'Sundry Debtors'"
                RetCust = HelpCust.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), strFindQuery, "")
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                strFindQuery = " Customer_Log = 'Y' "
                strFindQuery = strFindQuery & " and userID = " & Val(gblUserId)
                RetCust = HelpCust.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), strFindQuery)
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            End If
        Catch ex As Exception
            ' A failed search only shows the message, and the customer fields are left unchanged.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Offers only active companies, starting from the typed text. The picked id in Tag then limits
    ''' later customer searches.
    ''' </summary>
    Private Sub Company_Help()
        Dim strFindQuery As String = ""
        Dim HelpCompany As New clsGblSearch
        Dim RetCompany As New clsGblSearch.ELMEVEX_CompanyType
        Try
            strFindQuery = strFindQuery & " and Active = 'Y'"
            RetCompany = HelpCompany.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), strFindQuery)
            If RetCompany.Ret = True Then
                TextBoxCompany.Text = Trim(RetCompany.Company_Name)
                TextBoxCompany.Tag = Val(RetCompany.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter text the report procedures append to their WHERE. Every clause starts
    ''' with " and"; a zero Tag adds no filter for that field.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Resetting first keeps repeated report runs from adding the same clauses twice.
        StrCond = ""
        Select Case RptName
            Case "All", "PendingDC"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and DCH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and DCH.CBranch_Id = " & Val(txtBranchName.Tag)
                If Val(TextBoxbranch.Tag) <> 0 Then StrCond = StrCond & " and DCH.Branch_Id = " & Val(TextBoxbranch.Tag)
                ' The Type clause is always added, unlike the id filters, which depend on their
                ' Tags.
                StrCond = StrCond & " and DCH.Type = '" & Trim(ReportType) & "'"
                ' For example, with a From date of 5 Jan and a To date of 10 Jan, index 1 matches
                ' only 5 Jan, while index 0 matches 5 to 10 Jan inclusive.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Delivery_Chellan_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Delivery_Chellan_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' A challan is kept if at least one of its detail rows still has Invoice_Raised =
                ' 'N'.
                If RptName = "PendingDC" Then StrCond = StrCond & " and DCH.Delivery_Chellan_Id in (select Delivery_Chellan_Id from ELMEVEX_Delivery_Chellan_Detail where Invoice_Raised = 'N')"
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and SBH.CBranch_Id = " & Val(txtBranchName.Tag)
                If Val(TextBoxbranch.Tag) <> 0 Then StrCond = StrCond & " and SBH.Branch_Id = " & Val(TextBoxbranch.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                ' A non-zero delay-days value replaces the date filter for this report. For
                ' example, 30 keeps bills dated no more than 30 days before today, whatever the
                ' pickers say.
                If RptName = "CustomerOutstandingReceipts" And Val(TextBoxdelaydays.Text) <> 0 Then
                    StrCond = StrCond & " And  DATEDIFF(day, SBH.Sales_Bill_Date, getdate()) <= " & Val(TextBoxdelaydays.Text)
                ElseIf ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                If RptName = "CustomerOutstandingReceipts" Then
                    ' Customer type (item 0 is "Select") and the delay/credit days range of the
                    ' Days Filter; credit days count past the customer's Exceed_Days.
                    If ComboBoxType.SelectedIndex > 0 Then StrCond = StrCond & " and CM.Type = '" & ComboBoxType.Text & "'"
                    ' The range is applied only when the To box has text, and a blank From box
                    ' gives 0. For example, with From 10, To 30 and CmbDelayCredit at index 1, a
                    ' bill 40 days old for a customer with Exceed_Days 15 counts as 25 and is
                    ' kept.
                    If ChkDaysFilter.Checked And Trim(TBDelayCreditTo.Text) <> "" Then
                        StrCond = StrCond & " and DATEDIFF(day, SBH.Sales_Bill_Date, getdate())" & IIf(CmbDelayCredit.SelectedIndex = 1, " - isnull(CM.Exceed_Days,0)", "") & _
                                  " between " & Val(TBDelayCreditFrom.Text) & " and " & Val(TBDelayCreditTo.Text)
                    End If
                    ' The text now ends in ORDER BY, so it must go at the very end of the query.
                    ' Any clause added after this line would land after the ordering.
                    StrCond = StrCond & " order by CM.Customer_Name,SBH.Sales_Bill_No "
                End If
            Case "CustomerOutstandingReceiptsLEDGER"
                ' The customer's ledger entries (alias T) over the same dates.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and T.LedgerId = " & Val(TextBoxCustomer.Tag)
                ' Unlike the other cases, the ledger case always uses the From-To range, whatever
                ' ComboBoxDateType shows, and it adds no branch or type filter.
                StrCond = StrCond & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            Case "PaymentReceiptDetails"
                ' Payment receipts are filtered by customer, type and date only; the branch boxes
                ' are ignored.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and PRH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
        End Select
        ' An RptName not listed above returns an empty string, so no filter is added.
        Return StrCond
    End Function
End Class
End Namespace
