' Prepares an item details form. Init resets every filter to defaults taken from the global
' company, branch and user settings, and Item_Help lets the user pick one or more products through
' a multi-select search. The shared StrCond field carries extra SQL conditions into that search;
' it is cleared on reset and rebuilt around each search. The chosen product names and ids build up
' in TextBoxItem's Text and Tag as " , "-separated lists.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form

    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents TextBoxCategory As System.Windows.Forms.TextBox
    Friend WithEvents GridLedgerIW As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridStockDtls As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridFastMoving As AxFPSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents GrdItemWiseCusDtls As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' ClearText runs first, so the company Tag it set from gblCompId is then replaced here by
    ''' gblCompDet.CompanyId.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxItem.Focus()

    End Sub
    Private Sub ClearText()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompId)
        TextBoxCategory.Text = ""
        TextBoxCategory.Tag = ""
        TextBoxCustomer.Tag = ""
        TextBoxCustomer.Text = ""
        ComboBoxDateType.SelectedIndex = 0
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Only users flagged "Y" may choose another branch; everyone else is held to their own
        ' branch, shown with a light yellow background.
        If Trim(gblUserDet.Special_User) = "Y" Then
            txtBranchName.Enabled = True
            txtBranchName.BackColor = Color.White
            lblBranchName.Enabled = True
        Else
            txtBranchName.Enabled = False
            txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
            txtBranchName.BackColor = Color.LightYellow
            lblBranchName.Enabled = False
        End If
        TextBoxCusBranch.Text = ""
        TextBoxCusBranch.Tag = ""

    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub
    Private Sub Item_Help()
        Dim Item As New clsGblSearch

        Dim ItemHeads As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
        Dim S As ArrayList = New ArrayList
        Dim ItemName As String = ""
        Try
            ' A zero category Tag means no category filter; otherwise results are limited to that
            ' category.
            If Val(TextBoxCategory.Tag) <> 0 Then
                StrCond = StrCond & " And Category_Id=" & Val(TextBoxCategory.Tag)
            End If
            StrCond = StrCond + " and V.Active = 'Y'"
            ' Once items are chosen, the Text holds a joined name list, so the search runs with a
            ' blank name instead of that text.
            If TextBoxItem.Tag <> "" Then ItemName = "" Else ItemName = Trim(TextBoxItem.Text)

            ItemHeads = Item.ELMEVEX_ProductDetailsMutliHelp(ItemName, StrCond, "COLProduct")

            ' After the search, StrCond keeps only the category condition and drops the
            ' active-only filter until the next search adds it again.
            StrCond = ""
            If Val(TextBoxCategory.Tag) <> 0 Then
                StrCond = StrCond & " And Category_Id=" & Val(TextBoxCategory.Tag)
            End If
            If ItemHeads.Ret = True Then
                For i As Integer = 0 To ItemHeads.Product_Details_Id.Length - 1

                    ' New picks are appended rather than replacing old ones: with an empty Tag and
                    ' ids 5 then 7, the Tag becomes "5" and then "5 , 7".
                    If TextBoxItem.Tag = "" Then
                        TextBoxItem.Text = Trim(ItemHeads.Product_Details_Description(i).ToString)
                        TextBoxItem.Tag = Trim(ItemHeads.Product_Details_Id(i).ToString)
                    Else
                        TextBoxItem.Text = TextBoxItem.Text & " , " & Trim(ItemHeads.Product_Details_Description(i).ToString)
                        TextBoxItem.Tag = TextBoxItem.Tag & " , " & Trim(ItemHeads.Product_Details_Id(i).ToString)
                    End If
                Next

                CategoryList()
            End If
        Catch ex As Exception
            ' Any failure from the search, the loop or CategoryList is shown as a warning instead
            ' of being raised.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
End Namespace
