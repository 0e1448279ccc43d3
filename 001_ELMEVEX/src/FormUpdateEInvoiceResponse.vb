' Records the IRN, acknowledgement number and acknowledgement date for a sales bill by hand.
' Bill_Help fills the boxes and keeps the bill id in TextBoxBillNo.Tag. Validate_ToSave then
' checks that id and the formats, and Save sends one row as XML to UpdateEInvoiceResponse. Option
' Strict Off lets late-bound assignments, such as the search result's id into Tag, compile without
' casts.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Namespace ELMEVEX
''' <summary>
''' Update E Invoice Response: stores the IRN, acknowledgement number and date the portal gave for a sales bill (when its
''' answer was not stored), through UpdateEInvoiceResponse into the bill's TBL_SALES_E_Invoice_E_WAY row. The bill is found
''' by the e-invoice response help (Search, or F2/Enter in the bill number).
''' </summary>
Public Class FormUpdateEInvoiceResponse

    Private Sub FormUpdateEInvoiceResponse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
    End Sub

    Private Sub ClearText()
        ' Emptying the Tag makes Validate_ToSave refuse a save until a bill is searched again.
        TextBoxBillNo.Text = "" : TextBoxBillNo.Tag = "" : TextBoxCustomer.Text = "" : TextBoxIrn.Text = "" : TextBoxAckNo.Text = ""
        DateTimePickerAckDt.Value = Today
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Help"
                Bill_Help()
            Case "Save"
                Save()
            Case "Mode"
                ' Mode clears the screen at once here, with no confirmation.
                ClearText()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub Bill_Help()
        Dim objcommon As New clsGblSearch
        Dim RH As clsGblSearch.ELMEVEX_UpdateEInvoiceResponse
        Try
            ' Only INV bills of the logged-in company that are not cancelled are offered; a null
            ' Cancellation counts as not cancelled.
            RH = objcommon.ELMEVEX_Update_EInvoice_Response_Help(Trim(TextBoxBillNo.Text), " and SBH.Company_Id = " & Val(gblCompId) & " and InvType = 'INV' and isnull(SBH.Cancellation,'N') <> 'Y'")
            ' When the search is dismissed, the boxes keep their earlier contents.
            If RH.Ret = False Then Exit Sub
            TextBoxBillNo.Tag = RH.Sales_Bill_Id
            TextBoxBillNo.Text = RH.Sales_Bill_No
            TextBoxCustomer.Text = RH.Customer_Name
            TextBoxIrn.Text = RH.Irn
            ' An acknowledgement number that is 0, empty or not a number is shown as an empty box,
            ' since Val gives 0 for all of them.
            TextBoxAckNo.Text = If(Val(RH.AckNo) = 0, "", RH.AckNo)
            ' A missing or unreadable date falls back to today.
            DateTimePickerAckDt.Value = If(IsDate(RH.AckDt), CDate(RH.AckDt), Today)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub TextBoxBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBillNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Bill_Help()
    End Sub

    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxBillNo.Tag) = 0 Then
            MsgBox("Please Select the Bill No", MsgBoxStyle.Information, Me.Text)
            TextBoxBillNo.Focus()
            Exit Function
        End If
        ' The trimmed IRN has to be exactly 64 hex digits, in either case. Save lowercases it, so
        ' an upper-case IRN passes and is stored in lower case.
        If Not System.Text.RegularExpressions.Regex.IsMatch(Trim(TextBoxIrn.Text), "^[0-9a-fA-F]{64}$") Then
            MsgBox("Please Enter the 64 character IRN", MsgBoxStyle.Information, Me.Text)
            TextBoxIrn.Focus()
            Exit Function
        End If
        ' The number has to be numeric text, though it is still sent as a string.
        If Trim(TextBoxAckNo.Text) = "" Or Not IsNumeric(Trim(TextBoxAckNo.Text)) Then
            MsgBox("Please Enter the Ack No", MsgBoxStyle.Information, Me.Text)
            TextBoxAckNo.Focus()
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
            .Columns.Add("Irn", System.Type.GetType("System.String"))
            .Columns.Add("AckNo", System.Type.GetType("System.String"))
            .Columns.Add("AckDt", System.Type.GetType("System.String"))
            .Columns.Add("Status", System.Type.GetType("System.String"))
            .Columns.Add("Company_Id", System.Type.GetType("System.Int64"))
            .Columns.Add("CreatedBy", System.Type.GetType("System.Int64"))
            .Columns.Add("Optype", System.Type.GetType("System.String"))
        End With
        Dim dtrow = dt.NewRow
        dtrow("SalesBillId") = Val(TextBoxBillNo.Tag)
        dtrow("InvType") = "INV"
        dtrow("Irn") = LCase(Trim(TextBoxIrn.Text))
        dtrow("AckNo") = Trim(TextBoxAckNo.Text)
        dtrow("AckDt") = DtToYMD(DateTimePickerAckDt.Value)
        ' Status and Optype are fixed, so every save sends the same pair.
        dtrow("Status") = "ACT"
        dtrow("Company_Id") = Val(gblCompId)
        dtrow("CreatedBy") = Val(gblUserId)
        dtrow("Optype") = "Success"
        dt.Rows.Add(dtrow)
        objDs.Tables.Add(dt)
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().UpdateEInvoiceResponse(GetXMLDoc(objDs))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Unlike the master forms, this save does not turn a blank reply into success: it gives
        ' Val 0 and is shown as the message text.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ClearText()
        Else
            MsgBox(StrRes, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub FormUpdateEInvoiceResponse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
