' The company job: Masters > Company opens FormCompanyMaster, which saves through CompanySave into
' ELMEVEX_COMPANY_MST and finds its records again through clsGblSearch.ELMEVEX_CompanylogHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Three tests drive the company screen through its toolbar and help search after logging in. One
''' makes, finds, edits and deletes a throwaway company. One resaves seeded company 1 with other
''' states and checks the state that Part-B and a new sales bill pick up. One loads a logo and
''' banner, checks they are stored, shown and printed, then clears them. Found, Saved and LogoSaved
''' are shared steps; LogoSaved runs Found, Edit, picture loading and Save in that order. Screens
''' are disposed and reopened wherever a check must read from the database instead of the open form.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CompanyMasterTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).First()
    End Function

    <Test>
    Public Sub CompanyNewFindEditDelete()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                Dim Name = "Company " & Now.Ticks, CoName = Box(Form, "TextboxName")

                ClickToolbar(Form, "Add")
                ClickToolbar(Form, "Save")
                ' Add followed by Save with nothing typed: the empty name is refused before
                ' anything is stored.
                Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))
                CoName.Text = Name
                Box(Form, "CmbCity").Text = "Madurai"
                Box(Form, "txtGSTIN").Text = "33ABCDE1234F1Z5"
                Box(Form, "txtSMTPServer").Text = "smtp.example.com"
                Box(Form, "txtSMTPPort").Text = "587"
                CType(Box(Form, "chkSSLRequired"), CheckBox).Checked = True
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Dim Row = Rows("select Company_Id,City,TNGST,SMTPPort,SSLRequired,Active from ELMEVEX_COMPANY_MST where Company_Name='" & Name & "'")
                ' Expected stored form: the GSTIN box lands in TNGST, the ticked SSL box is stored
                ' as true, and the company is active as Y.
                Assert.That(Row, Does.Match("^\d+,Madurai,33ABCDE1234F1Z5,587,true,Y$"))

                ClickToolbar(Form, "Add")
                ' A capitalised copy of the saved name is refused, so the duplicate check ignores
                ' case.
                CoName.Text = Name.ToUpper()
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Same Company Already Exists;"))
                ClickToolbar(Form, "Mode")

                ' The screen is disposed and reopened so the help fills a fresh screen from the
                ' store; CoName is fetched again because the old control went with the old form.
                Form.Dispose()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                CoName = Box(Form, "TextboxName")
                CoName.Text = Name
                ClickToolbar(Form, "Help")
                Assert.That(Messages, [Is].Empty)
                ' Dropping ",true,Y" leaves id, city, GSTIN and port, the order the boxes are
                ' joined in; for example "7,Madurai,G,587,true,Y" becomes "7,Madurai,G,587".
                Assert.That(CoName.Tag & "," & Box(Form, "CmbCity").Text & "," & Box(Form, "txtGSTIN").Text & "," & Box(Form, "txtSMTPPort").Text, [Is].EqualTo(Row.Replace(",true,Y", "")), "found again by the help")
                Assert.That(CType(Box(Form, "chkSSLRequired"), CheckBox).Checked, [Is].True)
                ' Id, the Tag the help filled, keys the check of the edit below.
                Dim Id = CoName.Tag
                ClickToolbar(Form, "Edit")
                Box(Form, "TextBoxContactPerson").Text = "Meena"
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                ' A changed contact person with the city kept shows that the edit updated the same
                ' row.
                Assert.That(Rows("select Contact_Person,City from ELMEVEX_COMPANY_MST where Company_Id=" & Id), [Is].EqualTo("Meena,Madurai"))

                CoName.Text = Name
                ClickToolbar(Form, "Help")
                ClickToolbar(Form, "Delete")
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
                Assert.That(Rows("select Company_Id from ELMEVEX_COMPANY_MST where Company_Name='" & Name & "'"), [Is].Empty)
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

    ''' <summary>The seeded company found on its screen shows its code; saved again, it keeps its code and state; saved with
    ''' another state, Update Part-B / Vehicle and a new sales invoice dispatch from that state, then from its own again.</summary>
    <Test>
    Public Sub SeededCompanyKeepsItsCode()
        ' Stored reads company 1's code and state columns; Was holds them from before any save,
        ' for comparison afterwards.
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Dim Stored = Function() Rows("select Company_Code,State,StateCode,StateId from ELMEVEX_COMPANY_MST where Company_Id=1")
                Dim Was = Stored()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                ' Found, Edit, the state and its code typed (none: unchanged), Save; then the state and code that Part-B (from its
                ' menu item) opens with, and the dispatch state and pincode of a new sales invoice.
                Dim SavedWith = Function(State As String, Code As String) As String
                                    ' Company 1 is found by its seeded name; its Tag must be 1 and
                                    ' the code box must show the code read into Was.
                                    Box(Form, "TextboxName").Text = "Demo Trading Company"
                                    ClickToolbar(Form, "Help")
                                    Assert.That(Box(Form, "TextboxName").Tag & "," & Box(Form, "TextBoxCode").Text, [Is].EqualTo("1," & Was.Split(","c)(0)), "its code shown")
                                    ClickToolbar(Form, "Edit")
                                    ' This is a single-line If, so both assignments separated by
                                    ' ":" run only when a state is given; "" leaves the stored
                                    ' state untouched.
                                    If State <> "" Then Box(Form, "CmbState").Text = State : Box(Form, "txtStateCode").Text = Code
                                    ClickToolbar(Form, "Save")
                                    Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                                    ' Part-B is opened after the save and disposed right away, so
                                    ' each call reads the state as just stored.
                                    frmLogin.FMain.MenuUpdateEwayDetailsPortal.PerformClick()
                                    Dim PartB = frmLogin.FMain.MdiChildren.OfType(Of FormUdateBEwayBillDetails).Single()
                                    Dim Shown = Box(PartB, "CmbState").Text & "," & Box(PartB, "txtStateCode").Text
                                    PartB.Dispose()
                                    ' Answering wraps the sales bill's menu click so that any
                                    ' boxes it shows on opening are answered.
                                    Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
                                    Dim Bill = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
                                    Shown &= ";" & Box(Bill, "CmbState2").Text & "," & Box(Bill, "txtEbPincode").Text
                                    Bill.Dispose()
                                    Return Shown
                                End Function
                Assert.That(SavedWith("", "") & ";" & Stored(), [Is].EqualTo("Tamil Nadu,33;Tamil Nadu,600032;" & Was), "saved unchanged: kept")
                ' A different state reaches both Part-B and the new bill's dispatch state, while
                ' the dispatch pincode stays as before.
                Assert.That(SavedWith("Karnataka", "29"), [Is].EqualTo("Karnataka,29;Karnataka,600032"), "its new state")
                ' Saving the original state back returns the store exactly to Was, so the seed is
                ' left as it was found.
                Assert.That(SavedWith("Tamil Nadu", "33") & ";" & Stored(), [Is].EqualTo("Tamil Nadu,33;Tamil Nadu,600032;" & Was), "its own state again")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

    ''' <summary>Masters > Company with the logged-in company found on it by its help.</summary>
    Private Shared Sub Found(ByVal Form As Form)
        ' The help searches by the session's company name, and the Tag it fills must be the
        ' session's company id.
        Box(Form, "TextboxName").Text = gblCompDet.Company
        ClickToolbar(Form, "Help")
        Assert.That(Box(Form, "TextboxName").Tag, [Is].EqualTo(gblCompId))
    End Sub

    ''' <summary>Save on the company's screen; the code it changes is put back (the screen keeps only a numeric code).</summary>
    Private Shared Sub Saved(ByVal Form As Form)
        ' The code is read before the save and written back after it, whatever the save put there;
        ' Messages still holds the save's boxes afterwards, since Rows answers none.
        Dim Was = Rows("select Company_Code from ELMEVEX_COMPANY_MST where Company_Id=" & gblCompId)
        ClickToolbar(Form, "Save")
        Rows("update ELMEVEX_COMPANY_MST set Company_Code='" & Was & "' where Company_Id=" & gblCompId & " returning Company_Id")
    End Sub

    ''' <summary>The logged-in company found on Masters > Company, edited: its logo loaded from the picture file Logo (and
    ''' what Also loads) and saved. Returns the screen, still open.</summary>
    Friend Shared Function LogoSaved(ByVal Logo As String, Optional ByVal Also As Action(Of Form) = Nothing) As Form
        ' Single requires that no other company screen is open as an MDI child.
        frmLogin.FMain.MenuItemCompany.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
        Found(Form)
        ClickToolbar(Form, "Edit")
        ProductDetailsTest.Loading(Logo, AddressOf CType(Box(Form, "ButtonLoadImage"), Button).PerformClick)
        ' Also runs after the logo is loaded and before the save, so whatever it loads is saved
        ' along with the logo.
        If Also IsNot Nothing Then Also(Form)
        Saved(Form)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Return Form
    End Function

    ''' <summary>The picture in the file that a print's parameter Name names (Printed: the print's text or its viewer's):
    ''' its size and the colour of its pixel (2, 1), or "none".</summary>
    Friend Shared Function Carried(ByVal Printed As String, ByVal Name As String) As String
        ' A lazy match from "  Name = " up to ") '", a line end or the end of the text, with
        ' doubled backslashes halved; for example "  Logo = C:\\t\\a.png" followed by a line end
        ' gives "C:\t\a.png".
        Dim Picture = Text.RegularExpressions.Regex.Match(Printed, "  " & Name & " = (.*?)(\) '|\r|\n|$)").Groups(1).Value.Replace("\\", "\")
        If Picture = "" Then Return "none"
        ' The bytes are read into memory first, so the Bitmap does not hold the picture file open;
        ' Color.Name of a pixel without a known colour name is its ARGB hex, such as "ffff0000".
        Using Img As New Drawing.Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(Picture)))
            Return Img.Width & "x" & Img.Height & "," & Img.GetPixel(2, 1).Name
        End Using
    End Function

    ''' <summary>The logged-in company found on its screen, edited: its logo and banner loaded from PNG files (the banner
    ''' through its Image not found link) and saved; found again they are shown; a sales bill's print carries the logo;
    ''' cleared and saved, none is stored.</summary>
    <Test>
    Public Sub LogoAndBannerSavedFoundAndPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                ' According to the asserts below, the logo is 6 by 4 and the banner 12 by 4.
                Dim Logo = ProductDetailsTest.Picture("logo" & N), Banner = ProductDetailsTest.Picture("banner" & N, 12)
                ' Gives the Base64 text of a file, the form in which the stored columns are
                ' compared.
                Dim Bytes = Function(File As String) Convert.ToBase64String(IO.File.ReadAllBytes(File))
                ' Bill's value is obtained before login and later set as the Tag of the print
                ' screen's from and to bill boxes.
                Dim Bill = DCReportBillWiseTest.Bill(N, 0)
                LogIn()
                Dim Stored = Function() Rows("select Company_logo,BannerLogo from ELMEVEX_COMPANY_MST where Company_Id=" & gblCompId)
                Dim Form = LogoSaved(Logo, Sub(Company)
                                               Dim BanLink = CType(Box(Company, "LinkLabelBannerImg"), LinkLabel)
                                               ' Raises the banner link's LinkClicked through
                                               ' OnLinkClicked with its first link, as a click on
                                               ' the link would.
                                               ProductDetailsTest.Loading(Banner, Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(BanLink, {New LinkLabelLinkClickedEventArgs(BanLink.Links(0))}))
                                               Assert.That(Box(Company, "LabelFileName").Text & "," & Box(Company, "LabelBannerFileName").Text & "," & BanLink.Visible, [Is].EqualTo(IO.Path.GetFileName(Logo) & "," & IO.Path.GetFileName(Banner) & ",False"))
                                           End Sub)
                Assert.That(Stored(), [Is].EqualTo(Bytes(Logo) & "," & Bytes(Banner)), "the files' bytes stored")

                Form.Dispose()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                Found(Form)
                Dim Shown = Function(Name As String) CType(Box(Form, Name), PictureBox)
                ' Each picture box keeps the loaded bytes in its Tag, and in base64 they must
                ' equal the stored columns.
                Assert.That(Convert.ToBase64String(Shown("PictureBoxlogo").Tag) & "," & Convert.ToBase64String(Shown("PictureBoxBannerlogo").Tag), [Is].EqualTo(Stored()), "shown again when found")
                Dim Link = CType(Box(Form, "LinkLabelNotFound"), LinkLabel)
                Assert.That(Shown("PictureBoxlogo").Image.Size.ToString() & "," & Link.Visible, [Is].EqualTo(New Drawing.Size(6, 4).ToString() & ",False"))

                ' Logo printing is switched on for this company only around the print and is
                ' switched off right after the press, before any assert can fail and leave it on.
                Rows("update ELMEVEX_PARAMETERS_MST set ChkCompanylogo='Y' where Company_Id=" & gblCompId & " returning Company_Id")
                Answering(AddressOf frmLogin.FMain.MnuItemSalesPrint.PerformClick)
                Dim Print = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBillPrint).Single()
                ' The from and to boxes get the same bill, so the range is that bill alone.
                For Each Name In {"TextBoxFromBillNo", "TextBoxToBillNo"}
                    Print.Controls.Find(Name, True).First().Tag = Bill
                Next
                Print.Controls.Find("TextBoxNoOfCopies", True).First().Text = "1"
                Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), "elmevex-print")
                ' Lists the files already in the print folder, so only those this print writes are
                ' read below.
                Dim Before = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder), New String() {})
                DCReportBillWiseTest.Press(Print, "ButtonShowReport")
                Rows("update ELMEVEX_PARAMETERS_MST set ChkCompanylogo='N' where Company_Id=" & gblCompId & " returning Company_Id")
                Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";"), "printed")
                Dim Printed = String.Join("", IO.Directory.GetFiles(Folder).Except(Before).Select(Function(f) IO.File.ReadAllText(f)))
                ' The print's Logo and BanLogo name the files of the pictures: their size and red dot.
                Assert.That(Carried(Printed, "Logo") & ";" & Carried(Printed, "BanLogo"), [Is].EqualTo("6x4,ffff0000;12x4,ffff0000"), "the bill's print carries the logo and the banner")
                Print.Dispose()

                ClickToolbar(Form, "Edit")
                Answering(AddressOf CType(Box(Form, "ButtonClearImage"), Button).PerformClick)
                Answering(AddressOf CType(Box(Form, "btnBannerClearImage"), Button).PerformClick)
                ' And, unlike AndAlso, evaluates both sides; the result is true only when the logo
                ' is gone and the not-found link is back.
                Assert.That(Shown("PictureBoxlogo").Image Is Nothing And Link.Visible, [Is].True, "cleared")
                Saved(Form)
                ' Rows joins the two now-empty cells of the single row with a comma, so "Record
                ' Saved;," means the save's box appeared and nothing is stored.
                Assert.That(Messages & Stored(), [Is].EqualTo("Record Saved;,"), "none stored once cleared")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
