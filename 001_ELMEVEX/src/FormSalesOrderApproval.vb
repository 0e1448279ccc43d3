' Lists sales order headers in the GrdDetails spread grid, filtered by branch, customer, salesman,
' approval state and order date range, and shows each order's approval status. Lookup helpers run
' a search dialog and put the chosen record's name in a text box and its id in that box's Tag.
' GetSalesOrderDetails later reads those Tags as query filters, and the KeyUp handlers clear a Tag
' when its box is emptied so an old id is not reused. ExportExcel writes the GridDetails spread to
' an .xls file, then ManipulateExcel reopens that file through Excel interop to add headings,
' merges and borders. Double-clicking an order number opens the order form for that Order_Id.
Imports System.Xml
Imports System.Data.SqlClient

Namespace ELMEVEX
Public Class FormSalesOrderApproval
    Inherits System.Windows.Forms.Form
    Public DbParameter As SqlParameter
    ''' <summary>
    ''' Class-level condition text that only ClearText resets. Each lookup helper and
    ''' GetSalesOrderDetails declares a local variable with the same name (VB names ignore case),
    ''' which hides this field.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    ''' <summary>
    ''' Tax percentages filled by Get_Tax_Master in ascending order. Both stay 0 when the query
    ''' finds no rows or more than two.
    ''' </summary>
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    ''' <summary>
    ''' Upper-cased, trimmed copy of the form's Tag, captured at load.
    ''' </summary>
    Dim DCType As String
    Dim WithODC As String
    Public ordercode As String
    ''' <summary>
    ''' Column positions in GrdDetails, counted from 1. GetSalesOrderDetails writes columns 1 to 6
    ''' by literal numbers and the rest through these constants, so changing a position means
    ''' changing both places.
    ''' </summary>
    Const COLSONo = 1
    Const COLSalesOrederDate = 2
    Const COLCustomer = 3
    Const COLPOORef = 4
    Const COLPOORefDate = 5
    Const COLSalesMan = 6
    Const COLRemarks = 7
    Const COLNetAmount = 8
    Const COLApprovedOn = 9
    Const COLApprovedBy = 10
    Const COLStatus = 11
    Private Sub Init()
        ' Trim and UCase let a Tag of " o" also pick the green colour scheme. Any other Tag,
        ' including an empty one, gives the blue scheme.
        If UCase(Trim(Me.Tag)) = "O" Then
            Me.BackColor = Color.LightGreen
            PanelHeader.BackColor = Color.LightGreen
            panelFooter.BackColor = Color.LightGreen
        Else
            Me.BackColor = Color.LightBlue
            PanelHeader.BackColor = Color.LightBlue
            panelFooter.BackColor = Color.LightBlue
        End If
        ClearText()
        Enable_Disable_Controls(False)
        TextBoxCustomerPORef.Focus()
    End Sub

    ''' <summary>
    ''' Opens the order search, limited to the logged-in company, type 'R' and active orders, and to
    ''' the chosen customer when TextBoxCompany.Tag holds a positive id. On a pick it fills both the
    ''' PO reference box and the customer box.
    ''' </summary>
    Private Sub PO_Help()
        Dim StrCond As String = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_OrderType
        Try
            StrCond = StrCond & " And PH.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(Me.TextBoxCompany.Tag) > 0 Then StrCond = StrCond & "and PH.Customer_Id = " & Val(Me.TextBoxCompany.Tag).ToString
            StrCond = StrCond & "and PH.Type = 'R'"
            StrCond = StrCond & "and Active = 'Y'"
            tblObj = gblSearch.ELMEVEX_Order_NoHelp_New(Trim(TextBoxCustomerPORef.Text), StrCond)
            If tblObj.Ret = True Then
                TextBoxCustomerPORef.Text = Trim(tblObj.Cust_PO_Ref)
                TextBoxCustomerPORef.Tag = Val(tblObj.Order_Id)
                TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                TextBoxCompany.Tag = Val(tblObj.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every filter box and its Tag, sets both dates to gDate and clears the grid. The PO
    ''' reference box ends up holding the branch name, with the branch id in its Tag, which
    ''' GetSalesOrderDetails uses as the CBranch_Id filter.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomerPORef.Text = ""
        TextBoxCustomerPORef.Tag = ""
        TextBoxCompany.Text = ""
        TextBoxCompany.Tag = ""
        TextBoxCategory.Text = ""
        TextBoxCategory.Tag = ""
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        ' Setting MaxRows to 0 first drops the existing rows, so the grid comes back as 15 empty
        ' rows.
        GrdDetails.MaxRows = 0
        GrdDetails.MaxRows = 15
        BtnExportExcel.Enabled = False
        TextBoxCustomerPORef.Text = gblBranchDet.Branch_Name
        TextBoxCustomerPORef.Tag = gblBranchDet.Branch_Id
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
    End Sub

    Private Sub Company_Help()

        Dim StrCond As String
        StrCond = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_CompanyType
        Try
            StrCond = StrCond & " and Active = 'Y'"
            tblObj = gblSearch.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), StrCond)
            If tblObj.Ret = True Then
                TextBoxCompany.Text = Trim(tblObj.Company_Name)
                TextBoxCompany.Tag = Val(tblObj.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the active tax percentages for gblFiscalYear, lowest first, into TAX1 and TAX2. If the
    ''' dataset is missing, has no table or has no rows, the early exits leave both at the zero set
    ''' just above.
    ''' </summary>
    Private Sub Get_Tax_Master()
        Dim strSql, strSqlQuery As String
        Dim WovenServ As New WovenServ.WovenService
        Dim DsTblTAX As New DataSet
        Dim TAXValue As String = "0.00"
        TAX1 = 0
        TAX2 = 0
        Try
            strSql = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Trim(gblFiscalYear) & "' order by Tax_Percentage "
            strSqlQuery = WovenServ.ExecuteQuery(Trim(strSql)).OuterXml
            DsTblTAX = modCommon.GetDataSet(strSqlQuery, "")
            If DsTblTAX Is Nothing Then Exit Sub
            If DsTblTAX.Tables.Count = 0 Then Exit Sub
            If DsTblTAX.Tables(0).Rows.Count = 0 Then Exit Sub
            If DsTblTAX IsNot Nothing Then
                If DsTblTAX.Tables.Count > 0 Then
                    If DsTblTAX.Tables(0).Rows.Count > 0 Then
                        ' One row fills only TAX1, two rows fill both, and three or more match no
                        ' Case, so both keep 0.
                        Select Case Val(DsTblTAX.Tables(0).Rows.Count)
                            Case 1
                                ' Format turns the value into text with two decimals, and
                                ' assigning it to the Decimal field converts it back; for example
                                ' 5 becomes "5.00" and then 5.00.
                                TAX1 = Format(Val(DsTblTAX.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(DsTblTAX.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(DsTblTAX.Tables(0).Rows(1).Item("Tax_Percentage")), "#0.00")
                        End Select
                    Else
                        TAX1 = Val(0)
                        TAX2 = Val(0)
                    End If
                Else
                    TAX1 = Val(0)
                    TAX2 = Val(0)
                End If
            Else
                TAX1 = Val(0)
                TAX2 = Val(0)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click

    End Sub
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Emptying the customer box also clears its Tag, so a later search no longer filters on
        ' the old customer id.
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub LabelItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelItem.Click
        ' Clicking the label simulates F2 on the item box, which opens the item search.
        Dim eventArgsObj As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Call TextBoxItem_KeyDown((sender), eventArgsObj)
    End Sub
    ''' <summary>
    ''' Item search needs a category first; with no category id it asks for one and moves focus to
    ''' the category box. The search is limited to active products of that category.
    ''' </summary>
    Private Sub Item_Help()
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_ProductDetailsType
        Try
            If Val(Me.TextBoxCategory.Tag) = 0 Then
                MsgBox("Please Select the Category", MsgBoxStyle.OkOnly, MyBase.Text)
                TextBoxCategory.Focus()
                Exit Sub
            End If
            Dim StrCond As String = ""
            If Val(Me.TextBoxCategory.Tag) <> 0 Then StrCond = StrCond & " And Category_Id=" & Val(Me.TextBoxCategory.Tag)
            StrCond = StrCond & " and Active = 'Y'"
            tblObj = gblSearch.ELMEVEX_ProductDetailsHelp(Trim(TextBoxItem.Text), StrCond, "")
            If tblObj.Ret = True Then
                TextBoxItem.Text = Trim(tblObj.Product_Details_Description)
                TextBoxItem.Tag = Val(tblObj.Product_Details_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MyBase.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Category search lists only categories that are active and have Issecondary = 'Y'.
    ''' </summary>
    Private Sub Category_Help()
        Dim StrCond As String = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_ProductCategoryType
        Try
            StrCond = StrCond & " and Active = 'Y'"
            StrCond = StrCond & " and Issecondary = 'Y'"
            tblObj = gblSearch.ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text), StrCond)
            If tblObj.Ret = True Then
                TextBoxCategory.Text = Trim(tblObj.Category_Description)
                TextBoxCategory.Tag = Val(tblObj.Category_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MyBase.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Call Item_Help()
    End Sub
    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        ' This check is on the untrimmed text, so a box holding only spaces keeps its item id.
        If TextBoxItem.Text = "" Then
            TextBoxItem.Text = ""
            TextBoxItem.Tag = ""
        End If
    End Sub

    Private Sub LabelCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCategory.Click
        Dim eventArgsObj As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Call TextBoxCategory_KeyDown((sender), eventArgsObj)
    End Sub
    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Call Category_Help()
    End Sub
    Private Sub TextBoxCategory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyUp
        ' Only the Tag is cleared here, so spaces typed in the box stay in its text.
        If Trim(TextBoxCategory.Text) = "" Then
            TextBoxCategory.Tag = ""
        End If
    End Sub
    Private Sub FormCustomerWiseSalesItemDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Init calls ClearText again, so the boxes are reset twice on load; DCType and WithODC are
        ' read between the two calls.
        ClearText()
        DCType = UCase(Trim(Me.Tag))
        ' The parameter value is upper-cased so that later comparisons against it ignore case.
        WithODC = UCase(gblParameterValue("WithODC", gblCompDet.CompanyId, 0))
        Call Init()
        If Trim(ordercode) = "dashboard" Then
        End If
    End Sub
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Call GetSalesOrderDetails()
    End Sub
    ''' <summary>
    ''' Returns False after showing a message and moving focus when no customer id is set or the To
    ''' date is earlier than the From date; otherwise returns True. Equal dates pass.
    ''' </summary>
    Private Function GridValidation()
        If Val(Me.TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.OkOnly, MyBase.Text)
            TextBoxCompany.Focus()
            Return False
        End If
        Dim datefrom As Date = DateTimePickerFromDate.Value
        Dim Dateto As Date = DateTimePickerToDate.Value
        If Dateto < datefrom Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, MyBase.Text)
            DateTimePickerToDate.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Opens the workbook that ExportExcel has just written, then on Sheet1 adds a title, the
    ''' filter values and the date range above the data. It merges header cells, draws borders,
    ''' saves the file in the older .xls format and quits Excel.
    ''' </summary>
    Private Sub ManipulateExcel(ByVal FileName As String)
        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheets As Excel.Sheets
        Dim oSheet As Excel.Worksheet
        Dim oMissing As Object
        Dim DsTable As DataSet
        Dim strTitle As String = ""

        Dim File As String = FileName

        oMissing = System.Reflection.Missing.Value

        oExcel = New Excel.ApplicationClass
        oExcel.Visible = True
        oExcel.DisplayAlerts = False
        ' DisplayAlerts is off so that saving over the same file name later does not stop on an
        ' overwrite prompt.
        oBook = oExcel.Workbooks.Open(File, 0, False, 5, "", "", False, Excel.XlPlatform.xlWindows, "", True, False, 0, True)
        oSheets = oBook.Worksheets
        oSheet = CType(oSheets.Item("Sheet1"), Excel.Worksheet)

        Dim tempRange As Excel.Range = oSheet.UsedRange

        Dim i As Integer

        Dim iColumn As Integer = tempRange.Columns.Count
        Dim iRow As Integer = tempRange.Rows.Count

        If strTitle.Trim(" ").Length > 0 Then strTitle = strTitle.Substring(0, strTitle.Length - 1)

        oSheet.Range("B1", "H1").Merge(True) 'To Merger
        oSheet.Range("B1", "Q1").Font.Size = "15"
        oSheet.Range("B1", "Q1").Font.Bold = True
        oSheet.Range("B1", "Q1").RowHeight = "20"
        oSheet.Range("B1", "Q1").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        oSheet.Cells(1, 2) = " Customer Wise Sales Item Detail"

        oSheet.Cells(2, 2) = " Company Name"
        oSheet.Cells(2, 3) = Trim(TextBoxCompany.Text)
        oSheet.Cells(2, 6) = " Customer Name"
        oSheet.Cells(2, 7) = Trim(TextBoxCustomerPORef.Text)

        oSheet.Cells(3, 2) = " Category "
        oSheet.Cells(3, 3) = Trim(TextBoxCategory.Text)
        oSheet.Cells(3, 6) = " Item "
        oSheet.Cells(3, 7) = Trim(TextBoxItem.Text)

        ' Cell A1 receives the current working date (gDate), and the title goes into the merged
        ' cells B1 to H1.
        oSheet.Cells(1, 1) = gDate
        oSheet.Range("B2", "Q2").Font.Bold = True
        oSheet.Range("B3", "Q3").Font.Bold = True
        oSheet.Range("A3", "B3").Font.Bold = True
        oSheet.Range("A4", "E4").Font.Bold = True
        oSheet.Range("A6", "V6").Font.Bold = True
        oSheet.Cells(4, 2) = "Sales Date Between :" & DateTimePickerFromDate.Text & " - " & DateTimePickerToDate.Text & ""

        oSheet.Range("A3", "A4").Borders.LineStyle = Excel.XlBorderWeight.xlThick
        oSheet.Range("A3", "A4").Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        Dim Pos1 As Integer = 0
        Dim Pos2 As Integer = 0
        Pos2 = 2
        Dim I1 As Boolean = False
        'Column Name
        For i = 1 To Me.GridDetails.MaxCols
            Me.GridDetails.Row = 0
            Me.GridDetails.Col = i
            oSheet.Cells(6, i) = Me.GridDetails.Text
            Pos1 = Pos2
            If Me.GridDetails.Text <> "" And i >= 2 Then
                Pos2 = i
                I1 = True
                If (Not Pos1 = Pos2) And (Pos1 < Pos2) Then
                    oSheet.Range(GetColumnName(Pos1) & 6, GetColumnName((Pos2 - 1)) & 6).Merge(True)
                End If
            End If
        Next

        Dim l As Integer
        l = 6
        ' The bordered block runs from A6 down to row 6 plus the grid's row count and across to
        ' column U.
        l = 6 + GridDetails.MaxRows
        oSheet.Range("A6", "U" & l).Borders.LineStyle = Excel.XlBorderWeight.xlThick
        ' This second LineStyle assignment replaces the first, so the borders end up as continuous
        ' lines.
        oSheet.Range("A6", "U" & l).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        oBook.SaveAs(File, Excel.XlFileFormat.xlWorkbookNormal, _
                      "", "", False, False, Excel.XlSaveAsAccessMode.xlShared, _
                      5, False, 0, False)
        oBook.Close(oMissing, oMissing, oMissing)
        oSheet = Nothing
        oBook = Nothing
        oExcel.Quit()
        ' The collect and wait sequence runs twice so the released Excel COM objects are finalised
        ' and the Excel process can exit.
        System.GC.WaitForPendingFinalizers()
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Customer search has two modes set by the user's Customer_Log flag. With "N" it lists active
    ''' Sundry Debtors customers of the current company or marked common. With "Y" it lists only
    ''' customers linked to the logged-in user. Any other flag value opens no search.
    ''' </summary>
    Private Sub Customer_Help()
        Dim StrCond As String = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then
                StrCond = " and tc.Active = 'Y'"
                StrCond = StrCond & " and GroupName = 'Sundry Debtors'"
                StrCond = StrCond & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                tblObj = gblSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCompany.Text), StrCond, "")
                If tblObj.Ret = True Then
                    TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                    TextBoxCompany.Tag = Val(tblObj.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                StrCond = " Customer_Log = 'Y' "
                StrCond = StrCond & " and userID = " & Val(gblUserId)
                tblObj = gblSearch.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCompany.Text), StrCond)
                ' In this branch too, the result is written to the box only when Ret is true.
                If tblObj.Ret = True Then
                    TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                    TextBoxCompany.Tag = Val(tblObj.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a WHERE tail from the filter Tags and runs the query through the web service. It
    ''' turns the XML into a DataSet and writes one grid row per order header. Only filters with a
    ''' positive id are added; the company filter is always added.
    ''' </summary>
    Private Sub GetSalesOrderDetails()
        ' Left unassigned, strCond is Nothing, which VB's & operator treats as an empty string, so
        ' the first concatenation works.
        Dim strCond As String
        Dim strSql As String, strSqlQuery As String
        Dim WovenServ As New WovenServ.WovenService
        Dim DsTable As New DataSet
        Try
            If Val(TextBoxCustomerPORef.Tag) > 0 Then strCond = strCond & " and QH.CBranch_Id=" & Val(TextBoxCustomerPORef.Tag)
            If Val(TextBoxCompany.Tag) > 0 Then strCond = strCond & " and QH.Customer_Id=" & Val(TextBoxCompany.Tag)
            If Val(TextBoxSalesOrder.Tag) > 0 Then strCond = strCond & " and QH.SalesMan_Id=" & Val(TextBoxSalesOrder.Tag)
            strCond = strCond & " and QH.Company_id=" & Val(gblCompId)
            ' For customer-linked users the CL.userID test keeps only orders whose customer has a
            ' log row for that user, even though CL is an outer join.
            If Trim(gblUserDet.Customer_Log) = "Y" Then
                strCond = strCond & "and  UMM.Customer_Log = 'Y' "
                strCond = strCond & " and  CL.userID =  " & Val(gblUserId)
            End If
            ' With neither radio button checked, no Approve filter is added and both pending and
            ' approved orders are listed.
            If RadioButtonPending.Checked Then
                strCond = strCond & " and QH.Approve='N'"
            ElseIf RadioButtonApproved.Checked Then
                strCond = strCond & " and QH.Approve='Y'"
            End If
            ' Order_Date is converted to style 112 text, so only its day part is compared. BETWEEN
            ' includes both ends, so orders at any time on the To date count, as long as DtToYMD
            ' yields the same text form.
            strCond = strCond & " and convert(char(10),Order_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            strSql = "select Order_Id,Order_No,convert(char(10),Order_Date,103) as Order_Date,QH.Customer_Id,CM.Customer_Code,CM.Customer_Name,Branch_Id,QH.Remarks,convert(char(10),QH.ApproveDate,103) as ApproveDate,QH.ApproveBy,QH.Approve,QH.Cust_PO_Ref,convert(char(10),QH.Cust_PO_Ref_dt,103) As Cust_PO_Ref_dt, "
            ' CL is a left join on Customer_Id and the current user, so log rows of other users
            ' do not repeat an order.
            strSql = strSql & "Total_Amount,Vat_Amount,Net_Amount,QH.SalesMan_Id,isnull(UM.User_Name,'')as User_Name,isnull(UA.User_Name,'') as ApproveByName  " & _
                             " from ELMEVEX_CUSTOMER_MST as CM, ELMEVEX_SalesOrder_Hdr as QH left outer join ELMEVEX_USER_MST as UM on QH.SalesMan_Id=UM.User_Id left outer join ELMEVEX_USER_MST as UA on QH.ApproveBy=UA.User_Id left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = QH.Customer_Id and CL.userID = " & Val(gblUserId) & " left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id where QH.Customer_Id=CM.Customer_Id "
            strSql = strSql & strCond
            strSqlQuery = WovenServ.ExecuteQuery(Trim(strSql)).OuterXml
            DsTable = modCommon.GetDataSet(strSqlQuery, "")
            ' The "Records not found" message appears only when the dataset or its table is
            ' missing. A table with zero rows leaves the grid as it was and shows no message.
            If Not DsTable Is Nothing Then
                If DsTable.Tables.Count > 0 Then
                    If DsTable.Tables(0).Rows.Count > 0 Then
                        ' Resetting MaxRows to 0 before setting the new count drops rows and cell
                        ' tags left from the previous search.
                        GrdDetails.MaxRows = 0
                        GrdDetails.MaxRows = DsTable.Tables(0).Rows.Count
                        For i As Integer = 0 To DsTable.Tables(0).Rows.Count - 1
                            With DsTable.Tables(0).Rows(i)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 1
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("Order_No").ToString)
                                ' The Order_Id kept in column 1's CellTag is what
                                ' GrdDetails_DblClick reads to open the order.
                                GrdDetails.CellTag = Val(DsTable.Tables(0).Rows(i).Item("Order_Id").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 2
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("Order_Date").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 3
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("Customer_Name").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 4
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("Cust_PO_Ref").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 5
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("Cust_PO_Ref_dt").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = 6
                                GrdDetails.Text = Trim(DsTable.Tables(0).Rows(i).Item("User_Name").ToString)
                                GrdDetails.CellTag = Val(DsTable.Tables(0).Rows(i).Item("SalesMan_Id").ToString)
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = COLRemarks
                                GrdDetails.Text = DsTable.Tables(0).Rows(i).Item("Remarks").ToString
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = COLNetAmount
                                GrdDetails.Text = DsTable.Tables(0).Rows(i).Item("Net_Amount").ToString
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = COLApprovedOn
                                ' The approval date arrives as dd/mm/yyyy text (style 103);
                                ' 01/01/1900 is shown as a blank cell rather than as a date.
                                If Trim(DsTable.Tables(0).Rows(i).Item("ApproveDate") = "01/01/1900") Then
                                    GrdDetails.Text = ""
                                Else
                                    GrdDetails.Row = i + 1
                                    GrdDetails.Col = COLApprovedOn
                                    GrdDetails.Text = DsTable.Tables(0).Rows(i).Item("ApproveDate").ToString
                                End If
                                GrdDetails.Row = i + 1
                                GrdDetails.Col = COLStatus
                                ' The status cell's CellTag records approval as 1 or 0, and the
                                ' cell text is coloured green or red to match.
                                If Trim(.Item("Approve")) = "Y" Then
                                    GrdDetails.Text = "Approved"
                                    GrdDetails.ForeColor = Color.Green
                                    GrdDetails.CellTag = 1
                                    ' The Approved By cell shows the name of the user stored in
                                    ' QH.ApproveBy.
                                    GrdDetails.Col = COLApprovedBy
                                    GrdDetails.Text = Trim(.Item("ApproveByName").ToString)
                                Else
                                    GrdDetails.CellTag = 0
                                    GrdDetails.Text = "Not Approved"
                                    GrdDetails.ForeColor = Color.Red
                                End If
                            End With
                        Next
                    End If
                Else : MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                End If
            Else : MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Converts a 1-based column number to Excel letters in base 26 with no zero digit. For
    ''' example, 28: (27 Mod 26) = 1 gives "B", then 27 \ 26 = 1 gives "A", so the result is "AB".
    ''' For 26 the result is "Z", and 0 or a negative number gives "".
    ''' </summary>
    Function GetColumnName(ByVal columnNumber As Integer) As String
        Dim columnLetter As String = ""
        While columnNumber > 0
            columnLetter = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"((columnNumber - 1) Mod 26) & columnLetter
            columnNumber = (columnNumber - 1) \ 26
        End While
        Return columnLetter
    End Function
    ''' <summary>
    ''' Exports GridDetails only when it has rows and the chosen file name contains "xls".
    ''' ManipulateExcel then formats the file, and it is opened with its associated program.
    ''' </summary>
    Private Function ExportExcel()
        If GridDetails.MaxRows = 0 Then
            MessageBox.Show("No Record Found To Print", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            Dim fileSaveDialog1 As New SaveFileDialog
            fileSaveDialog1.Filter = "Excel|*.xls"
            fileSaveDialog1.Title = "Save an Excel File"
            fileSaveDialog1.FileName = "SalesRegister-BW-" & DtToYMD(DateTimePickerFromDate.Value) & "-" & DtToYMD(DateTimePickerToDate.Value)
            fileSaveDialog1.ShowDialog()
            If fileSaveDialog1.FileName <> "" Then
                If fileSaveDialog1.FileName.Contains("xls") Then
                    GridDetails.PrintColHeaders = True
                    GridDetails.Protect = False
                    ' The grid is grown by 7 rows and 1 column, and 6 rows are inserted at the
                    ' top, for the export only. The deletes and shrinks that follow undo these
                    ' changes in reverse order, so the grid on screen is unchanged.
                    GridDetails.MaxRows = GridDetails.MaxRows + 7
                    GridDetails.MaxCols = GridDetails.MaxCols + 1
                    GridDetails.InsertRows(1, 6)
                    GridDetails.ExportExcelBook(fileSaveDialog1.FileName, "")
                    GridDetails.DeleteRows(1, 6)
                    GridDetails.MaxCols = GridDetails.MaxCols - 1
                    GridDetails.MaxRows = GridDetails.MaxRows - 7
                    ManipulateExcel(fileSaveDialog1.FileName)
                    System.Diagnostics.Process.Start(fileSaveDialog1.FileName)
                End If
            End If
        End If
    End Function
    Private Sub BtnExportExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExportExcel.Click
        ExportExcel()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim eventArgsObj As KeyEventArgs = New KeyEventArgs(Keys.F2)
        ' Clicking the label simulates F2 on the customer box, which opens the customer search.
        Call TextBoxCompany_KeyDown((sender), eventArgsObj)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Call Customer_Help()
    End Sub

    Private Sub TextBoxCustomerPORef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerPORef.KeyDown
    End Sub

    Private Sub CloseButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CloseButton1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub AxfpSpread2_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdDetails.KeyDownEvent

    End Sub

    ''' <summary>
    ''' Looks up the delivery challans (Type "DC_Status") or sales bills (Type "Invoice_Status")
    ''' recorded for an order id, and shows "No Record Found" when the query returns no table or no
    ''' rows. Any other Type runs no query.
    ''' </summary>
    Private Sub CallItemDetail(ByVal Id As Integer, ByVal Type As String)
        Dim xmlstr As String
        Dim dsXml As DataSet
        Dim Doc As New XmlDocument
        Dim WobjServe As New WovenServ.WovenService
        If Type = "DC_Status" Then
            xmlstr = WobjServe.ExecuteQuery("select Delivery_Chellan_Id,Delivery_Chellan_No,Convert(varchar(10),Delivery_Chellan_Date,103) as Delivery_Chellan_Date,CM.Customer_Name from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            dsXml = modCommon.GetDataSet(xmlstr, "")
            System.Windows.Forms.Application.DoEvents()
            If dsXml.Tables.Count = 0 OrElse dsXml.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found")
            Else
            End If
        ElseIf Type = "Invoice_Status" Then
            xmlstr = WobjServe.ExecuteQuery("select Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name from ELMEVEX_Sales_Bill_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            dsXml = modCommon.GetDataSet(xmlstr, "")
            System.Windows.Forms.Application.DoEvents()
            If dsXml.Tables.Count = 0 OrElse dsXml.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found")
            Else
            End If
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxcustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing MaxRows before setting it to 1 leaves AxfpSpread5 with a single empty row.
        With Me.AxfpSpread5
            .MaxRows = 0
            .MaxRows = 1
        End With
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Me.AxfpSpread5
            .MaxRows = 0
            .MaxRows = 1
        End With
    End Sub

    Private Sub PanelInvoiceStatus_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' A double-click on column 1 with a positive CellTag stores that tag in SalesId and sets
    ''' CallType to "Invoice". It then opens a FormSalesBill tagged "R"; both shared values are set
    ''' before the form is shown.
    ''' </summary>
    Private Sub AxfpSpread5_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles AxfpSpread5.DblClick
        With AxfpSpread5
            .Row = .ActiveRow

            .Col = .ActiveCol
            If .Col = 1 Then
                If Val(.CellTag) > 0 Then
                    SalesId = .CellTag.ToString
                    Dim FormSales As New FormSalesBill
                    FormSales.Tag = "R"
                    CallType = "Invoice"
                    FormSales.Show()
                End If
            End If
        End With

    End Sub

    Private Sub GrdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GrdDetails.DblClick

        With GrdDetails
            ' Row is moved to the active row so that CellTag reads the Order_Id stored for that
            ' order in column 1.
            .Row = .ActiveRow
            If .ActiveCol = 1 Then
                .Col = 1
                ' Oid is assigned before the id check, so a zero id still replaces the earlier
                ' value even though no form opens.
                Oid = Val(GrdDetails.CellTag)
                If Val(.CellTag) > 0 Then
                    Dim Form1 As New FormPurchaseOrder1
                    Dim mdi As New MdiMain
                    Form1.tbrGeneral.ImageList = mdi.imgIcon
                    Form1.Tag = "Sales_Order"
                    Form1.Show()
                End If
            End If
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FormSalesOrderApproval_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is passed to the shared Esc_FormClosing routine with the event arguments, the
        ' form and its caption.
        Call Esc_FormClosing(e, Me, Text)
    End Sub
    Private Sub FormSalesOrderApproval_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which goes through the FormClosing handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormSalesOrderApproval_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        'This eliminates the Size Box Displayed with the Form to in the Mean Time
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf (Me.WindowState = FormWindowState.Normal) Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
