' Records the transport details of a sales bill's e-way bill. The bill is picked through the e-way
' help, either by the number typed in or, when the form is opened from the e-way bill screen, by
' its id as soon as the form loads. The help fills the fields with whatever details are already
' stored for the bill. Save checks the fields for the chosen transport mode, sends nine named
' parameters to USP_SalesBill_Ewaybill_Update, and treats an empty result as "bill not found".
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
''' <summary>
''' Update Ewaybill Details: the transport details of a sales bill's e-way bill (transporter, mode, distance, document,
''' vehicle), found by the e-way help and stored in its EwbDtls row, which the e-way bill request reads.
''' Tag "UpdateEwb" (menu): the bill is picked by the help. Tag "FormEwayBillDetails" (the e-way bill screen, for a bill
''' without a distance): the bill Eid is loaded, and the form closes once saved.
''' </summary>
Public Class FormEwayBillDetails

    Private Sub FormEwayBillDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
        ' Passing a condition replaces the default filter in Bill_Help. Val returns 0 when Eid is
        ' blank.
        If Me.Tag = "FormEwayBillDetails" Then Bill_Help(" and SB.Sales_Bill_Id = " & Val(Eid))
    End Sub

    Private Sub ClearText()
        TextBoxBillNo.Text = "" : TextBoxBillNo.Tag = "" : TextBoxCustomer.Text = ""
        txtboxtransid.Text = "" : txtboxtransname.Text = "" : txtboxdistance.Text = ""
        txtboxdocno.Text = "" : txtboxvehicleno.Text = ""
        ' Both lists return to their first entry. For vehicle type, that first entry counts as
        ' "not chosen".
        txtboxtransmode.SelectedIndex = 0 : txtboxvehicletype.SelectedIndex = 0
        Dtptrans.Value = Today
    End Sub

    ' The company's sales bills not yet e-way billed (all of them for the bill the e-way bill screen names).
    Private Sub Bill_Help(Optional ByVal StrCond As String = "")
        Dim objcommon As New clsGblSearch
        Dim RH As clsGblSearch.ELMEVEX_EwaybillDetails
        Try
            ' The isnull calls treat a null status as 'N', so bills with no status still appear.
            If StrCond = "" Then StrCond = " and isnull(SB.E_WaybillStatus,'N') <> 'Y' and isnull(SB.Cancellation,'N') <> 'Y'"
            ' Only invoice-type entries of the current company are searched, using the typed bill
            ' number as the search text.
            RH = objcommon.ELMEVEX_Sales_Eway(Trim(TextBoxBillNo.Text), " and SE.InvType = 'INV' and SB.Company_Id = " & Val(gblCompId) & StrCond)
            If RH.Ret = False Then Exit Sub
            TextBoxBillNo.Tag = RH.SalesBillId
            TextBoxBillNo.Text = RH.Sales_Bill_No
            TextBoxCustomer.Text = RH.Customer_Name
            txtboxtransid.Text = RH.TransId
            txtboxtransname.Text = RH.TransName
            ' The mode is stored as its list index, as text, and Val turns it back into that
            ' index; for example "1" selects the second entry.
            txtboxtransmode.SelectedIndex = Val(RH.TransMode)
            ' A stored distance of zero is shown blank, so validation asks for it.
            txtboxdistance.Text = IIf(Val(RH.Distance) = 0, "", Val(RH.Distance))
            txtboxdocno.Text = RH.TransDocNo
            ' A missing or unreadable document date falls back to today.
            Dtptrans.Value = IIf(IsDate(RH.TransDocDt), RH.TransDocDt, Today)
            txtboxvehicleno.Text = RH.VehNo
            ' Save stores only the vehicle type's first letter, and FindString matches that letter
            ' against the start of each item. When nothing matches, FindString returns -1, which
            ' Max raises to 0, the "not chosen" entry.
            txtboxvehicletype.SelectedIndex = Math.Max(0, txtboxvehicletype.FindString(RH.VehType))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub TextBoxBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBillNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Bill_Help()
    End Sub

    Private Sub LabelBillNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBillNo.Click
        Bill_Help()
    End Sub

    ' The checks the sales bill makes on its e-way details, by transport mode.
    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxBillNo.Tag) = 0 Then
            MsgBox("Please Select the Bill No", MsgBoxStyle.Information, Me.Text)
            TextBoxBillNo.Focus()
            Exit Function
        End If
        ' Both a blank distance and a zero distance are rejected.
        If txtboxdistance.Text = "" Or Val(txtboxdistance.Text) = 0 Then
            MsgBox("Please Enter the Distance for E way bill", MsgBoxStyle.Information, Me.Text)
            txtboxdistance.Focus()
            Exit Function
        End If
        ' Transport modes beyond index 2 only get the checks that apply to every mode.
        If txtboxtransmode.SelectedIndex = 0 Then
            If txtboxtransid.Text = "" Then
                MsgBox("Please Enter the trans_id for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxtransid.Focus()
                Exit Function
            End If
        ElseIf txtboxtransmode.SelectedIndex = 1 Then ' Road
            If txtboxvehicleno.Text = "" Then
                MsgBox("Please Enter the Vehicle No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicleno.Focus()
                Exit Function
            End If
            If txtboxvehicletype.SelectedIndex = 0 Then
                MsgBox("Please select the Vehicle type for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxvehicletype.Focus()
                Exit Function
            End If
        ElseIf txtboxtransmode.SelectedIndex = 2 Then
            If txtboxdocno.Text = "" Then
                MsgBox("Please Enter the Doc No for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxdocno.Focus()
                Exit Function
            End If
            If txtboxtransname.Text = "" Then
                MsgBox("Please Enter the trans_Name for E way bill", MsgBoxStyle.Information, Me.Text)
                txtboxtransname.Focus()
                Exit Function
            End If
        End If
        ' Only the date part is compared, so a time later today still passes.
        If Dtptrans.Value.Date > Today Then
            MsgBox("Future Trans Doc Date Not Allowed", MsgBoxStyle.Information, Me.Text)
            Dtptrans.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Validate_ToSave() = False Then Exit Sub
        Dim FHC As New WovenServ.WovenService
        Dim Param As New List(Of WovenServ.SqlParameter)
        Dim DS As DataSet
        ' Each pair holds a parameter name and its value.
        For Each Item As Object() In {New Object() {"@Sales_Bill_Id", Val(TextBoxBillNo.Tag)}, New Object() {"@TransId", Trim(txtboxtransid.Text)},
                                      New Object() {"@TransName", Trim(txtboxtransname.Text)}, New Object() {"@TransMode", CStr(txtboxtransmode.SelectedIndex)},
                                      New Object() {"@Distance", Val(txtboxdistance.Text)}, New Object() {"@TransDocNo", Trim(txtboxdocno.Text)},
                                      New Object() {"@TransDocDt", DtToYMD(Dtptrans.Value)}, New Object() {"@VehNo", Trim(txtboxvehicleno.Text)},
                                      New Object() {"@VehType", IIf(txtboxvehicletype.SelectedIndex > 0, Strings.Left(txtboxvehicletype.Text, 1), "")}}
            Dim P As New WovenServ.SqlParameter
            P.ParameterName = Item(0)
            ' Text values are sent as String and everything else as Double. The bill id and the
            ' distance come from Val, so they are Double, while the mode is sent as text.
            P.DbType = IIf(TypeOf Item(1) Is String, WovenServ.DbType.String, WovenServ.DbType.Double)
            P.Value = Item(1)
            Param.Add(P)
        Next
        Try
            DS = GetDataSet(FHC.FillDatasetFromProcedure("USP_SalesBill_Ewaybill_Update", Param.ToArray()).OuterXml, "")
            ' An empty result means the procedure found no bill to update.
            If DS.Tables.Count = 0 OrElse DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Bill Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ' Opened from the e-way bill screen, the form closes after saving. Opened from the
            ' menu, it clears itself for the next bill.
            If Me.Tag = "FormEwayBillDetails" Then Me.Close() Else ClearText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        ClearText()
    End Sub

    Private Sub FormEwayBillDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
