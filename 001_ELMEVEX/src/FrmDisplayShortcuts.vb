' Shows the current user's saved shortcuts in a list and opens the screen that the chosen shortcut
' names. LoadDtls asks the web service for the user's visible, non-parent shortcut rows and parses
' the returned XML into a DataSet. It then fills LstDisplay with the display name as the visible
' text and the menu name as a second subitem. A double-click or Enter on a row reads that menu
' name and passes it to DisplayData, a large Select Case that builds the matching child form,
' attaches it to this form's MdiParent and shows it. Transaction screens must pass
' ChkControlCenter first, and many master screens go through FindForm so an open copy is restored
' instead of a second one being shown; the log-off, exit and restore paths record the logout
' through Save before leaving.
Imports System.Runtime.InteropServices
Imports ADODB
Imports Microsoft.Office.Interop

Namespace ELMEVEX
''' <summary>
''' Everything this form opens is attached to Me.MdiParent. When this form sits inside the main MDI
''' window, the new screens open beside it. When Me.MdiParent is Nothing, the same assignment leaves
''' them as separate top-level windows.
''' </summary>
Public Class FrmDisplayShortcuts

    ''' <summary>
    ''' Rebuilds the shortcut list from the server. Only rows with Parent 'N' and Visible 'Y' for
    ''' the logged-in user are fetched, and they are sorted by SlNo ascending, so the list order
    ''' follows SlNo. The loop relies on the SELECT order: column 0 is MenuName and column 1 is
    ''' DisplayName.
    ''' </summary>
    Public Sub LoadDtls()
        Dim strDocument As String
        Dim MyDs As DataSet
        Dim mysql As String
        Dim WService As New WovenServ.WovenService
        Dim xmlDoc As New Xml.XmlDocument
        ' gblUserId is concatenated without quotes, so UserId is compared as a number. Changing
        ' the column list or its order shifts the indexes MyRow(0) and MyRow(1) used below.
        mysql = "Select MenuName,DisplayName from tblUserShortcuts where Parent ='N' and Visible ='Y' and UserId=" & gblUserId.ToString & " Order by SlNo asc"
        ' ExecuteQuery returns an XML node. OuterXml turns it into a string, which GetDataSet
        ' parses back into tables on the next line.
        strDocument = WService.ExecuteQuery(mysql.ToString).OuterXml
        MyDs = GetDataSet(strDocument, "")
        ' The list is cleared only when the result has a table with at least one row. An empty
        ' result leaves the items already shown in place instead of blanking the list.
        If MyDs.Tables.Count <> 0 Then
            If MyDs.Tables(0).Rows.Count <> 0 Then
                LstDisplay.Items.Clear()
                For Each MyRow As DataRow In MyDs.Tables(0).Rows
                    ' Items.Add(text, imageIndex) makes the display name the visible text. Every
                    ' row uses image index 2 of the ListView's image list.
                    LstDisplay.Items.Add(MyRow(1), 2)
                    ' The menu name goes into SubItems(1) of the item just added, found at index
                    ' Count - 1. Both open handlers read SubItems(1).Text and pass it to
                    ' DisplayData, so this value must match a Case string there exactly or the
                    ' shortcut opens nothing.
                    LstDisplay.Items(LstDisplay.Items.Count - 1).SubItems.Add(MyRow(0))
                Next
            End If
        End If
    End Sub

#Region " Import Dll from Microsoft "

#End Region


    ''' <summary>
    ''' Fills the list once when the form first loads, then shows the refresh button so the user can
    ''' reload it later.
    ''' </summary>
    Private Sub FrmDisplayShortcuts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadDtls()
        Me.BtnRefresh.Visible = True
    End Sub

#Region " MenuClick "
    ''' <summary>
    ''' A second launch path that does not use DisplayData. It takes LstBox's SelectedValue, wraps
    ''' it in a one-entry IsstMenu whose Name and Text are both that value, and hands the menu to
    ''' FrmRidirect on a freshly created MdiMain.
    ''' </summary>
    Private Sub LstBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBox.Click
        Dim ItemName As String
        Dim Menu As MenuItem
        Dim objMdiMain As MdiMain
        Dim EachMenu As IsstControls.IsstMenu
        ' SelectedValue must not be Nothing here; calling ToString on Nothing throws before any
        ' screen opens.
        ItemName = LstBox.SelectedValue.ToString()
        Menu = New MenuItem(ItemName)
        ' A new MdiMain instance is created on every click, and FrmRidirect runs on that new
        ' instance rather than on an existing main window.
        objMdiMain = New MdiMain()
        EachMenu = New IsstControls.IsstMenu()
        EachMenu.MenuItems.Add(ItemName)
        EachMenu.Name = ItemName
        EachMenu.Text = ItemName
        ' These shared flags are set before the redirect. DisplayData's MnuSuppMaster case reads
        ' Frm_Re to decide whether the supplier form gets an MDI parent.
        Frm_Re = True
        Frm_Re_Name = Me
        objMdiMain.FrmRidirect(EachMenu)
    End Sub
    ''' <summary>
    ''' Although named for Click, this handler is wired to LstDisplay's DoubleClick. It reads the
    ''' hidden menu name from the first selected item's second subitem. There is no Try around this,
    ''' so an exception from SelectedItems(0), SubItems(1) or the opened form reaches the event
    ''' caller, which differs from the Enter-key handler below.
    ''' </summary>
    Private Sub LstDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstDisplay.DoubleClick
        Dim ItemName As String
        ItemName = LstDisplay.SelectedItems(0).SubItems(1).Text.ToString()
        ' An empty menu name is ignored, so a shortcut row stored with a blank MenuName does
        ' nothing when activated.
        If ItemName <> "" Then
            Call DisplayData(ItemName)
        End If
    End Sub

    ''' <summary>
    ''' Turns a menu name into an open screen. Most cases create a new form, set its MdiParent to
    ''' this form's MdiParent and call Show. Many also set Tag, which a shared form uses to pick its
    ''' mode; for example, FormDCReport receives 'All', 'SalesRegister', 'PendingDC' and others. The
    ''' Select has no Case Else, so a name that matches no Case opens nothing and shows no message.
    ''' </summary>
    Sub DisplayData(ByVal Menuname As String)
        ' This MdiMain is created only to borrow its imgIcon image list. Later cases assign that
        ' list to the tbrGeneral toolbar of forms that have one, so toolbar images resolve against
        ' the same icon set the main window uses.
        Dim MdiMain As New MdiMain
        Dim imgIcon As ImageList = MdiMain.imgIcon
        Dim SaveMenuItem As String = Menuname.ToString
        Select Case SaveMenuItem
            Case "MenuItemUserRights"
                Dim Obj As New frmUserRights
                ' The user-rights form receives the Tag 'User Rights' and is opened without a
                ' toolbar image list, unlike the user master case below.
                Obj.Tag = "User Rights"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()
            Case "MenuItemNewUser"
                Dim Obj As New FormUserMaster
                Obj.MdiParent = Me.MdiParent
                ' Toolbar images must be assigned before Show, so that the buttons have their
                ' image list when the form first appears.
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            Case "MenuCustomerReg"
                Dim Obj As New FormCustomerUserMaster
                Obj.MdiParent = Me.MdiParent
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            Case "MenuItemControlCenter"
                Dim Obj As New FormParameter
                Obj.MdiParent = Me.MdiParent
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            Case "MenuItemLogOff"
                ' Log-off asks for confirmation first. Answering No leaves the session, the
                ' globals and every window as they were.
                Dim Msg As DialogResult = MessageBox.Show("Do you want to log off ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Msg = DialogResult.Yes Then
                    ' The Logged flag is cleared for gblUserDet.intUserId through
                    ' SplashScreen.Obj. This happens before Save, which then writes the logout row
                    ' using gblUserId and the other session globals.
                    SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID = " & gblUserDet.intUserId.ToString())
                    ' The login screen's password box is blanked and focused, so it is empty for
                    ' the next user when that screen is shown again.
                    SplashScreen.log.txtPassword.Text = ""
                    SplashScreen.log.txtPassword.Focus()
                    ' Save reads gblLogId, gblCompId, gblBranchId and gblUserId to build the
                    ' logout row. It must therefore run before anything that replaces those values
                    ' for a new session.
                    Call Save()
                    SplashScreen.LoadUsers()
                    ' The main window and the login form are hidden, not closed, so their objects
                    ' and the hidden main window's child forms stay in memory while
                    ' SplashScreen.DIS takes over.
                    Me.MdiParent.Hide()
                    SplashScreen.log.Hide()
                    SplashScreen.DIS()
                End If


            ' The query screen opens as a plain child form with no Tag and no toolbar image list.
            Case "MnuExecuteQry"
                Dim ExecuteQry As New FrmExecuteQry
                ExecuteQry.MdiParent = Me.MdiParent
                ExecuteQry.Show()

            Case "MenuItemTermsAndCondition"
                Dim Obj As New FormTermsAndConditionMaster
                Obj.MdiParent = Me.MdiParent
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()


            ' Single-instance pattern used by many master screens. A new instance is built only so
            ' its Name can be read. FindForm looks among the MDI children of Me for a form with
            ' that name. Only when none is found is the new instance attached and shown; otherwise
            ' the existing window is set back to Normal and the new instance is never shown.
            Case "MenuItemProductCategory"
                Dim Obj As New FormCategoryMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemProductDetail"
                Dim Obj As New FormProductDetails
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemCustomer"
                Dim Obj As New FormCustomerMaster
                ' FormCustomerMaster serves three cases, told apart by Tag: 'GnlLedger' here,
                ' 'CusLedger' for MnuCusMaster and 'SuppLedger' for MnuSuppMaster. When FindForm
                ' returns an open copy, that copy keeps its own Tag, because only its WindowState
                ' is changed.
                Obj.Tag = "GnlLedger"
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemCustomerBranch"
                Dim Obj As New FormBranchMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemSupplier"
                Dim Obj As New FormSupplierMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemUOM"
                Dim Obj As New FormUOMMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemCompany"
                Dim Obj As New FormCompanyMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If


            Case "MenuItemBank"
                Dim Obj As New FormBankMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemTax"
                Dim Obj As New FormTaxMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(Obj.Name, Me)
                If IsNothing(ChildFrom) Then
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If


            ' Transaction screens such as this one open only when ChkControlCenter finds a
            ' parameter row for the current company and branch. Otherwise the user is told to save
            ' the Control Center first and nothing is opened.
            Case "MenuItemQuotation"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormQuotation
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    ' The quotation form receives the Tag 'MainForm', the same Tag the proforma
                    ' invoice case gives its form; most other transaction screens here use 'R'.
                    Obj.Tag = "MainForm"
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    ' Exit Sub leaves DisplayData. Because nothing follows End Select, it has the
                    ' same effect as reaching the end of the case.
                    Exit Sub
                End If


            Case "MenuItemDeliveryChallan"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormDeliveryChellan
                    Obj.MdiParent = Me.MdiParent
                    Obj.Tag = "R"
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


#Region "SalesBill "
            Case "MenuItemSalesBill"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormSalesBill
                    Obj.MdiParent = Me.MdiParent
                    Obj.Tag = "R"
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                    ' The sales bill is the only screen here that is also brought to the front
                    ' after Show.
                    Obj.BringToFront()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


            Case "MenuItemSalesBillPrint"
                Dim Obj As New FormSalesBillPrint
                ' ReportType is a shared global that many report cases set. Assigning it before
                ' Show puts the value in place by the time the form's Load event runs inside Show.
                ' A later case overwrites it for any form that reads it afterwards.
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

#End Region
#Region "Payment Receipt"
            Case "MenuItemPaymentReceipt"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormPaymentReceipt_Acc
                    Obj.MdiParent = Me.MdiParent
                    Obj.Tag = "R"
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
#End Region
#Region "Credit Note"

            Case "MenuItemCreditNote"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormPayment
                    ' MdiParent without Me. refers to the same property of this form, so the
                    ' credit note attaches exactly like the other screens.
                    Obj.MdiParent = MdiParent
                    Obj.Tag = "R"
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

#End Region
            ' The purchase-side transactions (purchase order, material receipt, bill payment,
            ' debit note, purchase bill and payment) all pass the same ChkControlCenter gate and
            ' show the same message on failure.
            Case "MenuItemPurchaseOrder"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormPurchaseOrder
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


            Case "MenuItemMaterialReceipt"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormPurchaseReceipt
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


            Case "MenuItemBillPayment"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormBillPayment
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


            Case "MenuItemDebitNote"
                If ChkControlCenter() = True Then
                    Dim Obj As New FormDebitNote
                    Obj.MdiParent = Me.MdiParent
                    Obj.tbrGeneral.ImageList = imgIcon
                    Obj.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

            Case "MenuItemAll"
                ' The Tag 'All' makes FormDCReport list every delivery challan. The MenuItemDOAll
                ' case further down opens the same form with the same Tag and ReportType.
                Dim Obj As New FormDCReport
                Obj.Tag = "All"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            Case "MenuItemPendingDC"

            Case "MenuItemSalesRegister"
                ' FormDCReport is reused for several reports and is told which one by Tag. Here
                ' 'SalesRegister' is used, together with ReportType 'R'.
                Dim Obj As New FormDCReport
                Obj.Tag = "SalesRegister"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            Case "MenuItemOutstandingReceipts"
                Dim Obj As New FormDCReport
                Obj.Tag = "CustomerOutstandingReceipts"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            ' FormOutstandingSummaryReport is opened here without setting ReportType, so it sees
            ' whatever value an earlier case last left in that global. The MenuItemOutSupplier
            ' case sets it to 'R' for the same form.
            Case "MenuItemOutstandingPayments"
                Dim Obj As New FormOutstandingSummaryReport
                Obj.Tag = "SupplierOutstandingPayments"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            Case "BankStatementToolStripMenuItem"

            ' FormLineReport backs both statement-of-account shortcuts. The customer one also sets
            ' ReportType 'R', while the supplier one below sets only its Tag.
            Case "MenuItemAccCustomer"
                Dim Obj As New FormLineReport
                Obj.Tag = "CustomerStatementAccount"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            Case "MenuItemAccSupplier"
                Dim Obj As New FormLineReport
                Obj.Tag = "StatementOfAccount"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemOutCustomer"
                Dim Obj As New FormDCReport
                Obj.Tag = "CustomerOutstandingSummary"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemOutSupplier"
                Dim obj As New FormOutstandingSummaryReport
                obj.Tag = "SupplierOutstandingSummary"
                ReportType = "R"
                obj.MdiParent = Me.MdiParent
                obj.Show()

            ' FormItemDetails runs in the 'DailyStockStatement' mode here. MenuItemFastMovingItem
            ' opens the same form with the same Tag.
            Case "MenuItemSalesItemDetail"
                Dim Obj As New FormItemDetails
                Obj.Tag = "DailyStockStatement"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemCustomerItemDetail"
                Dim Obj As New FormDCReport
                Obj.Tag = "CustomerItemDetails"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            ' Three menu names share this case and all open the same 'StockDetails' view, so
            ' renaming any one of them in tblUserShortcuts still lands here as long as it matches
            ' one of the three.
            Case "MenuItemStockDetail", "MenuItemItemwiseStock", "MenuItemItemStockValue"
                Dim Obj As New FormItemDetails
                ReportType = "R"
                Obj.Tag = "StockDetails"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            ' This case differs from the stock-detail case only by the Tag 'D_StockDetails'.
            Case "MenuItemStockReceonciliation"
                Dim Obj As New FormItemDetails
                ReportType = "R"
                Obj.Tag = "D_StockDetails"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()
            Case "MenuItemPaymentReceiptDetail"
                Dim Obj As New FormDCReportBillWise
                Obj.Tag = "PaymentReceiptDetails"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()


            Case "MenuItemExit"
                ' Exit requires a Yes answer. Save records the logout before End, because End ends
                ' the process at once and nothing after it runs.
                Dim Msg As DialogResult = MessageBox.Show("Do You Want To Close the Application?.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If Msg = DialogResult.Yes Then
                    Call Save()
                    End
                End If


            Case "MenuItemPurchase"
                Dim Obj As New FormOutstandingSummaryReport
                Obj.Tag = "PurchaseReceipt"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemacces"
                Dim Obj As New FormImportDataFromAccess
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemBackup"
                ' The backup is requested from the web service, and whatever string DB_BackUp
                ' returns is shown to the user unchanged. The second New simply replaces the first
                ' instance.
                Dim Obj As New WovenServ.WovenService
                Obj = New WovenServ.WovenService
                Dim response As String = Obj.DB_BackUp()
                MessageBox.Show(response, "TARGET", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The cancellation screens for delivery challans and sales bills are both opened with
            ' Tag 'R' and no toolbar image list.
            Case "MenuItemDCCancellation"
                Dim Obj As New FormDeliveryChellanCancellation
                Obj.Tag = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemInvoiceCancellation"
                Dim Obj As New FormSalesBillCancellation
                Obj.Tag = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemMonthWiseSalesRegister"
                Dim Obj As New FormSalesRegisterMonthWise
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MenuItemCompanyLog"
                Dim Obj As New FormCompanyLoginNew
                Obj.Tag = "CompanyLog"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            ' Two menu names open the same payment collection screen with the same settings.
            Case "MenuItemPayementCollection", "MenuItemCollectionSlip"
                Dim Obj As New FormPaymentCollection
                Obj.MdiParent = Me.MdiParent
                Obj.Tag = "R"
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            Case "MenuItemConsignee"
                Dim Obj As New FormConsigneeMaster
                Obj.MdiParent = Me.MdiParent
                Obj.Tag = "R"
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            ' The sales order shortcut opens FormPurchaseOrder1 with Tag 'R', a separate form from
            ' the FormPurchaseOrder used by MenuItemPurchaseOrder.
            Case "MenuItemSalesOrder"
                Dim Obj As New FormPurchaseOrder1
                Obj.MdiParent = Me.MdiParent
                Obj.Tag = "R"
                Obj.tbrGeneral.ImageList = imgIcon
                Obj.Show()

            Case "MenuItemSalesOrderClose"
                Dim fSalesOrderCancellation As New FormSalesOrderCancellation
                fSalesOrderCancellation.MdiParent = Me.MdiParent
                fSalesOrderCancellation.Tag = "R"
                fSalesOrderCancellation.Show()

            Case "MenuItemSalesOrderReport"
                Dim fSalesOrderTracking As New FormSalesOrderTracking
                fSalesOrderTracking.MdiParent = Me.MdiParent
                fSalesOrderTracking.Tag = "R"
                fSalesOrderTracking.Show()

            Case "MenuItemGroup"
                Dim fGroupMaster As New FormGroupMaster
                fGroupMaster.Tag = "R"
                ReportType = "R"
                fGroupMaster.MdiParent = Me.MdiParent
                fGroupMaster.tbrGeneral.ImageList = imgIcon
                fGroupMaster.Show()

            Case "MenuItemPurchaseBill"
                If ChkControlCenter() = True Then
                    ' The purchase bill gets its Tag and ReportType before the image list and
                    ' Show, the same order the other gated transaction cases use.
                    Dim fPurchaseBill As New FormPurchaseBillNew
                    fPurchaseBill.Tag = "R"
                    ReportType = "R"
                    fPurchaseBill.MdiParent = Me.MdiParent
                    fPurchaseBill.tbrGeneral.ImageList = imgIcon
                    fPurchaseBill.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

            Case "MenuItemAccPayment"
                If ChkControlCenter() = True Then
                    Dim FPayment_Acc As New FormPayment_Acc
                    FPayment_Acc.Tag = "R"
                    ReportType = "R"
                    FPayment_Acc.MdiParent = Me.MdiParent
                    FPayment_Acc.tbrGeneral.ImageList = imgIcon
                    FPayment_Acc.Show()
                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


            Case "MnuDayBookReport"
                Dim fDayBook As New DayBookReport
                fDayBook.Tag = "R"
                ReportType = "R"
                fDayBook.MdiParent = Me.MdiParent
                fDayBook.Show()

            Case "MnuPurchaseRegister"
                Dim Obj As New FormPurchaseReport
                Obj.Tag = "PurchaseRegister"
                ReportType = "R"
                Obj.MdiParent = Me.MdiParent
                Obj.Show()

            Case "MnuItemAccoutsBook"
                Dim fAccountsBookReport As New AccountsBookReport
                fAccountsBookReport.Tag = "R"
                ReportType = "R"
                fAccountsBookReport.MdiParent = Me.MdiParent
                fAccountsBookReport.Show()

            Case "MnuVatRegister"
                Dim fVATCSTReport As New FormVATCSTReport
                fVATCSTReport.Tag = "VAT / CST Register"
                ReportType = "R"
                fVATCSTReport.MdiParent = Me.MdiParent
                fVATCSTReport.Show()

            Case "MnuMnthWisePurchase"
                Dim fPurchaseRegisterMonthWise As New FormPurchaseRegisterMonthWise
                fPurchaseRegisterMonthWise.Tag = "Purchase Register Monthwise Report"
                ReportType = "R"
                fPurchaseRegisterMonthWise.MdiParent = Me.MdiParent
                fPurchaseRegisterMonthWise.Show()

            Case "MnuProfitLossReport"
                ' The profit and loss, cash flow and fund flow shortcuts that follow share
                ' ProFitNLoss and are told apart only by their Tag text. This case instead uses
                ' FormProfitLossReportBillWise.
                Dim fProfitLossReportBillWise As New FormProfitLossReportBillWise
                fProfitLossReportBillWise.Tag = "Profit Loss Report"
                ReportType = "R"
                fProfitLossReportBillWise.MdiParent = Me.MdiParent
                fProfitLossReportBillWise.Show()

            ' Month-wise profit and loss and MnuCustPrLs both open the same month-wise form with
            ' the same Tag.
            Case "MnuMonthwiseProfitLoss", "MnuCustPrLs"
                Dim fProfitLossMonthWise As New FormProfitLossMonthWise
                fProfitLossMonthWise.Tag = "Profit Loss MonthWise Report"
                ReportType = "R"
                fProfitLossMonthWise.MdiParent = Me.MdiParent
                fProfitLossMonthWise.Show()

            Case "MnuAccProfitLossReport"
                ' ProFitNLoss is opened three times in this Select, with the Tags 'Profit Loss
                ' Report', 'Cash Flow Report' and 'Fund Flow Report'. The form's behaviour for
                ' each depends on that exact Tag text.
                Dim fProfitLoss As New ProFitNLoss
                fProfitLoss.Tag = "Profit Loss Report"
                ReportType = "R"
                fProfitLoss.MdiParent = Me.MdiParent
                fProfitLoss.Show()

            Case "MenuItemCashFlowReport"
                Dim fCashFlow As New ProFitNLoss
                fCashFlow.Tag = "Cash Flow Report"
                ReportType = "R"
                fCashFlow.MdiParent = Me.MdiParent
                fCashFlow.Show()

            Case "MenuItemFundFlowReport"
                Dim fFundFlow As New ProFitNLoss
                fFundFlow.Tag = "Fund Flow Report"
                ReportType = "R"
                fFundFlow.MdiParent = Me.MdiParent
                fFundFlow.Show()

            Case "MnuContra"
                Dim fContra As New FormContra
                fContra.Tag = "R"
                ReportType = "R"
                fContra.MdiParent = Me.MdiParent
                fContra.tbrGeneral.ImageList = imgIcon
                fContra.Show()

            Case "MenuItemCurrency"
                Dim objCurrency As New FormCurrencyMaster
                objCurrency.Tag = "R"
                objCurrency.MdiParent = Me.MdiParent
                objCurrency.tbrGeneral.ImageList = imgIcon
                objCurrency.Show()

            Case "MenuItemJournal"
                Dim fJournal As New FormJournal
                fJournal.Tag = "R"
                fJournal.MdiParent = Me.MdiParent
                fJournal.tbrGeneral.ImageList = imgIcon
                fJournal.Show()

            Case "MnuDashboard"
                Dim fDashboard As New FrmDashboard
                fDashboard.Tag = "R"
                fDashboard.MdiParent = Me.MdiParent
                fDashboard.Show()

            Case "MenuItemutil"


            Case "MenuItemTemplate"
                Dim fTemplateMaster As New FormTemplateMaster
                fTemplateMaster.Tag = "R"
                fTemplateMaster.MdiParent = Me.MdiParent
                fTemplateMaster.tbrGeneral.ImageList = imgIcon
                fTemplateMaster.Show()

            ' Two menu names lead to the promotional mail screen.
            Case "MenuItemPromotional", "MnuPromotional"
                Dim fPromotionalMail As New FormPromotionalMail
                fPromotionalMail.Tag = "R"
                fPromotionalMail.MdiParent = Me.MdiParent
                fPromotionalMail.Show()

            Case "MnuBalanceSheet"
                Dim fBalanceSheet As New BalanceSheetReport
                fBalanceSheet.Tag = "Balance Sheet Report"
                ReportType = "R"
                fBalanceSheet.MdiParent = Me.MdiParent
                fBalanceSheet.Show()

            Case "MenuItemBranch"
                ' The company branch master uses the same FindForm single-instance check as the
                ' other masters.
                Dim fCompBranch As New FormCompanyBranchMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fCompBranch.Name, Me)
                If IsNothing(ChildFrom) Then
                    fCompBranch.MdiParent = Me.MdiParent
                    fCompBranch.tbrGeneral.ImageList = imgIcon
                    fCompBranch.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemBranchLog"
                Dim fBranchLog As New FormBranchLog
                fBranchLog.Tag = "FormBranchLog"
                fBranchLog.MdiParent = Me.MdiParent
                fBranchLog.Show()

            Case "MenuItemDepartment"
                Dim fDeptMaster As New FormDepartmentMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fDeptMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fDeptMaster.MdiParent = Me.MdiParent
                    fDeptMaster.tbrGeneral.ImageList = imgIcon
                    fDeptMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemDesignation"
                Dim lobjFormDesignation As New FormDesignationMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(lobjFormDesignation.Name, Me)
                If IsNothing(ChildFrom) Then
                    lobjFormDesignation.MdiParent = Me.MdiParent
                    lobjFormDesignation.tbrGeneral.ImageList = imgIcon
                    lobjFormDesignation.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemQuotationApproval"
                Dim fQuotationApproval As New FormQuotationApproval
                fQuotationApproval.Tag = "R"
                ReportType = "R"
                fQuotationApproval.MdiParent = Me.MdiParent
                fQuotationApproval.Show()

            Case "MenuItemSalesOrderApproval"
                Dim fSalesOrderApproval As New FormSalesOrderApproval
                fSalesOrderApproval.Tag = "R"
                ReportType = "R"
                fSalesOrderApproval.MdiParent = Me.MdiParent
                fSalesOrderApproval.Show()

            Case "MnuCusAprv"
                ' FormSalesOrderApproval is reused here with Tag 'O' instead of the 'R' used by
                ' MenuItemSalesOrderApproval. That Tag is the only difference between the two
                ' shortcuts.
                Dim fCusPOAcceptance As New FormSalesOrderApproval
                fCusPOAcceptance.Tag = "O"
                ReportType = "R"
                fCusPOAcceptance.MdiParent = Me.MdiParent
                fCusPOAcceptance.Show()
            Case "MenuItemPaymentReqApproval"
                Dim fPaymentApproval As New FormPaymentApproval
                fPaymentApproval.Tag = "R"
                ReportType = "R"
                fPaymentApproval.MdiParent = Me.MdiParent
                fPaymentApproval.Show()

            Case "MenuItemPaymentRequest"
                Dim fPaymentRequest As New FormPaymentRequest
                fPaymentRequest.MdiParent = Me.MdiParent
                fPaymentRequest.tbrGeneral.ImageList = imgIcon
                fPaymentRequest.Show()

            Case "MenuItemSalesManMaster"
                Dim fSalesMan As New FormSalesManComm
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fSalesMan.Name, Me)
                If IsNothing(ChildFrom) Then
                    fSalesMan.MdiParent = Me.MdiParent
                    fSalesMan.tbrGeneral.ImageList = imgIcon
                    fSalesMan.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemBankReconsciliation"
                Dim fBankRecons As New FormBankRecons
                fBankRecons.Tag = "R"
                ReportType = "R"
                fBankRecons.MdiParent = Me.MdiParent
                fBankRecons.Show()

            Case "MenuItemProductPriceUpdate"
                Dim fProductDetailUpdate As New FormProductDetailUpdate
                fProductDetailUpdate.Tag = "R"
                ReportType = "R"
                fProductDetailUpdate.MdiParent = Me.MdiParent
                fProductDetailUpdate.Show()

            Case "MenuItemCustomerLog"
                Dim fCustomerLog As New FormCustomerLog
                fCustomerLog.Tag = "CustomerLog"
                fCustomerLog.MdiParent = Me.MdiParent
                fCustomerLog.Show()

            Case "MenuItemMaterialReturn"
                Dim fmr As New FormMaterialReturn
                fmr.MdiParent = Me.MdiParent
                fmr.tbrGeneral.ImageList = imgIcon
                fmr.Show()

            Case "MenuItemLoginHistory"
                Dim LoginHistory As New LoginHistory
                LoginHistory.Tag = "R"
                ReportType = "R"
                LoginHistory.MdiParent = Me.MdiParent
                LoginHistory.Show()

            Case "MenuItemDealerCommission"
                ' Same single-instance check as the masters above, with the local variable named
                ' after the form's class.
                Dim FormDealerCommission As New FormDealerCommission
                Dim childFromDealerCommission As New Form
                childFromDealerCommission = FindForm(FormDealerCommission.Name, Me)
                If IsNothing(childFromDealerCommission) Then
                    FormDealerCommission.MdiParent = Me.MdiParent
                    FormDealerCommission.tbrGeneral.ImageList = imgIcon
                    FormDealerCommission.Show()
                Else
                    childFromDealerCommission.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemBrand"
                Dim lobjBrand As New FormBrandMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(lobjBrand.Name, Me)
                If IsNothing(ChildFrom) Then
                    lobjBrand.MdiParent = Me.MdiParent
                    lobjBrand.tbrGeneral.ImageList = imgIcon
                    lobjBrand.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemMOQ"
                Dim fMOQ As New FormMOQ
                fMOQ.MdiParent = Me.MdiParent
                fMOQ.tbrGeneral.ImageList = imgIcon
                fMOQ.Show()

            Case "MenuItemTransfer"
                Dim FMaterialTransfer As New FormMaterialTransfer
                FMaterialTransfer.MdiParent = Me.MdiParent
                FMaterialTransfer.tbrGeneral.ImageList = imgIcon
                FMaterialTransfer.Show()


            Case "MenuItemTransferReceipt"
                Dim FMaterialTransferReceipt As New FormMaterialTransferReceipt
                FMaterialTransferReceipt.MdiParent = Me.MdiParent
                FMaterialTransferReceipt.tbrGeneral.ImageList = imgIcon
                FMaterialTransferReceipt.Show()

            Case "MnuDispatch"
                Dim FDispatchAdvice As New FormDispatchAdvice
                FDispatchAdvice.MdiParent = Me.MdiParent
                FDispatchAdvice.tbrGeneral.ImageList = imgIcon
                FDispatchAdvice.Show()

            Case "MnuDelivaryNfy"
                Dim FDeliveryNotification As New FormDeliveryNotification
                FDeliveryNotification.MdiParent = Me.MdiParent
                FDeliveryNotification.tbrGeneral.ImageList = imgIcon
                FDeliveryNotification.Show()

            Case "MenuItemDCReturn"
                Dim FDeliveryReturnReceipt As New FormDeliveryReturnReceipt
                FDeliveryReturnReceipt.MdiParent = Me.MdiParent
                FDeliveryReturnReceipt.tbrGeneral.ImageList = imgIcon
                FDeliveryReturnReceipt.Show()


            Case "MenuItemOpeningStock"
                Dim fOpeningStock As New FormOpeningStock
                fOpeningStock.MdiParent = Me.MdiParent
                fOpeningStock.tbrGeneral.ImageList = imgIcon
                fOpeningStock.Show()

            Case "MenuItemOPBranchWise"
                Dim fOPBranchWise As New OpeningBalanceBranchWise
                fOPBranchWise.MdiParent = Me.MdiParent
                fOPBranchWise.tbrGeneral.ImageList = imgIcon
                fOPBranchWise.Show()


            Case "MenuItemOpeningSerial"
                Dim fOpeningSerial As New OpeningSerialNo
                fOpeningSerial.MdiParent = Me.MdiParent
                fOpeningSerial.Show()

            Case "MenuItemCreditNoteApproval"
                Dim FormCreditNoteApproval As New FormCreditNoteApproval
                FormCreditNoteApproval.Tag = "R"
                ReportType = "R"
                FormCreditNoteApproval.MdiParent = Me.MdiParent
                FormCreditNoteApproval.Show()

            Case "MenuItemDebitNoteApproval"
                Dim FormDebitNoteApproval As New FormDebitNoteApproval
                FormDebitNoteApproval.Tag = "R"
                ReportType = "R"
                FormDebitNoteApproval.MdiParent = Me.MdiParent
                FormDebitNoteApproval.Show()
            ' The MRN report shortcut opens the same form with the same 'PurchaseReceipt' Tag as
            ' MenuItemPurchase. Neither case sets ReportType.
            Case "MenuItemMRNReport"
                Dim fMRNReport As New FormOutstandingSummaryReport
                fMRNReport.Tag = "PurchaseReceipt"
                fMRNReport.MdiParent = Me.MdiParent
                fMRNReport.Show()

            Case "MnuMatReciptDtl"
                Dim FMaterialDetailReport As New FormMaterialDetailReport
                FMaterialDetailReport.Tag = "MaterialReceipt"
                ReportType = "R"
                FMaterialDetailReport.MdiParent = Me.MdiParent
                FMaterialDetailReport.Show()

            Case "mnuTLES"
                Dim fTradeLicenseExpiry As New FormTradeLicenseExpiry
                fTradeLicenseExpiry.Tag = "R"
                ReportType = "R"
                fTradeLicenseExpiry.MdiParent = Me.MdiParent
                fTradeLicenseExpiry.Show()

            Case "Menudis"
                Dim fDispatchStatus As New FormDispatchStatus
                fDispatchStatus.Tag = "R"
                ReportType = "R"
                fDispatchStatus.MdiParent = Me.MdiParent
                fDispatchStatus.Show()

            Case "MenuItemFastMovingItem"
                Dim fItemDetails As New FormItemDetails
                fItemDetails.Tag = "DailyStockStatement"
                fItemDetails.MdiParent = Me.MdiParent
                fItemDetails.Show()

            ' The purchase order status and purchase order report shortcuts both open
            ' FormPOStatusReport with Tag 'POStatus' and ReportType 'R', so they show the same
            ' view.
            Case "MenuItemPurchaseOrderStatus"
                Dim FPOStatusReport As New FormPOStatusReport
                FPOStatusReport.Tag = "POStatus"
                ReportType = "R"
                FPOStatusReport.MdiParent = Me.MdiParent
                FPOStatusReport.Show()

            Case "MenuItemPurchaseOrderReport"
                Dim FPOReport As New FormPOStatusReport
                FPOReport.Tag = "POStatus"
                ReportType = "R"
                FPOReport.MdiParent = Me.MdiParent
                FPOReport.Show()

            Case "MenuItemSupplierwiseItemPurchase"
                Dim FSupplierItemPurchase As New FormPurchaseReport
                FSupplierItemPurchase.Tag = "SupplierWiseItemPurchase"
                ReportType = "R"
                FSupplierItemPurchase.MdiParent = Me.MdiParent
                FSupplierItemPurchase.Show()

            Case "MenuItemMaterialIssueReport"
                Dim fMaterialIssue As New FormMaterialIssue
                fMaterialIssue.Tag = "MaterialIssue"
                fMaterialIssue.MdiParent = Me.MdiParent
                fMaterialIssue.Show()

            Case "MenuItemBranchwiseStock"
                Dim fWarehouseStock As New FormWarehouseStock
                fWarehouseStock.Tag = "Stock"
                fWarehouseStock.MdiParent = Me.MdiParent
                fWarehouseStock.Show()

            Case "MenuItemMaterialTransferReport", "MenuItemMaterialTransferRecReport"
                Dim fTransferReport As New FormMaterialTransferReport
                ' MenuName binds to the Menuname parameter because VB identifiers ignore case. For
                ' 'MenuItemMaterialTransferRecReport' the Tag becomes 'TransferReceipt'; for
                ' 'MenuItemMaterialTransferReport' it becomes 'Transfer'.
                fTransferReport.Tag = IIf(MenuName = "MenuItemMaterialTransferRecReport", "TransferReceipt", "Transfer")
                fTransferReport.MdiParent = Me.MdiParent
                fTransferReport.Show()

            Case "MnuTrackProduct"
                Dim FLedgerPrint As New LedgerPrint
                FLedgerPrint.Tag = "LedgerPrint"
                ' These ledger, trial balance and ledger-group reports put a report-specific
                ' string into ReportType, such as 'LedgerPrint', instead of the 'R' most other
                ' report cases use.
                ReportType = "LedgerPrint"
                FLedgerPrint.MdiParent = Me.MdiParent
                FLedgerPrint.Show()

            Case "MenuItemAccLedgerReport"
                Dim FLedgerReport As New LedgerReport
                FLedgerReport.Tag = "LedgerReport"
                ReportType = "LedgerReport"
                FLedgerReport.MdiParent = Me.MdiParent
                FLedgerReport.Show()

            Case "MenuItemTrialBalanceReport"
                Dim FTrialBalance As New TrailBalanceOLd
                FTrialBalance.Tag = "TrailBalance"
                ReportType = "TrailBalance"
                FTrialBalance.MdiParent = Me.MdiParent
                FTrialBalance.Show()

            Case "MenuItemPendingDO"
                ' Pending deliveries are reached through this case, which gives FormDCReport the
                ' Tag 'PendingDC'.
                Dim fDCReport As New FormDCReport
                fDCReport.Tag = "PendingDC"
                ReportType = "R"
                fDCReport.MdiParent = Me.MdiParent
                fDCReport.Show()

            Case "MenuItemDOAll"
                Dim fDCReport As New FormDCReport
                fDCReport.Tag = "All"
                ReportType = "R"
                fDCReport.MdiParent = Me.MdiParent
                fDCReport.Show()

            Case "MenuItemCalculator"
                ' Process.Start resolves 'Calc' through the shell's normal search, so the
                ' calculator opens as a separate process unrelated to the MDI window.
                Process.Start("Calc")

            Case "MenuItemRestoreDB"
                ' The restore tool is started by a relative file name, so it is looked up from the
                ' working directory or the system path. The logout is then recorded with Save, and
                ' End quits this application while the started process keeps running.
                Process.Start("BACKUP_RESTORE.exe")
                Save()
                End

            Case "MnuLineBalance"
                Dim flinereport As New FormLineReport
                flinereport.Tag = "All"
                flinereport.MdiParent = Me.MdiParent
                flinereport.Show()


            Case "MenuItemPDCStatus"
                Dim fChequeOut As New PDCReport
                fChequeOut.Tag = "R"
                ReportType = "R"
                fChequeOut.MdiParent = Me.MdiParent
                fChequeOut.Show()

            ' Two menu names open FormItemDetails in its 'ItemLedger' mode.
            Case "MenuItemItemWiseLedgerReport", "MenuItemItemLedger"
                Dim fItemDetails As New FormItemDetails
                fItemDetails.Tag = "ItemLedger"
                fItemDetails.MdiParent = Me.MdiParent
                fItemDetails.Show()

            Case "MnuWarehouse"
                Dim fWarehouseMaster As New FormWarehouseMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fWarehouseMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fWarehouseMaster.MdiParent = Me.MdiParent
                    fWarehouseMaster.tbrGeneral.ImageList = imgIcon
                    fWarehouseMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemCustOutBillWise"
                Dim fcusoutbillwise As New FormDCReportBillWise
                fcusoutbillwise.Tag = "CustomerOutstadingBillWise"
                ReportType = "R"
                fcusoutbillwise.MdiParent = Me.MdiParent
                fcusoutbillwise.Show()

            Case "MnuBundleMst"
                Dim FBundleMst As New FormBundleMst
                FBundleMst.Tag = "BundleMaster"
                FBundleMst.MdiParent = Me.MdiParent
                FBundleMst.Show()

            Case "MenuItemItemWiseProfitReport"
                Dim FItemWiseGrossProfitReport As New FormItemWiseGrossProfitReport
                FItemWiseGrossProfitReport.Tag = "ItemWiseProfit"
                ReportType = "R"
                FItemWiseGrossProfitReport.MdiParent = Me.MdiParent
                FItemWiseGrossProfitReport.Show()

            Case "MenuItemSupOutBillWise"
                Dim fSuppOutBillReport As New FormSupplierOutstandingBillWiseReport
                fSuppOutBillReport.Tag = "SupOutBillWise"
                ReportType = "R"
                fSuppOutBillReport.MdiParent = Me.MdiParent
                fSuppOutBillReport.Show()

            Case "MenuItemItemReturnfromcus"
                Dim FormMaterialReturnfromcustomer As New FormMaterialReturnfromcustomer
                ' Tag and ReportType are set before FindForm. When an open copy exists, it is only
                ' restored, and the new instance with these settings is discarded.
                FormMaterialReturnfromcustomer.Tag = "ItemReturnfrmCus"
                ReportType = "R"
                Dim ChildFrom As New Form
                ChildFrom = FindForm(FormMaterialReturnfromcustomer.Name, Me)
                If IsNothing(ChildFrom) Then
                    FormMaterialReturnfromcustomer.MdiParent = Me.MdiParent
                    FormMaterialReturnfromcustomer.tbrGeneral.ImageList = imgIcon
                    FormMaterialReturnfromcustomer.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MnuExpenseReport"
                Dim fExpenseReport As New FormExpenseReport
                fExpenseReport.Tag = "FormExpenseReport"
                fExpenseReport.MdiParent = Me.MdiParent
                fExpenseReport.Show()

            Case "MnuCategorywiseReport"
                Dim fCategoryWiseReport As New FormCategoryWiseReport
                fCategoryWiseReport.Tag = "FormCategoryWiseReport"
                fCategoryWiseReport.MdiParent = Me.MdiParent
                fCategoryWiseReport.Show()

            Case "MnuSOStatus"
                Dim fSOStatusReport As New FormSOStatusReport
                fSOStatusReport.Tag = "SOStatus"
                ReportType = "R"
                fSOStatusReport.MdiParent = Me.MdiParent
                fSOStatusReport.Show()

            Case "MnuCusMaster"
                Dim fCusMaster As New FormCustomerMaster
                fCusMaster.Tag = "CusLedger"
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fCusMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fCusMaster.MdiParent = Me.MdiParent
                    fCusMaster.tbrGeneral.ImageList = imgIcon
                    fCusMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MnuSuppMaster"
                Dim fSuppMaster As New FormCustomerMaster
                fSuppMaster.Tag = "SuppLedger"
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fSuppMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    ' When Frm_Re is True (set by LstBox_Click), the supplier form is shown
                    ' without an MDI parent, as a top-level window. Otherwise it joins the MDI
                    ' container like the customer variant above.
                    If Frm_Re = False Then
                        fSuppMaster.MdiParent = Me.MdiParent
                    End If
                    fSuppMaster.tbrGeneral.ImageList = imgIcon
                    fSuppMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            ' Two menu names share the customer-update screen and its single-instance check.
            Case "MenuItemUpdateCustomerMaster", "MenuItemUpdateCustomerStatus"
                Dim fUpdateCustomerMaster As New UpdateCustomerMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fUpdateCustomerMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fUpdateCustomerMaster.MdiParent = Me.MdiParent
                    fUpdateCustomerMaster.tbrGeneral.ImageList = imgIcon
                    fUpdateCustomerMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If
            Case "MenuItemImportMasters"

                ' The import screen also goes through FindForm, but it gets no toolbar image list.
                Dim fImportMasters As New Form1
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fImportMasters.Name, Me)
                If IsNothing(ChildFrom) Then
                    fImportMasters.MdiParent = Me.MdiParent
                    fImportMasters.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MnuVatPR"
                Dim fVATPurchaseRegister As New FormVATPurchaseReport
                fVATPurchaseRegister.Tag = "VATPurchaseRegister"
                ReportType = "R"
                fVATPurchaseRegister.MdiParent = Me.MdiParent
                fVATPurchaseRegister.Show()

            Case "MnuChgPwrd"
                ' The change-password screen is single-instance as well. A second request restores
                ' the open window instead of stacking another one.
                Dim ChgPwrd As New frmChangePass
                Dim ChildFrom As New Form
                ChildFrom = FindForm(ChgPwrd.Name, Me)
                If IsNothing(ChildFrom) Then
                    ChgPwrd.MdiParent = Me.MdiParent
                    ChgPwrd.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            ' Two menu names open the HSN summary report with Tag 'R'.
            Case "MenuHSNSum", "mnuHSNSACsummaryReport"
                Dim fHSNSummary As New FormHSNImportReport
                fHSNSummary.Tag = "R"
                ReportType = "R"
                fHSNSummary.MdiParent = Me.MdiParent
                fHSNSummary.Show()

            Case "Menupayroll"
                ' This case opens the same form as MnuExportExcel, with no Tag.
                Dim fGSTUpload As New FrmExcelExportGSTR1
                fGSTUpload.MdiParent = Me.MdiParent
                fGSTUpload.Show()

            Case "MnuVAT_SR"
                Dim fVATSalesRegister As New FormVATSalesReport
                fVATSalesRegister.Tag = "VATPurchaseRegister"
                ReportType = "R"
                fVATSalesRegister.MdiParent = Me.MdiParent
                fVATSalesRegister.Show()

            Case "MnuPI"
                ' The proforma invoice is the last case gated by ChkControlCenter. It receives the
                ' Tag 'MainForm', like the quotation.
                If ChkControlCenter() = True Then
                    Dim FProformaInvoice As New FormProformaInvoice
                    FProformaInvoice.MdiParent = Me.MdiParent
                    FProformaInvoice.tbrGeneral.ImageList = imgIcon
                    FProformaInvoice.Tag = "MainForm"
                    FProformaInvoice.Show()

                Else
                    MsgBox("Please Save Control Center to do further Transactions.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

            Case "MnuShortcuts"
                ' Opens the user-shortcut screen. Changes made in tblUserShortcuts appear in this
                ' list only after LoadDtls runs again, through Refresh or the timer handler.
                Dim user_ShortUserShortcuts As New frmUserShortcuts
                user_ShortUserShortcuts.Tag = "User Shortcuts"
                user_ShortUserShortcuts.MdiParent = Me.MdiParent
                user_ShortUserShortcuts.Show()

            Case "MnuTest"
                ' MnuTest opens MainDashboard as a single instance, unlike MnuDashboard, which
                ' shows a new FrmDashboard every time.
                Dim fDashboard As New MainDashboard
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fDashboard.Name, Me)
                If IsNothing(ChildFrom) Then
                    fDashboard.MdiParent = Me.MdiParent
                    fDashboard.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemCRMEventMaster"
                ' The CRM event and cold-call masters follow the same FindForm pattern with
                ' differently named locals.
                Dim childCRMEventMas As New FormEventTitleMaster
                Dim frmCRMEvent As New Form
                frmCRMEvent = FindForm(childCRMEventMas.Name, Me)
                If IsNothing(frmCRMEvent) Then
                    childCRMEventMas.MdiParent = Me.MdiParent
                    childCRMEventMas.tbrGeneral.ImageList = imgIcon
                    childCRMEventMas.Show()
                Else
                    frmCRMEvent.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemColdCall"
                Dim ChildColdCall As New FormColdCall
                Dim frmColdCall As New Form
                frmColdCall = FindForm(ChildColdCall.Name, Me)
                If IsNothing(frmColdCall) Then
                    ChildColdCall.MdiParent = Me.MdiParent
                    ChildColdCall.tbrGeneral.ImageList = imgIcon
                    ChildColdCall.Show()
                Else
                    frmColdCall.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemEnquiry"
                Dim fEnquiry As New FormEnquiry
                fEnquiry.MdiParent = Me.MdiParent
                fEnquiry.tbrGeneral.ImageList = imgIcon
                fEnquiry.Show()

            Case "MenuItemEnquiryQuotation"
                Dim fEnquiryQuotation As New FormEnquiryQuotation
                fEnquiryQuotation.MdiParent = Me.MdiParent
                fEnquiryQuotation.tbrGeneral.ImageList = imgIcon
                fEnquiryQuotation.Show()

            Case "MenuItemFollowUp"
                ' Follow-up and enquiry tracking both set Tag and ReportType to 'R' before Show.
                Dim fFollowUp As New FormFollowUp
                fFollowUp.Tag = "R"
                ReportType = "R"
                fFollowUp.MdiParent = Me.MdiParent
                fFollowUp.Show()

            Case "MenuItemEnquiryTracking"
                Dim fQuotationReport As New FormQuotationReport
                fQuotationReport.Tag = "R"
                ReportType = "R"
                fQuotationReport.MdiParent = Me.MdiParent
                fQuotationReport.Show()

            Case "MenuItemPromotionalMail"
                Dim fCRMCustomerMail As New FormCRMCustomerMail
                fCRMCustomerMail.Tag = "R"
                fCRMCustomerMail.MdiParent = Me.MdiParent
                fCRMCustomerMail.Show()


            Case "MenuItemCRMCalendarReminder"
                Dim fCRMCalendarReminder As New FormCRMCalendarReminder
                fCRMCalendarReminder.MdiParent = Me.MdiParent
                fCRMCalendarReminder.Show()

            Case "MenuItemScheduleReminder"
                Dim FormCRMSchRemainder As New FormCRMReminderold
                FormCRMSchRemainder.MdiParent = Me.MdiParent
                FormCRMSchRemainder.Show()

            Case "MnuCRMDashboard"
                Dim fCRMDashboard As New CRMDashboard
                fCRMDashboard.Tag = "CRM Dashboard"
                fCRMDashboard.MdiParent = Me.MdiParent
                fCRMDashboard.Show()

            Case "MenuItemUserGuide"
                Dim fUserGuide As New FormContactHelp
                fUserGuide.Tag = "UserGuide"
                fUserGuide.MdiParent = Me.MdiParent
                fUserGuide.Show()

            Case "MenuItemReportScheduler"
                Dim lobjReportSchedulers As New frmReportScheduler
                Dim ChildFrom As New Form
                ChildFrom = FindForm(lobjReportSchedulers.Name, Me)
                If IsNothing(ChildFrom) Then
                    lobjReportSchedulers.MdiParent = Me.MdiParent
                    lobjReportSchedulers.tbrGeneral.ImageList = imgIcon
                    lobjReportSchedulers.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemUOM"
                Dim fUOMMaster As New FormUOMMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fUOMMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fUOMMaster.MdiParent = Me.MdiParent
                    fUOMMaster.tbrGeneral.ImageList = imgIcon
                    fUOMMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MnuCity"
                Dim fCityMaster As New FormcityMaster
                Dim ChildFrom As New Form
                ChildFrom = FindForm(fCityMaster.Name, Me)
                If IsNothing(ChildFrom) Then
                    fCityMaster.MdiParent = Me.MdiParent
                    fCityMaster.tbrGeneral.ImageList = imgIcon
                    fCityMaster.Show()
                Else
                    ChildFrom.WindowState = FormWindowState.Normal
                End If

            Case "MenuItemInvoiceAgeSlab"
                Dim FInvoiceAgeingSlab As New FormInvoiceAgeingSlab
                FInvoiceAgeingSlab.MdiParent = Me.MdiParent
                FInvoiceAgeingSlab.tbrGeneral.ImageList = imgIcon
                FInvoiceAgeingSlab.Show()

            Case "MenuItemReceiptRegister"
                ' FormPaymentReport serves both registers. The receipt side gets Tag
                ' 'ReceiptRegisterReport' and the payment side gets 'PaymentRegisterReport'.
                Dim fPaymentReport As New FormPaymentReport
                fPaymentReport.Tag = "ReceiptRegisterReport"
                ReportType = "R"
                fPaymentReport.MdiParent = Me.MdiParent
                fPaymentReport.Show()

            Case "MenuItemPaymentRegister"
                Dim fPaymentReport As New FormPaymentReport
                fPaymentReport.Tag = "PaymentRegisterReport"
                ReportType = "R"
                fPaymentReport.MdiParent = Me.MdiParent
                fPaymentReport.Show()

            Case "MnuVATReturns"
                Dim fVATReturn As New FormVATReturn
                fVATReturn.Tag = "VAT Return"
                fVATReturn.MdiParent = Me.MdiParent
                fVATReturn.Show()

            Case "MnuPendingRep"
                Dim fPendingReceiptReport As New FormPendingReceiptReport
                fPendingReceiptReport.Tag = "Pending Receipt Report"
                fPendingReceiptReport.MdiParent = Me.MdiParent
                fPendingReceiptReport.Show()

            Case "MnuGSTRReport"
                Dim GSTR As New FormGSTR
                GSTR.Tag = "GSTR Report"
                GSTR.MdiParent = Me.MdiParent
                GSTR.Show()
            Case "MnuGSTR1Report"
                Dim GSTR1 As New FormGSTR1
                GSTR1.Tag = "GSTR1 Report"
                GSTR1.MdiParent = Me.MdiParent
                GSTR1.Show()

            Case "MnuExportExcel"
                Dim fExcelExportGSTR1 As New FrmExcelExportGSTR1
                fExcelExportGSTR1.MdiParent = Me.MdiParent
                fExcelExportGSTR1.Show()

            Case "MnuSRR"
                Dim fPurSalesRtnReport As New FormPurSalesRtnReport
                fPurSalesRtnReport.Tag = "FormPurSalesRtnReport"
                ReportType = "R"
                fPurSalesRtnReport.MdiParent = Me.MdiParent
                fPurSalesRtnReport.Show()

            Case "MnuPRR", "MenuItemMaterialReturnReport"
                ' MnuPRR and MenuItemMaterialReturnReport both open the returns report with Tag
                ' 'PurchaseRR'. MnuSRR above opens the same form with Tag 'FormPurSalesRtnReport'.
                Dim fPurSalesRtnReport As New FormPurSalesRtnReport
                fPurSalesRtnReport.Tag = "PurchaseRR"
                ReportType = "R"
                fPurSalesRtnReport.MdiParent = Me.MdiParent
                fPurSalesRtnReport.Show()

            Case "MnuJRR"
                Dim fPurSalesRtnReport As New JV_Register
                fPurSalesRtnReport.Tag = "JV_Register"
                ReportType = "R"
                fPurSalesRtnReport.MdiParent = Me.MdiParent
                fPurSalesRtnReport.Show()

            Case "MenuItemLedgerGrp", "MnuLedgerGroupwiseReport"
                Dim fLedgerGroupReport As New LedgerGroupReport
                fLedgerGroupReport.Tag = "LedgerGroupReport"
                ReportType = "LedgerGroupReport"
                fLedgerGroupReport.MdiParent = Me.MdiParent
                fLedgerGroupReport.Show()

            Case "MnuVATExpenseReport"
                ' FormVATCSTReport is reused with Tag 'JV_VATExpenseReport' and no ReportType,
                ' while MnuVatRegister gives it 'VAT / CST Register' and ReportType 'R'.
                Dim fVATExpenseReport As New FormVATCSTReport
                fVATExpenseReport.Tag = "JV_VATExpenseReport"
                fVATExpenseReport.MdiParent = Me.MdiParent
                fVATExpenseReport.Show()

            Case "MenuItemGSTRB2BSummary"
                ' The GST summaries and the buyer and seller reports that follow each get a
                ' descriptive Tag and no ReportType.
                Dim fGSTRB2B As New FormGSTRB2B
                fGSTRB2B.Tag = "GSTRB2B Summary"
                fGSTRB2B.MdiParent = Me.MdiParent
                fGSTRB2B.Show()

            Case "MenuItemB2CSummary"
                Dim fGSTRB2C As New FormGSTRB2C
                fGSTRB2C.Tag = "GSTRB2C Summary"
                fGSTRB2C.MdiParent = Me.MdiParent
                fGSTRB2C.Show()

            Case "MenuItemGSTRBuyerReport"
                Dim fGSTRBuyer As New FormGSTRBuyerReport
                fGSTRBuyer.Tag = "GSTR Buyer Report"
                fGSTRBuyer.MdiParent = Me.MdiParent
                fGSTRBuyer.Show()

            Case "MenuItemGSTRSellerReport"
                Dim fGSTRSeller As New FormGSTRSellerReport
                fGSTRSeller.Tag = "GSTR Seller Report"
                fGSTRSeller.MdiParent = Me.MdiParent
                fGSTRSeller.Show()

            Case "MnuPurOrderApproval"
                Dim fPurchaseOrderApproval As New FormPurchaseOrderApproval
                fPurchaseOrderApproval.Tag = "R"
                ReportType = "R"
                fPurchaseOrderApproval.MdiParent = Me.MdiParent
                fPurchaseOrderApproval.Show()


            Case "MnuSalesApproval"
                Dim fSalesApproval As New FormSalesApproval
                fSalesApproval.Tag = "R"
                ReportType = "R"
                fSalesApproval.MdiParent = Me.MdiParent
                fSalesApproval.Show()

            Case "MenuItemSupplierInvoiceAgeing"
                ' FormInvoiceAgeingReport is shared by the supplier and customer ageing shortcuts.
                ' Tag 'SupplierAgeingReport' or 'InvoiceAgeingReport' picks which ageing report it
                ' shows.
                Dim fInvoiceAgeingReport As New FormInvoiceAgeingReport
                fInvoiceAgeingReport.Tag = "SupplierAgeingReport"
                ReportType = "R"
                fInvoiceAgeingReport.MdiParent = Me.MdiParent
                fInvoiceAgeingReport.Show()

            Case "MenuChartReport"
                Dim fcategorychartrept As New FrmCategoryChartRept
                fcategorychartrept.Tag = "R"
                ReportType = "R"
                fcategorychartrept.MdiParent = Me.MdiParent
                fcategorychartrept.Show()

            Case "MenuItemInvoiceAgeing"
                Dim fInvoiceAgeingReport As New FormInvoiceAgeingReport
                fInvoiceAgeingReport.Tag = "InvoiceAgeingReport"
                ReportType = "R"
                fInvoiceAgeingReport.MdiParent = Me.MdiParent
                fInvoiceAgeingReport.Show()
        End Select


    End Sub

