' Applies per-user menu rights to a form's main menu and shows those menus as a tree. Each public
' entry point stores the form, the rights source and the column or table choice in the class
' fields, then calls a private walker that descends the menu recursively. The walkers read those
' fields rather than taking arguments, so they depend on the entry point that set them. The
' DataSet walker also sets Enabled and packs the matched row plus the menu name into each item's
' Tag. The tree builder later reads that name back to drop entries the admin user has hidden.
Namespace ELMEVEX
Partial Public Class Authentication
    Enum Rights
        NotVisible
        Visible_And_Enable
        Visible_And_Disable
        [New]
        [Edit]
        [Exit]
        Save
        Search
        Print
    End Enum

    Enum Image
        NotVisisble
        Visible
    End Enum
    ''' <summary>
    ''' These fields are shared state, set by the public entry points and read by the private
    ''' walkers; values persist between calls, so a Filter overload only refreshes the fields it
    ''' assigns.
    ''' </summary>
    Private CurrentForm As Form
    Private ShowMenuList() As String
    Private TreeToLoad As TreeView

    Dim dsMenu As DataSet = Nothing
    Dim intColIndex As Integer
    Dim strColName As String
    Dim intTableIndex As String
    Dim AdmDS As DataSet

    Public Function GetSelectedMenuList(ByVal Tree As TreeView) As Rights
        TreeToLoad = Tree
    End Function

    Public Sub LoadMenuItemsToTree(ByVal FormWithMenu As Form, ByVal Tree As TreeView)
        ' Cleared first because MenuItemsToTree only appends nodes; building twice without
        ' clearing would duplicate the tree.
        Tree.Nodes.Clear()
        CurrentForm = FormWithMenu
        TreeToLoad = Tree
        MenuItemsToTree()
    End Sub
    ''' <summary>
    ''' Keeps visible only the IsstMenu items whose MenuName appears in MenuList; every other item
    ''' under a top-level parent is hidden.
    ''' </summary>
    Public Sub Filter(ByVal FormWithMenu As Form, ByVal MenuList() As String)
        CurrentForm = FormWithMenu
        ShowMenuList = MenuList
        AuthenticateAllMenuItems()
    End Sub

    ''' <summary>
    ''' Matches MenuName against the column at ColumnIndex of the table at TableIndex, both
    ''' defaulting to 0; that table must also have Enable and Visible columns.
    ''' </summary>
    Public Sub Filter(ByVal FormWithMenu As Form, ByVal MenuList As DataSet, Optional ByVal ColumnIndex As Integer = 0, Optional ByVal TableIndex As Integer = 0)
        intTableIndex = TableIndex
        CurrentForm = FormWithMenu
        dsMenu = MenuList
        intColIndex = ColumnIndex
        DS_AuthenticateAllMenuItems() 'From_DataSet_Using_Numeric_Index
    End Sub


    ''' <summary>
    ''' Visibility only: an item stays visible when its MenuName matches a value in the named
    ''' column, and its Enabled and Tag are not touched.
    ''' </summary>
    Public Sub Filter(ByVal FormWithMenu As Form, ByVal MenuList As DataSet, ByVal ColumnName As String, Optional ByVal TableIndex As Integer = 0)
        intTableIndex = TableIndex
        CurrentForm = FormWithMenu
        strColName = ColumnName
        dsMenu = MenuList
        DSN_AuthenticateAllMenuItems() 'From_DataSet_Using_Column_Name
    End Sub

    Private Sub AuthenticateSubitems(ByVal M As MenuItem)
        Dim i As Integer
        ' Hidden first, so an item is visible only if some list entry matches; duplicate entries
        ' just set it visible again. Children are still visited when the parent ends up hidden.
        M.Visible = False
        If M.GetType Is GetType(IsstControls.IsstMenu) Then
            If ShowMenuList Is Nothing = False Then
                For i = 0 To ShowMenuList.Length - 1
                    If ShowMenuList(i) = CType(M, IsstControls.IsstMenu).MenuName Then
                        M.Visible = True
                    End If
                Next
            End If
        End If
        If M.IsParent Then
            For Each R As MenuItem In M.MenuItems
                AuthenticateSubitems(R)
            Next
        End If
    End Sub

    Private Sub AuthenticateAllMenuItems()
        Dim M As MainMenu
        Dim J As Integer
        M = CurrentForm.Menu.GetMainMenu
        For J = 0 To M.MenuItems.Count - 1
            ' Top-level items without children are skipped and keep their current visibility; a
            ' top-level parent itself is hidden unless it is listed.
            If M.MenuItems(J).IsParent Then
                AuthenticateSubitems(M.MenuItems(J))
            End If
        Next
    End Sub

    Private Sub DSN_AuthenticateSubitems(ByVal M As MenuItem)
        Dim i As Integer
        M.Visible = False
        If M.GetType Is GetType(IsstControls.IsstMenu) Then

            If dsMenu Is Nothing = False Then
                For i = 0 To dsMenu.Tables(CInt(intTableIndex)).Rows.Count - 1
                    If dsMenu.Tables(CInt(intTableIndex)).Rows(i)(strColName) = CType(M, IsstControls.IsstMenu).MenuName Then
                        M.Visible = True
                    End If
                Next
            End If
        End If
        If M.IsParent Then
            For Each R As MenuItem In M.MenuItems
                DSN_AuthenticateSubitems(R)
            Next
        End If
    End Sub

    Private Sub DSN_AuthenticateAllMenuItems()
        Dim M As MainMenu
        Dim J As Integer
        M = CurrentForm.Menu.GetMainMenu
        For J = 0 To M.MenuItems.Count - 1
            If M.MenuItems(J).IsParent Then
                DSN_AuthenticateSubitems(M.MenuItems(J))
            End If
        Next
    End Sub

    Private Sub DS_AuthenticateSubitems(ByVal M As MenuItem)
        Dim i As Integer
        Dim blnFound As Boolean = False  ' Variable for CheckingOnlyParentMenu
        Dim strTag As Object()

        ' Hidden by default; the item stays hidden when no row matches or when the matching row's
        ' Visible is not Y.
        M.Visible = False
        If M.GetType Is GetType(IsstControls.IsstMenu) Then

            If dsMenu Is Nothing = False Then
                For i = 0 To dsMenu.Tables(CInt(intTableIndex)).Rows.Count - 1
                    If dsMenu.Tables(CInt(intTableIndex)).Rows(i)(intColIndex) = CType(M, IsstControls.IsstMenu).MenuName Then
                        blnFound = True
                        ' Case-insensitive, so y or Y enables and any other value disables. Only
                        ' the first matching row counts because of the Exit For below.
                        If dsMenu.Tables(CInt(intTableIndex)).Rows(i).Item("Enable").toupper = "Y" Then
                            M.Enabled = True
                        Else
                            M.Enabled = False
                        End If
                        If dsMenu.Tables(CInt(intTableIndex)).Rows(i).Item("Visible").toupper = "Y" Then
                            M.Visible = True
                        Else
                            M.Visible = False
                        End If

                        'Adding Forms Name to TAG
                        strTag = New Object(dsMenu.Tables(CInt(intTableIndex)).Rows(i).ItemArray.Length + 1) {}
                        strTag = dsMenu.Tables(CInt(intTableIndex)).Rows(i).ItemArray
                        ' Tag layout is the row's values, then the menu name, then one empty slot.
                        ' E.g. a 10-column row gives a 12-element array with the name at index 10
                        ' and Nothing at 11, so the name sits at Length - 2, where SubitemsToTree
                        ' reads it.
                        ReDim Preserve strTag(dsMenu.Tables(CInt(intTableIndex)).Rows(i).ItemArray.Length + 1)
                        strTag(dsMenu.Tables(CInt(intTableIndex)).Rows(i).ItemArray.Length) = CType(M, IsstControls.IsstMenu).MenuName
                        CType(M, IsstControls.IsstMenu).Tag = strTag

                        Exit For
                    End If
                Next
                If blnFound = False Then
                    ' No matching row: a 24-element default Tag filled with Y, with index 9 set to
                    ' 0 and the menu name at index 22, which is again Length - 2. Enabled is left
                    ' as it was and Visible stays False.
                    Dim objArray(23)
                    For i = 0 To 23
                        objArray(i) = "Y"
                    Next
                    objArray(9) = 0 'SalesOrderID
                    objArray(22) = CType(M, IsstControls.IsstMenu).MenuName 'Adding Forms Name to TAG
                    CType(M, IsstControls.IsstMenu).Tag = objArray
                End If
            End If
        End If
        If M.IsParent Then
            For Each R As MenuItem In M.MenuItems
                DS_AuthenticateSubitems(R)
            Next
        End If
    End Sub

    Private Sub DS_AuthenticateAllMenuItems()
        Dim M As MainMenu
        Dim J As Integer
        M = CurrentForm.Menu.GetMainMenu
        For J = 0 To M.MenuItems.Count - 1
            If M.MenuItems(J).IsParent Then
                DS_AuthenticateSubitems(M.MenuItems(J))
            End If
        Next
    End Sub

    Private Sub MenuItemsToTree()
        Dim X As TreeNode
        ' For a user who is not an admin, the menus the admin user has hidden are left out of the tree.
        If gblAdminUser = "N" Then AdmDS = LoadUserDetails(GetAdminUser)
        For Each R As MenuItem In CurrentForm.Menu.GetMainMenu.MenuItems
            ' Items with Checked set are left out together with their whole subtree.
            If R.Checked = False AndAlso R.GetType Is GetType(IsstControls.IsstMenu) Then
                X = New TreeNode
                X.Text = R.Text
                ' The check box mirrors Enabled, and image index 1 or 0 marks visible or hidden.
                ' Top-level nodes are never removed by the admin filter.
                X.Checked = R.Enabled
                X.Tag = CType(R, IsstControls.IsstMenu).Tag
                X.ImageIndex = IIf(R.Visible, 1, 0)
                X.SelectedImageIndex = X.ImageIndex
                TreeToLoad.Nodes.Add(X)
                SubitemsToTree(R, X)
            End If
        Next
    End Sub

    Private Sub SubitemsToTree(ByVal M As MenuItem, ByVal N As TreeNode)
        Dim R As MenuItem
        Dim X As TreeNode
        Dim ind As DataRow()
        For Each R In M.MenuItems
            If R.Checked = False Then
                If R.GetType Is GetType(IsstControls.IsstMenu) Then
                    X = New TreeNode
                    X.Text = R.Text
                    X.Checked = R.Enabled
                    X.Tag = CType(R, IsstControls.IsstMenu).Tag
                    If R.Visible Then
                        X.ImageIndex = 1
                        X.SelectedImageIndex = 1
                    Else
                        X.ImageIndex = 0
                        X.SelectedImageIndex = 0
                    End If
                    N.Nodes.Add(X)
                    If gblAdminUser = "N" Then
                        If AdmDS.Tables.Count Then
                            If AdmDS.Tables(0).Rows.Count Then
                                Dim objArray As Object() = CType(X.Tag, Object())
                                Dim strFormName As String = ""
                                ' Length - 2 is where the DataSet walker stored the menu name. A
                                ' stored name of X is replaced by X plus the trimmed texts of the
                                ' parent and grandparent nodes, e.g. parent Orders under Sales
                                ' gives XOrdersSales.
                                If objArray(objArray.Length - 2).ToString = "X" Then
                                    strFormName = "X" & Trim(N.Text) & Trim(N.Parent.Text)
                                Else
                                    strFormName = objArray(objArray.Length - 2).ToString 'Forms Names Appended in Tag
                                End If
                                ' Single quotes are doubled so the name stays a single DataTable
                                ' expression literal; any matching row means the admin user has
                                ' this menu hidden.
                                ind = AdmDS.Tables(0).Select("MenuName='" & strFormName.ToString.Replace("'", "''") & "'")
                                If ind.Length Then
                                    N.Nodes.Remove(X)
                                End If
                            End If
                        End If
                    End If
                    ' Recursion still runs for a removed node, so its children are built but
                    ' remain detached from the visible tree.
                    SubitemsToTree(R, X)
                End If
            End If
        Next
    End Sub

    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet
        Dim strSQL As String
        Dim intColCount As Integer = 0
        Dim objService As ELMEVEX.WovenServ.WovenService
        objService = New ELMEVEX.WovenServ.WovenService
        Dim strxml As String

        ' Selects the rights rows marked Visible='N' for the user, joined to that user's master
        ' row; UserID is an Integer, so only digits enter the SQL text.
        strSQL = "Select * from tblUserRights A, ELMEVEX_USER_MST B " _
        & "where Visible='N' and A.UserID = " & UserID _
        & " and b.User_Id =" & UserID

        ' The service returns an XML node, and its outer XML is turned into a DataSet by
        ' GetDataSet.
        strxml = objService.ExecuteQuery(strSQL.ToString).OuterXml
        Return GetDataSet(strxml, "")
    End Function

End Class
End Namespace
