' Checks the parameter form before saving and loads the company chosen on it. The company textbox
' holds two things at once: its Text is the company name and its Tag is the company id.
' Company_Help fills both from a search, and Company_Retrieve fills both from a database query by
' id. Validate_ToSave treats a zero Tag as "no company selected". Several ledger checks apply only
' when the branch Tag holds a nonzero id.
Namespace ELMEVEX
Partial Public Class FormParameter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in order, and only the first failure is reported. On a failure it shows a
    ''' message, focuses the offending control and leaves through Exit Function, so the function
    ''' returns its default False. It returns True only when every check passes.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean

        If Trim(TextboxCompanyName.Text) = "" Then
            MsgBox("Please Select the Company Name", MsgBoxStyle.Critical, Me.Text)
            TextboxCompanyName.Focus()
            Exit Function
        End If

        ' Typing a name without picking one leaves Tag unset, so Val gives 0 and this check fails.
        If Val(TextboxCompanyName.Tag) = 0 Then
            MsgBox("Please Select Company", MsgBoxStyle.Critical, Me.Text)
            TextboxCompanyName.Focus()
            Exit Function
        End If
        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(TextboxCompanyName.Tag) = 0 Then
                MsgBox("Please Select Company", MsgBoxStyle.Critical, Me.Text)
                TextboxCompanyName.Focus()
                Exit Function
            End If

        End If
        ' When a branch is selected, each ledger textbox must carry a nonzero id in its Tag, not
        ' just text.
        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(txtSalesLedger.Tag) = 0 Then
                MsgBox("Please Select Sales", MsgBoxStyle.Critical, Me.Text)
                txtSalesLedger.Focus()
                Exit Function
            End If
        End If
        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(txtPurchaseLedger.Tag) = 0 Then
                MsgBox("Please Select Purchase", MsgBoxStyle.Critical, Me.Text)
                txtPurchaseLedger.Focus()
                Exit Function
            End If
        End If
        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(txtRounoffLedger.Tag) = 0 Then
                MsgBox("Please Select Round Off", MsgBoxStyle.Critical, Me.Text)
                txtRounoffLedger.Focus()
                Exit Function
            End If
        End If

        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(txtpurchasediscountledger.Tag) = 0 Then
                MsgBox("Please Select Purchase disount Ledger", MsgBoxStyle.Critical, Me.Text)
                txtpurchasediscountledger.Focus()
                Exit Function
            End If
        End If

        If Val(TextBoxbranch.Tag) <> 0 Then
            If Val(txtsalesdiscountledger.Tag) = 0 Then
                MsgBox("Please Select Sales disount Ledger", MsgBoxStyle.Critical, Me.Text)
                txtsalesdiscountledger.Focus()
                Exit Function
            End If
        End If


        If rbVouchNoComp.Checked = False And rbVouchNoBranch.Checked = False Then
            MsgBox("Please Select Voucher no against company or voucher no against Branch ", MsgBoxStyle.Critical, Me.Text)
            ' Switches to the tab at index 1 so the voucher-numbering group is visible before it
            ' takes focus.
            TabControl1.SelectedIndex = 1
            GroupBox16.Focus()
            Exit Function

        End If

        If Val(TextBoxinvoicecopies.Text) >= " 5 " Then
            MsgBox("Please Enter No.of Copies  Upto 4", MsgBoxStyle.Information, Me.Text)
            TextBoxinvoicecopies.Focus()
            Exit Function
        End If
        If ChkCusUpdate.Checked = True Then
            ' The days value matters only when auto update is ticked. An empty box or "0" both
            ' give Val 0 and are rejected.
            If Val(txtColdCallCusAutoStatusUpdateDays.Text) = 0 Then
                MsgBox("Please Enter Cold Call Customer's Auto Status Update Days", MsgBoxStyle.Information, Me.Text)
                txtColdCallCusAutoStatusUpdateDays.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function

    Public Function Company_Help(Optional ByVal co As String = "") As Boolean
        Dim pBranchIDs As String
        pBranchIDs = ""
        Dim Gblsearch As New clsGblSearch
        Dim Text As String = Trim(TextboxCompanyName.Text)
        Dim Gcoretype As New clsGblSearch.ELMEVEX_CompanyType

        ' The trimmed current text is the search term, and the branch list is empty. On success,
        ' both the name and the id are copied into the textbox.
        Gcoretype = Gblsearch.ELMEVEX_CompanyHelp(Text, pBranchIDs)
        If Gcoretype.Ret = True Then
            TextboxCompanyName.Text = Gcoretype.Company_Name
            TextboxCompanyName.Tag = Gcoretype.Company_Id

            ' When Ret is False, nothing is assigned, so the function returns False and the
            ' textbox stays as it was.
            Company_Help = True
        Else

        End If
    End Function

    Private Sub Company_Retrieve(ByVal Company_Id As Integer)

        Dim WovenServ As New ELMEVEX.WovenServ.WovenService
        Dim Str As String
        Dim SvString As String


        ' Company_Id is an Integer, so the concatenation always yields a numeric literal in the
        ' query.
        Str = " select Company_Id,Company_Name  from ELMEVEX_COMPANY_MST where 1=1 and Company_Id = " & Company_Id

        Try

            SvString = WovenServ.ExecuteQuery(Str).OuterXml

            ' The XML returned by the service becomes a DataSet. Only the first row of its first
            ' table is used.
            Dim ds As DataSet = modCommon.GetDataSet(SvString, "")

            If ds.Tables(0).Rows.Count <> 0 Then

                TextboxCompanyName.Tag = Val(ds.Tables(0).Rows(0).Item("Company_Id"))
                TextboxCompanyName.Text = Trim(ds.Tables(0).Rows(0).Item("Company_Name"))

            Else

                ' If no company matches the id, the textbox is left unchanged.
                Exit Sub
            End If


        Catch ex As Exception
            ' Any failure from the query or the parsing is shown in a message box and is not
            ' rethrown.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


End Class
End Namespace
