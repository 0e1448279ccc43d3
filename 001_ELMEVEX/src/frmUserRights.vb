' Edits one user's menu rights in a tree view and saves them through a web service. Choosing a
' user in userHelp loads that user's rights from the service, and the tree is then filled from
' them. In each node, Checked means enabled, ImageIndex means visible, and the Tag array holds the
' per-action Y/N flags. The privilege check boxes write into the selected node's Tag.
' SaveUserDetails flattens the tree in pre-order into a DataTable and sends it as XML. The
' form-level SettingAllBoxes guard, the MarkedCount/NodeCount counters and bfound are shared
' between handlers, so callers must set or reset them in the order the handlers show.
Imports System.Xml
Namespace ELMEVEX
Public Class frmUserRights
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visibility is stored as the node's image index: index 1 in the tree's image list means
    ''' visible, and PrintRecursive and IsAllVisible read it back the same way.
    ''' </summary>
    Private Const VisibleIndex As Integer = 1
    Private Const NotVisibleIndex As Integer = 0
    '-- IntSLNo counts the SlNo of the rows written by PrintRecursive
    Dim IntSLNo As Integer = 0
    '-- the indices of the New,Edit,Delete,Search,Print flags in the Tag array of a node
    Private Const [New] As Integer = 4
    Private Const Edit As Integer = 5
    Private Const Delete As Integer = 6
    Private Const Search As Integer = 7
    Private Const Print As Integer = 10
    ''' <summary>
    ''' Cancel and Save are also positions in a node's Tag array: CHeckChanged writes the cbCancel
    ''' and cbSave boxes there, and PrintRecursive copies them to the Cancel and Save columns.
    ''' </summary>
    Private Const Cancel As Integer = 8
    Private Const SLNO As Integer = 9
    Private Const Save As Integer = 11

    ''' <summary>
    ''' MarkedCount and NodeCount are counters shared by IsAllVisible and IsAllChecked: NodeCount counts every node
    ''' visited, MarkedCount the visible or checked ones. They are form-level and add up across calls, so
    ''' callers reset both to 0 first.
    ''' </summary>
    Dim MarkedCount As Long = 0
    Dim NodeCount As Long = 0
    Dim BC
    Dim bfound As Boolean = False
    '---- SettingAllBoxes is True while the form itself updates the Enable All / Make All Visible check boxes
    Dim SettingAllBoxes As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Adds one row for this node and then recurses into its children, so rows come out in
    ''' pre-order and IntSLNo numbers them in that order. For example, root gets 1, its first child
    ''' 2, that child's child 3 and the root's second child 4. A node whose Tag is Nothing adds no
    ''' row, and none of its descendants are visited either.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal DT As DataTable, ByVal Userid As Integer)
        '-- printrecursive recursively writes the nodes of the treeview to the data table ( ds.tables[0] )
        Dim dr As DataRow
        '-- Create new empty row from the supplied DataTable
        dr = DT.NewRow
        dr("UserId") = Userid
        Dim Atag() As Object = n.Tag
        ' The row was created but is only attached to the table by DT.Rows.Add, so leaving here
        ' adds nothing.
        If Atag Is Nothing Then Exit Sub

        ' The second-to-last Tag element normally holds the menu name. When it is "X", the name is
        ' built from the node's text and its parent's text instead. For example, a node "Open"
        ' under "File" gives "XOpenFile".
        If Atag(Atag.Length - 2).ToString = "X" Then
            dr("MenuName") = "X" + Trim(n.Text) + Trim(n.Parent.Text)
        Else
            dr("MenuName") = Atag(Atag.Length - 2).ToString
        End If
        ' Ampersands are the menu accelerator markers, and they are stripped so the stored display
        ' name is plain text.
        dr("DisplayName") = n.Text.Replace("&", "")
        dr("ModifyId") = gblUserId
        If n.Checked Then
            dr("Enable") = "Y"
        Else
            dr("Enable") = "N"
        End If
        ' The action flags are copied from the Tag array as they are, so they hold whatever
        ' CHeckChanged or the loader put there, normally "Y" or "N".
        dr("New") = Atag([New])
        dr("Edit") = Atag(Edit)
        dr("Del") = Atag(Delete)
        dr("Search") = Atag(Search)
        dr("Cancel") = Atag(Cancel)
        IntSLNo = IntSLNo + 1
        dr("SlNo") = IntSLNo
        dr("Print") = Atag(Print)
        dr("Save") = Atag(Save)
        dr("Product") = "T"
        If n.ImageIndex = VisibleIndex Then
            dr("Visible") = "Y"
        Else
            dr("Visible") = "N"
        End If
        DT.Rows.Add(dr)

        Dim tmpn As TreeNode
        For Each tmpn In n.Nodes
            PrintRecursive(tmpn, DT, Userid)
        Next
    End Sub

    '----------------------------------------------------
    ' Function	: SaveUserDetails
    ' Purpose 	: For Saving all the User Details for a Login user for Rights to Menu System Wise
    '----------------------------------------------------
    Public Function SaveUserDetails(ByVal UserID As Integer, ByVal Tree As TreeView)

        '--this function saves the User rights for a given UserId from the treeview
        Dim ds As New DataSet
        '-- Create the DataTable of UserRights
        Dim DT As New DataTable("tblUserRights")
        '-- add columns order must be the same as insert sp
        With DT
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("MenuName", Type.GetType("System.String"))
            .Columns.Add("Enable", Type.GetType("System.String"))
            .Columns.Add("Visible", Type.GetType("System.String"))
            .Columns.Add("New", Type.GetType("System.String"))
            .Columns.Add("Edit", Type.GetType("System.String"))
            .Columns.Add("Del", Type.GetType("System.String"))
            .Columns.Add("Search", Type.GetType("System.String"))
            .Columns.Add("Cancel", Type.GetType("System.String"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("Print", Type.GetType("System.String"))
            .Columns.Add("Save", Type.GetType("System.String"))
            .Columns.Add("Product", Type.GetType("System.String"))
            .Columns.Add("DisplayName", Type.GetType("System.String"))
            .Columns.Add("ModifyId", Type.GetType("System.Int64"))
        End With
        '-- add the DataTable
        ds.Tables.Add(DT)

        '-- write data from treeview to the datatable
        Dim n As TreeNode
        ' Only the top-level nodes are walked here, and PrintRecursive reaches every deeper node
        ' itself.
        For Each n In Tree.Nodes
            PrintRecursive(n, ds.Tables(0), UserID)
        Next

        '-- send the data to the service
        IntSLNo = 0
        Dim wServ As New WovenServ.WovenService
        Dim xml As New XmlDocument
        ' GetXml serialises the whole DataSet, giving one tblUserRights element per row under the
        ' DataSet's root element, and this document is what the service receives.
        xml.LoadXml(ds.GetXml)
        Try


            ' Success and failure are both reported here in a message box, and the caller gets
            ' True back only when the service call succeeded.
            wServ.sSaveUserRights(xml)

            MsgBox("Saved !", MsgBoxStyle.Information, Me.Text)
            SaveUserDetails = True
            ' This runs after the service call, so an error writing this file is shown by the
            ' message box below and does not stop the save.
            ds.WriteXml("C:\XmlData\Delivary.xml")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' Disposal happens after the Try block, so the service proxy is released on both success
        ' and failure.
        wServ.Dispose()
    End Function

    '--------------------------------------------------
    ' Function	: LoadUserDetails
    ' Purpose 	: For Loading the USerDetails from the Database for a given User
    ' Parameter : UserId
    '----------------------------------------------------
    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet
        '-- Loaduser Details Loads the user details for a given userid and product.
        Dim wServ As New WovenServ.WovenService
        Dim xml As New XmlDocument
        ' The returned node's OuterXml is parsed again into a new XmlDocument, which cnvtToDs then
        ' turns into a DataSet. "T" is the same product code PrintRecursive writes into every row.
        xml.LoadXml(wServ.sGetUserRights(UserID, "T").OuterXml)
        wServ.Dispose()
        '-- convert the xml to dataset
        Return cnvtToDs(xml)
    End Function

    '-------------------------------------------------
    ' Function	: EnableRecursive
    '----------------------------------------------------
    Public Sub EnableRecursive(ByVal Nodes As TreeNode, ByVal State As Boolean)
        ' Setting Checked raises tv1_AfterCheck for this node, which also pushes the state to its
        ' children and recomputes the Enable All box.
        Nodes.Checked = State
        Dim n As TreeNode
        For Each n In Nodes.Nodes
            EnableRecursive(n, State)
        Next
    End Sub

    '-------------------------------------------------
    ' Function	: EnableAllNode
    '----------------------------------------------------
    Public Sub EnableAllNode(ByVal Tree As TreeView, ByVal State As Boolean)
        Dim n As TreeNode
        For Each n In Tree.Nodes
            EnableRecursive(n, State)
        Next
    End Sub

    '-------------------------------------------------
    ' Function	: SetImageIndexRecursive
    '----------------------------------------------------
    Public Sub SetImageIndexRecursive(ByVal Nodes As TreeNode, ByVal Index As Integer)
        ' SelectedImageIndex is set too, so the visibility icon does not change when the node is
        ' selected.
        Nodes.ImageIndex = Index
        Nodes.SelectedImageIndex = Index
        Dim n As TreeNode
        For Each n In Nodes.Nodes
            SetImageIndexRecursive(n, Index)
        Next


    End Sub

    '------------------------------------------------------
    ' Function	: SetImageIndexAllNode
    '----------------------------------------------------
    Public Sub SetImageIndexAllNode(ByVal Tree As TreeView, ByVal Index As Integer)
        Dim n As TreeNode
        For Each n In Tree.Nodes
            SetImageIndexRecursive(n, Index)
        Next

    End Sub
    '-------------------------------------------------
    ' Function	: RecursiveIsAllVisible
    '----------------------------------------------------
    Public Function RecursiveIsAllVisible(ByVal Node As TreeNode, ByRef State As System.Windows.Forms.CheckState)
        ' Example: with 5 nodes and 3 visible, NodeCount ends at 5 and MarkedCount at 3, so IsAllVisible returns
        ' Indeterminate.
        NodeCount += 1
        ' Only nodes showing VisibleIndex count as marked, and any other image index counts as not
        ' visible.
        If Node.ImageIndex = VisibleIndex Then
            If State = CheckState.Indeterminate Then Exit Function
            MarkedCount += 1
            State = CheckState.Checked
        End If
        Dim n As TreeNode
        For Each n In Node.Nodes
            RecursiveIsAllVisible(n, State)
        Next
    End Function

    '-------------------------------------------------
    ' Function	: IsAllVisible
    '----------------------------------------------------
    Public Function IsAllVisible(ByVal Tree As TreeView) As System.Windows.Forms.CheckState
        ' The answer comes from the form-level counters, not from State. With 4 nodes and 4
        ' visible it returns Checked, and with 4 nodes and none visible it returns Unchecked.
        ' Because the counters add up across calls, every caller sets both to 0 first.
        Dim State As System.Windows.Forms.CheckState = CheckState.Checked
        '  Check all childs of all the nodes in TreeView
        Dim n As TreeNode
        For Each n In Tree.Nodes
            RecursiveIsAllVisible(n, State)
        Next
        ' On an empty tree MarkedCount and NodeCount are both 0, and this first test returns Checked.
        If MarkedCount = NodeCount Then
            Return CheckState.Checked
        ElseIf MarkedCount = 0 Then
            Return CheckState.Unchecked
        End If
        Return CheckState.Indeterminate
    End Function

#Region "Treeview Events"

    '-------------------------------------------------
    ' Function	: tv1_MouseDown
    '----------------------------------------------------
    Private Sub tv1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv1.MouseDown
        ' A right click selects the node under the pointer and sets the two context-menu ticks
        ' from it before showing the menu: item 0 from its visibility and item 1 from its Checked
        ' state.
        If e.Button = MouseButtons.Right Then
            Dim tmp As TreeNode
            tmp = tv1.GetNodeAt(e.X, e.Y)
            If tmp Is Nothing Then Exit Sub
            tv1.SelectedNode = tmp
            cmnu1.MenuItems(1).Checked = tmp.Checked
            If (tmp.ImageIndex) = VisibleIndex Then
                cmnu1.MenuItems(0).Checked = True
            Else
                cmnu1.MenuItems(0).Checked = False
            End If
            ' Setting the Make All Visible box to Indeterminate does nothing to the nodes, because
            ' cbVisAll_CheckedChanged exits on that state.
            cbVisAll.CheckState = CheckState.Indeterminate
            cmnu1.Show(tv1, New Point(e.X, e.Y))
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: tv1_DoubleClick
    '----------------------------------------------------
    Private Sub tv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tv1.DoubleClick
        Dim tmp As TreeNode
        tmp = tv1.SelectedNode
        If tmp Is Nothing Then Exit Sub
        ' Double-clicking toggles the node between the two visibility images.
        If tmp.ImageIndex = NotVisibleIndex Then
            tmp.ImageIndex = VisibleIndex
            tmp.SelectedImageIndex = VisibleIndex
        Else
            tmp.ImageIndex = NotVisibleIndex
            tmp.SelectedImageIndex = NotVisibleIndex
        End If
        Dim Busy As Boolean
        If Busy Then Exit Sub
        '   Give the direct childs of Node the same image.
        Dim t As TreeNode
        ' Setting ImageIndex raises no tree event, so grandchildren and deeper nodes keep their
        ' own images.
        For Each t In tmp.Nodes
            Busy = True
            t.ImageIndex = tmp.ImageIndex
            t.SelectedImageIndex = tmp.SelectedImageIndex
        Next
        ' Reset Busy
        Busy = False
        ' SettingAllBoxes stops cbVisAll_CheckedChanged from pushing the worked-out state back onto every
        ' node.
        SettingAllBoxes = True
        NodeCount = 0
        MarkedCount = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        SettingAllBoxes = False

        ' The node is expanded so the children that just changed can be seen.
        tmp.Expand()
    End Sub

    '-------------------------------------------------
    ' Function	: tv1_AfterSelect
    '----------------------------------------------------
    Private Sub tv1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        gbPrev.Text = e.Node.Text
        Dim Atag() As Object = e.Node.Tag
        If Atag Is Nothing Then Exit Sub
        If Atag([New]) = "Y" Then
            cbNew.Checked = True
        Else
            cbNew.Checked = False
        End If
        If Atag(Edit) = "Y" Then
            cbEdit.Checked = True
        Else
            cbEdit.Checked = False
        End If
        If Atag(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
        If Atag(Search) = "Y" Then
            cbSearch.Checked = True
        Else
            cbSearch.Checked = False
        End If
        If Atag(Delete) = "Y" Then
            cbDelete.Checked = True
        Else
            cbDelete.Checked = False
        End If
        If Atag(Print) = "Y" Then
            cbPrint.Checked = True
        Else
            cbPrint.Checked = False
        End If
        If Atag(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: tv1_AfterSelect1
    '----------------------------------------------------
    Private Sub tv1_AfterSelect1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterSelect
        ' The group box caption shows which menu the privilege boxes refer to. Each box that
        ' changes raises CHeckChanged, which writes "Y" or "N" back into this same node's Tag.
        gbPrev.Text = e.Node.Text
        Dim Atag() As Object = e.Node.Tag
        If Atag Is Nothing Then Exit Sub
        If Atag([New]) = "Y" Then
            cbNew.Checked = True
        Else
            cbNew.Checked = False
        End If
        If Atag(Edit) = "Y" Then
            cbEdit.Checked = True
        Else
            cbEdit.Checked = False
        End If
        If Atag(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
        If Atag(Search) = "Y" Then
            cbSearch.Checked = True
        Else
            cbSearch.Checked = False
        End If
        If Atag(Delete) = "Y" Then
            cbDelete.Checked = True
        Else
            cbDelete.Checked = False
        End If
        If Atag(Print) = "Y" Then
            cbPrint.Checked = True
        Else
            cbPrint.Checked = False
        End If
        If Atag(Save) = "Y" Then
            cbSave.Checked = True
        Else
            cbSave.Checked = False
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: mnuvisible_Click
    '----------------------------------------------------
    Private Sub mnuvisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuvisible.Click
        Dim tmp As TreeNode
        tmp = tv1.SelectedNode
        If tmp Is Nothing Then Exit Sub
        ' The tick is flipped here, and tv1_MouseDown set it from the node just before the menu
        ' opened, so a click toggles the node's visibility.
        mnuvisible.Checked = Not mnuvisible.Checked
        If mnuvisible.Checked Then
            tmp.ImageIndex = VisibleIndex
            tmp.SelectedImageIndex = VisibleIndex
        Else
            tmp.ImageIndex = NotVisibleIndex
            tmp.SelectedImageIndex = NotVisibleIndex
        End If
        ' The Make All Visible box is recomputed from the whole tree after the single change, with
        ' the counters zeroed and the guard set the same way as in tv1_DoubleClick.
        SettingAllBoxes = True
        NodeCount = 0
        MarkedCount = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        SettingAllBoxes = False
    End Sub
    '-------------------------------------------------
    ' Function	: mnuEnable_Click
    '----------------------------------------------------
    Private Sub mnuEnable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnable.Click
        Dim tmp As TreeNode
        tmp = tv1.SelectedNode
        If tmp Is Nothing Then Exit Sub
        mnuEnable.Checked = Not mnuEnable.Checked
        ' Setting Checked raises tv1_AfterCheck, which cascades the state to the children and
        ' recomputes the Enable All box.
        tmp.Checked = mnuEnable.Checked
    End Sub

#End Region

#Region "User ID"

    '-------------------------------------------------
    ' Function	: UserHelp
    '----------------------------------------------------
    Public Sub userHelp(Optional ByVal Repeat As Boolean = False)

        Dim Auth As New Authentication
        Dim Form As New MdiMain
        Dim gsearch As New clsGblSearch

        Dim tmpid As clsGblSearch.UsersType
        If Repeat Then
            ' The second, third and fourth arguments are passed to UsersHelp as they stand, and
            ' the same values are used in both branches.
            tmpid = gsearch.UsersHelp("", 1, "Y", "Users Help")
        Else
            tmpid = gsearch.UsersHelp(tbuserCode.Text, 1, "Y", "Users Help")
        End If
        ' When the helper returns without a selection, the form and tree stay as they were.
        If tmpid.Ret Then
            If Not Repeat Then
                tbuserCode.Text = tmpid.UserCode
                ' tbuserCode.Tag holds the selected user's id, and btnSave_Click reads it to
                ' decide which user to save.
                tbuserCode.Tag = tmpid.userid
                tbUserName.Text = tmpid.UserName
                tbDept.Text = tmpid.Dept
                tbDesig.Text = tmpid.Designation
                tbuserCode.Tag = tmpid.userid
            End If
            Dim ds As DataSet = LoadUserDetails(tmpid.userid)
            ' An empty table is added so that Auth.Filter always gets a DataSet with at least one
            ' table.
            If ds.Tables.Count = 0 Then ds.Tables.Add()
            ' The rights DataSet and a new MdiMain form are passed to Auth.Filter, and
            ' LoadMenuItemsToTree then fills tv1 from that same form.
            Auth.Filter(Form, ds, 1, 0)
            Auth.LoadMenuItemsToTree(Form, tv1)

            ' The tree is expanded fully, and the Make All Visible box is set from the newly
            ' loaded visibility, with the guard on so no node is changed.
            tv1.ExpandAll()
            SettingAllBoxes = True
            NodeCount = 0
            MarkedCount = 0
            cbVisAll.CheckState = IsAllVisible(tv1)
            SettingAllBoxes = False
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: tbuserCode_KeyDown
    '----------------------------------------------------
    Private Sub tbuserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbuserCode.KeyDown
        ' Enter and F2 both open the user search, seeded with whatever code has been typed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            userHelp()
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: TextBoxKeyDown
    '----------------------------------------------------
    Private Sub TextBoxKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
#End Region

#Region "Privilage Events"

    '-------------------------------------------------
    ' Function	: cbSelectAll_CheckedChanged
    '----------------------------------------------------
    Private Sub cbSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSelectAll.CheckedChanged
        ' The Indeterminate state is set by CHeckChanged when only some flags are on, and it must
        ' not force the six boxes either way.
        If cbSelectAll.CheckState = CheckState.Indeterminate Then Exit Sub
        ' Each box changed here raises CHeckChanged, so the new value is also written into the
        ' selected node's Tag.
        If cbSelectAll.Checked Then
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

    '-------------------------------------------------
    ' Function	: cbEnbALl_CheckedChanged
    '----------------------------------------------------
    Private Sub cbEnbALl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEnbALl.CheckedChanged
        ' SettingAllBoxes is True while tv1_AfterCheck updates this box. Without this guard, that update would
        ' enable or disable every node.
        If SettingAllBoxes Then Exit Sub
        If cbEnbALl.CheckState = CheckState.Indeterminate Then Exit Sub
        ' Every node is enabled or disabled, and each change raises tv1_AfterCheck along the way.
        EnableAllNode(tv1, cbEnbALl.Checked)
    End Sub

    '-------------------------------------------------
    ' Function	: cbVisAll_CheckedChanged
    '----------------------------------------------------
    Private Sub cbVisAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVisAll.CheckedChanged
        If SettingAllBoxes Then Exit Sub
        If cbVisAll.CheckState = CheckState.Indeterminate Then Exit Sub
        Dim a As Integer
        ' A Checked box makes every node visible, and an Unchecked box hides every node.
        If cbVisAll.Checked Then a = VisibleIndex Else a = NotVisibleIndex
        SetImageIndexAllNode(tv1, a)

    End Sub

#End Region

#Region "Checked All Function"

    '-------------------------------------------------
    ' Function	: RecursiveIsAllChecked
    '----------------------------------------------------
    Public Function RecursiveIsAllChecked(ByVal Node As TreeNode, ByRef State As System.Windows.Forms.CheckState)
        ' This works like RecursiveIsAllVisible, but it counts node.Checked instead of the image
        ' index.
        NodeCount += 1
        If Node.Checked Then
            If State = CheckState.Indeterminate Then Exit Function
            MarkedCount += 1
            State = CheckState.Checked
        End If
        Dim n As TreeNode
        For Each n In Node.Nodes
            RecursiveIsAllChecked(n, State)
        Next
    End Function

    '-------------------------------------------------
    ' Function	: IsAllChecked
    '----------------------------------------------------
    Public Function IsAllChecked(ByVal Tree As TreeView) As System.Windows.Forms.CheckState
        ' For example, with 6 nodes and 2 checked it returns Indeterminate, and the caller must
        ' zero both counters first.
        Dim State As System.Windows.Forms.CheckState = CheckState.Checked
        '  Check all childs of all the nodes in TreeView
        Dim n As TreeNode
        For Each n In Tree.Nodes
            RecursiveIsAllChecked(n, State)
        Next
        If MarkedCount = NodeCount Then
            Return CheckState.Checked
        ElseIf MarkedCount = 0 Then
            Return CheckState.Unchecked
        End If
        Return CheckState.Indeterminate
    End Function

#End Region

#Region "Checkbox Events"

    '-------------------------------------------------
    ' Function	: frmUserRights_Load
    '----------------------------------------------------
    Private Sub frmUserRights_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As CheckBox
        ' Every control in the privilege group box gets CHeckChanged as its CheckedChanged
        ' handler, so each box writes through to the selected node.
        For Each c In gbPrev.Controls
            AddHandler c.CheckedChanged, AddressOf CHeckChanged
        Next
    End Sub

    '-------------------------------------------------
    ' Function	: btnSave_Click
    '----------------------------------------------------
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A Tag that evaluates to 0 means no user has been chosen through userHelp yet.
        If Val(tbuserCode.Tag) = 0 Then
            MsgBox("Pls Select the UserCode", MsgBoxStyle.Information, Me.Text)
            tbuserCode.Focus()
            Exit Sub
        End If
        ' The confirmation message only appears when the save succeeds.
        If Not CBool(SaveUserDetails(Val(tbuserCode.Tag), tv1)) Then Exit Sub
        ' Saving the rights of the user who is logged in takes effect only after logging in again,
        ' so the form closes after saying so.
        If (Val(tbuserCode.Tag) = gblUserDet.intUserId) Then
            MsgBox("Log off To Take Effect !", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: CHeckChanged
    '----------------------------------------------------
    Private Sub CHeckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Maps the sender box to its Tag index by control name, with case ignored. Any box whose
        ' name is not listed leaves the node unchanged.
        Dim tmp As TreeNode = tv1.SelectedNode
        Dim C As CheckBox = CType(sender, CheckBox)
        If tmp Is Nothing Then Exit Sub
        Dim Atag() As Object = tmp.Tag
        If Atag Is Nothing Then Exit Sub
        Dim idx As Integer = -1
        '    cbnew,cbEdit,cbSave,cbPrint,cbSearch,cbDelete,cbCancel
        Select Case C.Name.ToUpper
            Case "CBNEW"
                idx = [New]
            Case "CBEDIT"
                idx = Edit
            Case "CBSAVE"
                idx = Save
            Case "CBDELETE"
                idx = Delete
            Case "CBPRINT"
                idx = Print
            Case "CBSEARCH"
                idx = Search
            Case "CBCANCEL"
                idx = Cancel
        End Select
        If idx = -1 Then Exit Sub
        If C.Checked Then
            Atag(idx) = "Y"
        Else
            Atag(idx) = "N"
        End If
        ' The Tag is assigned back after the array has been changed in place, so the node keeps
        ' the updated flags.
        tmp.Tag = Atag
        ' Only six boxes feed Select All, and cbCancel is not one of them. For example, with only
        ' cbNew and cbEdit ticked, the box becomes Indeterminate, which cbSelectAll_CheckedChanged
        ' ignores.
        If (cbNew.Checked And cbDelete.Checked And cbSave.Checked And cbEdit.Checked And cbSearch.Checked And cbPrint.Checked) Then
            cbSelectAll.CheckState = CheckState.Checked
        Else
            If Not (cbNew.Checked Or cbDelete.Checked Or cbSave.Checked Or cbEdit.Checked Or cbSearch.Checked Or cbPrint.Checked) Then
                cbSelectAll.CheckState = CheckState.Unchecked
            Else
                cbSelectAll.CheckState = CheckState.Indeterminate
            End If
        End If
    End Sub

#End Region

#Region "Treeview Events"

    '-------------------------------------------------
    ' Function	: tv1_AfterCheck
    '----------------------------------------------------
    Private Sub tv1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterCheck
        ' SettingAllBoxes keeps cbEnbALl_CheckedChanged from acting on the state set below.
        SettingAllBoxes = True
        Dim Busy As Boolean
        If Busy Then Exit Sub
        '   Set all Childs and all subchilds of Node to Checked.
        Dim tmp As TreeNode
        ' Setting a child's Checked raises AfterCheck again for that child, so the state spreads
        ' through every level below the node.
        For Each tmp In e.Node.Nodes
            Busy = True
            tmp.Checked = e.Node.Checked
        Next
        ' Reset Busy
        Busy = False
        NodeCount = 0
        MarkedCount = 0
        ' The Enable All box is recomputed over the whole tree after each check change.
        cbEnbALl.CheckState = IsAllChecked(tv1)
        SettingAllBoxes = False
    End Sub

#End Region

#Region "Search Menu Item"

    '-------------------------------------------------
    ' Function	: RecursiveSearch
    '----------------------------------------------------
    Public Function RecursiveSearch(ByVal Node As TreeNode)
        ' LastIndexOf returns -1 only when the text does not occur, so any position at all counts
        ' as a match.
        If Node.Text.ToUpper.LastIndexOf(Trim(tbSearch.Text).ToUpper) > -1 Then
            bfound = True
            tv1.SelectedNode = Node
            Node.Expand()
            tv1.Focus()
            Exit Function
        End If
        If bfound Then Exit Function
        For Each n As TreeNode In Node.Nodes
            If bfound Then Exit Function
            RecursiveSearch(n)
        Next
    End Function

    '-------------------------------------------------
    ' Function	: MenuSearch
    '----------------------------------------------------
    Public Function MenuSearch(ByVal Tree As TreeView) As System.Windows.Forms.CheckState
        Dim State As System.Windows.Forms.CheckState = CheckState.Checked
        '  Search all the nodes in TreeView
        For Each n As TreeNode In Tree.Nodes
            ' The search stops at the top level as soon as a match has been found in an earlier
            ' root's subtree.
            If bfound Then Exit Function
            RecursiveSearch(n)
        Next
    End Function

    '-------------------------------------------------
    ' Function	: SearchMenu
    '----------------------------------------------------
    Public Sub SearchMenu()
        ' bfound is reset here because it is form-level, and a match left over from an earlier
        ' search would otherwise stop this one straight away.
        bfound = False
        MenuSearch(tv1)
        ' When no match is found, the user is told and focus goes back to the search box to try
        ' again.
        If Not bfound Then
            MsgBox("Menu Not Found !", MsgBoxStyle.Exclamation, Me.Text)
            tbSearch.Focus()
        End If
    End Sub

    '-------------------------------------------------
    ' Function	: btnGo_Click
    '----------------------------------------------------
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        SearchMenu()

    End Sub

    '-------------------------------------------------
    ' Function	: tbSearch_KeyDown
    '----------------------------------------------------
    Private Sub tbSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            SearchMenu()
        End If
    End Sub

#End Region

    '-------------------------------------------------
    ' Function	: Label3_Click
    '----------------------------------------------------
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Clicking this label opens the user search in the same way as Enter or F2 in the code
        ' box.
        userHelp()
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepeat.Click
        ' Repeat mode loads another user's rights into the tree while the current user stays
        ' selected.
        userHelp(True)
    End Sub

    Private Sub tbDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDept.TextChanged

    End Sub

    Private Sub gbPrev_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbPrev.Enter

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The form closes only when the user answers Yes to the shared close message.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub frmUserRights_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close goes through the shared Esc_FormClosing routine with this form and its
        ' title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub frmUserRights_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form, which then also runs the FormClosing handler.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmUserRights_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' While minimised the form uses a tool-window border, and it goes back to a sizable border
        ' when restored to normal size.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
