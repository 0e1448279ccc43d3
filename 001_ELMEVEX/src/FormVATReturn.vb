' Collects a company and a date range, then builds a VAT return report from them. Condition turns
' the form's values into SQL filter fragments for sales, purchases and journals. VATReturn_Print
' passes those fragments and the company id to the stored procedure Usp_VATReturn_Report through
' WovenService, writes the result to XML and shows it in a Crystal report. txtCompany.Tag holds
' the chosen company id: TextChanged clears it and the company search sets it, so Show Report runs
' only after a real lookup. StrCond is shared, and each Condition call rebuilds it from scratch.
Imports System.Object
Imports ELMEVEX.WovenServ
Imports TBSMODCommon
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Namespace ELMEVEX
Public Class FormVATReturn
    ''' <summary>
    ''' Holds the fragment Condition is building. It is reset at the start of every Condition call
    ''' and by ClearText.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Rebuilt from the global company details on every activation as comma-separated parts, with
    ''' the pincode after a hyphen.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>
    ''' Runs on Load and on Cancel. It assigns Text before Tag, because setting Text fires
    ''' TextChanged, which clears Tag.
    ''' </summary>
    Private Sub Init()
        ClearText()
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtCompany.Focus()
    End Sub

    Private Sub ClearText()
        StrCond = ""
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompId
        ' From defaults to the first day of the current month, and To defaults to gDate.
        DTPFrom.Value = DateSerial(Date.Now.Year, Date.Now.Month, 1)
        DTPTo.Value = gDate
    End Sub

    Private Sub Company_Help()
        Dim strHelpCond As String = ""
        Dim objHelp As New clsGblSearch
        Dim RtnVal As clsGblSearch.ELMEVEX_CompanyType
        RtnVal = New clsGblSearch.ELMEVEX_CompanyType
        Try
            ' The search filter begins with " and ", the same shape as the fragments Condition
            ' builds, and limits the lookup to active companies.
            strHelpCond = strHelpCond & " and Active = 'Y'"
            RtnVal = objHelp.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), strHelpCond)
            ' Text and Tag change only when a company is picked, so cancelling the search leaves
            ' them as they were.
            If RtnVal.Ret Then
                ' Text must be set before Tag. Setting Text raises TextChanged, which blanks Tag,
                ' so swapping these two lines would lose the chosen id.
                txtCompany.Text = Trim(RtnVal.Company_Name)
                txtCompany.Tag = Val(RtnVal.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a filter fragment that begins with " and ", so it can be appended after other
    ''' conditions. An unrecognised RptName returns an empty string. The date column is converted
    ''' with style 112 and compared as text with BETWEEN, so both ends are inclusive and the time of
    ''' day is ignored.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        Condition = ""
        StrCond = ""
        Select Case RptName
            Case "Salescond"
                ' A blank Tag gives Val 0, which drops the company filter. For example, Tag 5 with
                ' Salescond gives " and H.Company_Id = 5 and
                ' convert(varchar(10),sales_Bill_Date,112) between '…' and '…'".
                If Val(txtCompany.Tag) <> 0 Then StrCond = StrCond & " and H.Company_Id = " & Val(txtCompany.Tag).ToString
                StrCond = StrCond & " and convert(varchar(10),sales_Bill_Date,112) between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"

            Case "Purcond"
                If Val(txtCompany.Tag) <> 0 Then StrCond = StrCond & " and H.Company_Id = " & Val(txtCompany.Tag).ToString
                StrCond = StrCond & " and convert(varchar(10),PurDate,112) between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"

            Case "JVcond"
                ' Journal rows are filtered on CompanyId without the H. alias used by the sales
                ' and purchase fragments.
                If Val(txtCompany.Tag) <> 0 Then StrCond = StrCond & " and CompanyId = " & Val(txtCompany.Tag).ToString
                StrCond = StrCond & " and convert(varchar(10),JournalDate,112) between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"

        End Select
        Condition = StrCond
    End Function

    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the address and theme colour are
        ' refreshed each time.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & "," & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)

        Me.BackColor = MdiMain.TheamColor
    End Sub

    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Editing the text clears Tag, so a typed name that was never looked up is caught here.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        ' A name typed but never looked up leaves Tag as "", and Val of that is 0.
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        VATReturn_Print()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        Init()

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label fakes an F2 key press, so it opens the same company search as the
        ' text box.
        Dim E1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, E1)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' Both F2 and Enter open the company search.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        ' Any edit throws away the selected id until the search picks a company again.
        txtCompany.Tag = ""
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Text made only of spaces is reset to empty, and the id is cleared with it.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks that a company is chosen, then loads a dataset. It reports "Records Not Found" when
    ''' there is no dataset, no table or no row.
    ''' </summary>
    Private Sub BtnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strXml As String
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        Dim xmlDoc As New XmlDocument
        Dim ds As New DataSet

        Dim objser As New WovenService
        Dim prams As New SqlParameter
        Dim Param As New SqlParameter
        Dim Param2 As New SqlParameter
        Dim Param1 As New SqlParameter
        Dim Param3 As New SqlParameter
        Dim Param4 As New SqlParameter
        Dim CompAdd1 As New DataSet
        Dim strSql As String

        ' Sales Bill
        prams.ParameterName = "@Wherecond"
        prams.DbType = DbType.String
        prams.Value = Condition("Wherecond")
        Dim prams1(0) As SqlParameter
        prams1(0) = prams

        ds = GetDataSet(strSql, "")

        If ds Is Nothing Then
            MsgBox("Records Not Found")
            Exit Sub
        End If
        If ds.Tables.Count = 0 Then
            MsgBox("Records Not Found")
            Exit Sub
        End If
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            Exit Sub
        Else

            If ds.Tables(0).Rows.Count = 1 Then
                ' If the only row has an STotal of '0.00', it is treated as no data.
                Dim rowSelect = ds.Tables(0).Select("STotal='0.00'")
                If rowSelect.Length = 0 Then
                Else
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
            Else

            End If
        End If
    End Sub

    Private Sub GroupBoxDateSelection_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closes only when the user answers Yes to the global close message.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FormExpenseReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormExpenseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FormExpenseReport_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' A minimised form gets a tool-window border, and Normal restores the sizable border. A
        ' maximised form keeps its current border.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If

    End Sub

    ''' <summary>
    ''' Builds four parameters, calls the procedure, turns its XML back into a DataSet and saves
    ''' that to disk. It then loads VATReturn1.rpt and fills the summary parameters. Any exception,
    ''' including one from a missing table, is shown with its full text.
    ''' </summary>
    Sub VATReturn_Print()

        Try
            Dim strXml As String = ""
            Dim objService As New WovenService
            Dim Param1 As SqlParameter
            Dim Param2 As New SqlParameter
            Dim Param3 As New SqlParameter
            Dim Param4 As New SqlParameter
            Dim [ParamArray](3) As SqlParameter
            Dim frm As New frmCryReport
            Dim rptDoc As New ReportDocument
            Dim ds As DataSet

            Param1 = New SqlParameter
            Param1.ParameterName = "@CompanyId"
            ' Val returns a Double, which is stored in an Int64 parameter. A Tag of 0 cannot reach
            ' this point, because Show Report rejects it first.
            Param1.DbType = DbType.Int64
            Param1.Value = Val(txtCompany.Tag)


            Param2.ParameterName = "@Salescond"
            Param2.DbType = DbType.String
            ' Each Condition call rebuilds StrCond, so the three fragments are independent of each
            ' other.
            Param2.Value = Condition("Salescond")

            Param3.ParameterName = "@Purcond"
            Param3.DbType = DbType.String
            Param3.Value = Condition("Purcond")

            Param4.ParameterName = "@JVcond"
            Param4.DbType = DbType.String
            Param4.Value = Condition("JVcond")

            [ParamArray](0) = Param1
            [ParamArray](1) = Param2
            [ParamArray](2) = Param3
            [ParamArray](3) = Param4         ' Calling Procedure 
            ' The service returns an XML document. OuterXml serialises it to a string, and
            ' GetDataSet rebuilds the tables from that string.
            strXml = objService.FillDatasetFromProcedure("Usp_VATReturn_Report", [ParamArray]).OuterXml

            ds = GetDataSet(strXml, "")

            If ds Is Nothing Then
                MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK)
                Exit Sub
            End If
            If ds.Tables.Count = 0 Then
                MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK)
                Exit Sub
            Else
                ' The XML file is written before the report file is loaded.
                ds.WriteXml(modCommon.CryXmlPath & "\VATReturn.xml")
            End If

            rptDoc.Load(modCommon.CryFilePath & "\VATReturn1.rpt")

            ' Uses the pickers' displayed text, so the caption follows their display format.
            rptDoc.SetParameterValue("Date", DTPFrom.Text & " - " & DTPTo.Text)

            ' Table index 2 holds summary rows keyed by RowNo: 1 gives the Pur totals and 2 gives
            ' the Rev totals. Only the first match is used, and a missing row becomes "0.00".
            Dim rowsArray2() As DataRow = ds.Tables(2).Select("RowNo='1'")
            If rowsArray2.Length <> 0 Then
                rptDoc.SetParameterValue("Pur_TotAmt", rowsArray2(0)("TotalAmt"))
                rptDoc.SetParameterValue("Pur_VATAmt", rowsArray2(0)("VATAmt"))
            Else
                rptDoc.SetParameterValue("Pur_TotAmt", "0.00")
                rptDoc.SetParameterValue("Pur_VATAmt", "0.00")
            End If
            rowsArray2 = ds.Tables(2).Select("RowNo='2'")
            If rowsArray2.Length <> 0 Then
                rptDoc.SetParameterValue("Rev_TotAmt", rowsArray2(0)("TotalAmt"))
                rptDoc.SetParameterValue("Rev_VATAmt", rowsArray2(0)("VATAmt"))
            Else
                rptDoc.SetParameterValue("Rev_TotAmt", "0.00")
                rptDoc.SetParameterValue("Rev_VATAmt", "0.00")
            End If
            ' Both flags are always passed as "N".
            rptDoc.SetParameterValue("Excess_Recover", "N")
            rptDoc.SetParameterValue("ProfitMargin", "N")

            ' The viewer is shown non-modally, and each click opens a new report window.
            frm.crv.ReportSource = rptDoc
            frm.Show()

        Catch ex As Exception
            MessageBox.Show(ex.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
End Namespace
