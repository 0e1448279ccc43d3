' Runs a lookup dialog: the query text in HelpQry is sent through a WovenService object, and the
' returned table fills a detail list view from which the user picks a row, handed back in HelpDT.
' PopulateControls does every fetch and rebuild. With IntFirst 1 it runs a cached first-time
' query; otherwise it runs the HelpQry that SerachNow has just composed with a LIKE filter and an
' ordering for the chosen column. Typing in txtSrch only highlights rows already loaded, while Go,
' Refresh and column-header clicks query again. Enter or double-click fills HelpDT through
' SelectedValues, Escape leaves it as an empty table, and a result of exactly one row is returned
' at once.
Imports System.ComponentModel

Imports ELMEVEX.WovenServ
Imports System.Data
Imports System.Xml
Imports System.Web.Services.Protocols
Imports System
Imports System.Web


Namespace ELMEVEX
''' <summary>
''' Most of the search state it uses (HelpQry, StrSelect, StrWhere, StrOrderBy, FirstTimeQuery,
''' HelpDS, HelpDT and the column arrays StrColName, StrColCap, StrColWidth) lives outside its own
''' fields, so it carries over between PopulateControls calls and between openings of the form;
''' every failure path resets it to a first-load state.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, PopulateControls fetches through the FromOtherDB or FromBHouseDB service calls,
    ''' picked by GblConnectDB_Bhouse, instead of the plain ReturnDatasetFromQuery.
    ''' </summary>
    Public FromOtherDB As Boolean
    ''' <summary>
    ''' Created on the first fetch that finds it Nothing and reused for later fetches;
    ''' frmHelp_Closing disposes it.
    ''' </summary>
    Private HelpObj As WovenService
    ''' <summary>
    ''' Holds the query for the current call: HelpQry on entry, rewritten by QueryValidator on the
    ''' search path, and cleared whenever a fetch fails.
    ''' </summary>
    Private QueryString As String
    Private Allowstart As String

#Region "    Form Events "

    ''' <summary>
    ''' Sets the default match mode from the company and branch "helptype" parameter before the user
    ''' types anything.
    ''' </summary>
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The value is upper-cased, so "c" and "C" both select Containing; any other value,
        ' including an empty one, falls back to Starts With.
        Allowstart = UCase(gblParameterValue("helptype", gblCompDet.CompanyId, gblBranchId))
        If Allowstart = "C" Then
            OptContaining.Checked = True
        ElseIf Allowstart = "E" Then
            OptExactWith.Checked = True
        Else
            OptStartsWith.Checked = True
        End If
        txtSrch.Focus()
    End Sub
#End Region

#Region " Populate Controls "

    Public Sub ClearControls()
        CmbColumns.Items.Clear()
        CmbColChk.Items.Clear()
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Fetches rows and rebuilds the list and both column combos. It returns True only when several
    ''' rows are shown. It returns False on a failed fetch, on an empty result, on an unexpected
    ''' error, and also when exactly one row came back and was returned straight away. Callers must
    ''' therefore look at HelpDT to tell a one-row pick from a failure.
    ''' </summary>
    Public Function PopulateControls(ByVal IntDefColIndx As Long, ByVal Header As String, Optional ByVal IntFirst As Integer = 1, Optional ByVal StrDefText As String = "", Optional ByVal Refresh As Boolean = True) As Boolean

        Try
            Dim ColLimit As Integer
            Dim RowLimit As Integer

            QueryString = ""
            ' A fresh empty table each call, so a dialog closed without a pick leaves HelpDT empty
            ' rather than holding an earlier selection.
            HelpDT = New DataTable
            QueryString = HelpQry

            ' First, DefText and SearchHeader are kept past this call: SerachNow reads
            ' SearchHeader, and the failure paths reset First and DefText.
            First = IntFirst
            DefText = StrDefText

            SearchHeader = Header
            Text = SearchHeader
            lblHeader.Text = SearchHeader

            ' IntFirst 1 is the first load (and Refresh); SerachNow passes 2, which takes the Else
            ' branch and runs the composed search query.
            If First = 1 Then

                ' Clearing these drops any filter and ordering left from an earlier search, so the
                ' base query is not combined with stale clauses.
                If Refresh Then
                    StrWhere = ""
                    StrGroupBy = ""
                    StrOrderBy = ""
                End If

                ' The first query is built only once per opening: it is HelpQry passed through
                ' QueryValidator in mode 1 with the default text and column. Later first-load
                ' calls reuse it until a failure or frmHelp_Closing blanks it.
                If Trim(FirstTimeQuery) = "" Then
                    FirstTimeQuery = QueryString

                    ' FDefTextIndx is remembered so that btnRefresh can reload with the same
                    ' default column.
                    FDefTextIndx = IntDefColIndx
                    FirstTimeQuery = QueryValidator(FirstTimeQuery, Trim(DefText), StrColName(IntDefColIndx), 1)
                    FDefText = DefText
                Else
                    FirstTimeQuery = FirstTimeQuery
                End If

                txtSrch.Text = DefText

                Dim xmlDoc As New XmlDocument

                Try
                    HelpDS = New DataSet
                    If HelpObj Is Nothing Then HelpObj = New WovenService
                    ' The first-load branch and the search branch below pick the same service
                    ' method for the same flag values; only the If order differs.
                    If FromOtherDB Then
                        If GblConnectDB_Bhouse Then
                            HelpDS = HelpObj.ReturnDatasetFromQuery_FromBHouseDB(FirstTimeQuery)
                        Else
                            HelpDS = HelpObj.ReturnDatasetFromQuery_FromOtherDB(FirstTimeQuery)
                        End If
                    Else
                        HelpDS = HelpObj.ReturnDatasetFromQuery(FirstTimeQuery)

                    End If

                Catch svcEx As Exception
                    HelpDT.Clear()
                    QueryString = ""
                    First = 1
                    DefText = ""
                    FirstTimeQuery = ""
                    Return False
                End Try
            Else

                ' Search path: HelpQry, as composed by SerachNow, is checked with QueryValidator
                ' in mode 0, using the typed text and the chosen column.
                QueryString = QueryValidator(QueryString, Trim(DefText), StrColName(IntDefColIndx), 0)

                Dim xmlDoc As New XmlDocument
                HelpDS = New DataSet

                Try
                    If HelpObj Is Nothing Then HelpObj = New WovenService
                    If FromOtherDB Then
                        If GblConnectDB_Bhouse = False Then
                            HelpDS = HelpObj.ReturnDatasetFromQuery_FromOtherDB(QueryString)
                        Else
                            HelpDS = HelpObj.ReturnDatasetFromQuery_FromBHouseDB(QueryString)
                        End If
                    Else
                        HelpDS = HelpObj.ReturnDatasetFromQuery(QueryString)
                    End If

                Catch svcEx As Exception
                    MsgBox(svcEx.Message, MsgBoxStyle.Critical, Header)
                    HelpDT.Clear()
                    QueryString = ""
                    First = 1
                    DefText = ""
                    FirstTimeQuery = ""
                    Return False
                End Try
            End If

            ' Three outcomes end the call with False and a first-load reset: no DataSet ("Server
            ' not available"), no tables, or a first table with no rows ("Records Not Found").
            If Not HelpDS Is Nothing Then
                If HelpDS.Tables.Count <> 0 Then
                    If HelpDS.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
                        HelpDT.Clear()
                        QueryString = ""
                        First = 1
                        DefText = ""
                        FirstTimeQuery = ""
                        Return False
                    Else
                        ColLimit = HelpDS.Tables(0).Columns.Count
                        RowLimit = HelpDS.Tables(0).Rows.Count
                        lblReturn.Text = Val(RowLimit) & " Records Returned"
                    End If
                Else
                    ' RowLimit has not been assigned on this path, so the label always reads "0
                    ' Records Returned"; this path also empties the search box.
                    lblReturn.Text = Val(RowLimit) & " Records Returned"
                    MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
                    HelpDT.Clear()
                    QueryString = ""
                    First = 1
                    DefText = ""
                    FirstTimeQuery = ""
                    txtSrch.Clear()
                    Return False
                End If
            Else
                MsgBox("Server not available", MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                Return False
            End If

            lstView.Clear()

            lstView.Items.Clear()

            lstView.View = View.Details
            lstView.BackColor = Color.FloralWhite
            lstView.ForeColor = Color.Black
            lstView.FullRowSelect = True
            lstView.GridLines = True
            lstView.AllowColumnReorder = True

            ' Both combos are emptied here and refilled from the new columns, so their item lists
            ' always match the table just fetched.
            ClearControls()
            '(4) Add Column Headers at one go

            Dim I As Integer = ColLimit
            ' CmbColChk receives every caption and so keeps the same index as StrColName.
            ' CmbColumns leaves out zero-width columns, so its indexes can differ. Code therefore
            ' copies the selection from CmbColumns to CmbColChk by caption and uses the CmbColChk
            ' index. Example: with columns Id (width 0), Code and Name, picking Name is index 1 in
            ' CmbColumns but index 2 in CmbColChk and StrColName.
            For index As Integer = 0 To I - 1

                CmbColChk.Items.Add(Trim(StrColCap(index)))
                If InStr(1, QueryString, "asc", CompareMethod.Text) > 0 Then
                    lstView.Columns.Add(Trim(StrColCap(index)), StrColWidth(index), HorizontalAlignment.Left)
                    lstView.Columns(index).Width = CInt(StrColWidth(index))
                Else
                    lstView.Columns.Add(Trim(StrColCap(index)), StrColWidth(index), HorizontalAlignment.Left)
                    lstView.Columns(index).Width = CInt(StrColWidth(index))
                End If

                'a column with width 0 is not offered in the search combo
                If StrColWidth(index) <> 0 Then
                    CmbColumns.Items.Add(Trim(StrColCap(index)))
                End If

            Next index

            ' (5) Add Listitems and there subitems to listview by Looping

            For index1 As Integer = 0 To RowLimit - 1

                ' Column 0 becomes the item text and the rest become subitems in order, so
                ' SubItems(n) lines up with table column n; ToString turns DBNull into an empty
                ' string.
                lstView.Items.Add(HelpDS.Tables(0).Rows(index1).Item(0).ToString)

                For index2 As Integer = 1 To I - 1
                    lstView.Items(index1).SubItems.Add(HelpDS.Tables(0).Rows(index1).Item(index2).ToString)
                Next
            Next
            ' Selecting the default column by caption keeps both combos on the same column the
            ' query was filtered by.
            CmbColumns.SelectedItem = StrColCap(IntDefColIndx)
            CmbColChk.SelectedItem = CmbColumns.SelectedItem
            ' A single-row result skips the list. RetImd tells SelectedValues to return the whole
            ' table, and the False return shows the caller that no choice is pending.
            If HelpDS.Tables(0).Rows.Count = 1 Then
                Cancelled = False
                RetImd = True
                Call SelectedValues()
                Return False
            End If
            Return True

        Catch ex As Exception
            ' After this message the function ends without a Return, so it yields the Boolean
            ' default False.
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

#End Region

#Region "     Searching  "

    ''' <summary>
    ''' Composes HelpQry for a server-side search on the column chosen in the combos, with the
    ''' current match mode and ordering, and then reloads through PopulateControls. StrWhere itself
    ''' is never changed; the filter is built in the local StrComb.
    ''' </summary>
    Public Sub SerachNow(ByVal StrActiveColby As String)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Dim StrComb As String
        ' Single quotes are doubled so that the typed text stays inside the quoted LIKE pattern.
        Dim SrchText As String = Trim(txtSrch.Text).Replace("'", "''")

        If OptStartsWith.Checked = True Then
            If Len(StrWhere) Then
                ' When StrWhere already holds a LIKE filter, that filter and everything after it
                ' are replaced. The text before the first "like" is reversed to find the last
                ' "and", which marks where the old column name starts. Example: " where active=1
                ' and code like 'A%'" splits on " code " to give " where active=1 and", so
                ' searching Name for B gives " where active=1 and name Like 'B%'". With no "and"
                ' before the like, StrWhere is dropped and a bare where clause is used.
                If InStr(1, StrWhere, "like", CompareMethod.Text) > 0 Then
                    Dim StrStart() = Split(StrWhere, "like", , CompareMethod.Text)
                    Dim StrRev As String = StrReverse(StrStart(0))
                    If InStr(1, StrRev, "dna", CompareMethod.Text) > 0 Then
                        Dim StrStartrev() = Split(StrRev, "dna", , CompareMethod.Text)

                        Dim StrFine As String = StrReverse(StrStartrev(0))
                        StrStart = Split(StrWhere, StrFine, , CompareMethod.Text)
                        StrComb = StrStart(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"

                    Else
                        StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
                    End If
                Else

                    ' UOM Help gets a leading " and " instead of StrWhere, because its select
                    ' below already ends in "where 1=1".
                    If SearchHeader = "UOM Help" Then
                        StrComb = " and " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"

                    Else
                        StrComb = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
                    End If


                End If
            Else
                StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
            End If
        End If

        ' Exact mode uses LIKE with no added wildcards, so it matches the whole value; a % or _
        ' typed by the user still acts as a wildcard.
        If OptExactWith.Checked = True Then
            If Len(StrWhere) Then
                If InStr(1, StrWhere, "like", CompareMethod.Text) > 0 Then
                    Dim StrStart() = Split(StrWhere, "like", , CompareMethod.Text)
                    Dim StrRev As String = StrReverse(StrStart(0))
                    If InStr(1, StrRev, "dna", CompareMethod.Text) > 0 Then
                        Dim StrStartrev() = Split(StrRev, "dna", , CompareMethod.Text)

                        Dim StrFine As String = StrReverse(StrStartrev(0))
                        StrStart = Split(StrWhere, StrFine, , CompareMethod.Text)
                        StrComb = StrStart(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"

                    Else
                        StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
                    End If
                Else


                    If SearchHeader = "UOM Help" Then
                        StrComb = " and " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"

                    Else
                        StrComb = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
                    End If


                End If
            Else
                StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
            End If
        End If

        ' Containing wraps the text in % on both sides, so it matches anywhere in the column.
        If OptContaining.Checked = True Then

            If Len(StrWhere) Then
                If InStr(1, StrWhere, "like", CompareMethod.Text) > 0 Then
                    Dim StrStart() = Split(StrWhere, "like", , CompareMethod.Text)
                    Dim StrRev As String = StrReverse(StrStart(0))
                    If InStr(1, StrRev, "dna", CompareMethod.Text) > 0 Then
                        Dim StrStartrev() = Split(StrRev, "dna", , CompareMethod.Text)

                        Dim StrFine As String = StrReverse(StrStartrev(0))
                        StrStart = Split(StrWhere, StrFine, , CompareMethod.Text)
                        StrComb = StrStart(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"

                    Else
                        StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
                    End If
                Else
                    If SearchHeader = "UOM Help" Then
                        StrComb = " and " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"

                    Else
                        StrComb = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
                    End If


                End If
            Else
                StrComb = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
            End If
        End If
        ' ShipDt is filtered as text in SQL Server style 103 (dd/mm/yyyy), the form a user would
        ' type.
        StrComb = StrComb.Replace("ShipDt", "Convert(Varchar(10),ShipDt,103)")

        If Len(StrActiveColby) > 0 Then
            StrOrderBy = " Order by " & StrActiveColby
            ' Ordering uses style 112 (yyyymmdd) instead, because that text sorts in date order.
            StrOrderBy = StrOrderBy.Replace("ShipDt", "Convert(Varchar(10),ShipDt,112)")
            If RdoAsc.Checked = True Then
                StrOrderBy = StrOrderBy & " Asc"
            Else
                StrOrderBy = StrOrderBy & " Desc"
            End If
        End If

        ' Quotation Help and Order Help always use these fixed orderings, whatever column or
        ' direction was chosen.
        If SearchHeader = "Quotation Help" Then
            StrOrderBy = "Order by QH.Fiscal_Year,qh.quotation_no Desc"
        End If
        If SearchHeader = "Order Help" Then
            StrOrderBy = "Order by ph.fiscal_year,order_no Desc"
        End If

        If SearchHeader = "UOM Help" Then
            StrSelect = "select UOM_Id,UOM_Code,UOM_Description,formalName,UQC,active from ELMEVEX_UOM_MST where 1=1"
            ' " where " is exactly seven characters, so Mid from position 8 keeps the condition
            ' and puts " and " in front of it, joining it to "where 1=1".
            If Microsoft.VisualBasic.Left(StrComb, 7) = " where " Then
                StrComb = " and " & Mid(StrComb, 8)
            End If

            HelpQry = StrSelect & StrComb & StrOrderBy

        ElseIf SearchHeader = "Account Receipt Help" Then
            ' Account Receipt Help leaves out StrGroupBy and the Asc/Desc choice. It sorts by the
            ' clicked column and then by payment_receipt_id ascending, so equal values keep a
            ' stable order.
            HelpQry = " Order by " & StrActiveColby & ", payment_receipt_id asc"
            HelpQry = StrSelect & StrComb & HelpQry
        ElseIf SearchHeader = "Quotation Help" Then
            HelpQry = StrSelect & StrComb & StrGroupBy & StrOrderBy

        ElseIf SearchHeader = "Order Help" Then
            HelpQry = StrSelect & StrComb & StrGroupBy & StrOrderBy
        Else
            HelpQry = StrSelect & StrComb & StrGroupBy & StrOrderBy
        End If

        ' DefText carries the typed text into PopulateControls, where QueryValidator uses it;
        ' IntFirst 2 sends the call down the search path.
        DefText = Trim(txtSrch.Text)
        Call PopulateControls(CmbColChk.SelectedIndex, SearchHeader, 2, "", True)
        txtSrch.Focus()
    End Sub

#End Region


#Region " Form Related Events "
    Private Sub frmHelp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Blanking FirstTimeQuery makes the next opening rebuild its first query from whatever
        ' HelpQry then holds.
        HelpObj.Dispose()
        FirstTimeQuery = ""
    End Sub

    Private Sub frmHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSrch.Focus()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Call SerachNow(StrColName(CmbColChk.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Runs a search and then reloads as a first load with Refresh set, which clears StrWhere,
    ''' StrGroupBy and StrOrderBy and normally reuses the cached first query. If the search failed,
    ''' that cache was cleared, so the reload builds a new first query from the HelpQry that
    ''' SerachNow composed.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call SerachNow(StrColName(CmbColChk.SelectedIndex))
        Call PopulateControls(FDefTextIndx, SearchHeader, 1, "", True)
        OptStartsWith.Checked = True
        txtSrch.Focus()
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button caption is the toggle state. Any caption other than exactly "Full Screen",
        ' including "Close Screen " with its trailing space, restores the normal layout.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            Me.HeaderPnl.Dock = DockStyle.Top
            lstView.Dock = DockStyle.Fill
            btnDock.Text = "Close Screen "
            btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            btnDock.ForeColor = Color.DarkBlue
            btnDock.FlatStyle = FlatStyle.Flat
            lblReturn.Visible = False
            lblLog.SendToBack()
        Else
            Me.WindowState = FormWindowState.Normal
            HeaderPnl.Dock = DockStyle.None
            lstView.Dock = DockStyle.None
            btnDock.Text = "Full Screen"
            btnDock.Dock = DockStyle.None
            btnDock.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            btnDock.ForeColor = Color.Black
            btnDock.FlatStyle = FlatStyle.Standard
            btnDock.Width = 96
            lblReturn.BringToFront()
            lblReturn.Visible = True
            lblLog.BringToFront()
        End If
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Sets HelpDT from the flags. Cancelled gives an empty table. RetImd gives the full fetched
    ''' table and resets the state for the next opening. Otherwise a one-row table is built from the
    ''' first selected list item, so that branch needs a selected item.
    ''' </summary>
    Public Sub SelectedValues()
        If Cancelled = False Then
            If RetImd = False Then
                Dim itmValue As New DataTable
                For index As Integer = 0 To lstView.Columns.Count - 1
                    ' Columns added with a name only are String columns, so every returned value
                    ' is text, whatever its type in the database.
                    itmValue.Columns.Add(StrColName(index))
                Next


                Dim dr As DataRow = itmValue.NewRow()

                For index As Integer = 0 To lstView.Columns.Count - 1
                    ' SubItems(0) is the item's own text, so index n reads table column n and is
                    ' stored under StrColName(n).
                    dr.Item(itmValue.Columns(index)) = lstView.SelectedItems(0).SubItems(index).Text.ToString
                Next

                itmValue.Rows.Add(dr)
                HelpDT = itmValue
            Else
                ' RetImd is cleared here so the next pick from the list builds a single row again.
                RetImd = False
                HelpDT = HelpDS.Tables(0)
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
            End If

        Else
            Dim itmValue As New DataTable
            HelpDT = itmValue
        End If
    End Sub

    Private Sub frmHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call EscapeFunction(sender, e)

    End Sub

    ''' <summary>
    ''' Escape marks the dialog cancelled, leaves HelpDT as an empty table and closes without
    ''' setting DialogResult to OK.
    ''' </summary>
    Public Sub EscapeFunction(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Cancelled = True
            Call SelectedValues()
            Me.Close()
        End If
    End Sub

    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        ' Double-click, Enter in the search box and Enter in the list all take this same path: a
        ' selection is required, and then HelpDT is filled and the form closes with OK.
        If lstView.SelectedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
            txtSrch.Focus()
        Else
            Cancelled = False
            Call SelectedValues()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
                txtSrch.Focus()
            Else
                Cancelled = False
                Call SelectedValues()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Call EscapeFunction(sender, e)
        End If
    End Sub

    Private Sub txtSrch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        Call SelectVal()
    End Sub
    ''' <summary>
    ''' Highlights rows already loaded as the user types, with no server call. It selects the first
    ''' row in list order that matches on the chosen column, ignoring case, and deselects the rows
    ''' before it. An empty search text matches the first row in every mode except Exact.
    ''' </summary>
    Public Sub SelectVal()
        CmbColChk.SelectedItem = CmbColumns.SelectedItem

        ' The CmbColChk index is the table column index, which is also the subitem index, so
        ' zero-width columns do not shift the comparison.
        Dim I As Integer = CmbColChk.SelectedIndex
        If OptStartsWith.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                ' Compares the first Len(txtSrch.Text) characters of the cell. Example: "AB"
                ' matches "abc" but not "xab".
                If Microsoft.VisualBasic.Left(UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text), Len(txtSrch.Text)) = UCase(txtSrch.Text) Then
                    lstView.Items(index).Focused = True
                    lstView.Items(index).Selected = True
                    lstView.Items(index).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(index).Selected = False
                End If

            Next
        End If

        If OptExactWith.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                If UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text) = UCase(txtSrch.Text) Then
                    lstView.Items(index).Focused = True
                    lstView.Items(index).Selected = True
                    lstView.Items(index).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(index).Selected = False
                End If
            Next
        End If

        If OptContaining.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                ' InStr returns the match position, or 0 when there is none, and a nonzero value
                ' counts as True; an empty search text gives 1 and so matches the first row.
                If InStr(UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text), UCase(txtSrch.Text), CompareMethod.Binary) Then
                    lstView.Items(index).Focused = True
                    lstView.Items(index).Selected = True
                    lstView.Items(index).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(index).Selected = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like SelectVal but paints matching rows DodgerBlue instead of selecting them in the
    ''' Starts With and Exact modes. In Exact mode the loop does not stop, so every matching row is
    ''' painted; Containing mode still selects the first match.
    ''' </summary>
    Public Sub SelectVal_New(ByVal e As System.EventArgs)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem

        Dim I As Integer = CmbColChk.SelectedIndex
        If OptStartsWith.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                If Microsoft.VisualBasic.Left(UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text), Len(txtSrch.Text)) = UCase(txtSrch.Text) Then
                    lstView.Items(index).BackColor = Color.DodgerBlue
                    lstView.Items(index).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(index).BackColor = Color.FloralWhite
                End If

            Next
        End If

        If OptExactWith.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                If UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text) = UCase(txtSrch.Text) Then
                    lstView.Items(index).BackColor = Color.DodgerBlue
                    lstView.Items(index).EnsureVisible()
                Else
                    lstView.Items(index).Selected = False
                End If
            Next
        End If

        If OptContaining.Checked = True Then
            For index As Integer = 0 To lstView.Items.Count - 1
                If InStr(UCase(lstView.Columns(I).ListView.Items(index).SubItems(I).Text), UCase(txtSrch.Text), CompareMethod.Binary) Then
                    lstView.Items(index).Focused = True
                    lstView.Items(index).Selected = True
                    lstView.Items(index).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(index).Selected = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Changing the column reruns the highlight with the current text against the new column, with
    ''' no server call.
    ''' </summary>
    Private Sub CmbColumns_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectionChangeCommitted
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Call SelectVal()
    End Sub

    Private Sub lstView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
                txtSrch.Focus()
            Else
                Cancelled = False
                Call SelectedValues()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Call EscapeFunction(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A header click makes that column the search column and runs a server search sorted by it, in
    ''' the direction set by RdoAsc.
    ''' </summary>
    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        CmbColumns.SelectedItem = Trim(lstView.Columns.Item(e.Column).Text)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Call btnGo_Click(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Asks for confirmation before closing. This path does not touch HelpDT, so it keeps the empty
    ''' table set by the last PopulateControls call, unless a single-row result was already
    ''' returned.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Dim result As DialogResult

        result = MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo _
                    , MessageBoxIcon.Information)
        If result = DialogResult.Yes Then

            Me.Close()

        End If
    End Sub

    Private Sub lstView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstView.MouseClick
    End Sub


End Class
End Namespace
