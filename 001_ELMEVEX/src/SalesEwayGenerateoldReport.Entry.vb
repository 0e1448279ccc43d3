Namespace ELMEVEX
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens with the portal environment (Etype) that picks the TblApiConfig rows, the bills grid laid out as the
    ''' column constants number it (the select column a check box) and the generated-only columns hidden.
    ''' </summary>
    Private Sub SalesEwayGenerateoldReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Etype = UCase(gblParameterValue("Etype", gblCompDet.CompanyId, gblBranchId))
        LabelCaption.Text = Me.Text
        With AxfpSpread4
            .MaxCols = ColCancelBy
            Dim Caps() As String = {"Type", IIf(Me.Tag = "SalesGenerateDCTag", "DC No", "Invoice No"), "Date", "Customer", "PO Ref", "PO Date", "Total", "Disc", "CGST", "SGST", "IGST", "Net", "Select", "IRN", "E-Way Bill No", "Cancel Date", "Cancel By"}
            For I As Integer = 1 To ColCancelBy
                .SetText(I, 0, Caps(I - 1))
            Next
            .Col = COLSEL
            .Row = -1
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
        End With
        Init()
        ChkboxEinvoice_CheckedChanged(ChkboxEinvoice, EventArgs.Empty)
    End Sub

    Private Sub SalesEwayGenerateoldReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SalesEwayGenerateoldReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Lists the company's sales bills (or, from the DC menu, its delivery challans) of the dates: without a live
    ''' e-way bill, or with one when "Generated" is ticked. Column 2 holds the number and, in its CellTag, the id;
    ''' column 1 the type and, in its CellTag, "IRN" for an e-way bill made from the e-invoice.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Ws As New WovenServ.WovenService
        Dim Names() As String = {"@Company_Id", "@FromDate", "@ToDate", "@Type", "@Generated"}
        Dim Values() As Object = {Val(gblCompId), DtToYMD(DateTimePickerFromDate.Value), DtToYMD(DateTimePickerToDate.Value), IIf(Me.Tag = "SalesGenerateDCTag", "DC", "INV"), IIf(ChkboxEinvoice.Checked, "Y", "N")}
        Dim Param(4) As WovenServ.SqlParameter
        For I As Integer = 0 To 4
            Param(I) = New WovenServ.SqlParameter
            Param(I).ParameterName = Names(I)
            Param(I).DbType = WovenServ.DbType.String
            Param(I).Value = Values(I)
        Next
        Dim List As DataSet = GetDataSet(Ws.FillDatasetFromProcedure("USP_Eway_Generate_List", Param).OuterXml, "")
        AxfpSpread4.MaxRows = 0
        If List Is Nothing OrElse List.Tables.Count = 0 Then Exit Sub
        With AxfpSpread4
            For Each R As DataRow In List.Tables(0).Rows
                .MaxRows = .MaxRows + 1
                .Row = .MaxRows
                Dim Cells() As Object = {R("Type"), R("DocNo"), DateText(R("DocDate")), R("Customer_Name"), R("PORef"), DateText(R("PODate")), R("Total"), R("Disc"), R("CGST"), R("SGST"), R("IGST"), R("Net"), "", R("Irn"), R("EwbNo"), DateText(R("EwayCreateDate")), R("CreatedBy")}
                For I As Integer = 1 To ColCancelBy
                    .SetText(I, .Row, Cells(I - 1).ToString)
                Next
                .Col = ColType
                .CellTag = IIf(Trim(R("Ewaybilltype").ToString) = "WithIRN", "IRN", "")
                .Col = COLSONO
                .CellTag = R("Id").ToString
            Next
        End With
    End Sub

    ' A listed date as dd/MM/yyyy ("" for none).
    Private Function DateText(ByVal Value As Object) As String
        Return If(Trim(Value.ToString) = "", "", Format(CDate(Value), "dd/MM/yyyy"))
    End Function

End Class
End Namespace
