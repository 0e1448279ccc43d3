' Builds and shows a printable general purchase bill for one purchase id, and handles form load,
' closing and keyboard shortcuts. RDLC_Print_GNL sends the same @PurId parameter to three stored
' procedures through the web service: header, other charges and detail lines. Each XML result is
' turned into a DataSet by GetDataSet, and the other charges are kept in the shared OtherChargeDS
' field. Header values and global company details become named report parameters, up to four other
' charges fill fixed label/value slots, and the detail table becomes the report's data source
' before the viewer window opens. Any exception inside the print routine ends in a message box
' instead of propagating.
Option Strict Off
Option Explicit On

Imports Microsoft.Reporting.WinForms
Imports System.Xml
Imports System.Math
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class FormPurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only when the bill's currency is "INR", where its trimmed text is passed to RupeeInWord
    ''' for the amount in words.
    ''' </summary>
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox

    ''' <summary>
    ''' No value is ever assigned to the function, so callers get Nothing whether the report opens,
    ''' data is missing or an error occurs.
    ''' </summary>
    Private Function RDLC_Print_GNL(ByVal PurId As Long)
        Try

            ' An id of zero is treated as nothing to print: no service call is made and no window
            ' opens.
            If PurId = 0 Then
                Exit Function
            End If

            Dim RdlcPath, Dts As String
            Dim xd As New XmlDocument
            Dim Ws As New WovenServ.WovenService
            Dim Scmd() As WovenServ.SqlParameter
            Dim Param As New WovenServ.SqlParameter
            Dim DS_Header As New DataSet
            Dim ds_Detail As New DataSet
            Dim Address, CityPin As String

            ' Processes pending window messages before the web-service calls, which block the UI
            ' thread while they run.
            Application.DoEvents()
            Application.DoEvents()
            ' Each part is joined with a comma even when it is empty, so "A", "" and "C" give
            ' "A,,C". Trim only strips the outer spaces.
            Address = Trim(gblCompDet.Addr1 + "," + gblCompDet.Addr2 + "," + gblCompDet.Addr3)
            CityPin = Trim(gblCompDet.City + " - " + gblCompDet.Pincode)

            ' One parameter object is shared by all three procedure calls, and the array around it
            ' is rebuilt before each call.
            Param.ParameterName = "@PurId"
            Param.DbType = WovenServ.DbType.Int64
            Param.Value = PurId
            Scmd = {Param}
            Dts = Ws.FillDatasetFromProcedure("USP_Purchase_Bill_HeaderPrint", Scmd).OuterXml
            DS_Header = GetDataSet(Dts, "")

            ' Only the table count is checked. Later lines read Tables(0).Rows(0) and
            ' Tables(2).Rows(0), so a result with no rows or fewer than three tables raises an
            ' error that the Catch below reports.
            If DS_Header.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' The viewer is created before the remaining data loads. If the detail check below
            ' exits early, it is never shown.
            Dim RptViewer As New frmRDLCReportViewer
            Ws = New WovenServ.WovenService
            Scmd = {Param}
            Dts = Ws.FillDatasetFromProcedure("USP_PurBill_OtherCharges_RdlcPrint", Scmd).OuterXml
            ' OtherChargeDS is a field, not a local, so after this call it still holds the charges
            ' of the last bill printed.
            OtherChargeDS = GetDataSet(Dts, "")

            Scmd = {Param}
            Dts = Ws.FillDatasetFromProcedure("USP_PurchaseBill_Retrive_Edit_GNL", Scmd).OuterXml
            ds_Detail = GetDataSet(Dts, "")

            ' Only the table count is checked, so a detail result with an empty first table still
            ' opens the report with no lines.
            If ds_Detail.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If


            ' The report file is looked up in an RDLC folder beside the running executable, so it
            ' must be deployed there.
            RdlcPath = Application.StartupPath + "\RDLC\PurchaseBillPrint_Gnl.rdlc"
            RptViewer.ReportViewer1.LocalReport.ReportPath = RdlcPath

            ' p4 to p7 are the four other-charge labels and p to p3 their matching values. They
            ' get names here and values later in the charge section.
            Dim p, p1, p2, p3, p4, p5, p6, p7, p8, P9, p14, P15, p17, p18, p19, p20 As New ReportParameter
            Dim p21, p24, p25, p26, p27, p28, p29, p30, p31, p32, p33, p34, p35, p36, p37, p38, p39, p40, p41, p42, p43 As New ReportParameter
            Dim p44, p45, p46, p47, p48 As New ReportParameter
            p.Name = "Value1"
            p1.Name = "Value2"
            p2.Name = "Value3"
            p3.Name = "Value4"
            p4.Name = "Label1"
            p5.Name = "Label2"
            p6.Name = "Label3"
            p7.Name = "Label4"

            ' The company address lines and region come from the global company details, but the
            ' company tax number, email and area code further down come from the header row.
            p8.Name = "rpCaad1"
            p8.Values.Add(Trim(gblCompDet.Addr1))
            p9.Name = "rpCaad2"
            p9.Values.Add(Trim(gblCompDet.Addr2))

            p14.Name = "rpCstate"
            p14.Values.Add(Trim(gblCompDet.State))
            p15.Name = "rpCCountry"
            p15.Values.Add(Trim(gblCompDet.Country))

            p17.Name = "rpCvat"
            p17.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Ctin_no")))
            p18.Name = "rpCEmail"
            p18.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CEmailId")))

            p19.Name = "rpSarea"
            p19.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CAreaCode")))
            p20.Name = "rpSCity"
            p20.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("City")))
            p21.Name = "rpSCountry"
            p21.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Country")))

            ' The gross total is the only value read from the third table of the header result,
            ' not from the first.
            p24.Name = "Gross"
            p24.Values.Add(Trim(DS_Header.Tables(2).Rows(0).Item("Total_Amount")))


            p25.Name = "SupplierName"
            p25.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Customer_Name")))

            p26.Name = "SupplierAdd1"
            p26.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Address1")))
            p27.Name = "SupplierAdd2"
            p27.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Address2")))
            p28.Name = "SupplierCityPin"
            ' City and zip are joined with a spaced dash, so "Town" and "123456" give "Town -
            ' 123456".
            p28.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("City")) & " - " & Trim(DS_Header.Tables(0).Rows(0).Item("Zip_Code")))
            p29.Name = "SupplierTinNo"
            p29.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("TIN_No")))

            p30.Name = "GrNo"
            p30.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("PurNo")))
            p31.Name = "GrDate"
            p31.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("PurDate")))

            p32.Name = "ForCompany"
            p32.Values.Add("For " & Trim(gblCompDet.Company))
            p33.Name = "CompanyName"
            p33.Values.Add(Trim(gblCompDet.Company))

            p34.Name = "CompanyAddress"
            p34.Values.Add(Trim(Address))
            p35.Name = "CompanyCityPin"
            p35.Values.Add(CityPin)
            p36.Name = "CompanyTinNo"
            p36.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CTIN_No")))
            p37.Name = "CompanyAreaCode"
            p37.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CAreaCode")))

            p38.Name = "CompanyTelNo"
            p38.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CPhone")))

            p39.Name = "CompanyFax"
            p39.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CFax")))
            p40.Name = "CompanyEmail"
            p40.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("CEmailId")))

            p41.Name = "DCNo"
            ' The DCNo and DCDate parameters carry the purchase invoice number and date from the
            ' header.
            p41.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("PurInvNo")))
            p42.Name = "DCDate"
            p42.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("PurInvDate")))

            p43.Name = "Disc_Amount"
            p43.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("DiscAmt")))

            p44.Name = "VAT_Amount"
            p44.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("VATAmt")))

            p45.Name = "Net_Amount"
            ' Val turns the stored amount into a number, or into 0 when the text is not numeric,
            ' and the format fixes two decimals, so 1234.5 prints as "1234.50".
            p45.Values.Add(Format(Val(DS_Header.Tables(0).Rows(0).Item("NetAmt")), "#0.00"))

            p46.Name = "AmountInWords"
            Dim s_Price As String
            ' Amounts in any currency other than exactly "INR" are spelled out by DecimalToText
            ' with an empty second argument. INR amounts go through RupeeInWord with the currency
            ' box text.
            If DS_Header.Tables(0).Rows(0).Item("Currency").ToString <> "INR" Then
                s_Price = DecimalToText.ConvertDecimalToText(DS_Header.Tables(0).Rows(0).Item("NetAmt"), "")
                p46.Values.Add(Trim(s_Price))
            Else
                p46.Values.Add(Trim(RupeeInWord(DS_Header.Tables(0).Rows(0).Item("NetAmt"), Trim(txtCurrency.Text))))
            End If

            p47.Name = "Curr"
            p47.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("Currency")))

            p48.Name = "TINNO"
            p48.Values.Add(Trim(DS_Header.Tables(0).Rows(0).Item("TIN_No")))


            ' Every path below adds exactly one value to each of the eight slot parameters, using
            ' a single space when a slot has no charge, so none is left without a value.
            If OtherChargeDS IsNot Nothing Then
                If OtherChargeDS.Tables.Count > 0 Then
                    If OtherChargeDS.Tables(0).Rows.Count > 0 Then
                        ' Rows map to slots in order. With two rows, Label1/Value1 come from row 0
                        ' and Label2/Value2 from row 1, while slots 3 and 4 are blank.
                        Dim ChargeCount = Val(OtherChargeDS.Tables(0).Rows.Count)
                        Select Case ChargeCount
                            Case 1

                                p4.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Ledger")))
                                p5.Values.Add(" ")
                                p6.Values.Add(" ")
                                p7.Values.Add(" ")

                                p.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Amount")))
                                p1.Values.Add(" ")
                                p2.Values.Add(" ")
                                p3.Values.Add(" ")
                            Case 2

                                p4.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Ledger")))
                                p5.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Ledger")))
                                p6.Values.Add(" ")
                                p7.Values.Add(" ")

                                p.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Amount")))
                                p1.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Amount")))
                                p2.Values.Add(" ")
                                p3.Values.Add(" ")
                            Case 3

                                p4.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Ledger")))
                                p5.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Ledger")))
                                p6.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(2).Item("Ledger")))
                                p7.Values.Add(" ")

                                p.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Amount")))
                                p1.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Amount")))
                                p2.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(2).Item("Amount")))
                                p3.Values.Add(" ")
                            Case 4

                                p4.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Ledger")))
                                p5.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Ledger")))
                                p6.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(2).Item("Ledger")))
                                p7.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(3).Item("Ledger")))

                                p.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(0).Item("Amount")))
                                p1.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(1).Item("Amount")))
                                p2.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(2).Item("Amount")))
                                p3.Values.Add(Trim(OtherChargeDS.Tables(0).Rows(3).Item("Amount")))

                            ' With more than four charge rows, all eight slots are left blank and
                            ' no charge is shown at all.
                            Case Is > 4
                                p4.Values.Add(" ")
                                p5.Values.Add(" ")
                                p6.Values.Add(" ")
                                p7.Values.Add(" ")

                                p.Values.Add(" ")
                                p1.Values.Add(" ")
                                p2.Values.Add(" ")
                                p3.Values.Add(" ")
                        End Select
                    Else ''If OtherChargeDS.Tables(0).Rows.Count > 0 Then
                        ' A charge table with no rows leaves every slot blank.
                        p4.Values.Add(" ")
                        p5.Values.Add(" ")
                        p6.Values.Add(" ")
                        p7.Values.Add(" ")

                        p.Values.Add(" ")
                        p1.Values.Add(" ")
                        p2.Values.Add(" ")
                        p3.Values.Add(" ")
                    End If
                Else ''If OtherChargeDS.Tables.Count > 0 Then
                    ' A charge result with no tables is handled the same as an empty one.
                    p4.Values.Add(" ")
                    p5.Values.Add(" ")
                    p6.Values.Add(" ")
                    p7.Values.Add(" ")

                    p.Values.Add(" ")
                    p1.Values.Add(" ")
                    p2.Values.Add(" ")
                    p3.Values.Add(" ")
                End If
            Else ''If OtherChargeDS IsNot Nothing Then
                ' The same blank slots are used when the field was never filled.
                p4.Values.Add(" ")
                p5.Values.Add(" ")
                p6.Values.Add(" ")
                p7.Values.Add(" ")

                p.Values.Add(" ")
                p1.Values.Add(" ")
                p2.Values.Add(" ")
                p3.Values.Add(" ")
            End If


            ' Each parameter added to this list must have a name the report defines, and each
            ' needs at least one value set above.
            Dim intPV As New List(Of ReportParameter)
            intPV.Add(p25)
            intPV.Add(p26)
            intPV.Add(p27)
            intPV.Add(p28)
            intPV.Add(p29)

            intPV.Add(p30)
            intPV.Add(p31)

            intPV.Add(p32)
            intPV.Add(p33)
            intPV.Add(p34)
            intPV.Add(p35)
            intPV.Add(p36)
            intPV.Add(p37)
            intPV.Add(p38)
            intPV.Add(p39)
            intPV.Add(p40)

            intPV.Add(p41)
            intPV.Add(p42)

            intPV.Add(p43)
            intPV.Add(p44)
            intPV.Add(p45)
            intPV.Add(p47)
            intPV.Add(p48)
            intPV.Add(p8)
            intPV.Add(p9)
            intPV.Add(p8)
            intPV.Add(p9)
            intPV.Add(p14)
            intPV.Add(p15)
            intPV.Add(p19)
            intPV.Add(p20)
            intPV.Add(p21)
            intPV.Add(p17)
            intPV.Add(p18)
            intPV.Add(p24)
            intPV.Add(p46)

            intPV.Add(p4)
            intPV.Add(p5)
            intPV.Add(p6)
            intPV.Add(p7)

            intPV.Add(p)
            intPV.Add(p1)
            intPV.Add(p2)
            intPV.Add(p3)

            ' The detail table is bound under the dataset name "BillPayment_Print", which must
            ' match the dataset name inside the report file.
            RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("BillPayment_Print", ds_Detail.Tables(0)))

            ' Parameters are set after the report path and data source are in place, so the report
            ' definition is already loaded when they are checked.
            RptViewer.ReportViewer1.LocalReport.SetParameters(intPV)

            RptViewer.ShowInTaskbar = True
            RptViewer.ReportViewer1.ZoomMode = ZoomMode.Percent
            RptViewer.ReportViewer1.ZoomPercent = 100
            ' Renders the report with the parameters just set. Show is non-modal, so this routine
            ' returns while the viewer stays open.
            RptViewer.ReportViewer1.RefreshReport()
            RptViewer.Show()
        Catch ex As Exception
            ' Errors anywhere above, including missing columns, rows or tables, are shown as their
            ' message text only.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>The idle toolbar. The screen has no toolbar handler, so the toolbar's buttons and Alt keys do nothing.</summary>
    Private Sub FormPurchaseBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    Private Sub FormPurchaseBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormPurchaseBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Closing here raises FormClosing, so the shared closing helper above runs for Escape too.
        ' A form-level KeyDown only sees keys pressed in child controls when KeyPreview is on.
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Enter moves focus forward as Tab would, except with Alt held or while focus is inside
        ' TabGeneral, where Enter is left to that control.
        If e.KeyCode = Keys.Enter And e.Alt = False And Not TabGeneral.ContainsFocus Then SendKeys.Send("{TAB}")
    End Sub
End Class
End Namespace
