Imports Excel = Microsoft.Office.Interop.Excel

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    Private Sub FrmExcelExportGSTR1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMessage.Visible = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        BtnExcel.Enabled = False
        Export_To_Excel()
        lblMessage.Text = "Completed..!"
        lblMessage.Visible = True
        BtnExcel.Enabled = True
    End Sub

    ''' <summary>
    ''' The B2B, CDNUR and HSN tabs show their section of the chosen dates when clicked, afresh each time (on B2B and
    ''' CDNUR the two heading rows stay, the section's rows follow).
    ''' </summary>
    Private Sub TabGSTR1_Click(sender As Object, e As EventArgs) Handles TabGSTR1.Click
        Try
            If TabGSTR1.SelectedTab Is TabPage2 Then
                GridB2BSEZ.MaxRows = 2
                ShowExporttoB2b()
            ElseIf TabGSTR1.SelectedTab Is TabPage6 Then
                GridCdnur.MaxRows = 2
                ShowExporttoCdnur()
            ElseIf TabGSTR1.SelectedTab Is TabPage7 Then
                ShowExporttoHSN()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the B2B, B2CL, B2CS, CDNR, CDNUR, HSN and exempted sections of the chosen dates each on its own sheet
    ''' of a new workbook, drops the workbook's blank "Sheet" sheets and leaves Excel open on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim excelApplication As New Excel.Application()
            Dim excelWorkBook As Excel.Workbook = excelApplication.Workbooks.Add(System.Reflection.Missing.Value)
            For i As Integer = 1 To 7
                ws = CType(excelWorkBook.Sheets.Add(After:=excelWorkBook.Sheets(excelWorkBook.Sheets.Count)), Excel.Worksheet)
                Select Case i
                    Case 1
                        ws.Name = "b2b,sez,de"
                        Exportb2b(ws)
                    Case 2
                        ws.Name = "b2cl"
                        Exportb2cl(ws)
                    Case 3
                        ws.Name = "b2cs"
                        Exportb2cs(ws)
                    Case 4
                        ws.Name = "cdnr"
                        Exportcdnr(ws)
                    Case 5
                        ws.Name = "cdnur"
                        ExportCDNUR(ws)
                    Case 6
                        ws.Name = "hsn"
                        ExporttoHSN(ws)
                    Case 7
                        ws.Name = "Exempted"
                        ExportToexamp(ws)
                End Select
            Next
            For count1 As Integer = excelWorkBook.Sheets.Count To 1 Step -1
                If excelWorkBook.Sheets(count1).Name Like "Sheet*" Then excelWorkBook.Sheets(count1).Delete()
            Next
            excelApplication.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Enter on the tabs shows the chosen tab's section, as a click does.</summary>
    Private Sub TabGSTR1_KeyDown(sender As Object, e As KeyEventArgs) Handles TabGSTR1.KeyDown
        If e.KeyCode = Keys.Enter Then TabGSTR1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A double click or Enter on a row opens its drill-down where the grid has one: a B2B bill (its id in the invoice
    ''' number's CellTag) or a CDNUR note (in the note number's) opens in its own screen; an HSN code, unit and rate lists
    ''' its vouchers on the HSN Detail tab (ShowHSNHyperlink), where a voucher (its id in the party's CellTag, its kind in
    ''' the voucher type) opens in its screen. The other grids' rows (summaries, and the tabs that nothing fills) open nothing.
    ''' </summary>
    Private Sub Grid_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GridB2BSEZ.DblClick, GridB2CL.DblClick, GridCdnr.DblClick, GridCdnur.DblClick, GridDocSmyHypl.DblClick, GridHSNHypl.DblClick
        DrillDown(sender)
    End Sub

    Private Sub Grid_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridB2BSEZ.KeyDownEvent, GridB2CL.KeyDownEvent, GridB2CS.KeyDownEvent, GridCdnr.KeyDownEvent, GridCdnur.KeyDownEvent, GridDocSmy.KeyDownEvent, GridDocSmyHypl.KeyDownEvent, GridExemp.KeyDownEvent, GridHSN.KeyDownEvent, GridHSNHypl.KeyDownEvent, GridVoucherCLFC.KeyDownEvent, GridVoucherDTL.KeyDownEvent
        If e.keyCode = Keys.Enter Then DrillDown(sender)
    End Sub

    Private Sub DrillDown(ByVal Grid As AxFPUSpreadADO.AxfpSpread)
        Try
            With Grid
                .Row = .ActiveRow
                If Grid Is GridB2BSEZ Then
                    .Col = Colb2b3
                    OpenVoucher("Sales", .CellTag)
                ElseIf Grid Is GridCdnur Then
                    .Col = ColCdnur2
                    OpenVoucher("Credit Note", .CellTag)
                ElseIf Grid Is GridHSN AndAlso .ActiveRow > 1 Then
                    GridHSNHypl.MaxRows = 0
                    ShowHSNHyperlink()
                    TabGSTR1.SelectedTab = TabPage8
                ElseIf Grid Is GridHSNHypl Then
                    .Col = COLHSNHylVoucherType
                    Dim Kind As String = .Text
                    .Col = COLHSNHylLedger
                    OpenVoucher(Kind, .CellTag)
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a voucher in its screen as the register screens open theirs (FormItemDetails): a credit note by RPurBillId,
    ''' a sales bill by RSalesbillId. A row without an id (headings, totals) opens nothing.
    ''' </summary>
    Private Sub OpenVoucher(ByVal Kind As String, ByVal Id As String)
        If Val(Id) <= 0 Then Exit Sub
        If Kind = "Credit Note" Then
            RPurBillId = Val(Id)
            Dim ObjMRC As New FormMaterialReturnfromcustomer
            ObjMRC.Tag = "ItemCreditNote"
            ObjMRC.Show()
        Else
            RSalesbillId = Val(Id)
            Dim ObjSB As New FormSalesBill
            ObjSB.Tag = "SalesRegister"
            ObjSB.Show()
        End If
    End Sub

    Private Sub Grid_ClickEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ClickEvent) Handles GridCdnr.ClickEvent, GridVoucherCLFC.ClickEvent

    End Sub

    Private Sub Grid_Advance(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridVoucherCLFC.Advance, GridVoucherDTL.Advance

    End Sub

    Private Sub GridVoucherCLFC_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridVoucherCLFC.EditChange

    End Sub

    ''' <summary>
    ''' The company help (clsGblSearch, the active companies) on a company box: the picked company's name, its id in the
    ''' Tag; the box stays as it was when none is picked.
    ''' </summary>
    Friend Shared Sub Company_Help(ByVal Box As TextBox)
        Try
            Dim desc As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(Box.Text), " and Active = 'Y'")
            If desc.Ret = True Then
                Box.Text = Trim(desc.Company_Name)
                Box.Tag = Val(desc.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Box.FindForm().Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        TextBoxCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Company_Help(TextBoxCompany)
    End Sub

    Private Sub TextBoxCompany_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxCompany.KeyPress

    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub DateTimePicker_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DateTimePickerFromDate.KeyPress, DateTimePickerToDate.KeyPress

    End Sub

    ' Nothing starts the timer on this screen, and the "EXPORT TO JSON" button (Button1) is never shown.
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub Panel4_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub FrmExcelExportGSTR1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmExcelExportGSTR1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

End Class
End Namespace
