' The CRM mail and event jobs: Promotional Mail (Masters, and CRM > Promotional to Customer) lists the customers that
' take promotional mail and mails them a template; CRM > Email to Customer mails the customers picked with the help;
' CRM > Event Master keeps the event titles. A mail is done when its .eml file is in the config's pickup folder.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs its tests on a single-threaded apartment thread, which Windows Forms controls,
''' their dialogs and message boxes need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CRMMailTest

    ''' <summary>
    ''' Press sends Key to Target as though it were typed. OnKeyDown is protected, so it is found by
    ''' reflection with the NonPublic and Instance flags. Calling it runs the control's KeyDown
    ''' handlers, such as a help that looks up the typed text, with no real keyboard. Going through
    ''' Answering collects any box those handlers show.
    ''' </summary>
    Private Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New KeyEventArgs(Key)}))
    End Sub

    ''' <summary>
    ''' The test runner's process reads its own config, not the client's: the client's mail settings (a pickup folder)
    ''' are put into the runner's smtp section, which the client's code reads when it sends; after the login, as
    ''' reading the client's settings reloads the config.
    ''' </summary>
    Friend Shared Sub UseTheClientMailSettings()
        ' ConfigurationManager is loaded by its assembly-qualified name and bound late through
        ' Object. GetSection returns the runner's live smtp section, and its properties are set in
        ' memory only; no config file is written.
        Dim Smtp As Object = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a").
            GetMethod("GetSection", {GetType(String)}).Invoke(Nothing, {"system.net/mailSettings/smtp"})
        ' With SpecifiedPickupDirectory, each message that SmtpClient sends is written as an .eml
        ' file in the folder rather than sent to a server, which is what lets Mails find it.
        Smtp.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
        Smtp.From = ClientSmtp("from")
        Smtp.SpecifiedPickupDirectory.PickupDirectoryLocation = PickupFolder()
        ' The folder is created up front so that it exists before the first mail and so that
        ' Directory.GetFiles in Mails does not throw when nothing has been sent yet.
        IO.Directory.CreateDirectory(PickupFolder())
    End Sub

    Private Shared Function ClientSmtp(ByVal Attribute As String) As String
        ' The client's config is read as plain XML from the test directory, not through the
        ' configuration system, so the runner's own config is left alone.
        Dim Config As New Xml.XmlDocument
        Config.Load(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "ELMEVEX.exe.config"))
        ' The XPath union matches the attribute on the smtp element, as "from" is, or on its
        ' specifiedPickupDirectory child, as pickupDirectoryLocation is. The first match in
        ' document order wins. When neither exists, SelectSingleNode gives Nothing and reading
        ' Value throws.
        Return Config.SelectSingleNode("//smtp/@" & Attribute + "|//smtp/specifiedPickupDirectory/@" & Attribute).Value
    End Function

    Private Shared Function PickupFolder() As String
        Return ClientSmtp("pickupDirectoryLocation")
    End Function

    ''' <summary>The texts of the mails in the pickup folder that hold Key.</summary>
    Friend Shared Function Mails(ByVal Key As String) As String()
        ' Every .eml in the folder is read, including those left by earlier runs. Callers
        ' therefore pass a tick-stamped Key so that only their own mails match. The order is
        ' whatever GetFiles returns.
        Return IO.Directory.GetFiles(PickupFolder(), "*.eml").Select(AddressOf IO.File.ReadAllText).Where(Function(t) t.Contains(Key)).ToArray()
    End Function

    ''' <summary>The file attached to the mail under a name ending in Name, its bytes as Latin-1 text ("" when none is).</summary>
    Friend Shared Function Attached(ByVal Mail As String, ByVal Name As String) As String
        ' The pattern finds a "name=" line whose rest contains the escaped Name, then lazily skips
        ' to the first blank line, where the part's headers end. It captures the base64 run that
        ' follows, up to the first other character, such as the "-" of the next boundary. For
        ' example, "name=a.xls", headers, a blank line and then "QUJD" yields the text "ABC".
        Dim Part = Text.RegularExpressions.Regex.Match(Mail, "name=[^\r\n]*" & Text.RegularExpressions.Regex.Escape(Name) & "[\s\S]*?\r?\n\r?\n([A-Za-z0-9+/=\s]+)")
        ' Code page 28591 is ISO-8859-1, which maps each byte 0–255 to the character of the same
        ' code, so the string holds the raw bytes one per character. FromBase64String ignores the
        ' line breaks that were captured.
        Return If(Part.Success, Text.Encoding.GetEncoding(28591).GetString(Convert.FromBase64String(Part.Groups(1).Value)), "")
    End Function

    ''' <summary>A customer of the logged-in company, a sundry debtor, blank text and zero numbers in the other columns as the master saves them.</summary>
    Private Shared Function Customer(ByVal Name As String, ByVal Promotional As String, ByVal Mail As String, Optional ByVal Hold As String = "N") As String
        ' The new id is max(Customer_Id)+1, computed inside the same insert; on an empty table
        ' isnull gives 0, so the first id is 1. The returned id is spliced back into the next
        ' statement as text.
        Dim Id = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,Promotional,EmailId,Holdmail_Status) values " &
                      "((select isnull(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'" & Name & "'," & gblCompDet.CompanyId & ",'Y',0,27,'" & Promotional & "','" & Mail & "','" & Hold & "') returning Customer_Id")
        ' One UPDATE is built from information_schema.columns. For each citext, integer, numeric
        ' or timestamp column it sets col=coalesce(col, default), where the default is '' for
        ' citext, '19000101' for timestamps and 0 otherwise, so only nulls change. For example, a
        ' null EmailId becomes ''. The table name is lower case, as information_schema keeps
        ' unquoted names.
        Rows("do $$ begin execute (select 'update ELMEVEX_CUSTOMER_MST set ' || string_agg(column_name || '=coalesce(' || column_name || ',' ||" &
             " case when udt_name='citext' then '''''' when udt_name like 'timestamp%' then '''19000101''' else '0' end || ')', ',') ||" &
             " ' where Customer_Id=" & Id & "' from information_schema.columns" &
             " where table_name='elmevex_customer_mst' and udt_name in ('citext','int4','int8','numeric','timestamp')); end $$")
        Return Id
    End Function

    <Test>
    Public Sub PromotionalMailToTheCustomersThatTakeIt()
        ClientSession.InMessageLoop(AddressOf PromotionalJob)
    End Sub

    Private Shared Sub PromotionalJob()
        ' The ticks of now make a suffix that marks this run's customers, templates and mails
        ' apart from earlier runs' in the shared database and pickup folder.
        Dim N = CStr(Now.Ticks)
        LogIn()
        UseTheClientMailSettings()
        ' The four customers cover the cases the list must sort out: one that takes promotional
        ' mail, one that refuses it (Promotional 0), one with Holdmail_Status Y, and one with no
        ' mail id.
        Customer("PM Taker " & N, "1", "taker" & N & "@example.com")
        Customer("PM Refuser " & N, "0", "refuser" & N & "@example.com")
        Customer("PM Held " & N, "1", "held" & N & "@example.com", "Y")
        Customer("PM NoMail " & N, "1", "")
        Dim Buyer = Customer("PM Buyer " & N, "1", "buyer" & N & "@example.com")
        ' A non-cancelled bill gives Buyer sales, so a template whose ZeroSales is 1 must leave
        ' Buyer out (checked after the Welcome template is loaded).
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Customer_Id,Company_Id,Cancellation) values ((select isnull(max(Sales_Bill_Id),0)+1 from ELMEVEX_Sales_Bill_Header)," & Buyer & "," & gblCompDet.CompanyId & ",'N') returning Sales_Bill_Id")
        ' Each T holds the template's name, content and ZeroSales value, already quoted for SQL.
        ' Offer has ZeroSales 0, and its "~" is expected to come out as a line break.
        For Each T In {"'PM Offer " & N & "','New stock~Visit us',0", "'PM Welcome " & N & "','First order gets 5% off',1"}
            Rows("insert into TblTemplateMst (TemplateId,CompanyId,TemplateName,Content,ZeroSales) values ((select isnull(max(TemplateId),0)+1 from TblTemplateMst)," & gblCompDet.CompanyId & "," & T & ") returning TemplateId")
        Next

        Answering(AddressOf frmLogin.FMain.MnuPromotional.PerformClick)
        Assert.That(Messages, [Is].Empty, "CRM > Promotional to Customer opens the screen")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPromotionalMail).Single()
        Dim Grid = Form.GridCustomer
        ' Listed joins the names in column 1 of the grid rows that end in this run's suffix, in
        ' grid order. Rows of customers from other runs do not disturb the comparison.
        Dim Listed = Function() String.Join(";", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).Where(Function(s) s.EndsWith(N)))
        Answering(AddressOf Form.ButtonLoad.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Select the Template;"))

        Form.TextBoxTemplate.Text = "PM Offer " & N
        Press(Form.TextBoxTemplate, Keys.Enter)
        ' CR characters are dropped so that the comparison holds whether the content box breaks
        ' lines with CRLF or LF alone.
        Assert.That(Form.TextBoxSubject.Text & "|" & Form.RichTextBoxContent.Text.Replace(vbCr, ""), [Is].EqualTo("PM Offer " & N & "|New stock" & vbLf & "Visit us"))
        Answering(AddressOf Form.ButtonLoad.PerformClick)
        ' Refuser, Held and NoMail are left out: one refuses promotional mail, one is held, and
        ' one has no address.
        Assert.That(Listed(), [Is].EqualTo("PM Buyer " & N & ";PM Taker " & N), "promotional customers with a mail id, not held")
        ' Only Taker's row is ticked in column 0; every other row, including other runs'
        ' customers, is unticked, so exactly one mail goes out.
        For Each R As DataGridViewRow In Grid.Rows
            R.Cells(0).Value = (CStr(R.Cells(1).Value) = "PM Taker " & N)
        Next
        Answering(AddressOf Form.ButtonSend.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Mail Successfully Send to 1 Customer(s);"))
        Dim Sent = Mails("PM Offer " & N)
        Assert.That(Sent.Length, [Is].EqualTo(1))
        ' The sent mail carries Taker's address, a greeting built from the customer's name, and
        ' the template's second line.
        Assert.That(Sent(0), Does.Contain("taker" & N & "@example.com").And.Contain("Dear PM Taker " & N & ",").And.Contain("Visit us"))

        Form.TextBoxTemplate.Text = "PM Welcome " & N
        Press(Form.TextBoxTemplate, Keys.Enter)
        Answering(AddressOf Form.ButtonLoad.PerformClick)
        Assert.That(Listed(), [Is].EqualTo("PM Taker " & N), "a zero-sales template leaves out the customer with a bill")
        ' With the subject emptied, Send is refused before any mail is written.
        Form.TextBoxSubject.Text = ""
        Answering(AddressOf Form.ButtonSend.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Type the Subject ;"))
        Assert.That(Mails("PM Welcome " & N), [Is].Empty)
        ' The form is disposed so that the Single lookup after the Masters menu click finds only
        ' the form that menu opens.
        Form.Dispose()

        frmLogin.FMain.MenuItemPromotional.PerformClick()
        Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FormPromotionalMail).Single().Text, [Is].EqualTo("Promotional Mail"), "Masters > Promotional Mail opens it too")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub MailToTheCustomersPicked()
        ClientSession.InMessageLoop(AddressOf CustomerMailJob)
    End Sub

    Private Shared Sub CustomerMailJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        UseTheClientMailSettings()
        ' Promotional is 0 here, yet the help on this screen still finds the customer, as the To
        ' check below shows.
        Customer("CM Buyer " & N, "0", "cm" & N & "@example.com")
        Customer("CM NoMail " & N, "0", "")
        ' The menu item named MenuItemPromotionalMail opens FormCRMCustomerMail, the screen for
        ' mailing picked customers.
        Answering(AddressOf frmLogin.FMain.MenuItemPromotionalMail.PerformClick)
        Assert.That(Messages, [Is].Empty)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCRMCustomerMail).Single()
        Answering(AddressOf Form.ButtonSend.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Select the To Address;"))

        Form.TextBoxCustomer.Text = "CM NoMail " & N
        Press(Form.TextBoxCustomer, Keys.Enter)
        ' Joining the messages to the To text proves in one check that the box was shown and that
        ' To stayed empty.
        Assert.That(Messages & Form.TextBoxTo.Text, [Is].EqualTo("The Customer has no Mail Id;"))
        Form.TextBoxCustomer.Text = "CM Buyer " & N
        Press(Form.TextBoxCustomer, Keys.Enter)
        Assert.That(Form.TextBoxTo.Text, [Is].EqualTo("cm" & N & "@example.com"), "the help puts the customer's mail id in To")
        Answering(AddressOf Form.ButtonSend.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Type the Subject ;"))
        Form.TextBoxSubject.Text = "CM Visit " & N
        Form.RichTextBoxBody.Text = "We will call on Monday."
        Answering(AddressOf Form.ButtonSend.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Mail Successfully Send;"))
        Dim Sent = Mails("CM Visit " & N)
        Assert.That(Sent.Length, [Is].EqualTo(1))
        Assert.That(Sent(0), Does.Contain("cm" & N & "@example.com").And.Contain("We will call on Monday."))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub EventTitleSavedAndFoundAgain()
        ClientSession.InMessageLoop(AddressOf EventJob)
    End Sub

    Private Shared Sub EventJob()
        ' Mod binds tighter than &, so Code is "CE" followed by the ticks modulo 1,000,000,000, at
        ' most eleven characters. Name uses the full ticks of a second call to Now, so the two
        ' numbers can differ.
        Dim Code = "CE" & Now.Ticks Mod 1000000000, Name = "CRM Event " & Now.Ticks
        LogIn()
        Answering(AddressOf frmLogin.FMain.MenuItemCRMEventMaster.PerformClick)
        Assert.That(Messages, [Is].Empty)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEventTitleMaster).Single()
        ' The lambda captures the variable Form rather than its value, so after Form is reassigned
        ' to the reopened screen, Box finds controls on the new form.
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        ClickToolbar(Form, "Add")
        Box("TextBoxEventCode").Text = Code
        Box("TextBoxEventName").Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Rows("select TrackId,TrackName from tblTrackMst where Track_Code='" & Code & "'")
        ' The assertion expects Rows to give the id and the name joined by a comma. Name holds
        ' only letters, digits and spaces, so it can sit unescaped in the pattern.
        Assert.That(Row, Does.Match("^\d+," & Name & "$"))
        Form.Dispose()

        frmLogin.FMain.MenuItemCRMEventMaster.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormEventTitleMaster).Single()
        Box("TextBoxEventCode").Text = Code
        ClickToolbar(Form, "Help")
        ' The help is expected to leave the event's id in the code box's Tag and its name in the
        ' name box, matching the stored row.
        Assert.That(Box("TextBoxEventCode").Tag & "," & Box("TextBoxEventName").Text, [Is].EqualTo(Row), "found again by the help")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
