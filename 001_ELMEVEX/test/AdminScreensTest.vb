' The Admin screens of a company's settings: Admin > Terms and Condition opens FormTermsAndConditionMaster, which
' saves the ticked lines of a company through TermsandConditionSave (ELMEVEX_TermsAndCondition_Header_MST/_Detail_MST),
' finds them again, edits and deletes them (TermsAndConditionDelete).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class AdminScreensTest

    Private Shared Function Opened(ByVal Screen As Type) As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
    End Function

    ''' <summary>A company of its own, open to the admin user (the company help lists those); returns its name.</summary>
    Friend Shared Function NewCompany() As String
        Dim Name = "Co " & Now.Ticks
        Dim Id = Rows("insert into ELMEVEX_COMPANY_MST (Company_Id,Company_Code,Company_Name,Active,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,Country,Phone,Fax,EmailId,TNGST,CST,TIN_No,WebSit,Remarks,Banner)" &
                      " select coalesce(max(Company_Id),0)+1,'C'||(coalesce(max(Company_Id),0)+1),'" & Name & "','Y','','','','','','','','','','','','','','','','','' from ELMEVEX_COMPANY_MST returning Company_Id")
        Rows("insert into TBl_Companylog_Dtl (Company_Id,UserId) values (" & Id & "," & gblUserId & ") returning UserId")
        Return Name
    End Function

    ''' <summary>Sets a cell of the spread grid as typing does.</summary>
    Private Shared Sub Cell(ByVal Grid As AxFPUSpreadADO.AxfpSpread, ByVal Col As Integer, ByVal Row As Integer, ByVal Text As String)
        ' Row and Col choose the cell that Text then writes, so this order matters: setting Text
        ' first would write into whichever cell was current before.
        Grid.Row = Row : Grid.Col = Col : Grid.Text = Text
    End Sub

    ''' <summary>Runs Act as Answering does; a help window shown meanwhile gets Pick typed into its search box and Enter.</summary>
    Friend Shared Sub Picking(ByVal Pick As String, ByVal Act As Action)
        ' Answering keeps the thread busy until Act is done, and a help window shown during Act
        ' waits for input. This WinForms timer ticks every 50 ms through the message loop in the
        ' meantime.
        Dim Picker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    ' Each tick finds every visible frmHelp, types Pick into its
                                    ' search box, and invokes the protected OnKeyDown with Enter
                                    ' as a key press would. ToArray copies the list first, because
                                    ' handling Enter can close the window and change OpenForms
                                    ' during the loop.
                                    For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(f) f.Visible).ToArray()
                                        Help.txtSrch.Text = Pick
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        ' The timer starts before the act so that it can answer a help window shown during it. It
        ' stops afterwards so that it cannot answer a help window that a later step opens.
        Picker.Start()
        Answering(Act)
        Picker.Stop()
    End Sub

    <Test>
    Public Sub ControlCenterSavedRefusedFoundAgain()
        ClientSession.InMessageLoop(AddressOf ControlCenterJob)
    End Sub

    Private Shared Sub ControlCenterJob()
        LogIn()
        Dim Company = NewCompany()
        ' Rows gives its result as text, with columns joined by commas and rows by semicolons, as
        ' the assertions in this file compare it. Here it is the single id of the new company.
        Dim CompanyId = Rows("select Company_Id from ELMEVEX_COMPANY_MST where Company_Name = '" & Company & "'")
        ' The branch is named "Br " plus the company name so that the branch box can find it
        ' later. Its id is the highest Branch_Id plus one, worked out in the same insert.
        Rows("insert into ELMEVEX_COMPANY_BRANCH (Branch_Id,Branch_Name,Company_Id,Active,Head_Office,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,Country,Phone,Fax,EmailId,VAT_No,banner,website,prefix,remark,mobileno,rfax,issuedate,expirydate,StateCode,StateId)" &
             " select coalesce(max(Branch_Id),0)+1,'Br " & Company & "'," & CompanyId & ",'Y','N','','','','','','','','','','','','','','','','','','',current_date,current_date,'',0 from ELMEVEX_COMPANY_BRANCH returning Branch_Id")
        frmLogin.FMain.MenuItemControlCenter.PerformClick()
        Dim Form = Opened(GetType(FormParameter))
        Dim Box = Function(Name As String) CType(Form.Controls.Find(Name, True).First(), TextBox)
        ' The screen opens on the signed-in company. It is then switched to the new company, and
        ' F2 loads that company's parameters.
        Assert.That(Box("TextboxCompanyName").Text, [Is].Not.Empty, "opens on the signed-in company")
        Box("TextboxCompanyName").Text = Company
        OpeningStockTest.F2(Form, "TextboxCompanyName")
        ' A new company has no parameter row yet, so the branch box and the copies box come back
        ' empty, giving "Co …,,".
        Assert.That(Box("TextboxCompanyName").Text & "," & Box("TextBoxbranch").Text & "," & Box("TextBoxinvoicecopies").Text, [Is].EqualTo(Company & ",,"), "a company without parameters yet")

        Box("TextBoxinvoicecopies").Text = "3"
        ' Save refuses in this order: first no voucher-number choice, then more than 4 copies (5
        ' is refused), then a ticked cold call update without days. Each refusal is read from
        ' Messages before the next field is corrected.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Voucher no against company or voucher no against Branch ;"))
        CType(Form.Controls.Find("rbVouchNoBranch", True).First(), RadioButton).Checked = True
        Box("TextBoxinvoicecopies").Text = "5"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter No.of Copies  Upto 4;"))
        Box("TextBoxinvoicecopies").Text = "3"
        CType(Form.Controls.Find("ChkCusUpdate", True).First(), CheckBox).Checked = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter Cold Call Customer's Auto Status Update Days;"))
        Box("txtColdCallCusAutoStatusUpdateDays").Text = "15"
        CType(Form.Controls.Find("CkVatLedgerReq", True).First(), CheckBox).Checked = True
        CType(Form.Controls.Find("ChckPDCAlert", True).First(), CheckBox).Checked = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The company's own row has Branch_ID 0. "B" comes from rbVouchNoBranch, and each ticked
        ' box is stored as Y.
        Assert.That(Rows("select Invoice_No_Of_Copies, VoucherNo_Against, ColdCallCusAutoStatusUpdate, ColdCallCusAutoStatusUpdateDays, VatLedAuto, alertPDC from ELMEVEX_PARAMETERS_MST where Company_Id = " & CompanyId & " and Branch_ID = 0"),
                    [Is].EqualTo("3,B,Y,15,Y,Y"))

        ' A branch starts from the company's values and needs its ledgers.
        Box("TextBoxbranch").Text = "Br " & Company
        ' Choosing the branch fills the screen from the company's values, so the copies box shows
        ' 3. Saving the branch then asks for ledgers, starting with Sales.
        OpeningStockTest.F2(Form, "TextBoxbranch")
        Assert.That(Box("TextBoxinvoicecopies").Text, [Is].EqualTo("3"))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Sales;"))
        ' One customer row serves as every ledger. The insert returns its id, which then goes into
        ' each ledger box's Tag.
        Dim LedgerId = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select coalesce(max(Customer_Id),0)+1,'Ledger " & Company & "'," & CompanyId & ",'Y','0',23 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' All five ledger boxes get the same ledger, so the branch row is expected to hold
        ' LedgerId in both the sales column and the sales discount column.
        For Each Ledger In {"txtSalesLedger", "txtPurchaseLedger", "txtRounoffLedger", "txtpurchasediscountledger", "txtsalesdiscountledger"}
            Box(Ledger).Text = "Ledger " & Company : Box(Ledger).Tag = LedgerId ' as the ledger help leaves it
        Next
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select Invoice_No_Of_Copies, VoucherNo_Against, Sales_Ledger_Id, Sales_Discount_Ledger_Id from ELMEVEX_PARAMETERS_MST where Company_Id = " & CompanyId & " and Branch_ID <> 0"),
                    [Is].EqualTo("3,B," & LedgerId & "," & LedgerId), "the branch's row: the company's values and its ledgers")
        ' The form is disposed before the menu is used again, because Opened takes the single open
        ' form of a type and would throw if two were open.
        Form.Dispose()

        frmLogin.FMain.MenuItemControlCenter.PerformClick()
        Form = Opened(GetType(FormParameter))
        Box("TextboxCompanyName").Text = Company
        OpeningStockTest.F2(Form, "TextboxCompanyName")
        ' The booleans are joined as text and so read "True". Choosing the company again restores
        ' every saved value from its Branch_ID 0 row.
        Assert.That(Box("TextBoxinvoicecopies").Text & "," & CType(Form.Controls.Find("rbVouchNoBranch", True).First(), RadioButton).Checked & "," & Box("txtColdCallCusAutoStatusUpdateDays").Text & "," & CType(Form.Controls.Find("CkVatLedgerReq", True).First(), CheckBox).Checked & "," & CType(Form.Controls.Find("ChckPDCAlert", True).First(), CheckBox).Checked,
                    [Is].EqualTo("3,True,15,True,True"), "found again")
        Form.Dispose()
        ' Each job ends by disposing the main window it logged into.
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ControlCenterTypedInSavedByAltS()
        ClientSession.InMessageLoop(AddressOf TypedJob)
    End Sub

    ''' <summary>
    ''' The company picked by a click on its caption; "2x" typed into the invoice copies, the cold call update ticked
    ''' (which opens its days box) and "1a5" typed into the days: Alt+S saves 2 copies and 15 days.
    ''' </summary>
    Private Shared Sub TypedJob()
        LogIn()
        Dim Company = NewCompany()
        frmLogin.FMain.MenuItemControlCenter.PerformClick()
        Dim Form = Opened(GetType(FormParameter))
        Dim Box = Function(Name As String) CType(Form.Controls.Find(Name, True).First(), TextBox)
        ' Each character goes through the box's protected OnKeyPress. A character that the
        ' screen's handler marks Handled is dropped, and any other is appended as typing would add
        ' it. This is how "2x" becomes 2 and "1a5" becomes 15.
        Dim Typed = Sub(Name As String, Text As String)
                        For Each ch As Char In Text
                            Dim e As New KeyPressEventArgs(ch)
                            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box(Name), {e})
                            If Not e.Handled Then Box(Name).Text &= ch
                        Next
                    End Sub
        ' The box is cleared so that only the picked name can fill it. Messages joined with the
        ' text must equal the company name alone, which means no message was shown.
        Box("TextboxCompanyName").Text = ""
        Picking(Company, Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.Controls.Find("LabelCompanyName", True).First(), {EventArgs.Empty}))
        Assert.That(Messages & Box("TextboxCompanyName").Text, [Is].EqualTo(Company), "picked by its caption")
        Typed("TextBoxinvoicecopies", "2x")
        Dim CusUpdate = CType(Form.Controls.Find("ChkCusUpdate", True).First(), CheckBox)
        ' The days box stays disabled until ChkCusUpdate is ticked.
        Assert.That(Box("txtColdCallCusAutoStatusUpdateDays").Enabled, [Is].False, "no days without the update")
        CusUpdate.Checked = True
        Typed("txtColdCallCusAutoStatusUpdateDays", "1a5")
        ' rbVouchNoComp is stored as "C" in VoucherNo_Against.
        CType(Form.Controls.Find("rbVouchNoComp", True).First(), RadioButton).Checked = True
        ' Alt+S is sent from the days box and saves as the toolbar Save does.
        DeliveryChallanTest.Keyed(Form, Box("txtColdCallCusAutoStatusUpdateDays"), Keys.Alt Or Keys.S)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' This job keeps no company id, so the row is found by joining on the company name.
        Assert.That(Rows("select P.Invoice_No_Of_Copies, P.VoucherNo_Against, P.ColdCallCusAutoStatusUpdate, P.ColdCallCusAutoStatusUpdateDays from ELMEVEX_PARAMETERS_MST P" &
                         " join ELMEVEX_COMPANY_MST C on C.Company_Id = P.Company_Id where C.Company_Name = '" & Company & "' and P.Branch_ID = 0"), [Is].EqualTo("2,C,Y,15"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub TermsSavedFoundEditedDeleted()
        ClientSession.InMessageLoop(AddressOf TermsJob)
    End Sub

    Private Shared Sub TermsJob()
        LogIn()
        Dim Company = NewCompany()
        ' Lines lists the stored lines of this company ordered by Slno, giving
        ' "slno,text;slno,text".
        Dim Lines = "select TCD.Slno, TCD.TermsAndConditions from ELMEVEX_TermsAndCondition_Detail_MST TCD join ELMEVEX_TermsAndCondition_Header_MST TCH on TCH.TermsAndCondition_Id = TCD.TermsAndCondition_Id join ELMEVEX_COMPANY_MST C on C.Company_Id = TCH.Company_Id where C.Company_Name = '" & Company & "' order by 1"
        frmLogin.FMain.MenuItemTermsAndCondition.PerformClick()
        Dim Form = Opened(GetType(FormTermsAndConditionMaster))
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), AxFPUSpreadADO.AxfpSpread)
        Dim Name = CType(Form.Controls.Find("TextboxCompanyName", True).First(), TextBox)
        Dim Label = Form.Controls.Find("LabelCompanyName", True).First()
        ' Clicking the company caption opens the company help, which Picking then answers with the
        ' company name.
        Dim ClickLabel = Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Label, {EventArgs.Empty})

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name ;"), "no company")
        Picking(Company, ClickLabel)
        Assert.That(Messages & Name.Text, [Is].EqualTo(Company))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Atleast One Row;"), "no line ticked")
        ' Column 1 holds the tick ("1" means ticked) and column 2 holds the text. Row 2 is ticked
        ' but empty, so Save refuses it.
        Cell(Grid, 1, 1, "1") : Cell(Grid, 2, 1, "Payment within 30 days")
        Cell(Grid, 1, 2, "1") : Cell(Grid, 2, 2, "")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Enter Terms & Conditions;"), "a ticked line without text")
        Cell(Grid, 2, 2, "Delivery ex works")
        ' Row 3 has text but no tick, so it is not stored. Only the two ticked lines are kept, as
        ' Slno 1 and 2.
        Cell(Grid, 2, 3, "Not ticked")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Lines), [Is].EqualTo("1,Payment within 30 days;2,Delivery ex works"))
        Form.Dispose()

        frmLogin.FMain.MenuItemTermsAndCondition.PerformClick()
        Form = Opened(GetType(FormTermsAndConditionMaster))
        Grid = CType(Form.Controls.Find("GridDetails", True).First(), AxFPUSpreadADO.AxfpSpread)
        CType(Form.Controls.Find("TextboxCompanyName", True).First(), TextBox).Text = Company
        ' Help with the company name typed in loads its saved set. The grid then has two rows, so
        ' row 3 is not there.
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty)
        Grid.Row = 2 : Grid.Col = 2
        Assert.That(Grid.MaxRows & "," & Grid.Text, [Is].EqualTo("2,Delivery ex works"), "found again")
        ClickToolbar(Form, "Edit")
        Cell(Grid, 2, 2, "Delivery at site")
        ' Unticking row 1 and changing row 2 makes the saved set just "2,Delivery at site". The
        ' line keeps Slno 2 rather than being renumbered.
        Cell(Grid, 1, 1, "0")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Lines), [Is].EqualTo("2,Delivery at site"), "the edited set: the untick line dropped, the other changed")

        ' The company is typed and loaded again before Delete, so that Delete acts on this
        ' company's set.
        CType(Form.Controls.Find("TextboxCompanyName", True).First(), TextBox).Text = Company
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        ' Messages records the Y/N question and then the result.
        Assert.That(Messages, [Is].EqualTo("Are You sure to Delete (Y/N)?;Record Deleted;"))
        Assert.That(Rows(Lines), [Is].Empty)
        ' Delete removes the header row as well as the lines, so the count is 0.
        Assert.That(Rows("select count(*) from ELMEVEX_TermsAndCondition_Header_MST TCH join ELMEVEX_COMPANY_MST C on C.Company_Id = TCH.Company_Id where C.Company_Name = '" & Company & "'"), [Is].EqualTo("0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub TermsCompanyHelpFindsTheFirstCompany()
        ClientSession.InMessageLoop(AddressOf FirstCompanyJob)
    End Sub

    ''' <summary>The company of the first start (data.sql), as it is, found by the company help of a new set of terms from its name.</summary>
    Private Shared Sub FirstCompanyJob()
        LogIn()
        frmLogin.FMain.MenuItemTermsAndCondition.PerformClick()
        Dim Form = Opened(GetType(FormTermsAndConditionMaster))
        Dim Name = CType(Form.Controls.Find("TextboxCompanyName", True).First(), TextBox)
        ClickToolbar(Form, "Add")
        ' The help fills the Tag with the company id, which is checked against
        ' gblCompDet.CompanyId.
        Name.Text = gblCompDet.Company
        OpeningStockTest.F2(Form, "TextboxCompanyName")
        Assert.That(Name.Text & "," & Name.Tag, [Is].EqualTo(gblCompDet.Company & "," & gblCompDet.CompanyId), "taken from the help")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
