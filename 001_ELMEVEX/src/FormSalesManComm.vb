' Keeps one salesman's commission for one year: the commission percentage or amount, and targets
' by quarter, half-year or year. A search through Commission_Help fills the screen and holds the
' record id in lblSalesMan.Tag and the salesman id in txtSalesMan.Tag. Add or Edit then sets
' OpType and opens the controls, and Save packs the screen into a one-row DataSet sent as XML to
' the web service's SalesManSaveCom. OpType decides which target boxes are open, what the salesman
' box's keys do and how Save reads the reply. Targets() fixes the order of the seven target boxes
' that Save and Commission_Help both index into.
Namespace ELMEVEX
Public Class FormSalesManComm
    ''' <summary>
    ''' Blank while idle or viewing a searched record, otherwise New, Edit or Delete; it goes out in
    ''' the saved row's OpType column and decides how Save reads the reply.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    ''' <summary>
    ''' 1 when the last form key came with Alt held, 0 otherwise; set in FormSalesManComm_KeyDown.
    ''' </summary>
    Dim Talt As Integer

    Private Sub Init()
        ClearText()
        ' The salesman box stays enabled so a name can be typed before Enter, F2 or Search.
        txtSalesMan.Enabled = True
        txtSalesMan.Focus()
    End Sub
    Private Sub ClearText()
        ' OpType is cleared before Enable_Disable_Controls runs below, so Period_CheckedChanged
        ' sees no edit and closes all seven target boxes.
        OpType = ""
        txtSalesMan.Text = "" : txtSalesMan.Tag = "" : txtCode.Text = "" : lblSalesMan.Tag = ""
        ' Index 0 of the year list counts as no year, as Validate_ToSave shows.
        Yearly.SelectedIndex = 0
        RadiobuttonQuarterly.Checked = False : RadioButtonHalfYearly.Checked = False : RadioButtonYearly.Checked = False
        CommPercent.Text = "" : CommAmt.Text = ""
        For Each T As TextBox In Targets()
            T.Text = ""
        Next
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 stays hidden on this screen; Commission_Help hides it again after its own
        ' toolbar change.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    ''' <summary>The target boxes: four quarters, two halves, the year.</summary>
    Private Function Targets() As TextBox()
        ' Indexes 0 to 3, 4 to 5 and 6 match the three periods in Period_CheckedChanged and the
        ' column order of Names in Save and Values in Commission_Help, so all of them must change
        ' together.
        Return New TextBox() {QuartFirst, QuartSecond, QuartThird, QuartFourth, HalfYearlyFirst, HalfYearlySecond, YearlyTarget}
    End Function
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        txtSalesMan.Enabled = Enable
        Yearly.Enabled = Enable
        RadiobuttonQuarterly.Enabled = Enable : RadioButtonHalfYearly.Enabled = Enable : RadioButtonYearly.Enabled = Enable
        CommPercent.Enabled = Enable : CommAmt.Enabled = Enable
        ' Called with no sender so the target boxes follow the current OpType even when no radio
        ' button changed.
        Period_CheckedChanged(Nothing, Nothing)
    End Sub
    ''' <summary>Only the boxes of the checked period are open while adding or editing; the others are emptied then.</summary>
    Private Sub Period_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadiobuttonQuarterly.CheckedChanged, RadioButtonHalfYearly.CheckedChanged, RadioButtonYearly.CheckedChanged
        Dim Editing As Boolean = (OpType = "New" Or OpType = "Edit")
        Dim T() As TextBox = Targets()
        For i As Integer = 0 To T.Length - 1
            ' Example: with half-yearly checked while editing, boxes 4 and 5 open while boxes 0 to
            ' 3 and 6 close and are emptied; outside New or Edit every box closes and keeps its
            ' text.
            Dim Own As Boolean = IIf(i < 4, RadiobuttonQuarterly.Checked, IIf(i < 6, RadioButtonHalfYearly.Checked, RadioButtonYearly.Checked))
            T(i).Enabled = Editing And Own
            If Editing And Not Own Then T(i).Text = ""
        Next
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                ' OpType must be set before Enable_Disable_Controls so that the checked period's
                ' boxes open.
                OpType = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                txtSalesMan.Focus()
            Case "Edit"
                OpType = "Edit"
                ' Edit keeps the fields and the record id from the last search, so it relies on
                ' Commission_Help having loaded a record.
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                ' Save still runs Validate_ToSave, so the loaded fields must be filled for a
                ' delete to reach the service.
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' OpType is cleared first so Period_CheckedChanged keeps every target box closed
                ' while the search fills them.
                OpType = "" : Commission_Help()
        End Select
    End Sub

    Private Sub FormSalesManComm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormSalesManComm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter moves focus to the next control as Tab would.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Entries 3 and 6 are skipped and a hidden button is never clicked; example: Alt+S gives
        ' index 4, so Buttons(4) is clicked only if it is visible.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub txtSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesMan.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' While adding or editing the box picks a salesman; otherwise it searches the saved commissions.
        If OpType = "New" Or OpType = "Edit" Then SalesMan_Help() Else Commission_Help()
    End Sub
    Private Sub lblSalesMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSalesMan.Click
        txtSalesMan_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Sub Amount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CommPercent.KeyPress, CommAmt.KeyPress, QuartFirst.KeyPress, QuartSecond.KeyPress, QuartThird.KeyPress, QuartFourth.KeyPress, HalfYearlyFirst.KeyPress, HalfYearlySecond.KeyPress, YearlyTarget.KeyPress
        ' clsGblSearch.CheckNumber gets the box's current text, 2 and the key event, and its
        ' result decides whether the key is dropped; one handler serves the commission and all
        ' seven target boxes.
        e.Handled = New clsGblSearch().CheckNumber(CType(sender, TextBox).Text, 2, e)
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Each check stops at the first failure, and Exit Function leaves the Boolean result at
        ' its default False.
        If Val(txtSalesMan.Tag) = 0 Then
            MsgBox("Please Select Sales Man ", MsgBoxStyle.Information, Me.Text)
            If txtSalesMan.Enabled Then txtSalesMan.Focus()
            Exit Function
        End If
        If Yearly.SelectedIndex = 0 Then
            MsgBox("Please Select Year ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If RadiobuttonQuarterly.Checked = False And RadioButtonHalfYearly.Checked = False And RadioButtonYearly.Checked = False Then
            MsgBox("Please Select Commission By ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' Either the percentage or the amount is enough; both may be filled.
        If Trim(CommPercent.Text) = "" And Trim(CommAmt.Text) = "" Then
            MsgBox("Please Enter Commission Percentage or Commission Amount", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_SALES_MAN_COMMISSION")
        Dim dt As New DataTable("ELMEVEX_SALES_MAN_COMMISSION")
        Dim Names() As String = {"QUARTERLY_TARGET_ONE", "QUARTERLY_TARGET_TWO", "QUARTERLY_TARGET_THREE", "QUARTERLY_TARGET_FOUR", "HALF_TARGET_ONE", "HALF_TARGET_TWO", "YEARLY_TARGET"}
        Cursor = Cursors.AppStarting
        With dt.Columns
            .Add("COMMISSION_ID", Type.GetType("System.Int64"))
            .Add("SALES_MAN_ID", Type.GetType("System.Int64"))
            .Add("YEAR", Type.GetType("System.String"))
            .Add("COMMISSION_BY", Type.GetType("System.String"))
            .Add("COMMISSION_PERCENTAGE", Type.GetType("System.Double"))
            .Add("COMMISSION_AMOUNT", Type.GetType("System.Double"))
            ' The seven target columns are Int64, filled from Val of each box in Targets() order.
            For Each N As String In Names
                .Add(N, Type.GetType("System.Int64"))
            Next
            .Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The record id comes from the search, kept in the label's Tag; a new record goes out with 0.
        dr("COMMISSION_ID") = Val(lblSalesMan.Tag)
        dr("SALES_MAN_ID") = Val(txtSalesMan.Tag)
        dr("YEAR") = Trim(Yearly.SelectedItem)
        ' Any state other than quarterly or half-yearly is written as Yearly; validation has
        ' already made sure one period is checked.
        dr("COMMISSION_BY") = IIf(RadiobuttonQuarterly.Checked, "Quarterly", IIf(RadioButtonHalfYearly.Checked, "HalfYearly", "Yearly"))
        dr("COMMISSION_PERCENTAGE") = Val(CommPercent.Text)
        dr("COMMISSION_AMOUNT") = Val(CommAmt.Text)
        For i As Integer = 0 To Names.Length - 1
            dr(Names(i)) = Val(Targets()(i).Text)
        Next
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.SalesManSaveCom(GetXMLDoc(ds))
            ' An empty reply becomes "1", which the checks below read as success.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' Example: a reply of "" gives 1 and Record Saved; a reply whose leading number is 0 but
        ' that contains 50001 gives the duplicate-year message; any other zero reply is shown as
        ' the error.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Record is found for the salesman for the year", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
        End If
    End Function

    Private Sub SalesMan_Help()
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_UserType
        Try
            ' Only active users marked as salesmen are offered.
            Ret = clsSearch.ELMEVEX_UserHelp(Trim(txtSalesMan.Text), "and SalesMan = 'Y' and  User_Active='Y'")
            If Ret.Ret = True Then
                txtSalesMan.Text = Trim(Ret.User_Name)
                ' Only the salesman id changes here; lblSalesMan.Tag keeps any record id from an
                ' earlier search, so an Edit still updates that record.
                txtSalesMan.Tag = Val(Ret.User_Id)
                txtCode.Text = Trim(Ret.User_Code)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub Commission_Help()
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_SalesManComm
        Try
            Ret = clsSearch.ELMEVEX_SalesManCommHelp(Trim(txtSalesMan.Text))
            If Ret.Ret = True Then
                lblSalesMan.Tag = Val(Ret.COMMISSION_ID)
                txtSalesMan.Tag = Val(Ret.SALES_MAN_ID)
                txtSalesMan.Text = Trim(Ret.User_Name)
                txtCode.Text = Trim(Ret.User_Code)
                ' The selection follows only when the stored year matches an item's text in the
                ' list.
                Yearly.SelectedItem = Trim(Ret.YEAR)
                RadiobuttonQuarterly.Checked = (Trim(Ret.COMMISSION_BY) = "Quarterly")
                RadioButtonHalfYearly.Checked = (Trim(Ret.COMMISSION_BY) = "HalfYearly")
                RadioButtonYearly.Checked = (Trim(Ret.COMMISSION_BY) = "Yearly")
                ' A stored zero shows as a blank box.
                CommPercent.Text = IIf(Ret.COMMISSION_PERCENTAGE = 0, "", Ret.COMMISSION_PERCENTAGE)
                CommAmt.Text = IIf(Ret.COMMISSION_AMOUNT = 0, "", Ret.COMMISSION_AMOUNT)
                ' The targets are filled after the radio buttons, in Targets() order, so the
                ' period handler has already run when their values are written.
                Dim Values() As Long = {Ret.QUARTERLY_TARGET_ONE, Ret.QUARTERLY_TARGET_TWO, Ret.QUARTERLY_TARGET_THREE, Ret.QUARTERLY_TARGET_FOUR, Ret.HALF_TARGET_ONE, Ret.HALF_TARGET_TWO, Ret.YEARLY_TARGET}
                For i As Integer = 0 To Values.Length - 1
                    Targets()(i).Text = IIf(Values(i) = 0, "", Values(i))
                Next
                ' A loaded record leaves the toolbar in its edit-or-delete state with every
                ' control closed until Edit is pressed.
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Enable_Disable_Controls(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormSalesManComm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
