' Builds a balance sheet for the selected company and date range from the USP_BalanceSheet_Report
' procedure. Print writes it as an HTML page and opens it in a report window, and BtnView_Click
' fills the on-screen GridDetails grid. Rows with a nonzero Credit go to the Liabilities side and
' rows with a nonzero Debit to the Assets side, and each side is numbered by its own counter, so
' the two columns fill independently. Drill-down runs through MainGroupdetail, which fills GrdSub
' from GetSubLedgers_Debit and tags each row "Y"; Callsubgroupdrilldown checks that tag before
' going a level deeper. DrillDownlevel and DrillAccParent record how far the drill-down has gone.
Imports System.Xml
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports ELMEVEX.HoldService

Imports System.Drawing.Printing
Imports AxFPSpreadADO
Imports System.Web.UI
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace ELMEVEX
Partial Public Class BalanceSheetReport
    Inherits System.Windows.Forms.Form

#Region "  Print Balancesheet Trial Balance "
    ''' <summary>
    ''' Builds the HTML balance sheet in memory, writes it to Report.html under the common
    ''' application data folder and opens it in a new frmReports window. A failure inside the Try
    ''' block is shown in a message box and no file is written for that run.
    ''' </summary>
    Function Print()
        Dim doc As New Xml.XmlDocument
        Dim Xstr As String
        Dim Dss As New DataSet
        Dim Ws As New WovenServ.WovenService
        Dim Param() As WovenServ.SqlParameter
        Dim StrCon As String = ""
        Dim StrGetDetails, Company_Name, STRAddress1 As String
        Dim ds As New DataSet
        Dim lngPageLen As Long
        Dim STRAddress As String = ""

        Dim RecStr() As DataRow
        Dim i As Integer
        ' Each side has slots 0 to 1000. Slot n holds the complete HTML table for the n-th group
        ' that has a nonzero amount on that side.
        Dim strLiabCr() As String = New String(1000) {}
        Dim strLiabDr() As String = New String(1000) {}

        Dim TotLiab, TotAss As Double
        Dim TotLiabCnt, TotAssCnt As Integer
        Dim ss As String


        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        ' Each piece of the filter starts with " and " so the pieces can be chained. The company
        ' id and the dates go into the text itself, and the result is sent as @StrCon next to the
        ' typed parameters.
        StrCon = StrCon & " and D.Company_Id=" & gblCompId.ToString
        StrCon = StrCon & " and D.Vdate between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"
        Dim Fromdate As String = DtToYMD(DTPFrom.Value)

        Dim Param0 As New WovenServ.SqlParameter
        Param0.ParameterName = "@StrCon"
        Param0.DbType = WovenServ.DbType.String
        Param0.Value = StrCon

        Dim Param1 As New WovenServ.SqlParameter
        Param1.ParameterName = "@Company_Id"
        Param1.DbType = WovenServ.DbType.Int32
        Param1.Value = gblCompId

        Dim Param2 As New WovenServ.SqlParameter
        Param2.ParameterName = "@FromDate"
        Param2.DbType = WovenServ.DbType.String
        Param2.Value = Fromdate

        Dim Param3 As New WovenServ.SqlParameter
        Param3.ParameterName = "@ToDate"
        Param3.DbType = WovenServ.DbType.String
        Param3.Value = DtToYMD(DTPTo.Value)

        ' Print sends four parameters: @StrCon, @Company_Id, @FromDate and @ToDate. BtnView_Click
        ' calls the same procedure without @StrCon.
        Param = {Param0, Param1, Param2, Param3}

        Xstr = Ws.FillDatasetFromProcedure("USP_BalanceSheet_Report", Param).OuterXml
        doc = New XmlDocument

        ' GetDataSet turns the procedure's XML into a DataSet. A table named "Error" in it means
        ' the call failed, and its first Message is shown before returning.
        Dim ds_report As DataSet = GetDataSet(Xstr, "")

        If ds_report.Tables.Contains("Error") Then
            MsgBox(ds_report.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, "Balance Sheet Report")
            Exit Function
        End If


        Try

            ' The filter compares text, so it removes only rows whose Debit and Credit both read
            ' exactly '0.00'. Without this they would never reach either side, but they would
            ' still be scanned. The rows are collected first and removed afterwards, so no removal
            ' happens while Select is running.
            RecStr = ds_report.Tables(0).Select("Debit='0.00' and Credit='0.00'")

            For i = 0 To RecStr.Length - 1
                ds_report.Tables(0).Rows.Remove(RecStr(i))
            Next

            ss = ""
            TotLiab = 0
            TotLiabCnt = 0
            TotAssCnt = 0
            TotAss = 0
            TotLiabCnt = 0
            TotAssCnt = 0

            ' A row with both a nonzero Credit and a nonzero Debit produces an entry on both
            ' sides. The two entries are placed at whatever slot each side's counter has reached.
            For i = 0 To ds_report.Tables(0).Rows.Count - 1
                'liabilies

                If Val(ds_report.Tables(0).Rows(i)("Credit")) <> 0 Then
                    ' Every credit group gets its own 500-wide table. The first row shows the
                    ' group name and its Credit in bold. The rows added below it depend on which
                    ' group it is.
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TABLE Width=500 >"
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TR >"
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=300 Align=Left style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B>" & ds_report.Tables(0).Rows(i)("Ledger").ToString & "  </B></FONT> </TD>"
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD colspan=2 Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B>" & ds_report.Tables(0).Rows(i)("Credit").ToString & "  </B></FONT> </TD>"
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " </TR>"
                    If ds_report.Tables(0).Rows(i)("Ledger").ToString <> "" Then
                        ' The "Profit and Loss A/c" group gets one extra row, "Opening Balance
                        ' Current Period", carrying the same Credit amount. No sub-ledger lookup
                        ' is made for it.
                        If ds_report.Tables(0).Rows(i)("Ledger").ToString = "Profit and Loss A/c" Then
                            strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TR >"
                            strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=300 Align=Left style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> Opening Balance Current Period </FONT> </TD>"
                            strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=100 Align=Right style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & ds_report.Tables(0).Rows(i)("Credit").ToString & "  </FONT> </TD>"
                            strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=100 Align=Right style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=White> &nbsp </FONT> </TD>"
                            strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " </TR>"
                        Else
                            If ds_report.Tables(0).Rows(i)("Ledger").ToString = "Diff. in Opening Balances" Then
                                ' "Diff. in Opening Balances" shows only its bold header row. The
                                ' jump skips the sub-ledger lookup and goes straight to closing
                                ' the table.
                                GoTo Outcode
                            End If
                            Dim dsSub As DataSet
                            ' This lists each ledger of the group, or of groups directly under it,
                            ' as a plain row with its Credit minus Debit amount. For example,
                            ' Val("1234.5") is formatted as "1234.50". The third cell holds a
                            ' white non-breaking space so the row keeps three columns.
                            dsSub = GetSubLedgers_Credit(ds_report.Tables(0).Rows(i)("Ledger").ToString)
                            For t = 0 To dsSub.Tables(0).Rows.Count - 1
                                strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TR >"
                                strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=300 Align=Left style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & dsSub.Tables(0).Rows(t)("Ledger").ToString & "  </FONT> </TD>"
                                strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=100 Align=Right style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & Format(Val(dsSub.Tables(0).Rows(t)("Amount")), "#0.00") & "  </FONT> </TD>"
                                strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " <TD Width=100 Align=Right style='border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=White> &nbsp </FONT> </TD>"
                                strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " </TR>"
                            Next
                        End If
Outcode:
                    End If
                    strLiabCr(TotLiabCnt) = strLiabCr(TotLiabCnt) & " </Table> "
                    TotLiab = TotLiab + Convert.ToDouble(ds_report.Tables(0).Rows(i)("Credit"))
                    TotLiabCnt = TotLiabCnt + 1
                End If


                ' This mirrors the credit branch for Assets. It uses Debit amounts, the TotAssCnt
                ' counter and GetSubLedgers_Debit, where each sub-ledger amount is Debit minus
                ' Credit.
                If Val(ds_report.Tables(0).Rows(i)("Debit")) <> 0 Then

                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TABLE Width=500 >"
                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TR >"
                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B>" & ds_report.Tables(0).Rows(i)("Ledger").ToString & " </B>  </FONT> </TD>"
                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD colspan=2 Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B>" & ds_report.Tables(0).Rows(i)("Debit").ToString & " </B> </FONT> </TD>"
                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " </TR>"
                    If ds_report.Tables(0).Rows(i)("Ledger").ToString <> "" Then

                        If ds_report.Tables(0).Rows(i)("Ledger").ToString = "Profit and Loss A/c" Then
                            strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TR >"
                            strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> Opening Balance Current Period </FONT> </TD>"
                            strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=100 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & ds_report.Tables(0).Rows(i)("Debit").ToString & "  </FONT> </TD>"
                            strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=100 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=White> &nbsp </FONT> </TD>"
                            strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " </TR>"
                        Else
                            If ds_report.Tables(0).Rows(i)("Ledger").ToString = "Diff. in Opening Balances" Then
                                GoTo Outcode2
                            End If
                            Dim dsSub As DataSet
                            dsSub = GetSubLedgers_Debit(ds_report.Tables(0).Rows(i)("Ledger").ToString)
                            For t = 0 To dsSub.Tables(0).Rows.Count - 1
                                strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TR >"
                                strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & dsSub.Tables(0).Rows(t)("Ledger").ToString & "  </FONT> </TD>"
                                strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=100 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> " & Format(Val(dsSub.Tables(0).Rows(t)("Amount")), "#0.00") & "  </FONT> </TD>"
                                strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " <TD Width=100 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=White> &nbsp </FONT> </TD>"
                                strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " </TR>"
                            Next
                        End If
Outcode2:
                    End If

                    strLiabDr(TotAssCnt) = strLiabDr(TotAssCnt) & " </Table> "
                    TotAss = TotAss + Convert.ToDouble(ds_report.Tables(0).Rows(i)("Debit"))
                    TotAssCnt = TotAssCnt + 1

                End If
            Next


            If strLiabCr.Length < strLiabDr.Length Then
                ss = strLiabCr(0)
            End If
            ' These small tables become the header row ("Liabilities"/"Assets" with "Amount") and
            ' the footer row, which shows TotLiab and TotAss formatted "#0.00".
            Dim strLib_s() As String = New String(1) {}
            Dim strSum() As String = New String(1) {}

            strLib_s(0) = strLib_s(0) & " <TABLE Width=500 >"
            strLib_s(0) = strLib_s(0) & " <TR >"
            strLib_s(0) = strLib_s(0) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B> Liabilities  </B></FONT> </TD>"
            strLib_s(0) = strLib_s(0) & " <TD Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'><Font Face=Verdana size=3 color=Black> <B> Amount </B></FONT> </TD> "
            strLib_s(0) = strLib_s(0) & " </TD></TR></Table>"


            strLib_s(1) = strLib_s(1) & " <TABLE Width=500 >"
            strLib_s(1) = strLib_s(1) & " <TR >"
            strLib_s(1) = strLib_s(1) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black><B> Assets  </B></FONT> </TD>"
            strLib_s(1) = strLib_s(1) & " <TD Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'><Font Face=Verdana size=3 color=Black><B> Amount </B></FONT> </TD> "
            strLib_s(1) = strLib_s(1) & " </TD></TR></Table>"

            strSum(0) = strSum(0) & " <TABLE Width=500 >"
            strSum(0) = strSum(0) & " <TR >"
            strSum(0) = strSum(0) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black> <B> Total  </B></FONT> </TD>"
            strSum(0) = strSum(0) & " <TD Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'><Font Face=Verdana size=3 color=Black> <B> " & TotLiab.ToString("#0.00") & " </B></FONT> </TD> "
            strSum(0) = strSum(0) & " </TD></TR></Table>"


            strSum(1) = strSum(1) & " <TABLE Width=500 >"
            strSum(1) = strSum(1) & " <TR >"
            strSum(1) = strSum(1) & " <TD Width=300 Align=Left style='border-right:none;border-left:none;border-bottom:none;border-top:none'> <Font Face=Verdana size=3 color=Black><B> Total  </B></FONT> </TD>"
            strSum(1) = strSum(1) & " <TD Width=200 Align=Right style='border-right:none;border-left:none;border-bottom:none;border-top:none'><Font Face=Verdana size=3 color=Black><B> " & TotAss.ToString("#0.00") & "  </B></FONT> </TD> "
            strSum(1) = strSum(1) & " </TD></TR></Table>"

            ss = ""
            ' The page title is followed by the company name and address. The address joins six
            ' gblCompDet fields with commas, so an empty field shows as consecutive commas. The
            ' GSTIN line and the period line use the date pickers' displayed text.
            ss = ss & " <Html><Body>"
            ss = ss & " <H1 Width=1000 Align=Center style=background-color:LightGray;><Font Face=Verdana color=Black> <B> Balance Sheet </B></Font> </H1>"
            ss = ss & " <br>"
            ss = ss & " <H2 Width=1000 Align=Center  ><Font Face=Verdana color=Black> <B>" & gblCompDet.Company & "</B></Font> </H2>"
            ss = ss & " <H4 Width=1000 Align=Center  ><Font Face=Verdana color=Black> <B>" & gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.State & "," & gblCompDet.City & "," & gblCompDet.Country & "," & gblCompDet.Pincode & "</B></Font> </H4>"
            ss = ss & " <H4 Width=1000 Align=Center  ><Font Face=Verdana color=Black> GSTIN :  <B> " & gblCompDet.tngst & "</B></Font> </H4>"
            ss = ss & " <br>"
            ss = ss & " <br>"
            ss = ss & " <H3 Width=1000 Align=Center  ><Font Face=Verdana color=Black> <B> Balance Sheet between " & DTPFrom.Text & " and " & DTPTo.Text & " </B></Font> </H3>"
            ss = ss & " <br>"

            ss = ss & "<TABLE border=1 height =5 Width=1000 >"
            ss = ss & "<TR style=background-color:LightBlue; >"
            ss = ss & "<TD Width=500  style='border-left:none;border-top:none'> " & strLib_s(0) & "  </TD>"
            ss = ss & "<TD Width=500 style='border-right:none;border-left:none;border-top:none'> " & strLib_s(1) & "  </TD> </TR> "

            ' Row i puts the i-th liability group beside the i-th asset group. For example, with 3
            ' credit groups and 5 debit groups, rows 0 to 2 have both cells filled and rows 3 and
            ' 4 have an empty left cell. The loop stops adding rows once both slots are Nothing.
            For i = 0 To strLiabCr.Length - 1
                If strLiabCr(i) <> Nothing Or strLiabDr(i) <> Nothing Then
                    ss = ss & "<TR >"
                    ss = ss & "<TD Width=500 style='border-left:none;border-bottom:none;border-top:none'> "
                    ss = ss & strLiabCr(i)
                    ss = ss & "</TD>"
                    ss = ss & "<TD Width=500 style='border-right:none;border-left:none;border-bottom:none;border-top:none'> "
                    ss = ss & strLiabDr(i)
                    ss = ss & "</TD>"
                    ss = ss & "</TR>"
                End If

            Next

            ss = ss & "<TR >"
            ss = ss & "<TD Width=500  style='border-left:none;border-bottom:none'> " & strSum(0) & "  </TD>"
            ss = ss & "<TD Width=500 style='border-right:none;border-left:none;border-bottom:none'> " & strSum(1) & "  </TD> </TR> "
            ss = ss & " </Table></Body></Html>"
            Dim str As String
            str = ss


            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")

            ' FileMode.Create truncates an existing Report.html or creates a new one. The writer
            ' and the stream are both closed before the window reads the file.
            Dim objStmFileStream As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)

            'Creating stream writer object
            Dim bw As New StreamWriter(objStmFileStream)
            'Writing html into the html file
            bw.Write(ss)
            bw.Close()
            objStmFileStream.Close()


            Dim frmReports As New frmReports
            ' The new report window loads the file that was just written. Button1 is hidden after
            ' Show, so the window appears with the button for a moment.
            frmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmReports.Show()
            frmReports.Button1.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.ActiveForm.Text)
        End Try

    End Function

    ''' <summary>
    ''' Returns the ledgers from TempBalanceFinal whose group, or whose parent group, is named
    ''' GrdTxt, skipping rows with zero debit and zero credit. Amount is Debit minus Credit, so
    ''' Debit 500 and Credit 200 give 300. It also writes the group name into LblCommonHdr as a side
    ''' effect.
    ''' </summary>
    Private Function GetSubLedgers_Debit(ByVal GrdTxt As String) As DataSet
        GetSubLedgers_Debit = New DataSet
        Dim StrQuery As String = ""
        Dim RetClause1 As Double = 0
        Dim RetClause2 As Double = 0
        Dim Ws As New WovenServ.WovenService

        LblCommonHdr.Text = GrdTxt.ToString
        ' Single quotes in the group name are doubled so a name such as O'Brien stays inside the
        ' SQL string literal. Under_GrpName is replaced by GroupName when the parent is 'PRIMARY'.
        StrQuery = Ws.ExecuteQuery("Select case When Under_GrpName ='PRIMARY' then GroupName else Under_GrpName End as Under_GrpName,Ledger,(Debit-Credit) as Amount from TempBalanceFinal F lEFT OUTER JOIN V_AccGrpMst AS V ON (V.Group_Id=F.Group_Id) " & _
                                        " WHERE 1=1 and (GroupName ='" & Replace(GrdTxt, "'", "''") & "' or Under_GrpName ='" & Replace(GrdTxt, "'", "''") & "')" & _
                                         " and (Debit<>0 or Credit<>0)").OuterXml
        GetSubLedgers_Debit = GetDataSet(StrQuery, "")
    End Function

    ''' <summary>
    ''' This is the same lookup as GetSubLedgers_Debit, except Amount is Credit minus Debit. Debit
    ''' 500 and Credit 200 therefore give -300 here. Print uses it for the rows under liability
    ''' groups.
    ''' </summary>
    Private Function GetSubLedgers_Credit(ByVal GrdTxt As String) As DataSet
        GetSubLedgers_Credit = New DataSet
        Dim StrQuery As String = ""
        Dim RetClause1 As Double = 0
        Dim RetClause2 As Double = 0
        Dim Ws As New WovenServ.WovenService

        LblCommonHdr.Text = GrdTxt.ToString

        StrQuery = Ws.ExecuteQuery("Select case When Under_GrpName ='PRIMARY' then GroupName else Under_GrpName End as Under_GrpName,Ledger,(Credit-Debit) as Amount from TempBalanceFinal F lEFT OUTER JOIN V_AccGrpMst AS V ON (V.Group_Id=F.Group_Id) " & _
                                         " WHERE 1=1 and (GroupName ='" & Replace(GrdTxt, "'", "''") & "' or Under_GrpName ='" & Replace(GrdTxt, "'", "''") & "')" & _
                                         " and (Debit<>0 or Credit<>0)").OuterXml
        GetSubLedgers_Credit = GetDataSet(StrQuery, "")
    End Function

    Private Sub BalanceSheetReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Only the Minimized and Normal states change the border style. A maximized window keeps
    ''' whatever style it had.
    ''' </summary>
    Private Sub BalanceSheetReport_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    ''' <summary>The screen keeps no company address (its print reads gblCompDet), so activation has nothing to renew.</summary>
    Private Sub BalanceSheetReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Returns the latest transaction date in trialMst as dd/mm/yyyy text, using SQL Server convert
    ''' style 103. Rows dated 1900-01-01 are left out of the maximum. The default of today's date is
    ''' kept when the query fails, because the exception is swallowed, and also when no table or row
    ''' comes back.
    ''' </summary>
    Private Function Get_EndDate() As String
        Dim Ws As New WovenServ.WovenService
        Dim StrQuery As String = ""
        Get_EndDate = Date.Now.ToString("dd/MM/yyyy")
        Dim DSMAX As DataSet
        Try
            StrQuery = "Select convert(varchar(10),max(trans_Date),103) as Dtt from trialMst where Trans_Date not in ('1900-01-01 00:00:00.000')"
            Dim Xstr As String = Ws.ExecuteQuery(StrQuery.ToString).OuterXml
            DSMAX = GetDataSet(Xstr, "")
            If DSMAX.Tables.Count <> 0 Then
                ' When trialMst has no qualifying rows, MAX still returns one row holding NULL.
                ' Its ToString then gives an empty string rather than the default date.
                If DSMAX.Tables(0).Rows.Count <> 0 Then
                    Get_EndDate = DSMAX.Tables(0).Rows(0).Item("Dtt").ToString
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub GrdSub_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        Callsubgroupdrilldown()
    End Sub

    ''' <summary>
    ''' When the profit and loss panel is open, the drill-down goes to PandL_Second_DblClick with
    ''' levels raised from the labels. For example, "3" and "2" become "8" and "3". Otherwise it
    ''' acts on the active GrdSub row.
    ''' </summary>
    Private Sub Callsubgroupdrilldown()
        Dim vGroupId As Object
        If PnlPandL.Visible = True Then

            PandL_Second_DblClick((Val(lblTrimLevel.Text) + 5).ToString, (Val(lblAccLevel.Text) + 1).ToString)
        Else

            ' The ledger name is read first, then the cursor moves to the debit cell. The "Y" tag
            ' there is set by MainGroupdetail, so only rows it filled can be drilled.
            GrdSub.Col = COLLedger
            GrdSub.Row = GrdSub.ActiveRow
            vGroupId = GrdSub.Text
            GrdSub.Col = COLDebit
            GrdSub.Row = GrdSub.ActiveRow
            If GrdSub.CellTag = "Y" Then
                ' "Closing Stock" opens the stock detail instead of listing sub-ledgers. Every
                ' other tagged row is listed in place, and the drill-down moves to level 2.
                If vGroupId = "Closing Stock" Then

                    OpeningstockDtl()
                Else


                    SubGroup_DblClick()
                    DrillDownlevel = 2
                End If

            End If
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Drills from the balance sheet grid: the group in the active Liabilities or Assets cell
    ''' becomes DrillAccParent and its ledgers are listed at level 1.
    ''' </summary>
    Private Sub Main_DblClick_New()
        ' Only the name columns start a drill-down. Double-clicking an amount column does nothing,
        ' and so does a blank cell where one side is shorter than the other.
        If GridDetails.ActiveCol = COLLiabilities Or GridDetails.ActiveCol = COLAssets Then
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = GridDetails.ActiveCol
            If Trim(GridDetails.Text) <> "" Then
                DrillAccParent = Trim(GridDetails.Text)
                DrillDownlevel = 1
                MainGroupdetail(DrillAccParent)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists in GrdSub the ledgers of group GrdTxt and of the groups directly under it (the
    ''' GetSubLedgers_Debit lookup), debit balances in column 2 and credit balances in column 3,
    ''' and shows the detail panel. When the group has no ledgers the grid is left as it is. The
    ''' "Y" tag in column 2 lets Callsubgroupdrilldown go one level deeper.
    ''' </summary>
    Private Sub MainGroupdetail(ByVal GrdTxt As String)
        Dim ds As DataSet = GetSubLedgers_Debit(GrdTxt)
        Dim Amt, TotDr, TotCr As Double
        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' Setting MaxRows to 0 first clears the cells of the previous listing before the grid is
        ' resized to the new row count.
        GrdSub.MaxRows = 0
        GrdSub.MaxRows = ds.Tables(0).Rows.Count
        For idx As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Amt = Val(ds.Tables(0).Rows(idx).Item("Amount"))
            GrdSub.Row = idx + 1
            GrdSub.Col = COLLedger
            GrdSub.Text = ds.Tables(0).Rows(idx).Item("Ledger").ToString
            GrdSub.Col = COLDebit
            GrdSub.CellTag = "Y"
            ' Zero or positive amounts go to the debit column. Negative ones go to the credit
            ' column with the sign flipped, so Amount -250 shows 250.00 as credit and adds 250 to
            ' TotCr. The unused column in each row stays blank.
            If Amt >= 0 Then GrdSub.Text = Amt.ToString("0.00") : TotDr += Amt
            GrdSub.Col = COLCredit
            If Amt < 0 Then GrdSub.Text = (-Amt).ToString("0.00") : TotCr -= Amt
        Next
        TxtDebitGroup.Text = TotDr.ToString("0.00")
        TxtCreditGroup.Text = TotCr.ToString("0.00")
        PnlDtl.Visible = True
        PnlDtl.BringToFront()
        ' The first cell is made active and the grid gets focus. A double-click or a key press
        ' then acts on the new listing.
        GrdSub.SetActiveCell(1, 1)
        GrdSub.Focus()
    End Sub

    ''' <summary>
    ''' Level 2: lists the ledgers under the GrdSub row picked, in the same grid.
    ''' </summary>
    Private Sub SubGroup_DblClick()
        ' The active row's ledger name becomes the group for the next listing. If it has nothing
        ' under it, MainGroupdetail exits early and the current listing stays.
        GrdSub.Row = GrdSub.ActiveRow
        GrdSub.Col = COLLedger
        MainGroupdetail(Trim(GrdSub.Text))
    End Sub

    ''' <summary>
    ''' The company name and id come from the global company details. Only the To date is preset;
    ''' the From date keeps its designer value.
    ''' </summary>
    Private Sub BalanceSheetReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompId)
        DTPTo.Value = gDate
    End Sub

    ''' <summary>
    ''' Lists the groups of USP_BalanceSheet_Report in GridDetails: credit balances under Liabilities, debit
    ''' balances under Assets, each side from row 1, with the side totals below the grid.
    ''' </summary>
    Private Sub BtnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView.Click
        ' The range is checked before any call. A From date later than the To date stops here and
        ' puts focus back on the From picker.
        If DTPFrom.Value > DTPTo.Value Then
            MessageBox.Show("From Date Should not be greater than To Date", Me.Text, MessageBoxButtons.OK)
            DTPFrom.Focus()
            Exit Sub
        End If
        Dim Ws As New WovenServ.WovenService
        Dim Param(2) As WovenServ.SqlParameter
        Dim Names() As String = {"@Company_Id", "@FromDate", "@ToDate"}
        Dim Values() As Object = {gblCompId, DtToYMD(DTPFrom.Value), DtToYMD(DTPTo.Value)}
        For i As Integer = 0 To 2
            Param(i) = New WovenServ.SqlParameter
            Param(i).ParameterName = Names(i)
            ' The first parameter, the company id, is sent as Int32. The two dates are sent as
            ' strings produced by DtToYMD.
            Param(i).DbType = IIf(i = 0, WovenServ.DbType.Int32, WovenServ.DbType.String)
            Param(i).Value = Values(i)
        Next
        Dim ds As DataSet = GetDataSet(Ws.FillDatasetFromProcedure("USP_BalanceSheet_Report", Param).OuterXml, "")
        Dim LiaRow, AssRow As Integer
        Dim TotLia, TotAss As Double
        ' The grid is cleared and then grown row by row. It ends with as many rows as the longer
        ' side; for example, 2 liability groups and 3 asset groups give 3 rows, and row 3 has a
        ' blank Liabilities cell.
        GridDetails.MaxRows = 0
        GridDetails.MaxCols = COLAsset_Amt
        If ds.Tables.Count <> 0 Then
            For Each Dr As DataRow In ds.Tables(0).Rows
                ' Each side uses its own row counter and adds up its amounts with Val, so text
                ' that is not a number counts as 0. A row with both amounts nonzero appears on
                ' both sides.
                If Val(Dr("Credit")) <> 0 Then
                    LiaRow += 1 : TotLia += Val(Dr("Credit"))
                    If GridDetails.MaxRows < LiaRow Then GridDetails.MaxRows = LiaRow
                    GridDetails.SetText(COLLiabilities, LiaRow, Dr("Ledger").ToString)
                    GridDetails.SetText(COLLia_Amt, LiaRow, Dr("Credit").ToString)
                End If
                If Val(Dr("Debit")) <> 0 Then
                    AssRow += 1 : TotAss += Val(Dr("Debit"))
                    If GridDetails.MaxRows < AssRow Then GridDetails.MaxRows = AssRow
                    GridDetails.SetText(COLAssets, AssRow, Dr("Ledger").ToString)
                    GridDetails.SetText(COLAsset_Amt, AssRow, Dr("Debit").ToString)
                End If
            Next
        End If
        ' With no table returned, both totals stay at 0 and show as 0.00.
        TxtLiaAmt.Text = TotLia.ToString("0.00")
        txtAssetAmt.Text = TotAss.ToString("0.00")
    End Sub
End Class
End Namespace
