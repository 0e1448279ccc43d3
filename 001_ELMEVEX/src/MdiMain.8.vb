' Runs the main MDI window of the program. At load it reads company and branch parameters, applies
' the user's menu rights, and opens welcome, shortcut and alert windows as children. Rights come
' from the web service as XML and are turned into DataSets; for a non-admin user they are trimmed
' by the admin's hidden menus before Authentication.Filter applies them. Menu handlers open the
' business screens as MDI children that share the imgIcon list. Closing or logging off records the
' logout through Save, and a timer rechecks the licence, with most shared state held in gbl
' globals.
Namespace ELMEVEX
Partial Public Class MdiMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the form's Panels and the ToolBars inside each one, disabling buttons by their Tag
    ''' text when the matching flag in obj is anything but "Y": index 4 is Add, 5 Edit, 6 Delete, 7
    ''' Help, 10 Print and 11 Save. A disabled button also gets Tag 0 and image 0, so a later pass
    ''' finds no name to match. Any exception, including an obj too short for the index read, is
    ''' shown in a message box naming the form.
    ''' </summary>
    Public Sub AuthenticateToolbars(ByVal f As Form, ByVal obj() As Object)
        Dim objPanel As Panel = Nothing
        Try
            For Each Acc In f.Controls
                If Not Acc Is Nothing Then
                    ' GetType Is compares exact types, so a control of a class derived from Panel
                    ' is skipped rather than searched.
                    If Acc.GetType Is GetType(Panel) Then
                        objPanel = CType(Acc, Panel)
                    Else
                        Continue For
                    End If
                    Dim objToolBar As New ToolBar
                    Dim objButton As New ToolBarButton
                    For Each Acc1 In Acc.Controls
                        If Not Acc1 Is Nothing Then
                            ' Only an exact ToolBar type is handled; any other child control of
                            ' the panel is passed over.
                            If Acc1.GetType Is GetType(ToolBar) Then
                                objToolBar = CType(Acc1, ToolBar)
                            Else
                                Continue For
                            End If
                            For Each tbButton As ToolBarButton In objToolBar.Buttons
                                If Not tbButton Is Nothing Then
                                    With tbButton
                                        ' Convert.ToString turns a Nothing tag into an empty
                                        ' string, so an untagged button matches no case and stays
                                        ' as it is.
                                        Select Case Convert.ToString(.Tag)
                                            Case "Add"
                                                If obj(4) <> "Y" Then
                                                    .Tag = 0
                                                    .Enabled = False
                                                    .ImageIndex = 0
                                                End If
                                            Case "Save"
                                                If obj(11) <> "Y" Then
                                                    .Tag = 0
                                                    .Enabled = False
                                                    .ImageIndex = 0
                                                End If
                                            Case "Edit"
                                                If obj(5) <> "Y" Then
                                                    .Tag = 0
                                                    .Enabled = False
                                                    .ImageIndex = 0
                                                End If
                                            Case "Delete"
                                                If obj(6) <> "Y" Then
                                                    .Tag = 0
                                                    .Enabled = False
                                                    .ImageIndex = 0
                                                End If
                                            ' A VB Case does not fall through, so "Mode" and
                                            ' "Exit" buttons match here but are never disabled,
                                            ' whatever obj holds.
                                            Case "Mode"
                                            Case "Help"
                                                If obj(7) <> "Y" Then
                                                    .Tag = 0
                                                    .Enabled = False
                                                    .ImageIndex = 0
                                                End If
                                            Case "Exit"
                                            Case "Print"
                                                If obj(10) <> "Y" Then
                                                    .Tag = 0
                                                    .ImageIndex = 0
                                                    .Enabled = False
                                                End If
                                        End Select
                                    End With
                                End If
                            Next
                            ' objPanel is already set before any toolbar is reached, so the method
                            ' returns after the first ToolBar found in a Panel. Later toolbars and
                            ' panels are not visited.
                            If Not objPanel Is Nothing Then Exit Sub
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(f.Name & " No ToolBar " & ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' True only when ELMEVEX_PARAMETERS_MST returns at least one row for the current company and
    ''' branch; an empty result or no table gives False.
    ''' </summary>
    Private Function ChkControlCenter() As Boolean

        ' The function starts False and becomes True only on the row check below; an exception
        ' from the service or the conversion is not caught here and reaches the caller.
        ChkControlCenter = False
        Dim xmlstring As String
        Dim xmldocument As New Xml.XmlDocument
        Dim objservice As New WovenServ.WovenService
        ' DoEvents lets pending window messages, such as repaints, run before the blocking service
        ' call.
        Application.DoEvents()
        Application.DoEvents()
        Dim InParam() As System.Data.SqlClient.SqlParameter
        Dim objDs As New DataSet

        Dim dblWork As Double = 0
        Dim dblORMat As Double = 0
        Dim dblOType As Double

        Dim paramshdrstart As New System.Data.SqlClient.SqlParameter
        Dim paramshdrend As New System.Data.SqlClient.SqlParameter
        InParam = New System.Data.SqlClient.SqlParameter() {paramshdrstart}

        Application.DoEvents()

        ' The service returns an XML node; its OuterXml text is what GetDataSet turns into the
        ' DataSet tested below.
        xmlstring = objservice.ExecuteQuery("Select * from ELMEVEX_PARAMETERS_MST where Company_Id=" & gblCompId.ToString & "and Branch_ID = " & gblBranchId.ToString).OuterXml()
        objDs = GetDataSet(xmlstring, "")
        If objDs.Tables.Count <> 0 Then
            If objDs.Tables(0).Rows.Count <> 0 Then
                ChkControlCenter = True

            End If

        Else
            ChkControlCenter = False
        End If

    End Function
    ''' <summary>
    ''' Asks the service for the rights of UserID with the "T" argument, loads the reply into an
    ''' XmlDocument and converts it with cnvtToDs. The service object is disposed before the
    ''' conversion, which needs only the loaded document.
    ''' </summary>
    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet
        Dim objServ As New ELMEVEX.WovenServ.WovenService
        Dim xBuilt As New Xml.XmlDocument
        xBuilt.LoadXml(objServ.sGetUserRights(UserID, "T").OuterXml)
        objServ.Dispose()
        Return cnvtToDs(xBuilt)
    End Function
    ''' <summary>
    ''' The window is hidden while rights are worked out and shown again only if a rights table came
    ''' back. On failure it stays hidden and the caller goes on.
    ''' </summary>
    Public Sub AssignUserRights()
        Me.Visible = False
        LoadMenuNames()
        Dim objAuth As New Authentication
        Dim dsUserDtls As DataSet = LoadUserDetails(gblUserId)
        ' A non-admin user's rights are cut down by the admin user's. Every menu the admin row
        ' marks Visible='N' has its row removed from the user's table, so a menu the admin cannot
        ' see is never granted here.
        If gblAdminUser = "N" Then
            Dim dsAdmin As DataSet = LoadUserDetails(GetAdminUser)
            If dsAdmin.Tables.Count <> 0 AndAlso dsUserDtls.Tables.Count <> 0 Then
                If dsAdmin.Tables(0).Rows.Count <> 0 Then
                    Dim lstdr As DataRow()
                    lstdr = dsAdmin.Tables(0).Select("Visible='N'")
                    If lstdr.Length <> 0 Then
                        For i As Integer = 0 To lstdr.Length - 1
                            Dim menuname As String = lstdr(i).Item("MenuName").ToString()
                            Dim lstdrr As DataRow()
                            ' Apostrophes are doubled for the Select filter syntax. For example, a
                            ' MenuName of O'Neil becomes MenuName='O''Neil'. Only the first
                            ' matching row is removed, so a duplicate MenuName row would remain.
                            lstdrr = dsUserDtls.Tables(0).Select("MenuName='" & menuname.Replace("'", "''") & "'")
                            If lstdrr.Length <> 0 Then
                                dsUserDtls.Tables(0).Rows.Remove(lstdrr(0))
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' Filter is applied to this form with the arguments 1 and 0. An empty DataSet means no
        ' rights at all, so the user is told and the window is not shown.
        If dsUserDtls.Tables.Count > 0 Then
            objAuth.Filter(Me, dsUserDtls, 1, 0)
        Else
            MsgBox("Sorry ! Please contact administrator to get privileges !", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Me.Show()

    End Sub


    ''' <summary>
    ''' Opens the vendor web address through Process.Start, which hands it to the system's default
    ''' handler.
    ''' </summary>
    Private Sub ToolStripStatusLabelTargetOMLINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabelTargetOMLINK.Click
        System.Diagnostics.Process.Start("WWW.softwarevendor.example")
    End Sub

    ''' <summary>
    ''' The toolbar exit ends the process on Yes without calling Save, unlike the FormClosing path
    ''' below.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripButton.Click
        If MessageBox.Show("Do you want to close the application ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            End
        End If
    End Sub

    Private Sub MdiMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' When Frm_Re is set, each key press reports its character code; a null character (code 0)
        ' is ignored.
        If Frm_Re Then
            If Asc(e.KeyChar) <> 0 Then
                MsgBox("Pressed Key is " & AscW(e.KeyChar))
            End If
        End If
    End Sub

    Private Sub MdiMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSalesInvAlert As String = ""
        ' Parameter values are upper-cased so that a stored "y" compares equal to "Y" in the
        ' checks below.
        CRMReq = UCase(gblParameterValue("CRMReqd", gblCompDet.CompanyId, gblBranchId))
        ChkOnlinePo = UCase(gblParameterValue("ChkOnlinePo", gblCompDet.CompanyId, gblBranchId))
        strSalesInvAlert = UCase(gblParameterValue("ALERTCRM", gblCompDet.CompanyId, gblBranchId))

        ' The folder the prints write their report data into (CryXmlPath).
        CreateDirectory()
        ToolStripStatusLabelLoginUser.Text = Trim(gblUserName)
        ' The fiscal year is appended in brackets to the existing caption, so the title shows
        ' which year's data is open.
        Me.Text = Me.Text & " (" & gblFiscalYear & ")"
        ' Rights are applied before any child window is opened. If no rights came back, this form
        ' stays hidden but the child windows below are still created.
        Call AssignUserRights()
        If ChkOnlinePo = "Y" Then LblBlink.Visible = True Else LblBlink.Visible = False

        Dim frmusr As New UserWelcome
        frmusr.MdiParent = Me
        frmusr.Label3.Text = "Hi  " & gblUserName
        frmusr.Timer1.Enabled = True
        frmusr.Show()

        Dim FrmShortCut As New FrmDisplayShortcuts
        FrmShortCut.MdiParent = Me
        FrmShortCut.Show()
        ' Each menu item opens the screen that FrmDisplayShortcuts.DisplayData names for its MenuName.
        Dim MenuShortCut As New FrmDisplayShortcuts
        MenuShortCut.MdiParent = Me
        ' This shortcut window is never shown here; every menu leaf is wired to this single
        ' instance through JoinMenuItems.
        JoinMenuItems(Me.Menu.MenuItems, MenuShortCut)
        Dim SpecialUser As String
        SpecialUser = gblUserDet.Special_User

        Dim pdc As String
        ' The PDC report opens at start only when the alertPDC parameter for this company and
        ' branch is "Y".
        pdc = UCase(gblParameterValue("alertPDC", gblCompDet.CompanyId, gblBranchDet.Branch_Id))
        Dim alertOK As Boolean = False
        If pdc = "Y" Then
            Dim objPDCReportRpt As New PDCReport
            objPDCReportRpt.Tag = "PDCReport"
            objPDCReportRpt.Text = "PDCReport"
            objPDCReportRpt.MdiParent = Me
            objPDCReportRpt.Show()
        End If
        ' The CRM reminder is considered only for users who are not Auth_User and are marked as
        ' salesmen.
        If gblUserDet.Auth_User = "N" Then
            If gblUserDet.SalesMan = "Y" Then
                SpecialUser = gblUserDet.Special_User
                ' This CRMReq is a local that shadows the form-level field set at load. It reads
                ' ALERTCRM, not CRMReqd, so the reminder depends only on that parameter.
                Dim CRMReq As String = UCase(gblParameterValue("ALERTCRM", gblCompDet.CompanyId, gblBranchDet.Branch_Id))
                Dim alert1 As Boolean = False
                If CRMReq = "Y" Then
                    Dim objFormCRMSchRemainderRpt As New FormCRMReminderold
                    objFormCRMSchRemainderRpt.Tag = "CRMSchRemainder"
                    objFormCRMSchRemainderRpt.Text = "CRMSchRemainder"
                    objFormCRMSchRemainderRpt.MdiParent = Me
                    objFormCRMSchRemainderRpt.Show()
                End If
            End If
        Else
            Try
            Catch ex As Exception
            End Try
        End If


        ' Each optional window sits in its own Try, so a failure opening one does not stop the
        ' later ones, and the error is dropped without a message.
        Try
            If PaymentFollowUpAlert = "Y" Then
                Dim objFormCOPaymetFollowup As New FormCOPaymetFollowup
                objFormCOPaymetFollowup.Tag = "PaymentFollowUp"
                ' ReportType is set on the shared CommonMessages before Show, so the follow-up
                ' form can read it while it loads.
                CommonMessages.ReportType = "R"
                objFormCOPaymetFollowup.MdiParent = Me
                objFormCOPaymetFollowup.Show()
            End If
        Catch ex As Exception
        End Try
        Try
            If SalesInvAlert = "Y" Then
                Dim objForm As New FormSalesInvoiceAlert
                objForm.MdiParent = Me
                objForm.Tag = "SalesInvoiceAlert"
                objForm.Show()
            End If

        Catch ex As Exception
        End Try

        Try
            ' The decimal setting from the service fixes the rounding used by the program.
            ' Gen_Roundoff_Format is derived from it by Get_Decimal_Format, so the two stay in
            ' step. If the service fails, both keep their earlier values.
            Dim GObjService As New WovenServ.WovenService
            Gen_Reqd_Roundoff = GObjService.GET_DecimalParameters("Decimal")
            Gen_Roundoff_Format = Get_Decimal_Format(Gen_Reqd_Roundoff)

            Update_Visible = GObjService.GET_DecimalParameters("Update")
        Catch ex As Exception

        End Try
        ' When CheckHSNDdate reports newer HSN data, the user is asked; only OK opens the import
        ' screen, and Cancel skips it.
        If CheckHSNDdate() = True Then
            If MsgBox("HSN has been Updated on cloud server. Do you want to Import ?", MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Ok Then

                Try
                    Dim objImport As New FormImport
                    objImport.MdiParent = Me
                    objImport.Tag = "FormImport"

                    objImport.Show()

                Catch ex As Exception
                End Try
            End If
        End If

    End Sub


    Private Sub ToolStripButtonLCRequest_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripButtonLCRequest_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripButtonLCEntry_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' The body is empty, so the hover and leave handlers that call this, or ToolStripMenuItemBold
    ''' below, leave the item's font unchanged.
    ''' </summary>
    Public Sub ToolStripButtonBold(ByVal toolstripbutton As ToolStripButton, ByVal FontStyle As Integer)

    End Sub

    Public Sub ToolStripMenuItemBold(ByVal toolstripbutton As ToolStripMenuItem, ByVal FontStyle As Integer)
    End Sub


    Private Sub LCOrderStaToolStripMenuItemLCOrdStatusReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub LCOrderStaToolStripMenuItemLCOrdStatusReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Logging off here hides the main window held by frmLogin, clears the user's Logged flag, and
    ''' brings back the login form with an empty password. Save is not called on this path, unlike
    ''' LogOff.
    ''' </summary>
    Private Sub LoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogOffToolStripMenuItem.Click

        frmLogin.FMain.Hide()
        ' The user id is joined into the SQL text as a number through ToString, and the update
        ' runs through the splash screen's shared service object.
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID = " & gblUserDet.intUserId.ToString)
        SplashScreen.log.txtPassword.Text = ""
        SplashScreen.log.txtPassword.Focus()
        SplashScreen.log.BtnLogin.Enabled = True
        SplashScreen.log.Show()
    End Sub



    Private Sub NewUserToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewUserToolStripMenuItem.MouseHover
        ToolStripMenuItemBold(NewUserToolStripMenuItem, 1)
    End Sub

    Private Sub NewUserToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewUserToolStripMenuItem.MouseLeave
        ToolStripMenuItemBold(NewUserToolStripMenuItem, 0)
    End Sub


    ''' <summary>
    ''' A new form is created first only to read its Name. If a window of that name is already open
    ''' it is restored instead, and the new instance is disposed unshown, so each master screen has one
    ''' open window. The same pattern is used by the master screens below.
    ''' </summary>
    Private Sub CategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryToolStripMenuItem.Click
        Dim objForm As New FormCategoryMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            ' The child's toolbar takes its images from this form's imgIcon list, so every master
            ' screen shows the same icon set.
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub ProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductToolStripMenuItem.Click
        Dim objForm As New FormProductDetails
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        Dim objForm As New FormCustomerMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub CustomerBranchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerBranchToolStripMenuItem.Click
        Dim objForm As New FormBranchMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub VendorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorToolStripMenuItem.Click
        Dim objForm As New FormSupplierMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub UOMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UOMToolStripMenuItem.Click
        Dim objForm As New FormUOMMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub CompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyToolStripMenuItem.Click
        Dim objForm As New FormCompanyMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub BankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankToolStripMenuItem.Click
        Dim objForm As New FormBankMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub

    Private Sub TaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxToolStripMenuItem.Click
        Dim objForm As New FormTaxMaster
        Dim frm As New Form
        frm = modCommon.FindForm(objForm.Name, Me)
        If IsNothing(frm) = True Then
            objForm.MdiParent = Me
            objForm.tbrGeneral.ImageList = imgIcon
            objForm.Show()
        Else
            frm.WindowState = FormWindowState.Normal
            objForm.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Unlike the master screens above, these handlers create a fresh window on every call with no
    ''' check for one already open, so several copies of the same screen can be open together.
    ''' </summary>
    Private Sub QuotationToolStripMenuItemLCOrdStatusReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objFormQuotation As New FormQuotation
        objFormQuotation.MdiParent = Me
        objFormQuotation.tbrGeneral.ImageList = imgIcon
        objFormQuotation.Show()
    End Sub

    Private Sub DCToolStripMenuItemPendingICReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim objFormDeliveryChallanRpt As New FormMaterialTransfer
        objFormDeliveryChallanRpt.MdiParent = Me
        ' Tag is set to "R" before Show, so the value is already in place when the form's Load
        ' event runs.
        objFormDeliveryChallanRpt.Tag = "R"
        objFormDeliveryChallanRpt.tbrGeneral.ImageList = imgIcon
        objFormDeliveryChallanRpt.Show()
    End Sub

    Private Sub SalesBillToolStripMenuItemShipmentTracker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormSalesBillRpt As New FormSalesBill
        objFormSalesBillRpt.MdiParent = Me
        objFormSalesBillRpt.Tag = "R"
        objFormSalesBillRpt.tbrGeneral.ImageList = imgIcon
        objFormSalesBillRpt.Show()
    End Sub

    Private Sub PaymentReceivedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormReceiptRpt As New FormPaymentReceipt
        objFormReceiptRpt.MdiParent = Me
        objFormReceiptRpt.Tag = "R"
        objFormReceiptRpt.tbrGeneral.ImageList = imgIcon
        objFormReceiptRpt.Show()
    End Sub

    Private Sub CreditNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormPaymentNoteRpt As New FormPayment
        objFormPaymentNoteRpt.MdiParent = Me
        objFormPaymentNoteRpt.Tag = "R"
        objFormPaymentNoteRpt.tbrGeneral.ImageList = imgIcon
        objFormPaymentNoteRpt.Show()
    End Sub

    Private Sub PurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormPurchaseOrderForm As New FormPurchaseOrder

        objFormPurchaseOrderForm.MdiParent = Me
        objFormPurchaseOrderForm.tbrGeneral.ImageList = imgIcon
        objFormPurchaseOrderForm.Show()

    End Sub

    Private Sub MaterialReceivedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormPurchaseReceipt As New FormPurchaseReceipt

        objFormPurchaseReceipt.MdiParent = Me
        objFormPurchaseReceipt.tbrGeneral.ImageList = imgIcon
        objFormPurchaseReceipt.Show()
    End Sub

    Private Sub PaymentToPartyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormBillPayment As New FormBillPayment
        objFormBillPayment.MdiParent = Me
        objFormBillPayment.tbrGeneral.ImageList = imgIcon
        objFormBillPayment.Show()
    End Sub

    Private Sub DebitNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormDebitNoteRpt As New FormDebitNote
        objFormDebitNoteRpt.MdiParent = Me
        objFormDebitNoteRpt.tbrGeneral.ImageList = imgIcon
        objFormDebitNoteRpt.Show()
    End Sub

    Private Sub UserMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub NewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUserToolStripMenuItem.Click
        ' PerformClick raises MenuItemNewUser's Click event, so both menu entries run the same
        ' handler.
        MenuItemNewUser.PerformClick()
    End Sub

    Private Sub MdiMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CRMReq = UCase(gblParameterValue("CRMReqd", gblCompDet.CompanyId, gblBranchId))
        ' Answering No cancels the close. Yes records the logout through Save, then End stops the
        ' process at once, so later closing events of child forms do not run.
        If MessageBox.Show("Do you want to close the application ?.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            Save()
            End
        End If
    End Sub



    ''' <summary>
    ''' Sends one logout record to the service's LoginHistory as XML built from a one-row
    ''' TblLoginOut table. Both times are taken from gDate, and OpType is "Edit", so it updates the
    ''' row named by gblLogId.
    ''' </summary>
    Private Function Save()
        Dim dsSave As New DataSet("TblLoginOut")
        Me.Cursor = Cursors.AppStarting
        Dim tblSave As New DataTable("TblLoginOut")
        With tblSave
            .Columns.Add("LogId", Type.GetType("System.Int64"))
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BranchId", Type.GetType("System.Int64"))
            .Columns.Add("UserId", Type.GetType("System.Int64"))
            .Columns.Add("LoginTime", Type.GetType("System.String"))
            .Columns.Add("LogOutTime", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))

        End With

        Dim drSave As DataRow
        drSave = tblSave.NewRow

        With drSave

            .Item("LogId") = Val(gblLogId)
            .Item("CompanyId") = Val(gblCompId)
            .Item("BranchId") = Val(gblBranchId)
            .Item("UserId") = Val(gblUserId)
            ' DtToYMD formats gDate, and the result is trimmed, so both time columns hold the same
            ' date text.
            .Item("LoginTime") = Trim(DtToYMD(gDate))
            .Item("LogOutTime") = Trim(DtToYMD(gDate))
            .Item("OpType") = "Edit"

        End With
        tblSave.Rows.Add(drSave)
        dsSave.Tables.Add(tblSave)

        Dim objSaveService As New WovenServ.WovenService

        'Insert/Update the record in the Table
        Dim strSearchFields As String
        Try
            strSearchFields = objSaveService.LoginHistory(GetXMLDoc(dsSave))
            ' An empty reply is counted as success by replacing it with 1. The test below then
            ' sees a non-zero value and clears gblLogId; a reply of "0" leaves gblLogId as it was.
            If Trim(strSearchFields) = "" Then strSearchFields = 1
        Catch ex As Exception
        End Try

        'Dispose the XML Service object
        objSaveService.Dispose()
        Me.Cursor = Cursors.Default
        ' Resetting gblLogId to 0 after a recorded logout means a later Save does not carry the
        ' old log id.
        If Val(strSearchFields) <> 0 Then gblLogId = Val(0)
        'Dispose the XML Service object
        objSaveService.Dispose()
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' The order matters: the user is marked logged out and the login form is reset first. Save
    ''' then records the logout while gblLogId still holds the session id, before the user list is
    ''' reloaded, both windows are hidden and SplashScreen.DIS starts the start-up checks again.
    ''' </summary>
    Public Sub LogOff()
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID = " & gblUserDet.intUserId.ToString)
        SplashScreen.log.txtPassword.Text = ""
        SplashScreen.log.txtPassword.Focus()
        Call Save()
        SplashScreen.LoadUsers()
        Me.Hide()
        SplashScreen.log.Hide()
        SplashScreen.DIS()
    End Sub
    Private Sub TermsAndConditionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermsAndConditionsToolStripMenuItem.Click

        Dim objTermsAndConditionMaster As New FormTermsAndConditionMaster
        objTermsAndConditionMaster.MdiParent = Me
        objTermsAndConditionMaster.tbrGeneral.ImageList = imgIcon
        objTermsAndConditionMaster.Show()
    End Sub

    ''' <summary>
    ''' Recurses through the menu tree. An item with children is descended into, a leaf IsstMenu
    ''' gets a click handler, and any other leaf is left alone. Each call adds another handler, so
    ''' running it twice on the same menu would call DisplayData twice per click.
    ''' </summary>
    Private Sub JoinMenuItems(ByVal Items As Menu.MenuItemCollection, ByVal ShortCut As FrmDisplayShortcuts)
        For Each Item As MenuItem In Items
            If Item.MenuItems.Count > 0 Then
                JoinMenuItems(Item.MenuItems, ShortCut)
            ElseIf TypeOf Item Is IsstControls.IsstMenu Then
                ' The lambda casts the sender rather than capturing Item, so each click passes the
                ' MenuName of the item actually clicked to the one shared ShortCut window.
                AddHandler Item.Click, Sub(s As Object, ev As EventArgs) ShortCut.DisplayData(CType(s, IsstControls.IsstMenu).MenuName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks the licence again while the program runs, as the start does (SplashScreen.DIS); a
    ''' machine whose licence no longer validates is sent to the registration screen.
    ''' </summary>
    Private Sub TimerLicChk_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLicChk.Tick
        ' No check is made when the lic setting is "N" or when the splash screen reports that no
        ' licence is required.
        If My.Settings.lic.ToString() = "N" OrElse Not SplashScreen.Chk_License_Reqd() Then Exit Sub
        Dim Webservice As New ELMEVEX.WovenServ.WovenService
        Dim Valid As Boolean
        ' With an internet connection the MAC address is checked by Validate_MAC_AWS, otherwise by
        ' Validate_MAC_MST.
        If Webservice.Check_InternetConn Then Valid = SplashScreen.Validate_MAC_AWS(gblMACAddr) Else Valid = SplashScreen.Validate_MAC_MST(gblMACAddr)
        If Not Valid Then
            ' The timer is stopped first so that further ticks do not open more registration
            ' screens while this one is shown. The main window is then hidden and registration
            ' opens with Tag "New".
            TimerLicChk.Enabled = False
            Me.Hide()
            Dim objNew As New FrmNewRegistration
            objNew.Tag = "New"
            objNew.Show()
        End If
    End Sub

    Private Sub MdiMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
    End Sub

    Private Sub ControlCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlCenterToolStripMenuItem.Click
        ' The parameter screen opens as a new child on each click, without the open-window check
        ' the master screens use.
        Dim objForm As New FormParameter
        objForm.MdiParent = Me
        objForm.tbrGeneral.ImageList = imgIcon
        objForm.Show()
    End Sub

End Class
End Namespace
