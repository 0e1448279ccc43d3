' Fills a stock ledger panel on the balance sheet form with opening-stock figures, and handles
' keyboard and click events for the company lookup and the grid drill-downs. OpeningstockDtl
' builds a SQL string and sends it through WovenService.ExecuteQuery. It turns the returned XML
' into a DataSet with GetDataSet, then writes header rows, one grid row per result row and running
' totals into text boxes before showing PnlLedgerStock. IntegrateAccountswithInventry decides
' which query and layout are used. The queries take their company from txtCompany.Tag, which
' Company_Help sets and txtCompany_KeyUp clears, and CloseButton3_Click hides the panel again.
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Web.Services
Imports ELMEVEX.WovenServ
Imports System.Data.OleDb


Namespace ELMEVEX
Partial Public Class BalanceSheetReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills GridLedgerStock and the total boxes from one of two queries. When
    ''' IntegrateAccountswithInventry is "Y", it lists products with quantity, rate and value up to
    ''' DTPTo. Otherwise it lists parties with opening and closing debit and credit between DTPFrom
    ''' and DTPTo. Both layouts use rows 1 and 2 as headers, so data rows start at row 3.
    ''' </summary>
    Private Sub OpeningstockDtl()

        Dim MySql As String = ""
        Dim MyDs As New DataSet
        Dim serverMessage As String = ""
        ' Running totals. In the product layout, OBal sums value and Ostock sums quantity, and
        ' Ovalue is then their ratio. In the party layout, Obal1, Ostock1, OBal and Ovalue1 hold
        ' the sums of opening debit, opening credit, closing debit and closing credit.
        Dim OBal As Double = 0
        Dim Ostock As Double = 0
        Dim Ovalue As Double = 0
        Dim Obal1 As Double = 0

        Dim Ostock1 As Double = 0

        Dim Ovalue1 As Double = 0

        Dim ws As New WovenService
        Dim sSql As String = ""


        If IntegrateAccountswithInventry = "Y" Then

            ' An exception ends the fill with a message. Anything written to the grid or totals
            ' before that point stays on screen.
            Try


                ' Qty is debit quantity minus credit quantity, and Rate is total debit over total
                ' debit quantity. NULLIF turns a zero divisor into NULL and ISNULL turns that into
                ' 0, so a product with no debit quantity shows rate and value 0. Example: Dqty 50,
                ' CQty 20 and Debit 1000 give Qty 30, Rate 20 and Credit 600. Val of an empty
                ' company tag gives 0. Style 112 renders Vdate as yyyymmdd text, so the date test
                ' is a string comparison against the DtToYMD result.
                sSql = " Select '' as VType,Product_Details_Description as AcName,'' as AcParent,0 as Debit,ISNULL(Sum(Dqty)-Sum(CQty),0) as Qty," & _
                       "ISNULL((sum(Debit)/nullif(sum(dQty),0)),0) as Rate, " & _
                       " ISNULL((Sum(Dqty)-Sum(CQty)) * (sum(Debit)/nullif(sum(dQty),0)),0) as Credit from GetOpenBal O,elmevex_Product_Details_Mst PDM " & _
                       " Where  Product_Details_Id=Product_Id and Company_Id='" & Val(txtCompany.Tag) & "' and convert(varchar(10),Vdate,112) " & _
                       "<= '" & DtToYMD(DTPTo.Value) & "' Group by Product_Details_Description "

                ' The service returns an XML node, and its OuterXml text goes to GetDataSet, which
                ' builds the DataSet read below.
                serverMessage = ws.ExecuteQuery(sSql.ToString).OuterXml
                MyDs = GetDataSet(serverMessage, "")

                ' If the service returns no table, nothing changes and the panel is not shown. If
                ' it returns a table with no rows, the grid is emptied and the header and fill are
                ' skipped, but the totals are still written as 0.00 and the panel is shown.
                If MyDs.Tables.Count <> 0 Then
                    ' Setting MaxRows to 0 first drops any rows left from a previous fill before
                    ' the new size is set.
                    GridLedgerStock.MaxRows = 0
                    If MyDs.Tables(0).Rows.Count <> 0 Then
                        ' var starts as the number of header rows. MaxRows becomes data rows plus
                        ' 2, so 5 products give 7 rows, and row var + 1 is the first data row.
                        Dim var As Integer = 0
                        var = 2
                        GridLedgerStock.MaxRows = (MyDs.Tables(0).Rows.Count) + var
                        GridLedgerStock.set_ColWidth(1, 53)
                        GridLedgerStock.set_ColWidth(2, 22)
                        GridLedgerStock.set_ColWidth(3, 22)
                        GridLedgerStock.set_ColWidth(4, 22)

                        GridLedgerStock.Row = 1
                        GridLedgerStock.Col = 1
                        GridLedgerStock.BackColor = Color.White
                        GridLedgerStock.Row = 1
                        GridLedgerStock.Col = 2
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                        GridLedgerStock.BackColor = Color.FromArgb(77, 134, 156)
                        GridLedgerStock.ForeColor = Color.White
                        GridLedgerStock.Text = "OPENING BALANCE"

                        ' The title spans three columns from column 2 on row 1, so it sits over
                        ' Quantity, Rate and Value.
                        GridLedgerStock.AddCellSpan(2, 1, 3, 1)

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 1
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Particulars"
                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 2
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Quantity"

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 3
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Rate"

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 4
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Value"

                        ' Column 5 is hidden because this layout fills only four columns.
                        GridLedgerStock.Col = 5
                        GridLedgerStock.ColHidden = True


                        ' This layout has only three totals, so the closing credit box is hidden.
                        TxtClosingCredit.Visible = False

                        For Each Mydr As DataRow In MyDs.Tables(0).Rows

                            ' Each field is written by setting Row and Col and then Text, because
                            ' the spread control writes to its current cell.
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 1
                            GridLedgerStock.Text = Mydr.Item("AcName").ToString
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 2
                            GridLedgerStock.Text = Mydr.Item("Qty").ToString
                            ' Val reads the text form of each value, so a blank or non-numeric
                            ' value adds 0 to the total.
                            Ostock += Val(Mydr.Item("Qty").ToString)
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 3
                            GridLedgerStock.Text = Mydr.Item("Rate").ToString
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 4
                            GridLedgerStock.Text = Mydr.Item("Credit").ToString
                            OBal += Val(Mydr.Item("Credit").ToString)

                            var = var + 1
                        Next

                    End If
                    ' The rate box holds the average rate, total value over total quantity.
                    If Ostock <> 0 Then Ovalue = OBal / Ostock Else Ovalue = 0
                    ' The format #,##0.00 adds thousands separators and two decimals, so 1400
                    ' becomes 1,400.00. In this layout the opening credit box gets the average
                    ' rate, the opening debit box the total quantity and the closing debit box the
                    ' total value. Example: products of 10 at value 500 and 30 at value 900 give
                    ' 40.00, 1,400.00 and a rate of 35.00.
                    TxtOpeningCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(Ovalue)))
                    TxtOpeningDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(Ostock)))
                    TxtClosingDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(OBal)))


                    ' BringToFront keeps the panel above the other controls on the form.
                    PnlLedgerStock.Visible = True
                    PnlLedgerStock.BringToFront()

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        Else
            Try


                ' GetOpenBalInv is called twice with the same dates and company. The first select
                ' keeps only OPENING STOCK rows in the opening columns, and the second keeps only
                ' Closing Stock rows in the closing columns; each pads the other pair with 0. The
                ' outer GROUP BY sums the UNION ALL result, so each party and account appears once
                ' with both pairs. For example, an opening row of 100/0 and a closing row of 0/40
                ' merge into 100, 0, 0, 40.
                sSql = "SELECT " & _
                            " Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,SUM(DebitOpening) AS DebitOpening," & _
                            " SUM(CreditOpening) AS CreditOpening, SUM(DebitClosing) AS DebitClosing, SUM(CreditClosing) AS CreditClosing" & _
                            " FROM (" & _
                            "(select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,Debit as DebitOpening,Credit as  CreditOpening,0 as DebitClosing," & _
                            " 0 as CreditClosing  from GetOpenBalInv  ('" & DtToYMD(DTPFrom.Value) & "','" & DtToYMD(DTPTo.Value) & "','" & Val(txtCompany.Tag) & "')  WHERE VType='OPENING STOCK')" & _
                            " UNION ALL " & _
                            "(select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,0 as DebitOpening,0 as  CreditOpening,Debit as DebitClosing," & _
                            " Credit as CreditClosing from GetOpenBalInv  ('" & DtToYMD(DTPFrom.Value) & "','" & DtToYMD(DTPTo.Value) & "','" & Val(txtCompany.Tag) & "')  WHERE VType='Closing Stock' " & _
                            " )) AS D GROUP BY Customer_Name,Customer_Id,AcName,AcLevel,Group_Id"

                serverMessage = ws.ExecuteQuery(sSql.ToString).OuterXml
                MyDs = GetDataSet(serverMessage, "")

                If MyDs.Tables.Count <> 0 Then
                    GridLedgerStock.MaxRows = 0
                    If MyDs.Tables(0).Rows.Count <> 0 Then

                        ' The party layout follows the same pattern: two header rows and one row
                        ' per party.
                        Dim var As Integer = 0
                        var = 2
                        GridLedgerStock.MaxRows = (MyDs.Tables(0).Rows.Count) + var
                        GridLedgerStock.Row = 1
                        GridLedgerStock.Col = 1
                        GridLedgerStock.BackColor = Color.White
                        GridLedgerStock.Row = 1
                        GridLedgerStock.Col = 2
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(77, 134, 156)
                        GridLedgerStock.ForeColor = Color.White
                        GridLedgerStock.Text = "OPENING BALANCE"
                        ' Row 1 carries two titles, each spanning two columns: columns 2 and 3 for
                        ' opening, and 4 and 5 for closing.
                        GridLedgerStock.AddCellSpan(2, 1, 2, 1)
                        GridLedgerStock.Row = 1
                        GridLedgerStock.Col = 4
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(77, 134, 156)
                        GridLedgerStock.ForeColor = Color.White
                        GridLedgerStock.Text = "CLOSING BALANCE"
                        GridLedgerStock.AddCellSpan(4, 1, 2, 1)


                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 1
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Particulars"
                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 2
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Debit"

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 3
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Credit"

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 4
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Debit"

                        GridLedgerStock.Row = 2
                        GridLedgerStock.Col = 5
                        GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                        GridLedgerStock.BackColor = Color.FromArgb(220, 227, 237)
                        GridLedgerStock.Text = "Credit"


                        For Each Mydr As DataRow In MyDs.Tables(0).Rows

                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 1
                            GridLedgerStock.Text = Mydr.Item("Customer_Name").ToString
                            ' The party id is kept in the name cell's CellTag, apart from the
                            ' displayed name.
                            GridLedgerStock.CellTag = Mydr.Item("Customer_Id").ToString
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 2
                            GridLedgerStock.Text = Mydr.Item("DebitOpening").ToString
                            Obal1 += Val(Mydr.Item("DebitOpening").ToString)
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 3
                            GridLedgerStock.Text = Mydr.Item("CreditOpening").ToString
                            Ostock1 += Val(Mydr.Item("CreditOpening").ToString)
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 4
                            GridLedgerStock.Text = Mydr.Item("DebitClosing").ToString
                            OBal += Val(Mydr.Item("DebitClosing").ToString)
                            GridLedgerStock.Row = (var) + 1
                            GridLedgerStock.Col = 5
                            GridLedgerStock.Text = Mydr.Item("CreditClosing").ToString
                            Ovalue1 += Val(Mydr.Item("CreditClosing").ToString)

                            var = var + 1
                        Next


                    End If
                    ' The four boxes get the column sums: opening credit, opening debit, closing
                    ' credit and closing debit.
                    TxtOpeningCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(Ostock1)))
                    TxtOpeningDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(Obal1)))
                    TxtClosingCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(Ovalue1)))
                    TxtClosingDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(OBal)))

                    PnlLedgerStock.Visible = True
                    PnlLedgerStock.BringToFront()

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes a made-up Enter key to the company box handler, so clicking the label opens the same
    ''' company lookup.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As New KeyEventArgs(Keys.Enter)
        txtCompany_KeyDown(sender, k)
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Clearing the tag when the box is emptied stops an earlier company id from being used.
        ' Val of the empty tag then gives 0 in the queries.
        If txtCompany.Text = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the company search with the typed text and an extra condition string for active
    ''' companies. The name and id are copied only when the search reports Ret as True. The id goes
    ''' into txtCompany.Tag, which OpeningstockDtl reads through Val.
    ''' </summary>
    Private Sub Company_Help()
        Dim Str As String = ""
        Dim CT As New clsGblSearch
        Dim Aco As New clsGblSearch.ELMEVEX_CompanyType
        Try
            Str = " And CM.Active ='Y'"
            Aco = CT.ELMEVEX_CompanylogHelp(Trim(txtCompany.Text), Str)
            If Aco.Ret = True Then
                txtCompany.Text = Trim(Aco.Company_Name)
                txtCompany.Tag = Val(Aco.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TxtDebitGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent)
        ' Enter in the details grid runs Main_DblClick_New, and other keys do nothing.
        If e.keyCode = Keys.Enter Then
            Main_DblClick_New()
        End If

    End Sub

    Private Sub PnlPandL_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub GridDetails_MouseMoveEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent)


    End Sub


    Private Sub GrdSub_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent)
        ' Enter in GrdSub runs Callsubgroupdrilldown, and other keys do nothing.
        If e.keyCode = Keys.Enter Then
            Callsubgroupdrilldown()
        End If
    End Sub

    Private Sub GrdSub_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub LblCommonHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseButton3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only hides the panel. The grid and totals stay as they are until the next
        ' OpeningstockDtl call that gets a table resets the grid.
        PnlLedgerStock.Visible = False
    End Sub

    Private Sub GridLedgerStock_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridStock_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub DataGridStock_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridStock_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent)
        ' Enter in the stock grid calls PandL_Main_DblClick with the fixed string arguments "10"
        ' and "3".
        If e.keyCode = Keys.Enter Then
            PandL_Main_DblClick("10", "3")
        End If
    End Sub

    Private Sub PnlDtl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub PnlLedgerStock_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


End Class
End Namespace
