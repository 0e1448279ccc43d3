' Fills the outstanding-receipts grid and opens a printable report, both fed by stored procedures
' called through WovenServ.WovenService, whose XML results GetDataSet turns back into DataSets.
' Oustanding_new_format first loads the company header into the form-level companyAddress field.
' It then chooses a procedure from chkboxbillwise and TextBoxCustomer.Tag and writes bill rows,
' on-account lines and totals into GridDetails and the footer text boxes.
' CustomerOutstanding_Report repeats the company lookup, runs the print variant of the query and
' binds the result tables to an RDLC file shown in frmRDLCReportViewer, with the mail fields
' filled in. Each routine stops with "Records Not Found" when a lookup returns no DataSet, no
' tables or no rows, and shows any other exception in a message box.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.OleDb
Imports BarcodeLib.Barcode.Linear
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads outstanding sales bills into GridDetails and sets the total, paid and balance footers.
    ''' The procedure used and the row layout depend on two inputs: chkboxbillwise, and whether a
    ''' customer is selected, meaning a non-zero Val of TextBoxCustomer.Tag.
    ''' </summary>
    Private Sub Oustanding_new_format()
        '----------------------------------------------------------------------------------------------------
        '      EXECUTIVE OPERATION
        '----------------------------------------------------------------------------------------------------
        If (chkboxbillwise.Checked = False) Then

            Dim i As Integer
            Dim z As Integer
            Dim TotalAmt As Double
            Dim TotalRecAmt As Double
            Dim TotalBal As Double
            Dim Mnth As String
            Dim TotalAmt_c As Double
            Dim TotalRecAmt_c As Double
            Dim TotalBal_c As Double
            Dim TotalRecp_Amt As Double
            Dim OnAcc_Amt As Double
            Dim TotalBalAft As Double
            Dim Tot_Total As Double
            Dim Tot_Balance As Double
            Dim Tot_Receipt As Double
            Dim TotaL_O As Double
            Dim TotaL_R As Double
            Dim TotaL_B As Double

            ' Every accumulator starts at zero on each call, so totals from an earlier run never
            ' carry into a new one.
            TotalAmt = 0
            TotalRecAmt = 0
            TotalBal = 0
            TotalAmt_c = 0
            TotalRecAmt_c = 0
            TotalBal_c = 0
            Tot_Total = 0
            Tot_Receipt = 0
            Tot_Balance = 0
            TotaL_O = 0
            TotaL_R = 0
            TotaL_B = 0

            Try

                Dim BILLAMTSUM As Double = 0
                Dim BILALACTSUM As Double = 0
                Dim crditamt As Double = 0
                Dim Purid As Double
                Dim Partyid As Double


                Dim XmlDoc As New XmlDocument
                Dim myService As New WovenServ.WovenService
                Dim MyDataset As New DataSet
                Dim dtYarnDetails As New DataSet
                Dim MyParameter1 As New WovenServ.SqlParameter
                Dim MyParameter2 As New WovenServ.SqlParameter
                Dim MyParameter4 As New WovenServ.SqlParameter
                Dim XMLString As String
                Dim dsComp As New DataSet
                MyParameter2.ParameterName = "@Company_Id"
                MyParameter2.DbType = WovenServ.DbType.Int64
                MyParameter2.Value = Val(TextBoxCompany.Tag)

                Dim MyParameter(0) As WovenServ.SqlParameter
                MyParameter(0) = MyParameter2
                ' The company header lookup acts as a gate. If it yields nothing, the method exits
                ' before the outstanding query runs and before the grid is cleared.
                XMLString = myService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", MyParameter).OuterXml
                dsComp = GetDataSet(XMLString)
                If dsComp Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                If dsComp.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                If dsComp.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                ' Builds the header address as "Address1,Address2,City - Zip_Code" and stores it
                ' in the form-level companyAddress field. This method never reads the field back.
                companyAddress = Trim(dsComp.Tables(0).Rows(0).Item("Address1")) + "," + Trim(dsComp.Tables(0).Rows(0).Item("Address2")) + "," + Trim(dsComp.Tables(0).Rows(0).Item("City")) + " - " + Trim(dsComp.Tables(0).Rows(0).Item("Zip_Code"))


                MyParameter1.ParameterName = "@StrCond"
                MyParameter1.DbType = WovenServ.DbType.String
                ' Both condition strings come from Condition, keyed by report name. The ledger
                ' procedure and the summary procedure each receive both strings together with the
                ' company id.
                MyParameter1.Value = Condition("CustomerOutstandingReceipts")

                MyParameter4.ParameterName = "@StrCon"
                MyParameter4.DbType = WovenServ.DbType.String
                MyParameter4.Value = Condition("CustomerOutstandingReceiptsLEDGER")

                ' A selected customer switches to the ledger procedure and ticks chkOnAccChecked.
                ' With no customer, the summary procedure runs and the box is cleared.
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    chkOnAccChecked.Checked = True

                    Dim MyParameter10(2) As WovenServ.SqlParameter
                    MyParameter10(0) = MyParameter1
                    MyParameter10(1) = MyParameter4
                    MyParameter10(2) = MyParameter2
                    XMLString = myService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_LEDGER_new ", MyParameter10).OuterXml
                Else
                    chkOnAccChecked.Checked = False
                    Dim MyParameter11(2) As WovenServ.SqlParameter
                    MyParameter11(0) = MyParameter1
                    MyParameter11(1) = MyParameter2
                    MyParameter11(2) = MyParameter4
                    XMLString = myService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_total ", MyParameter11).OuterXml
                End If


                ' The three empty-result checks run in order, so the Rows check is reached only
                ' when a table exists. On any failure, clearGrid runs before the method exits.
                MyDataset = GetDataSet(XMLString)
                If MyDataset Is Nothing Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                If MyDataset.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                If MyDataset.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                ' In ledger mode the on-account row later reads Tables(1).Rows(0), so a result
                ' with only one table is treated as "no records".
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    If MyDataset.Tables.Count > 1 Then

                    Else
                        MsgBox("Records Not Found")
                        clearGrid()
                        Exit Sub
                    End If
                End If


                '''''grid details view

                GridDetails.MaxRows = 0
                'Condition Checking
                If Val(TextBoxCustomer.Tag) <> 0 Then

                    With GridDetails
                        ' The grid is sized to exactly one row per bill. The loop writes bill i
                        ' into grid row i + 1, because grid rows are 1-based. One extra row is
                        ' appended afterwards for on-account receipts.
                        .MaxRows = MyDataset.Tables(0).Rows.Count
                        For i = 0 To MyDataset.Tables(0).Rows.Count - 1
                            .Row = i + 1
                            .Col = COLCustomer
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Customer_Name")) 'Customer_Name
                            ' CellTag on the customer column keeps the customer id. The bill
                            ' column's CellTag, set just below, keeps the bill id, so each row
                            ' carries both ids without showing them.
                            .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Customer_Id"))

                            .Col = COLBranch
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Branch_Name")) 'Branch Name

                            .Col = COLBillNo
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_No")) 'Bill Number
                            .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_Id")) 'bill id

                            .Col = COLBillDate
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_Date")) 'Bill Date

                            .Col = COLTotAmt
                            .Text = MyDataset.Tables(0).Rows(i).Item("Net_Amount")
                            ' TotalAmt sums Net_Amount across all bills and becomes the footer
                            ' total at the end of this block.
                            TotalAmt = TotalAmt + MyDataset.Tables(0).Rows(i).Item("Net_Amount")

                            crditamt = Val(MyDataset.Tables(0).Rows(i).Item("Update_Credit_Note_Amount"))

                            ' The paid figure combines receipts and credit notes. For example,
                            ' received 800 plus credit notes 200 shows 1000.00, and that 1000 is
                            ' added to TotalRecAmt.
                            TotalRecp_Amt = Val(MyDataset.Tables(0).Rows(i).Item("Update_Received_Amount"))
                            TotalRecp_Amt = TotalRecp_Amt + crditamt

                            .Col = COLPaidAmt
                            .Text = Format(Val(TotalRecp_Amt.ToString), "#0.00")
                            TotalRecAmt = TotalRecAmt + TotalRecp_Amt

                            .Col = COLBal
                            .Text = Format(Val(MyDataset.Tables(0).Rows(i).Item("Balance")), "#0.00")
                            ' Adding a formatted string to a Double makes VB convert it back to a
                            ' number. Each balance is therefore rounded to two decimals before
                            ' summing: 10.456 adds 10.46.
                            TotalBal = TotalBal + Format(Val(MyDataset.Tables(0).Rows(i).Item("Balance")), "#0.00")
                            ' With NegativeDelaydaysreq = "Y", exceed and delay days are shown as
                            ' returned, negatives included. Otherwise any value not above zero
                            ' shows as 0.
                            If NegativeDelaydaysreq = "Y" Then

                                .Col = COLExceedDays

                                .Text = Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays"))
                                .TypeHAlign = 2
                                .Col = COLDelayDays
                                .Text = Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays"))
                                .TypeHAlign = 2

                            Else

                                ' The trimmed text is compared numerically with 0. A value that
                                ' cannot convert to a number raises an exception, which the Catch
                                ' at the end of the method reports.
                                If Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays")) > 0 Then
                                    .Col = COLExceedDays
                                    .Text = Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays"))
                                    .TypeHAlign = 2

                                Else
                                    .Col = COLExceedDays
                                    .Text = 0
                                End If
                                If Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays")) > 0 Then
                                    .Col = COLDelayDays
                                    .Text = Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays"))
                                    .TypeHAlign = 2

                                Else
                                    .Col = COLDelayDays
                                    .Text = 0
                                End If


                            End If

                            .Col = COLPono
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Order_Reference_No"))
                            .Col = ColMobile
                            ' Joins mobile and phone with ", " into one cell.
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("MobileNo")) + ", " + Trim(MyDataset.Tables(0).Rows(i).Item("phone"))

                        Next i

                        ' Inside this block the condition always holds, so the on-account row is
                        ' always appended after the bills.
                        If Val(TextBoxCustomer.Tag) <> 0 Then
                            .MaxRows = .MaxRows + 1
                            .TopRow = 1


                            .Row = .MaxRows
                            .Col = 1
                            ' Merges cells starting at column 1 of the new row so the bold "ON
                            ' Accounts" label spans the leading columns. The date and amount cells
                            ' of this row stay blank.
                            .AddCellSpan(1, .MaxRows, 4, 1)

                            .Text = Trim("ON Accounts")

                            .FontBold = True
                            .TypeHAlign = 1
                            .Col = COLBillDate
                            .Text = ""

                            .Col = COLTotAmt
                            .Text = ""

                            .Col = COLPaidAmt
                            ' The on-account receipt comes from the first row of the second result
                            ' table. OnAcc_Amt reads it back from the cell text so the footers can
                            ' use it.
                            .Text = MyDataset.Tables(1).Rows(0).Item("payment_receipt_amount")
                            OnAcc_Amt = Val(.Text)

                        End If

                        TextBoxalt.Visible = True
                        TextBoxtotal.Text = TotalAmt.ToString("#0.00")
                        ' The two-decimal string is converted back to a number before OnAcc_Amt is
                        ' added or subtracted. For example, paid 1200 with on-account 300 shows
                        ' 1500.00, and balance 900 shows 600.00.
                        TextBoxPaidAmt.Text = Format(((TotalRecAmt.ToString("#0.00") + OnAcc_Amt)), "#0.00")
                        TextBoxBal.Text = Format(((TotalBal.ToString("#0.00") - OnAcc_Amt)), "#0.00")

                    End With

                End If
                ' Summary mode relies on three tables. Tables(1) lists customers, Tables(0) holds
                ' bill rows with an Ids column, and Tables(2) holds each customer's on-account
                ' amount at the same row index as Tables(1).
                If Val(TextBoxCustomer.Tag) = 0 Then



                    Dim reqamt As Double = 0
                    Dim Sname As String = ""

                    ' Both sheets are emptied before filling, but only sheet 1 receives rows. Each
                    ' row write below switches back to sheet 1, because this step leaves sheet 2
                    ' active.
                    GridDetails.Sheet = 1
                    GridDetails.ActiveSheet = 1
                    GridDetails.MaxRows = 0

                    GridDetails.Sheet = 2
                    GridDetails.ActiveSheet = 2
                    GridDetails.MaxRows = 0

                    ' For each customer z, its bill rows are written first, then an on-account
                    ' row, then a bold total row. All three are appended to the end of sheet 1.
                    For z = 0 To MyDataset.Tables(1).Rows.Count - 1
                        Dim Nam As String = Trim(MyDataset.Tables(1).Rows(z).Item("Customer_name"))

                        For i = 0 To MyDataset.Tables(0).Rows.Count - 1
                            With GridDetails


                                ' Picks the Tables(0) rows whose Ids match row i and whose
                                ' Customer_Name matches customer z. Single quotes in the name are
                                ' doubled so the filter expression stays valid: A'B becomes A''B.
                                ' When Ids are unique, each i matches at most its own row, so a
                                ' customer's bills appear in Tables(0) order.
                                Dim dr As System.Data.DataRow() = MyDataset.Tables(0).Select("Ids='" & MyDataset.Tables(0).Rows(i).Item("Ids") & "' and Customer_Name= '" & Replace(MyDataset.Tables(1).Rows(z).Item("Customer_Name").ToString(), "'", "''") & "'")

                                If dr.Length > 0 Then
                                    First = -1
                                    For j As Integer = 0 To dr.Length - 1

                                        GridDetails.Sheet = 1
                                        GridDetails.ActiveSheet = 1


                                        ' Each matched bill grows the sheet by one row and is
                                        ' written into that new last row.
                                        GridDetails.MaxRows = GridDetails.MaxRows + 1

                                        .Row = GridDetails.MaxRows
                                        .Col = COLCustomer

                                        ' Nam starts as the Tables(1) name and is then replaced
                                        ' with row i's trimmed Customer_name. Later rows take
                                        ' their customer cell from that replacement.
                                        .Text = Nam
                                        Nam = Trim(MyDataset.Tables(0).Rows(i).Item("Customer_name"))
                                        .Col = COLBranch
                                        .Text = Trim(dr(j).Item("Branch_Name")) 'Branch Name
                                        ' In this layout the customer id goes into the branch
                                        ' column's CellTag, not the customer column's. The bill id
                                        ' still goes on the bill column.
                                        .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Customer_Id")) 'customer id

                                        .Col = COLBillNo
                                        .Text = Trim(dr(j).Item("Sales_Bill_No")) 'Bill Number
                                        .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_Id")) 'bill id

                                        .Col = COLBillDate
                                        .Text = Trim(dr(j).Item("Sales_Bill_Date")) 'Bill Date

                                        .Col = COLTotAmt
                                        .Text = Trim(dr(j).Item("Net_Amount"))
                                        ' TotalAmt holds only this row's Net_Amount, converted
                                        ' from the trimmed text. TotalAmt_c is the running
                                        ' per-customer sum that the total row shows.
                                        TotalAmt = Trim(dr(j).Item("Net_Amount"))
                                        TotalAmt_c = TotalAmt_c + TotalAmt

                                        crditamt = Val(dr(j).Item("Update_Credit_Note_Amount"))

                                        TotalRecp_Amt = Val(dr(j).Item("Update_Received_Amount"))
                                        TotalRecp_Amt = TotalRecp_Amt + crditamt

                                        .Col = COLPaidAmt
                                        .Text = Format(Val(TotalRecp_Amt.ToString), "#0.00")

                                        ' TotalRecAmt holds this row's receipts plus credit notes,
                                        ' and TotalRecAmt_c sums them per customer.
                                        TotalRecAmt = TotalRecp_Amt
                                        TotalRecAmt_c = TotalRecAmt_c + TotalRecAmt

                                        .Col = COLBal
                                        .Text = Format(Val(dr(j).Item("Balance")), "#0.00")
                                        ' Both sums use the two-decimal rounded balance.
                                        ' TotalBal_c is per customer and is reset after each total
                                        ' row. TotalBal keeps growing across all customers.
                                        TotalBal_c = TotalBal_c + Format(Val(dr(j).Item("Balance")), "#0.00")
                                        TotalBal = TotalBal + Format(Val(dr(j).Item("Balance")), "#0.00")
                                        If NegativeDelaydaysreq = "Y" Then

                                            .Col = COLExceedDays

                                            .Text = Trim(dr(j).Item("CreditExceedDays"))
                                            .TypeHAlign = 2
                                            .Col = COLDelayDays
                                            .Text = Trim(dr(j).Item("DelayDays"))
                                            .TypeHAlign = 2

                                        Else

                                            If Trim(dr(j).Item("CreditExceedDays")) > 0 Then
                                                .Col = COLExceedDays
                                                .Text = Trim(dr(j).Item("CreditExceedDays"))
                                                .TypeHAlign = 2

                                            Else
                                                .Col = COLExceedDays
                                                .Text = 0
                                            End If
                                            If Trim(dr(j).Item("DelayDays")) > 0 Then
                                                .Col = COLDelayDays
                                                .Text = Trim(dr(j).Item("DelayDays"))
                                                .TypeHAlign = 2

                                            Else
                                                .Col = COLDelayDays
                                                .Text = 0
                                            End If


                                        End If

                                        .Col = COLPono
                                        .Text = Trim(dr(j).Item("Order_Reference_No"))

                                        .Col = ColMobile
                                        .Text = Trim(dr(j).Item("MobileNo")) + "," + Trim(dr(j).Item("phone"))

                                    Next j
                                End If
                            End With

                        Next i
                        'On account row
                        With GridDetails


                            ' Appends this customer's on-account row after its bills. Its paid
                            ' cell takes Tables(2).Rows(z), so Tables(2) needs at least as many
                            ' rows as Tables(1).
                            GridDetails.Sheet = 1
                            GridDetails.ActiveSheet = 1

                            GridDetails.MaxRows = GridDetails.MaxRows + 1
                            GridDetails.Sheet = 1
                            GridDetails.ActiveSheet = 1
                            GridDetails.TopRow = 1
                            .Row = GridDetails.MaxRows

                            .Col = 1
                            GridDetails.AddCellSpan(1, GridDetails.MaxRows, 4, 1)

                            .Text = "ON Accounts"

                            .TypeHAlign = 1

                            .Row = GridDetails.MaxRows
                            .Col = COLBranch
                            .Text = ""

                            .Row = GridDetails.MaxRows
                            .Col = COLBillNo
                            .Text = ""

                            .Row = GridDetails.MaxRows
                            .Col = COLBillDate
                            .Text = ""

                            .Row = GridDetails.MaxRows
                            .Col = COLTotAmt
                            .Text = ""

                            .Row = GridDetails.MaxRows
                            .Col = COLPaidAmt
                            .Text = MyDataset.Tables(2).Rows(z).Item("payment_receipt_amount")
                            ' OnAcc_Amt keeps this customer's on-account amount for the total row
                            ' that follows.
                            OnAcc_Amt = Val(.Text)

                            .Row = GridDetails.MaxRows
                            .Col = COLBal
                            .Text = ""

                            .Row = GridDetails.MaxRows
                            .Col = COLDelayDays
                            .Text = ""
                            .Row = GridDetails.MaxRows
                            .Col = COLPono
                            .Text = ""

                        End With

                            'Total Grid
                            With GridDetails


                                ' Appends a bold "Total" row per customer. Example: bills of 1000
                                ' and 500 with receipts 300 and 0, balances 700 and 500, and
                                ' on-account 200 give total 1500.00, paid 500 and balance 1000.
                                GridDetails.Sheet = 1
                                GridDetails.ActiveSheet = 1


                                GridDetails.MaxRows = GridDetails.MaxRows + 1
                                GridDetails.Sheet = 1
                                GridDetails.ActiveSheet = 1
                                GridDetails.TopRow = 1
                                .Row = GridDetails.MaxRows

                                .Col = 1
                                GridDetails.AddCellSpan(1, GridDetails.MaxRows, 4, 1)

                                .Text = "Total"
                                .FontBold = True
                                .TypeHAlign = 1

                                .Row = GridDetails.MaxRows
                                .Col = COLBranch
                                .Text = ""

                                .Row = GridDetails.MaxRows
                                .Col = COLBillNo
                                .Text = ""
                                .Row = GridDetails.MaxRows
                                .Col = COLBillDate
                                .Text = ""

                                .Row = GridDetails.MaxRows
                                .Col = COLTotAmt
                                ' Each total-row value is read back with Val and added to a grand
                                ' total: Tot_Total, TotaL_R or Tot_Balance.
                                .Text = Format(Val(TotalAmt_c), "#0.00")
                                Tot_Total = Tot_Total + Val(.Text)
                                .FontBold = True
                                .Row = GridDetails.MaxRows
                                .Col = COLPaidAmt
                                ' The formatted on-account string is converted to a number and
                                ' added to TotalRecAmt_c. The sum is stored as text without
                                ' two-decimal formatting, so 500 plus 1200.5 shows 1700.5.
                                .Text = Format(Val(OnAcc_Amt), "#0.00") + TotalRecAmt_c

                                TotaL_R = TotaL_R + Val(.Text)
                                .FontBold = True

                                .Row = GridDetails.MaxRows
                                .Col = COLBal
                                ' The balance is the rounded per-customer balance minus the
                                ' on-account amount, stored as unformatted numeric text.
                                .Text = Format(Val(TotalBal_c), "#0.00") - OnAcc_Amt
                                Tot_Balance = Tot_Balance + Val(.Text)
                                .FontBold = True
                                .Row = GridDetails.MaxRows
                                .Col = COLDelayDays
                                .Text = ""

                                .Row = GridDetails.MaxRows
                                .Col = COLPono
                                .Text = ""

                                ' Clears the per-customer accumulators, including OnAcc_Amt, so
                                ' the next customer's total row starts from zero.
                                TotalAmt = 0
                                TotalAmt_c = 0
                                BILLAMTSUM = 0
                                TotalBal_c = 0
                                TotalRecAmt_c = 0
                                OnAcc_Amt = 0
                                TotalRecAmt = 0

                            End With
                        Next z
                    ' The footers show the grand totals gathered from the per-customer total rows.
                    ' When at least one customer was processed, OnAcc_Amt is zero here, so the
                    ' subtraction leaves Tot_Balance as summed.
                    TextBoxalt.Visible = True
                    TextBoxtotal.Text = Tot_Total.ToString("#0.00")
                    TextBoxPaidAmt.Text = (TotaL_R).ToString("#0.00")
                    TextBoxBal.Text = Format(Tot_Balance.ToString("#0.00") - OnAcc_Amt, "#0.00")
                End If

            Catch ex As Exception
                ' Any exception from the service, data conversion or grid access ends the fill at
                ' that point. The message is shown with the form's caption.
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Exit Sub
        Else
            ' Bill-wise path. It runs a single procedure with only the receipts condition and the
            ' company id, and fills the grid with one row per bill, with no on-account or
            ' per-customer total rows.
            Dim i As Integer
            Dim z As Integer
            Dim TotalAmt As Double
            Dim TotalRecAmt As Double
            Dim TotalBal As Double
            Dim Mnth As String
            Dim TotalAmt_c As Double
            Dim TotalRecAmt_c As Double
            Dim TotalBal_c As Double
            Dim TotalRecp_Amt As Double
            Dim OnAcc_Amt As Double
            Dim TotalBalAft As Double
            Dim Tot_Total As Double
            Dim Tot_Balance As Double
            Dim Tot_Receipt As Double
            Dim TotaL_O As Double
            Dim TotaL_R As Double
            Dim TotaL_B As Double

            TotalAmt = 0
            TotalRecAmt = 0
            TotalBal = 0
            TotalAmt_c = 0
            TotalRecAmt_c = 0
            TotalBal_c = 0
            Tot_Total = 0
            Tot_Receipt = 0
            Tot_Balance = 0
            TotaL_O = 0
            TotaL_R = 0
            TotaL_B = 0

            Try

                Dim crditamt As Double = 0
                Dim Purid As Double
                Dim Partyid As Double
                Dim XmlDoc As New XmlDocument
                Dim myService As New WovenServ.WovenService
                Dim MyDataset As New DataSet
                Dim dtYarnDetails As New DataSet
                Dim MyParameter1 As New WovenServ.SqlParameter
                Dim MyParameter2 As New WovenServ.SqlParameter
                Dim MyParameter4 As New WovenServ.SqlParameter
                Dim XMLString As String
                Dim dsComp As New DataSet
                MyParameter2.ParameterName = "@Company_Id"
                MyParameter2.DbType = WovenServ.DbType.Int64
                MyParameter2.Value = Val(TextBoxCompany.Tag)

                Dim MyParameter(0) As WovenServ.SqlParameter
                MyParameter(0) = MyParameter2
                XMLString = myService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", MyParameter).OuterXml
                dsComp = GetDataSet(XMLString)
                If dsComp Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                If dsComp.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                If dsComp.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
                ' Same address build as the other path, written to the shared companyAddress
                ' field.
                companyAddress = Trim(dsComp.Tables(0).Rows(0).Item("Address1")) + "," + Trim(dsComp.Tables(0).Rows(0).Item("Address2")) + "," + Trim(dsComp.Tables(0).Rows(0).Item("City")) + " - " + Trim(dsComp.Tables(0).Rows(0).Item("Zip_Code"))

                MyParameter1.ParameterName = "@StrCond"
                MyParameter1.DbType = WovenServ.DbType.String
                MyParameter1.Value = Condition("CustomerOutstandingReceipts")

                Dim MyParameter10(1) As WovenServ.SqlParameter
                MyParameter10(0) = MyParameter1
                MyParameter10(1) = MyParameter2
                ' Unlike the ledger and summary procedures, this one receives no ledger condition.
                ' It gets only @StrCond and @Company_Id.
                XMLString = myService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report ", MyParameter10).OuterXml

                MyDataset = GetDataSet(XMLString)
                If MyDataset Is Nothing Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                If MyDataset.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                If MyDataset.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearGrid()
                    Exit Sub
                End If
                ' This path never reads a second table, but a selected customer still needs one,
                ' or the grid is cleared with "Records Not Found".
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    If MyDataset.Tables.Count > 1 Then

                    Else
                        MsgBox("Records Not Found")
                        clearGrid()
                        Exit Sub
                    End If
                End If

                With GridDetails
                    ' Rows are 1-based: bill i lands in grid row i + 1, and the grid holds exactly
                    ' as many rows as the first table.
                    .MaxRows = MyDataset.Tables(0).Rows.Count
                    For i = 0 To MyDataset.Tables(0).Rows.Count - 1

                        .Row = i + 1
                        .Col = COLCustomer
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Customer_Name")) 'Customer_Name
                        .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Customer_Id"))

                        .Col = COLBranch
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Branch_Name")) 'Branch Name

                        .Col = COLBillNo
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_No")) 'Bill Number
                        .CellTag = Val(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_Id")) 'bill id

                        .Col = COLBillDate
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Sales_Bill_Date")) 'Bill Date

                        .Col = COLTotAmt
                        .Text = MyDataset.Tables(0).Rows(i).Item("Net_Amount")
                        ' Here all sums go straight into the _c accumulators, which feed the
                        ' footers after the loop.
                        TotalAmt_c = TotalAmt_c + MyDataset.Tables(0).Rows(i).Item("Net_Amount")


                        crditamt = Val(MyDataset.Tables(0).Rows(i).Item("Update_Credit_Note_Amount"))

                        TotalRecp_Amt = Val(MyDataset.Tables(0).Rows(i).Item("Update_Received_Amount"))
                        TotalRecp_Amt = TotalRecp_Amt + crditamt

                        .Col = COLPaidAmt
                        .Text = Format(Val(TotalRecp_Amt.ToString), "#0.00")
                        TotalRecAmt_c = TotalRecAmt_c + TotalRecp_Amt

                        .Col = COLBal
                        .Text = Format(Val(MyDataset.Tables(0).Rows(i).Item("Balance")), "#0.00")
                        ' Adds each balance rounded to two decimals, using the same
                        ' string-to-number conversion as the other path.
                        TotalBal_c = TotalBal_c + Format(Val(MyDataset.Tables(0).Rows(i).Item("Balance")), "#0.00")
                        If NegativeDelaydaysreq = "Y" Then

                            .Col = COLExceedDays

                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays"))
                            .TypeHAlign = 2
                            .Col = COLDelayDays
                            .Text = Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays"))
                            .TypeHAlign = 2

                        Else

                            If Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays")) > 0 Then
                                .Col = COLExceedDays
                                .Text = Trim(MyDataset.Tables(0).Rows(i).Item("CreditExceedDays"))
                                .TypeHAlign = 2

                            Else
                                .Col = COLExceedDays
                                .Text = 0
                            End If
                            If Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays")) > 0 Then
                                .Col = COLDelayDays
                                .Text = Trim(MyDataset.Tables(0).Rows(i).Item("DelayDays"))
                                .TypeHAlign = 2

                            Else
                                .Col = COLDelayDays
                                .Text = 0
                            End If


                        End If

                        .Col = COLPono
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("Order_Reference_No"))
                        .Col = ColMobile
                        .Text = Trim(MyDataset.Tables(0).Rows(i).Item("MobileNo")) + ", " + Trim(MyDataset.Tables(0).Rows(i).Item("phone"))

                    Next i
                    TextBoxalt.Visible = True
                    TextBoxtotal.Text = TotalAmt_c.ToString("#0.00")
                    ' OnAcc_Amt is never assigned on this path and stays at its default of zero,
                    ' so paid and balance equal the plain sums. For example, paid 1200.5 shows
                    ' 1200.50.
                    TextBoxPaidAmt.Text = Format((TotalRecAmt_c.ToString("#0.00") + OnAcc_Amt), "#0.00")
                    TextBoxBal.Text = Format((TotalBal_c.ToString("#0.00") - OnAcc_Amt), "#0.00")
                End With

            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


            End Try
        End If



    End Sub

    ''' <summary>
    ''' Builds and opens an RDLC report of outstanding receipts. A selected customer gets the ledger
    ''' layout with mail fields filled in. With no customer, the summary layout is used.
    ''' </summary>
    Private Function CustomerOutstanding_Report()
        Try

            Dim StrAns, Cond As String
            Dim XmlDoc As New System.Xml.XmlDocument
            Dim objData As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim Das As New DataSet
            Dim P_StrgSelect As New WovenServ.SqlParameter
            Dim P_StrgCompanyId As New WovenServ.SqlParameter
            Dim P_StrgSelectLedger As New WovenServ.SqlParameter


            Dim Customer As String

            Dim Ds As New DataSet
            Dim D1 As New System.Data.DataSet
            Dim P_StrgLedgerId As New WovenServ.SqlParameter


            P_StrgCompanyId.ParameterName = "@Company_Id"
            P_StrgCompanyId.DbType = WovenServ.DbType.Int64
            P_StrgCompanyId.Value = Val(TextBoxCompany.Tag)
            Param = New WovenServ.SqlParameter() {P_StrgCompanyId}
            ' Company header lookup, reached through the same service and GetDataSet, here with a
            ' second, empty argument. An empty result exits before the report query runs.
            StrAns = objData.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            Ds = GetDataSet(StrAns, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Unlike the grid path, this address also appends the GSTIN from the TNGST column.
            companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1")) & "," & Trim(Ds.Tables(0).Rows(0).Item("Address2")) & "," & Trim(Ds.Tables(0).Rows(0).Item("City")) & " - " & Trim(Ds.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(Ds.Tables(0).Rows(0).Item("TNGST"))

            P_StrgSelect.ParameterName = "@StrCond"
            P_StrgSelect.DbType = WovenServ.DbType.String
            P_StrgSelect.Value = Condition("CustomerOutstandingReceipts")

            P_StrgSelectLedger.ParameterName = "@StrCon"
            P_StrgSelectLedger.DbType = WovenServ.DbType.String
            P_StrgSelectLedger.Value = Condition("CustomerOutstandingReceiptsLEDGER")

            ' Both branches pass the same three parameters in the same order. Only the procedure
            ' name changes: the print variant of the ledger procedure for a customer, the summary
            ' total procedure otherwise.
            If Val(TextBoxCustomer.Tag) <> 0 Then
                Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgSelectLedger, P_StrgCompanyId}
                StrAns = objData.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print ", Param).OuterXml
            Else
                Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgSelectLedger, P_StrgCompanyId}
                StrAns = objData.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_total ", Param).OuterXml
            End If
            Das = GetDataSet(StrAns, "")

            If Das Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Das.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Das.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function


                    End If
                End If
            End If

            Dim frmrdl As New frmRDLCReportViewer
            frmrdl.picMail.Visible = True
            Dim RdlcPath As String
            If Val(TextBoxCustomer.Tag) <> 0 Then
                ' The RDLC file is loaded from the RDLC folder under the application's startup
                ' path. Its dataset and parameter names must match those bound below.
                RdlcPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedger.rdlc"
            Else
                RdlcPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedgersummary.rdlc"
            End If

            frmrdl.ReportViewer1.LocalReport.ReportPath = RdlcPath


            Dim ReportParameterCompanyName As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyName.Name = "CompanyName"
            ReportParameterCompanyName.Values.Add(Trim(TextBoxCompany.Text))

            Dim ReportParameterCompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyAddress.Name = "CompanyAddress"
            ReportParameterCompanyAddress.Values.Add(Trim(companyAddress))


            Dim ReportParameterTitle As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterTitle.Name = "ReportHeading"
            ' When ComboBoxDateType index 1 is selected, the heading repeats the from-date as the
            ' end date, giving a single-day title. Otherwise it uses the to-date.
            ReportParameterTitle.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim ReportParameterCustomeror As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCustomeror.Name = "CustomerName"
            ' The summary report gets a single space for the customer line, and the ledger report
            ' gets " For the Customer :" plus the name.
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParameterCustomeror.Values.Add(" ")

            Else
                ReportParameterCustomeror.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
            End If

            Dim ReportParameternegativedelaydaysreq As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameternegativedelaydaysreq.Name = "NegativeDelaydaysreq"
            ReportParameternegativedelaydaysreq.Values.Add(NegativeDelaydaysreq)

            P_StrgLedgerId.ParameterName = "@LedgerId"
            P_StrgLedgerId.DbType = WovenServ.DbType.Int64
            ' The customer tag doubles as the ledger id used to look up the mail recipient.
            P_StrgLedgerId.Value = Val(TextBoxCustomer.Tag)

            '---------------Mail part
            frmrdl.MailSubject = "Outstanding for the Customer :" & TextBoxCustomer.Text & "  Date Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & Trim(DateTimePickerToDate.Text)
            frmrdl.FileType = "Customer"
            frmrdl.BodyContent = "Dear Sir/Madam                                                                                                                      Please find the below attachment                                                                                      Thank You"
            Param = New WovenServ.SqlParameter() {P_StrgLedgerId}
            ' The recipient address is taken from the first row of the ledger lookup. The
            ' Tables.Count check does not cover an empty first table, which raises an exception
            ' that the Catch shows.
            StrAns = objData.FillDatasetFromProcedure("Usp_GetLedgerDetails", Param).OuterXml
            D1 = GetDataSet(StrAns, "")
            If D1.Tables.Count <> 0 Then
                frmrdl.Tomail = D1.Tables(0).Rows(0).Item("EmailId")
            End If
            Dim reportParameters As New List(Of ReportParameter)()
            reportParameters.Add(ReportParameterCompanyName)
            reportParameters.Add(ReportParameterCompanyAddress)
            reportParameters.Add(ReportParameterTitle)
            reportParameters.Add(ReportParameterCustomeror)
            reportParameters.Add(ReportParameternegativedelaydaysreq)
            If Val(TextBoxCustomer.Tag) <> 0 Then
                Dim D4 As Microsoft.Reporting.WinForms.ReportDataSource
                ' Ledger mode binds Tables(0) and Tables(2) unconditionally, so the print
                ' procedure must return at least three tables here. Tables(1) is added only when
                ' the Count check passes.
                D4 = New Microsoft.Reporting.WinForms.ReportDataSource("salesoutstandingreceiptledgerssssss_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(0))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D4)

                Dim D6 As Microsoft.Reporting.WinForms.ReportDataSource
                D6 = New Microsoft.Reporting.WinForms.ReportDataSource("salesoutregreportnews_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(2))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D6)

                If Das.Tables.Count > 2 Then
                    Dim D5 As Microsoft.Reporting.WinForms.ReportDataSource
                    D5 = New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(1))
                    frmrdl.ReportViewer1.LocalReport.DataSources.Add(D5)
                End If
            Else
                Dim D7 As Microsoft.Reporting.WinForms.ReportDataSource
                ' Summary mode binds only the first table under the summary dataset name.
                D7 = New Microsoft.Reporting.WinForms.ReportDataSource("salesOutstandingSummarytotal_Usp_sales_outstanding_receipt_report_total", Das.Tables(0))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D7)
            End If

            ' Parameters are set after the data sources are attached. Every name in the list must
            ' exist in the loaded RDLC.
            frmrdl.ReportViewer1.LocalReport.SetParameters(reportParameters)


            frmrdl.ShowInTaskbar = True
            frmrdl.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmrdl.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmrdl.ReportViewer1.ZoomPercent = 100
            ' The report is refreshed before the viewer is shown non-modally, so this function
            ' returns while the viewer stays open.
            frmrdl.ReportViewer1.RefreshReport()
            frmrdl.Show()
        Catch ex As Exception
            ' Any failure, including missing tables or report parameters, ends in a plain message
            ' box, and no viewer is shown.
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
