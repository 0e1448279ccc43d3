Namespace ELMEVEX
''' <summary>
''' Invoice ageing, the Tag picks the side: "InvoiceAgeingReport" (customers: sales bills less receipts and credit notes)
''' or "SupplierAgeingReport" (suppliers: purchase bills less payments and debit notes). The open bills of the company
''' up to the As On date are spread over the ageing slabs of that side (FormInvoiceAgeingSlab) by their age on that
''' date: one grid row per party with its amount in each slab, above the last slab and in all. Print hands the bills,
''' each with its slab, to the report viewer.
''' </summary>
Public Class FormInvoiceAgeingReport
    Private companyAddress As String

    ''' <summary>The slab type of the Tag, as FormInvoiceAgeingSlab stores it.</summary>
    Private Function SlabType() As String
        Return IIf(Me.Tag = "SupplierAgeingReport", "Supplier", "Customer")
    End Function

    Private Sub Init()
        DateTimePickerAsOn.Value = gDate
        TextBoxName.Text = ""
        TextBoxName.Tag = ""
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        GridAgeing.MaxRows = 0
        GridAgeing.MaxRows = 13
        TextBoxTotal.Text = ""
        TextBoxName.Focus()
    End Sub

    Private Function Param(ByVal Name As String, ByVal Type As WovenServ.DbType, ByVal Value As Object) As WovenServ.SqlParameter
        Dim Prm As New WovenServ.SqlParameter
        Prm.ParameterName = Name
        Prm.DbType = Type
        Prm.Value = Value
        Return Prm
    End Function

    ''' <summary>
    ''' The slabs (Table) and the open bills with their slab (Table1) for the filters on screen; Nothing, after the
    ''' message, when the side has no slabs or no open bill.
    ''' </summary>
    Private Function GetAgeingData() As DataSet
        Try
            Dim prmArr() As WovenServ.SqlParameter = {Param("@Slab_Type", WovenServ.DbType.String, SlabType()),
                Param("@Company_Id", WovenServ.DbType.Int64, Val(TextBoxCompany.Tag)), Param("@LedgerId", WovenServ.DbType.Int64, Val(TextBoxName.Tag)),
                Param("@AsOnDate", WovenServ.DbType.String, DtToYMD(DateTimePickerAsOn.Value))}
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Invoice_Ageing_Report", prmArr).OuterXml, "")
            If Ds Is Nothing OrElse Ds.Tables("Table") Is Nothing OrElse Ds.Tables("Table").Rows.Count = 0 Then
                MsgBox("Ageing Slabs Not Defined For " & SlabType())
                Return Nothing
            End If
            If Ds.Tables("Table1") Is Nothing OrElse Ds.Tables("Table1").Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Return Nothing
            End If
            Return Ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Column 1 the party, then one column per slab ("0-30 Days"), one for the bills above the last slab and the
    ''' total; the bills come ordered by party, so each new party starts a row.
    ''' </summary>
    Private Sub LoadGrid()
        GridAgeing.MaxRows = 0
        TextBoxTotal.Text = ""
        Dim Ds = GetAgeingData()
        If Ds Is Nothing Then Exit Sub
        Dim Slabs = Ds.Tables("Table"), Bills = Ds.Tables("Table1")
        Dim SlabCount As Integer = Slabs.Rows.Count
        Dim Amounts(SlabCount + 1) As Decimal
        Dim Party As String = Nothing, Row As Integer = 0, Total As Decimal = 0
        With GridAgeing
            .MaxRows = 0
            .MaxCols = SlabCount + 3
            .SetText(1, 0, IIf(SlabType() = "Supplier", "Supplier Name", "Customer Name"))
            For s As Integer = 0 To SlabCount - 1
                .SetText(s + 2, 0, Slabs.Rows(s).Item("From_Days") & "-" & Slabs.Rows(s).Item("To_Days") & " Days")
            Next
            .SetText(SlabCount + 2, 0, "Above " & Slabs.Rows(SlabCount - 1).Item("To_Days") & " Days")
            .SetText(SlabCount + 3, 0, "Total")
            For Each Bill As DataRow In Bills.Rows
                If Trim(Bill.Item("Party_Name")) <> Party Then
                    Party = Trim(Bill.Item("Party_Name"))
                    Row += 1
                    .MaxRows = Row
                    .SetText(1, Row, Party)
                    ReDim Amounts(SlabCount + 1)
                End If
                ' The bill's slab column; a slab number that is not among the slabs is past the last one.
                Dim Slab As Integer = SlabCount
                For s As Integer = 0 To SlabCount - 1
                    If Val(Slabs.Rows(s).Item("Slab_No")) = Val(Bill.Item("Slab_No")) Then Slab = s
                Next
                Amounts(Slab) += Val(Bill.Item("Balance"))
                Amounts(SlabCount + 1) += Val(Bill.Item("Balance"))
                Total += Val(Bill.Item("Balance"))
                For c As Integer = 0 To SlabCount + 1
                    .SetText(c + 2, Row, Format(Amounts(c), "0.00"))
                Next
            Next
        End With
        TextBoxTotal.Text = Format(Total, "#,##0.00")
    End Sub

    ''' <summary>Opens the ageing report in the viewer with the open bills, each with its age and slab.</summary>
    Private Sub PrintReport()
        Try
            Dim Ds = GetAgeingData()
            If Ds Is Nothing Then Exit Sub
            Dim frmRviewer As New frmRDLCReportViewer
            frmRviewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath() & "\RDLC\" & SlabType() & "InvoiceAgeingReport.rdlc"
            Dim UserParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            For Each Pair In {New String() {"CompanyName", Trim(TextBoxCompany.Text)}, New String() {"CompanyAddress", Trim(companyAddress)},
                              New String() {"ReportHeading", Trim(LabelCaption.Text) & " As On " & Trim(DateTimePickerAsOn.Text)}}
                Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter()
                rparam.Name = Pair(0)
                rparam.Values.Add(Pair(1))
                UserParam.Add(rparam)
            Next
            frmRviewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("InvoiceAgeing_USP_Invoice_Ageing_Report", Ds.Tables("Table1")))
            frmRviewer.ReportViewer1.LocalReport.SetParameters(UserParam)
            frmRviewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmRviewer.ReportViewer1.RefreshReport()
            frmRviewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Active ledgers of the side's group (Sundry Debtors or Sundry Creditors) of the company or common.</summary>
    Private Sub Party_Help()
        Try
            Dim Group As String = IIf(SlabType() = "Supplier", "Sundry Creditors", "Sundry Debtors")
            Dim Response As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxName.Text),
                " and tc.Active = 'Y' and GroupName = '" & Group & "' and (Company_Id =" & Val(gblCompId) & " or Common=1) ", "")
            If Response.Ret = True Then
                TextBoxName.Text = Trim(Response.Customer_Name)
                TextBoxName.Tag = Val(Response.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub FormInvoiceAgeingReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," &
                         Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormInvoiceAgeingReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelCaption.Text = IIf(SlabType() = "Supplier", "Supplier Invoice Ageing", "Customer Invoice Ageing")
        LabelName.Text = IIf(SlabType() = "Supplier", "Supplier Name", "Customer Name")
        Text = LabelCaption.Text
        Init()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        LoadGrid()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        PrintReport()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub LabelName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelName.Click
        Party_Help()
    End Sub

    Private Sub TextBoxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Party_Help()
    End Sub

    Private Sub TextBoxName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxName.KeyUp
        If Len(TextBoxName.Text) = 0 Then TextBoxName.Tag = ""
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub FormInvoiceAgeingReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormInvoiceAgeingReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
