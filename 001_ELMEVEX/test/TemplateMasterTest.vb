' The mail template job: log in, open Masters > Mail Template, add a template, refuse its name again, find it with
' the search, edit it and delete it, through FormTemplateMaster, TemplateSave (TblTemplateMst) and its help (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the mail template screen from login to delete inside a message loop, working it through
''' its toolbar as a user would. Answering runs each step while a 50 ms timer answers message boxes
''' and the search list, and collects the box texts in the shared Messages string. Click raises the
''' toolbar's own button event by reflection, Box finds controls by name, and Stored reads the saved
''' rows from the database to check each step. Pick is shared as well: the job sets it to the
''' template name before any search, and the timer picks that row.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TemplateMasterTest

    ''' <summary>
    ''' Shared between Answering's timer handler and the job. Messages is reset at the start of each
    ''' Answering and gathers the box texts. Pick names the list row the handler double-clicks, so
    ''' it must be set before any search.
    ''' </summary>
    Private Shared Messages As String, Pick As String

    ''' <summary>Runs Act while a timer answers the message boxes it shows (their text is kept, Yes/OK pressed) and,
    ''' where the search lists templates, double-clicks the one named Pick (one row alone is taken without a list).</summary>
    Private Shared Sub Answering(ByVal Act As Action)
        ' Cleared on each call, so Click's result holds only the boxes of its own step, such as
        ' "Record Saved;" for a single box.
        Messages = ""
        ' A Windows Forms timer ticks on this thread's message loop, so it still fires while Act
        ' waits in a modal message box or help window, which keep that loop running.
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    ' ToArray copies the open forms first, because clicking a
                                    ' button or closing a form during the loop changes
                                    ' Application.OpenForms.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            ' The box's text and buttons are private fields read
                                            ' by reflection. Each text gets a ";" after it, so two
                                            ' boxes in one step read "first;second;".
                                            Messages &= f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f) & ";"
                                            Dim Yes = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button()).
                                                FirstOrDefault(Function(b) b IsNot Nothing AndAlso (b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK))
                                            ' A box with neither Yes nor OK is closed instead, so
                                            ' the step does not wait on it.
                                            If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                        ElseIf TypeOf f Is frmHelp AndAlso f.Visible Then
                                            ' Single throws unless the help form holds exactly one
                                            ' control named lstView.
                                            Dim List = CType(f.Controls.Find("lstView", True).Single(), ListView)
                                            ' Each listed row's third column is compared with
                                            ' Pick, and First throws when no row matches.
                                            List.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = Pick).Selected = True
                                            ' OnDoubleClick is protected, so it is invoked by
                                            ' reflection to raise the list's DoubleClick as a
                                            ' user's double-click would.
                                            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(List, {EventArgs.Empty})
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Act()
        Closer.Stop()
    End Sub

    ''' <summary>A click on the toolbar button with this Tag, as the ToolBar raises it; returns the messages shown.</summary>
    Private Shared Function Click(ByVal Form As FormTemplateMaster, ByVal Tag As String) As String
        ' Buttons are matched by Tag, such as "Save", and First throws when no button has that
        ' Tag.
        Dim Button = Form.tbrGeneral.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        ' ToolBarButton has no PerformClick, so the protected OnButtonClick is invoked on the
        ' ToolBar to raise ButtonClick with this button, which is what the form handles.
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}))
        ' Answering has just reset and refilled Messages, so it holds this click's boxes only.
        Return Messages
    End Function

    ''' <summary>
    ''' Searches nested controls at any depth, and Single throws when the name is missing or found
    ''' twice.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).Single()
    End Function

    ''' <summary>The stored rows of a template name: "TemplateId,CompanyId,ZeroSales,Content" each, ";" between.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' The name is put between quotes in the query text, so rows are matched on the name
        ' exactly as given.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select TemplateId,CompanyId,ZeroSales,Content from TblTemplateMst where TemplateName='" & Name & "'").OuterXml, "")
        ' No data set or no table counts as no rows and returns "", which lets a deleted template
        ' assert as Empty.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Columns are joined with "," and rows with ";". For example, id 12 of company 3 with the
        ' box ticked reads "12,3,1,Dear Sir,~Your bill is overdue.".
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    <Test>
    Public Sub TemplateIsAddedRefusedTwiceFoundEditedAndDeleted()
        ClientSession.InMessageLoop(AddressOf TemplateJob)
    End Sub

    Private Shared Sub TemplateJob()
        Dim domDoc As New Xml.XmlDocument
        ' The login reply from the service is loaded as XML and turned into the company data set,
        ' which is kept globally and also handed to the login form.
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        ' The login click is wrapped in Answering so any box it shows is answered instead of
        ' blocking the loop.
        Answering(Sub() Login.BtnLogin.PerformClick())
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        frmLogin.FMain.MenuItemTemplate.PerformClick()
        ' Single also checks that the menu opened exactly one template screen.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTemplateMaster).Single()
        ' The ticks make the name new on every run, so rows left by an earlier run neither trip
        ' the duplicate check nor show up in Stored.
        Pick = "Overdue Reminder " & Now.Ticks
        Click(Form, "Add")
        Box(Form, "TxtTemplate").Text = Pick
        Box(Form, "RichTemplate").Text = "Dear Sir," & vbCrLf & "Your bill is overdue."
        CType(Box(Form, "ChkZeroSales"), CheckBox).Checked = True
        Assert.That(Click(Form, "Save"), [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Pick)
        ' \d+ accepts whatever id the save gave. A second row would add ";" and fail the anchored
        ' match.
        Assert.That(Row, Does.Match("^\d+," & gblCompId & ",1,Dear Sir,~Your bill is overdue\.$"), "one row of this company, line break kept as ~")

        Click(Form, "Add")
        ' Only the case differs, so the refusal below shows the duplicate check ignores case.
        Box(Form, "TxtTemplate").Text = Pick.ToUpper()
        Box(Form, "RichTemplate").Text = "Other"
        Assert.That(Click(Form, "Save"), [Is].EqualTo("Same Description Already Exists;"))
        ' The stored row still equals Row, so the refused save changed nothing.
        Assert.That(Stored(Pick), [Is].EqualTo(Row))
        Assert.That(Click(Form, "Mode"), [Is].EqualTo(Global_StrCancelMessage & ";"))

        ' Disposing and reopening gives a fresh form, so the search below has to load the template
        ' from the database.
        Form.Dispose()
        frmLogin.FMain.MenuItemTemplate.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormTemplateMaster).Single()
        ' With no name typed, Help opens the search list, where Answering's timer double-clicks
        ' the row named Pick. No box is expected.
        Assert.That(Click(Form, "Help"), [Is].Empty)
        Assert.That(Box(Form, "TxtTemplate").Text, [Is].EqualTo(Pick), "found again by the search")
        Assert.That(Box(Form, "RichTemplate").Text, [Is].EqualTo("Dear Sir," & vbCrLf & "Your bill is overdue."))
        Assert.That(CType(Box(Form, "ChkZeroSales"), CheckBox).Checked, [Is].True)

        ' Rename it by erasing the name (its key-up) and typing the new one: the loaded template is updated.
        Click(Form, "Edit")
        Box(Form, "TxtTemplate").Text = ""
        ' OnKeyUp is protected, so the key-up the screen listens to is raised by reflection after
        ' the text is already empty.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box(Form, "TxtTemplate"), {New KeyEventArgs(Keys.Back)})
        Box(Form, "TxtTemplate").Text = Pick & " Edited"
        CType(Box(Form, "ChkZeroSales"), CheckBox).Checked = False
        Assert.That(Click(Form, "Save"), [Is].EqualTo("Record Saved;"))
        ' The old name has no row left, so the save renamed the template instead of copying it.
        Assert.That(Stored(Pick), [Is].Empty)
        ' Only the ZeroSales column goes from 1 to 0; the id, company and content must match Row.
        Assert.That(Stored(Pick & " Edited"), [Is].EqualTo(Row.Replace("," & gblCompId & ",1,", "," & gblCompId & ",0,")), "same id, edited")

        ' Pick follows the rename so the next Help picks the edited name from the list.
        Pick &= " Edited"
        Click(Form, "Help")
        ' Delete shows the shared confirm text first, which is answered Yes, and then "Record
        ' Deleted".
        Assert.That(Click(Form, "Delete"), [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Pick), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