#End Region

    ''' <summary>
    ''' Scans the running processes for names that, after upper-casing, contain the fixed text
    ''' searched for. For each match the user is asked whether to kill it. Choosing Yes kills that
    ''' process and continues the scan; choosing No stops the scan and returns True. For example,
    ''' with two matches where the user kills the first and keeps the second, the result is True;
    ''' with no matches, or when every match is killed, it is False.
    ''' </summary>
    Private Function CheckEXEExist() As Boolean
        CheckEXEExist = False
        Dim exes As Process() = Process.GetProcesses
        For Each exe As Process In exes
            ' Upper-casing the process name lets the upper-case literal match names in any letter
            ' case.
            If exe.ProcessName.ToUpper.Contains("TARGET") Then
                Dim res As DialogResult = MessageBox.Show("We Found TARGET Application still Open. Do you want to Terminate ?", Me.Text, MessageBoxButtons.YesNo)
                If res = Windows.Forms.DialogResult.Yes Then
                    exe.Kill()
                    CheckEXEExist = False
                Else
                    CheckEXEExist = True
                    Exit For
                End If
            End If
        Next
        Return CheckEXEExist
    End Function

#Region " Check Control Center "

    ''' <summary>
    ''' Decides whether transaction screens may open. The answer depends only on whether the
    ''' parameters table returns rows for gblCompId and gblBranchId.
    ''' </summary>
    Private Function ChkControlCenter() As Boolean
        Dim MyDs As DataSet
        Dim StrDoc As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim WService As New WovenServ.WovenService
        ' DoEvents lets pending window messages, such as repaints after the click, run before the
        ' blocking web-service call below.
        Application.DoEvents()
        Application.DoEvents()
        Dim ProtoTypeCommand() As SqlClient.SqlParameter
        MyDs = New DataSet
        Dim cf As Double = 0
        Dim cst As Double = 0
        Dim sur As Double = 0
        Dim Pt As String
        Dim prmPt As New SqlClient.SqlParameter
        Dim prmGroup As New SqlClient.SqlParameter
        ProtoTypeCommand = New SqlClient.SqlParameter() {prmPt}
        Application.DoEvents()
        ' The whole parameter row set is fetched for the company and branch, but only its row
        ' count is used.
        StrDoc = WService.ExecuteQuery("Select * from ELMEVEX_PARAMETERS_MST where Company_Id=" & gblCompId.ToString & "and Branch_ID = " & gblBranchId.ToString).OuterXml
        MyDs = GetDataSet(StrDoc, "")
        ' With at least one row the function returns True. With no table it returns False
        ' explicitly. A table with zero rows falls through to Exit Function and returns the
        ' Boolean default, False.
        If MyDs.Tables.Count <> 0 Then
            If MyDs.Tables(0).Rows.Count <> 0 Then
                Return True
            End If
        Else
            Return False
        End If
        Exit Function

    End Function
#End Region
    ''' <summary>
    ''' Looks through frmParent.MdiChildren for a form whose Name equals frmName and returns it, or
    ''' Nothing. The loop does not stop at a match, so if two children share the name, the later one
    ''' in MdiChildren order is returned. HasChildren checks the Controls collection; when it is
    ''' False, no search is made and Nothing is returned.
    ''' </summary>
    Public Function FindForm(ByVal frmName As String, ByVal frmParent As Form) As Form
        Dim result As Form = Nothing
        If frmParent.HasChildren = True Then
            For Each frm As Form In frmParent.MdiChildren
                If frm.Name = frmName Then
                    result = frm

                End If
            Next
        Else
            result = Nothing
        End If
        Return result

    End Function


#Region " Insert Login/Logout Details "
    ''' <summary>
    ''' Records the end of the session. It builds a one-row table named TblLoginOut from the session
    ''' globals and sends it, through GetXMLDoc, to the web service's LoginHistory method.
    ''' DisplayData calls it on log-off, exit and database restore, always before the session is
    ''' torn down.
    ''' </summary>
    Private Function Save()
        Dim DsLogin As New DataSet("TblLoginOut")
        ' The AppStarting cursor shows work in progress during the web call and is set back to
        ' Default afterwards.
        Me.Cursor = Cursors.AppStarting
        Dim Dt As DataTable
        Dt = New DataTable("TblLoginOut")
        With Dt
            ' The id columns are typed Int64 and the time columns are strings, so the times must
            ' already be formatted text when they are stored.
            .Columns.Add("LogId", Type.GetType("System.Int64"))
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BranchId", Type.GetType("System.Int64"))
            .Columns.Add("UserId", Type.GetType("System.Int64"))
            .Columns.Add("LoginTime", Type.GetType("System.String"))
            .Columns.Add("LogOutTime", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim row As DataRow
        row = Dt.NewRow
        ' Val reads only the leading numeric text of each global and gives 0 when there is none;
        ' for example, Val("12abc") is 12. The Int64 columns then store that number.
        row("LogId") = Val(gblLogId)
        row("CompanyId") = Val(gblCompId)
        row("BranchId") = Val(gblBranchId)
        row("UserId") = Val(gblUserId)
        ' LoginTime and LogOutTime both come from the same gDate value, formatted by DtToYMD.
        ' CDate throws if gDate cannot be read as a date, and nothing here catches that.
        row("LoginTime") = Trim(DtToYMD(CDate(gDate)))
        row("LogOutTime") = Trim(DtToYMD(CDate(gDate)))
        row("OpType") = "Edit"
        Dt.Rows.Add(row)
        DsLogin.Tables.Add(Dt)
        Dim ws As WovenServ.WovenService
        ws = New WovenServ.WovenService
        Dim retLastID As String
        Try
            ' Only the service call is inside the Try. An empty reply is turned into "1", so the
            ' check below treats it as success. If the call throws, retLastID stays Nothing, and
            ' Val reads that as 0.
            retLastID = ws.LoginHistory(GetXMLDoc(DsLogin))
            If Trim(retLastID) = "" Then
                retLastID = 1
            End If
        Catch ex As Exception
        End Try
        ws.Dispose()
        Me.Cursor = Cursors.Default
        ' Any nonzero reply resets gblLogId to 0. When the reply is 0 or the call failed, gblLogId
        ' keeps its previous value.
        If Val(retLastID) <> 0 Then
            gblLogId = Val(0)
        End If
        ws.Dispose()
        Me.Cursor = Cursors.Default
    End Function
#End Region

    ''' <summary>
    ''' Enter opens the selected shortcut the same way a double-click does. The empty Catch swallows
    ''' every error, so pressing Enter with no row selected, or when the opened form throws,
    ''' produces no message.
    ''' </summary>
    Private Sub LstDisplay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstDisplay.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ItemName As String
            Try
                ItemName = LstDisplay.SelectedItems(0).SubItems(1).Text.ToString()
                If ItemName <> "" Then
                    Call DisplayData(ItemName)
                End If

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list from the server on each tick, using the same rules as the Refresh button.
    ''' </summary>
    Private Sub TmrShortcuts_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call LoadDtls()
    End Sub

    ''' <summary>
    ''' Reloads on demand, so changes made in tblUserShortcuts while this form is open show up
    ''' without reopening it. The button is kept visible afterwards.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Call LoadDtls()
        Me.BtnRefresh.Visible = True
    End Sub


End Class
End Namespace
