' The chosen bill's id lives in the bill number box's Tag, and that Tag links the search to the
' save. Bill_Help sets the Tag and fills the customer, the e-way bill number and both dates from
' the help's result. Validate_ToSave refuses to save while the Tag reads as zero, and Save packs
' the boxes into a one-row table that goes to the web service as XML. ClearText empties the Tag
' and every box on load, on Mode and after a successful save, so each later save needs a fresh
' search.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
''' <summary>
''' Update E Way Bill Response: stores the e-way bill number, date and validity the portal gave for a sales bill (when its
''' answer was not stored), through UpdateEwayBillResponse into the bill's TBL_SALES_E_Invoice_E_WAY row. The bill is found
''' by the e-way bill response help (Search, or F2/Enter in the bill number); dates go as yyyymmdd.
''' </summary>
Public Class FormUpdateEwaybillResponse

    Private Sub FormUpdateEwaybillResponse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
    End Sub

    Private Sub ClearText()
        ' Setting the Tag to "" makes Val read it as 0, so Validate_ToSave blocks any save until a
        ' bill is picked again.
        TextBoxBillNo.Text = "" : TextBoxBillNo.Tag = "" : TextBoxCustomer.Text = "" : TextBoxEwbNo.Text = ""
        DateTimePickerEwbDt.Value = Today : DateTimePickerEwbValidTill.Value = Today
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The match is on the button's Tag text; a button whose Tag is none of these four does
        ' nothing.
        Select Case e.Button.Tag
            Case "Help"
                Bill_Help()
            Case "Save"
                Save()
            Case "Mode"
                ClearText()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ' A stored date (yyyymmdd, or a date text) as a date; today when there is none.
    Private Function StoredDate(ByVal Text As String) As Date
        ' An eight-digit text is split into its first four, next two and last two digits, which
        ' DateSerial takes as year, month and day.
        If Len(Trim(Text)) = 8 AndAlso IsNumeric(Text) Then Return DateSerial(Mid(Text, 1, 4), Mid(Text, 5, 2), Mid(Text, 7, 2))
        ' A text that is neither eight digits nor a readable date falls through to today; an empty
        ' one does too.
        If IsDate(Text) Then Return CDate(Text)
        Return Today
    End Function

    Private Sub Bill_Help()
        Dim objcommon As New clsGblSearch
        Dim RH As clsGblSearch.ELMEVEX_UpdateEwaybillResponse
        Try
            ' The help searches on the trimmed bill number. It offers only bills of the logged-in
            ' company that are type 'INV' and not cancelled, which is the same InvType that Save
            ' writes.
            RH = objcommon.ELMEVEX_Update_Ewaybill_Response_Help(Trim(TextBoxBillNo.Text), " and SBH.Company_Id = " & Val(gblCompId) & " and InvType = 'INV' and isnull(SBH.Cancellation,'N') <> 'Y'")
            ' When the help returns no choice, every box keeps what it already held.
            If RH.Ret = False Then Exit Sub
            TextBoxBillNo.Tag = RH.Sales_Bill_Id
            TextBoxBillNo.Text = RH.Sales_Bill_No
            TextBoxCustomer.Text = RH.Customer_Name
            TextBoxEwbNo.Text = RH.EwbNo
            ' Both stored dates go through StoredDate, so a bill with no stored answer shows today
            ' in each picker.
            DateTimePickerEwbDt.Value = StoredDate(RH.EwbDt)
            DateTimePickerEwbValidTill.Value = StoredDate(RH.EwbValidTill)
        Catch ex As Exception
            ' An error in the help only shows a message; any boxes filled before the error keep
            ' their new values.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub TextBoxBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBillNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Bill_Help()
    End Sub

    ''' <summary>
    ''' The result stays False whenever a check fails, because Exit Function leaves without setting
    ''' it. The checks run in order, and only the first one that fails is reported and given focus.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxBillNo.Tag) = 0 Then
            MsgBox("Please Select the Bill No", MsgBoxStyle.Information, Me.Text)
            TextBoxBillNo.Focus()
            Exit Function
        End If
        ' The trimmed number must be exactly 12 characters and numeric: an 11-digit number fails
        ' on length, and 12 characters with a letter fail IsNumeric.
        If Len(Trim(TextBoxEwbNo.Text)) <> 12 Or Not IsNumeric(Trim(TextBoxEwbNo.Text)) Then
            MsgBox("Please Enter the 12 digit Eway Bill No", MsgBoxStyle.Information, Me.Text)
            TextBoxEwbNo.Focus()
            Exit Function
        End If
        ' Only the date parts are compared, so a Valid Till on the same day as the e-way bill date
        ' passes.
        If DateTimePickerEwbValidTill.Value.Date < DateTimePickerEwbDt.Value.Date Then
            MsgBox("Valid Till Date should not be before the Eway Bill Date", MsgBoxStyle.Information, Me.Text)
            DateTimePickerEwbValidTill.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub Save()
        If Validate_ToSave() = False Then Exit Sub
        Dim objDs As New DataSet
        Dim dt As New DataTable("TBL_SALES_E_Invoice_E_WAY")
        With dt
            .Columns.Add("SalesBillId", System.Type.GetType("System.Int64"))
            .Columns.Add("InvType", System.Type.GetType("System.String"))
            .Columns.Add("EwbNo", System.Type.GetType("System.String"))
            .Columns.Add("EwbDt", System.Type.GetType("System.String"))
            .Columns.Add("EwbValidTill", System.Type.GetType("System.String"))
            .Columns.Add("Company_Id", System.Type.GetType("System.Int64"))
            .Columns.Add("EwbCreatedBy", System.Type.GetType("System.Int64"))
            .Columns.Add("EwayCreateDate", System.Type.GetType("System.String"))
            .Columns.Add("Ewaybilltype", System.Type.GetType("System.String"))
            .Columns.Add("OpType", System.Type.GetType("System.String"))
        End With
        ' A row for the bill: the server merges it into the bill's stored answer.
        Dim dtrow = dt.NewRow
        ' Tag was set by Bill_Help; Validate_ToSave has already made sure it is not zero.
        dtrow("SalesBillId") = Val(TextBoxBillNo.Tag)
        dtrow("InvType") = "INV"
        dtrow("EwbNo") = Trim(TextBoxEwbNo.Text)
        dtrow("EwbDt") = DtToYMD(DateTimePickerEwbDt.Value)
        dtrow("EwbValidTill") = DtToYMD(DateTimePickerEwbValidTill.Value)
        dtrow("Company_Id") = Val(gblCompId)
        dtrow("EwbCreatedBy") = Val(gblUserId)
        ' The creation stamp is the local clock with time to the second as yyyy-MM-dd HH:mm:ss,
        ' unlike the yyyymmdd e-way dates above.
        dtrow("EwayCreateDate") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        ' Every row from this screen is marked "Manual" with OpType "New".
        dtrow("Ewaybilltype") = "Manual"
        dtrow("OpType") = "New"
        dt.Rows.Add(dtrow)
        objDs.Tables.Add(dt)
        Dim StrRes As String
        Try
            ' If the call throws, Save ends after the message and keeps the form's entries, so the
            ' user can try again without searching.
            StrRes = New WovenServ.WovenService().UpdateEwayBillResponse(GetXMLDoc(objDs))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Val reads only a leading number: a reply of "1" counts as saved and clears the form,
        ' while an error text reads as 0 and is shown as it came.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ClearText()
        Else
            MsgBox(StrRes, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub FormUpdateEwaybillResponse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form from any control.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
