' The UOM job: log in, open Masters > UOM, add a unit, find it with the search, refuse the same
' description again, edit it and delete it, through FormUOMMaster, UOMSave and the web-service stand-in.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the unit screen through add, search, duplicate refusal, a containing search with two
''' units, edit and delete. Click raises the toolbar's ButtonClick by reflection inside Answering,
''' whose timer presses Yes or OK on each message box and returns the box texts. The optional ByRef
''' Code carries out the code box as it read while a box was up. Containing runs a second timer
''' beside Answering's to drive the help window's search and pick. Stored reads a description's rows
''' so each step can be checked against the table.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class UOMMasterTest

    ''' <summary>
    ''' Runs Action while a timer answers the message boxes it shows (Yes/OK); returns their texts,
    ''' each followed by ";". Code holds the form's code box as each box was shown.
    ''' </summary>
    Private Shared Function Answering(ByVal Action As Action, ByVal Form As FormUOMMaster, Optional ByRef Code As String = "") As String
        ' Shown and Seen are local to each call, so texts from separate calls never mix.
        Dim Shown As String = "", Seen As String = ""
        ' A Windows Forms timer ticks on the thread's message loop, which keeps running while a
        ' modal box waits.
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        ' Only message boxes are handled here, and any other open
                                        ' form is skipped.
                                        If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                        Shown &= f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f) & ";"
                                        ' The code box is read while the box is up, so after
                                        ' "Record Saved" it holds the code the screen showed then.
                                        ' With several boxes, the last read wins.
                                        Seen = Box(Form, "TextboxCode").Text
                                        Dim Yes = CType(f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button()).
                                            FirstOrDefault(Function(b) b IsNot Nothing AndAlso (b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK))
                                        ' A box with neither Yes nor OK is closed so the action
                                        ' can return.
                                        If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Action()
        Closer.Stop()
        ' Code is set only after the action returns. When no box was shown it becomes "".
        Code = Seen
        Return Shown
    End Function

    ''' <summary>A control of the form by its name.</summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        ' Searches nested controls, and Single throws when the name is missing or found twice.
        Return Form.Controls.Find(Name, True).Single()
    End Function

    ''' <summary>A toolbar button clicked as the user clicks it (the ToolBar raises ButtonClick).</summary>
    Private Shared Function Click(ByVal Form As FormUOMMaster, ByVal Tag As String, Optional ByRef Code As String = "") As String
        Dim Button = Form.tbrGeneral.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        ' ToolBarButton has no click method, so the ToolBar's protected OnButtonClick is invoked
        ' to raise ButtonClick with the chosen button.
        Dim OnButtonClick = GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return Answering(Sub() OnButtonClick.Invoke(Form.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}), Form, Code)
    End Function

    ''' <summary>The stored rows of a description: UOM_Id, UOM_Code, formalName, UQC.</summary>
    Private Shared Function Stored(ByVal Description As String) As DataTable
        ' The description is matched exactly as given in the query text.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select UOM_Id,UOM_Code,formalName,UQC from ELMEVEX_UOM_MST where UOM_Description='" & Description & "'").OuterXml, "")
        ' No data set or no table gives an empty DataTable, so Rows.Count reads 0 instead of
        ' throwing.
        Return If(Ds Is Nothing OrElse Ds.Tables.Count = 0, New DataTable, Ds.Tables(0))
    End Function

    ''' <summary>Clicks Help while a timer drives the help window: the containing option, Text searched with Go,
    ''' then the found row picked with Enter. Listed gets the rows the search listed.</summary>
    Private Shared Function Containing(ByVal Form As FormUOMMaster, ByVal Text As String, ByRef Listed As Integer) As String
        ' Searched makes the driver act once, on the first visible help window. Count stays -1 if
        ' no help window ever showed.
        Dim Searched As Boolean = False, Count As Integer = -1
        Dim Driver As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Driver.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(f) f.Visible AndAlso Not Searched).ToArray()
                                        Searched = True
                                        ' The containing option is chosen before Go, so a middle
                                        ' part of the description can match.
                                        Help.OptContaining.Checked = True
                                        Help.txtSrch.Text = Text
                                        Help.btnGo.PerformClick()
                                        ' The list count is taken right after Go, before Enter
                                        ' picks the row.
                                        Count = Help.lstView.Items.Count
                                        ' Emptying and retyping the text raises the box's
                                        ' TextChanged again before Enter is sent.
                                        Help.txtSrch.Text = "" : Help.txtSrch.Text = Text
                                        ' OnKeyDown is protected, so Enter is raised on the search
                                        ' box by reflection.
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        Driver.Start()
        ' The driver runs during Click, whose own timer answers any boxes, so both timers tick
        ' while the help window is open.
        Dim Shown = Click(Form, "Help")
        Driver.Stop()
        Listed = Count
        Return Shown
    End Function

    <Test>
    Public Sub UnitIsAddedFoundRefusedTwiceEditedAndDeleted()
        ClientSession.InMessageLoop(AddressOf UOMJob)
    End Sub

    Private Shared Sub UOMJob()
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        ' The login is clicked without a timer answering boxes.
        Login.BtnLogin.PerformClick()
        Assert.That(frmLogin.FMain, [Is].Not.Null)

        frmLogin.FMain.MenuItemUOM.PerformClick()
        Dim UOM = frmLogin.FMain.MdiChildren.OfType(Of FormUOMMaster).Single()
        ' The ticks make the description new on every run.
        Dim Name = "BOXES " & DateTime.Now.Ticks

        Click(UOM, "Add")
        Box(UOM, "TextBoxSymbol").Text = Name
        Box(UOM, "ComboBoxUQC").Text = "BOX-BOX"
        Box(UOM, "TextBoxFormalName").Text = "CARTON BOXES"
        Dim Code As String = ""
        ' Code receives the code box as it read while "Record Saved" was shown.
        Assert.That(Click(UOM, "Save", Code), [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name).Rows(0)
        ' Val compares the code and id as numbers: the code must equal the id and be above 0.
        Assert.That(Val(Row("UOM_Code")), [Is].EqualTo(Val(Row("UOM_Id"))).And.GreaterThan(0), "the server numbers the code")
        Assert.That(Code, [Is].EqualTo(CStr(Row("UOM_Code"))), "the form shows the new code")

        Box(UOM, "TextBoxSymbol").Text = Name
        ' With the description typed, Help loads the unit and shows no box.
        Assert.That(Click(UOM, "Help"), [Is].Empty)
        Assert.That(Box(UOM, "TextboxCode").Text, [Is].EqualTo(CStr(Row("UOM_Code"))))
        Assert.That(Box(UOM, "TextBoxFormalName").Text, [Is].EqualTo("CARTON BOXES"))
        Assert.That(Box(UOM, "ComboBoxUQC").Text, [Is].EqualTo("BOX-BOX"))

        Click(UOM, "Mode")
        Click(UOM, "Add")
        Box(UOM, "TextBoxSymbol").Text = Name
        Box(UOM, "ComboBoxUQC").Text = "NOS-NUMBERS"
        Box(UOM, "TextBoxFormalName").Text = "OTHER"
        Assert.That(Click(UOM, "Save"), [Is].EqualTo("Same Description Already Exists;"))
        ' Still one row, so the refused save added nothing.
        Assert.That(Stored(Name).Rows.Count, [Is].EqualTo(1))
        Click(UOM, "Mode")

        ' With a second unit the help lists both; the containing search finds the first by a middle part.
        Click(UOM, "Add")
        Box(UOM, "TextBoxSymbol").Text = Name.Replace("BOXES", "CRATES")
        Box(UOM, "ComboBoxUQC").Text = "BOX-BOX"
        Box(UOM, "TextBoxFormalName").Text = "CRATES"
        Assert.That(Click(UOM, "Save"), [Is].EqualTo("Record Saved;"))
        Box(UOM, "TextBoxSymbol").Text = ""
        Dim Listed As Integer
        ' Mid from position 2 drops the first letter, so "BOXES 123" gives "OXES 123". The CRATES
        ' unit does not contain that text, which leaves one listed row.
        Assert.That(Containing(UOM, Mid(Name, 2), Listed), [Is].Empty)
        Assert.That(Listed, [Is].EqualTo(1), "the search lists the unit whose description contains the text")
        ' The code box shows the first unit's code, so the picked row was the BOXES unit.
        Assert.That(Box(UOM, "TextboxCode").Text, [Is].EqualTo(CStr(Row("UOM_Code"))))

        Box(UOM, "TextBoxSymbol").Text = Name
        Click(UOM, "Help")
        Click(UOM, "Edit")
        Box(UOM, "TextBoxFormalName").Text = "CARTONS"
        Assert.That(Click(UOM, "Save"), [Is].EqualTo("Record Saved;"))
        ' Only the first row is read, which is the one unit with this description.
        Assert.That(Stored(Name).Rows(0)("formalName"), [Is].EqualTo("CARTONS"))

        Box(UOM, "TextBoxSymbol").Text = Name
        Click(UOM, "Help")
        ' EndWith lets any confirm text come before "Record Deleted".
        Assert.That(Click(UOM, "Delete"), Does.EndWith("Record Deleted;"))
        Assert.That(Stored(Name).Rows.Count, [Is].EqualTo(0))
    End Sub

End Class
End Namespace
