' Presents a multi-select lookup list. A query text held in modHelp is sent to the WovenService
' ExecuteQuery call, its XML result is turned into a DataSet by cnvtToDs, and the rows fill a
' checkbox list view whose columns come from the modHelp caption, width and name arrays. Typing in
' the search box only highlights a matching row locally, while Go or a column-header click
' rebuilds the WHERE and ORDER BY parts in modHelp and queries again. On confirmation the checked
' rows are copied into modHelp.HelpDT; Escape leaves an empty table there, and a single-row result
' is handed back at once. PopulateControls reads modHelp.HelpQry and the column arrays, so they
' must be set before its first call with IntFirst of 1, whose query is cached in FirstTimeQuery
' for Refresh and cleared when the form closes.
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports System.Xml

Namespace ELMEVEX
Public Class frmHelpmulti


    ''' <summary>
    ''' Created on first use inside PopulateControls, reused for every later query, and disposed
    ''' when the form closes.
    ''' </summary>
    Private HelpObj As ELMEVEX.WovenServ.WovenService
    ''' <summary>
    ''' Working copy of the query for the current fetch; emptied after every failed or empty fetch
    ''' and after an immediate single-row return.
    ''' </summary>
    Private QueryString As String
    Private Allowstart As String

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The upper-cased helptype parameter picks the initial match mode: C selects Containing, E
        ' selects Exact, and any other value falls back to Starts With.
        Allowstart = VB.UCase(gblParameterValue("helptype", gblCompDet.CompanyId, gblBranchId))

        If Allowstart = "C" Then
            OptContaining.Checked = True
        ElseIf Allowstart = "E" Then
            OptExactWith.Checked = True
        Else
            OptStartsWith.Checked = True
        End If

    End Sub

    Public Sub ClearControls()
        CmbColumns.Items.Clear()
        CmbColChk.Items.Clear()
    End Sub

    ''' <summary>
    ''' Runs one query and rebuilds the list from it. IntFirst of 1 uses the cached first-time
    ''' query, while any other value validates the current modHelp.HelpQry instead. Returns True
    ''' only when two or more rows were loaded; a failed query, no rows, or a single row returned
    ''' immediately all give False.
    ''' </summary>
    Public Function PopulateControls(ByVal IntDefColIndx As Long, ByVal Header As String, Optional ByVal IntFirst As Integer = 1, Optional ByVal StrDefText As String = "") As Boolean
        Dim IntRows As Integer
        Dim IntColCount As Integer
        QueryString = ""

        HelpDT = New DataTable

        QueryString = modHelp.HelpQry
        First = IntFirst
        DefText = StrDefText
        SearchHeader = Header
        Me.Text = SearchHeader
        Me.lblHeader.Text = SearchHeader
        ' FirstTimeQuery is built only while it is blank; later IntFirst = 1 calls such as Refresh
        ' rerun the same cached text even if HelpQry has changed since.
        If First = 1 Then
            If Trim(FirstTimeQuery) = "" Then
                FirstTimeQuery = QueryString
                FDefTextIndx = IntDefColIndx
                ' QueryValidator receives the default text and the column name at IntDefColIndx,
                ' with a flag of 1 here versus 0 on the later-search path.
                FirstTimeQuery = modHelp.QueryValidator(FirstTimeQuery, Trim(DefText), CStr(modHelp.StrColName(IntDefColIndx)), 1)
                FDefText = DefText
            Else
                FirstTimeQuery = FirstTimeQuery
            End If
            Dim FirstTimeRef As New XmlDocument
            Try
                HelpDS = New DataSet
                If HelpObj Is Nothing Then HelpObj = New ELMEVEX.WovenServ.WovenService
                Dim ab As String = HelpObj.ExecuteQuery(FirstTimeQuery).OuterXml
                FirstTimeRef.LoadXml(ab)
                HelpDS = cnvtToDs(FirstTimeRef)
            Catch ex As Exception
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                PopulateControls = False
                Exit Function
            End Try
        Else

            ' SerachNow passes an empty StrDefText, so on this path the validator receives empty
            ' text and txtSrch is cleared further down when DefText is written back to it.
            QueryString = modHelp.QueryValidator(QueryString, Trim(DefText), CStr(modHelp.StrColName(IntDefColIndx)), 0)
            Dim SecondTimeRef As New XmlDocument
            HelpDS = New DataSet
            Try
                If HelpObj Is Nothing Then HelpObj = New ELMEVEX.WovenServ.WovenService
                Dim cd As String = HelpObj.ExecuteQuery(QueryString).OuterXml
                SecondTimeRef.LoadXml(cd)
                HelpDS = cnvtToDs(SecondTimeRef)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                PopulateControls = False
                Exit Function
            End Try
        End If

        ' Zero rows and a missing table both reset the same shared state; the no-table branch also
        ' clears the search box and reports 0 records because IntRows still holds its default of
        ' zero.
        If HelpDS.Tables.Count <> 0 Then
            If HelpDS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                PopulateControls = False
                Exit Function
            End If
            IntColCount = HelpDS.Tables(0).Columns.Count
            IntRows = HelpDS.Tables(0).Rows.Count
            lblReturn.Text = Val(IntRows) & " Records Returned"
        Else
            lblReturn.Text = Val(IntRows) & " Records Returned"
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
            HelpDT.Clear()
            QueryString = ""
            First = 1
            DefText = ""
            FirstTimeQuery = ""
            txtSrch.Clear()
            PopulateControls = False
            Exit Function
        End If

        lstView.Clear()
        lstView.Items.Clear()
        lstView.View = View.Details
        lstView.ForeColor = Color.Red
        lstView.FullRowSelect = True
        lstView.GridLines = True

        lstView.AllowColumnReorder = True
        ClearControls()

        For I As Integer = 0 To IntColCount - 1
            ' Every column, hidden or not, goes into CmbColChk so its indexes line up with
            ' StrColName and with the list view columns; CmbColumns, filled below, holds only
            ' columns with a non-zero width.
            CmbColChk.Items.Add(Trim(CStr(modHelp.StrColCap(I))))
            If (InStr(1, QueryString, "asc", CompareMethod.Text) > 0) Then

                lstView.Columns.Add(Trim(CStr(modHelp.StrColCap(I))), modHelp.StrColWidth(I), HorizontalAlignment.Left)
                lstView.Columns(I).Width = modHelp.StrColWidth(I)
            Else
                lstView.Columns.Add(Trim(CStr(modHelp.StrColCap(I))), modHelp.StrColWidth(I), HorizontalAlignment.Left)

                lstView.Columns.Item(I).Width = CInt(modHelp.StrColWidth(I))

            End If

            ' Example: captions Id (width 0), Code and Name give CmbColumns [Code, Name] and
            ' CmbColChk [Id, Code, Name]; picking Name in CmbColumns and copying that item into
            ' CmbColChk yields index 2, the position used into StrColName.
            If modHelp.StrColWidth(I) <> 0 Then
                CmbColumns.Items.Add(Trim(CStr(modHelp.StrColCap(I))))
            End If


        Next
        Dim item As DataRow
        For Each item In modHelp.HelpDS.Tables(0).Rows
            ' Column 0 becomes the item text and columns 1 onward become subitems, so SubItems(k)
            ' matches data column k for every k, including 0.
            Dim lvi As ListViewItem = lstView.Items.Add(item(0).ToString)
            For n As Integer = 1 To IntColCount - 1
                lvi.SubItems.Add(item(n).ToString)
            Next
        Next
        ' The default column is preselected by caption and CmbColChk follows by matching the same
        ' text; writing DefText into the box also fires the local highlight in SelectVal.
        CmbColumns.SelectedItem = modHelp.StrColCap(IntDefColIndx)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        txtSrch.Text = DefText
        ' A single row is handed back at once: RetImd makes SelectedValues return the whole result
        ' table and reset the cached query state, and False is returned as on the failure paths.
        If modHelp.HelpDS.Tables(0).Rows.Count = 1 Then
            modHelp.Cancelled = False
            modHelp.RetImd = True
            SelectedValues()
            PopulateControls = False
            Exit Function
        End If
        PopulateControls = True
    End Function

    ''' <summary>
    ''' Rebuilds the WHERE clause for the chosen column and match mode, sets ORDER BY to
    ''' StrActiveColby when one is given, and requeries through PopulateControls with IntFirst of 2.
    ''' The three mode blocks share one shape and differ in wildcards: value% for Starts With, none
    ''' for Exact, %value% for Containing.
    ''' </summary>
    Public Sub SerachNow(ByVal StrActiveColby As String)
        CmbColChk.SelectedItem() = CmbColumns.SelectedItem()
        Dim StrXTWhere As String
        Dim ArrFSplit As Object
        Dim ArrRSplit As Object
        ' Single quotes are doubled so the typed text stays inside the SQL string literal.
        Dim StrSrchValue As String = Replace(VB.Trim(txtSrch.Text), "'", "''")

        If OptStartsWith.Checked = True Then
            If VB.Len(modHelp.StrWhere) <> 0 Then
                ' When the base filter already has a LIKE, the text after its last AND is cut off
                ' so the new condition replaces the old one. Example: " where Active=1 and Code
                ' like 'A%'" gives prefix " where Active=1 and Code "; reversed, the first "dna"
                ' marks that last "and", recovering " Code ", and splitting the filter on it
                ' leaves " where Active=1 and", to which " Name Like 'x%'" is appended.
                If VB.InStr(1, modHelp.StrWhere, "like", CompareMethod.Text) > 0 Then
                    ArrFSplit = Split(modHelp.StrWhere, "like", -1, CompareMethod.Text)
                    Dim StrRevrValue As String = StrReverse(CStr(ArrFSplit(0)))
                    If VB.InStr(1, StrRevrValue, "dna", CompareMethod.Text) > 0 Then
                        ArrRSplit = Split(StrRevrValue, "dna", -1, CompareMethod.Text)
                        Dim StrRevrANDValue As String = StrReverse(CStr(ArrRSplit(0)))
                        ArrFSplit = Split(modHelp.StrWhere, StrRevrANDValue, -1, CompareMethod.Text)
                        StrXTWhere = ArrFSplit(0) & " " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "%'"
                    Else ' this is one where condition
                        ' With no AND before the LIKE, the whole old filter is dropped and a fresh
                        ' WHERE is started.
                        StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "%'"
                    End If
                Else
                    ' The UOM select assigned further down already ends in where 1=1, so this
                    ' branch starts with and and leaves out the existing base filter.
                    If modHelp.SearchHeader = "UOM Help" Then
                        StrXTWhere = " and " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "%'"
                    Else
                        StrXTWhere = modHelp.StrWhere & " And " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "%'"
                    End If
                End If
            Else
                StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "%'"
            End If
        End If

        If OptExactWith.Checked = True Then
            If VB.Len(modHelp.StrWhere) <> 0 Then
                If VB.InStr(1, modHelp.StrWhere, "like", CompareMethod.Text) > 0 Then
                    ArrFSplit = Split(modHelp.StrWhere, "like", -1, CompareMethod.Text)
                    Dim StrRevrValue As String = StrReverse(CStr(ArrFSplit(0)))
                    If VB.InStr(1, StrRevrValue, "dna", CompareMethod.Text) > 0 Then
                        ArrRSplit = Split(StrRevrValue, "dna", -1, CompareMethod.Text)
                        Dim StrRevrANDValue As String = StrReverse(CStr(ArrRSplit(0)))
                        ArrFSplit = Split(modHelp.StrWhere, StrRevrANDValue, -1, CompareMethod.Text)
                        StrXTWhere = ArrFSplit(0) & " " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "'"
                    Else ' this is one where condition
                        StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "'"
                    End If
                Else
                    StrXTWhere = modHelp.StrWhere & " And " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "'"
                End If
            Else
                StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '" & StrSrchValue & "'"
            End If
        End If

        If OptContaining.Checked = True Then
            If VB.Len(modHelp.StrWhere) <> 0 Then
                If VB.InStr(1, modHelp.StrWhere, "like", CompareMethod.Text) > 0 Then
                    ArrFSplit = Split(modHelp.StrWhere, "like", -1, CompareMethod.Text)
                    Dim StrRevrValue As String = StrReverse(CStr(ArrFSplit(0)))
                    If VB.InStr(1, StrRevrValue, "dna", CompareMethod.Text) > 0 Then
                        ArrRSplit = Split(StrRevrValue, "dna", -1, CompareMethod.Text)
                        Dim StrRevrANDValue As String = StrReverse(CStr(ArrRSplit(0)))
                        ArrFSplit = Split(modHelp.StrWhere, StrRevrANDValue, -1, CompareMethod.Text)
                        StrXTWhere = ArrFSplit(0) & " " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '%" & StrSrchValue & "%'"
                    Else ' this is one where condition
                        StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '%" & StrSrchValue & "%'"
                    End If
                Else
                    StrXTWhere = modHelp.StrWhere & " And " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '%" & StrSrchValue & "%'"
                End If
            Else
                ' In Containing mode the UOM case applies when the base filter is empty, whereas
                ' in Starts With it applies when a filter without LIKE exists; Exact mode has no
                ' UOM case.
                If modHelp.SearchHeader = "UOM Help" Then
                    StrXTWhere = " and " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '%" & StrSrchValue & "%'"
                Else
                    StrXTWhere = " where " & (modHelp.StrColName(CmbColChk.SelectedIndex)) & " Like '%" & StrSrchValue & "%'"
                End If
            End If
        End If
        ' ShipDt is filtered as SQL Server style 103 text (dd/mm/yyyy) but sorted as style 112
        ' (yyyymmdd) so the order is chronological; Replace is case-sensitive, so only this exact
        ' spelling is rewritten.
        StrXTWhere = StrXTWhere.Replace("ShipDt", "Convert(Varchar(10),ShipDt,103)")
        ' With an empty column name the previous StrOrderBy is kept as it was.
        If VB.Len(StrActiveColby) > 0 Then
            modHelp.StrOrderBy = " Order by " & StrActiveColby
            modHelp.StrOrderBy = modHelp.StrOrderBy.Replace("ShipDt", "Convert(Varchar(10),ShipDt,112)")
            If RdoAsc.Checked = True Then
                modHelp.StrOrderBy = modHelp.StrOrderBy & " Asc"
            Else
                modHelp.StrOrderBy = modHelp.StrOrderBy & " Desc"
            End If
        End If
        modHelp.DefText = VB.Trim(txtSrch.Text)

        ' UOM lookups always use this fixed select, and it overwrites modHelp.StrSelect for later
        ' searches as well.
        If modHelp.SearchHeader = "UOM Help" Then
            modHelp.StrSelect = "select UOM_Id,UOM_Code,UOM_Description from ELMEVEX_UOM_MST where 1=1"
            modHelp.HelpQry = modHelp.StrSelect & StrXTWhere & modHelp.StrGroupBy & modHelp.StrOrderBy
        Else
            modHelp.HelpQry = modHelp.StrSelect & StrXTWhere & modHelp.StrGroupBy & modHelp.StrOrderBy
        End If

        ' IntFirst of 2 takes the search path, and the empty default text clears txtSrch once the
        ' rows are loaded.
        PopulateControls(CmbColChk.SelectedIndex, modHelp.SearchHeader, 2, "")
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Clearing FirstTimeQuery makes the next first-time call rebuild it from whatever HelpQry
    ''' holds then.
    ''' </summary>
    Private Sub frmHelp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        HelpObj.Dispose()
        FirstTimeQuery = ""
    End Sub

    Private Sub frmHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSrch.Focus()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Go searches on the column chosen in the combo and also sorts by that column.
        SerachNow(CStr(modHelp.StrColName(CmbColChk.SelectedIndex)))
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Reruns the cached first-time query with the original default column and text, then
        ' resets the mode to Starts With.
        PopulateControls(FDefTextIndx, SearchHeader, 1, FDefText)
        OptStartsWith.Checked = True
        txtSrch.Focus()
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button caption records the current layout: Full Screen means the form is currently
        ' in its normal layout.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            Me.HeaderPnl.Dock = DockStyle.Top
            Me.lstView.Dock = DockStyle.Fill
            Me.btnDock.Text = "Close Screen "
            Me.btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            Me.btnDock.ForeColor = Color.DarkBlue
            Me.btnDock.FlatStyle = FlatStyle.Flat
            Me.lblReturn.Visible = False
            Me.lblLog.SendToBack()
        Else
            Me.WindowState = FormWindowState.Normal
            Me.HeaderPnl.Dock = DockStyle.None
            Me.lstView.Dock = DockStyle.None
            Me.btnDock.Text = "Full Screen"
            Me.btnDock.Dock = DockStyle.None
            Me.btnDock.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            Me.btnDock.ForeColor = Color.Black
            Me.btnDock.FlatStyle = FlatStyle.Standard
            Me.btnDock.Width = 96
            Me.lblReturn.BringToFront()
            Me.lblReturn.Visible = True
            Me.lblLog.BringToFront()
        End If
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Publishes the outcome in modHelp.HelpDT: an empty table when Cancelled, the whole result
    ''' table when RetImd was set by a single-row fetch, otherwise one row per checked list item.
    ''' Values are copied as displayed strings, under the lower-cased StrColName entries as column
    ''' names.
    ''' </summary>
    Public Sub SelectedValues()
        If Cancelled = False Then
            If RetImd = False Then
                Dim ColIndx As Integer
                Dim Rowindx As Integer
                Dim DRow As DataRow
                Dim CDt As New DataTable
                ' There is one column per list view column, including zero-width ones, so hidden
                ' column values are returned too.
                For ColIndx = 0 To Me.lstView.Columns.Count - 1
                    CDt.Columns.Add(LCase(StrColName(ColIndx)))
                Next ColIndx
                Dim Count As Integer
                For Count = 0 To lstView.Items.Count - 1
                    If lstView.Items(Count).Checked = True Then
                        DRow = CDt.NewRow
                        For Rowindx = 0 To lstView.Columns.Count - 1
                            DRow.Item(CDt.Columns(Rowindx)) = lstView.Items(Count).SubItems(Rowindx).Text
                        Next
                        CDt.Rows.Add(DRow)
                    End If
                Next
                modHelp.HelpDT = CDt
            Else

                ' RetImd is cleared so the next confirmation reads checked items again.
                RetImd = False
                modHelp.HelpDT = modHelp.HelpDS.Tables(0)
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
            End If
        Else
            Dim CDt As New DataTable
            modHelp.HelpDT = CDt
        End If
    End Sub

    Private Sub frmHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        EscapeFunction(sender, e)
    End Sub

    ''' <summary>
    ''' Escape cancels: HelpDT is left as an empty table and the form closes without setting
    ''' DialogResult.
    ''' </summary>
    Public Sub EscapeFunction(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            modHelp.Cancelled = True
            SelectedValues()
            Me.Close()
        End If
    End Sub

    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        ' Confirmation requires at least one checked item; a highlighted but unchecked row does
        ' not count.
        If lstView.CheckedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
            txtSrch.Focus()
            Exit Sub
        End If
        modHelp.Cancelled = False
        SelectedValues()
        DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        ' Enter confirms the checked items just as a double-click does, Down moves focus into the
        ' list, and Escape cancels.
        If e.KeyCode = Keys.Enter Then
            If lstView.CheckedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            modHelp.Cancelled = False
            SelectedValues()
            DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        ElseIf e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            EscapeFunction(sender, e)
        End If
    End Sub

    Private Sub txtSrch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        SelectVal()
    End Sub

    ''' <summary>
    ''' Local find with no query: selects and scrolls to the first row whose value in the chosen
    ''' column matches the box text case-insensitively under the current mode, deselecting the rows
    ''' scanned before it; rows after the match keep their selection. With an empty box, Starts With
    ''' matches the first row, since an empty prefix always compares equal.
    ''' </summary>
    Public Sub SelectVal()
        CmbColChk.SelectedItem() = CmbColumns.SelectedItem()

        ' This index is also the list view column index, because both were filled in the same
        ' column order.
        Dim Colindx As Integer = CmbColChk.SelectedIndex

        Dim i As Integer

        If OptStartsWith.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                If VB.Left(VB.UCase(lstView.Columns.Item(Colindx).ListView.Items(i).SubItems(Colindx).Text), VB.Len(txtSrch.Text)) = VB.UCase(txtSrch.Text) Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True
                    End With

                    lstView.Items(i).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(i).Selected = False
                End If
            Next
        End If
        If OptExactWith.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                If VB.UCase(lstView.Columns.Item(Colindx).ListView.Items(i).SubItems(Colindx).Text) = VB.UCase(txtSrch.Text) Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True
                    End With

                    lstView.Items(i).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(i).Selected = False
                End If
            Next
        End If

        If OptContaining.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                If VB.InStr(VB.UCase(lstView.Columns.Item(Colindx).ListView.Items(i).SubItems(Colindx).Text), VB.UCase(txtSrch.Text)) <> 0 Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True
                    End With

                    lstView.Items(i).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(i).Selected = False
                End If
            Next
        End If
    End Sub

    Private Sub CmbColumns_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectionChangeCommitted
        CmbColChk.SelectedItem() = CmbColumns.SelectedItem
        SelectVal()

    End Sub

    Private Sub lstView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.CheckedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            modHelp.Cancelled = False
            SelectedValues()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

        If e.KeyCode = Keys.Escape Then
            EscapeFunction(sender, e)
        End If
    End Sub

    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        ' A header click makes that column the search column and reruns the server search sorted
        ' on it, in the direction chosen by RdoAsc, instead of sorting locally.
        CmbColumns.SelectedItem = Trim(lstView.Columns.Item(e.Column).Text)
        CmbColChk.SelectedItem() = CmbColumns.SelectedItem
        btnGo_Click(sender, e)
    End Sub

    Private Sub lstView_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.ItemActivate
        ' Activating a row toggles its check box, which is what confirmation reads.
        If lstView.SelectedItems.Count > 0 Then
            If lstView.SelectedItems(0).Checked = True Then
                lstView.SelectedItems(0).Checked = False
            Else
                lstView.SelectedItems(0).Checked = True
            End If
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks or unchecks every row to match the Select All box.
    ''' </summary>
    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged
        If ChkSelectAll.Checked = True Then

            For i As Integer = 0 To lstView.Items.Count - 1
                lstView.Items(i).Checked = True
            Next

        Else
            For i As Integer = 0 To lstView.Items.Count - 1
                lstView.Items(i).Checked = False
            Next
        End If
    End Sub

    Private Sub lstView_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.Enter

    End Sub

    Private Sub CloseButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Load

    End Sub
End Class
End Namespace
