' Records which delivery notes of a dispatch were reported delivered. Picking a dispatch in New
' mode fills the grid through Fill_Lines with that dispatch's lines that are not yet notified, all
' ticked. Save packs the header and the ticked lines into two DataTables and sends their XML to
' the service. When the service answers with an id, Save shows the stored record again through
' Retrive_Edit. Optype, set by the toolbar and blanked by ClearText, decides what Save sends: New,
' Edit or Delete; with any other value Save does nothing. Each grid row keeps its ids in cell
' tags, and Save reads them back column by column.
Namespace ELMEVEX
''' <summary>
''' Delivery Notification: the notes of a dispatch reported delivered (ELMEVEX_DELIVERY_NFY_HEADER, one
''' ELMEVEX_DELIVERY_NFY_DETAIL line per dispatch line) through Delivary_Notify_Save; found again with
''' ELMEVEX_Delivery_Help.
''' </summary>
Partial Public Class FormDeliveryNotification
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Mode of the screen: blank when idle, or "New", "Edit" or "Delete". ClearText blanks it, and
    ''' Save and the dispatch lookup act only in the modes they check for.
    ''' </summary>
    Dim Optype As String

    ''' <summary>
    ''' Grid column numbers, and row 0 holds the captions. Besides its text, each cell keeps an id
    ''' in its CellTag: Sel holds the dispatch id, DN No the dispatch line id, DN Date the delivery
    ''' note id and Customer the customer id.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLDCNo As Integer = 2
    Private Const COLDCDate As Integer = 3
    Private Const COLCustomer As Integer = 4
    Private Const COLQty As Integer = 5

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Initialize"

    Private Sub ClearText()
        Optype = ""
        TextBoxNfyNo.Text = "" : TextBoxNfyNo.Tag = ""
        DateTimePickerNfyDate.Value = Today
        TextBoxDispatchNo.Text = "" : TextBoxDispatchNo.Tag = ""
        TextBoxDriver.Text = ""
        TextBoxRemarks.Text = ""
        TextBoxTotalQty.Text = ""
        With GridDetails
            ' Setting MaxRows to 0 and then to 1 drops every line and leaves one empty row.
            .MaxRows = 0
            .MaxRows = 1
            ' Each entry is "column:caption", split on the colon; for example "2:DN No" puts "DN
            ' No" into column 2 of header row 0.
            For Each H In {COLSel & ":Sel", COLDCNo & ":DN No", COLDCDate & ":DN Date", COLCustomer & ":Customer", COLQty & ":Qty"}
                .SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
            Next
        End With
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        ' Only the notification number stays open while idle, so Help can look up a saved
        ' notification by it.
        TextBoxNfyNo.Enabled = True
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxNfyNo.Enabled = Enable
        DateTimePickerNfyDate.Enabled = Enable
        TextBoxDispatchNo.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' A new notification gets its id and number back from the service on save, so the
                ' number box stays closed.
                TextBoxNfyNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDispatchNo.Focus()
            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextBoxNfyNo.Enabled = False
                ' An edited notification keeps its stored dispatch; only the date, remarks and
                ' ticks can change.
                TextBoxDispatchNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Delete runs through Save in this mode, which sends the header with no lines.
                Optype = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                ' The second argument limits the search to the signed-in company.
                Dim GetId As clsGblSearch.ELMEVEX_Delivery_NO_Help = New clsGblSearch().ELMEVEX_Delivery_Help(Trim(TextBoxNfyNo.Text), " and DC.Company_Id=" & Val(gblCompId))
                If GetId.Ret Then Retrive_Edit(GetId.Dc_Nfy_Id)
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormDeliveryNotification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearText()
    End Sub

    Private Sub FormDeliveryNotification_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormDeliveryNotification_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>Picks a dispatch of this company, and lists its notes not yet reported delivered.</summary>
    Private Sub TextBoxDispatchNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDispatchNo.KeyDown
        ' Only F2 or Enter opens the search, and only while adding.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        If Optype <> "New" Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_DISpatch_NO_Help = New clsGblSearch().ELMEVEX_DISPATCH_Help(Trim(TextBoxDispatchNo.Text), " and DS.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TextBoxDispatchNo.Text = GetId.Dispatch_No : TextBoxDispatchNo.Tag = GetId.Dispatch_Id
        TextBoxDriver.Text = GetId.Driver_Name
        ' With NfyId 0, only the lines of this dispatch that no notification has taken yet are
        ' listed.
        Fill_Lines(0, GetId.Dispatch_Id)
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>The dispatch lines of a stored notification (NfyId), or those of a dispatch still to be reported (DispatchId).</summary>
    Private Sub Fill_Lines(ByVal NfyId As Long, ByVal DispatchId As Long)
        ' A line qualifies when it belongs to DispatchId and its DC_NFY_ID is still 0, or when
        ' ELMEVEX_DELIVERY_NFY_DETAIL ties it to NfyId. Callers pass one id and 0 for the other.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DD.Dispatch_Dtl_Id,DD.Dispatch_Id,DD.DC_Id,DD.DC_No,DC.Delivery_Chellan_Date,DD.Customer_ID,CM.Customer_Name,DD.Total_Qty" &
            " from ELMEVEX_DISPATCH_ADC_DTL as DD left outer join ELMEVEX_Delivery_Chellan_Header as DC on DC.Delivery_Chellan_Id=DD.DC_Id" &
            " left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DD.Customer_ID" &
            " where (DD.Dispatch_Id=@Dispatch_Id and DD.DC_NFY_ID=0) or DD.Dispatch_Dtl_Id in (select Dispatch_Dtl_Id from ELMEVEX_DELIVERY_NFY_DETAIL where Dc_Nfy_Id=@Dc_Nfy_Id)" &
            " order by DD.Dispatch_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Dispatch_Id", .DbType = WovenServ.DbType.Int64, .Value = DispatchId},
            New WovenServ.SqlParameter With {.ParameterName = "@Dc_Nfy_Id", .DbType = WovenServ.DbType.Int64, .Value = NfyId}})
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        With GridDetails
            .MaxRows = 0
            ' At least one row is kept, so an empty result still shows one blank line.
            .MaxRows = Math.Max(1, ds.Tables(0).Rows.Count)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim r As DataRow = ds.Tables(0).Rows(i)
                .Row = i + 1
                ' Every line starts ticked, and the user unticks those that were not delivered.
                .Col = COLSel : .Text = "1" : .CellTag = Val(r("Dispatch_Id"))
                .Col = COLDCNo : .Text = Val(r("DC_No")) : .CellTag = Val(r("Dispatch_Dtl_Id"))
                .Col = COLDCDate : .Text = If(IsDBNull(r("Delivery_Chellan_Date")), "", Format(CDate(r("Delivery_Chellan_Date")), "dd/MM/yyyy")) : .CellTag = Val(r("DC_Id"))
                .Col = COLCustomer : .Text = Trim(r("Customer_Name").ToString) : .CellTag = Val(r("Customer_ID"))
                .Col = COLQty : .Text = Format(Val(r("Total_Qty").ToString), Gen_Roundoff_Format)
            Next
        End With
        TextBoxTotalQty.Text = Format(Total_Qty(), Gen_Roundoff_Format)
    End Sub

    ''' <summary>The quantity of the ticked lines.</summary>
    Private Function Total_Qty() As Double
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                ' A Sel text of "1" counts; a blank or "0" does not. For example, lines of 5, 3
                ' and 2 with the middle one unticked give 7.
                If Val(.Text) = 0 Then Continue For
                .Col = COLQty : Total_Qty += Val(.Text)
            Next
        End With
    End Function

    ''' <summary>
    ''' Stores the notification and its ticked lines through Delivary_Notify_Save (an Edit or Delete first drops the
    ''' stored lines); a dispatch line already reported is refused by the server ("DN Already Notified").
    ''' </summary>
    Private Sub Save()
        ' With Optype blank, whether idle or after ClearText or Retrive_Edit, Save does nothing.
        If Optype <> "New" And Optype <> "Edit" And Optype <> "Delete" Then Exit Sub
        ' Edit and Delete keep the dispatch loaded by Retrive_Edit, so only a new record must have
        ' one picked.
        If Optype = "New" And Val(TextBoxDispatchNo.Tag) = 0 Then MsgBox("Please Select Dispatch No", MsgBoxStyle.Information, Me.Text) : TextBoxDispatchNo.Focus() : Exit Sub
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_DELIVERY_NFY_HEADER")
        ' Each entry is "name:type", where type is a System type name; an entry without a colon
        ' becomes a String column. For example, "TOT_QTY:Double" gives System.Double and "Remarks"
        ' gives String.
        For Each Col As String In {"Dc_Nfy_Id:Int64", "Dc_Nfy_No:Int64", "Dc_Nfy_Date", "TOT_QTY:Double", "Remarks", "Branch_Id:Int64", "Company_Id:Int64", "Fiscal_Year",
                                   "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' The tag holds the stored id; it is 0 for a new notification because ClearText blanks it.
        row("Dc_Nfy_Id") = Val(TextBoxNfyNo.Tag)
        row("Dc_Nfy_No") = Val(TextBoxNfyNo.Text)
        row("Dc_Nfy_Date") = DtToYMD(DateTimePickerNfyDate.Value)
        row("TOT_QTY") = Total_Qty()
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Branch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_DELIVERY_NFY_DETAIL")
        For Each Col As String In {"Dc_Nfy_Dtl_Id:Int64", "Dc_Nfy_Id:Int64", "Dispatch_Dtl_Id:Int64", "Dispatch_Id:Int64", "DC_Id:Int64", "Customer_Id:Int64", "Qty:Double", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                ' Delete sends no lines, and unticked lines are never sent.
                If Val(.Text) = 0 Or Optype = "Delete" Then Continue For
                row = Dt.NewRow
                row("Dc_Nfy_Dtl_Id") = 0
                row("Dc_Nfy_Id") = Val(TextBoxNfyNo.Tag)
                ' Dispatch_Id must be read while Col still points at Sel, before the column moves
                ' on.
                row("Dispatch_Id") = Val(.CellTag)
                .Col = COLDCNo : row("Dispatch_Dtl_Id") = Val(.CellTag)
                ' Only the blank row has no dispatch line id; its half-filled DataRow is dropped
                ' without being added.
                If Val(.CellTag) = 0 Then Continue For
                .Col = COLDCDate : row("DC_Id") = Val(.CellTag)
                .Col = COLCustomer : row("Customer_Id") = Val(.CellTag)
                .Col = COLQty : row("Qty") = Val(.Text)
                ' Every line goes with id 0 as new, because the stored lines are dropped first.
                row("OpType") = "New"
                Dt.Rows.Add(row)
            Next
        End With
        ' A New or Edit with no ticked line is refused, while Delete may go with an empty line
        ' table.
        If Dt.Rows.Count = 0 And Optype <> "Delete" Then MsgBox("Please Select the Delivered DN", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml names each row's element after its table, so the XML carries the two table names
        ' set above.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().Delivary_Notify_Save(xmlDoc.DocumentElement)
        ' A delete counts as done when the service answers an empty string.
        If Optype = "Delete" And Trim(Result) = "" Then MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text) : ClearText() : Exit Sub
        ' On save the service answers the notification id; any answer whose Val is 0, such as an
        ' error text, is shown as it is.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Retrive_Edit(Val(Result))
    End Sub

    ''' <summary>Shows a stored notification with its dispatch lines, ready for Edit or Delete.</summary>
    Private Sub Retrive_Edit(ByVal NfyId As Long)
        ' The dispatch is found through the smallest Dispatch_Id among the notification's lines,
        ' and the driver through that dispatch's UserID. With no lines, these fall back to 0 and
        ' ''.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select NH.Dc_Nfy_Id,NH.Dc_Nfy_No,NH.Dc_Nfy_Date,NH.Remarks,isnull(DS.Dispatch_Id,0) as Dispatch_Id,isnull(DS.Dispatch_No,0) as Dispatch_No," &
            " isnull(UM.Driver_Name,'') as Driver_Name from ELMEVEX_DELIVERY_NFY_HEADER as NH" &
            " left outer join ELMEVEX_DISPATCH_ADC_HDR as DS on DS.Dispatch_Id=(select min(Dispatch_Id) from ELMEVEX_DELIVERY_NFY_DETAIL as ND where ND.Dc_Nfy_Id=NH.Dc_Nfy_Id)" &
            " left outer join ELMEVEX_Driver_Mst as UM on UM.Driver_ID=DS.UserID where NH.Dc_Nfy_Id=@Dc_Nfy_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Dc_Nfy_Id", .DbType = WovenServ.DbType.Int64, .Value = NfyId}})
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' ClearText also blanks Optype, so a loaded record needs Edit or Delete before Save acts.
        ClearText()
        With ds.Tables(0).Rows(0)
            TextBoxNfyNo.Tag = Val(.Item("Dc_Nfy_Id")) : TextBoxNfyNo.Text = Val(.Item("Dc_Nfy_No"))
            DateTimePickerNfyDate.Value = CDate(.Item("Dc_Nfy_Date"))
            TextBoxDispatchNo.Tag = Val(.Item("Dispatch_Id")) : TextBoxDispatchNo.Text = Val(.Item("Dispatch_No"))
            TextBoxDriver.Text = Trim(.Item("Driver_Name").ToString)
            TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
        End With
        ' With DispatchId 0, only the lines stored with this notification are listed.
        Fill_Lines(NfyId, 0)
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

#End Region

End Class
End Namespace
