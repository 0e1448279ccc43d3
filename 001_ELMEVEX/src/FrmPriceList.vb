' Shows the rows of USP_Price_List in a grid and hands the same rows to the RDLC viewer. The
' category box keeps its name in Text and its id in Tag. The help sets both, and emptying the box
' clears the id, so the procedure gets 0. Show Report stores the result in DsReport. Print reuses
' it and loads first only when it is Nothing, so what prints is what the grid last showed.
Namespace ELMEVEX
''' <summary>
''' Price List (Report > Price List, Tag PriceList): the active products, of one category when one is picked through its
''' help, with their unit, tax and purchase / sales / MRP rates (USP_Price_List); Print hands the same rows to the RDLC
''' viewer.
''' </summary>
Public Class FrmPriceList
    ''' <summary>
    ''' Besides naming the procedure, this forms the report's data source name in PrintReport, so a
    ''' new name needs the matching source name in the RDLC file.
    ''' </summary>
    Const ProcName As String = "USP_Price_List"
    Dim DsReport As DataSet

    Private Sub Init()
        TextBoxCategory.Text = ""
        TextBoxCategory.Tag = ""
        GrdDtls.DataSource = Nothing
        DsReport = Nothing
    End Sub

    Private Sub Category_Help()
        Try
            Dim Help As clsGblSearch.ELMEVEX_ProductCategoryType = New clsGblSearch().ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text), " and Active = 'Y'")
            ' A cancelled help (Ret False) leaves the box and its id as they were.
            If Help.Ret = True Then
                TextBoxCategory.Text = Trim(Help.Category_Description)
                TextBoxCategory.Tag = Val(Help.Category_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Fills the grid from ProcName for the category (0: all); no rows shows "Records Not Found".</summary>
    Private Sub LoadReport()
        Try
            ' Tag holds "" or the picked id, and Val turns "" into 0, the all-categories value.
            Dim Params() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@Category_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCategory.Tag)}}
            ' The service returns XML, which GetDataSet turns back into a DataSet. An exception
            ' here leaves DsReport and the grid holding the previous result.
            DsReport = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(ProcName, Params).OuterXml, "")
            If DsReport Is Nothing OrElse DsReport.Tables.Count = 0 OrElse DsReport.Tables(0).Rows.Count = 0 Then
                ' Resetting to Nothing keeps Print from reusing rows of an earlier search.
                DsReport = Nothing
                GrdDtls.DataSource = Nothing
                MsgBox("Records Not Found")
                Exit Sub
            End If
            GrdDtls.DataSource = DsReport.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Hands the rows shown to the RDLC viewer with the company and the heading.</summary>
    Private Sub PrintReport()
        Try
            Dim frmRDLCReport As New frmRDLCReportViewer
            ' The RDLC file is found by the form's Name under the executable's folder: a form
            ' named FrmPriceList reads RDLC\FrmPriceList.rdlc.
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\" & Name & ".rdlc"
            Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            listParam.Add(Param("CompanyName", Trim(gblCompDet.Company)))
            listParam.Add(Param("ReportHeading", Trim(Text & " " & TextBoxCategory.Text)))
            ' The source name is Name, "DS_" and ProcName, e.g. FrmPriceListDS_USP_Price_List for
            ' a form of that name. It must match the dataset named inside the RDLC file.
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Name & "DS_" & ProcName, DsReport.Tables(0)))
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(listParam)
            frmRDLCReport.ShowInTaskbar = True
            frmRDLCReport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmRDLCReport.ReportViewer1.RefreshReport()
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function Param(ByVal ParamName As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter
        Param = New Microsoft.Reporting.WinForms.ReportParameter With {.Name = ParamName}
        Param.Values.Add(Value)
    End Function

    Private Sub FrmPriceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
        LoadReport()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' A first Print runs Show Report. If that finds no rows or fails, DsReport stays Nothing
        ' and the next line prints nothing.
        If DsReport Is Nothing Then ButtonShowReport.PerformClick()
        If DsReport IsNot Nothing Then PrintReport()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCategory_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCategory.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then Call Category_Help()
    End Sub

    ''' <summary>An emptied box drops its category id: all categories.</summary>
    Private Sub TextBoxCategory_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxCategory.KeyUp
        If Trim(TextBoxCategory.Text) = "" Then TextBoxCategory.Tag = ""
    End Sub

    Private Sub LabelCategory_Click(sender As Object, e As EventArgs) Handles LabelCategory.Click
        Call Category_Help()
    End Sub

    Private Sub FrmPriceList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FrmPriceList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Me.Close, which raises FormClosing and so still passes through the
        ' handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
