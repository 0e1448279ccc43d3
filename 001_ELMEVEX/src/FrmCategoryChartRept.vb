' Shows one period's sales per category as a grid and a column chart. Init sets the defaults and
' runs on load and on Clear. Condition turns the company, optional branch and date range into a
' SQL fragment, sent to USP_CategoryWiseSales_Report as the single @Wherecond parameter. ShowChart
' runs the procedure and fills both views from the first result table. The help lookups keep the
' name in Text and the id in Tag, and the branch help lists only branches of the company in
' txtCompany.Tag.
Imports System.Windows.Forms.DataVisualization.Charting
Namespace ELMEVEX
Public Class FrmCategoryChartRept
    ''' <summary>
    ''' Holds the last condition built; Condition overwrites it from scratch on every call, and Init
    ''' blanks it.
    ''' </summary>
    Dim StrCond As String

    ''' <summary>
    ''' The company and branch default to the session's; the dates to the first of the month and today.
    ''' </summary>
    Private Sub Init()
        StrCond = ""
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Only users with Special_User "Y" may pick another branch.
        txtBranchName.Enabled = (Trim(gblUserDet.Special_User) = "Y")
        lblBranchName.Enabled = txtBranchName.Enabled
        ' The range always starts on day 1 of gDate's month. If gDate is the 17th of month 6, the
        ' range runs from the 1st to the 17th of month 6.
        DateTimePickerFromDate.Value = DateSerial(Year(gDate), Month(gDate), 1)
        DateTimePickerToDate.Value = gDate
        GrdCategory.DataSource = Nothing
        BChart.Series.Clear()
    End Sub

    Private Sub Company_Help()
        Dim objGblSearch As New clsGblSearch
        Dim udtGblCompanyType As New clsGblSearch.ELMEVEX_CompanyType
        Try
            udtGblCompanyType = objGblSearch.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), " and Active = 'Y'")
            If udtGblCompanyType.Ret = True Then
                txtCompany.Text = Trim(udtGblCompanyType.Company_Name)
                txtCompany.Tag = Val(udtGblCompanyType.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Branch_Help()
        Dim objGblSearch As New clsGblSearch
        Dim udtGblBranchType As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            ' With no company picked, the clause becomes " And TCM.Company_Id= 0".
            udtGblBranchType = objGblSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), " And TCM.Company_Id= " & Val(txtCompany.Tag))
            If udtGblBranchType.Ret = True Then
                txtBranchName.Text = Trim(udtGblBranchType.Branch_Name)
                txtBranchName.Tag = Val(udtGblBranchType.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The sales bills (H) of the company, the branch when one is picked, and the date range, as USP_CategoryWiseSales_Report
    ''' takes them.
    ''' </summary>
    Private Function Condition() As String
        ' The ids pass through Val, so only numbers are spliced into the SQL. With company 3 and
        ' no branch, the result reads " and H.Company_Id = 3 and
        ' convert(varchar(10),Sales_Bill_Date,112) between '…' and '…'".
        StrCond = " and H.Company_Id = " & Val(txtCompany.Tag)
        ' Init starts with the session's branch, so the branch filter applies by default. It is
        ' dropped only when the branch box is blanked, because that box's KeyUp sets its Tag to 0.
        If Val(txtBranchName.Tag) <> 0 Then StrCond += " and CBranch_Id = " & Val(txtBranchName.Tag)
        ' Style 112 turns the bill date into eight-digit year-month-day text, so between is a text
        ' comparison. It follows date order only if DtToYMD gives that same form; both ends are
        ' inclusive.
        StrCond += " and convert(varchar(10),Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
        Return StrCond
    End Function

    ''' <summary>
    ''' Loads the sales of each category in the range into the grid and charts their value, one column per category.
    ''' </summary>
    Private Sub ShowChart()
        Try
            Dim wovenService As New WovenServ.WovenService
            Dim sqlParamWhereCond As New WovenServ.SqlParameter
            Dim customDS As DataSet

            sqlParamWhereCond.ParameterName = "@Wherecond"
            sqlParamWhereCond.DbType = WovenServ.DbType.String
            sqlParamWhereCond.Value = Condition()
            customDS = GetDataSet(wovenService.FillDatasetFromProcedure("USP_CategoryWiseSales_Report", New WovenServ.SqlParameter() {sqlParamWhereCond}).OuterXml(), "")
            ' Both views are cleared before the empty check, so a search that finds nothing leaves
            ' them empty.
            GrdCategory.DataSource = Nothing
            BChart.Series.Clear()
            If customDS Is Nothing OrElse customDS.Tables.Count = 0 OrElse customDS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If

            ' Copies just these three columns, in this order, without removing duplicates; a
            ' missing column raises and the Catch shows it.
            Dim dt As DataTable = customDS.Tables(0).DefaultView.ToTable(False, "Category_Description", "PTotal", "STotal")
            dt.Columns("Category_Description").Caption = "Category"
            GrdCategory.DataSource = dt
            ' Headings are set by position and rely on the column order chosen above, so PTotal is
            ' shown as Quantity and STotal as Value.
            GrdCategory.Columns(0).HeaderText = "Category"
            GrdCategory.Columns(1).HeaderText = "Quantity"
            GrdCategory.Columns(2).HeaderText = "Value"

            Dim SeriesValue As New Series
            SeriesValue.Name = "Value"
            ' The chart must already have an area named ChartArea1 for this series to be drawn.
            SeriesValue.ChartArea = "ChartArea1"
            SeriesValue.ChartType = SeriesChartType.Column
            SeriesValue.IsValueShownAsLabel = True
            For Each dr As DataRow In dt.Rows
                ' Adds one column per result row, labelled with the trimmed category and sized by
                ' Val of STotal; the quantity is not charted.
                SeriesValue.Points.AddXY(Trim(dr("Category_Description")), Val(dr("STotal")))
            Next
            BChart.Series.Add(SeriesValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FrmCategoryChartRept_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the company is required; the branch may be left blank.
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
        Else
            Call ShowChart()
        End If
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Call Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    Private Sub lablecompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lablecompany.Click
        Call txtCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Branch_Help()
    End Sub

    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        ' Sets 0 rather than "", which Condition's branch test also reads as no branch.
        If Len(txtBranchName.Text) = 0 Then txtBranchName.Tag = 0
    End Sub

    Private Sub lblBranchName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBranchName.Click
        Call txtBranchName_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub FrmCategoryChartRept_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmCategoryChartRept_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
