' Maintains designation master records on a Windows form: the user finds a record through a search
' lookup, then adds, edits or deletes it, and each change is sent to a web service as a one-row
' XML dataset. The OpType field carries the current mode from the toolbar handlers into Save and
' the lookup, and Init and ClearText reset it together with the toolbar and the text boxes. Save
' validates, builds the row, calls DesignationSave and, after a new record, reads the stored code
' back through RetriveCode. Alt key shortcuts replay toolbar clicks so that they follow the same
' visibility rules as the mouse.
Imports TBSMODCommon
Imports ELMEVEX.WovenServ
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Data
Imports BarcodeLib
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Net.Mail
Namespace ELMEVEX
Public Class FormDesignationMaster
    ''' <summary>
    ''' Holds "New", "Edit", "Delete" or empty; it is written into the saved row, picks which reply
    ''' branch Save takes, and blocks the lookup while it is New or Edit.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' Set to 1 when the current KeyDown has Alt held and 0 otherwise; it is only read later in the
    ''' same handler.
    ''' </summary>
    Dim Talt As Integer
    ''' <summary>
    ''' ClearText disables the description, so Init turns it back on to let the user type search
    ''' text after a load, a cancel or a finished save.
    ''' </summary>
    Private Sub Init()
        ClearText()
        OpType = ""
        TextBoxDescription.Enabled = True
        TextBoxDescription.Focus()
    End Sub
    ''' <summary>
    ''' The Tag fields carry ids rather than display text: TextBoxDescription.Tag holds the record
    ''' id loaded by the lookup, and TextboxCode.Tag holds the id returned by a new save, which
    ''' RetriveCode reads.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextBoxDescription.Text = ""
        TextBoxDescription.Tag = ""
        TextboxCode.Text = ""
        TextboxCode.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
        If TextboxCode.Enabled = True Then
            TextboxCode.Focus()
        End If
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxDescription.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag string, so a tag that does not match one of these cases
    ''' exactly does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim tbButton As ToolBarButton = e.Button
        Select Case tbButton.Tag
            Case "Add"
                ' ClearText resets OpType to empty, so it has to run before OpType is set to New.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            ' Edit keeps the id and code loaded by the lookup, so the saved row carries the
            ' existing Designation_Id.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            Case "Delete"
                ' Delete sends whatever id the lookup left in TextBoxDescription.Tag; the user
                ' must answer Yes before Save is called.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    OpType = "Delete"
                    Save()
                End If
            Case "Exit"
                CloseButton_Click(sender, e)
            Case "Save"
                Save()
            ' Cancels the current mode through Init and discards whatever has been typed.
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Init()
                End If
            Case "Help"
                ' Designation_Help returns at once while OpType is New or Edit, so it is cleared
                ' first.
                OpType = ""
                Designation_Help()
            Case "Print"
                print()
        End Select
        tbButton = Nothing
    End Sub
    Private Function print()

    End Function
    Private Sub FormUOMMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>
    ''' Escape closes the form whether or not Alt is held. Without Alt, Enter moves focus to the
    ''' next control except in the description box, where the box's own handler opens the lookup
    ''' instead.
    ''' </summary>
    Private Sub FormUOMMaster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            If e.KeyCode = Keys.Enter And Not TextBoxDescription.Focused Then
                SendKeys.Send("{TAB}")
            End If
            ' Every other key pressed without Alt stops here, so the shortcuts below only work while Alt
            ' is held.
            Exit Sub
        End If

        ' Each Alt shortcut builds click arguments for a fixed button index (N 0, E 1, C 5, D 2, P
        ' 9, X 7, S 4, H 8), and the click handler dispatches on that button's Tag. The index must
        ' therefore point at the button with the intended tag, and a button hidden by the current
        ' toolbar state makes its shortcut do nothing.
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If
        ' Reached only while Alt is held, because every key pressed without Alt has already left
        ' the handler.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyDown
        ' In New or Edit mode the lookup returns immediately, so Enter in this box does nothing
        ' there, since the form handler does not tab out of it.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Designation_Help()
        End If
    End Sub
    Private Sub TextBoxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyUp
    End Sub
    Private Sub LabelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescription.Click
        ' Clicking the label behaves the same as pressing F2 in the description box.
        Dim K As New KeyEventArgs(Keys.F2)
        TextBoxDescription_KeyDown(sender, K)
    End Sub

    ''' <summary>
    ''' Leaving through Exit Function returns the Boolean default, False, so only a non-blank
    ''' description reaches True.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextBoxDescription.Text) = "" Then
            MsgBox("Please Enter the Designation ", MsgBoxStyle.Information, Me.Text)
            If TextBoxDescription.Enabled = True Then
                TextBoxDescription.Focus()
            End If
            Exit Function
        End If
        Validate_ToSave = True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim Myds As New DataSet("ELMEVEX_Designation_MST")
        Dim MyTbl As DataTable
        Dim MyRow As DataRow
        Dim Sheetxml As XmlDocument
        Dim Retstr As String
        Me.Cursor = Cursors.AppStarting

        MyTbl = New DataTable("ELMEVEX_Designation_MST")

        With MyTbl
            .Columns.Add("Designation_Id", Type.GetType("System.Int64"))
            .Columns.Add("Designation_Code", Type.GetType("System.Int64"))
            .Columns.Add("Designation_Description", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        MyRow = MyTbl.NewRow
        ' For a new record the Tag is empty after ClearText and Val gives 0; the code text is
        ' blank as well and Val also gives 0.
        MyRow("Designation_Id") = Val(TextBoxDescription.Tag)
        MyRow("Designation_Code") = Val(TextboxCode.Text)
        MyRow("Designation_Description") = Trim(TextBoxDescription.Text)
        MyRow("Created_By") = gblUserId
        ' Dates travel as text from DtToYMD; creator and modifier are both set to the current user
        ' on every save.
        MyRow("Created_Date") = DtToYMD(Today())
        MyRow("Modify_By") = gblUserId
        MyRow("Modify_Date") = DtToYMD(Today())
        MyRow("OpType") = OpType
        MyTbl.Rows.Add(MyRow)
        Myds.Tables.Add(MyTbl)

        Dim ws As New ELMEVEX.WovenServ.WovenService
        Try
            Retstr = ws.DesignationSave(GetXMLDoc(Myds))
            ' A blank reply becomes "1" and counts as success in both the save and the delete
            ' branches.
            If Trim(Retstr) = "" Then Retstr = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        If OpType = "New" Or OpType = "Edit" Then
            ' Any reply whose Val is 0, such as text that starts with a letter, is treated as an
            ' error message.
            If Val(Retstr) <> 0 Then
                If OpType = "New" Then
                    ' Only a new save stores the returned value as the id that RetriveCode
                    ' queries.
                    TextboxCode.Tag = Val(Retstr)
                End If
                Me.Cursor = Cursors.Default
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)

                ' Init clears the form after the message, so the code read back is shown only
                ' while the message box is open.
                Init()
            Else
                If InStr(Retstr, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Designation Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(Retstr, MsgBoxStyle.Critical, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        Else
            ' A delete counts as done only when the reply's Val is above zero; any other reply
            ' shows the transaction-found message.
            If Val(Retstr) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default

                Init()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' The id is passed through Val before it goes into the SQL text, so only a number reaches the
    ''' query. Any failure is swallowed and leaves the code box unchanged, and when a table comes
    ''' back its first row is read.
    ''' </summary>
    Private Sub RetriveCode()
        Dim Ws As New ELMEVEX.WovenServ.WovenService
        Dim ds As New DataSet
        Dim retXml As String
        Dim strSql As String
        Try
            strSql = "Select Designation_Code" _
                & " from ELMEVEX_Designation_MST" _
                & " where Designation_Id =" & Val(TextboxCode.Tag)
            retXml = Ws.ExecuteQuery(Trim(strSql)).OuterXml
            ds = GetDataSet(retXml, "")
            If ds.Tables.Count > 0 Then
                TextboxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Designation_Code"))
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Designation_Help()
        ' The lookup runs only outside New and Edit, so it cannot overwrite an entry that is being
        ' typed.
        If OpType = "New" Or OpType = "Edit" Then
            Exit Sub
        End If
        Dim where_clause As String = ""
        Dim Gen_Search As New clsGblSearch
        Dim UOMReturn As New clsGblSearch.ELMEVEX_UOMType
        Try
            ' The current description text is passed as the search filter along with an empty
            ' where clause.
            UOMReturn = Gen_Search.ELMEVEX_DesignationHelp(Trim(TextBoxDescription.Text), where_clause)
            ' On a selection the form shows the record read-only with the edit and delete toolbar
            ' state, ready for Edit or Delete.
            If UOMReturn.Ret = True Then
                TextboxCode.Text = Val(UOMReturn.UOM_Code)
                TextBoxDescription.Tag = Val(UOMReturn.UOM_Id)
                TextBoxDescription.Text = Trim(UOMReturn.UOM_Description)
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub
    Private Sub LabelCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCaption.Click
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Asks for confirmation before closing, unlike Escape and the toolbar Exit, which close
        ' directly.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub FormDesignationMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path, including Escape and the toolbar Exit, passes through Esc_FormClosing
        ' with the closing arguments.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormDesignationMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Uses the tool-window border while minimized and restores the sizable border when the
        ' window returns to normal.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
