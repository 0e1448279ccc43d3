' Builds a report of ledger balances for one company as on a date. The company and an optional
' account group come from search helps, which keep the name in the box and the id in Tag. Show
' Report needs a company id. LedgerGroup_Report then calls the service twice: first for the
' company header, to build the address line, then for the ledgers. It opens the RDLC viewer only
' when both calls return rows.
Namespace ELMEVEX
''' <summary>
''' Ledger Group Report: the ledgers of an account group (all groups, group by group, when none is picked) with
''' their balances as on a date, from USP_LedgerGroup_Report, shown in the RDLC viewer.
''' </summary>
Public Class LedgerGroupReport
    ''' <summary>
    ''' Rebuilt from the company header on each run and passed to the report as CompanyAddress.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>Clears the group, puts the date back to gDate and the company to the logged-in one.</summary>
    Private Sub Init()
        TextBoxGroup.Text = ""
        TextBoxGroup.Tag = ""
        DateTimePickerAsOn.Value = CDate(gDate)
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The id is stored as a number. Show Report refuses to run while Val of this Tag is 0.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxGroup.Focus()
    End Sub

    Private Sub Company_Help()
        Dim clsGSearch As New clsGblSearch
        Dim elmevexCompany As New clsGblSearch.ELMEVEX_CompanyType
        Try
            ' The help lists active companies only. On a cancelled help (Ret False), the box and
            ' Tag keep their values.
            elmevexCompany = clsGSearch.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If elmevexCompany.Ret = True Then
                TextBoxCompany.Text = Trim(elmevexCompany.Company_Name)
                TextBoxCompany.Tag = Val(elmevexCompany.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Group_Help()
        Dim clsGSearch As New clsGblSearch
        Dim elmevexGroup As New clsGblSearch.ELMEVEX_AccGroupType
        Try
            ' Same pattern for account groups: active ones only, and the box changes only when a
            ' group is chosen.
            elmevexGroup = clsGSearch.ELMEVEX_AccGroupHelp(Trim(TextBoxGroup.Text), " and Active = 'Y'")
            If elmevexGroup.Ret = True Then
                TextBoxGroup.Text = Trim(elmevexGroup.Group)
                TextBoxGroup.Tag = Val(elmevexGroup.Group_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the company header, then the ledgers with their balances, and opens them in the RDLC viewer;
    ''' no header or no ledger shows "Records Not Found".
    ''' </summary>
    Private Sub LedgerGroup_Report()
        Try
            Dim objWc As New ELMEVEX.WovenServ.WovenService
            ' One parameter object serves both procedure calls, so both use the company in the
            ' box, not the logged-in one.
            Dim CompID As New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}
            Dim DSETCheck As DataSet = GetDataSet(objWc.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", {CompID}).OuterXml, "")
            ' With no header row for the company, the run stops before the ledgers are fetched.
            If DSETCheck Is Nothing OrElse DSETCheck.Tables.Count = 0 OrElse DSETCheck.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            With DSETCheck.Tables(0).Rows(0)
                ' Joined field by field. With Address1 "A1", an empty Address2, City "C", Zip_Code
                ' "Z" and TNGST "G", it reads "A1,,C - Z, GSTIN : G", because empty parts keep
                ' their separators.
                companyAddress = Trim(.Item("Address1")) & "," & Trim(.Item("Address2")) & "," & Trim(.Item("City")) & " - " & Trim(.Item("Zip_Code")) & ", GSTIN : " & Trim(.Item("TNGST"))
            End With
            ' An empty group Tag gives Val 0, the all-groups value. .Date drops the picker's time,
            ' so only the day is sent.
            Dim Params() As WovenServ.SqlParameter = {CompID,
                New WovenServ.SqlParameter With {.ParameterName = "@Group_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxGroup.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@AsOnDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerAsOn.Value.Date}}
            Dim ds As DataSet = GetDataSet(objWc.FillDatasetFromProcedure("USP_LedgerGroup_Report", Params).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            Dim frmRDLCReport As New frmRDLCReportViewer
            ' The path is fixed here, so the file name does not follow the form's Name the way the
            ' price list and ledger screens do.
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\LedgerGroupReport.rdlc"
            Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' CompanyName comes from the logged-in company in gblCompDet, while CompanyAddress
            ' comes from the company picked in the box.
            listParam.Add(Param("CompanyName", Trim(gblCompDet.Company)))
            listParam.Add(Param("CompanyAddress", Trim(companyAddress)))
            ' The date goes as dd/MM/yyyy text, since every report parameter built by Param
            ' carries a string.
            listParam.Add(Param("AsOnDate", Format(DateTimePickerAsOn.Value, "dd/MM/yyyy")))
            ' This source name must match the dataset name inside LedgerGroupReport.rdlc.
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LedgerGroupReportDS_USP_LedgerGroup_Report", ds.Tables(0)))
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(listParam)
            frmRDLCReport.ShowInTaskbar = True
            frmRDLCReport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmRDLCReport.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
            frmRDLCReport.ReportViewer1.RefreshReport()
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function Param(ByVal Name As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter
        Param = New Microsoft.Reporting.WinForms.ReportParameter With {.Name = Name}
        Param.Values.Add(Value)
    End Function

    Private Sub LedgerGroupReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
        ' Val("") is 0, so an emptied company box (its Tag cleared on key up) stops the run here.
        If Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
        Else
            LedgerGroup_Report()
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Call Init()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then Call Company_Help()
    End Sub

    Private Sub TextBoxGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxGroup.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then Call Group_Help()
    End Sub

    ''' <summary>An emptied box drops its id, so the report runs for all groups / asks for a company.</summary>
    Private Sub TextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxGroup.KeyUp, TextBoxCompany.KeyUp
        ' One handler serves both boxes and reaches the one typed in through sender.
        If Trim(CType(sender, TextBox).Text) = "" Then CType(sender, TextBox).Tag = ""
    End Sub

    Private Sub LabelCompany_Click(sender As Object, e As EventArgs) Handles LabelCompany.Click
        Call Company_Help()
    End Sub

    Private Sub LabelGroup_Click(sender As Object, e As EventArgs) Handles LabelGroup.Click
        Call Group_Help()
    End Sub

    Private Sub LedgerGroupReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub LedgerGroupReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Me.Close, which still raises FormClosing and its handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
