' A Windows form that records which delivery notes a driver takes out on one trip. The toolbar
' handler sets the shared Optype field that Save reads, and ClearText empties it, so Save does
' nothing until Add, Edit or Delete has run. Note rows are filled one at a time from typed note
' numbers, and each row keeps the note id and the customer id in cell tags. Save turns the header
' fields and the tagged rows into a two-table DataSet and sends its XML to the service. On success
' it reloads the stored dispatch through Retrive_Edit, the same routine the Help search uses.
Namespace ELMEVEX
''' <summary>
''' Dispatch Advice: a driver's trip taking delivery notes out (ELMEVEX_DISPATCH_ADC_HDR, one ELMEVEX_DISPATCH_ADC_DTL
''' line per note) through DispatchSave; found again with ELMEVEX_DISPATCH_Help.
''' </summary>
Partial Public Class FormDispatchAdvice
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the current mode: empty while idle, otherwise "New", "Edit" or "Delete". Save returns
    ''' at once on any other value, so an idle screen can never be sent.
    ''' </summary>
    Dim Optype As String

    ''' <summary>
    ''' Grid column numbers. Row 0 holds the captions written by ClearText, and rows 1 and up hold
    ''' one delivery note each.
    ''' </summary>
    Private Const COLDCNo As Integer = 1
    Private Const COLDCDate As Integer = 2
    Private Const COLCustomer As Integer = 3
    Private Const COLQty As Integer = 4

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Initialize"

    ''' <summary>
    ''' Returns the screen to idle. Every entry control is locked except the dispatch number box,
    ''' from which a stored dispatch is searched.
    ''' </summary>
    Private Sub ClearText()
        Optype = ""
        ' The Tag holds the Dispatch_Id. Save sends Val of it, so an empty tag goes out as 0 for a
        ' new dispatch.
        TextBoxDispatchNo.Text = "" : TextBoxDispatchNo.Tag = ""
        DateTimePickerDispatchDate.Value = Today
        ' The Tag holds the driver id picked in TextBoxDriver_KeyDown. Save refuses to store while
        ' it reads as 0.
        TextBoxDriver.Text = "" : TextBoxDriver.Tag = ""
        TextBoxContactNo.Text = ""
        TextBoxRemarks.Text = ""
        TextBoxTotalQty.Text = ""
        With GridDetails
            ' Setting MaxRows to 0 first drops every filled row. The single blank row left is
            ' where the first note number is typed.
            .MaxRows = 0
            .MaxRows = 1
            ' Each entry is "column:caption". For example "1:DN No" splits into column 1 and the
            ' caption "DN No", which goes into header row 0.
            For Each H In {COLDCNo & ":DN No", COLDCDate & ":DN Date", COLCustomer & ":Customer", COLQty & ":Qty"}
                .SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
            Next
        End With
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        TextBoxDispatchNo.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks or unlocks all entry controls together. Callers then set the dispatch number box on
    ''' its own, as their mode needs.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxDispatchNo.Enabled = Enable
        DateTimePickerDispatchDate.Enabled = Enable
        TextBoxDriver.Enabled = Enable
        TextBoxContactNo.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            ' ClearText runs first so the stored ids in the tags are emptied. The number box stays
            ' locked because a new dispatch is sent with number 0.
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                TextBoxDispatchNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDriver.Focus()
            ' Keeps the loaded ids and grid rows as they are; only the mode and the locks change.
            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextBoxDispatchNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' With Optype "Delete", Save skips the driver check and sends no note lines.
                Optype = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                ' After confirmation, unsaved input is discarded and the screen goes back to idle.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                ' The search starts from the typed number and is limited to the current company by
                ' the extra condition string.
                Dim GetId As clsGblSearch.ELMEVEX_DISpatch_NO_Help = New clsGblSearch().ELMEVEX_DISPATCH_Help(Trim(TextBoxDispatchNo.Text), " and DS.Company_Id=" & Val(gblCompId))
                ' When nothing is chosen, Ret is false and the screen is left unchanged.
                If GetId.Ret Then Retrive_Edit(GetId.Dispatch_Id)
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormDispatchAdvice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearText()
    End Sub

    Private Sub FormDispatchAdvice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormDispatchAdvice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, so the FormClosing handler still runs.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub TextBoxDriver_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDriver.KeyDown
        ' Only F2 or Enter opens the driver search, seeded with whatever name has been typed.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_DriverType = New clsGblSearch().ELMEVEX_DriverHelp(Trim(TextBoxDriver.Text))
        If Not GetId.Ret Then Exit Sub
        ' The name is shown and the id is kept in the Tag for Save's UserID column. The contact
        ' number is prefilled but stays editable.
        TextBoxDriver.Text = GetId.Driver_Name : TextBoxDriver.Tag = GetId.Driver_ID
        TextBoxContactNo.Text = GetId.Driver_Contact_Number
    End Sub

    ''' <summary>A delivery note of this company, not cancelled and not yet dispatched, by its number.</summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' The lookup runs only for F2 or Enter while the DN No column is active.
        If (e.keyCode <> Keys.F2 And e.keyCode <> Keys.Return) Or GridDetails.ActiveCol <> COLDCNo Then Exit Sub
        With GridDetails
            .Row = .ActiveRow : .Col = COLDCNo
            ' Val turns a blank or non-numeric entry into 0, and then nothing happens.
            Dim DCNo As Long = Val(.Text)
            If DCNo = 0 Then Exit Sub
            ' Qty is the sum of the note's detail quantities. A note with no detail rows gives
            ' NULL, which Val reads as 0. The left join still finds a note whose customer row is
            ' missing, with an empty name.
            Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DC.Delivery_Chellan_Id,DC.Delivery_Chellan_No,DC.Delivery_Chellan_Date,DC.Customer_Id,CM.Customer_Name," &
                " (select sum(Quantity) from ELMEVEX_Delivery_Chellan_Detail as DD where DD.Delivery_Chellan_Id=DC.Delivery_Chellan_Id) as Qty" &
                " from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DC.Customer_Id" &
                " where DC.Company_Id=@Company_Id and DC.Delivery_Chellan_No=@Delivery_Chellan_No and DC.Dispatch='N' and DC.Cancellation='N'", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Delivery_Chellan_No", .DbType = WovenServ.DbType.Int64, .Value = DCNo}})
            ' No row means the number is wrong, belongs to another company, or the note is already
            ' dispatched or cancelled.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("DN No Not Found or Already Dispatched", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            With ds.Tables(0).Rows(0)
                ' Row and Col still point at the DN No cell here. Its CellTag takes the note id,
                ' which Save uses to tell filled rows from blank ones.
                GridDetails.Text = Val(.Item("Delivery_Chellan_No")) : GridDetails.CellTag = Val(.Item("Delivery_Chellan_Id"))
                GridDetails.Col = COLDCDate : GridDetails.Text = Format(CDate(.Item("Delivery_Chellan_Date")), "dd/MM/yyyy")
                ' The customer cell's tag holds Customer_Id, which Save sends as the line's
                ' Customer_ID.
                GridDetails.Col = COLCustomer : GridDetails.Text = Trim(.Item("Customer_Name").ToString) : GridDetails.CellTag = Val(.Item("Customer_Id"))
                GridDetails.Col = COLQty : GridDetails.Text = Format(Val(.Item("Qty").ToString), Gen_Roundoff_Format)
            End With
            ' Filling the last row adds a new blank row for the next note. Refilling an earlier
            ' row does not grow the grid.
            If .Row = .MaxRows Then .MaxRows += 1
            TextBoxTotalQty.Text = Format(Total_Qty(), Gen_Roundoff_Format)
        End With
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>
    ''' Adds the Qty column over every row, and the blank trailing row adds 0. For example, rows of
    ''' 10 and 5.5 give 15.5, returned through the function name, which starts at 0.
    ''' </summary>
    Private Function Total_Qty() As Double
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLQty
                Total_Qty += Val(.Text)
            Next
        End With
    End Function

    ''' <summary>
    ''' Stores the dispatch and its notes through DispatchSave (an Edit or Delete first drops the stored lines); a note
    ''' already dispatched is refused by the server ("DN Already Dispatched").
    ''' </summary>
    Private Sub Save()
        ' An idle screen, with Optype empty, returns silently.
        If Optype <> "New" And Optype <> "Edit" And Optype <> "Delete" Then Exit Sub
        ' A delete needs only the header id, so the driver check is skipped for it.
        If Optype <> "Delete" And Val(TextBoxDriver.Tag) = 0 Then MsgBox("Please Select Driver", MsgBoxStyle.Information, Me.Text) : TextBoxDriver.Focus() : Exit Sub
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_DISPATCH_ADC_HDR")
        ' Each "name:Type" becomes a column of that System type, for example "Total_Qty:Double"
        ' gives System.Double. Names without a colon, such as "Remarks", become String columns.
        For Each Col As String In {"Dispatch_Id:Int64", "Dispatch_No:Int64", "Dis_Date", "UserID:Int64", "Driver_Contact_No", "Transport_Id:Int64", "Total_Qty:Double",
                                   "Remarks", "DispathType", "Branch_Id:Int64", "Company_Id:Int64", "Fiscal_Year", "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' This is 0 for a new dispatch, because ClearText emptied the tag.
        row("Dispatch_Id") = Val(TextBoxDispatchNo.Tag)
        row("Dispatch_No") = Val(TextBoxDispatchNo.Text)
        row("Dis_Date") = DtToYMD(DateTimePickerDispatchDate.Value)
        ' The UserID column carries the driver id picked for the trip.
        row("UserID") = Val(TextBoxDriver.Tag)
        row("Driver_Contact_No") = Trim(TextBoxContactNo.Text)
        row("Transport_Id") = 0
        row("Total_Qty") = Total_Qty()
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("DispathType") = "DC"
        row("Branch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        ' OpType tells the service whether to insert, update or delete.
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_DISPATCH_ADC_DTL")
        For Each Col As String In {"Dispatch_Dtl_Id:Int64", "Dispatch_Id:Int64", "DC_Id:Int64", "Type", "DC_No:Int64", "Customer_ID:Int64", "Total_Qty:Double", "DC_NFY_ID:Int64", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLDCNo
                ' Rows without a note id are skipped, such as the blank trailing row or a number
                ' never looked up. On Delete every row is skipped, so the detail table stays
                ' empty.
                If Val(.CellTag) = 0 Or Optype = "Delete" Then Continue For
                row = Dt.NewRow
                ' Every line goes out with detail id 0 and OpType "New", even during an Edit.
                row("Dispatch_Dtl_Id") = 0
                row("Dispatch_Id") = Val(TextBoxDispatchNo.Tag)
                row("DC_Id") = Val(.CellTag) : row("DC_No") = Val(.Text)
                row("Type") = "DC"
                .Col = COLCustomer : row("Customer_ID") = Val(.CellTag)
                .Col = COLQty : row("Total_Qty") = Val(.Text)
                row("DC_NFY_ID") = 0
                row("OpType") = "New"
                Dt.Rows.Add(row)
            Next
        End With
        ' A dispatch must carry at least one note unless it is being deleted.
        If Dt.Rows.Count = 0 And Optype <> "Delete" Then MsgBox("Please Enter the DN No", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml renders both tables as one XML text, and the XmlDocument lets its root element be
        ' passed to the service.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().DispatchSave(xmlDoc.DocumentElement)
        ' A delete counts as done only when the reply is empty.
        If Optype = "Delete" And Trim(Result) = "" Then MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text) : ClearText() : Exit Sub
        ' Otherwise the reply is expected to start with the saved Dispatch_Id. A reply with no
        ' leading number, such as "DN Already Dispatched", is shown as the message and the screen
        ' stays in its mode.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading by the returned id shows the number assigned on saving, and leaves Optype
        ' empty.
        Retrive_Edit(Val(Result))
    End Sub

    ''' <summary>Shows a stored dispatch with its notes, ready for Edit or Delete.</summary>
    Private Sub Retrive_Edit(ByVal DispatchId As Long)
        ' Two queries run in one batch. The first gives the header with the driver name, and the
        ' second gives the note lines in the order of their detail ids.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DS.Dispatch_Id,DS.Dispatch_No,DS.Dis_Date,DS.UserID,isnull(UM.Driver_Name,'') as Driver_Name,DS.Driver_Contact_No,DS.Remarks" &
            " from ELMEVEX_DISPATCH_ADC_HDR as DS left outer join ELMEVEX_Driver_Mst as UM on UM.Driver_ID=DS.UserID where DS.Dispatch_Id=@Dispatch_Id;" &
            " select DD.DC_Id,DD.DC_No,DC.Delivery_Chellan_Date,DD.Customer_ID,CM.Customer_Name,DD.Total_Qty from ELMEVEX_DISPATCH_ADC_DTL as DD" &
            " left outer join ELMEVEX_Delivery_Chellan_Header as DC on DC.Delivery_Chellan_Id=DD.DC_Id left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DD.Customer_ID" &
            " where DD.Dispatch_Id=@Dispatch_Id order by DD.Dispatch_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Dispatch_Id", .DbType = WovenServ.DbType.Int64, .Value = DispatchId}})
        ' Both tables and a header row are needed; otherwise the screen is left as it was.
        If ds Is Nothing OrElse ds.Tables.Count < 2 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' ClearText resets Optype and the grid before filling. After a load, Save therefore does
        ' nothing until Edit or Delete is pressed.
        ClearText()
        With ds.Tables(0).Rows(0)
            TextBoxDispatchNo.Tag = Val(.Item("Dispatch_Id")) : TextBoxDispatchNo.Text = Val(.Item("Dispatch_No"))
            DateTimePickerDispatchDate.Value = CDate(.Item("Dis_Date"))
            TextBoxDriver.Tag = Val(.Item("UserID")) : TextBoxDriver.Text = Trim(.Item("Driver_Name").ToString)
            TextBoxContactNo.Text = Trim(.Item("Driver_Contact_No").ToString)
            TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
        End With
        With GridDetails
            ' One row is made per stored note, plus a blank row where Edit can add more.
            .MaxRows = ds.Tables(1).Rows.Count + 1
            For i As Integer = 0 To ds.Tables(1).Rows.Count - 1
                Dim r As DataRow = ds.Tables(1).Rows(i)
                .Row = i + 1
                .Col = COLDCNo : .Text = Val(r("DC_No")) : .CellTag = Val(r("DC_Id"))
                ' The date comes through the left join and is null when the note header no longer
                ' matches, so the cell is left blank.
                .Col = COLDCDate : .Text = If(IsDBNull(r("Delivery_Chellan_Date")), "", Format(CDate(r("Delivery_Chellan_Date")), "dd/MM/yyyy"))
                .Col = COLCustomer : .Text = Trim(r("Customer_Name").ToString) : .CellTag = Val(r("Customer_ID"))
                ' The stored line quantity is shown as it is, not summed again from the note's
                ' detail rows.
                .Col = COLQty : .Text = Format(Val(r("Total_Qty").ToString), Gen_Roundoff_Format)
            Next
        End With
        TextBoxTotalQty.Text = Format(Total_Qty(), Gen_Roundoff_Format)
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

#End Region

End Class
End Namespace
