' Checks a customer's outstanding balance and credit limit on the sales bill form, running SQL
' through the WovenService query call and reading the XML result back with GetDataSet. DueAmtCalc
' drives the flow: it asks LeadDays how old a bill must be to count as overdue, blocks the bill if
' anything that old is still unpaid, then recomputes the balance up to today and compares it with
' the credit limit widened by advances and on-account credits. Results are left in form-level
' fields such as EX, AvailLimit and CreditLimit, and a blocked bill resets the form through Init.
' When a limit is reached, GetCreditAccess and CreditAccess_PanelVisible lock the form behind a
' password panel; CreditAccessSave_PanelVisible shows a separate save-password panel and reports
' whether it did.
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no value; callers read the shared fields instead. EX becomes True only on the two
    ''' blocking paths and is never cleared here. A Str of "" runs the full interactive check, "Val"
    ''' computes the limits silently, and any other value is appended as extra SQL to the sales bill
    ''' filter and is also silent.
    ''' </summary>
    Private Function DueAmtCalc(Optional ByVal Str As String = "")
        Dim strXMLSales, Strsql1 As String
        Dim rsDatasetSales As DataSet

        ' The overdue cutoff is today minus the customer's lead days. For example, with
        ' Exceed_Days 30 only bills dated 30 or more days ago count for the first check. With 0
        ' the cutoff is today.
        Dim dtp As String
        If LeadDays() <> 0 Then
            dtp = Today.AddDays(-LeadDays())
        Else
            dtp = Today.AddDays(-LeadDays())
        End If
        Dim WovenServB As New WovenServ.WovenService

        ' Bill dates are turned into yyyymmdd text with style 112 and compared as text with
        ' DtToYMD's output. DueAmt adds each uncancelled bill's net minus credit notes and
        ' receipts to the opening balance less net receipts. The advance and on-account subqueries
        ' sit only in the bills branch, so each is counted once.
        Strsql1 = "Select sum(DueAmt) as DueAmt, isnull(SUM(Bill_Amount_Paid),0) AS Receipt_Advance ,isnull(SUM(Amount),0)AS Credit_On_Account  from ( select isnull(ROUND(sum((Net_Amount)  - (Update_Credit_Note_Amount + Update_Received_Amount)),0),0) as DueAmt,   (select SUM(Bill_Amount_Paid) AS Bill_Amount_Paid from ELMEVEX_Payment_Receipt_Detail  left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType ='Advance' AND LedgerId =" & Val(TextBoxCustomerName.Tag) & ")AS Bill_Amount_Paid,   (SELECT SUM(Amount) AS Amount  FROM tbl_Item_return_customer_BillRef left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType='On account' AND LedgerId  =" & Val(TextBoxCustomerName.Tag) & " ) AS Amount   from elmevex_sales_Bill_Header as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.Customer_Id=CM.Customer_Id   where  1 = 1 and Cancellation ='N' and SBH.Customer_Id = " & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),Sales_Bill_Date,112) <= '" & DtToYMD(dtp) & "' union all select isnull(OpeningBal  - (sum(UpdateReceivedAmt) - sum(UpdatePaidAmt)),0) as DueAmt , 0 AS Bill_Amount_Paid,0 AS Amount from ELMEVEX_Customer_Open_Dtl as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.CustomerId=CM.Customer_Id   where  1 = 1  and SBH.CustomerId = " & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),BillDate,112) <= '" & DtToYMD(dtp) & "' group by OpeningBal)Duplicate"
        Try
            strXMLSales = WovenServB.ExecuteQuery(Strsql1).OuterXml
            rsDatasetSales = GetDataSet(strXMLSales, "")
            If rsDatasetSales Is Nothing Then Exit Function
            If rsDatasetSales.Tables.Count < 0 Then Exit Function
            If rsDatasetSales.Tables(0).Rows.Count = 0 Then Exit Function
            ' The block is decided on the gross DueAmt; advances and on-account credits only lower
            ' the figure shown. With due 5000, advance 1200 and on-account credit 300, the message
            ' reads 3500.
            If Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt")) > 0 Then
                ' SplUser "Y" or allow_SB_Out other than "N" lets an overdue customer through to
                ' the credit limit check.
                If SplUser <> "Y" Then
                    If allow_SB_Out = "N" Then
                        ValThree = Val(rsDatasetSales.Tables(0).Rows(0).Item("Receipt_Advance"))
                        ValFour = Val(rsDatasetSales.Tables(0).Rows(0).Item("Credit_On_Account"))
                        ValAdv = ValThree + ValFour
                        If MsgBox("Sorry there is a due amount Rs." & CDbl(Format(Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt")), Gen_Roundoff_Format)) - ValAdv & "  for the customer. Invoice can not be made. ", MsgBoxStyle.OkOnly, Me.Text) = MsgBoxResult.Ok Then
                            Call Init()
                            EX = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        Catch exc As Exception
            ' A failure here is only reported; the credit limit check below still runs.
            MessageBox.Show(exc.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' The credit limit check counts every bill up to today, not only overdue ones.
        Dim dt1 As String
        If LeadDays() <> 0 Then
            dt1 = Today.AddDays(0)
        Else
            dt1 = Today.AddDays(0)
        End If

        If Str = "Val" Then
            ' The last union branch returns the master credit limit with zero amounts, so a
            ' customer with no bills or opening balance still gives one row and DueAmt reads 0.
            Strsql1 = "Select sum(DueAmt) as DueAmt,CreditLimit,isnull(SUM(Bill_Amount_Paid),0) AS Receipt_Advance ,isnull(SUM(Amount),0)AS Credit_On_Account from ( select isnull(ROUND(sum((Net_Amount)  - (Update_Credit_Note_Amount + Update_Received_Amount)),0),0) as DueAmt,isnull(CM.CreditLimit,0.00) as CreditLimit,   (select SUM(Bill_Amount_Paid) AS Bill_Amount_Paid from ELMEVEX_Payment_Receipt_Detail  left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType ='Advance' AND LedgerId =" & Val(TextBoxCustomerName.Tag) & ")AS Bill_Amount_Paid,   (SELECT SUM(Amount) AS Amount  FROM tbl_Item_return_customer_BillRef left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType='On account' AND LedgerId  =" & Val(TextBoxCustomerName.Tag) & " ) AS Amount   from elmevex_sales_Bill_Header as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.Customer_Id=CM.Customer_Id   where  1 = 1 and Cancellation ='N' and SBH.Customer_Id =" & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),Sales_Bill_Date,112) <= '" & DtToYMD(dt1) & "' GROUP BY CM.CreditLimit union all select isnull(OpeningBal  - (sum(UpdateReceivedAmt) - sum(UpdatePaidAmt)),0) as DueAmt,isnull(CM.CreditLimit,0.00) as CreditLimit,0 AS Bill_Amount_Paid,0 AS Amount from ELMEVEX_Customer_Open_Dtl as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.CustomerId=CM.Customer_Id where 1 = 1  and SBH.CustomerId = " & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),BillDate,112) <= '" & DtToYMD(dt1) & "' group by OpeningBal,CM.CreditLimit)Duplicate  group by CreditLimit union all select 0 as DueAmt,CreditLimit,0 as Bill_Amount_Paid,0 as Amount from ELMEVEX_CUSTOMER_MST where Customer_Id =" & Val(TextBoxCustomerName.Tag) & ""
        Else
            ' Str is placed directly after the sales bill date condition, so it must be a SQL
            ' fragment that begins with its own connector, such as an AND clause.
            Strsql1 = "Select sum(DueAmt) as DueAmt,CreditLimit,isnull(SUM(Bill_Amount_Paid),0) AS Receipt_Advance ,isnull(SUM(Amount),0)AS Credit_On_Account  from ( select isnull(ROUND(sum((Net_Amount)  - (Update_Credit_Note_Amount + Update_Received_Amount)),0),0) as DueAmt,isnull(CM.CreditLimit,0.00) as CreditLimit,   (select SUM(Bill_Amount_Paid) AS Bill_Amount_Paid from ELMEVEX_Payment_Receipt_Detail  left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType ='Advance' AND LedgerId =" & Val(TextBoxCustomerName.Tag) & ")AS Bill_Amount_Paid,   (SELECT SUM(Amount) AS Amount  FROM tbl_Item_return_customer_BillRef left outer join ELMEVEX_CUSTOMER_MST as CM on LedgerId=CM.Customer_Id WHERE  BillType='On account' AND LedgerId  =" & Val(TextBoxCustomerName.Tag) & " ) AS Amount   from elmevex_sales_Bill_Header as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.Customer_Id=CM.Customer_Id   where  1 = 1 and Cancellation ='N' and SBH.Customer_Id =" & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),Sales_Bill_Date,112) <= '" & DtToYMD(dt1) & "'" & Str & " GROUP BY CM.CreditLimit union all select isnull(OpeningBal  - (sum(UpdateReceivedAmt) - sum(UpdatePaidAmt)),0) as DueAmt,isnull(CM.CreditLimit,0.00) as CreditLimit,0 AS Bill_Amount_Paid,0 AS Amount  from ELMEVEX_Customer_Open_Dtl as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on SBH.CustomerId=CM.Customer_Id  where 1 = 1  and SBH.CustomerId = " & Val(TextBoxCustomerName.Tag) & " and  convert(varchar(10),BillDate,112) <= '" & DtToYMD(dt1) & "' group by OpeningBal,CM.CreditLimit)Duplicate group by CreditLimit union all select 0 as DueAmt,CreditLimit,0 as Bill_Amount_Paid,0 as Amount from ELMEVEX_CUSTOMER_MST where Customer_Id =" & Val(TextBoxCustomerName.Tag) & ""
        End If

        Try
            strXMLSales = WovenServB.ExecuteQuery(Strsql1).OuterXml
            rsDatasetSales = GetDataSet(strXMLSales, "")
            If rsDatasetSales Is Nothing Then Exit Function
            If rsDatasetSales.Tables.Count = 0 Then Exit Function
            If rsDatasetSales.Tables(0).Rows.Count = 0 Then Exit Function
            Valone = Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt"))
            Valtwo = Val(rsDatasetSales.Tables(0).Rows(0).Item("CreditLimit"))
            ValThree = Val(rsDatasetSales.Tables(0).Rows(0).Item("Receipt_Advance"))
            ValFour = Val(rsDatasetSales.Tables(0).Rows(0).Item("Credit_On_Account"))
            ValAdv = ValThree + ValFour
            ' Valcal is the balance still owed once advances and on-account credits are taken off.
            Valcal = Valone - ValAdv
            ' Advances and on-account credits raise the effective limit. With a master limit of
            ' 10000, advance 1000 and credit 500, it becomes 11500, so a due of 12000 is blocked
            ' and a due of 8000 is not.
            CreditLimit = Valtwo + ValThree + ValFour
            ' A zero master credit limit means no limit check at all.
            If Valtwo <> 0 Then
                If CreditLimit < Valone Then
                    If SplUser <> "Y" Then
                        If Allow_SB_Credidlimit = "N" Then
                            MsgBox("Sorry The  Credit Limit For Selected Customer Is exceeded", MsgBoxStyle.OkOnly, Me.Text)
                            Call Init()
                            EX = True
                            Exit Function
                        End If
                    End If
                End If
            End If
            ' The available limit is worked out only while something is still owed. With the
            ' numbers above and a due of 8000, it is 11500 − 8000 = 3500. When advances cover the
            ' whole due, it is 0 and no prompt follows.
            If Valcal > 0 Then
                Valtwo = CreditLimit - Valone
            Else
                Valtwo = 0
            End If
            AvailLimit = Valtwo
            ' Every non-empty Str stops here, after AvailLimit is set and before any prompt.
            If Str.Length <> 0 Then
                Exit Function
            End If
            ' With a master limit of 0, AvailLimit becomes advances and credits minus the due, so
            ' a customer who owes money still reaches the outstanding-only prompt below.
            If Not AvailLimit = 0 Then
                If Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt")) > 0 Then
                    If Not Val(rsDatasetSales.Tables(0).Rows(0).Item("CreditLimit")) = 0 Then
                        ' Answering No resets the form through Init but leaves EX untouched,
                        ' unlike the hard blocks above.
                        If MsgBox("Credit Limit is " & Val(rsDatasetSales.Tables(0).Rows(0).Item("CreditLimit")) & ",OutStanding Amount is " & CDbl(Format(Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt")), Gen_Roundoff_Format)) - ValAdv & ",Available Limit is  " & Valtwo & "  for the Customer. Do You Want to Continue ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                            Call Init()
                            Exit Function
                        Else
                            ' A negative or zero availability means the limit has been reached but
                            ' was allowed. A password panel is raised only if at least one user
                            ' has credit access.
                            If Valtwo <= 0 Then
                                If GetCreditAccess() = True Then
                                    CreditAccess_PanelVisible()
                                End If
                            End If
                        End If
                    Else
                        ' The outstanding figure is rounded to a whole number before formatting,
                        ' unlike the other messages.
                        If MsgBox("OutStanding Amount is " & CDbl(Format(Math.Round(Val(rsDatasetSales.Tables(0).Rows(0).Item("DueAmt"))), Gen_Roundoff_Format)) - ValAdv & " for the Customer. Do You Want to Continue ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                            Call Init()
                        End If
                    End If
                Else
                    Exit Function
                End If
            Else
                Exit Function
            End If
        Catch exc As Exception
            ' Errors from GetCreditAccess also end up here, because it has no handler of its own.
            MessageBox.Show(exc.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' True when the user table holds any row with Credit_Access 'Y', whatever the current user. A
    ''' Nothing dataset or no rows gives False.
    ''' </summary>
    Private Function GetCreditAccess() As Boolean
        Dim rsDataset As DataSet
        Dim strXML As String
        GetCreditAccess = False
        Dim WovenServ As New WovenServ.WovenService
        Dim StrSql As String = "Select * from Elmevex_User_Mst where Credit_Access='Y' "
        strXML = WovenServ.ExecuteQuery(StrSql.ToString).OuterXml

        rsDataset = GetDataSet(strXML, "")
        If rsDataset Is Nothing Then Exit Function
        If rsDataset.Tables.Count <> 0 Then
            If rsDataset.Tables(0).Rows.Count <> 0 Then
                GetCreditAccess = True
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Both panel routines read the customer's Credit_Limit_Flg. Only "Y" disables the toolbar,
    ''' navigation buttons, bill tab and net-rate box and shows the panel.
    ''' </summary>
    Private Function CreditAccess_PanelVisible()
        Dim strSQL, strXML As String
        Dim WovenServ As New WovenServ.WovenService
        Dim dsDataset As New DataSet
        Try
            strSQL = "select Customer_Id,Customer_Name,Credit_Limit_Flg from ELMEVEX_CUSTOMER_MST "
            strSQL = strSQL & " where Customer_Id = " & Val(TextBoxCustomerName.Tag) & ""
            strXML = WovenServ.ExecuteQuery(strSQL.Trim).OuterXml
            dsDataset = GetDataSet(strXML, "")
            If dsDataset.Tables.Count > 0 Then
                ' If no customer row matches, Rows(0) throws, and the empty handler leaves the
                ' form unchanged.
                If dsDataset.Tables(0).Rows(0).Item("Credit_Limit_Flg") = "Y" Then
                    Call Enable_Disable_Controls(False)
                    tbrGeneral.Enabled = False
                    BtnBackward.Enabled = False
                    BtnForward.Enabled = False
                    TabBill.Enabled = False
                    CheckBoxNetrate.Enabled = False

                    PanelForCreditAccess.Visible = True
                    TextBoxUserPsw.Focus()
                End If
            End If
        Catch exc As Exception
        End Try
    End Function
    ''' <summary>
    ''' False when the flag is not "Y". A missing table or any error also returns False, because
    ''' that is the default value of the Boolean result.
    ''' </summary>
    Private Function CreditAccessSave_PanelVisible() As Boolean
        Dim strSQL, strXML As String
        Dim WovenServ As New WovenServ.WovenService
        Dim dsDataset As New DataSet
        Try
            strSQL = "select Customer_Id,Customer_Name,Credit_Limit_Flg from ELMEVEX_CUSTOMER_MST "
            strSQL = strSQL & " where Customer_Id = " & Val(TextBoxCustomerName.Tag) & ""
            strXML = WovenServ.ExecuteQuery(strSQL.Trim).OuterXml
            dsDataset = GetDataSet(strXML, "")
            If dsDataset.Tables.Count > 0 Then
                If dsDataset.Tables(0).Rows(0).Item("Credit_Limit_Flg") = "Y" Then
                    Call Enable_Disable_Controls(False)
                    PanelSaveUserPassword.Visible = True
                    tbrGeneral.Enabled = False
                    BtnBackward.Enabled = False
                    BtnForward.Enabled = False
                    TabBill.Enabled = False
                    CheckBoxNetrate.Enabled = False
                    TextBoxSaveUserPassword.Focus()
                    Return True
                Else
                    Return False
                End If
            End If
        Catch exc As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Unlike DueAmtCalc, this reads the customer id from TextBoxCustomerCode.Tag. It is called
    ''' again for each use, so every call runs the query anew.
    ''' </summary>
    Private Function LeadDays() As Integer
        Dim Strsql As String
        Dim strxml As String
        Dim rsDataset_SB As DataSet
        Dim WovenServB As New WovenServ.WovenService
        Strsql = "Select Exceed_Days From ELMEVEX_CUSTOMER_MST Where Customer_Id =" & Val(TextBoxCustomerCode.Tag)
        Try
            strxml = WovenServB.ExecuteQuery(Strsql).OuterXml
            rsDataset_SB = GetDataSet(strxml, "")
            If rsDataset_SB Is Nothing Then Exit Function
            If rsDataset_SB.Tables.Count < 1 Then Exit Function
            If rsDataset_SB.Tables(0).Rows.Count = 0 Then Exit Function
            ' Zero, negative or missing lead days all give 0, which makes today the cutoff.
            If rsDataset_SB.Tables(0).Rows(0).Item("Exceed_Days") > 0 Then
                LeadDays = Val(rsDataset_SB.Tables(0).Rows(0).Item("Exceed_Days"))
            Else
                LeadDays = Val(0)
            End If
        Catch exc As Exception
            ' On an error the warning is shown and the function returns 0.
            System.Windows.Forms.MessageBox.Show(exc.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            Exit Function
        End Try
    End Function

End Class
End Namespace
