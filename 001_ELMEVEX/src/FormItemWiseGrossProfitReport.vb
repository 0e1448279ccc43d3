' Gathers the company, an optional item and a pair of bill dates, then builds the item wise gross
' profit report. The item and company boxes keep the chosen names as text and their ids in Tag;
' the search helps fill the ids, and emptying a box clears its id. The report reads the ids
' through Val, so an empty Tag goes as 0. Show Report checks the inputs, then ItemWiseGrossProfit
' reads the chosen company's header for the address before asking for the report rows. It opens
' the viewer only when both calls return rows.
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
''' <summary>
''' Item Wise Gross Profit Report (Tag "ItemWiseProfit"): per item sold by the chosen company between the two bill dates
''' (or the one item picked), the quantity, what it sold for, what it cost at the lines' purchase rate, and the gross
''' profit, in the viewer.
''' </summary>
Public Class FormItemWiseGrossProfitReport
    ''' <summary>
    ''' Set from the header of the chosen company on each report run and passed to the report as
    ''' CompanyAddress.
    ''' </summary>
    Dim companyAddress As String

    Private Sub Init()
        TextBoxItem.Text = ""
        ' An empty Tag means no item is picked; Val turns it into 0 in the report's parameters.
        TextBoxItem.Tag = ""
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The login company is the default; a company search replaces both name and id.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        DTPFrom.Value = gDate
        DTPTo.Value = gDate
        TextBoxItem.Focus()
    End Sub
    Private Sub Item_Help()
        Try
            ' The search starts from the typed text. Only a confirmed pick replaces the text and
            ' id, so a cancelled search leaves both as they were.
            Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxItem.Text), "")
            If Ret.Ret = True Then
                TextBoxItem.Text = Trim(Ret.Product_Details_Description)
                TextBoxItem.Tag = Val(Ret.Product_Details_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub Company_Help()
        Try
            ' Only active companies are offered.
            Dim Ret = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Ret.Ret = True Then
                TextBoxCompany.Text = Trim(Ret.Company_Name)
                TextBoxCompany.Tag = Val(Ret.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>The company's header, then the items' gross profit of the dates, in the viewer.</summary>
    Private Sub ItemWiseGrossProfit()
        Try
            Dim wovenCollServ As New WovenServ.WovenService
            ' The same company parameter serves both the header call and the report call, so both
            ' read the one company.
            Dim SqlPCompany As New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}
            Dim DsComp As DataSet = GetDataSet(wovenCollServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", {SqlPCompany}).OuterXml, "")
            ' Without a header row the report is not built at all.
            If DsComp Is Nothing OrElse DsComp.Tables.Count = 0 OrElse DsComp.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            companyAddress = Trim(DsComp.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsComp.Tables(0).Rows(0).Item("Zip_Code"))

            Dim SqlPara() As WovenServ.SqlParameter = {SqlPCompany,
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxItem.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DTPFrom.Value.Date},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DTPTo.Value.Date.AddDays(1)}}
            Dim ds As DataSet = GetDataSet(wovenCollServ.FillDatasetFromProcedure("USP_ItemWise_GrossProfit_Report", SqlPara).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            Dim frm As New frmRDLCReportViewer
            frm.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\ItemWiseGrossProfitReport.rdlc"
            ' The data source name must match the dataset name defined in the report file, or the
            ' report finds no data.
            frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("ItemWiseGrossProfitDS_USP_ItemWise_GrossProfit_Report", ds.Tables(0)))
            Dim userParameters As New List(Of ReportParameter)
            ' The name comes from the login company details and the address from the header just
            ' read. The Year parameter carries the report's heading, with the two dates as shown
            ' in the pickers.
            For Each Pair In {({"CompanyName", Trim(gblCompDet.Company)}), ({"CompanyAddress", Trim(companyAddress)}),
                              ({"Year", "Item Wise Gross Profit From " & DTPFrom.Text & " to " & DTPTo.Text})}
                Dim userParameter As New ReportParameter
                userParameter.Name = Pair(0)
                userParameter.Values.Add(Pair(1))
                userParameters.Add(userParameter)
            Next
            ' Each name here must be a parameter declared in the report file; SetParameters
            ' rejects an unknown one.
            frm.ReportViewer1.LocalReport.SetParameters(userParameters)
            frm.ShowInTaskbar = True
            frm.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            frm.ReportViewer1.RefreshReport()
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub FormItemWiseGrossProfitReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the company text is checked; the item may stay empty.
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If
        ' Equal dates pass and give a report of that one day.
        If DTPFrom.Value.Date > DTPTo.Value.Date Then
            MsgBox("From Date should not be greater than To Date", MsgBoxStyle.Information, Me.Text)
            DTPFrom.Focus()
            Exit Sub
        End If
        ItemWiseGrossProfit()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub LabelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelItem.Click
        ' Clicking the label runs the same path as pressing F2 in the box.
        TextBoxItem_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Sub TextBoxItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Item_Help()
    End Sub
    Private Sub TextBoxItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        ' Clearing the box drops the item filter.
        If Len(TextBoxItem.Text) = 0 Then TextBoxItem.Tag = ""
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        TextBoxCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub
    Private Sub TextBoxCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Blanking the company text also drops its id, so a company must be picked again.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub
    Private Sub FormItemWiseGrossProfitReport_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormItemWiseGrossProfitReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
