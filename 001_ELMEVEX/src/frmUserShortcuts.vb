' Edits one user's menu shortcuts on the tree tv1. Each node's check box holds Enable, its icon
' holds visibility, and its Tag (an Object array) holds per-action "Y"/"N" flags, which are shown
' and edited through the check boxes in gbPrev. A user is picked in userHelp, which loads that
' user's stored rows and fills the tree. btnSave then flattens the tree through SaveUserDetails
' and PrintRecursive into tblUserRights rows and sends them as XML to the web service. NodeCount
' and MarkedCount are shared counters that must be zeroed before IsAllVisible or IsAllChecked.
' SettingAllBoxes stops the "all" boxes from writing back into the tree while code updates them.
Imports System.Xml

Namespace ELMEVEX
Public Class frmUserShortcuts
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' VisibleIndex and NotVisibleIndex are image-list positions on tree nodes; a node's ImageIndex
    ''' is the only place its visibility is kept and read back when saving.
    ''' </summary>
    Const VisibleIndex As Integer = 1
    Const NotVisibleIndex As Integer = 0
    ''' <summary>
    ''' Positions inside each node's Tag array where the per-action flags are read and written;
    ''' CHeckChanged uses the same numbers as literals.
    ''' </summary>
    Const [New] As Integer = 4
    Const Edit As Integer = 5
    Const Delete As Integer = 6
    Const Search As Integer = 7
    Const Print As Integer = 10
    Const Cancel As Integer = 8
    Const SLNO As Integer = 9
    Const Save As Integer = 11

    ''' <summary>
    ''' Set to "Y" by SaveUserDetails before each top-level node and to "N" by PrintRecursive before
    ''' each child; it is read when each row is built.
    ''' </summary>
    Dim Parent As String

    ''' <summary>
    ''' Running row number across one save; SaveUserDetails puts it back to 0 afterwards.
    ''' </summary>
    Dim IntSLNo As Integer = 0
    Dim MarkedCount As Long = 0
    Dim NodeCount As Long = 0
    Dim BC As Object
    ''' <summary>
    ''' Set by RecursiveSearch on the first hit; each level of the search checks it to stop early,
    ''' and SearchMenu clears it before every search.
    ''' </summary>
    Dim bfound As Boolean = False
    Dim SettingAllBoxes As Boolean = False

    ''' <summary>
    ''' Walks the tree pre-order, adding one row per node before its children. For a root A with
    ''' children B and C, then a root D, the rows are A SlNo 1 Parent "Y", B 2 "N", C 3 "N", D 4
    ''' "Y". A node whose Tag is Nothing adds no row, and its subtree is skipped.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal DT As DataTable, ByVal Userid As Integer)

        Dim dr As DataRow = DT.NewRow()
        dr("UserId") = Userid
        Dim Dat() As Object = CType(n.Tag, Object())
        If Dat Is Nothing Then Exit Sub
        ' The second-to-last Tag element is the menu key. "X" marks a node without its own key, so
        ' a name is built from the node and its parent instead: a node "Print " under "Sales"
        ' gives "XPrintSales".
        If Dat(Dat.Length - 2).ToString = "X" Then
            dr("MenuName") = "X" & Trim(n.Text) & Trim(n.Parent.Text)
        Else
            dr("MenuName") = Dat(Dat.Length - 2).ToString
        End If
        ' Accelerator ampersands are dropped, so "&File" is stored as "File".
        dr("DisplayName") = n.Text.Replace("&", "")
        dr("ModifyId") = gblUserId
        If n.Checked = True Then
            dr("Enable") = "Y"
        Else
            dr("Enable") = "N"
        End If
        dr("New") = Dat([New])
        dr("Edit") = Dat(Edit)
        dr("Del") = Dat(Delete)
        dr("Search") = Dat(Search)
        dr("Cancel") = Dat(Cancel)
        ' Incremented before use, so the first row of a save gets 1.
        IntSLNo += 1
        dr("SlNo") = IntSLNo
        dr("Print") = Dat(Print)
        dr("Save") = Dat(Save)
        dr("Product") = "T"
        dr("Parent") = Parent
        If n.ImageIndex = VisibleIndex Then
            dr("Visible") = "Y"
        Else
            dr("Visible") = "N"
        End If
        DT.Rows.Add(dr)
        For Each No As TreeNode In n.Nodes
            ' Only rows for top-level nodes keep the "Y"; every deeper row gets "N".
            Parent = "N"
            PrintRecursive(No, DT, Userid)
        Next

    End Sub
    ''' <summary>
    ''' The column names must match the keys PrintRecursive writes exactly, because the DataRow
    ''' indexer throws for an unknown column name.
    ''' </summary>
    Public Function SaveUserDetails(ByVal UserID As Integer, ByVal Tree As TreeView)
        Dim DsMenu As New DataSet()
        Dim DtMenuItems As New DataTable("tblUserRights")
        With DtMenuItems
            .Columns.Add("UserId", System.Type.GetType("System.Int32"))
            .Columns.Add("MenuName", System.Type.GetType("System.String"))
            .Columns.Add("Enable", System.Type.GetType("System.String"))
            .Columns.Add("Visible", System.Type.GetType("System.String"))
            .Columns.Add("New", System.Type.GetType("System.String"))
            .Columns.Add("Edit", System.Type.GetType("System.String"))
            .Columns.Add("Del", System.Type.GetType("System.String"))
            .Columns.Add("Search", System.Type.GetType("System.String"))
            .Columns.Add("Cancel", System.Type.GetType("System.String"))
            .Columns.Add("SlNo", System.Type.GetType("System.Int32"))
            .Columns.Add("Print", System.Type.GetType("System.String"))
            .Columns.Add("Save", System.Type.GetType("System.String"))
            .Columns.Add("Product", System.Type.GetType("System.String"))
            .Columns.Add("DisplayName", System.Type.GetType("System.String"))
            .Columns.Add("Parent", System.Type.GetType("System.String"))
            .Columns.Add("ModifyId", System.Type.GetType("System.Int64"))
        End With
        DsMenu.Tables.Add(DtMenuItems)
        For Each Node As TreeNode In Tree.Nodes
            Parent = "Y"
            PrintRecursive(Node, DsMenu.Tables(0), UserID)

        Next
        ' Without this reset, the next save would continue numbering from the last row of this
        ' one.
        IntSLNo = 0
        Dim ws As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Dim xd As XmlDocument = New XmlDocument()
        ' GetXml gives the rows without a schema; the service receives them as an XmlDocument.
        xd.LoadXml(DsMenu.GetXml())
        ' This runs inside the Try after the service call, so an exception while writing this file
        ' is shown in the message box.
        Try
            ws.sSaveUserShortcuts(xd)
            MsgBox("Saved !", MsgBoxStyle.Information, Me.Text)
            DsMenu.WriteXml("C:\XmlData\Shortcuts.xml")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' Outside the Try, so the service is disposed both after success and after a caught error.
        ws.Dispose()
    End Function
    ''' <summary>
    ''' "T" matches the Product value written on every saved row. The returned XML is re-parsed into
    ''' a new document, and the service is disposed before cnvtToDs turns it into a DataSet.
    ''' </summary>
    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet

        Dim ws As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Dim xd As XmlDocument = New XmlDocument()
        xd.LoadXml(ws.sGetUserShortcuts(UserID, "T").OuterXml)
        ws.Dispose()
        Return cnvtToDs(xd)
    End Function
    ''' <summary>
    ''' Setting Checked on each node raises tv1's AfterCheck, which also pushes the state to
    ''' children and recomputes cbEnbALl.
    ''' </summary>
    Public Sub EnableRecursive(ByVal Nodes As TreeNode, ByVal State As Boolean)
        Nodes.Checked = State

        For Each Node As TreeNode In Nodes.Nodes
            EnableRecursive(Node, State)
        Next
    End Sub
    Public Sub EnableAllNode(ByVal Tree As TreeView, ByVal State As Boolean)
        For Each Nodes As TreeNode In Tree.Nodes
            EnableRecursive(Nodes, State)
        Next
    End Sub

    ''' <summary>
    ''' Both indexes are set so the icon does not change when the node is selected.
    ''' </summary>
    Public Sub SetImageIndexRecursive(ByVal Nodes As TreeNode, ByVal Index As Integer)
        Nodes.ImageIndex = Index
        Nodes.SelectedImageIndex = Index

        For Each Node As TreeNode In Nodes.Nodes
            SetImageIndexRecursive(Node, Index)
        Next
    End Sub
    Public Sub SetImageIndexAllNode(ByVal Tree As TreeView, ByVal Index As Integer)
        For Each Nodes As TreeNode In Tree.Nodes
            SetImageIndexRecursive(Nodes, Index)
        Next
    End Sub

    ''' <summary>
    ''' NodeCount counts every node visited and MarkedCount counts the visible ones, both as shared fields. Callers
    ''' must zero them first. For example, 5 nodes with 3 visible gives MarkedCount=3, NodeCount=5, and IsAllVisible
    ''' returns Indeterminate.
    ''' </summary>
    Public Function RecursiveIsAllVisible(ByVal Node As TreeNode, ByRef State As CheckState)
        NodeCount += 1
        If Node.ImageIndex = VisibleIndex Then
            If State = CheckState.Indeterminate Then Exit Function
            MarkedCount += 1
            State = CheckState.Checked
        End If

        For Each Nodes As TreeNode In Node.Nodes
            RecursiveIsAllVisible(Nodes, State)
        Next
    End Function
    Public Function IsAllVisible(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        For Each Node As TreeNode In Tree.Nodes
            RecursiveIsAllVisible(Node, State)
        Next
        ' The result comes from the counts, not from State; an empty tree gives 0 = 0 and so
        ' returns Checked.
        If MarkedCount = NodeCount Then
            Return CheckState.Checked
        ElseIf MarkedCount = 0 Then
            Return CheckState.Unchecked
        Else
            Return CheckState.Indeterminate
        End If
    End Function
    ''' <summary>
    ''' A right click does not move the TreeView selection, so the node under the pointer is
    ''' selected first and the menu handlers act on it. Menu item 0 mirrors visibility and item 1
    ''' mirrors Checked.
    ''' </summary>
    Private Sub tv1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv1.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim Selected As TreeNode = tv1.GetNodeAt(e.X, e.Y)
            If Selected Is Nothing Then Exit Sub
            tv1.SelectedNode = Selected
            cmnu1.MenuItems(1).Checked = Selected.Checked
            If Selected.ImageIndex = VisibleIndex Then
                cmnu1.MenuItems(0).Checked = True
            Else
                cmnu1.MenuItems(0).Checked = False
            End If
            ' cbVisAll's handler returns on Indeterminate, so this changes no node icons.
            cbVisAll.CheckState = CheckState.Indeterminate
            cmnu1.Show(tv1, New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Toggles the selected node's icon and copies the new icon to its direct children only;
    ''' grandchildren keep their own icons. The "all visible" box is then recomputed.
    ''' </summary>
    Private Sub tv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tv1.DoubleClick
        Dim SelNode As TreeNode = tv1.SelectedNode
        If SelNode Is Nothing Then Exit Sub
        If SelNode.ImageIndex = NotVisibleIndex Then
            SelNode.ImageIndex = VisibleIndex
            SelNode.SelectedImageIndex = VisibleIndex
        Else
            SelNode.ImageIndex = NotVisibleIndex
            SelNode.SelectedImageIndex = NotVisibleIndex
        End If
        Dim IsVis As Boolean
        If IsVis = True Then Exit Sub
        For Each Nos As TreeNode In SelNode.Nodes
            IsVis = True
            Nos.ImageIndex = SelNode.ImageIndex
            Nos.SelectedImageIndex = SelNode.SelectedImageIndex
        Next
        IsVis = False

        ' SettingAllBoxes makes the cbVisAll and cbEnbALl CheckedChanged handlers return. Without it, showing
        ' the computed state would re-apply it to every node in the tree.
        SettingAllBoxes = True
        NodeCount = 0 : MarkedCount = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        SettingAllBoxes = False

        SelNode.Expand()

    End Sub
    Private Sub tv1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        gbPrev.Text = e.Node.Text
        Dim Dat() As Object = CType(e.Node.Tag, Object())
        If Dat Is Nothing Then Exit Sub
        If Dat([New]) = "Y" Then
            cbNew.Checked = True
        Else
            cbNew.Checked = False
        End If
        If Dat(Edit) = "Y" Then
            cbEdit.Checked = True
        Else
            cbEdit.Checked = False
        End If
        If Dat(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
        If Dat(Search) = "Y" Then
            cbSearch.Checked = True
        Else
            cbSearch.Checked = False
        End If
        If Dat(Delete) = "Y" Then
            cbDelete.Checked = True
        Else
            cbDelete.Checked = False
        End If
        If Dat(Print) = "Y" Then
            cbPrint.Checked = True
        Else
            cbPrint.Checked = False
        End If
        If Dat(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the node's flags in the gbPrev boxes. Each box that changes raises CHeckChanged, which
    ''' writes the same value back into this node's Tag, because SelectedNode is already the new
    ''' node.
    ''' </summary>
    Private Sub tv1_AfterSelect1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterSelect

        gbPrev.Text = e.Node.Text

        Dim Dat() As Object = CType(e.Node.Tag, Object())
        If Dat Is Nothing Then Exit Sub
        If Dat([New]) = "Y" Then
            cbNew.Checked = True
        Else
            cbNew.Checked = False
        End If
        If Dat(Edit) = "Y" Then
            cbEdit.Checked = True
        Else
            cbEdit.Checked = False
        End If
        If Dat(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
        If Dat(Search) = "Y" Then
            cbSearch.Checked = True
        Else
            cbSearch.Checked = False
        End If
        If Dat(Delete) = "Y" Then
            cbDelete.Checked = True
        Else
            cbDelete.Checked = False
        End If
        If Dat(Print) = "Y" Then
            cbPrint.Checked = True
        Else
            cbPrint.Checked = False
        End If
        If Dat(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Unlike a double-click, this toggles only the selected node and leaves its children
    ''' unchanged.
    ''' </summary>
    Private Sub mnuvisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuvisible.Click
        Dim SelNode As TreeNode = tv1.SelectedNode
        If SelNode Is Nothing Then Exit Sub
        mnuvisible.Checked = Not mnuvisible.Checked
        If mnuvisible.Checked = True Then
            SelNode.ImageIndex = VisibleIndex
            SelNode.SelectedImageIndex = VisibleIndex
        Else
            SelNode.ImageIndex = NotVisibleIndex
            SelNode.SelectedImageIndex = NotVisibleIndex
        End If
        SettingAllBoxes = True
        NodeCount = 0
        MarkedCount = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        SettingAllBoxes = False
    End Sub

    Private Sub mnuEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnable.Click
        Dim SelNode As TreeNode = tv1.SelectedNode
        If SelNode Is Nothing Then Exit Sub
        mnuEnable.Checked = Not mnuEnable.Checked
        ' Setting Checked raises AfterCheck, which copies the state to the subtree and updates
        ' cbEnbALl.
        SelNode.Checked = mnuEnable.Checked
    End Sub
    Public Sub userHelp(Optional ByVal Repeat As Boolean = False)
        Dim Auth As New Authentication
        Dim mdi As New MdiMain
        Dim Gb As New clsGblSearch
        Dim Ret As clsGblSearch.UsersType
        ' With Repeat, the lookup starts without a code and the user fields stay as they are. The
        ' tree then shows the picked user's stored settings, while tbuserCode.Tag, which btnSave
        ' uses, still holds the earlier user, so saving writes those settings to the earlier user.
        If Repeat Then
            Ret = Gb.UsersHelp("", 1, "Y", "Users Help")
        Else
            Ret = Gb.UsersHelp(tbuserCode.Text, 1, "Y", "Users Help")
        End If
        If Ret.Ret = True Then
            If Repeat = False Then
                tbuserCode.Text = Ret.UserCode
                tbuserCode.Tag = Ret.userid
                tbUserName.Text = Ret.UserName
                tbDept.Text = Ret.Dept
                tbDesig.Text = Ret.Designation
                tbuserCode.Tag = Ret.userid
            End If

            ' A user with no shortcuts yet gets an empty list: every menu still gets its tag, and
            ' starts hidden.
            Dim Ds As DataSet = LoadUserDetails(Ret.userid)
            If Ds.Tables.Count = 0 Then Ds.Tables.Add()
            Auth.Filter(mdi, Ds, VisibleIndex, 0)
            Auth.LoadMenuItemsToTree(mdi, tv1)
            tv1.ExpandAll()
            SettingAllBoxes = True
            NodeCount = 0
            MarkedCount = 0
            cbVisAll.CheckState = IsAllVisible(tv1)
            SettingAllBoxes = False
        End If

    End Sub
    Private Sub tbuserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbuserCode.KeyDown


        ' Enter or F2 opens the lookup, filtered by the code typed so far.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then userHelp()


    End Sub
    Private Sub TextBoxKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub cbSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelectAll.CheckedChanged
        ' CHeckChanged sets this box to Indeterminate part-way through the cascade below.
        ' Indeterminate reads as Checked, so without this guard, unchecking would re-enter here
        ' and check all six boxes again.
        If cbSelectAll.CheckState = CheckState.Indeterminate Then Exit Sub
        If cbSelectAll.Checked = True Then
            cbNew.Checked = True
            cbDelete.Checked = True
            cbSave.Checked = True
            cbEdit.Checked = True
            cbSearch.Checked = True
            cbPrint.Checked = True
        Else
            cbNew.Checked = False
            cbDelete.Checked = False
            cbSave.Checked = False
            cbEdit.Checked = False
            cbSearch.Checked = False
            cbPrint.Checked = False
        End If
    End Sub
    Private Sub cbEnbALl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnbALl.CheckedChanged
        ' tv1_AfterCheck sets this box with SettingAllBoxes raised; without the guard, its
        ' computed state would be applied to every node.
        If SettingAllBoxes = True Then Exit Sub
        If cbEnbALl.CheckState = CheckState.Indeterminate Then Exit Sub
        EnableAllNode(tv1, cbEnbALl.Checked)
    End Sub

    Private Sub cbVisAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVisAll.CheckedChanged
        If SettingAllBoxes = True Then Exit Sub
        If cbVisAll.CheckState = CheckState.Indeterminate Then Exit Sub
        ' 0 is NotVisibleIndex, so unchecking hides every node.
        Dim Index As Integer = 0
        If cbVisAll.Checked = True Then Index = VisibleIndex
        SetImageIndexAllNode(tv1, Index)
    End Sub
    Public Function RecursiveIsAllChecked(ByVal Node As TreeNode, ByRef State As CheckState)
        NodeCount += 1
        If Node.Checked = True Then
            If State = CheckState.Indeterminate Then Exit Function
            MarkedCount += 1
            State = CheckState.Checked
        End If

        For Each Nodes As TreeNode In Node.Nodes
            RecursiveIsAllChecked(Nodes, State)
        Next
    End Function
    ''' <summary>
    ''' Same counting as IsAllVisible, but over node Checked states, and NodeCount and MarkedCount must be zeroed
    ''' first.
    ''' </summary>
    Public Function IsAllChecked(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        For Each Node As TreeNode In Tree.Nodes
            RecursiveIsAllChecked(Node, State)
        Next
        If MarkedCount = NodeCount Then
            Return CheckState.Checked
        ElseIf MarkedCount = 0 Then
            Return CheckState.Unchecked
        Else
            Return CheckState.Indeterminate
        End If
    End Function
    ''' <summary>
    ''' Hooks CHeckChanged to every control in gbPrev, each taken as a CheckBox, so any permission
    ''' box edits the selected node's Tag.
    ''' </summary>
    Private Sub frmUserRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim obj As System.Windows.Forms.CheckBox
        For Each obj In gbPrev.Controls
            AddHandler obj.CheckedChanged, AddressOf CHeckChanged
        Next
    End Sub
    ''' <summary>
    ''' Loops over all MDI children without stopping, so if several share the name the last one
    ''' wins; it returns Nothing when none match.
    ''' </summary>
    Public Function FindForm(ByVal frmName As String, ByVal frmParent As Form) As Form
        Dim mdichild As Form
        FindForm = Nothing
        If frmParent.HasChildren Then
            For Each mdichild In frmParent.MdiChildren
                If mdichild.Name = frmName Then FindForm = mdichild
            Next
        Else
            FindForm = Nothing
        End If
    End Function
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' tbuserCode.Tag holds the user id set by userHelp; a zero value stops the save.
        If Val(tbuserCode.Tag) = 0 Then
            MsgBox("Pls Select the UserCode", MsgBoxStyle.Information, Me.Text)
            tbuserCode.Focus()
            Exit Sub
        End If
        SaveUserDetails(CInt(Val(tbuserCode.Tag)), tv1)

        ' The new FrmDisplayShortcuts is only used to read its Name. This form closes only when
        ' such a form is open under the same MDI parent; otherwise it stays open after saving.
        Dim s As New FrmDisplayShortcuts
        Dim Frm As New Form
        Frm = FindForm(s.Name, Me.MdiParent)
        If IsNothing(Frm) = True Then
            Exit Sub
        End If
        CType(Frm, FrmDisplayShortcuts).BtnRefresh.Visible = True

        Me.Close()
    End Sub
    ''' <summary>
    ''' The literal indexes equal the New, Edit, Save, Delete, Print, Search and Cancel constants,
    ''' so a change to one must be made in both. cbSelectAll is then set from six boxes; cbCancel is
    ''' not counted.
    ''' </summary>
    Private Sub CHeckChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim SelNode As TreeNode = tv1.SelectedNode
        Dim CKB As CheckBox = CType(sender, System.Windows.Forms.CheckBox)
        If SelNode Is Nothing Then Exit Sub
        Dim Dat() As Object = CType(SelNode.Tag, Object())
        Dim DIndex As Integer = -1
        Select Case UCase(CKB.Name)
            Case "CBNEW" : DIndex = 4
            Case "CBEDIT" : DIndex = 5
            Case "CBSAVE" : DIndex = 11
            Case "CBDELETE" : DIndex = 6
            Case "CBPRINT" : DIndex = 10
            Case "CBSEARCH" : DIndex = 7
            Case "CBCANCEL" : DIndex = 8
        End Select
        If DIndex <> -1 Then
            If CKB.Checked Then
                Dat(DIndex) = "Y"
            Else
                Dat(DIndex) = "N"
            End If
            SelNode.Tag = Dat
            If cbNew.Checked And cbDelete.Checked And cbSave.Checked And cbEdit.Checked And cbSearch.Checked And cbPrint.Checked Then
                cbSelectAll.CheckState = CheckState.Checked
            ElseIf cbNew.Checked = False And cbDelete.Checked = False And cbSave.Checked = False And cbEdit.Checked = False And cbSearch.Checked = False And cbPrint.Checked = False Then
                cbSelectAll.CheckState = CheckState.Unchecked
            Else : cbSelectAll.CheckState = CheckState.Indeterminate
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting each direct child's Checked raises AfterCheck again for that child, so the state
    ''' reaches the whole subtree. SettingAllBoxes keeps the recomputed cbEnbALl from re-applying
    ''' itself to all nodes.
    ''' </summary>
    Private Sub tv1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterCheck
        SettingAllBoxes = True
        Dim Chg As Boolean
        If Chg = True Then Exit Sub
        For Each Nos As TreeNode In e.Node.Nodes
            Chg = True
            Nos.Checked = e.Node.Checked
        Next
        Chg = False
        NodeCount = 0
        MarkedCount = 0
        cbEnbALl.CheckState = IsAllChecked(tv1)
        SettingAllBoxes = False
    End Sub
    ''' <summary>
    ''' Matches case-insensitively on any substring of the node text, walking pre-order, and stops
    ''' at the first hit. The search always starts from the top, so repeating it finds the same
    ''' node. Empty search text matches the first root node.
    ''' </summary>
    Public Function RecursiveSearch(ByVal Node As TreeNode)
        If Node.Text.ToUpper.LastIndexOf(Trim(tbSearch.Text).ToUpper) > -1 Then
            bfound = True
            tv1.SelectedNode = Node
            Node.Expand()
            tv1.Focus()
        ElseIf bfound = False Then
            For Each Nodes As TreeNode In Node.Nodes
                If bfound = True Then Exit Function
                RecursiveSearch(Nodes)
            Next
        End If
    End Function
    Public Function MenuSearch(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        For Each Node As TreeNode In Tree.Nodes
            If bfound = True Then Exit For
            RecursiveSearch(Node)
        Next
    End Function

    ''' <summary>
    ''' bfound is cleared first; otherwise a hit from the previous search would stop this one before
    ''' it looks at any node.
    ''' </summary>
    Public Sub SearchMenu()
        bfound = False
        MenuSearch(tv1)
        If bfound = False Then
            MsgBox("Menu Not Found !", vbExclamation + vbOKOnly, Me.Text)
            tbSearch.Focus()
        End If
    End Sub
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        SearchMenu()
    End Sub

    Private Sub tbSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then SearchMenu()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        userHelp()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepeat.Click
        userHelp(True)
    End Sub

    Private Sub tbDept_TextChanged(sender As Object, e As EventArgs) Handles tbDept.TextChanged

    End Sub

    Private Sub gbPrev_Enter(sender As Object, e As EventArgs) Handles gbPrev.Enter

    End Sub

    ''' <summary>
    ''' Closes only after the user confirms with Yes to Global_StrCloseMessage.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim result As DialogResult
        result = MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Every close path in this form, including btnSave, btnExit and Escape, passes through
    ''' Esc_FormClosing with the closing event arguments.
    ''' </summary>
    Private Sub frmUserRights_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub frmUserRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
