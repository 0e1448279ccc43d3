' Maintains product bundles: a header with name, date, remarks and a discount, plus product lines
' held in the in-memory Lines table that the grid is bound to. Lines are built one product at a
' time from the product search and ButtonAdd, and Total recomputes total and net whenever the
' lines or the discount change. Save sends header and lines together as a two-table XML dataset,
' while Delete sends only the bundle id. Bundle_Help loads a bundle back by reading its rows from
' the server. OpType, set by the toolbar, picks the save path and blocks searching while it is New
' or Edit.
Namespace ELMEVEX
Public Class FormBundleMst
    ''' <summary>
    ''' Empty while browsing; Save takes the delete path only when it is Delete.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    ' The bundle's products: the grid shows this table.
    Dim Lines As New DataTable("Tbl_Bundle_Dtl")

    Private Sub Init()
        ' ClearText disables the name box, so it is enabled again afterwards.
        ClearText()
        ' The name box stays enabled so a search text can be typed before F2.
        TextBoxBundleName.Enabled = True
        TextBoxBundleName.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxBundleNo.Text = "" : TextBoxBundleNo.Tag = ""
        DateTimePickerBundleDate.Value = Today
        TextBoxBundleName.Text = "" : TextBoxRemarks.Text = ""
        TextBoxProduct.Text = "" : TextBoxProduct.Tag = "" : TextBoxQty.Text = "" : TextBoxRate.Text = ""
        TextBoxDiscount.Text = ""
        ' Clearing the rows also empties the bound grid, and Total then shows 0.00.
        Lines.Rows.Clear()
        Total()
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 is hidden, and the Alt handler fires only visible buttons, so the keyboard
        ' cannot reach it.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each c As Control In New Control() {DateTimePickerBundleDate, TextBoxBundleName, TextBoxRemarks, TextBoxProduct, TextBoxQty, TextBoxRate, ButtonAdd, TextBoxDiscount}
            c.Enabled = Enable
        Next
        ' Rows can be deleted from the grid only while adding or editing.
        DataGridViewProducts.AllowUserToDeleteRows = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears first, so the number Tag is empty and the saved header and lines
                ' carry id 0.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBundleName.Focus()
            Case "Edit"
                ' Edit keeps the loaded Tag id and lines, so Save sends the existing Bundle_Id
                ' with OpType Edit.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBundleName.Focus()
            Case "Delete"
                ' Delete skips validation in Save and needs only the id held in the number Tag.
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
                ' OpType is emptied first because Bundle_Help does nothing while it is New or
                ' Edit.
                OpType = "" : Bundle_Help()
        End Select
    End Sub

    Private Sub FormBundleMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The columns must exist before Init runs, because ClearText calls Total, which computes a
        ' sum over Amount and fails on a table without that column.
        With Lines.Columns
            .Add("Product_Details_Id", Type.GetType("System.Int64"))
            .Add("Product", Type.GetType("System.String"))
            .Add("Qty", Type.GetType("System.Double"))
            .Add("Rate", Type.GetType("System.Double"))
            .Add("Amount", Type.GetType("System.Double"))
        End With
        ' With the grid bound to Lines, a row deleted in the grid is removed from Lines itself.
        DataGridViewProducts.DataSource = Lines
        ' The id column is hidden but kept, since Save copies it into the detail rows.
        DataGridViewProducts.Columns("Product_Details_Id").Visible = False
        DataGridViewProducts.Columns("Product").Width = 250
        Init()
    End Sub
    Private Sub FormBundleMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Keys.F1 fills slots 3 and 6, which are rejected; IndexOf returns 3 for F1, so Alt+F1
        ' fires nothing.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxBundleName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBundleName.KeyDown
        ' Only F2 searches here; Enter is left to the form handler, which turns it into Tab.
        If e.KeyCode = Keys.F2 Then Bundle_Help()
    End Sub
    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' Only products whose Active is Y are offered; the typed text is the search text.
        Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxProduct.Text), " and V.Active='Y'")
        If Ret.Ret = False Then Exit Sub
        ' The product id goes into the Tag, where ButtonAdd checks it.
        TextBoxProduct.Text = Trim(Ret.Product_Details_Description) : TextBoxProduct.Tag = Ret.Product_Details_Id
        TextBoxRate.Text = Ret.Sales_Rate
        ' A quantity already typed is kept; an empty or zero box becomes 1.
        If Val(TextBoxQty.Text) = 0 Then TextBoxQty.Text = 1
    End Sub
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' An empty Tag, or a quantity of 0 or less, blocks the add; a rate of 0 is accepted.
        If Val(TextBoxProduct.Tag) = 0 Or Val(TextBoxQty.Text) <= 0 Then
            MsgBox("Please Select the Product and Enter the Qty", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The amount is fixed when the line is added: quantity 3 at rate 12.5 gives 37.5, and
        ' later edits to the boxes do not change it.
        Lines.Rows.Add(Val(TextBoxProduct.Tag), Trim(TextBoxProduct.Text), Val(TextBoxQty.Text), Val(TextBoxRate.Text), Val(TextBoxQty.Text) * Val(TextBoxRate.Text))
        TextBoxProduct.Text = "" : TextBoxProduct.Tag = "" : TextBoxQty.Text = "" : TextBoxRate.Text = ""
        Total()
        TextBoxProduct.Focus()
    End Sub
    ''' <summary>
    ''' The deleted grid row has already left the bound Lines table, so the totals are recomputed
    ''' from what remains.
    ''' </summary>
    Private Sub DataGridViewProducts_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridViewProducts.UserDeletedRow
        Total()
    End Sub
    Private Sub TextBoxDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDiscount.TextChanged
        ' Net follows the discount as it is typed; text that is not a number reads as 0.
        Total()
    End Sub
    ' Total of the lines, less the discount, gives the net amount.
    Private Sub Total()
        ' Compute returns DBNull on an empty table; appending an empty string and applying Val
        ' turns that into 0, shown as 0.00. Lines of 100 and 30 give 130.00.
        TextBoxTotal.Text = Format(Val(Lines.Compute("sum(Amount)", "") & ""), "#0.00")
        ' A discount of 10 on 130.00 gives 120.00; a discount above the total makes net negative,
        ' which validation rejects.
        TextBoxNet.Text = Format(Val(TextBoxTotal.Text) - Val(TextBoxDiscount.Text), "#0.00")
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Exit Function leaves the result False; only New and Edit reach these checks, since
        ' Delete returns before them.
        If Trim(TextBoxBundleName.Text) = "" Then
            MsgBox("Please Enter the Bundle Name ", MsgBoxStyle.Information, Me.Text)
            TextBoxBundleName.Focus()
            Exit Function
        End If
        If Lines.Rows.Count = 0 Then
            MsgBox("Please Add the Products of the Bundle ", MsgBoxStyle.Information, Me.Text)
            TextBoxProduct.Focus()
            Exit Function
        End If
        ' A net below zero means the discount is larger than the total.
        If Val(TextBoxNet.Text) < 0 Then
            MsgBox("Discount Exceeds the Total Amount ", MsgBoxStyle.Information, Me.Text)
            TextBoxDiscount.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        ' Delete needs only the id, so it returns before validation and before any dataset is
        ' built.
        If OpType = "Delete" Then
            Try
                StrRes = wCode.BundleMstDelete(Val(TextBoxBundleNo.Tag))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try
            ' A positive number means deleted; anything else shows the shared delete message.
            If Val(StrRes) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
            End If
            Exit Function
        End If
        If Validate_ToSave() = False Then Exit Function
        ' Header and lines go out in one dataset as two tables, so the service receives both in a
        ' single call.
        Dim ds As New DataSet("Tbl_Bundle_Hdr")
        Dim dt As New DataTable("Tbl_Bundle_Hdr")
        With dt.Columns
            .Add("Bundle_Id", Type.GetType("System.Int64"))
            .Add("Bundle_No", Type.GetType("System.Int64"))
            ' The date goes out as the string DtToYMD produces, not as a date value.
            .Add("Bundle_Date", Type.GetType("System.String"))
            .Add("BundleName", Type.GetType("System.String"))
            .Add("Remarks", Type.GetType("System.String"))
            .Add("Total_Amount", Type.GetType("System.Double"))
            .Add("Discount_Amount", Type.GetType("System.Double"))
            .Add("Net_Amount", Type.GetType("System.Double"))
            ' Branch_Id comes from the global gblBranchId, not from a field on this form.
            .Add("Branch_Id", Type.GetType("System.Int64"))
            .Add("OpType", Type.GetType("System.String"))
        End With
        ' The id is the search result's, kept in the number box Tag; a new bundle goes out with 0 (the server numbers it).
        dt.Rows.Add(Val(TextBoxBundleNo.Tag), Val(TextBoxBundleNo.Text), DtToYMD(DateTimePickerBundleDate.Value), Trim(TextBoxBundleName.Text), Trim(TextBoxRemarks.Text),
                    Val(TextBoxTotal.Text), Val(TextBoxDiscount.Text), Val(TextBoxNet.Text), gblBranchId, OpType)
        ds.Tables.Add(dt)
        ' The lines go out with the bundle's id (0 for a new one: the server puts the new id in).
        Dim Dtl As New DataTable("Tbl_Bundle_Dtl")
        With Dtl.Columns
            .Add("Bundle_Dtl_Id", Type.GetType("System.Int64"))
            .Add("Bundle_Id", Type.GetType("System.Int64"))
            .Add("Product_Details_Id", Type.GetType("System.Int64"))
            .Add("Qty", Type.GetType("System.Double"))
            .Add("Rate", Type.GetType("System.Double"))
            .Add("Amount", Type.GetType("System.Double"))
        End With
        For Each Line As DataRow In Lines.Rows
            ' Each line goes out with Bundle_Dtl_Id 0 and the copied product id, quantity, rate
            ' and amount; the product text shown in the grid is not sent.
            Dtl.Rows.Add(0, Val(TextBoxBundleNo.Tag), Line("Product_Details_Id"), Line("Qty"), Line("Rate"), Line("Amount"))
        Next
        ds.Tables.Add(Dtl)

        Cursor = Cursors.AppStarting
        Try
            StrRes = wCode.BundleMstSave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The cursor is reset here because Exit Function skips the reset after the Try.
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A reply starting with a nonzero number counts as saved. A text reply reads as 0 and is
        ' checked for 50001 before it is shown as an error; only New and Edit reach here.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Bundle Name Already Exists", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub Bundle_Help()
        ' While adding or editing, F2 must not replace the typed name with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_BundleType
        Try
            ' The search text is always empty; a typed name is used only as an exact BundleName
            ' condition, with single quotes doubled so a name like Kid's Pack stays one string
            ' literal.
            Ret = New clsGblSearch().ELMEVEX_BundleHelp("", IIf(Trim(TextBoxBundleName.Text) = "", "", " and BundleName='" & Replace(Trim(TextBoxBundleName.Text), "'", "''") & "'"))
            If Ret.Ret = False Then Exit Sub
            ' Clearing first empties Lines and disables the fields, so the loaded bundle is shown
            ' read-only and its rows are not mixed with earlier ones.
            ClearText()
            TextBoxBundleNo.Tag = Ret.Bundle_Id : TextBoxBundleNo.Text = Ret.Bundle_No
            ' The date must come back as dd/MM/yyyy; any other form throws and is reported by the
            ' Catch below.
            DateTimePickerBundleDate.Value = Date.ParseExact(Ret.Bundle_Date, "dd/MM/yyyy", Nothing)
            TextBoxBundleName.Text = Ret.BundleName : TextBoxRemarks.Text = Ret.Remarks
            ' The lines and the discount are read from the bundle's rows.
            Dim Found = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select D.Product_Details_Id,P.Product_Details_Description,D.Qty,D.Rate,D.Amount,H.Discount_Amount" & _
                " from Tbl_Bundle_Dtl as D inner join Tbl_Bundle_Hdr as H on H.Bundle_Id=D.Bundle_Id inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id" & _
                " where D.Bundle_Id=" & Val(Ret.Bundle_Id) & " order by D.Bundle_Dtl_Id").OuterXml, "")
            ' Each row carries the header's discount, so setting it on every pass leaves that one
            ' value; a bundle with no rows leaves the discount box empty.
            For Each Row As DataRow In Found.Tables(0).Rows
                Lines.Rows.Add(Val(Row(0)), Trim(Row(1)), Val(Row(2)), Val(Row(3)), Val(Row(4)))
                TextBoxDiscount.Text = Val(Row(5))
            Next
            ' Totals are recomputed from the loaded lines and discount, not taken from the stored
            ' header amounts.
            Total()
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormBundleMst_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close passes its event args to Esc_FormClosing along with the form and its title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
