' Maintains the product master: the user finds a product with the F2 search, adds or edits its
' fields, attaches a picture, and saves, deletes or prints through the WovenService web service.
' OpType holds the current mode ("New", "Edit", "Delete" or empty) and links the toolbar handler,
' Product_Help, Validate_ToSave and Save; Init and ClearText reset it and lock the panel. The
' picture's raw bytes live in PictureBoxlogo.Tag while the box shows only a scaled thumbnail, and
' Save sends those bytes beside a one-row XML data set. HSN codes are suggested as the user types,
' filtered from a distinct list that is fetched once and then cached.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class FormProductDetails
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBoxHsnCode As TextBox
    Public WithEvents Textmrp As TextBox


#Region "The Code to Get the Photo"
#Region "Object Level Variables"

#End Region

#Region "Use a Dialog to Open Any File"
    ''' <summary>
    ''' Shows the open dialog, loads the chosen image into TempImg, shows a thumbnail of it through
    ''' Compress, keeps the file's bytes in the picture box Tag and fills the file labels;
    ''' cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub OpenFile()
        Dim t As String
        Try
            ' When the remembered folder no longer exists, the dialog starts at the root of C:.
            With OFDImage
                If IO.Directory.Exists(InitialDir) Then
                    .InitialDirectory = InitialDir
                Else
                    .InitialDirectory = "C:\"
                End If

                .Filter = "JPEGs|*.jpg|PNGs|*.png"
                .FilterIndex = 3
            End With

            If OFDImage.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim info As New IO.FileInfo(OFDImage.FileName)
                ' Bitmaps are re-saved as JPEG under the common app data folder and loaded back
                ' from there, so TempImg holds the JPEG copy rather than the original bitmap.
                If LCase(Trim(info.Extension)) = ".bmp" Then
                    t = "Unable to read the file from the specified location"
                    ' t is set before each risky step so that the Catch block can report which
                    ' step failed.
                    Dim srcImg As Image = Bitmap.FromFile(OFDImage.FileName)
                    t = "Please make sure that " & Application.CommonAppDataPath & "is accessible"
                    ' The previous TempImg may have been read from TempIMG.jpg, and an image
                    ' loaded with FromFile keeps its file locked, so it is disposed before the
                    ' delete below.
                    If TempImg IsNot Nothing Then TempImg.Dispose()
                    TempImg = Nothing
                    If IO.File.Exists(Application.CommonAppDataPath & "\TempIMG.jpg") Then
                        ' Removes any earlier converted copy before the new one is written.
                        IO.File.Delete(Application.CommonAppDataPath & "\TempIMG.jpg")
                    End If
                    srcImg.Save(Application.CommonAppDataPath & "\TempIMG.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    ' Disposing the source releases its lock on the picked file.
                    srcImg.Dispose()
                    ' TempImg now keeps the converted JPEG locked until the next pick replaces it.
                    TempImg = Bitmap.FromFile(Application.CommonAppDataPath & "\TempIMG.jpg")
                Else
                    t = "Unable to read the file from the specified location"
                    ' The new image is read before the old one is disposed, so a failed read
                    ' leaves the previous TempImg in place.
                    Dim newImg As Image = Bitmap.FromFile(OFDImage.FileName)
                    If TempImg IsNot Nothing Then TempImg.Dispose()
                    TempImg = newImg
                End If
                ' Cleared once the image is loaded, so errors from scaling onward fall through to
                ' ex.Message.
                t = ""
                ' The file's own bytes are what the save sends.
                PictureBoxlogo.Tag = IO.File.ReadAllBytes(OFDImage.FileName)
                Compress(TempImg)
                With PictureBoxlogo
                    ' The thumbnail is already sized to the box, so it is only centred, not
                    ' stretched.
                    .SizeMode = PictureBoxSizeMode.CenterImage
                    .BorderStyle = BorderStyle.Fixed3D
                End With

                ButtonClearImage.Enabled = True
                LabelFileName.Text = info.Name
                LabelFilePath.Text = info.FullName
                LinkLabelNotFound.Visible = False
                ' The next dialog opens in this folder.
                InitialDir = info.DirectoryName
            End If
        Catch ex As Exception
            ' t holds the message for the step in progress, so a failure while reading or
            ' converting shows that text, and any later failure shows the exception's own message.
            If Trim(t).Length > 0 Then
                ' For example, a bitmap that cannot be read shows "Unable to read the file...",
                ' while a failure inside Compress shows the exception text.
                MsgBox(t, vbCritical, Me.Text)
            Else
                MsgBox(ex.Message, vbCritical, Me.Text)
            End If
        End Try
    End Sub
#End Region

#End Region


#Region "To Compress the photo"
    ''' <summary>
    ''' Builds a thumbnail that fits the preview box on its longer side and swaps it in for the
    ''' current one.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)

        Dim ratio As Double
        Dim NewWidth As Integer
        Dim Newheight As Integer
        ' Scales the longer side to the preview box and keeps the aspect ratio. For example,
        ' 800x600 in a 200-wide box gives ratio 1.333 and a height of 150; 600x800 in a 200-high
        ' box gives a width of 150. Square images take the else branch.
        If (img.Width > img.Height) Then
            NewWidth = PictureBoxlogo.Width
            ratio = img.Width / img.Height
            Newheight = CInt(NewWidth / ratio)
        Else
            Newheight = PictureBoxlogo.Height
            ratio = img.Width / img.Height
            NewWidth = CInt(Newheight * ratio)
        End If
        ' The old thumbnail is kept until the new one is assigned, because disposing it while the
        ' box still shows it would leave the box painting a disposed image.
        Dim oldThumb As Image = PictureBoxlogo.Image
        PictureBoxlogo.Image = img.GetThumbnailImage(NewWidth, Newheight, Nothing, IntPtr.Zero)
        If oldThumb IsNot Nothing Then oldThumb.Dispose()
    End Sub
#End Region

    Private Sub ButtonClearImage_Click(sender As Object, e As EventArgs) Handles ButtonClearImage.Click
        Try
            ClearPhoto()
        Catch ex As Exception
            ' Any failure while clearing shows this fixed message instead of the exception text.
            MsgBox("Unable to clear image", vbCritical, Me.Text)
        End Try
    End Sub

#Region "Clear the Photo"
    ''' <summary>
    ''' Removes both the thumbnail and the stored bytes, so the next Save sends no photo and an
    ''' empty ImagePath.
    ''' </summary>
    Private Sub ClearPhoto()
        Dim oldThumb As Image = PictureBoxlogo.Image
        PictureBoxlogo.Image = Nothing : PictureBoxlogo.Tag = Nothing
        If oldThumb IsNot Nothing Then oldThumb.Dispose()
        LabelFileName.Text = ""
        LabelFilePath.Text = ""
        ' With no picture the link offers to load one.
        LinkLabelNotFound.Visible = True
    End Sub
#End Region

    Private Sub LinkLabelNotFound_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelNotFound.LinkClicked
        If ButtonLoadImage.Enabled Then
            Dim args As New System.EventArgs
            ' Only forwards the click while loading is allowed, so the link cannot get round a
            ' disabled button.
            ButtonLoadImage_Click(sender, args)
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub SRin_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PanelBody_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub TextBoxHsnCode_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub Textmrp_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' A new search helper is created for every keystroke; whether the key is accepted depends
        ' only on its CheckNumber result.
        Dim ClsGblSerach As New clsGblSearch
        ' Clears the "0.00" default before the keystroke is checked, so typing replaces it instead
        ' of appending to it.
        If Textmrp.Text = "0.00" Then Textmrp.Text = ""
        ' The keystroke is dropped whenever CheckNumber returns True.
        e.Handled = ClsGblSerach.CheckNumber(Textmrp.Text, 2, e)
    End Sub

    Private Sub TextboxDescription_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Shadows Sub TextBoxHsnCode_TextChanged(sender As Object, e As EventArgs)
        ' An empty box hides the list without filtering; any other text refilters the cached
        ' codes.
        If TextBoxHsnCode.TextLength = 0 Then
            ListBoxSuggestions.Visible = False
        Else
            read1()
        End If
    End Sub

    Private Sub ListBoxSuggestions_SelectedIndexChanged(sender As Object, e As EventArgs)

        ' The picked code fills the box at once, so moving the selection with the arrow keys also
        ' takes the highlighted code.
        GEtdataHSNLIST()

    End Sub

    Private Sub ListBoxSuggestions_KeyDown(sender As Object, e As KeyEventArgs)
        If ListBoxSuggestions.Visible = True Then
            ' Only Enter, Down and Up are handled here, and e.Handled stops the list's own
            ' handling of them; other keys pass through.
            Select Case e.KeyCode
                Case Keys.Enter
                    GEtdataHSNLIST()
                    e.Handled = True
                Case Keys.Down
                    ' Down stops at the last item. From no selection (-1) it moves to the first
                    ' item. Setting SelectedIndex raises SelectedIndexChanged.
                    If Not ListBoxSuggestions.SelectedIndex >= ListBoxSuggestions.Items.Count - 1 Then
                        ListBoxSuggestions.SelectedIndex += 1
                    End If
                    e.Handled = True
                Case Keys.Up
                    ' Up stops at the first item and does nothing when no item is selected.
                    If Not ListBoxSuggestions.SelectedIndex <= 0 Then
                        ListBoxSuggestions.SelectedIndex -= 1
                    End If
                    e.Handled = True
            End Select
        End If
    End Sub


    Private Sub ButtonLoadImage_Click(sender As Object, e As EventArgs) Handles ButtonLoadImage.Click
        OpenFile()
    End Sub

    ''' <summary>
    ''' Lists under the HSN box the HSN codes of the product master that start with the typed text.
    ''' The code list is read once and kept in dataSet.
    ''' </summary>
    Private Sub read1()
        ' A new service proxy is created on each call.
        Dim ws As New WovenServ.WovenService
        Try
            ' The query runs only while dataSet has no tables, so each later keystroke filters the
            ' cached table without going back to the server.
            If dataSet.Tables.Count = 0 Then
                dataSet = GetDataSet(ws.ExecuteQuery("select Distinct PHSNCode from ELMEVEX_Product_Details_MST where isnull(PHSNCode,'') <> '' order by PHSNCode").OuterXml, "")
            End If
            ListBoxSuggestions.Items.Clear()
            ' Doubling apostrophes keeps a typed quote literal inside the Select filter, and the
            ' trailing % makes it a prefix match: typing "84" lists "8415" and "8471" but not
            ' "1084".
            For Each dr As DataRow In dataSet.Tables(0).Select("PHSNCode like '" & Replace(Trim(TextBoxHsnCode.Text), "'", "''") & "%'")
                ListBoxSuggestions.Items.Add(Trim(dr("PHSNCode")))
            Next
            ' The list stays hidden when nothing matches.
            ListBoxSuggestions.Visible = (ListBoxSuggestions.Items.Count > 0)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the picked suggestion into the HSN box and closes the list.
    ''' </summary>
    Private Sub GEtdataHSNLIST()
        ' With no selection (-1, for example just after the items are cleared), the box keeps its
        ' text.
        If ListBoxSuggestions.SelectedIndex < 0 Then Exit Sub
        TextBoxHsnCode.Text = ListBoxSuggestions.SelectedItem.ToString
        ListBoxSuggestions.Visible = False
    End Sub
    ''' <summary>
    ''' Returns the form to browse mode. It runs at load, after Cancel and after each successful
    ''' save or delete.
    ''' </summary>
    Private Sub Init()
        ' ClearText disables every panel control, so the description box can only be re-enabled
        ' after it.
        ClearText()
        ' The description box stays open for a search text while no operation is in progress.
        TextboxDescription.Enabled = True
        TextboxDescription.Focus()
    End Sub
    Private Sub ClearText()
        ' An empty OpType means no operation is in progress, which lets Product_Help run.
        OpType = ""
        ' The Tags hold ids picked by the searches; clearing them makes Save send id 0 for
        ' product, category and brand.
        TextboxDescription.Text = "" : TextboxDescription.Tag = ""
        TextBoxCode.Text = "" : txtItemCode.Text = "" : TextBoxHsnCode.Text = ""
        TextBoxCategory.Text = "" : TextBoxCategory.Tag = "" : TextBoxBrand.Text = "" : TextBoxBrand.Tag = ""
        ComboBoxUOM.SelectedIndex = -1 : ComboBoxS_UOM.SelectedIndex = -1 : CmbGST.SelectedIndex = -1
        ' Each numeric box restarts at "0.00", the value that Textmrp_KeyPress clears on the first
        ' key.
        For Each T As TextBox In {txtCovrtQty, txtCGST, txtSGST, TextBoxPurchaseRate, TextBoxSalesRate, Textmrp, txtProcessRate, TextBoxOpenningBalance, TextBoxPurchaseQty, TextBoxSalesQty, TextBoxQtyonHand}
            T.Text = "0.00"
        Next
        TxtWarrantyYear.Text = "0" : TxtWarrntyMonths.Text = "0"
        CheckBoxActive.Checked = True : CheckBoxSerialNo.Checked = False : CheckGNL.Checked = False : Chkboxservicetype.Checked = False
        ListBoxSuggestions.Visible = False
        ' Clearing the photo here keeps one product's picture bytes from being saved with the next
        ' product.
        ClearPhoto()
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    ''' <summary>
    ''' Sets Enabled on the direct children of PanelBody and on both image buttons. Disabling the
    ''' load button also blocks the "not found" link, which forwards clicks only while that button
    ''' is enabled.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each C As Control In PanelBody.Controls
            C.Enabled = Enable
        Next
        ButtonLoadImage.Enabled = Enable : ButtonClearImage.Enabled = Enable
    End Sub
    ''' <summary>Fills a units or taxes list from its master; the value is the id.</summary>
    Private Sub FillCombo(ByVal Combo As ComboBox, ByVal Sql As String)
        ' When no table comes back the combo is left unbound and stays empty.
        Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery(Sql).OuterXml, "")
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        ' The computed column converts Id to Int64, so SelectedValue is a Long whatever type the
        ' Id column has in the set built from the XML reply.
        ds.Tables(0).Columns.Add("Value", GetType(Long), "Convert(Id, 'System.Int64')")
        Combo.DisplayMember = "Name" : Combo.ValueMember = "Value"
        Combo.DataSource = ds.Tables(0)
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Picks the action from the Tag of the clicked button.
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears the form before enabling it, so the new record starts with id 0 and
                ' empty Tags.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextboxDescription.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and the product id in the description Tag.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextboxDescription.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                ' Delete skips validation (see Validate_ToSave) and sends the loaded id with
                ' OpType "Delete".
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' Product_Help returns at once while OpType is "New" or "Edit", so Help clears the
                ' mode first; the search then runs even in the middle of an edit.
                OpType = "" : Product_Help()
            Case "Print"
                Print()
        End Select
    End Sub
    Private Sub FormProductDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The three fills share one Try, so a failure skips the fills after it, but Init still
            ' runs afterwards.
            FillCombo(ComboBoxUOM, "select UOM_Id as Id,UOM_Description as Name from ELMEVEX_UOM_MST where Active='Y' order by UOM_Description")
            FillCombo(ComboBoxS_UOM, "select UOM_Id as Id,UOM_Description as Name from ELMEVEX_UOM_MST where Active='Y' order by UOM_Description")
            FillCombo(CmbGST, "select Tax_Id as Id,Tax_Description as Name from ELMEVEX_TAX_MST where Active='Y' order by Tax_Percentage")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' The combos are bound before Init, so ClearText's SelectedIndex = -1 resets apply to
        ' filled lists.
        Init()
    End Sub
    Private Sub FormProductDetails_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    Private Sub FormProductDetails_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Closing through Escape still passes through the FormClosing handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormProductDetails_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' A minimized form uses a tool-window border and a restored one the normal sizable border;
        ' a maximized form keeps its current style.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub
    Private Sub TextboxDescription_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextboxDescription.KeyDown
        If e.KeyCode = Keys.F2 Then Product_Help()
    End Sub
    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCategory.KeyDown
        ' Only F2 or Enter opens the category search; the typed text is passed as its starting
        ' filter.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_ProductCategoryType = New clsGblSearch().ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text), " And Active='Y'")
        If Ret.Ret = False Then Exit Sub
        TextBoxCategory.Tag = Ret.Category_Id : TextBoxCategory.Text = Trim(Ret.Category_Description)
        ' The category's HSN code is taken only when the HSN box is empty, so a code the user
        ' typed is kept.
        If Trim(TextBoxHsnCode.Text) = "" Then TextBoxHsnCode.Text = Trim(Ret.HsnCode)
    End Sub
    Private Sub TextBoxBrand_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxBrand.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_Brand = New clsGblSearch().ELMEVEX_BrandHelp(Trim(TextBoxBrand.Text), " And Active='Y'")
        ' In a single-line If both statements after Then are conditional, so Tag and text change
        ' only when a brand was picked.
        If Ret.Ret = True Then TextBoxBrand.Tag = Ret.Brand_Id : TextBoxBrand.Text = Trim(Ret.Brand)
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. On a failure it reports just the first problem,
    ''' focuses that field and falls through to End Function, which returns False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If OpType = "Delete" Then Return True
        If Trim(TextboxDescription.Text) = "" Then
            MsgBox("Please Enter the Product Description", MsgBoxStyle.Information, Me.Text)
            TextboxDescription.Focus()
        ElseIf Val(TextBoxCategory.Tag) = 0 Then
            MsgBox("Please Select the Category", MsgBoxStyle.Information, Me.Text)
            TextBoxCategory.Focus()
        ElseIf ComboBoxUOM.SelectedIndex < 0 Then
            MsgBox("Please Select the UOM", MsgBoxStyle.Information, Me.Text)
            ComboBoxUOM.Focus()
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Builds a one-row table with Int64, Double and String column groups, sends it with the photo
    ''' bytes, and reports the reply according to OpType.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim PsDs As New DataSet("ELMEVEX_Product_Details_MST")
        Dim Dt As New DataTable("ELMEVEX_Product_Details_MST")
        For Each C As String In {"Product_Details_Id", "Product_Details_Code", "Category_Id", "Brand_Id", "UOM_Id", "Snd_UOM", "Tax_Id", "WarrantyYears", "WarrantyMonths", "Created_By", "Modify_By"}
            Dt.Columns.Add(C, Type.GetType("System.Int64"))
        Next
        For Each C As String In {"ConQty", "CGSTPer", "SGSTPer", "Purchase_Rate", "Sales_Rate", "MRP_Rate", "ProcessRate", "Openning_Balance"}
            Dt.Columns.Add(C, Type.GetType("System.Double"))
        Next
        For Each C As String In {"Product_Details_Description", "ItemCode", "PHSNCode", "CheckBoxSerialNo", "CheckGNL", "Servicetype", "ImagePath", "Active", "Created_Date", "Modify_Date", "OpType"}
            Dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        Dim NewRow As DataRow = Dt.NewRow
        ' The id is the description box Tag, filled by a search; a new record sends 0 and the server gives the code.
        NewRow("Product_Details_Id") = Val(TextboxDescription.Tag)
        ' Val keeps the leading number of a text and gives 0 when there is none: "12abc" becomes
        ' 12 and "abc" becomes 0.
        NewRow("Product_Details_Code") = Val(TextBoxCode.Text)
        NewRow("Product_Details_Description") = Trim(TextboxDescription.Text)
        NewRow("ItemCode") = Trim(txtItemCode.Text)
        NewRow("Category_Id") = Val(TextBoxCategory.Tag)
        NewRow("Brand_Id") = Val(TextBoxBrand.Tag)
        NewRow("PHSNCode") = Trim(TextBoxHsnCode.Text)
        NewRow("UOM_Id") = Val(ComboBoxUOM.SelectedValue)
        NewRow("Snd_UOM") = Val(ComboBoxS_UOM.SelectedValue)
        NewRow("ConQty") = Val(txtCovrtQty.Text)
        NewRow("Tax_Id") = Val(CmbGST.SelectedValue)
        NewRow("CGSTPer") = Val(txtCGST.Text)
        NewRow("SGSTPer") = Val(txtSGST.Text)
        NewRow("Purchase_Rate") = Val(TextBoxPurchaseRate.Text)
        NewRow("Sales_Rate") = Val(TextBoxSalesRate.Text)
        NewRow("MRP_Rate") = Val(Textmrp.Text)
        NewRow("ProcessRate") = Val(txtProcessRate.Text)
        NewRow("Openning_Balance") = Val(TextBoxOpenningBalance.Text)
        NewRow("WarrantyYears") = Val(TxtWarrantyYear.Text)
        NewRow("WarrantyMonths") = Val(TxtWarrntyMonths.Text)
        NewRow("CheckBoxSerialNo") = IIf(CheckBoxSerialNo.Checked, "Y", "N")
        NewRow("CheckGNL") = IIf(CheckGNL.Checked, "Y", "N")
        NewRow("Servicetype") = IIf(Chkboxservicetype.Checked, "Y", "N")
        NewRow("ImagePath") = Trim(LabelFilePath.Text)
        NewRow("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        ' Creator and modifier are both set to the current user and today's date, whatever the
        ' operation.
        NewRow("Created_By") = gblUserId
        NewRow("Created_Date") = DtToYMD(Today)
        NewRow("Modify_By") = gblUserId
        NewRow("Modify_Date") = DtToYMD(Today)
        ' The mode travels in the row itself, which is how the service is told to insert, update
        ' or delete.
        NewRow("OpType") = OpType
        Dt.Rows.Add(NewRow)
        PsDs.Tables.Add(Dt)
        Dim StrMessage As String
        Try
            ' The picture as loaded from its file or found stored (none when cleared).
            Dim Photo() As Byte = PictureBoxlogo.Tag
            ' GetXMLDoc turns the data set into XML; the picture bytes go as a separate argument.
            StrMessage = New WovenServ.WovenService().ProductDetailsSave(GetXMLDoc(PsDs), Photo)
            ' An empty reply becomes 1 and so counts as success below.
            If Trim(StrMessage) = "" Then StrMessage = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' After a call failure the form keeps its mode and values, so the user can try again.
            Exit Function
        End Try
        If OpType = "Delete" Then
            ' A positive reply means the row was deleted; any other reply shows the message about
            ' existing transactions.
            If Val(StrMessage) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf Val(StrMessage) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrMessage, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Product Already Exists", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function
    ''' <summary>
    ''' Runs the product search and loads the chosen product into every field, its stored photo
    ''' included, then locks the form in view mode. It does nothing while adding or editing.
    ''' </summary>
    Private Sub Product_Help()
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        ' The Active filter follows the checkbox, so the user clears it to find inactive products;
        ' the CheckGNL condition accepts both Y and N.
        Dim Ret As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp(Trim(TextboxDescription.Text), " And V.Active='" & IIf(CheckBoxActive.Checked, "Y", "N") & "'", " and CheckGNL in ('Y','N')")
        If Ret.Ret = False Then Exit Sub
        TextboxDescription.Tag = Ret.Product_Details_Id : TextboxDescription.Text = Ret.Product_Details_Description
        TextBoxCode.Text = Ret.Product_Details_Code : txtItemCode.Text = Ret.ItemCode : TextBoxHsnCode.Text = Ret.PHsnCode
        TextBoxCategory.Tag = Ret.Category_Id : TextBoxCategory.Text = Ret.Category_Description
        TextBoxBrand.Tag = Ret.Brand_Id : TextBoxBrand.Text = Ret.Brand
        ' These ids select combo items through their Value column.
        ComboBoxUOM.SelectedValue = Ret.UOM_Id : ComboBoxS_UOM.SelectedValue = Ret.Snd_UOM : CmbGST.SelectedValue = Ret.Tax_Id
        ' Amounts are shown with two decimals; 12.5 becomes "12.50".
        txtCovrtQty.Text = Format(Ret.ConQty, "#0.00") : txtCGST.Text = Format(Ret.CGSTPer, "#0.00") : txtSGST.Text = Format(Ret.SGSTPer, "#0.00")
        TextBoxPurchaseRate.Text = Format(Ret.Purchase_Rate, "#0.00") : TextBoxSalesRate.Text = Format(Ret.Sales_Rate, "#0.00") : Textmrp.Text = Format(Ret.mrp, "#0.00")
        txtProcessRate.Text = Format(Ret.ProcessRate, "#0.00") : TextBoxOpenningBalance.Text = Format(Ret.Openning_Balance, "#0.00")
        TextBoxPurchaseQty.Text = Format(Ret.Purchase_Qty, "#0.00") : TextBoxSalesQty.Text = Format(Ret.Sales_Qty, "#0.00") : TextBoxQtyonHand.Text = Format(Ret.Qty_On_Hand, "#0.00")
        TxtWarrantyYear.Text = Ret.WarrantyYears : TxtWarrntyMonths.Text = Ret.WarrantyMonths
        CheckBoxActive.Checked = (Ret.Active = "Y") : CheckBoxSerialNo.Checked = (Ret.CheckBoxSerialNo = "Y")
        CheckGNL.Checked = (Ret.CheckG = "Y") : Chkboxservicetype.Checked = (Ret.Servicetype = "Y")
        ListBoxSuggestions.Visible = False
        ' The stored picture shown again, its bytes kept for the next save.
        ClearPhoto()
        ' The photo is fetched separately by id. Because ClearPhoto ran first, a product without a
        ' stored photo shows the empty box and the load link.
        Dim Stored As DataTable = New WovenServ.WovenService().ReturnDatasetFromQuery("select Photo from ELMEVEX_Product_Details_MST where Product_Details_Id = " & Val(Ret.Product_Details_Id)).Tables(0)
        If Stored.Rows.Count > 0 AndAlso Not IsDBNull(Stored.Rows(0)("Photo")) Then
            PictureBoxlogo.Tag = Stored.Rows(0)("Photo")
            ' The thumbnail is built from the stored bytes, and the same bytes stay in Tag for the
            ' next save.
            Compress(Image.FromStream(New IO.MemoryStream(CType(PictureBoxlogo.Tag, Byte()))))
            LinkLabelNotFound.Visible = False
        End If
        ' The toolbar moves to its edit/delete state while the fields stay locked until Edit is
        ' pressed.
        ToolbarWhenEditOrDelete(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    ''' <summary>Prints the loaded product, or every product when none is loaded, through ProductDetailsMasterPrint.rdlc.</summary>
    Private Sub Print()
        If MsgBox(Global_StrPrintMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
        ' The condition text is " and Product_Details_Id = 12" when product 12 is loaded, and
        ' empty when no product is loaded.
        Dim prmT As New WovenServ.SqlParameter With {.ParameterName = "@STRCOND", .DbType = WovenServ.DbType.String,
            .Value = IIf(Val(TextboxDescription.Tag) <> 0, " and Product_Details_Id = " & Val(TextboxDescription.Tag), "")}
        Dim DS As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_PRODUCTDETAILS_MASTER_RDLCPRINT", {prmT}).OuterXml, "")
        ' The message appears only when no table comes back; an empty table still opens the
        ' report.
        If DS Is Nothing OrElse DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Sub
        End If
        Dim rptcname As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyName"}
        rptcname.Values.Add(gblCompDet.Company)
        Dim rptcaddress As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyAddress"}
        ' The three address lines are joined with commas into one parameter value.
        rptcaddress.Values.Add(gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3)
        Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {rptcname, rptcaddress}
        Dim frm As New frmRDLCReportViewer
        frm.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\ProductDetailsMasterPrint.rdlc"
        ' The data source name must match the dataset name defined in the report file, or the
        ' report will not bind.
        frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProductDetailsMasterPrint_USP_PRODUCTDETAILS_MASTER_RDLCPRINT", DS.Tables(0)))
        frm.ReportViewer1.LocalReport.SetParameters(listParam)
        frm.ShowInTaskbar = True
        frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm.ReportViewer1.RefreshReport()
        ' The viewer opens modeless, so this form stays usable while the report is shown.
        frm.Show()
    End Sub
End Class
End Namespace
