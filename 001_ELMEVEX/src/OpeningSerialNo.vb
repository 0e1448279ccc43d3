' Keeps the opening serial numbers of one serialised product in one warehouse. Warehouse and
' product are picked with F2, and each grid row holds a serial and an optional dd/MM/yyyy expiry.
' Save builds a typed DataTable of rows marked New, Edit or Delete, all of Type OP, and sends it
' as XML to OpeningSlNoSAVE, or to OpeningSlNoDELETE when OpType is Delete. Serial_Help finds one
' serial, then loads every opening serial sharing its product, company and warehouse. It keeps
' each SerialId in the serial cell's CellTag and in LoadedIds, so Save can tell kept, new and
' removed serials apart.
Namespace ELMEVEX
''' <summary>
''' Serial numbers of the opening stock of a serialised product (CheckBoxSerialNo 'Y') in a warehouse
''' of the logged-in company and branch: one TblSerialNoHdr row of Type 'OP' per serial number, saved
''' through OpeningSlNoSAVE and deleted through OpeningSlNoDELETE; found again by the serial number help.
''' </summary>
Public Class OpeningSerialNo
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer
    ' The ids of the serials found by the search: a serial taken out of the grid in Edit is deleted.
    Dim LoadedIds As New List(Of Long)
    ''' <summary>
    ''' Grid columns start at 1, and row 0 holds the headings.
    ''' </summary>
    Const COLSerialNo = 1
    Const COLExpiryDate = 2

    Private Sub Init()
        ClearText()
        ' Only the product box is re-enabled after ClearText; the warehouse box stays disabled
        ' until Add.
        TextBoxProduct.Enabled = True
        TextBoxProduct.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        LoadedIds.Clear()
        TextBoxWarehouse.Text = "" : TextBoxWarehouse.Tag = ""
        TextBoxProduct.Text = "" : TextBoxProduct.Tag = ""
        DateTimePickerSerial.Value = Today
        With GridDetails
            .MaxRows = 0
            .MaxCols = COLExpiryDate
            .SetText(COLSerialNo, 0, "Serial No")
            ' The heading shows the same day/month/year order that Validate_ToSave and Save parse.
            .SetText(COLExpiryDate, 0, "Expiry Date (dd/mm/yyyy)")
            .MaxRows = 10
        End With
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxWarehouse.Enabled = Enable
        TextBoxProduct.Enabled = Enable
        DateTimePickerSerial.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxWarehouse.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ' Warehouse and product are locked, since every row sent is stamped with them.
                ' Five blank rows make room for new serials.
                TextBoxWarehouse.Enabled = False : TextBoxProduct.Enabled = False
                GridDetails.MaxRows = GridDetails.MaxRows + 5
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Delete skips validation and sends one Delete row per loaded serial, or an empty
                ' table when none was loaded.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                OpType = "" : Serial_Help()
        End Select
    End Sub

    Private Sub OpeningSerialNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub OpeningSerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Alt+F1 matches slot 3 first and is skipped, like placeholder slot 6. Alt+D gives 2, the
        ' Delete button, but only while it is visible.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxWarehouse.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' The box changes only when the help returns Ret true. The company filter is a SQL
        ' fragment added to the help's query.
        Dim Ret = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TextBoxWarehouse.Text), " and TBM.Company_Id = " & Val(gblCompId))
        If Ret.Ret = False Then Exit Sub
        TextBoxWarehouse.Text = Trim(Ret.Warehouse_Name) : TextBoxWarehouse.Tag = Ret.Warehouse_Id
    End Sub
    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' Only the products kept by serial number.
        Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxProduct.Text), " and CheckBoxSerialNo='Y'")
        If Ret.Ret = False Then Exit Sub
        TextBoxProduct.Text = Trim(Ret.Product_Details_Description) : TextBoxProduct.Tag = Ret.Product_Details_Id
    End Sub

    ''' <summary>
    ''' Exit Function leaves the default False, so True comes only at the end. Rows with a blank
    ''' serial are skipped. A non-blank serial needs a blank expiry or one that parses exactly as
    ''' dd/MM/yyyy, and at least one serial is required.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxWarehouse.Tag) = 0 Then
            MsgBox("Please Select the Warehouse ", MsgBoxStyle.Information, Me.Text)
            If TextBoxWarehouse.Enabled Then TextBoxWarehouse.Focus()
            Exit Function
        End If
        If Val(TextBoxProduct.Tag) = 0 Then
            MsgBox("Please Select the Product ", MsgBoxStyle.Information, Me.Text)
            If TextBoxProduct.Enabled Then TextBoxProduct.Focus()
            Exit Function
        End If
        Dim Lines As Integer
        With GridDetails
            For Row As Integer = 1 To .MaxRows
                .Row = Row : .Col = COLSerialNo
                If Trim(.Text) = "" Then Continue For
                .Col = COLExpiryDate
                ' A Nothing provider means the current culture, whose date separator stands in for
                ' the slash in the format.
                If Trim(.Text) <> "" AndAlso Not Date.TryParseExact(Trim(.Text), "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, Nothing) Then
                    MsgBox("Please Enter a Valid Expiry Date ", MsgBoxStyle.Information, Me.Text)
                    .SetActiveCell(COLExpiryDate, Row)
                    Exit Function
                End If
                Lines += 1
            Next
        End With
        If Lines = 0 Then
            MsgBox("Please Enter the Serial No ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If OpType <> "Delete" AndAlso Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("TblSerialNoHdr")
        Dim dt As New DataTable("TblSerialNoHdr")
        For Each C As String In {"SerialId", "ProductId", "BranchId", "CompanyId", "WareHouseId"}
            dt.Columns.Add(C, Type.GetType("System.Int64"))
        Next
        For Each C As String In {"SerialNo", "Type", "SerialDate", "ExpiryDate", "OpType"}
            dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        Dim Kept As New List(Of Long)
        If OpType <> "Delete" Then
            With GridDetails
                For Row As Integer = 1 To .MaxRows
                    .Row = Row : .Col = COLSerialNo
                    If Trim(.Text) = "" Then Continue For
                    Dim dr As DataRow = dt.NewRow
                    ' The serial cell keeps the id of a serial found by the search; a new one goes out with 0.
                    dr("SerialNo") = Trim(.Text) : dr("SerialId") = Val(.CellTag)
                    ' A blank expiry leaves the column empty. A filled one, already checked, is
                    ' parsed as dd/MM/yyyy and sent through DtToYMD.
                    .Col = COLExpiryDate : If Trim(.Text) <> "" Then dr("ExpiryDate") = DtToYMD(Date.ParseExact(Trim(.Text), "dd/MM/yyyy", Nothing))
                    ' Id 0 means a serial typed by hand, sent as New. Any other id came from the
                    ' search and is sent as Edit.
                    dr("OpType") = IIf(Val(dr("SerialId")) = 0, "New", "Edit")
                    Kept.Add(Val(dr("SerialId")))
                    dt.Rows.Add(dr)
                Next
            End With
        End If
        ' Serials found by the search and no longer in the grid (all of them for Delete) are deleted.
        For Each Id In LoadedIds.Where(Function(x) Not Kept.Contains(x))
            ' With loaded ids 4, 5 and 6 and a grid keeping 4 and 6, one Delete row with id 5 is
            ' added. A serial retyped in a blank row gets id 0 and goes as New.
            Dim dr As DataRow = dt.NewRow
            dr("SerialId") = Id : dr("OpType") = "Delete"
            dt.Rows.Add(dr)
        Next
        For Each dr As DataRow In dt.Rows
            ' Every row, Delete rows included, gets the product, the logged-in branch, the
            ' company, the warehouse, Type OP and the picker's date.
            dr("ProductId") = Val(TextBoxProduct.Tag) : dr("BranchId") = Val(gblBranchId)
            dr("CompanyId") = Val(gblCompId) : dr("WareHouseId") = Val(TextBoxWarehouse.Tag)
            dr("Type") = "OP" : dr("SerialDate") = DtToYMD(DateTimePickerSerial.Value)
        Next
        ds.Tables.Add(dt)

        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            ' Only Delete goes to OpeningSlNoDELETE. An edit that removes serials sends its Delete
            ' rows to OpeningSlNoSAVE with the rest.
            If OpType = "Delete" Then
                StrRes = New WovenServ.WovenService().OpeningSlNoDELETE(GetXMLDoc(ds))
            Else
                StrRes = New WovenServ.WovenService().OpeningSlNoSAVE(GetXMLDoc(ds))
            End If
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A blank reply has already been turned into success. A non-zero numeric reply resets the
        ' form, and a reply containing 50001 gets the duplicate message. Any other reply is shown
        ' as an error, with the form left as it was.
        If Val(StrRes) <> 0 Then
            MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Serial No Already Exists For This Product", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub Serial_Help()
        ' The opening serials of the company; with a product chosen, that product's. The serial picked
        ' brings its product and warehouse, whose opening serials are listed.
        Dim Ret As clsGblSearch.ELMEVEX_serial_Type
        Try
            Ret = New clsGblSearch().ELMEVEX_SerialNo_Help("", " and D.Type='OP' and H.CompanyId=" & Val(gblCompId) & IIf(Val(TextBoxProduct.Tag) = 0, "", " and D.ProductId=" & Val(TextBoxProduct.Tag)))
            If Ret.Ret = False Then Exit Sub
            Dim Params = {New WovenServ.SqlParameter With {.ParameterName = "@P0", .DbType = WovenServ.DbType.Int64, .Value = Ret.SerialId}}
            ' F is the picked serial and S every serial of the same product, company, warehouse
            ' and type, in id order. Style 103 gives the expiry as dd/mm/yyyy, the form the grid
            ' and Validate_ToSave use.
            Dim Lines = GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery("select S.SerialId,S.SerialNo,convert(varchar(10),S.ExpiryDate,103) as ExpiryDate,S.SerialDate,S.WareHouseId," &
                " isnull(W.Warehouse_Name,'') as Warehouse_Name from TblSerialNoHdr as F inner join TblSerialNoHdr as S on S.ProductId=F.ProductId and S.CompanyId=F.CompanyId" &
                " and S.WareHouseId=F.WareHouseId and S.Type=F.Type left outer join ELMEVEX_COMPANY_WAREHOUSE as W on W.Warehouse_Id=S.WareHouseId" &
                " where F.SerialId=@P0 order by S.SerialId", Params).OuterXml, "").Tables(0)
            ' ClearText runs after the query, so a failing query leaves the form untouched.
            ClearText()
            TextBoxProduct.Text = Trim(Ret.Product_Details_Description) : TextBoxProduct.Tag = Ret.ProductId
            GridDetails.MaxRows = Lines.Rows.Count
            For Row As Integer = 1 To Lines.Rows.Count
                Dim L = Lines.Rows(Row - 1)
                With GridDetails
                    .Row = Row
                    ' The serial cell's CellTag holds SerialId, which Save reads back to choose
                    ' Edit over New.
                    .Col = COLSerialNo : .Text = Trim(L("SerialNo")) : .CellTag = Val(L("SerialId"))
                    .Col = COLExpiryDate : .Text = Trim(L("ExpiryDate"))
                End With
                LoadedIds.Add(Val(L("SerialId")))
                ' The join gives all rows one warehouse, so writing it each time gives that
                ' warehouse. The date shown is the last row's.
                TextBoxWarehouse.Text = Trim(L("Warehouse_Name")) : TextBoxWarehouse.Tag = Val(L("WareHouseId"))
                DateTimePickerSerial.Value = CDate(L("SerialDate"))
            Next
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
            Enable_Disable_Controls(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub OpeningSerialNo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
