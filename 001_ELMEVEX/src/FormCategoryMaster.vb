' Maintains product categories, each with a description, HSN code and active flag, through toolbar
' modes. OpType holds the mode: empty while browsing, New or Edit while the fields are open, and
' Delete just before Save. Save packs the fields into a one-row dataset sent to the service as XML
' and reads the reply as either an id or a message. Category_Help loads a record for Edit, Delete
' or Print, and the record's id lives in the description box Tag, which Save, RetriveCode and
' Print all read.
Namespace ELMEVEX
Public Class FormCategoryMaster
    Dim OpType As String 'New, Edit, Delete
    Private Sub Init()
        ' ClearText disables every field, so the description box has to be re-enabled after it,
        ' not before.
        ClearText()
        ' The description box stays open for a search text while no operation is in progress.
        TextBoxDescription.Enabled = True
        TextBoxDescription.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxDescription.Text = "" : TextBoxDescription.Tag = ""
        TextboxCode.Text = ""
        TextBoxHSNCode.Text = ""
        CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxDescription.Enabled = Enable
        TextBoxHSNCode.Enabled = Enable
        CheckBoxActive.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Each case is chosen by the clicked button's Tag text.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' OpType is set after ClearText, because ClearText resets it to empty.
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and id, so Save sends the record's Category_Id;
                ' with nothing loaded, the empty Tag gives 0.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' OpType is emptied first because Category_Help does nothing while it is New or
                ' Edit.
                OpType = "" : Category_Help()
            Case "Print"
                Print()
        End Select
    End Sub
    Private Sub FormCategoryMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormCategoryMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyDown
        ' Enter searches as well as F2, but only while browsing, since Category_Help returns at
        ' once in New or Edit.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Category_Help()
    End Sub
    Private Function Save()
        ' A delete needs no description; it goes by the id in the Tag.
        If Trim(TextBoxDescription.Text) = "" And OpType <> "Delete" Then
            MsgBox("Please Enter the Category Description", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' A single row carries the data, and its OpType column tells the service which operation
        ' it is.
        Dim PsDs As New DataSet("ELMEVEX_PRODUCT_CATEGORY_MST")
        Dim Dt As New DataTable("ELMEVEX_PRODUCT_CATEGORY_MST")
        With Dt
            .Columns.Add("Category_Id", Type.GetType("System.Int64"))
            .Columns.Add("Category_Code", Type.GetType("System.Int64"))
            .Columns.Add("Category_Description", Type.GetType("System.String"))
            .Columns.Add("CHSNCode", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim NewRow As DataRow = Dt.NewRow
        ' Val of the empty Tag gives 0 for a new category.
        NewRow("Category_Id") = Val(TextBoxDescription.Tag)
        NewRow("Category_Code") = Val(TextboxCode.Text)
        NewRow("Category_Description") = Trim(TextBoxDescription.Text)
        NewRow("CHSNCode") = Trim(TextBoxHSNCode.Text)
        NewRow("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        NewRow("Created_By") = gblUserId
        ' Both the created and the modified user and date pairs are filled on every operation.
        NewRow("Created_Date") = DtToYMD(Today)
        NewRow("Modify_By") = gblUserId
        NewRow("Modify_Date") = DtToYMD(Today)
        NewRow("OpType") = OpType
        Dt.Rows.Add(NewRow)
        PsDs.Tables.Add(Dt)
        Dim StrMessage As String
        Try
            StrMessage = New WovenServ.WovenService().ProductCategorySave(GetXMLDoc(PsDs))
            ' An empty reply counts as success, because it is set to 1.
            If Trim(StrMessage) = "" Then StrMessage = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' The reply's leading number decides the outcome: Val("7") is 7, and Val of a text message
        ' is 0.
        If OpType = "Delete" Then
            ' A delete succeeds only on a positive number; zero or a message shows the
            ' transaction-found message.
            If Val(StrMessage) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf Val(StrMessage) <> 0 Then
            ' For a new record the reply is taken as the new id, so RetriveCode can read the code
            ' just generated; Edit keeps the id it already had.
            If OpType = "New" Then TextBoxDescription.Tag = Val(StrMessage)
            RetriveCode()
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrMessage, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function
    Private Sub RetriveCode()
        Try
            ' Val turns the Tag into a number before it is joined into the query text.
            Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select Category_Code from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Id=" & Val(TextBoxDescription.Tag)).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
            TextboxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Category_Code"))
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Function Print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
        Dim Param As New WovenServ.SqlParameter
        Param.ParameterName = "@STRCOND"
        Param.DbType = WovenServ.DbType.String
        ' With no record loaded the condition is empty and every row is printed.
        Param.Value = IIf(Val(TextBoxDescription.Tag) <> 0, " and Category_Id = " & Val(TextBoxDescription.Tag), "")
        Dim DS As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_CATEGORY_MASTER_RDLCPRINT", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If
        Dim CompanyName As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyName.Name = "CompanyName"
        CompanyName.Values.Add(gblCompDet.Company)
        Dim CompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyAddress.Name = "CompanyAddress"
        ' The address lines are joined with commas, so an empty third line still leaves a trailing
        ' comma, as in A,B,.
        CompanyAddress.Values.Add(gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3)
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\ProductCategoryMstPrint.rdlc"
        ' The data source name must match the dataset name inside ProductCategoryMstPrint.rdlc.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProductCategoryMasterPrint_USP_CATEGORY_MASTER_RDLCPRINT", DS.Tables(0)))
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {CompanyName, CompanyAddress})
        Viewer.ShowInTaskbar = True
        ' The viewer opens in print layout at 100% zoom.
        Viewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Viewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Viewer.ReportViewer1.ZoomPercent = 100
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Function
    Private Sub Category_Help()
        ' During New or Edit the typed description is the record being entered, so no search
        ' result may replace it.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        ' The search lists only categories whose Active flag matches the check box, which
        ' ClearText leaves checked, so by default only active ones appear.
        Dim Ret As clsGblSearch.ELMEVEX_ProductCategoryType = New clsGblSearch().ELMEVEX_ProductCategoryHelp(Trim(TextBoxDescription.Text), " And Active ='" & IIf(CheckBoxActive.Checked, "Y", "N") & "'")
        If Ret.Ret = True Then
            TextBoxDescription.Tag = Ret.Category_Id
            TextboxCode.Text = Ret.Category_Code
            TextBoxDescription.Text = Trim(Ret.Category_Description)
            TextBoxHSNCode.Text = Trim(Ret.HsnCode)
            CheckBoxActive.Checked = (Ret.Active = "Y")
            ' After a pick the fields stay locked until Edit enables them.
            ToolbarWhenEditOrDelete(tbrGeneral)
            Enable_Disable_Controls(False)
        End If
    End Sub
End Class
End Namespace
