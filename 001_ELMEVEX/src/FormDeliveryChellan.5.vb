' Loads a saved delivery challan header into the form and checks invoice-raised flags on query
' results. DcheaderRetrieve sends a stored-procedure call through the web service's ExecuteQuery
' and turns the returned XML into a DataSet with GetDataSet. It then copies the first row into the
' controls, keeping ids in Tag properties beside the display text. Finally it switches the toolbar
' to edit/delete mode. CheckInvoiceRaised reads the Invoice_Raised column of a result table and
' judges it differently for header and detail data.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' DcheaderRetrieve puts a numeric id in the Tag of several of these boxes (branch, warehouse,
	''' consignee) and readable text in Text.
	''' </summary>
	Private WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
	Private WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
	Private WithEvents TextBoxDeliveryToCode As System.Windows.Forms.TextBox
	Private WithEvents TextBoxDeliveryToName As System.Windows.Forms.TextBox
	Private WithEvents TextBoxCBranchName As System.Windows.Forms.TextBox
	Private WithEvents txtAddress As System.Windows.Forms.TextBox
	Private WithEvents txtCurrency As System.Windows.Forms.TextBox
	Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox
	Private WithEvents txtExRate As System.Windows.Forms.TextBox
	Private WithEvents txtDispatchedBy As System.Windows.Forms.TextBox
	Private WithEvents txtOrderedBy As System.Windows.Forms.TextBox
	''' <summary>
	''' Returns no value. Any exception is shown in a message box and swallowed, so the form can be
	''' left partly filled.
	''' </summary>
	Private Function DcheaderRetrieve(ByVal Delivery_Chellan_Id As Long)
		Dim SqlStr As String
		Dim OuterXmlStr As String
		Dim ds As DataSet
		Dim wsObj As New WovenServ.WovenService
		' The id is appended as the procedure argument, e.g. 15 gives "
		' USP_Delivery_Chellan_Header 15".
		SqlStr = " USP_Delivery_Chellan_Header " & Delivery_Chellan_Id
		Try
			OuterXmlStr = wsObj.ExecuteQuery(SqlStr).OuterXml
			ds = GetDataSet(OuterXmlStr, "")
			' With no matching row the form is left exactly as it was.
			If ds.Tables(0).Rows.Count = 0 Then Exit Function
			TextBoxBranch.Tag = Val(ds.Tables(0).Rows(0).Item("Branch_Id"))
			TextBoxCBranchName.Tag = Val(ds.Tables(0).Rows(0).Item("CBranch_Id"))
			TextBoxCBranchName.Text = Trim(ds.Tables(0).Rows(0).Item("Branch_Name"))
			txtAddress.Text = Trim(ds.Tables(0).Rows(0).Item("Add2"))
			txtdepartment.Text = Trim(ds.Tables(0).Rows(0).Item("department"))
			txtCurrency.Text = Trim(ds.Tables(0).Rows(0).Item("Currency"))
			txtExRate.Text = Format(Val(ds.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "#0.00")
			txtOrderNo.Text = Trim(ds.Tables(0).Rows(0).Item("Order_Ref_Num"))
			PoDateDatetimepicker.Value = CDate(Trim(ds.Tables(0).Rows(0).Item("Order_Ref_date")))
			' A nonzero Branch_Id means a known branch: its name is shown, Branch_Retrieve runs,
			' and the address is locked. A zero Branch_Id means Add1 is shown as free text and the
			' address stays editable.
			If Val(ds.Tables(0).Rows(0).Item("Branch_Id")) <> 0 Then
				TextBoxBranch.Text = Trim(ds.Tables(0).Rows(0).Item("BBranchName"))
				Call Branch_Retrieve(CInt(Val(ds.Tables(0).Rows(0).Item("Branch_Id"))))
				txtAddress.Enabled = False
			Else
				TextBoxBranch.Text = ds.Tables(0).Rows(0).Item("Add1")
				txtAddress.Text = ds.Tables(0).Rows(0).Item("Add2")
				txtAddress.Enabled = True
			End If
			' Add2 is written again after the branch step, so the final address text is the saved
			' value on both paths.
			txtAddress.Text = Trim(ds.Tables(0).Rows(0).Item("Add2"))
			TextBoxRemarks.Text = Trim(ds.Tables(0).Rows(0).Item("Remarks"))
			txtdepartment.Text = Trim(ds.Tables(0).Rows(0).Item("department"))
			' A zero consignee code is shown as an empty box, not "0".
			If Val(ds.Tables(0).Rows(0).Item("Consignee_Code")) = 0 Then
				TextBoxDeliveryToCode.Text = ""
			Else
				TextBoxDeliveryToCode.Text = Val(ds.Tables(0).Rows(0).Item("Consignee_Code"))
			End If
			TxtWarehouse.Text = Trim(ds.Tables(0).Rows(0).Item("Warehouse_Name"))
			TxtWarehouse.Tag = Val(ds.Tables(0).Rows(0).Item("Warehouse_Id"))
			TextBoxDeliveryToCode.Tag = Val(ds.Tables(0).Rows(0).Item("Consignee_Id"))
			TextBoxDeliveryToName.Tag = Val(ds.Tables(0).Rows(0).Item("Consignee_Id"))
			TextBoxDeliveryToName.Text = Trim(ds.Tables(0).Rows(0).Item("Consignee_Name"))
			TextBoxDC_PO_No.Text = Trim(ds.Tables(0).Rows(0).Item("DC_PO_NO"))
			DC_PO_Date.Text = Trim(ds.Tables(0).Rows(0).Item("DC_PO_Date"))
			TextBoxTotalAmount.Text = Format(Val(ds.Tables(0).Rows(0).Item("Total_Amount")), "#0.00")
			' DeliveryNote selects the combo entry: "From SO" gives index 1, "From SI" gives 2,
			' and anything else gives 0. The order-number and PO-date controls are hidden in all
			' three cases.
			If Trim(ds.Tables(0).Rows(0).Item("DeliveryNote")) = "From SO" Then
				ComboBoxInvoice.SelectedIndex = 1
				lblOrderNo.Visible = False
				txtOrderNo.Visible = False
				LabelPODate.Visible = False
				PoDateDatetimepicker.Visible = False
			ElseIf Trim(ds.Tables(0).Rows(0).Item("DeliveryNote")) = "From SI" Then
				ComboBoxInvoice.SelectedIndex = 2
				lblOrderNo.Visible = False
				txtOrderNo.Visible = False
				LabelPODate.Visible = False
				PoDateDatetimepicker.Visible = False
			Else
				ComboBoxInvoice.SelectedIndex = 0
				lblOrderNo.Visible = False
				txtOrderNo.Visible = False
				LabelPODate.Visible = False
				PoDateDatetimepicker.Visible = False
			End If
			If Trim(ds.Tables(0).Rows(0).Item("DeliveryType")) = "E" Then
				RbtExport.Checked = True
			Else
				RbtLocal.Checked = True
			End If
			If Trim(ds.Tables(0).Rows(0).Item("Get_Product_From_Pi")) = "Y" Then
				ChkItemFromPI.Checked = True
			Else
				ChkItemFromPI.Checked = False
			End If
			If Trim(ds.Tables(0).Rows(0).Item("Get_Product_From_Quotation")) = "Y" Then
				ChkItemFromQuotation.Checked = True
			Else
				ChkItemFromQuotation.Checked = False
			End If
			' Only "Y" checks the box. The Boolean from IIf passes through Trim as text and is
			' converted back under Option Strict Off.
			CheckBoxRoundoff.Checked = Trim(IIf(ds.Tables(0).Rows(0).Item("Round_off_status") = "Y", True, False))
			cmbRoundOff.SelectedItem = Trim(ds.Tables(0).Rows(0).Item("RoundOff"))
			txtRoundOff.Text = Val(ds.Tables(0).Rows(0).Item("RoundOffAmt"))
			txtContactNo.Text = Trim(ds.Tables(0).Rows(0).Item("CContactNo"))
			txtContactPerson.Text = Trim(ds.Tables(0).Rows(0).Item("CPerson"))
			txtOrderedBy.Text = Trim(ds.Tables(0).Rows(0).Item("OrderedBy"))
			txtDispatchedBy.Text = Trim(ds.Tables(0).Rows(0).Item("DispatchedBy"))
			txtOrderNo.Tag = Val(ds.Tables(0).Rows(0).Item("Order_Id"))
			Call ToolbarWhenEditOrDelete(tbrGeneral)
			' For challans built from a sales invoice, the balance-quantity column is hidden. Col
			' must be set first because ColHidden applies to the current column.
			If Trim(ds.Tables(0).Rows(0).Item("DeliveryNote")) = "From SI" Then
				GridDetails.Col = COLBalanceQty
				GridDetails.ColHidden = True
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Function

	''' <summary>
	''' "Header" returns True if any row is "Y". "Detail" returns True only if no row is "N", so an
	''' empty table gives True. For example, rows Y and N give True for Header and False for Detail.
	''' Any other Type falls through and returns False.
	''' </summary>
	Function CheckInvoiceRaised(DS As DataSet, [Type] As String) As Boolean
		Select Case [Type]
			Case "Header"
				Dim flag As Boolean = False
				For i As Integer = 0 To CShort(DS.Tables(0).Rows.Count - 1)
					If DS.Tables(0).Rows(i).Item("Invoice_Raised") = "Y" Then
						flag = True
					End If
				Next
				Return flag
			Case "Detail"
				Dim flag As Boolean = True
				For i As Integer = 0 To CShort(DS.Tables(0).Rows.Count - 1)
					If DS.Tables(0).Rows(i).Item("Invoice_Raised") = "N" Then
						flag = False
					End If
				Next
				Return flag
		End Select
	End Function
End Class
End Namespace
