' Reads and updates the two e-way bill limit amounts in ELMEVEX_PARAMETERS_MST for the login's
' company and branch. Load and Save both go through Limits, which binds the same four parameters
' to whichever statement it is given. The select therefore also carries the two amounts without
' using them, and the update reads them from the text boxes at the moment of the call. Save
' accepts only positive amounts and closes the form once the update call returns without an
' exception.
Option Strict Off
Option Explicit On
Namespace ELMEVEX
''' <summary>
''' Shows and changes the bill values above which an e-way bill is needed for the current company and branch: within
''' the state (GST) and between states (IGST). execGSTAmountIGSTAmount gives them to the e-way screens.
''' </summary>
Public Class FormGstLimitationForEwayBill

    ''' <summary>Runs StrSql with the company and branch of the login, and the two limits, bound.</summary>
    Private Function Limits(ByVal StrSql As String) As DataSet
        Dim ws As New WovenServ.WovenService
        Dim Param As New List(Of WovenServ.SqlParameter)
        ' All four values go as Double, and Val turns text such as 12.5 into 12.5 and an empty box
        ' into 0.
        For Each Item In {New Object() {"@Company_Id", gblCompDet.CompanyId}, New Object() {"@Branch_ID", gblBranchDet.Branch_Id},
                          New Object() {"@EwayGSTAmount", Val(TextBoxGstValue.Text)}, New Object() {"@EwayIGSTAmount", Val(TextBoxIgstValue.Text)}}
            Dim P As New WovenServ.SqlParameter
            P.ParameterName = Item(0)
            P.DbType = WovenServ.DbType.Double
            P.Value = Item(1)
            Param.Add(P)
        Next
        Return GetDataSet(ws.FillDatasetFromQuery(StrSql, Param.ToArray()).OuterXml, "")
    End Function

    Private Function Validate_ToSave() As Boolean
        ' Zero and empty text are refused as well as negative amounts; the key filter below
        ' already keeps a minus sign out of typing.
        If Val(TextBoxGstValue.Text) <= 0 Then
            MsgBox("Please Enter the GST Value", MsgBoxStyle.Information, Me.Text)
            TextBoxGstValue.Focus()
            Exit Function
        End If
        If Val(TextBoxIgstValue.Text) <= 0 Then
            MsgBox("Please Enter the IGST Value", MsgBoxStyle.Information, Me.Text)
            TextBoxIgstValue.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        If Validate_ToSave() = False Then Exit Sub
        Try
            ' The returned set is not read, so success here means only that the call raised no
            ' exception.
            Limits("update ELMEVEX_PARAMETERS_MST set EwayGSTAmount=@EwayGSTAmount, EwayIGSTAmount=@EwayIGSTAmount where Company_Id=@Company_Id and Branch_ID=@Branch_ID")
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub FormGstLimitationForEwayBill_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet
        Try
            ds = Limits("select EwayGSTAmount, EwayIGSTAmount from ELMEVEX_PARAMETERS_MST where Company_Id=@Company_Id and Branch_ID=@Branch_ID")
            ' The boxes are filled only when exactly one row comes back; otherwise they keep their
            ' previous text.
            If ds.Tables.Count = 1 AndAlso ds.Tables(0).Rows.Count = 1 Then
                ' Passing through Val shows the stored amount as a plain number, so 50000.00
                ' appears as 50000.
                TextBoxGstValue.Text = Val(ds.Tables(0).Rows(0).Item("EwayGSTAmount").ToString)
                TextBoxIgstValue.Text = Val(ds.Tables(0).Rows(0).Item("EwayIGSTAmount").ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ' Digits and one decimal point only; Enter moves on, and from the IGST value saves.
    Private Sub TextBoxGstValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxGstValue.KeyPress, TextBoxIgstValue.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            If sender Is TextBoxGstValue Then TextBoxIgstValue.Focus() Else ButtonSave.PerformClick()
        ElseIf Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not (e.KeyChar = "."c AndAlso Not CType(sender, TextBox).Text.Contains(".")) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FormGstLimitationForEwayBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
