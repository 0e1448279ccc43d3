' Keeps one minimum order quantity per product for the logged-in branch. The category and product
' helps store their ids in the text boxes' Tag, and MOQ_Help loads a stored entry with its id in
' the MOQ box Tag. Save builds a one-row ELMEVEX_MOQ_Header_MST table from those Tags, the
' quantity and OpType, sends it to MOQSave and reads the reply according to the operation. A
' successful save or delete, or a confirmed cancel, goes back through Init, which clears OpType
' and the ids.
Namespace ELMEVEX
Public Class FormMOQ
    ''' <summary>
    ''' Set by Add, Edit and Delete and read by Save to choose validation and the meaning of the
    ''' reply; ClearText and the Help button reset it to empty.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    ''' <summary>
    ''' 1 while Alt was held on the last key press, 0 otherwise.
    ''' </summary>
    Dim Talt As Integer

    Private Sub Init()
        ClearText()
        ' The product box stays enabled so a product can be chosen before a search.
        TextBoxProduct.Enabled = True
        TextBoxProduct.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        ' Each id lives in a Tag and is cleared with the text, so Save sends 0 for anything not
        ' chosen again.
        TextBoxCategory.Text = "" : TextBoxCategory.Tag = ""
        TextBoxProduct.Text = "" : TextBoxProduct.Tag = ""
        TextBoxMOQ.Text = "" : TextBoxMOQ.Tag = ""
        ' A minimum order quantity is kept per branch and product: the logged-in branch's.
        LabelBranch.Text = Trim(gblBranchDet.Branch_Name) : LabelBranch.Tag = gblBranchId
        ToolbarWhenLoad(tbrGeneral)
        ' The button at position 9 is hidden in every toolbar state this form sets, and the Alt
        ' map below has no key for it.
        tbrGeneral.Buttons(9).Visible = False
        ' All three boxes are disabled here, and Init re-enables the product box afterwards.
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxCategory.Enabled = Enable
        TextBoxProduct.Enabled = Enable
        TextBoxMOQ.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' Add clears the screen first, so the MOQ box Tag is empty and Save sends MOQ_Id
                ' 0.
                TextBoxCategory.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                ' Edit keeps the loaded ids and starts on the quantity, though category and
                ' product are unlocked too.
                TextBoxMOQ.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Delete sends the loaded MOQ_Id without validating.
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
                ' OpType is cleared before the search, so no pending operation carries into a
                ' loaded entry.
                OpType = "" : MOQ_Help()
        End Select
    End Sub

    Private Sub FormMOQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormMOQ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter moves to the next control as Tab would.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' F1 fills positions 3 and 6 only to line up the others; IndexOf matches it at 3, which is
        ' excluded, so F1 presses nothing.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        Dim Ret = New clsGblSearch().ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text))
        If Ret.Ret = False Then Exit Sub
        TextBoxCategory.Text = Trim(Ret.Category_Description) : TextBoxCategory.Tag = Ret.Category_Id
        ' A newly chosen category drops the product, which may belong to another category.
        TextBoxProduct.Text = "" : TextBoxProduct.Tag = ""
    End Sub
    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' The products of the chosen category, if one is chosen; the product brings its category.
        Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxProduct.Text), IIf(Val(TextBoxCategory.Tag) = 0, "", " and Category_Id=" & Val(TextBoxCategory.Tag)))
        If Ret.Ret = False Then Exit Sub
        TextBoxProduct.Text = Trim(Ret.Product_Details_Description) : TextBoxProduct.Tag = Ret.Product_Details_Id
        ' Picking a product also sets its category, so a product found without a filter still
        ' saves with both ids.
        TextBoxCategory.Text = Trim(Ret.Category_Description) : TextBoxCategory.Tag = Ret.Category_Id
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' An id of 0 means no product was picked through the help; typed text alone does not
        ' count.
        If Val(TextBoxProduct.Tag) = 0 Then
            MsgBox("Please Select the Product ", MsgBoxStyle.Information, Me.Text)
            If TextBoxProduct.Enabled Then TextBoxProduct.Focus()
            ' Exit Function leaves the result at its default, False.
            Exit Function
        End If
        ' The quantity must be a number above zero; text that Val reads as 0, or a negative
        ' number, fails.
        If Val(TextBoxMOQ.Text) <= 0 Then
            MsgBox("Please Enter the MOQ ", MsgBoxStyle.Information, Me.Text)
            If TextBoxMOQ.Enabled Then TextBoxMOQ.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        ' Delete bypasses validation and only needs the MOQ_Id held in the Tag.
        If OpType <> "Delete" AndAlso Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_MOQ_Header_MST")
        Dim dt As New DataTable("ELMEVEX_MOQ_Header_MST")
        ' The busy cursor stays until the service call ends; both the failure path and the normal
        ' path set it back to Default.
        Cursor = Cursors.AppStarting
        With dt
            .Columns.Add("MOQ_Id", Type.GetType("System.Int64"))
            .Columns.Add("Branch_Id", Type.GetType("System.Int64"))
            .Columns.Add("Category", Type.GetType("System.Int64"))
            .Columns.Add("Product", Type.GetType("System.Int64"))
            .Columns.Add("MOQ", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the MOQ box Tag; a new MOQ goes out with 0.
        dr("MOQ_Id") = Val(TextBoxMOQ.Tag)
        dr("Branch_Id") = Val(LabelBranch.Tag)
        dr("Category") = Val(TextBoxCategory.Tag)
        dr("Product") = Val(TextBoxProduct.Tag)
        dr("MOQ") = Val(TextBoxMOQ.Text)
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.MOQSave(GetXMLDoc(ds))
            ' An empty reply becomes 1, so it counts as success for both a save and a delete
            ' below.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' For New or Edit, a nonzero number means saved, a reply containing 50001 means an entry
        ' already exists for the product, and any other reply is shown as it came. For Delete, a
        ' positive number means deleted, and any other reply is answered with
        ' Global_Delete_Transaction_Found_Message.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("MOQ Already Exists For This Product", MsgBoxStyle.Information, Me.Text)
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

    Private Sub MOQ_Help()
        ' The branch's MOQs; with a product chosen, that product's.
        Dim Ret As clsGblSearch.ELMEVEX_MOQNewType
        Try
            ' The product filter is added only when a product is chosen, so an empty screen
            ' searches every MOQ of the branch.
            Ret = New clsGblSearch().ELMEVEX_MOQHelp("", " And TM.Branch_Id=" & Val(gblBranchId) & IIf(Val(TextBoxProduct.Tag) = 0, "", " And TM.Product=" & Val(TextBoxProduct.Tag)))
            If Ret.Ret = True Then
                ' The help gives the id and branch; the product, its category and the MOQ are read from the found row.
                Dim Row = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select TM.Category,TM.Product,TM.MOQ,isnull(C.Category_Description,'') as Category_Description,P.Product_Details_Description" & _
                    " from ELMEVEX_MOQ_Header_MST as TM inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=TM.Product" & _
                    " left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id=TM.Category where TM.MOQ_Id=" & Val(Ret.MOQ_Id)).OuterXml, "").Tables(0).Rows(0)
                ' If the query finds no row, Rows(0) throws, the Catch shows the message and the
                ' screen keeps its earlier values. The category is outer-joined, so a missing
                ' category shows as empty text.
                Ret.Category = Val(Row("Category")) : Ret.Product = Val(Row("Product")) : Ret.MOQ = Val(Row("MOQ"))
                TextBoxMOQ.Tag = Ret.MOQ_Id : TextBoxMOQ.Text = Ret.MOQ
                TextBoxCategory.Tag = Ret.Category : TextBoxCategory.Text = Trim(Row("Category_Description"))
                TextBoxProduct.Tag = Ret.Product : TextBoxProduct.Text = Trim(Row("Product_Details_Description"))
                ' The branch is taken from the help's result, not from the logged-in branch.
                LabelBranch.Text = Trim(Ret.Branch_Name) : LabelBranch.Tag = Ret.Branch_Id
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                ' The found entry is shown locked, ready for Edit or Delete.
                Enable_Disable_Controls(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormMOQ_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
