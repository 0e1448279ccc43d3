' Maintains the company master record in a Windows Forms screen. A search through the name box
' fills the fields, and the toolbar switches between adding, editing and deleting. Saving packs
' the fields into a one-row DataSet, which goes to the web service together with the logo and
' banner bytes. TextBoxes() fixes one order of boxes that both the save (through its column list)
' and the search (through its value list) rely on. OpType carries the current mode from the
' toolbar into Save and Company_Help, and Init resets the screen after each load, save, delete or
' cancel.
Imports System.Data.SqlClient
Imports System.Drawing.Image


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCompanyMaster
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailid As System.Windows.Forms.TextBox
    Friend WithEvents LabelEamilId As System.Windows.Forms.Label
    Friend WithEvents txtCINNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTINNo As System.Windows.Forms.Label
    Friend WithEvents LabelAreaCode As System.Windows.Forms.Label
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents txtIECode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCST As System.Windows.Forms.Label
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Friend WithEvents txtGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents LabelTNGST As System.Windows.Forms.Label
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextboxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Friend WithEvents TextBoxZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxWebSit As System.Windows.Forms.TextBox
    Friend WithEvents LabelWebSit As System.Windows.Forms.Label
    Friend WithEvents LabelFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents PictureBoxlogo As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonClearImage As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadImage As System.Windows.Forms.Button
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LinkLabelNotFound As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Textboxbanner As System.Windows.Forms.TextBox
    Friend WithEvents PanelImage As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMailPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkCCRequired As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSLRequired As System.Windows.Forms.CheckBox
    Friend WithEvents txtCCEmailId As System.Windows.Forms.TextBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents txtPanNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPANNo As System.Windows.Forms.Label
    Friend WithEvents lblAccNo As System.Windows.Forms.Label
    Friend WithEvents txtIFSC As System.Windows.Forms.TextBox
    Friend WithEvents lblIFSC As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelZipCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxAreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTPExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPIssueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBanner As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBannerClearImage As System.Windows.Forms.Button
    Friend WithEvents BtnBannerLoadImage As System.Windows.Forms.Button
    Friend WithEvents LabelBannerFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelBannerFileName As System.Windows.Forms.Label
    Friend WithEvents LinkLabelBannerImg As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxBannerlogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtboxdrugno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxAPIpassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelPasswordAPI As System.Windows.Forms.Label
    Friend WithEvents TextBoxAPIusername As System.Windows.Forms.TextBox
    Friend WithEvents labelAPIuser As System.Windows.Forms.Label
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelUdhayamRN As System.Windows.Forms.Label
    Friend WithEvents txtboxUdhayamRegNo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Mode of the screen: "New", "Edit", "Delete", or "" while browsing. Save picks its messages
    ''' by it, and Company_Help refuses to search while it is New or Edit.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Folder of the last picture loaded, offered as the dialog's starting folder next time; empty
    ''' until a load succeeds.
    ''' </summary>
    Dim InitialDir As String
    Dim TempImg As Image
    Dim TempBanImg As Image
    ''' <summary>
    ''' 1 while the last key reached the form with Alt held, 0 otherwise.
    ''' </summary>
    Dim Talt As Integer
    ''' <summary>
    ''' State list read during each save, ordered by name, from which the StateId position is taken.
    ''' </summary>
    Dim StateDS As DataSet

    ''' <summary>
    ''' Resets the screen to its browsing state; run at load, after a successful save or delete, and
    ''' on cancel.
    ''' </summary>
    Private Sub Init()
        ClearText()
        ' The name box stays enabled so a search text can be typed before Enter or F2.
        TextboxName.Enabled = True
        TextboxName.Focus()
    End Sub
    ''' <summary>
    ''' Empties every field, both pictures and both Tags, so a save without a search sends
    ''' Company_Id 0 and Bank_Id 0. The Active box returns to checked, which also makes the next
    ''' search look for active companies.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        For Each Box In TextBoxes()
            Box.Text = ""
        Next
        TextboxName.Tag = "" : txtBank.Tag = ""
        CmbCity.Text = "" : CmbState.Text = "" : CmbCountry.Text = ""
        CheckBoxActive.Checked = True : chkSSLRequired.Checked = False : chkCCRequired.Checked = False
        DTPIssueDate.Value = Today : DTPExpiryDate.Value = Today
        ShowPicture(PictureBoxlogo, LinkLabelNotFound, LabelFileName, LabelFilePath, Nothing)
        ShowPicture(PictureBoxBannerlogo, LinkLabelBannerImg, LabelBannerFileName, LabelBannerFilePath, Nothing)
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    ' The boxes of the screen; the bank and IFSC boxes only show the bank ledger found with the company.
    Private Function TextBoxes() As TextBox()
        ' Order matters: Save writes the first 28 boxes to its 28 column names by position, and
        ' Company_Help fills all 31 from its value list by position. A box inserted here must be
        ' inserted at the same place in both lists.
        Return New TextBox() {TextboxName, TextBoxCode, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, TextBoxAreaCode, TextBoxZipCode, txtStateCode, TextBoxPhone, TextBoxFax, TextBoxEmailid, TextBoxWebSit, txtGSTIN, txtIECode, txtCINNo, TextBoxRemarks, Textboxbanner, txtPrefix, txtSuffix, txtboxdrugno, txtboxUdhayamRegNo, txtPanNo, txtAccNo, txtSMTPServer, txtMailPassword, txtCCEmailId, TextBoxAPIusername, TextBoxAPIpassword, txtBank, txtIFSC, txtSMTPPort}
    End Function
    ''' <summary>
    ''' Sets only the direct children of PanelBody, so a box inside a group follows the group's
    ''' state. The bank and IFSC boxes are made read-only every time, even when the panel is
    ''' enabled, since only the search fills them.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each Ctl As Control In PanelBody.Controls
            Ctl.Enabled = Enable
        Next
        txtBank.ReadOnly = True : txtIFSC.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Each button's Tag selects the action. Edit keeps the name box Tag from the last search, so
    ''' the save carries that company's id, while Add clears it first. Delete goes through Save too,
    ''' so it needs a company name on screen to pass validation.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' Clearing OpType first lets the search run even when Help is pressed in the
                ' middle of adding or editing.
                OpType = "" : Company_Help()
        End Select
    End Sub
    Private Sub FormCompanyMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormCompanyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form whatever else is held.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter moves focus to the next control as Tab would.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' F1 fills positions 3 and 6 so the other keys line up with the button positions. IndexOf
        ' returns the first match, 3, for F1, which is then excluded, so Alt+F1 does nothing. For
        ' example, Alt+S gives index 4 and clicks Buttons(4), but only while that button is
        ' visible. A shortcut therefore cannot run an action the toolbar hides in the current
        ' mode.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextboxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        ' F2 and Enter both search by whatever part of the name has been typed.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub
    ''' <summary>
    ''' Only the company name is required. Leaving by Exit Function returns the Boolean default,
    ''' False, so Save stops before building anything.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            If TextboxName.Enabled Then TextboxName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        ' The DataSet and table carry the same name, and GetXMLDoc turns this set into what the
        ' service receives.
        Dim ds As New DataSet("ELMEVEX_COMPANY_MST")
        Dim dt As New DataTable("ELMEVEX_COMPANY_MST")
        Cursor = Cursors.AppStarting
        ' Ids, the port and the two flags get typed columns; every other column, including Active,
        ' the dates and OpType, is a string.
        With dt
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("Bank_Id", Type.GetType("System.Int64"))
            .Columns.Add("StateId", Type.GetType("System.Int64"))
            .Columns.Add("SMTPPort", Type.GetType("System.Int32"))
            .Columns.Add("SSLRequired", Type.GetType("System.Boolean"))
            .Columns.Add("CCRequired", Type.GetType("System.Boolean"))
            For Each Col As String In Split("Company_Code,Company_Name,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,StateCode,Country,Phone,Fax,EmailId,WebSit,TNGST,CST,TIN_No,Remarks,Banner,Prefix,Suffix,DrugLicense,UdhayamRegNo,PanNo,AccNo,SMTPServer,mailpassword,CCEmailId,E_invoice_username,E_invoice_password,Active,IssueDate,ExpiryDate,OpType", ",")
                .Columns.Add(Col, Type.GetType("System.String"))
            Next
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the name box Tag; a new company goes out with 0.
        dr("Company_Id") = Val(TextboxName.Tag)
        ' The text columns in the order of TextBoxes() (all but the bank, IFSC and port boxes).
        Dim Cols() As String = Split("Company_Name,Company_Code,Contact_Person,Address1,Address2,Area_Code,Zip_Code,StateCode,Phone,Fax,EmailId,WebSit,TNGST,CST,TIN_No,Remarks,Banner,Prefix,Suffix,DrugLicense,UdhayamRegNo,PanNo,AccNo,SMTPServer,mailpassword,CCEmailId,E_invoice_username,E_invoice_password", ",")
        For i As Integer = 0 To Cols.Length - 1
            ' The trimmed text of box i goes to column i. For instance, the seventh box,
            ' TextBoxZipCode, lands in Zip_Code, and txtGSTIN, txtIECode and txtCINNo land in
            ' TNGST, CST and TIN_No.
            dr(Cols(i)) = Trim(TextBoxes()(i).Text)
        Next
        ' Val reads the leading number of the port text, so empty or non-numeric text is saved as
        ' 0.
        dr("SMTPPort") = Val(txtSMTPPort.Text)
        dr("City") = Trim(CmbCity.Text) : dr("State") = Trim(CmbState.Text) : dr("Country") = Trim(CmbCountry.Text)
        ' Bank_Id comes from the search result kept in the bank box Tag; it is 0 when no company
        ' has been loaded.
        dr("Bank_Id") = Val(txtBank.Tag)
        dr("SSLRequired") = chkSSLRequired.Checked : dr("CCRequired") = chkCCRequired.Checked
        ' Both dates travel as text produced by DtToYMD.
        dr("IssueDate") = DtToYMD(DTPIssueDate.Value) : dr("ExpiryDate") = DtToYMD(DTPExpiryDate.Value)
        ' Active travels as "Y" or "N", the same letters the search compares when it sets the
        ' check box.
        dr("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim Ws As New WovenServ.WovenService
        Try
            ' StateId: the state's place in the state list by name (-1: none), which the dispatch details select by it.
            StateDS = GetDataSet(Ws.ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml, "")
            ' The match ignores case. With states A, B and C in name order, a typed "b" gives 1,
            ' and an empty or unknown state gives -1. The row is already in the table, so the
            ' value is set just before GetXMLDoc serializes the set.
            dr("StateId") = Array.FindIndex(StateDS.Tables(0).Select(), Function(r) StrComp(r("StateName"), Trim(CmbState.Text), CompareMethod.Text) = 0)
            ' The logo and banner as loaded from their files or found stored (none when cleared).
            StrRes = Ws.CompanySave(GetXMLDoc(ds), PictureBoxlogo.Tag, PictureBoxBannerlogo.Tag)
            ' An empty reply counts as success: it becomes 1, which both the save and the delete
            ' branches below read as done.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' For add and edit, any non-zero leading number is success. Otherwise a reply containing
        ' 50001 is reported as a duplicate company, and any other text is shown as the error
        ' itself.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Company Already Exists", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
        End If
    End Function
    Private Sub Company_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CompanyType
        Try
            ' The Active box decides the filter: checked searches active companies only, unchecked
            ' inactive ones only, so both kinds are never listed together.
            Ret = clsSearch.ELMEVEX_CompanylogHelp(Trim(TextboxName.Text), IIf(CheckBoxActive.Checked, " And CM.Active ='Y'", " And CM.Active ='N'"))
            If Ret.Ret = True Then
                ' Values follow TextBoxes() position by position, with the last three filling the
                ' bank, IFSC and port boxes; a company code of 0 is shown empty.
                Dim Values() As String = {Ret.Company_Name, IIf(Ret.Company_Code = 0, "", Ret.Company_Code), Ret.Contact_Person, Ret.Address1, Ret.Address2, Ret.Area_Code, Ret.Zip_Code, Ret.StateCode, Ret.Phone, Ret.Fax, Ret.EmailId, Ret.WebSit, Ret.TNGST, Ret.CST, Ret.TIN_No, Ret.Remarks, Ret.Banner, Ret.Prefix, Ret.Suffix, Ret.DrugLicense, Ret.UdhayamRegNo, Ret.PanNo, Ret.AccNo, Ret.SMTPServer, Ret.mailpassword, Ret.CCEmailId, Ret.E_invoice_username, Ret.E_invoice_password, Ret.Bank_Name, Ret.IFSC, Ret.SMTPPort}
                For i As Integer = 0 To Values.Length - 1
                    TextBoxes()(i).Text = Trim(Values(i))
                Next
                ' These Tags carry the ids into a later save; the bank box Tag is the only source
                ' of Bank_Id.
                TextboxName.Tag = Ret.Company_Id : txtBank.Tag = Ret.Bank_ID
                CmbCity.Text = Ret.City : CmbState.Text = Ret.State : CmbCountry.Text = Ret.Country
                CheckBoxActive.Checked = (Ret.Active = "Y")
                ' Only a value reading as 1 checks a flag; anything else, including empty, leaves
                ' it unchecked.
                chkSSLRequired.Checked = (Val(Ret.SSLRequired) = 1) : chkCCRequired.Checked = (Val(Ret.CCRequired) = 1)
                DTPIssueDate.Value = DMYToDate(Ret.IssueDate) : DTPExpiryDate.Value = DMYToDate(Ret.ExpiryDate)
                Dim Ws As New WovenServ.WovenService
                ' Each picture is fetched by company id in its own call. A company with no stored
                ' picture gets Nothing, and the load link shows again.
                ShowPicture(PictureBoxlogo, LinkLabelNotFound, LabelFileName, LabelFilePath, Stored(Ws.CompanyLogoRetrieve(Val(Ret.Company_Id)), "Company_logo"))
                ShowPicture(PictureBoxBannerlogo, LinkLabelBannerImg, LabelBannerFileName, LabelBannerFilePath, Stored(Ws.BannerLogoRetrieve(Val(Ret.Company_Id)), "BannerLogo"))
                ' After a company is found, the fields stay disabled until Edit, and OpType
                ' returns to "" so another Enter or F2 searches again.
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            ' Errors from the search or the picture retrieves are shown without resetting the
            ' screen.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ' The company's picture of a retrieve (Nothing when it has none).
    Private Function Stored(ByVal Ds As DataSet, ByVal Column As String) As Object
        ' A missing set, table or row all mean no picture. The value returned can still be DBNull,
        ' which ShowPicture treats as none.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return Ds.Tables(0).Rows(0)(Column)
    End Function
    ' Shows a picture (none: Nothing) in its box, whose Tag keeps the bytes that the save sends; the link offers a load
    ' while there is none; File: the file it was loaded from, named under the box.
    Private Sub ShowPicture(ByVal Box As PictureBox, ByVal Link As LinkLabel, ByVal FileName As Label, ByVal FilePath As Label, ByVal Bytes As Object, Optional ByVal File As String = "")
        ' DBNull becomes Nothing, so the picture box, its Tag and the save see one kind of empty.
        If IsDBNull(Bytes) Then Bytes = Nothing
        ' The image is decoded from an in-memory stream over the bytes. Bytes that are not a
        ' readable image raise an exception here, which LoadPicture turns into its read message.
        Box.Image = If(Bytes Is Nothing, Nothing, Image.FromStream(New IO.MemoryStream(CType(Bytes, Byte()))))
        Box.Tag = Bytes : Link.Visible = (Bytes Is Nothing)
        ' Without a file name, as for a stored or cleared picture, both labels are emptied.
        FileName.Text = IO.Path.GetFileName(File) : FilePath.Text = File
    End Sub
    ' Load (or the link while there is no picture): a picture file picked through the dialog, shown with its own bytes.
    Private Sub LoadPicture(ByVal Box As PictureBox, ByVal Link As LinkLabel, ByVal FileName As Label, ByVal FilePath As Label)
        ' The last successful folder is offered only while it still exists; before the first load,
        ' the dialog keeps its own default.
        If IO.Directory.Exists(InitialDir) Then OFDImage.InitialDirectory = InitialDir
        OFDImage.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If OFDImage.ShowDialog <> DialogResult.OK Then Exit Sub
        Try
            ShowPicture(Box, Link, FileName, FilePath, IO.File.ReadAllBytes(OFDImage.FileName), OFDImage.FileName)
            ' The folder is remembered only after the file has been read and shown.
            InitialDir = IO.Path.GetDirectoryName(OFDImage.FileName)
        Catch ex As Exception
            MsgBox("Unable to read the file from the specified location", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Sub ButtonLoadImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadImage.Click, LinkLabelNotFound.LinkClicked
        LoadPicture(PictureBoxlogo, LinkLabelNotFound, LabelFileName, LabelFilePath)
    End Sub
    Private Sub ButtonClearImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClearImage.Click
        ' Clearing leaves Nothing in the Tag, so the next save passes Nothing for the logo.
        ShowPicture(PictureBoxlogo, LinkLabelNotFound, LabelFileName, LabelFilePath, Nothing)
    End Sub
    Private Sub BtnBannerLoadImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBannerLoadImage.Click, LinkLabelBannerImg.LinkClicked
        LoadPicture(PictureBoxBannerlogo, LinkLabelBannerImg, LabelBannerFileName, LabelBannerFilePath)
    End Sub
    Private Sub btnBannerClearImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBannerClearImage.Click
        ' Clearing leaves Nothing in the Tag, so the next save passes Nothing for the banner.
        ShowPicture(PictureBoxBannerlogo, LinkLabelBannerImg, LabelBannerFileName, LabelBannerFilePath, Nothing)
    End Sub
    ' The help gives the dates as dd/mm/yyyy text.
    Private Function DMYToDate(ByVal Text As String) As Date
        Dim Value As Date
        ' Day comes first, so "05/03" followed by a year reads as day 5 of month 3. Anything else,
        ' including empty text, yields Today, so a company without dates shows the current day and
        ' would save it.
        If Date.TryParseExact(Trim(Text), "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, Value) Then Return Value
        Return Today
    End Function
    Private Sub FormCompanyMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes through the shared Esc_FormClosing handler with this form and its caption.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
