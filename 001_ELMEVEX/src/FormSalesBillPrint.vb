' Lets the user choose a first and last sales bill through a lookup and print every bill in
' between with a Crystal Reports layout. Control runs from Load, which reads the print settings
' into the form's fields and then calls Init, through the key and label handlers, which call
' SalesBill_Help to store each chosen bill id in its text box's Tag. The Show button then calls
' SalesBill_Print, which asks for confirmation, validates, puts the two ids in order, fetches the
' ids of the matching bills and hands each one to Crystal_Print. Crystal_Print reads the settings
' fields and the copies box, so Load must have run before it is called. CreatePDF and the two RDLC
' routines build the same invoice data as a PDF export or as RDLC reports.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports System.Xml
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.Shared
Imports System.Drawing.Image
Imports ELMEVEX.WovenServ

Namespace ELMEVEX
''' <summary>
''' Form that prints every sales invoice of the company, not cancelled, whose id lies between
''' the two chosen bills, each in the number of copies entered. Print settings are read once on
''' Load for the current company and branch and kept in the fields below while the form is open.
''' </summary>
Public Class FormSalesBillPrint

    Dim StrCond As String
    Dim companyAddress As String
    Dim Optype As String
    Dim BoolCaption As Boolean = False
    ''' <summary>
    ''' LeftHeader, CenterHeader and RightHeader are read company-wide (branch 0) on Load and only
    ''' trimmed. Only the two RDLC routines pass them on, as report parameters with the same names;
    ''' the Crystal layouts do not receive them.
    ''' </summary>
    Dim DirectPrint As String, Signature As String, LeftHeader As String, CenterHeader As String, RightHeader As String
    ''' <summary>
    ''' NoOfCopies is the company-wide default copy count that ClearText writes into the copies box.
    ''' Because it is an Integer, a missing setting shows as "0", and Validate_ToSave then refuses
    ''' to print until a count is typed. DueDate is passed to the RDLC DueDate parameter through
    ''' Trim, which turns an unset value into an empty string.
    ''' </summary>
    Dim InvoiceType As String, DueDate As String, ExceedDays As Integer, NoOfCopies As Integer
    ''' <summary>
    ''' NewFormatPrint chooses the RDLC layout in NewRDLC_VATPrint: "F", "S" or anything else. It is
    ''' upper-cased on Load, so a stored "f" counts as "F".
    ''' </summary>
    Dim WithInv As String, NewFormatPrint As String
    ''' <summary>
    ''' When this is "Y", Crystal_Print reads the header from the branch-address procedure instead
    ''' of the default one. It is upper-cased on Load, so "y" also matches.
    ''' </summary>
    Dim BranchAddressRequiredforPrint As String
    ''' <summary>
    ''' complogo and imageSeal are compared with "Y" exactly. Unlike most flags they are only
    ''' trimmed, not upper-cased, so a stored "y" leaves the company logo or the seal out of the
    ''' print.
    ''' </summary>
    Dim complogo As String, imageSeal As String
    ''' <summary>
    ''' BannerImg goes unchanged into the BannerImg report parameter. Rateformat is not loaded on
    ''' Load: Crystal_Print rebuilds it from ThreedigitsReqinSales for every bill, so its value
    ''' between calls is whatever the last bill set.
    ''' </summary>
    Dim BannerImg As String, Rateformat As String
    Dim OtherDescRequiredForPrint As String
    ''' <summary>
    ''' This value is not loaded from settings. Crystal_Print sets it to a single space for format
    ''' One just before it passes it to the report.
    ''' </summary>
    Dim ReverseChargeApplicable As String
    ''' <summary>
    ''' Both are per-branch flags that become report parameters with the same names for the formats
    ''' listed in Crystal_Print. Format Eleven overwrites Contact_Not_Req_SI with an empty string,
    ''' and that value stays in the field while the form is open.
    ''' </summary>
    Dim Contact_Not_Req_SI As String, PI_No_Required As String
    Dim Contact_Not_Req_DC As String
    ''' <summary>
    ''' The "N" default is always replaced on Load by the upper-cased AddressReq setting.
    ''' Crystal_Print sends it as the Address parameter to every format except Four.
    ''' </summary>
    Dim AddressReq As String = "N"
    Dim Prefix As String
    Dim Invoice_Signature_Required As String
    Dim Dateandtimereq_Print As String
    ''' <summary>
    ''' FormatPrint is the trimmed PrintFormat setting and is matched with its case against words
    ''' such as "One" or "Ten". It selects the .rpt file and gates most of the format-specific
    ''' parameters. A value that matches no load branch, such as "Eight", "Eleven" or an empty
    ''' string, loads the Hygine layout.
    ''' </summary>
    Dim FormatPrint As String

    ''' <summary>
    ''' TempImg, TempBanImg and TempBankImg hold the last decoded logo or seal, banner and bank
    ''' image. Each is reassigned for every bill and used only to save a file, because the report
    ''' reads the saved files and not these objects.
    ''' </summary>
    Dim TempImg As Drawing.Image
    ''' <summary>
    ''' BankQrReq is trimmed but not upper-cased. Only an exact "Y", together with format One and a
    ''' stored bank image, fills the Logo2 parameter.
    ''' </summary>
    Dim BankQrReq As String
    Dim TempBankImg As Drawing.Image
    ''' <summary>
    ''' This flag is upper-cased on Load. Crystal_Print turns "Y" into a Rateformat of "Y" and any
    ''' other value into "N".
    ''' </summary>
    Dim ThreedigitsReqinSales As String
    Dim TempBanImg As Drawing.Image
    ''' <summary>
    ''' Init is called both on Load and by the Cancel button, so Cancel also puts the default copy
    ''' count back into its box, besides clearing both bills.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxFromBillNo.Focus()
    End Sub
    ''' <summary>
    ''' Tag holds the selected bill id and Text only its displayed prefix, so the two are cleared
    ''' together. Val of an empty Tag is 0, which Validate_ToSave treats as "no bill chosen".
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        TextBoxFromBillNo.Text = ""
        TextBoxFromBillNo.Tag = ""
        TextBoxToBillNo.Text = ""
        TextBoxToBillNo.Tag = ""
        TextBoxNoOfCopies.Text = NoOfCopies
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' This button is the only way to print from the form. The confirmation, the validation and the
    ''' ordering of the range all happen inside SalesBill_Print.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        SalesBill_Print()
    End Sub
    ''' <summary>
    ''' Checks the three inputs in order and stops at the first one that fails, with a message and
    ''' the focus on that box. It returns True only when both Tags and the copy count give non-zero
    ''' values under Val. Val reads leading digits, so "3abc" passes as 3, while "abc" or "" fail as
    ''' 0.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        Validate_ToSave = False
        ' The check reads the Tag, not the Text. Tag is set only by SalesBill_Help and emptied by
        ' ClearText or by KeyUp on an empty box, so a number typed by hand is never looked at
        ' here.
        If Val(TextBoxFromBillNo.Tag) = 0 Then
            MsgBox("Please Select the From Bill No ", MsgBoxStyle.Information, Me.Text)
            TextBoxFromBillNo.Focus()
            Exit Function
        End If

        If Val(TextBoxToBillNo.Tag) = 0 Then
            MsgBox("Please Select the To Bill No ", MsgBoxStyle.Information, Me.Text)
            TextBoxToBillNo.Focus()
            Exit Function
        End If

        ' Only zero is rejected. With a negative count the copy loops in the print routines run no
        ' times, so nothing is printed and no message is shown.
        If Val(TextBoxNoOfCopies.Text) = 0 Then
            MsgBox("Please Enter the No of Copies ", MsgBoxStyle.Information, Me.Text)
            TextBoxNoOfCopies.Focus()
            Exit Function
        End If
        Validate_ToSave = True
    End Function
    ''' <summary>
    ''' The confirmation comes before validation, so a user can answer Yes and still be stopped by a
    ''' validation message. Each fetched id goes to Crystal_Print with an empty copy caption.
    ''' Crystal_Print catches and shows its own errors, so one failing bill does not stop the loop.
    ''' An error while building or running the id query shows its message here, and no bill is
    ''' printed.
    ''' </summary>
    Private Function SalesBill_Print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
        Dim FromBillID As Integer, ToBillID As Integer
        If Validate_ToSave() = False Then Exit Function
        ' Only a strictly larger To id keeps the order as entered; equal ids go to the Else
        ' branch, which gives the same one-bill range. Example: From Tag 120 and To Tag 45 give
        ' FromBillID 45 and ToBillID 120, so the query covers ids 45 through 120 inclusive.
        If Val(TextBoxToBillNo.Tag) > Val(TextBoxFromBillNo.Tag) Then
            FromBillID = Val(TextBoxFromBillNo.Tag)
            ToBillID = Val(TextBoxToBillNo.Tag)
        Else
            FromBillID = Val(TextBoxToBillNo.Tag)
            ToBillID = Val(TextBoxFromBillNo.Tag)
        End If
        Try
            Dim ds As New DataSet
            Dim Ws As New WovenService
            ' The range keeps the company and cancellation conditions of SalesBill_Help, so a
            ' cancelled bill or another company's bill whose id lies in between is not printed.
            Dim SqlStr As String = "" & _
                        "  select Sales_Bill_Id from ELMEVEX_SALES_BILL_HEADER where Sales_Bill_Id between " & Val(FromBillID) & " and " & Val(ToBillID) & " and Company_Id=@Company_Id and Cancellation='N'"
            SqlStr = SqlStr.ToString
            Dim InvXML As String
            ' The two range ends are Integer values written into the statement text, while the
            ' company id is sent as an Int64 parameter. The result comes back as XML, and
            ' GetDataSet rebuilds it into a DataSet.
            InvXML = Ws.FillDatasetFromQuery(Trim(SqlStr), {New SqlParameter With {.ParameterName = "@Company_Id", .DbType = DbType.Int64, .Value = Val(gblCompDet.CompanyId)}}).OuterXml
            ds = GetDataSet(InvXML)
            ' Bills are printed in the order the rows come back. The statement has no ORDER BY, so
            ' that order is the one the database returns.
            If ds.Tables.Count > 0 Then
                Dim i As Integer
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' Column 0 is Sales_Bill_Id. Crystal_Print returns at once for an id of 0.
                    Crystal_Print(Val(ds.Tables(0).Rows(i).Item(0)), "")

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Prints one bill. It reads the header from one of two procedures and then the terms and other
    ''' charges, loads a .rpt chosen by FormatPrint, sets the report parameters, writes the company
    ''' images to disk for the report, and sends the report to Report_Process once per copy.
    ''' prntCopy becomes the PrintCopy parameter. The method is Public but still reads the copies
    ''' box and the fields filled on Load. Any exception is shown in a message box, and nothing is
    ''' printed for that bill.
    ''' </summary>
    Public Function Crystal_Print(ByVal SalesId As Long, ByVal prntCopy As String)
        Try
            ' An id of 0 means no bill, so nothing is fetched or printed.
            If SalesId = 0 Then Exit Function

            Dim Dxml As String
            Dim xmldoc As New XmlDocument
            Dim ws As WovenService = New WovenService()
            Dim Param(0) As SqlParameter
            Dim Dpara As New SqlParameter
            Dim Sflag As Boolean = False
            Dim Grid_Total As Double = 0
            Dim StrSQL As String
            Dim StrphRef As String
            Dim IdPh As Long
            Dim CrTotal As Double
            Dim RoundOffFig As Double
            Dim vat_Disc As Double
            Dim VatText As String = ""
            Dim RupeeInWords As String
            Dim Str As String, Str1 As String, Str2 As String, Str3 As String, Str4 As String, Str5 As String
            Dim Str6 As String
            Dim StrQR As String
            Dim Str7 As String
            Dim Str8 As String

            ' frmreport only receives the mail details here: recipient and CC from the header row
            ' and a fixed subject. The printed output comes from the Report_Process calls at the
            ' end.
            Dim frmreport As New frmCryReport()

            Dim rptprint As New ReportDocument
            Dim cryRpt As New ReportDocument
            Dim Taxableamt As String = 0
            Dim nontaxableamt As String = 0
            Dim StrOneMailTo As String
            Dim StrOneMailCC As String
            Dim i As Integer
            frmreport.picMail.Visible = True
            ' One parameter object carries the bill id for all three procedure calls. Each call
            ' gets the same object inside a new array.
            Dpara.ParameterName = "@Sales_Bill_Id"
            Dpara.DbType = DbType.Int64
            Dpara.Value = SalesId

            Param = New SqlParameter() {Dpara}
            ' Both procedures must return the header columns read below, such as Email, CCEmailId,
            ' taxableamt, IGSTApplicable, CuStateCode, GPAY_NO and Net_Amount. A column missing
            ' from either makes the Item lookup throw, and that bill is skipped with a message.
            If BranchAddressRequiredforPrint = "Y" Then
                Dxml = ws.FillDatasetFromProcedure("UspSalesBillPrintNewATOZaddressprint", Param).OuterXml
            Else
                Dxml = ws.FillDatasetFromProcedure("UspSalesBillPrintNewPELLELIA", Param).OuterXml
            End If
            ' The first row of the first table feeds the mail details, the amounts, the layout
            ' choice and most of the parameters below.
            DS = GetDataSet(Dxml)
            StrOneMailTo = ""
            StrOneMailCC = ""
            ' Only the first header row is used. An empty header result throws on Rows(0), and the
            ' outer Catch reports it.
            frmreport.Tomail = DS.Tables(0).Rows(0).Item("Email")
            frmreport.Subjectmail = Trim("RE : Sales Invoice")
            frmreport.Ccmail = DS.Tables(0).Rows(0).Item("CCEmailId")

            ' The two amounts stay as strings here. Val turns them into numbers only when they are
            ' formatted for the report further down.
            Taxableamt = DS.Tables(0).Rows(0).Item("taxableamt")
            nontaxableamt = DS.Tables(0).Rows(0).Item("nontaxableamt")

            Dpara.ParameterName = "@Sales_Bill_Id"
            Dpara.DbType = DbType.Int64
            Dpara.Value = SalesId

            Param = New SqlParameter() {Dpara}


            Dxml = ws.FillDatasetFromProcedure("USP_SalesBill_TermsConDetails_RdlcPrint", Param).OuterXml
            Dim Termsdsone As DataSet
            Termsdsone = GetDataSet(Dxml)

            Param = New SqlParameter() {Dpara}
            ' Other-charge rows supply the Label and Value pairs below. As with the terms, at most
            ' four of them are shown.
            Dxml = ws.FillDatasetFromProcedure("USP_SalesBill_OtherCharges_RdlcPrint", Param).OuterXml
            Dim OtherChargedsone As DataSet
            OtherChargedsone = GetDataSet(Dxml)


            ' Lets pending window messages run between the service calls and the report work, so
            ' the form keeps repainting while a long range prints.
            Application.DoEvents()
            Dim BoxSize As Integer
            BoxSize = 0

            If DS.Tables.Count < 0 Then MsgBox("Records Not Found") : Exit Function
            ' The header data is written to SalesBillPrint.xml in CryXmlPath before the layout is
            ' loaded, replacing the previous bill's file. It is written again with the same data
            ' after the parameters are set.
            DS.WriteXml(CryXmlPath & "\SalesBillPrint.xml")
            ' Format One is the only format with two layouts, chosen by the header's
            ' IGSTApplicable flag. The comparison is exact, so any value other than "Y" picks the
            ' non-IGST file.
            If FormatPrint = "One" Then
                If DS.Tables(0).Rows(0).Item("IGSTApplicable") = "Y" Then
                    cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANew_IgstAppli.rpt")
                Else
                    cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANew.rpt")
                End If
            ElseIf FormatPrint = "Two" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_F2.rpt")
            ElseIf FormatPrint = "Three" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt3.rpt")
            ElseIf FormatPrint = "Four" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt4.rpt")
            ElseIf FormatPrint = "Six" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewOthers.rpt")
            ElseIf FormatPrint = "Seven" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewF7.rpt")
            ElseIf FormatPrint = "Five" Then
                cryRpt.Load(CryFilePath & "\barcodeSalesBillPrintGSTNew_PELLELIANew.rpt")
            ElseIf FormatPrint = "Nine" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIA_Ask.rpt")
            ElseIf FormatPrint = "Ten" Then
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt10.rpt")
            Else
                ' Every FormatPrint value not listed above, including "Eight", "Eleven" and an
                ' empty setting, loads this layout. The later parameter blocks written for "Eight"
                ' and "Eleven" therefore set parameters on this file.
                cryRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_Hygine.rpt")
            End If

            ' prntCopy is an empty string when the call comes from SalesBill_Print.
            cryRpt.SetParameterValue("PrintCopy", Trim(prntCopy))
            ' TC1 to TC4 take the terms rows in order, and the unused slots get empty strings.
            ' Example: two rows give TC1 = row 0 and TC2 = row 1, with TC3 and TC4 empty. Five or
            ' more rows, no rows, no table or a Nothing result leave all four empty.
            If Termsdsone IsNot Nothing Then
                If Termsdsone.Tables.Count > 0 Then
                    If Termsdsone.Tables(0).Rows.Count > 0 Then
                        Select Case Val(Termsdsone.Tables(0).Rows.Count)
                            Case 1
                                cryRpt.SetParameterValue("TC1", Trim(Termsdsone.Tables(0).Rows(0)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC2", Trim(""))
                                cryRpt.SetParameterValue("TC3", Trim(""))
                                cryRpt.SetParameterValue("TC4", Trim(""))

                            Case 2
                                cryRpt.SetParameterValue("TC1", Trim(Termsdsone.Tables(0).Rows(0)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC2", Trim(Termsdsone.Tables(0).Rows(1)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC3", Trim(""))
                                cryRpt.SetParameterValue("TC4", Trim(""))

                            Case 3
                                cryRpt.SetParameterValue("TC1", Trim(Termsdsone.Tables(0).Rows(0)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC2", Trim(Termsdsone.Tables(0).Rows(1)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC3", Trim(Termsdsone.Tables(0).Rows(2)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC4", Trim(""))

                            Case 4
                                cryRpt.SetParameterValue("TC1", Trim(Termsdsone.Tables(0).Rows(0)("TermsAndConditions").ToString))
                                cryRpt.SetParameterValue("TC2", Trim(Termsdsone.Tables(0).Rows(1)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC3", Trim(Termsdsone.Tables(0).Rows(2)("TermsAndConditions")))
                                cryRpt.SetParameterValue("TC4", Trim(Termsdsone.Tables(0).Rows(3)("TermsAndConditions")))

                            Case Is > 4
                                cryRpt.SetParameterValue("TC1", Trim(""))
                                cryRpt.SetParameterValue("TC2", Trim(""))
                                cryRpt.SetParameterValue("TC3", Trim(""))
                                cryRpt.SetParameterValue("TC4", Trim(""))
                        End Select
                    Else
                        cryRpt.SetParameterValue("TC1", Trim(""))
                        cryRpt.SetParameterValue("TC2", Trim(""))
                        cryRpt.SetParameterValue("TC3", Trim(""))
                        cryRpt.SetParameterValue("TC4", Trim(""))
                    End If
                Else
                    cryRpt.SetParameterValue("TC1", Trim(""))
                    cryRpt.SetParameterValue("TC2", Trim(""))
                    cryRpt.SetParameterValue("TC3", Trim(""))
                    cryRpt.SetParameterValue("TC4", Trim(""))
                End If
            Else
                cryRpt.SetParameterValue("TC1", Trim(""))
                cryRpt.SetParameterValue("TC2", Trim(""))
                cryRpt.SetParameterValue("TC3", Trim(""))
                cryRpt.SetParameterValue("TC4", Trim(""))
            End If
            ' Billtype is "Inter" when the header says IGST applies. Otherwise it is "Intra" only
            ' when the company state code equals the customer's trimmed state code. Example:
            ' company "33" with customer "33" gives Intra, and customer "29" gives Inter.
            If DS.Tables(0).Rows(0).Item("IGSTApplicable") = "Y" Then
                cryRpt.SetParameterValue("Billtype", Trim("Inter"))
            Else
                If gblCompDet.StateCode = Trim(DS.Tables(0).Rows(0).Item("CuStateCode")) Then
                    cryRpt.SetParameterValue("Billtype", Trim("Intra"))
                Else
                    cryRpt.SetParameterValue("Billtype", Trim("Inter"))

                End If
            End If
            ' Label1 to Label4 take the Ledger names and Value1 to Value4 the Amounts of up to
            ' four other charges, paired by row. Example: three rows fill pairs 1 to 3 from rows 0
            ' to 2, and Label4 and Value4 stay empty. Five or more rows, or none, leave all eight
            ' parameters empty.
            If OtherChargedsone IsNot Nothing Then
                If OtherChargedsone.Tables.Count > 0 Then
                    If OtherChargedsone.Tables(0).Rows.Count > 0 Then
                        Select Case Val(OtherChargedsone.Tables(0).Rows.Count)
                            Case 1
                                cryRpt.SetParameterValue("Label1", Trim(OtherChargedsone.Tables(0).Rows(0)("Ledger")))
                                cryRpt.SetParameterValue("Label2", Trim(""))
                                cryRpt.SetParameterValue("Label3", Trim(""))
                                cryRpt.SetParameterValue("Label4", Trim(""))
                                cryRpt.SetParameterValue("Value1", Trim(OtherChargedsone.Tables(0).Rows(0)("Amount")))
                                cryRpt.SetParameterValue("Value2", Trim(""))
                                cryRpt.SetParameterValue("Value3", Trim(""))
                                cryRpt.SetParameterValue("Value4", Trim(""))
                            Case 2
                                cryRpt.SetParameterValue("Label1", Trim(OtherChargedsone.Tables(0).Rows(0)("Ledger")))
                                cryRpt.SetParameterValue("Label2", Trim(OtherChargedsone.Tables(0).Rows(1)("Ledger")))
                                cryRpt.SetParameterValue("Label3", Trim(""))
                                cryRpt.SetParameterValue("Label4", Trim(""))
                                cryRpt.SetParameterValue("Value1", Trim(OtherChargedsone.Tables(0).Rows(0)("Amount")))
                                cryRpt.SetParameterValue("Value2", Trim(OtherChargedsone.Tables(0).Rows(1)("Amount")))
                                cryRpt.SetParameterValue("Value3", Trim(""))
                                cryRpt.SetParameterValue("Value4", Trim(""))
                            Case 3
                                cryRpt.SetParameterValue("Label1", Trim(OtherChargedsone.Tables(0).Rows(0)("Ledger")))
                                cryRpt.SetParameterValue("Label2", Trim(OtherChargedsone.Tables(0).Rows(1)("Ledger")))
                                cryRpt.SetParameterValue("Label3", Trim(OtherChargedsone.Tables(0).Rows(2)("Ledger")))
                                cryRpt.SetParameterValue("Label4", Trim(""))
                                cryRpt.SetParameterValue("Value1", Trim(OtherChargedsone.Tables(0).Rows(0)("Amount")))
                                cryRpt.SetParameterValue("Value2", Trim(OtherChargedsone.Tables(0).Rows(1)("Amount")))
                                cryRpt.SetParameterValue("Value3", Trim(OtherChargedsone.Tables(0).Rows(2)("Amount")))
                                cryRpt.SetParameterValue("Value4", Trim(""))
                            Case 4
                                cryRpt.SetParameterValue("Label1", Trim(OtherChargedsone.Tables(0).Rows(0)("Ledger")))
                                cryRpt.SetParameterValue("Label2", Trim(OtherChargedsone.Tables(0).Rows(1)("Ledger")))
                                cryRpt.SetParameterValue("Label3", Trim(OtherChargedsone.Tables(0).Rows(2)("Ledger")))
                                cryRpt.SetParameterValue("Label4", Trim(OtherChargedsone.Tables(0).Rows(3)("Ledger")))
                                cryRpt.SetParameterValue("Value1", Trim(OtherChargedsone.Tables(0).Rows(0)("Amount")))
                                cryRpt.SetParameterValue("Value2", Trim(OtherChargedsone.Tables(0).Rows(1)("Amount")))
                                cryRpt.SetParameterValue("Value3", Trim(OtherChargedsone.Tables(0).Rows(2)("Amount")))
                                cryRpt.SetParameterValue("Value4", Trim(OtherChargedsone.Tables(0).Rows(3)("Amount")))
                            Case Is > 4
                                cryRpt.SetParameterValue("Label1", Trim(""))
                                cryRpt.SetParameterValue("Label2", Trim(""))
                                cryRpt.SetParameterValue("Label3", Trim(""))
                                cryRpt.SetParameterValue("Label4", Trim(""))
                                cryRpt.SetParameterValue("Value1", Trim(""))
                                cryRpt.SetParameterValue("Value2", Trim(""))
                                cryRpt.SetParameterValue("Value3", Trim(""))
                                cryRpt.SetParameterValue("Value4", Trim(""))
                        End Select
                    Else
                        cryRpt.SetParameterValue("Label1", Trim(""))
                        cryRpt.SetParameterValue("Label2", Trim(""))
                        cryRpt.SetParameterValue("Label3", Trim(""))
                        cryRpt.SetParameterValue("Label4", Trim(""))
                        cryRpt.SetParameterValue("Value1", Trim(""))
                        cryRpt.SetParameterValue("Value2", Trim(""))
                        cryRpt.SetParameterValue("Value3", Trim(""))
                        cryRpt.SetParameterValue("Value4", Trim(""))
                    End If
                Else
                    cryRpt.SetParameterValue("Label1", Trim(""))
                    cryRpt.SetParameterValue("Label2", Trim(""))
                    cryRpt.SetParameterValue("Label3", Trim(""))
                    cryRpt.SetParameterValue("Label4", Trim(""))
                    cryRpt.SetParameterValue("Value1", Trim(""))
                    cryRpt.SetParameterValue("Value2", Trim(""))
                    cryRpt.SetParameterValue("Value3", Trim(""))
                    cryRpt.SetParameterValue("Value4", Trim(""))
                End If
            Else
                cryRpt.SetParameterValue("Label1", Trim(""))
                cryRpt.SetParameterValue("Label2", Trim(""))
                cryRpt.SetParameterValue("Label3", Trim(""))
                cryRpt.SetParameterValue("Label4", Trim(""))
                cryRpt.SetParameterValue("Value1", Trim(""))
                cryRpt.SetParameterValue("Value2", Trim(""))
                cryRpt.SetParameterValue("Value3", Trim(""))
                cryRpt.SetParameterValue("Value4", Trim(""))
            End If


            Dim ds_Logo As New DataSet
            Dim TempPath As String
            Dim Print1 As String = ""
            Dim Print2 As String = ""
            Dim Print3 As String = ""
            Dim Print5 As String = ""
            Dim Print4 As String = ""
            Dim Print6 As String = ""
            Dim Print7 As String = ""
            ds_Logo = New DataSet
            ' All three image lookups use gblCompId, while the id query and SalesBill_Help use
            ' gblCompDet.CompanyId. The seal is read from the imgseal column of the logo result,
            ' not from a lookup of its own.
            ds_Logo = ws.CompanyLogoRetrieve(Val(gblCompId))
            Dim ds_Bannerlogo As New DataSet
            ds_Bannerlogo = ws.BannerLogoRetrieve(Val(gblCompId))
            Dim ds_Bankimg As New DataSet
            ds_Bankimg = ws.BankImgRetrieve(Val(gblCompId))
            ' An error anywhere in this block ends the print with its message (the outer Catch);
            ' an empty picture counts as none.
            ' The logo and banner are written into the "Dont Delete" folder (PictureFolder).
            Try
                Dim PicFolder As String = PictureFolder()
                ' When the logo lookup returns no table, the Logo parameter is not set at all for
                ' this bill.
                If ds_Logo.Tables.Count > 0 Then
                    If complogo = "Y" Then


                        ' A DBNull cell or a byte array of 10 bytes or fewer counts as no logo.
                        ' The cell is typed Object, so .length is resolved at run time.
                        If Not IsDBNull(ds_Logo.Tables(0).Rows(0).Item("Company_logo")) AndAlso Val(ds_Logo.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                            Dim imgbyte() As Byte = ds_Logo.Tables(0).Rows(0).Item("Company_logo")
                            Dim ms As New MemoryStream(imgbyte)
                            ' The report receives a file path, not the bytes. The image is written
                            ' to a fixed file in the "Dont Delete" folder under the start-up path
                            ' and overwritten for each bill; a failed save ends the print with its message.
                            TempImg = Drawing.Image.FromStream(ms)
                            TempImg.Save(PicFolder & "TempPhoto.jpeg")
                            ' The path given to the report is built from Application.StartupPath
                            ' and not from PicFolder. Both must name the same folder, or the
                            ' File.Exists check will not find the image that was just saved.
                            Print1 = Application.StartupPath & "\Dont Delete\TempPhoto.jpeg"
                            TempPath = Print1
                            If System.IO.File.Exists(TempPath) = True Then

                                cryRpt.SetParameterValue("Logo", TempPath)
                            Else
                                cryRpt.SetParameterValue("Logo", "")
                            End If


                        Else
                            cryRpt.SetParameterValue("Logo", "")
                        End If
                    Else
                        cryRpt.SetParameterValue("Logo", "")
                    End If
                End If

                ' The seal is written to TempPhoto2.jpeg in the Dont Delete folder under the
                ' start-up path and sent as Logo1. When imageSeal is not "Y", or no seal over 10
                ' bytes is stored, Logo1 is an empty string.
                If imageSeal = "Y" Then

                    If ds_Logo.Tables.Count > 0 Then
                        If Not IsDBNull(ds_Logo.Tables(0).Rows(0).Item("imgseal")) AndAlso Val(ds_Logo.Tables(0).Rows(0).Item("imgseal").length) > 10 Then
                            Dim imgbytes() As Byte = ds_Logo.Tables(0).Rows(0).Item("imgseal")
                            Dim ms As New MemoryStream(imgbytes)
                            TempImg = Drawing.Image.FromStream(ms)
                            TempImg.Save(Application.StartupPath & "\Dont Delete\TempPhoto2.jpeg")
                            Print3 = Application.StartupPath & "\Dont Delete\TempPhoto2.jpeg"
                            TempPath = Print3
                            If System.IO.File.Exists(Print3) = True Then
                                cryRpt.SetParameterValue("Logo1", Print3)
                            Else
                                cryRpt.SetParameterValue("Logo1", "")
                            End If
                        Else
                            cryRpt.SetParameterValue("Logo1", "")
                        End If
                    Else
                        cryRpt.SetParameterValue("Logo1", "")
                    End If
                Else
                    cryRpt.SetParameterValue("Logo1", "")
                End If


                ' No setting turns the banner off: a stored banner over 10 bytes is always saved
                ' and sent as BanLogo. The BannerImg field is a separate parameter.
                If ds_Bannerlogo.Tables.Count > 0 Then

                    If Not IsDBNull(ds_Bannerlogo.Tables(0).Rows(0).Item("BannerLogo")) AndAlso Val(ds_Bannerlogo.Tables(0).Rows(0).Item("BannerLogo").length) > 10 Then
                        Dim imgbyteban() As Byte = ds_Bannerlogo.Tables(0).Rows(0).Item("BannerLogo")
                        Dim ms1 As New MemoryStream(imgbyteban)
                        ' The banner is saved through PicFolder, but as with the logo the path
                        ' sent to the report comes from the start-up path.
                        TempBanImg = Drawing.Image.FromStream(ms1)
                        TempBanImg.Save(PicFolder & "TempBanPhoto.jpeg")
                        Print2 = Application.StartupPath & "\Dont Delete\TempBanPhoto.jpeg"
                        TempPath = Print2
                        If System.IO.File.Exists(Print2) = True Then

                            cryRpt.SetParameterValue("BanLogo", Print2)
                        Else
                            cryRpt.SetParameterValue("BanLogo", "")
                        End If
                    Else
                        cryRpt.SetParameterValue("BanLogo", "")
                    End If

                Else
                    cryRpt.SetParameterValue("BanLogo", "")
                End If
                ' Logo2 is filled only for format One with BankQrReq "Y" and a stored bank image
                ' over 10 bytes. Every other case sends an empty string, so every layout receives
                ' a value.
                If FormatPrint = "One" Then
                    If BankQrReq = "Y" Then
                        If ds_Bankimg.Tables.Count > 0 Then
                            If Not IsDBNull(ds_Bankimg.Tables(0).Rows(0).Item("bankimg")) AndAlso Val(ds_Bankimg.Tables(0).Rows(0).Item("bankimg").length) > 10 Then
                                Dim imgbytebank() As Byte = ds_Bankimg.Tables(0).Rows(0).Item("bankimg")
                                Dim ms10 As New MemoryStream(imgbytebank)
                                TempBankImg = Drawing.Image.FromStream(ms10)
                                TempBankImg.Save(Application.StartupPath & "\Dont Delete\TempBankPhoto.jpeg")
                                Print7 = Application.StartupPath & "\Dont Delete\TempBankPhoto.jpeg"
                                TempPath = Print7
                                If System.IO.File.Exists(Print7) = True Then
                                    cryRpt.SetParameterValue("Logo2", Print7)
                                Else
                                    cryRpt.SetParameterValue("Logo2", "")
                                End If
                            Else
                                cryRpt.SetParameterValue("Logo2", "")
                            End If
                        Else
                            cryRpt.SetParameterValue("Logo2", "")
                        End If
                    Else
                        cryRpt.SetParameterValue("Logo2", "")
                    End If
                Else
                    cryRpt.SetParameterValue("Logo2", "")
                End If
                ' Format Five points QRCode at a fixed SIQRCode.png in the Dont Delete folder.
                ' This method does not write that file, and unlike the other images it does not
                ' check that the file exists.
                If FormatPrint = "Five" Then
                    Print4 = Application.StartupPath & "\Dont Delete\SIQRCode.png"
                    cryRpt.SetParameterValue("QRCode", Print4)
                End If
                ' Formats Seven and Eleven take GPAY_NO from the header row and receive empty
                ' Ackdate, AckNo and IRNNO values.
                If FormatPrint = "Seven" Or FormatPrint = "Eleven" Then
                    cryRpt.SetParameterValue("GPAY_NO", Trim(DS.Tables(0).Rows(0).Item("GPAY_NO")))
                    Str6 = ""
                    cryRpt.SetParameterValue("Ackdate", Str6)
                    Str5 = ""
                    cryRpt.SetParameterValue("AckNo", Str5)
                    Str7 = ""
                    cryRpt.SetParameterValue("IRNNO", Str7)
                End If
                ' Format Two receives the same three empty values but no GPAY_NO.
                If FormatPrint = "Two" Then
                    Str1 = ""
                    cryRpt.SetParameterValue("Ackdate", Str1)
                    Str = ""
                    cryRpt.SetParameterValue("AckNo", Str)
                    Str2 = ""
                    cryRpt.SetParameterValue("IRNNO", Str2)
                End If
                ' Format One receives an empty GPAY_NO along with the three empty values.
                If FormatPrint = "One" Then
                    Str4 = ""
                    cryRpt.SetParameterValue("GPAY_NO", Str4)
                    Str8 = ""
                    cryRpt.SetParameterValue("Ackdate", Str8)
                    Str3 = ""
                    cryRpt.SetParameterValue("AckNo", Str3)
                    StrQR = ""
                    cryRpt.SetParameterValue("IRNNO", StrQR)
                End If
                ' ISEWAY is sent to every format as an empty string.
                cryRpt.SetParameterValue("ISEWAY", "")

                ' These calls are gated by format because setting a parameter that the loaded .rpt
                ' does not define raises an error. A format added to one of these lists must also
                ' have that parameter in its layout. Inside this Try such an error ends the print.
                If FormatPrint = "One" Or FormatPrint = "Seven" Or FormatPrint = "Ten" Or FormatPrint = "Five" Or FormatPrint = "Eight" Then
                    cryRpt.SetParameterValue("Otherreq", OtherDescRequiredForPrint)
                End If
                ' Because "Eight" and "Eleven" load the Hygine layout, that layout must define
                ' every parameter these lists send for those two values. "Nine" is in none of the
                ' three lists.
                If FormatPrint = "One" Or FormatPrint = "Two" Or FormatPrint = "Three" Or FormatPrint = "Four" Or FormatPrint = "Six" Or FormatPrint = "Seven" Or FormatPrint = "Eight" Then
                    cryRpt.SetParameterValue("Contact_Not_Req_SI", Contact_Not_Req_SI)
                End If
                ' PI_No_Required reaches every named format except "Nine".
                If FormatPrint = "One" Or FormatPrint = "Two" Or FormatPrint = "Three" Or FormatPrint = "Four" Or FormatPrint = "Five" Or FormatPrint = "Six" Or FormatPrint = "Seven" Or FormatPrint = "Eight" Or FormatPrint = "Ten" Or FormatPrint = "Eleven" Then
                    cryRpt.SetParameterValue("PI_No_Required", PI_No_Required)
                End If

            Catch ex As Exception
                Throw
            End Try
            Dim query As String
            ' Reads the active base currency. Only the first row is used, for CURRENCY_DECIMAL,
            ' which is passed to RupeeInWord together with the amount. When no table comes back,
            ' CURRENCY_DECIMAL stays Nothing and that is what RupeeInWord receives.
            query = "Select CurrencyId,Currency,EXCHANGE_RATE,CURRENCY_DECIMAL from CurrencyMaster where BaseCurrency='Y' and Active= 1"
            Dim xml As String
            xml = ws.ExecuteQuery(query).OuterXml
            Dim ds1 As DataSet
            ds1 = GetDataSet(xml)
            Dim CURRENCY_DECIMAL As String
            Dim CurrencyName As String
            If ds1.Tables.Count >= 1 Then

                CURRENCY_DECIMAL = Trim(ds1.Tables(0).Rows(0)("CURRENCY_DECIMAL"))
                CurrencyName = Trim(ds1.Tables(0).Rows(0)("Currency"))
            End If

            ' The branch depends on the bill's own Currency column. Any value except "INR" reads
            ' NET_AMOUNT, and INR reads Net_Amount. A DataTable column lookup falls back to a
            ' case-insensitive match, so both read the same column. In both cases the amount is
            ' formatted with Gen_Roundoff_Format before it is put into words.
            If DS.Tables(0).Rows(0).Item("Currency").ToString <> "INR" Then
                cryRpt.SetParameterValue("RsInWords", Trim(DS.Tables(0).Rows(0).Item("Currency")))
                Str3 = Format(Val(DS.Tables(0).Rows(0).Item("NET_AMOUNT")), Gen_Roundoff_Format)
                Str2 = RupeeInWord(Str3, CURRENCY_DECIMAL)
                cryRpt.SetParameterValue("RsInWords", Trim(Str2))
            Else
                Str3 = Format(Val(DS.Tables(0).Rows(0).Item("Net_Amount")), Gen_Roundoff_Format)
                Str2 = RupeeInWord(Str3, CURRENCY_DECIMAL)
                cryRpt.SetParameterValue("RsInWords", Trim(Str2))
            End If
            ' Both amounts pass through Val, so an empty or non-numeric value prints as 0 in the
            ' same format.
            cryRpt.SetParameterValue("taxableamt", Format(Val(Taxableamt), Gen_Roundoff_Format))
            cryRpt.SetParameterValue("nontaxableamt", Format(Val(nontaxableamt), Gen_Roundoff_Format))
            ' An empty order reference leaves pono blank. Otherwise the reference and its date
            ' text are joined with " / ", so a reference "PO17" gives "PO17 / " followed by the
            ' date text.
            If Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No")) = "" Then
                cryRpt.SetParameterValue("pono", "")
            Else
                cryRpt.SetParameterValue("pono", Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No")) & " / " & Trim(DS.Tables(0).Rows(0).Item("Order_Reference_Date")))
            End If
            ' Only the exact text "Cash" prints as Cash. Every other pay mode prints the header's
            ' Paydetails text instead.
            If Trim(DS.Tables(0).Rows(0).Item("PayMode")) = "Cash" Then
                cryRpt.SetParameterValue("PayRef", "Cash")
            Else
                cryRpt.SetParameterValue("PayRef", Trim(DS.Tables(0).Rows(0).Item("Paydetails")))
            End If


            ' The company name is sent with "For" and three spaces in front of it.
            cryRpt.SetParameterValue("CompanyName", "For   " & gblCompDet.Company)

            cryRpt.SetParameterValue("Dateandtimereq", Dateandtimereq_Print)

            cryRpt.SetParameterValue("Depart", "")

            ' The flag is upper-cased on Load, so "y" and "Y" both give the Authorised Signatory
            ' text. Trim removes nothing from that text because it starts with a dot, so the
            ' spaces after the dot stay.
            If Invoice_Signature_Required = "Y" Then
                cryRpt.SetParameterValue("Signature", Trim(".                  Authorised Signatory"))
            Else
                cryRpt.SetParameterValue("Signature", "Computer generated Invoice not required Signature")
            End If


            ' CurrCode comes from the header row's CurrencyCode column.
            cryRpt.SetParameterValue("CurrCode", Trim(DS.Tables(0).Rows(0).Item("CurrencyCode")))
            DS.WriteXml(CryXmlPath & "\SalesBillPrint.xml")
            cryRpt.SetParameterValue("DueDat", "")
            ' Format Four is the only format that receives no Address parameter.
            If FormatPrint <> "Four" Then
                cryRpt.SetParameterValue("Address", AddressReq)
            End If
            cryRpt.SetParameterValue("Prefix", Prefix)
            cryRpt.SetParameterValue("BannerImg", BannerImg)
            ' Rateformat is rebuilt for every bill: "Y" gives "Y", and any other value, including
            ' empty, gives "N".
            If ThreedigitsReqinSales = "Y" Then
                Rateformat = "Y"
            Else
                Rateformat = "N"
            End If
            cryRpt.SetParameterValue("Rateformat", Rateformat)
            ' Format One also receives a blank ReverseChargeApplicable and an empty Withnetrate.
            If FormatPrint = "One" Then
                ReverseChargeApplicable = " "
                cryRpt.SetParameterValue("ReverseChargeApplicable", ReverseChargeApplicable)

            End If
            If FormatPrint = "One" Then
                cryRpt.SetParameterValue("Withnetrate", "")
            End If

            ' Format Eleven is in neither the Otherreq list nor the Contact_Not_Req_SI list above,
            ' so it receives both here as empty strings. The assignments also blank both fields
            ' for later bills printed from this form.
            If FormatPrint = "Eleven" Then
                OtherDescRequiredForPrint = ""
                cryRpt.SetParameterValue("Otherreq", OtherDescRequiredForPrint)
                Contact_Not_Req_SI = ""
                cryRpt.SetParameterValue("Contact_Not_Req_SI", Contact_Not_Req_SI)

            End If
            ' Formats One, Seven and Two receive empty EWAYQRCODE and EINVQRCODE values.
            If FormatPrint = "One" Or FormatPrint = "Seven" Or FormatPrint = "Two" Then
                Dim strEway As String = ""
                cryRpt.SetParameterValue("EWAYQRCODE", strEway)
                Dim strInv As String = ""
                cryRpt.SetParameterValue("EINVQRCODE", strInv)
            End If
            Dim Val1 As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim myvalues As ParameterValues = New ParameterValues

            ' RepResult is set to Result.Print before the copies are handed to Report_Process.
            RepResult = Result.Print
            ' Each copy is a separate Report_Process call with a count of 1, so N copies mean N
            ' calls before SalesBill_Print moves on to the next bill. Example: 2 copies over bills
            ' 45 to 47 print 45, 45, 46, 46, 47, 47, provided all three exist for the company and
            ' are not cancelled.
            For i = 1 To Val(TextBoxNoOfCopies.Text)
                Report_Process(cryRpt, 1)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Exports the given report as SalesInvoice.pdf in pdf_Directory, replacing any earlier file of
    ''' that name. The old file is deleted before the Try, so a failed delete passes to the caller.
    ''' Failures in CheckFolder_Pdf or in the export show the full exception text in a message box.
    ''' </summary>
    Private Function CreatePDF(ByVal cryRpt As ReportDocument)
        If File.Exists(pdf_Directory & "\" & "SalesInvoice.pdf") Then
            File.Delete(pdf_Directory & "\" & "SalesInvoice.pdf")
        End If
        Try
            CheckFolder_Pdf()
            Dim CrDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            ' The PDF format options are left at their defaults.
            Dim CrFormatTypeOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
            CrDiskFileDestinationOptions.DiskFileName = pdf_Directory & "\" & "SalesInvoice.pdf"

            With cryRpt.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat

                .DestinationOptions = CrDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions

            End With
            cryRpt.Export()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#Region "Old Crystal Print"
    ''' <summary>
    ''' Builds an RDLC invoice from four procedure results (header, detail lines, VAT breakdown and
    ''' terms) and fills the fixed InvoiceVat2Print.rdlc layout with parameters. It then sends the
    ''' report to RDLC_Direct_Print once per copy. Errors inside the logo block are ignored; any
    ''' other error shows its message, and nothing is printed.
    ''' </summary>
    Private Function RDLC_VATPrint(ByVal InvoiceId As Long)
        Try
            If InvoiceId = 0 Then Exit Function
            Dim Dxml As String
            Dim xmldoc As New XmlDocument
            Dim Ws As New WovenService
            Dim param() As SqlParameter
            Dim dpara As New SqlParameter
            Dim DsineHeader As New DataSet
            Dim DsineDetail As New DataSet
            Dim Dsinevat As New DataSet
            Dim Dsineterms As New DataSet

            dpara.ParameterName = "@Sales_Bill_Id"
            dpara.DbType = DbType.Int64
            dpara.Value = InvoiceId
            ' The same bill-id parameter object is used for all four calls, inside a new array
            ' each time. A new service object is also created before each of the later calls.
            param = New SqlParameter() {dpara}
            Dxml = Ws.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint", param).OuterXml
            DsineHeader = GetDataSet(Dxml)
            If DsineHeader.Tables.Count < 0 Then MsgBox("Records Not Found") : Exit Function
            Dim cadd As String
            Dim ccity As String
            cadd = Trim(DsineHeader.Tables(0).Rows(0).Item("CAdd1")) & "," & Trim(DsineHeader.Tables(0).Rows(0).Item("CAdd2"))
            ccity = Trim(DsineHeader.Tables(0).Rows(0).Item("CCity")) & " - " & Trim(DsineHeader.Tables(0).Rows(0).Item("CPin"))
            Ws = New WovenService
            param = New SqlParameter() {dpara}

            ' The detail lines become the report's data source further down; only the first table
            ' is used.
            Dxml = Ws.FillDatasetFromProcedure("USP_Sales_Bill_Detail_RdlcPrint", param).OuterXml
            DsineDetail = GetDataSet(Dxml)
            If DsineDetail.Tables.Count < 0 Then MsgBox("Records Not Found") : Exit Function

            Ws = New WovenService
            param = New SqlParameter() {dpara}

            Dxml = Ws.FillDatasetFromProcedure("USP_SalesBill_VATDetails_RdlcPrint", param).OuterXml
            Dsinevat = GetDataSet(Dxml)
            ' Row 0 is treated as the untaxed slot. When the first row already has a non-zero
            ' rate, a row with rate 0 and amount 0 is inserted in front of it. Example: rows 5 /
            ' 200 and 14.5 / 80 become 0 / 0, 5 / 200 and 14.5 / 80, which gives NonTaxbleAmt 0,
            ' Tax1 5 with 200 and Tax2 14.5 with 80. An empty VAT result throws on Rows(0) and
            ' ends the print with its message.
            If Val(Dsinevat.Tables(0).Rows(0).Item("VAT_Percentage")) <> 0 Then

                Dsinevat.Tables(0).Rows.InsertAt(Dsinevat.Tables(0).NewRow, 0)
                Dsinevat.Tables(0).Rows(0).Item("VAT_Percentage") = 0
                Dsinevat.Tables(0).Rows(0).Item("Amount") = 0

            End If
            Ws = New WovenService
            param = New SqlParameter() {dpara}
            Dxml = Ws.FillDatasetFromProcedure("USP_SalesBill_TermsConDetails_RdlcPrint", param).OuterXml
            Dsineterms = GetDataSet(Dxml)

            Dim frm As New frmRDLCReportViewer
            ' This routine always uses this one layout. NewRDLC_VATPrint chooses among three
            ' layouts instead.
            Dim mypath As String = Application.StartupPath & "\RDLC\" & "InvoiceVat2Print.rdlc"
            frm.ReportViewer1.LocalReport.ReportPath = mypath

            Dim p1, p2, p3, p4, p5, p6, p7, p8, p9, p10 As New ReportParameter
            p1.Name = "CustomerName"
            p1.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Customer_Name")))
            p2.Name = "CustomerAdd1"
            p2.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Address1")))
            p3.Name = "CustomerAdd2"
            p3.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Address2")))
            p4.Name = "CustomerCityPin"
            p4.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsineHeader.Tables(0).Rows(0).Item("Zip_Code")))
            p5.Name = "CustomerTinNo"
            p5.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("TIN_No")))

            p6.Name = "InvNo"
            p6.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Sales_Bill_No")))
            p7.Name = "InvDate"
            p7.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Sales_Bill_Date")))

            p8.Name = "ForCompany"
            p8.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Company_Name")))

            p9.Name = "CompanyName"
            p9.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Company_Name")))

            p10.Name = "CompanyAddress"
            p10.Values.Add(Trim(cadd))

            ' P21 and p21, and P22 and p22, are the same variables, because Visual Basic names are
            ' not case-sensitive.
            Dim p11, p12, p13, p14, p15, p16, p17, p18, p19, p20, P21, P22, P23, P25, P26, P27, P28, P29, P30, P31 As New ReportParameter
            Dim p32 As New ReportParameter
            p11.Name = "CompanyCityPin"
            p11.Values.Add(Trim(ccity))

            p12.Name = "CompanyTinNo"
            p12.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CTIN_No")))

            p13.Name = "CompanyCstNo"
            p13.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CCST")))
            p14.Name = "CompanyAreaCode"
            p14.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CAreaCode")))

            p15.Name = "CompanyTelNo"
            p15.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CPhone")))
            p16.Name = "CompanyFax"
            p16.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CFax")))

            p17.Name = "GrossAmt"
            p17.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Total_Amount")))
            p18.Name = "DiscAmt"
            p18.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Discount_Amount")))
            p19.Name = "VatAmt"
            p19.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("VAT_Amount")))

            p20.Name = "TotalAmt"
            ' TotalAmt passes Net_Amount without Trim, unlike the other amounts.
            p20.Values.Add(DsineHeader.Tables(0).Rows(0).Item("Net_Amount"))

            p21.Name = "CompanyEmail"
            p21.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CEmailId")))
            p22.Name = "Signature"
            p22.Values.Add(Trim("Authorised Signatory"))

            P23.Name = "LeftHeader"
            P23.Values.Add(Trim(LeftHeader))
            P25.Name = "CenterHeader"
            P25.Values.Add(Trim(CenterHeader))
            P26.Name = "RightHeader"
            P26.Values.Add(Trim(RightHeader))
            P27.Name = "Amount_InWords"
            ' The amount is put into words with an empty string in place of the currency-decimal
            ' value that Crystal_Print passes.
            Dim RupeeInWords As String = RupeeInWord(DsineHeader.Tables(0).Rows(0).Item("Net_Amount"), "")
            P27.Values.Add(Trim(RupeeInWords))
            P28.Name = "Branch"
            ' A blank branch name is replaced by " - ", which Trim shortens to "-", so the field
            ' is never empty.
            If Trim(DsineHeader.Tables(0).Rows(0).Item("Branch_Name")) = "" Then
                P28.Values.Add(Trim(" - "))
            Else
                P28.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Branch_Name")))
            End If

            P29.Name = "PayMode"
            P29.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("PayMode")))

            P30.Name = "DueDate"
            ' DueDate is the class field, not a header column.
            P30.Values.Add(Trim(DueDate))
            Dim P33, p34, p35, p36 As New ReportParameter

            P31.Name = "NonTaxbleAmt"

            P32.Name = "Tax1"

            p33.Name = "Tax2"

            p34.Name = "Tax1Amt"

            p35.Name = "Tax2Amt"

            p36.Name = "TC1"

            Dim p37, p38, p39, p40, p41, p42 As New ReportParameter

            p37.Name = "TC2"

            p38.Name = "TC3"

            p39.Name = "TC4"

            p40.Name = "TC5"

            p41.Name = "TC6"


            p42.Name = "RefNo"

            ' RefNo carries only the order reference; its date goes separately as RefDate in
            ' pnew3.
            p42.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_No")))
            Dim p43 As New ReportParameter
            Dim StrImgpath As String = ""

            Dim ds_Logo As New DataSet
            Dim Ws2 As New WovenService

            ds_Logo = Ws.CompanyLogoRetrieve(Val(gblCompId))

            Try
                If ds_Logo.Tables.Count > 0 Then

                    ' A stored logo over 10 bytes is saved to C:\TempPhoto.jpeg. If that file is
                    ' missing after the save, or no logo is stored, Images\Logo.jpeg under the
                    ' start-up path is used when it exists. If neither exists, Logo gets no value.
                    If Val(ds_Logo.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                        Dim imgbyte() As Byte = ds_Logo.Tables(0).Rows(0).Item("Company_logo")
                        Dim ms As New MemoryStream(imgbyte)
                        TempImg = Image.FromStream(ms)
                        TempImg.Save("C:\TempPhoto.jpeg")
                        p43.Name = "Logo"
                        StrImgpath = "C:\TempPhoto.jpeg"
                        If System.IO.File.Exists(StrImgpath) Then
                            ' LocalReport reads external images through a URL-style path, hence
                            ' the "File:" prefix. EnableExternalImages is turned on further down
                            ' for the same reason.
                            StrImgpath = "File:" & StrImgpath
                            p43.Values.Add(StrImgpath)
                        Else
                            StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                            If System.IO.File.Exists(StrImgpath) Then
                                StrImgpath = "File:" & StrImgpath
                                p43.Values.Add(StrImgpath)
                            End If
                        End If
                    Else
                        p43.Name = "Logo"
                        StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                        If System.IO.File.Exists(StrImgpath) Then
                            StrImgpath = "File:" & StrImgpath
                            p43.Values.Add(StrImgpath)
                        End If
                    End If
                Else

                    p43.Name = "Logo"
                    StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                    If System.IO.File.Exists(StrImgpath) Then
                        StrImgpath = "File:" & StrImgpath
                        p43.Values.Add(StrImgpath)
                    End If

                End If
            Catch ex As Exception

            End Try


            Dim pnew2 As New ReportParameter()
            pnew2.Name = "Dept"
            ' A blank department gets the same placeholder as the branch, which Trim reduces to
            ' "-".
            If Trim(DsineHeader.Tables(0).Rows(0).Item("Department")) = "" Then
                pnew2.Values.Add(Trim(" - "))
            Else
                pnew2.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Department")))
            End If

            Dim pnew3 As New ReportParameter()
            pnew3.Name = "RefDate"
            pnew3.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_Date")))


            ' NonTaxbleAmt comes from row 0, Tax1 and Tax1Amt from row 1, and Tax2 and Tax2Amt
            ' from row 2; slots without a row get 0. With no rows, no table or no data set, all
            ' five are 0.
            If Dsinevat IsNot Nothing Then
                If Dsinevat.Tables.Count > 0 Then
                    If Dsinevat.Tables(0).Rows.Count > 0 Then
                        Select Case Val(Dsinevat.Tables(0).Rows.Count)
                            Case 1
                                P31.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P32.Values.Add(Val(0))
                                p34.Values.Add(Val(0))
                                p33.Values.Add(Val(0))
                                p35.Values.Add(Val(0))

                            Case 2
                                P31.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P32.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("VAT_Percentage")))
                                p34.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("Amount")))
                                p33.Values.Add(Val(0))
                                p35.Values.Add(Val(0))
                            Case 3
                                P31.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P32.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("VAT_Percentage")))
                                p34.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("Amount")))
                                p33.Values.Add(Val(Dsinevat.Tables(0).Rows(2).Item("VAT_Percentage")))
                                p35.Values.Add(Val(Dsinevat.Tables(0).Rows(2).Item("Amount")))
                        End Select
                    Else
                        P31.Values.Add(Val(0))
                        P32.Values.Add(Val(0))
                        p34.Values.Add(Val(0))
                        p33.Values.Add(Val(0))
                        p35.Values.Add(Val(0))

                    End If
                Else
                    P31.Values.Add(Val(0))
                    P32.Values.Add(Val(0))
                    p34.Values.Add(Val(0))
                    p33.Values.Add(Val(0))
                    p35.Values.Add(Val(0))

                End If
            Else
                P31.Values.Add(Val(0))
                P32.Values.Add(Val(0))
                p34.Values.Add(Val(0))
                p33.Values.Add(Val(0))
                p35.Values.Add(Val(0))

            End If
            ' TC1 to TC6 take up to six terms rows in order, and the unused slots get empty
            ' strings. With no rows, none of the six receives a value here.
            If Dsineterms IsNot Nothing Then
                If Dsineterms.Tables.Count > 0 Then
                    If Dsineterms.Tables(0).Rows.Count > 0 Then
                        Select Case Val(Dsineterms.Tables(0).Rows.Count)
                            Case 1
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(""))
                                p38.Values.Add(Trim(""))
                                p39.Values.Add(Trim(""))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                            Case 2
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p38.Values.Add(Trim(""))
                                p39.Values.Add(Trim(""))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                            Case 3
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p39.Values.Add(Trim(""))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                            Case 4
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                            Case 5
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p40.Values.Add(Trim(Dsineterms.Tables(0).Rows(4)("TermsAndConditions")))
                                p41.Values.Add(Trim(""))
                            Case 6
                                p36.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p40.Values.Add(Trim(Dsineterms.Tables(0).Rows(4)("TermsAndConditions")))
                                p41.Values.Add(Trim(Dsineterms.Tables(0).Rows(5)("TermsAndConditions")))
                        End Select
                    End If
                End If
            End If

            ' The list is applied in one SetParameters call. A name that the layout does not
            ' define makes LocalReport throw, and the outer Catch reports it.
            Dim theReportParameters As List(Of ReportParameter) = New List(Of ReportParameter)()

            theReportParameters.Add(p1)
            theReportParameters.Add(p2)
            theReportParameters.Add(p3)
            theReportParameters.Add(p4)
            theReportParameters.Add(p5)
            theReportParameters.Add(p6)
            theReportParameters.Add(p7)
            theReportParameters.Add(p8)
            theReportParameters.Add(p10)
            theReportParameters.Add(p11)
            theReportParameters.Add(p12)
            theReportParameters.Add(p13)
            theReportParameters.Add(p14)
            theReportParameters.Add(p15)
            theReportParameters.Add(p16)
            theReportParameters.Add(p17)
            theReportParameters.Add(p18)
            theReportParameters.Add(p19)
            theReportParameters.Add(p20)
            theReportParameters.Add(p21)
            theReportParameters.Add(p22)
            theReportParameters.Add(p23)
            theReportParameters.Add(P25)
            theReportParameters.Add(P26)
            theReportParameters.Add(P27)
            theReportParameters.Add(P28)
            theReportParameters.Add(P29)
            theReportParameters.Add(P30)
            theReportParameters.Add(P31)
            theReportParameters.Add(P32)
            theReportParameters.Add(p33)
            theReportParameters.Add(p34)
            theReportParameters.Add(p35)
            theReportParameters.Add(p36)
            theReportParameters.Add(p37)
            theReportParameters.Add(p38)
            theReportParameters.Add(p39)
            theReportParameters.Add(p40)
            theReportParameters.Add(p41)

            theReportParameters.Add(p42)
            theReportParameters.Add(p43)


            frm.ReportViewer1.LocalReport.EnableExternalImages = True

            theReportParameters.Add(pnew2)
            theReportParameters.Add(pnew3)


            ' This name must match the dataset name inside the .rdlc, or the detail table will not
            ' bind to the layout.
            frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Invoice_SalesBill_Print_USP_Sales_Bill_Detail_RdlcPrint", DsineDetail.Tables(0)))

            frm.ReportViewer1.LocalReport.SetParameters(theReportParameters)
            ' A copy count of 0 shows a message instead. Otherwise each copy is a separate
            ' RDLC_Direct_Print call with a count of 1.
            If Val(TextBoxNoOfCopies.Text) <> 0 Then
                Dim i As Integer
                For i = 1 To Val(TextBoxNoOfCopies.Text)
                    RDLC_Direct_Print(frm.ReportViewer1.LocalReport, 1)
                Next
            Else
                MsgBox("Please Enter the No of Copies ", MsgBoxStyle.Critical, Me.Text)
                TextBoxNoOfCopies.Focus()
                Exit Function
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Follows the same data flow as RDLC_VATPrint, but the layout and several parameters depend on
    ''' NewFormatPrint. "F" uses InvoiceVat2Print.rdlc with the Logo, Dept and RefDate parameters.
    ''' "S" uses InvoicePrintOld.rdlc and fills the Tngst and department values. Any other value
    ''' uses InvoicePrint.rdlc. The invoice number gets a text prefix chosen by ReportType.
    ''' </summary>
    Private Function NewRDLC_VATPrint(ByVal InvoiceId As Long)
        Try
            If InvoiceId = 0 Then Exit Function
            Dim Dxml As String
            Dim xmldoc As New XmlDocument
            Dim Ws As New WovenService
            Dim param() As SqlParameter
            Dim dpara As New SqlParameter
            Dim DsineHeader As New DataSet
            Dim DsineDetail As New DataSet
            Dim Dsinevat As New DataSet
            Dim Dsineterms As New DataSet
            dpara.ParameterName = "@Sales_Bill_Id"
            dpara.DbType = DbType.Int64
            dpara.Value = InvoiceId
            param = New SqlParameter() {dpara}
            Dxml = Ws.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint", param).OuterXml
            DsineHeader = GetDataSet(Dxml)
            If DsineHeader.Tables.Count < 0 Then MsgBox("Records Not Found") : Exit Function
            Dim cadd As String
            Dim ccity As String
            cadd = Trim(DsineHeader.Tables(0).Rows(0).Item("CAdd1")) & "," & Trim(DsineHeader.Tables(0).Rows(0).Item("CAdd2"))
            ccity = Trim(DsineHeader.Tables(0).Rows(0).Item("CCity")) & " - " & Trim(DsineHeader.Tables(0).Rows(0).Item("CPin"))
            Ws = New WovenService
            param = New SqlParameter() {dpara}

            Dxml = Ws.FillDatasetFromProcedure("USP_Sales_Bill_Detail_RdlcPrint", param).OuterXml
            DsineDetail = GetDataSet(Dxml)
            If DsineDetail.Tables.Count < 0 Then MsgBox("Records Not Found") : Exit Function

            Ws = New WovenService
            param = New SqlParameter() {dpara}

            Dxml = Ws.FillDatasetFromProcedure("USP_SalesBill_VATDetails_RdlcPrint", param).OuterXml
            Dsinevat = GetDataSet(Dxml)
            If Val(Dsinevat.Tables(0).Rows(0).Item("VAT_Percentage")) <> 0 Then

                Dsinevat.Tables(0).Rows.InsertAt(Dsinevat.Tables(0).NewRow, 0)
                Dsinevat.Tables(0).Rows(0).Item("VAT_Percentage") = 0
                Dsinevat.Tables(0).Rows(0).Item("Amount") = 0

            End If
            Ws = New WovenService
            param = New SqlParameter() {dpara}
            Dxml = Ws.FillDatasetFromProcedure("USP_SalesBill_TermsConDetails_RdlcPrint", param).OuterXml
            Dsineterms = GetDataSet(Dxml)
            Dim frm As New frmRDLCReportViewer

            Dim mypath As String
            ' Example: a stored "s" is upper-cased on Load to "S" and picks InvoicePrintOld.rdlc,
            ' while an empty setting picks InvoicePrint.rdlc.
            If NewFormatPrint = "F" Then

                mypath = Application.StartupPath & "\RDLC\" & "InvoiceVat2Print.rdlc"
            Else

                If NewFormatPrint = "S" Then
                    mypath = Application.StartupPath & "\RDLC\" & "InvoicePrintOld.rdlc"
                Else
                    mypath = Application.StartupPath & "\RDLC\" & "InvoicePrint.rdlc"
                End If
            End If

            frm.ReportViewer1.LocalReport.ReportPath = mypath

            Dim p1, p2, p3, p4, p5, p6, p7, p8, p9, p10 As New ReportParameter
            p1.Name = "CustomerName"
            p1.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Customer_Name")))
            p2.Name = "CustomerAdd1"
            p2.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Address1")))
            p3.Name = "CustomerAdd2"
            p3.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Address2")))
            p4.Name = "CustomerCityPin"
            p4.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsineHeader.Tables(0).Rows(0).Item("Zip_Code")))
            p5.Name = "CustomerTinNo"
            p5.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("TIN_No")))

            p6.Name = "InvNo"

            ' Example: bill number 42 prints as " Invo-42", or as " Inv-42" when ReportType is
            ' "R". The leading space stays because Trim is applied only to the number.
            If ReportType <> "R" Then
                p6.Values.Add(" Invo-" & Trim(DsineHeader.Tables(0).Rows(0).Item("Sales_Bill_No")))
            Else
                p6.Values.Add(" Inv-" & Trim(DsineHeader.Tables(0).Rows(0).Item("Sales_Bill_No")))
            End If
            p7.Name = "InvDate"
            p7.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Sales_Bill_Date")))

            p8.Name = "ForCompany"
            p8.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Company_Name")))

            p9.Name = "CompanyName"
            p9.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Company_Name")))

            p10.Name = "CompanyAddress"
            p10.Values.Add(Trim(cadd))

            Dim p11, p12, p13, p14, p15, p16, p17, p18, p19, p20, P21, P22, P23, P25, P26, P27, P28, P29, P30, P31 As New ReportParameter
            p11.Name = "CompanyCityPin"
            p11.Values.Add(Trim(ccity))

            p12.Name = "CompanyTinNo"
            p12.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CTIN_No")))

            p13.Name = "CompanyCstNo"
            p13.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CCST")))
            p14.Name = "CompanyAreaCode"
            p14.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CAreaCode")))

            p15.Name = "CompanyTelNo"
            p15.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CPhone")))
            p16.Name = "CompanyFax"
            p16.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CFax")))

            p17.Name = "GrossAmt"
            p17.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Total_Amount")))
            p18.Name = "DiscAmt"
            p18.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Discount_Amount")))
            p19.Name = "VatAmt"
            p19.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("VAT_Amount")))

            p20.Name = "TotalAmt"
            p20.Values.Add(DsineHeader.Tables(0).Rows(0).Item("Net_Amount"))

            p21.Name = "CompanyEmail"
            p21.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CEmailId")))
            p22.Name = "Signature"
            p22.Values.Add(Trim("Authorised Signatory"))

            P23.Name = "LeftHeader"
            P23.Values.Add(Trim(LeftHeader))
            P25.Name = "CenterHeader"
            P25.Values.Add(Trim(CenterHeader))
            P26.Name = "RightHeader"
            P26.Values.Add(Trim(RightHeader))
            P27.Name = "Amount_InWords"
            Dim RupeeInWords As String = RupeeInWord(DsineHeader.Tables(0).Rows(0).Item("Net_Amount"), "")
            P27.Values.Add(Trim(RupeeInWords))
            P28.Name = "Branch"
            ' Unlike RDLC_VATPrint, the branch is always "-" after Trim, whatever the header
            ' holds.
            P28.Values.Add(Trim(" - "))
            P29.Name = "PayMode"
            P29.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("PayMode")))
            P30.Name = "CompanyBanner"
            ' The banner text is added only for layouts other than "F". For "F", CompanyBanner is
            ' sent without a value.
            If NewFormatPrint <> "F" Then
                P30.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Banner")))
            End If

            P31.Name = "DueDate"
            ' DueDate comes from the class field, as in RDLC_VATPrint.
            P31.Values.Add(Trim(DueDate))

            Dim P32 As New ReportParameter
            P32.Name = "NonTaxbleAmt"

            Dim P33 As New ReportParameter
            P33.Name = "Tax1"
            Dim p34 As New ReportParameter
            p34.Name = "Tax2"
            Dim p35 As New ReportParameter
            p35.Name = "Tax1Amt"
            Dim p36 As New ReportParameter
            p36.Name = "Tax2Amt"
            Dim p37 As New ReportParameter
            p37.Name = "TC1"

            Dim p38 As New ReportParameter
            p38.Name = "TC2"
            Dim p39 As New ReportParameter
            p39.Name = "TC3"
            Dim p40 As New ReportParameter
            p40.Name = "TC4"
            Dim p41 As New ReportParameter
            p41.Name = "TC5"
            Dim p42 As New ReportParameter
            p42.Name = "TC6"
            Dim p43 As New ReportParameter

            ' The "F" layout takes the reference alone, as RefNo. The others take RefNoDate, which
            ' is the reference and its date joined by "/".
            If NewFormatPrint = "F" Then
                p43.Name = "RefNo"
                p43.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_No")))
            Else

                p43.Name = "RefNoDate"
                p43.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_No")) & "/" & Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_Date")))
            End If
            Dim p44 As New ReportParameter
            p44.Name = "Tngst"

            ' Tngst and this Dept parameter carry values only for "S"; for the other layouts they
            ' are sent without a value.
            If NewFormatPrint = "S" Then

                p44.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("CTNGST")))
            End If
            Dim p45 As New ReportParameter
            p45.Name = "Dept"
            If NewFormatPrint = "S" Then
                p45.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Department")))
            End If

            Dim StrImgpath As String = ""

            Dim p46 As New ReportParameter
            Dim ds_Logo As New DataSet
            Dim Ws2 As New WovenService
            ds_Logo = Ws.CompanyLogoRetrieve(Val(gblCompId))

            Try
                If ds_Logo.Tables.Count > 0 Then

                    If Val(ds_Logo.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                        Dim imgbyte() As Byte = ds_Logo.Tables(0).Rows(0).Item("Company_logo")
                        Dim ms As New MemoryStream(imgbyte)
                        TempImg = Image.FromStream(ms)
                        ' As in RDLC_VATPrint the logo is saved to C:\TempPhoto.jpeg, but the Logo
                        ' parameter is named and filled only for layout "F".
                        TempImg.Save("C:\TempPhoto.jpeg")
                        If NewFormatPrint = "F" Then
                            p46.Name = "Logo"
                            StrImgpath = "C:\TempPhoto.jpeg"
                            If System.IO.File.Exists(StrImgpath) Then
                                StrImgpath = "File:" & StrImgpath
                                p46.Values.Add(StrImgpath)
                            Else
                                If NewFormatPrint = "F" Then
                                    p46.Name = "Logo"
                                    StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                                    If System.IO.File.Exists(StrImgpath) Then
                                        StrImgpath = "File:" & StrImgpath
                                        p46.Values.Add(StrImgpath)
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If NewFormatPrint = "F" Then
                            p46.Name = "Logo"
                            StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                            If System.IO.File.Exists(StrImgpath) Then
                                StrImgpath = "File:" & StrImgpath
                                p46.Values.Add(StrImgpath)
                            End If
                        End If
                    End If
                Else
                    If NewFormatPrint = "F" Then
                        p46.Name = "Logo"
                        StrImgpath = Application.StartupPath & "\Images\Logo.jpeg"
                        If System.IO.File.Exists(StrImgpath) Then
                            StrImgpath = "File:" & StrImgpath
                            p46.Values.Add(StrImgpath)
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try


            Dim pnew2 As New ReportParameter()
            pnew2.Name = "Dept"
            If Trim(DsineHeader.Tables(0).Rows(0).Item("Department")) = "" Then
                pnew2.Values.Add(Trim(" - "))
            Else
                pnew2.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Department")))
            End If

            Dim pnew3 As New ReportParameter()
            pnew3.Name = "RefDate"
            pnew3.Values.Add(Trim(DsineHeader.Tables(0).Rows(0).Item("Order_Reference_Date")))


            ' The slots are the same as in RDLC_VATPrint but use different variables: p32 is
            ' NonTaxbleAmt, P33 and p35 are Tax1 and Tax1Amt, and p34 and p36 are Tax2 and
            ' Tax2Amt.
            If Dsinevat IsNot Nothing Then
                If Dsinevat.Tables.Count > 0 Then
                    If Dsinevat.Tables(0).Rows.Count > 0 Then
                        Select Case Val(Dsinevat.Tables(0).Rows.Count)
                            Case 1
                                p32.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P33.Values.Add(Val(0))
                                p35.Values.Add(Val(0))
                                p34.Values.Add(Val(0))
                                p36.Values.Add(Val(0))

                            Case 2

                                p32.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P33.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("VAT_Percentage")))
                                p35.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("Amount")))
                                p34.Values.Add(Val(0))
                                p36.Values.Add(Val(0))
                            Case 3
                                p32.Values.Add(Val(Dsinevat.Tables(0).Rows(0).Item("Amount")))
                                P33.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("VAT_Percentage")))
                                p35.Values.Add(Val(Dsinevat.Tables(0).Rows(1).Item("Amount")))
                                p34.Values.Add(Val(Dsinevat.Tables(0).Rows(2).Item("VAT_Percentage")))
                                p36.Values.Add(Val(Dsinevat.Tables(0).Rows(2).Item("Amount")))
                        End Select
                    Else
                        P32.Values.Add(Val(0))
                        P33.Values.Add(Val(0))
                        p35.Values.Add(Val(0))
                        p34.Values.Add(Val(0))
                        p36.Values.Add(Val(0))

                    End If
                Else
                    P32.Values.Add(Val(0))
                    P33.Values.Add(Val(0))
                    p35.Values.Add(Val(0))
                    p34.Values.Add(Val(0))
                    p36.Values.Add(Val(0))

                End If
            Else
                P32.Values.Add(Val(0))
                P33.Values.Add(Val(0))
                p35.Values.Add(Val(0))
                p34.Values.Add(Val(0))
                p36.Values.Add(Val(0))

            End If

            If Dsineterms IsNot Nothing Then
                If Dsineterms.Tables.Count > 0 Then
                    If Dsineterms.Tables(0).Rows.Count > 0 Then
                        Select Case Val(Dsineterms.Tables(0).Rows.Count)
                            Case 1
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(""))
                                p39.Values.Add(Trim(""))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                                p42.Values.Add(Trim(""))
                            Case 2
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p39.Values.Add(Trim(""))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                                p42.Values.Add(Trim(""))
                            Case 3
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p40.Values.Add(Trim(""))
                                p41.Values.Add(Trim(""))
                                p42.Values.Add(Trim(""))
                            Case 4
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p40.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p41.Values.Add(Trim(""))
                                p42.Values.Add(Trim(""))
                            Case 5
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p40.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p41.Values.Add(Trim(Dsineterms.Tables(0).Rows(4)("TermsAndConditions")))
                                p42.Values.Add(Trim(""))
                            Case 6
                                p37.Values.Add(Trim(Dsineterms.Tables(0).Rows(0)("TermsAndConditions")))
                                p38.Values.Add(Trim(Dsineterms.Tables(0).Rows(1)("TermsAndConditions")))
                                p39.Values.Add(Trim(Dsineterms.Tables(0).Rows(2)("TermsAndConditions")))
                                p40.Values.Add(Trim(Dsineterms.Tables(0).Rows(3)("TermsAndConditions")))
                                p41.Values.Add(Trim(Dsineterms.Tables(0).Rows(4)("TermsAndConditions")))
                                p42.Values.Add(Trim(Dsineterms.Tables(0).Rows(5)("TermsAndConditions")))
                        End Select
                    End If
                    p37.Values.Add(Trim(""))
                    p38.Values.Add(Trim(""))
                    p39.Values.Add(Trim(""))
                    p40.Values.Add(Trim(""))
                    p41.Values.Add(Trim(""))
                    p42.Values.Add(Trim(""))
                End If
                p37.Values.Add(Trim(""))
                p38.Values.Add(Trim(""))
                p39.Values.Add(Trim(""))
                p40.Values.Add(Trim(""))
                p41.Values.Add(Trim(""))
                p42.Values.Add(Trim(""))
            Else
                p37.Values.Add(Trim(""))
                p38.Values.Add(Trim(""))
                p39.Values.Add(Trim(""))
                p40.Values.Add(Trim(""))
                p41.Values.Add(Trim(""))
                p42.Values.Add(Trim(""))
            End If


            Dim theReportParameters As List(Of ReportParameter) = New List(Of ReportParameter)()

            theReportParameters.Add(p1)
            theReportParameters.Add(p2)
            theReportParameters.Add(p3)
            theReportParameters.Add(p4)
            theReportParameters.Add(p5)
            theReportParameters.Add(p6)
            theReportParameters.Add(p7)
            theReportParameters.Add(p8)
            theReportParameters.Add(p9)
            theReportParameters.Add(p10)
            theReportParameters.Add(p11)
            theReportParameters.Add(p12)
            theReportParameters.Add(p13)
            theReportParameters.Add(p14)
            theReportParameters.Add(p15)
            theReportParameters.Add(p16)
            theReportParameters.Add(p17)
            theReportParameters.Add(p18)
            theReportParameters.Add(p19)
            theReportParameters.Add(p20)
            theReportParameters.Add(p21)
            theReportParameters.Add(p22)
            theReportParameters.Add(p23)
            theReportParameters.Add(P25)
            theReportParameters.Add(P26)
            theReportParameters.Add(P27)
            theReportParameters.Add(P28)
            theReportParameters.Add(P29)
            theReportParameters.Add(P30)
            theReportParameters.Add(P31)
            theReportParameters.Add(p32)
            theReportParameters.Add(P33)
            theReportParameters.Add(p34)
            theReportParameters.Add(p35)
            theReportParameters.Add(p36)
            theReportParameters.Add(p37)
            theReportParameters.Add(p38)
            theReportParameters.Add(p39)
            theReportParameters.Add(p40)
            theReportParameters.Add(p41)
            theReportParameters.Add(p42)
            theReportParameters.Add(p43)
            theReportParameters.Add(p44)
            theReportParameters.Add(p45)
            ' Logo, external images, Dept and RefDate are added only for "F", the one layout for
            ' which the saved logo file is named.
            If NewFormatPrint = "F" Then
                theReportParameters.Add(p46)
                frm.ReportViewer1.LocalReport.EnableExternalImages = True
                theReportParameters.Add(pnew2)
                theReportParameters.Add(pnew3)
            End If

            ' The data source is bound the same way as in RDLC_VATPrint, and the name must match
            ' the dataset inside whichever layout was chosen.
            frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Invoice_SalesBill_Print_USP_Sales_Bill_Detail_RdlcPrint", DsineDetail.Tables(0)))

            frm.ReportViewer1.LocalReport.SetParameters(theReportParameters)
            If Val(TextBoxNoOfCopies.Text) <> 0 Then
                Dim i As Integer
                For i = 1 To Val(TextBoxNoOfCopies.Text)
                    RDLC_Direct_Print(frm.ReportViewer1.LocalReport, 1)
                Next
            Else
                MsgBox("Please Enter the No of Copies ", MsgBoxStyle.Critical, Me.Text)
                TextBoxNoOfCopies.Focus()
                Exit Function
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Opens the shared bill lookup for the From or To box, starting from the text typed there and
    ''' limited to the current company, the current fiscal year and bills that are not cancelled.
    ''' When a bill is chosen, the box shows its Prefix and its Tag holds Sales_Bill_Id, which is
    ''' the value printing uses. When the lookup returns without a choice, both are left as they
    ''' were. Errors are shown in a warning box.
    ''' </summary>
    Private Sub SalesBill_Help(ByVal FromSalesBillNo As Boolean)
        Dim Condt As String = ""
        Dim BillDt As New clsGblSearch
        Dim BillVal As New clsGblSearch.ELMEVEX_SalesBillType
        Try
            Condt = " And SBH.Company_Id = " & Val(gblCompDet.CompanyId) & ""
            ' SalesBill_Print repeats the company and cancellation conditions but not the fiscal
            ' year. A range can therefore include bills of other fiscal years whose ids lie
            ' between the two chosen ones.
            Condt &= " And SBH.Fiscal_Year= '" & gblFiscalYear & "'"
            Condt &= " And SBH.Cancellation='N'"

            If FromSalesBillNo = True Then
                BillVal = BillDt.ELMEVEX_SalesBillHelp(Trim(TextBoxFromBillNo.Text), Condt, True)
                If BillVal.Ret = True Then
                    ' The box shows the bill's Prefix value, while Tag keeps the id, which Val has
                    ' made numeric.
                    TextBoxFromBillNo.Text = Trim(BillVal.Prefix)
                    TextBoxFromBillNo.Tag = Val(BillVal.Sales_Bill_Id)
                End If
            Else
                BillVal = BillDt.ELMEVEX_SalesBillHelp(Trim(TextBoxToBillNo.Text), Condt, True)
                If BillVal.Ret = True Then
                    TextBoxToBillNo.Text = Trim(BillVal.Prefix)
                    TextBoxToBillNo.Tag = Val(BillVal.Sales_Bill_Id)
                End If
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Any ReportType other than "R" paints the form light blue each time it is activated; with "R"
    ''' the designer colour stays.
    ''' </summary>
    Private Sub FormSalesBillPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Trim(ReportType) <> "R" Then Me.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Reads every print setting once. Per-branch settings pass gblBranchId, and company-wide ones
    ''' pass branch 0. Most flags are upper-cased so that later comparisons with "Y", "F" or "S"
    ''' ignore case, while complogo, imageSeal, BankQrReq, PI_No_Required and FormatPrint are only
    ''' trimmed. Init runs last because ClearText writes NoOfCopies into the copies box.
    ''' </summary>
    Private Sub FormSalesBillPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DirectPrint = UCase(gblParameterValue("DirectPrintSales", gblCompDet.CompanyId, gblBranchId))
        Signature = UCase(gblParameterValue("Signature_Required", gblCompDet.CompanyId, gblBranchId))
        ' The three report headers are display text, so they are trimmed but not upper-cased.
        LeftHeader = Trim(gblParameterValue("Report_Left_Header", gblCompDet.CompanyId, 0))
        CenterHeader = Trim(gblParameterValue("Report_Center_Header", gblCompDet.CompanyId, 0))
        RightHeader = Trim(gblParameterValue("Report_Right_Header", gblCompDet.CompanyId, 0))
        ExceedDays = Val(gblParameterValue("Exceed_Days", gblCompDet.CompanyId, 0))
        ' Val turns a missing or non-numeric copy count into 0. That 0 then shows in the copies
        ' box and has to be overwritten before printing.
        NoOfCopies = Val(gblParameterValue("Invoice_No_Of_Copies", gblCompDet.CompanyId, 0))
        WithInv = UCase(gblParameterValue("With_Inventory", gblCompDet.CompanyId, 0))
        NewFormatPrint = UCase(gblParameterValue("InvoiceNewFormat_Required", gblCompDet.CompanyId, 0))
        ' FormatPrint keeps its case, so a stored "one" matches none of the Crystal_Print branches
        ' and loads the Hygine layout.
        FormatPrint = Trim(gblParameterValue("PrintFormat", gblCompDet.CompanyId, gblBranchId))
        BranchAddressRequiredforPrint = UCase(gblParameterValue("BranchAddressRequiredforPrint", gblCompDet.CompanyId, gblBranchId))
        complogo = Trim(gblParameterValue("ChkCompanylogo", gblCompDet.CompanyId, gblBranchId))
        imageSeal = Trim(gblParameterValue("Chkimgseal", gblCompDet.CompanyId, gblBranchId))
        BannerImg = UCase(gblParameterValue("BannerImg", gblCompDet.CompanyId, gblBranchId))
        OtherDescRequiredForPrint = UCase(gblParameterValue("OtherDescRequiredForPrint", gblCompDet.CompanyId, gblBranchId))
        AddressReq = UCase(gblParameterValue("AddressReq", gblCompDet.CompanyId, gblBranchId))
        Prefix = UCase(gblParameterValue("Prefix", gblCompDet.CompanyId, gblBranchId))
        Invoice_Signature_Required = UCase(gblParameterValue("Invoice_Signature_Required", gblCompDet.CompanyId, gblBranchId))
        Dateandtimereq_Print = UCase(gblParameterValue("Dateandtimereq_Print", gblCompDet.CompanyId, gblBranchId))
        ThreedigitsReqinSales = UCase(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId))
        Contact_Not_Req_SI = UCase(gblParameterValue("Contact_Not_Req_SI", gblCompDet.CompanyId, gblBranchId))
        BankQrReq = Trim(gblParameterValue("BankQrReq", gblCompDet.CompanyId, gblBranchId))
        PI_No_Required = Trim(gblParameterValue("PI_No_Required", gblCompDet.CompanyId, gblBranchId))
        Init()
    End Sub

    ''' <summary>
    ''' Clicking the label sends a made-up F2 key press, so the lookup opens the same way as from
    ''' the keyboard.
    ''' </summary>
    Private Sub LabelFromBillNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFromBillNo.Click
        Dim Key As New KeyEventArgs(Keys.F2)
        TextBoxFromBillNo_KeyDown(sender, Key)
    End Sub

    Private Sub LabelToBillNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelToBillNo.Click
        Dim Key As New KeyEventArgs(Keys.F2)
        TextBoxToBillNo_KeyDown(sender, Key)
    End Sub

    ''' <summary>
    ''' Enter and F2 both open the lookup. Other keys only edit the text and do not change the
    ''' stored bill id.
    ''' </summary>
    Private Sub TextBoxFromBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFromBillNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SalesBill_Help(True)
        End If
    End Sub

    Private Sub TextBoxToBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxToBillNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SalesBill_Help(False)
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box also clears the stored id, so Validate_ToSave will ask for a bill again.
    ''' Editing the text without emptying it keeps the previous id.
    ''' </summary>
    Private Sub TextBoxFromBillNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFromBillNo.KeyUp
        If Trim(TextBoxFromBillNo.Text) = "" Then
            TextBoxFromBillNo.Text = ""
            TextBoxFromBillNo.Tag = ""
        End If
    End Sub

    Private Sub TextBoxToBillNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxToBillNo.KeyUp
        If Trim(TextBoxToBillNo.Text) = "" Then
            TextBoxToBillNo.Text = ""
            TextBoxToBillNo.Tag = ""
        End If
    End Sub
End Class
End Namespace
