' Drill-down handlers for a profit-and-loss style report inside the balance sheet form. Each
' double-click handler reads the selected cell of a grid, builds a SQL string, runs it through
' WovenService.ExecuteQuery, and turns the returned XML into a DataSet with GetDataSet. The rows
' then fill either GrdSub inside PnlDtl or GridLedgerStock inside PnlLedgerStock, with running
' totals written to text boxes. The handlers set DrillDownlevel to 2 after a drill, and the Escape
' handler reads it together with panel visibility to step back one level at a time, ending by
' closing the form.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports System.math
Namespace ELMEVEX
Partial Public Class BalanceSheetReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Top-level grid; the Escape handler returns focus to its first cell when the outermost detail
    ''' panel is closed.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    ''' <summary>
    ''' Summary grid read by PandL_Main_DblClick: columns 1 and 3 hold group names as text, and the
    ''' account code sits in the CellTag of the column to the right of each (2 and 4).
    ''' </summary>
    Friend WithEvents DataGridStock As AxFPSpreadADO.AxfpSpread
    ''' <summary>
    ''' Sub-ledger grid shown in PnlDtl; the COLLedger cell shows a name and its CellTag carries the
    ''' AcParent code used for the next drill.
    ''' </summary>
    Friend WithEvents GrdSub As AxFPSpreadADO.AxfpSpread
    ''' <summary>
    ''' Credit total for the second-level drill made by PandL_Second_DblClick.
    ''' </summary>
    Private WithEvents txtCredit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Debit total for the second-level drill made by PandL_Second_DblClick.
    ''' </summary>
    Private WithEvents txtDebit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Header above GrdSub, set to the ledger name that Get_AccLedgerName returns for the drilled
    ''' account code.
    ''' </summary>
    Private WithEvents LblCommonHdr As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the AccLevel text of the last first-level drill that returned rows.
    ''' </summary>
    Private WithEvents lblAccLevel As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the TrimLevel text of the last first-level drill that returned rows.
    ''' </summary>
    Private WithEvents lblTrimLevel As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the account code of the last first-level drill that returned rows.
    ''' </summary>
    Private WithEvents lblAccCode As System.Windows.Forms.Label
    ''' <summary>
    ''' Its Tag, passed through Val, is the company id sent to GetOpenBalInv; a non-numeric or empty
    ''' Tag becomes 0.
    ''' </summary>
    Private WithEvents txtCompany As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Caption of the stock panel, set to the proper-cased VType ("Opening Stock" or "Closing
    ''' Stock").
    ''' </summary>
    Private WithEvents LblLedgerStockHdr As System.Windows.Forms.Label
    ''' <summary>
    ''' Stock detail grid in PnlLedgerStock; it has two header rows, and its column layout depends
    ''' on IntegrateAccountswithInventry.
    ''' </summary>
    Friend WithEvents GridLedgerStock As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Handles a double-click on DataGridStock. Only columns 1 and 3 act; the cell text becomes
    ''' VType, and the account code comes from the CellTag of the next column. VType picks one of
    ''' three paths: the six income or expense groups fill GrdSub, while Opening Stock and Closing
    ''' Stock fill GridLedgerStock. Any other VType runs no query, so rsBal stays an empty DataSet
    ''' with no tables and nothing is shown. TrimLevel is spliced into SQL as a character count, so
    ''' it must be numeric text.
    ''' </summary>
    Private Sub PandL_Main_DblClick(ByVal TrimLevel As String, ByVal AccLevel As String)
        Dim VType As String
        Dim AcCode As String
        Dim rsBal As New DataSet
        Dim msXML As String
        Dim OpeningBalDr As Double
        Dim OpeningBalCr As Double
        Dim TotCrAmt As Double
        Dim TotDrAmt As Double
        Dim OpeningBalDrVal As Double
        Dim OpeningBalCrVal As Double
        Dim TotCrAmtVal As Double
        Dim TotDrAmtVal As Double
        ' DtToYMD output is passed to GetOpenBalInv as the period bounds in the non-integrated
        ' stock queries.
        Dim Fromdate As String = DtToYMD(DTPFrom.Value)
        Dim Todate As String = DtToYMD(DTPTo.Value)
        Dim Ws As New WovenServ.WovenService

        Dim SsQuery As String
        Dim Row, NewRow As Integer
        Dim tRows As DataRow
        ' A click in any other column does nothing.
        If (DataGridStock.ActiveCol = 1 Or DataGridStock.ActiveCol = 3) Then

            DataGridStock.Row = DataGridStock.ActiveRow
            DataGridStock.Col = DataGridStock.ActiveCol
            VType = DataGridStock.Text
            ' Proper-casing makes the literal comparisons below independent of the grid's casing,
            ' e.g. "SALES ACCOUNTS" or "sales accounts" both become "Sales Accounts".
            VType = StrConv(VType, vbProperCase)
            ' Column 1 pairs with the code in column 2, and column 3 with the code in column 4.
            If DataGridStock.ActiveCol = 1 Then
                DataGridStock.Row = DataGridStock.ActiveRow
                DataGridStock.Col = 2
                AcCode = DataGridStock.CellTag
            Else
                DataGridStock.Row = DataGridStock.ActiveRow
                DataGridStock.Col = 4
                AcCode = DataGridStock.CellTag
            End If

            ' An empty cell, such as a blank row, runs no query.
            If VType <> "" Then
                ' The six income and expense groups are read from TempProfitFinal and grouped per
                ' child account and Ledger.
                If VType = "Sales Accounts" OrElse VType = "Purchase Accounts" OrElse VType = "Indirect Expenses" OrElse VType = "Indirect Incomes" OrElse VType = "Direct Incomes" OrElse VType = "Direct Expenses" Then
                    If VType = "Sales Accounts" Then
                        ' Children of AcCode are accounts whose AcParent starts with AcCode over
                        ' TrimLevel characters; TempProfitFinal rows match a child when their
                        ' AcParent cut to TrimLevel+5 characters equals it. Example: TrimLevel "5"
                        ' gives left(AcParent,5) = code and a join on left(DC.AcParent,10). Val
                        ' turns a non-numeric TrimLevel into 0, so the join length becomes 5.
                        SsQuery = " Select Ledger,B.AcCode,B.AcName,B.AcParent,Sum(Debit) as Debit,Sum(Credit) as Credit from TempProfitFinal  DC  inner join (Select AcCode,AcName,AcParent from elmevex_Acc_Grp_Led  where left(AcParent," & TrimLevel & ") in ('" & AcCode & "'))  as B on (B.AcParent=left(DC.AcParent," & (Val(TrimLevel) + 5).ToString & "))  Group by B.AcCode,B.AcName,B.AcParent,Ledger "
                    ElseIf VType = "Purchase Accounts" Then
                        SsQuery = " Select Ledger,B.AcCode,B.AcName,B.AcParent,Sum(Debit) as Debit,Sum(Credit) as Credit from TempProfitFinal  DC  inner join (Select AcCode,AcName,AcParent from elmevex_Acc_Grp_Led  where left(AcParent," & TrimLevel & ") in ('" & AcCode & "'))  as B on (B.AcParent=left(DC.AcParent," & (Val(TrimLevel) + 5).ToString & "))  Group by B.AcCode,B.AcName,B.AcParent,Ledger "
                    Else
                        SsQuery = " Select Ledger,B.AcCode,B.AcName,B.AcParent,Sum(Debit) as Debit,Sum(Credit) as Credit from TempProfitFinal  DC  inner join (Select AcCode,AcName,AcParent from elmevex_Acc_Grp_Led  where left(AcParent," & TrimLevel & ") in ('" & AcCode & "'))  as B on (B.AcParent=left(DC.AcParent," & (Val(TrimLevel) + 5).ToString & "))  Group by B.AcCode,B.AcName,B.AcParent,Ledger "
                    End If
                    msXML = Ws.ExecuteQuery("Select VType,Ledger,Debit,Credit from TempProfitFinal F WHERE 1=1 and  VType='" & VType & "' and (Debit<>0 or Credit<>0)").OuterXml
                    ' Only the result of SsQuery is parsed into rsBal.
                    msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml
                    rsBal = GetDataSet(msXML, "")
                ElseIf VType = "Opening Stock" Then
                    ' With inventory integrated, stock is valued per product from GetOpenBal;
                    ' otherwise opening and closing amounts come per party from GetOpenBalInv.
                    If IntegrateAccountswithInventry = "Y" Then
                        ' Opening value is net quantity times average inward rate: (sum Dqty − sum
                        ' CQty) × (sum Debit / sum dQty). Example: Dqty 10, CQty 4, Debit 500
                        ' gives rate 50, Qty 6 and Debit 300. nullif turns a zero inward quantity
                        ' into NULL instead of a division error, and ISNULL then yields 0. Only
                        ' vouchers strictly before the From date count. Style 112 is yyyymmdd, and
                        ' the comparison is on strings.
                        SsQuery = " Select '' as VType,Product_Details_Description as AcName,'' as AcParent,ISNULL((Sum(Dqty)-Sum(CQty)) * (sum(Debit)/nullif(sum(dQty),0)),0) as Debit,0 as Credit,ISNULL(Sum(Dqty)-Sum(CQty),0) as Qty,ISNULL((sum(Debit)/nullif(sum(dQty),0)),0) as Rate from GetOpenBal O,elmevex_Product_Details_Mst PDM Where  Product_Details_Id=Product_Id and Company_Id=" & gblCompId.ToString & " and convert(varchar(10),Vdate,112) < '" & DtToYMD(DTPFrom.Value) & "' Group by Product_Details_Description "
                        msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml
                    Else
                        ' Opening rows fill the two Opening columns and closing rows the two
                        ' Closing columns, each with zeros in the other pair. The UNION ALL plus
                        ' GROUP BY then folds them into one row per customer carrying all four
                        ' amounts.
                        SsQuery = "SELECT  Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,SUM(DebitOpening) AS DebitOpening, SUM(CreditOpening) AS CreditOpening, SUM(DebitClosing) AS DebitClosing, SUM(CreditClosing) AS CreditClosing FROM ((select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,Debit as DebitOpening,Credit as  CreditOpening,0 as DebitClosing, 0 as CreditClosing  from GetOpenBalInv  ('" & Fromdate & "','" & Todate & "','" & CStr(Val(txtCompany.Tag)) & "')  WHERE VType='OPENING STOCK') UNION ALL (select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,0 as DebitOpening,0 as  CreditOpening,Debit as DebitClosing, Credit as CreditClosing from GetOpenBalInv  ('" & Fromdate & "','" & Todate & "','" & CStr(Val(txtCompany.Tag)) & "') WHERE VType='Closing Stock'  )) AS D GROUP BY Customer_Name,Customer_Id,AcName,AcLevel,Group_Id"
                        msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml

                    End If
                    rsBal = GetDataSet(msXML, "")
                ElseIf VType = "Closing Stock" Then
                    If IntegrateAccountswithInventry = "Y" Then
                        ' Closing value uses the same formula over vouchers up to and including
                        ' the To date, but is placed in the Credit column with Debit 0, which the
                        ' display loop reads for Closing Stock.
                        SsQuery = " Select '' as VType,Product_Details_Description as AcName,'' as AcParent,0 as Debit,ISNULL((Sum(Dqty)-Sum(CQty)) * (sum(Debit)/nullif(sum(dQty),0)),0) as Credit,ISNULL(Sum(Dqty)-Sum(CQty),0) as Qty,ISNULL((sum(Debit)/nullif(sum(dQty),0)),0) as Rate  from GetOpenBal O,elmevex_Product_Details_Mst PDM Where  Product_Details_Id=Product_Id and Company_Id=" & gblCompId.ToString & " and convert(varchar(10),Vdate,112) <= '" & DtToYMD(DTPTo.Value) & "' Group by Product_Details_Description "
                        msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml
                    Else
                        SsQuery = "SELECT  Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,SUM(DebitOpening) AS DebitOpening, SUM(CreditOpening) AS CreditOpening, SUM(DebitClosing) AS DebitClosing, SUM(CreditClosing) AS CreditClosing FROM ((select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,Debit as DebitOpening,Credit as  CreditOpening,0 as DebitClosing, 0 as CreditClosing  from GetOpenBalInv  ('" & Fromdate & "','" & Todate & "','" & CStr(Val(txtCompany.Tag)) & "')  WHERE VType='OPENING STOCK') UNION ALL (select Customer_Name,Customer_Id,AcName,AcLevel,Group_Id,0 as DebitOpening,0 as  CreditOpening,Debit as DebitClosing, Credit as CreditClosing from GetOpenBalInv  ('" & Fromdate & "','" & Todate & "','" & CStr(Val(txtCompany.Tag)) & "')  WHERE VType='Closing Stock'  )) AS D GROUP BY Customer_Name,Customer_Id,AcName,AcLevel,Group_Id"
                        msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml
                    End If
                    rsBal = GetDataSet(msXML, "")
                End If
                ' Stock results are shown in GridLedgerStock; the layout depends on the
                ' integration flag, as the queries do.
                If VType = "Opening Stock" Or VType = "Closing Stock" Then
                    If IntegrateAccountswithInventry = "Y" Then
                        If rsBal.Tables.Count <> 0 Then
                            If rsBal.Tables(0).Rows.Count <> 0 Then
                                Row = 0

                                ' Two header rows are reserved, so data starts at grid row 3 and
                                ' MaxRows is the row count plus 2.
                                Row = Row + 2
                                ' Setting MaxRows to 0 first drops the previous drill's rows
                                ' before resizing.
                                GridLedgerStock.MaxRows = 0
                                GridLedgerStock.MaxRows = rsBal.Tables(0).Rows.Count + Row
                                GridLedgerStock.set_ColWidth(1, 53)
                                GridLedgerStock.set_ColWidth(2, 22)
                                GridLedgerStock.set_ColWidth(3, 22)
                                GridLedgerStock.set_ColWidth(4, 22)

                                ' Row 1, column 1 is left as a plain white corner above the
                                ' Particulars heading.
                                GridLedgerStock.Row = 1
                                GridLedgerStock.Col = 1

                                GridLedgerStock.BackColor = Color.White

                                GridLedgerStock.Row = 1
                                GridLedgerStock.Col = 2
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(77, 134, 156)
                                GridLedgerStock.ForeColor = Color.White
                                If VType = "Opening Stock" Then
                                    GridLedgerStock.Text = "OPENING BALANCE"
                                    ' The single balance header spans columns 2 to 4 (start column
                                    ' 2, row 1, three columns, one row) over Quantity, Rate and
                                    ' Value.
                                    GridLedgerStock.AddCellSpan(2, 1, 3, 1)
                                Else
                                    GridLedgerStock.Text = "CLOSING BALANCE"
                                    GridLedgerStock.AddCellSpan(2, 1, 3, 1)
                                End If

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 1
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Particulars"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 2
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Quantity"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 3
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Rate"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 4
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Value"

                                ' The integrated layout uses only four columns, so column 5 is
                                ' hidden.
                                GridLedgerStock.Col = 5
                                GridLedgerStock.ColHidden = True

                                ' In this layout TxtOpeningDebit shows total quantity,
                                ' TxtOpeningCredit the sum of the Rate column, and TxtClosingDebit
                                ' total value, so TxtClosingCredit is not needed.
                                TxtClosingCredit.Visible = False

                                ' Row+1 is the grid row of the current record, and Row advances at
                                ' the end of each pass: the first record lands on row 3, the
                                ' second on row 4.
                                For Each tRows In rsBal.Tables(0).Rows
                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 1
                                    GridLedgerStock.Text = tRows.Item("AcName").ToString

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 2
                                    GridLedgerStock.Text = tRows.Item("Qty").ToString
                                    TotDrAmtVal += Val(tRows.Item("Qty").ToString)

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 3
                                    GridLedgerStock.Text = tRows.Item("Rate").ToString
                                    TotCrAmtVal += Val(tRows.Item("Rate").ToString)

                                    ' Value comes from Debit for Opening Stock and from Credit for
                                    ' Closing Stock, matching where each query placed it; both add
                                    ' to the same total.
                                    If VType = "Opening Stock" Then
                                        GridLedgerStock.Row = Row + 1
                                        GridLedgerStock.Col = 4
                                        GridLedgerStock.Text = tRows.Item("Debit").ToString
                                        OpeningBalDrVal += Val(tRows.Item("Debit").ToString)
                                    Else
                                        GridLedgerStock.Row = Row + 1
                                        GridLedgerStock.Col = 4
                                        GridLedgerStock.Text = tRows.Item("Credit").ToString
                                        OpeningBalDrVal += Val(tRows.Item("Credit").ToString)
                                    End If
                                    Row = Row + 1
                                Next
                                ' Level 2 tells the Escape handler to hide PnlLedgerStock and
                                ' return to DataGridStock.
                                DrillDownlevel = 2
                                PnlLedgerStock.Visible = True
                                PnlLedgerStock.BringToFront()
                                GridLedgerStock.SetActiveCell(1, 3)
                                GridLedgerStock.Focus()
                            End If

                            ' These run even when the table has no rows, so the caption updates
                            ' and the totals show 0.00.
                            LblLedgerStockHdr.Text = VType
                            ' "#,##0.00" gives thousands separators and two decimals, e.g. 1234.5
                            ' becomes "1,234.50".
                            TxtOpeningCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(TotCrAmtVal)))
                            TxtOpeningDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(TotDrAmtVal)))

                            TxtClosingDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(OpeningBalDrVal)))
                        End If
                    Else
                        ' Non-integrated layout: five visible columns, with Particulars followed
                        ' by debit and credit pairs for opening and closing.
                        If rsBal.Tables.Count <> 0 Then
                            If rsBal.Tables(0).Rows.Count <> 0 Then

                                Row = 0
                                Row = Row + 2
                                GridLedgerStock.MaxRows = 0
                                GridLedgerStock.MaxRows = rsBal.Tables(0).Rows.Count + Row
                                GridLedgerStock.Row = 1
                                GridLedgerStock.Col = 1

                                GridLedgerStock.BackColor = Color.White

                                GridLedgerStock.Row = 1
                                GridLedgerStock.Col = 2
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(77, 134, 156)
                                GridLedgerStock.ForeColor = Color.White
                                GridLedgerStock.Text = "OPENING BALANCE"
                                ' OPENING BALANCE spans columns 2 and 3, and CLOSING BALANCE below
                                ' spans columns 4 and 5.
                                GridLedgerStock.AddCellSpan(2, 1, 2, 1)


                                GridLedgerStock.Row = 1
                                GridLedgerStock.Col = 4
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(77, 134, 156)
                                GridLedgerStock.ForeColor = Color.White
                                GridLedgerStock.Text = "CLOSING BALANCE"
                                GridLedgerStock.AddCellSpan(4, 1, 2, 1)

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 1
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Particulars"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 2
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Debit"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 3
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Credit"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 4
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Debit"

                                GridLedgerStock.Row = 2
                                GridLedgerStock.Col = 5
                                GridLedgerStock.CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                GridLedgerStock.TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                                GridLedgerStock.BackColor = System.Drawing.Color.FromArgb(220, 227, 237)
                                GridLedgerStock.Text = "Credit"

                                ' Same row arithmetic as the integrated loop: data starts at grid
                                ' row 3.
                                For Each tRows In rsBal.Tables(0).Rows
                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 1
                                    GridLedgerStock.Text = tRows.Item("Customer_Name").ToString
                                    ' Keeps the customer id in the name cell's CellTag.
                                    GridLedgerStock.CellTag = tRows.Item("Customer_Id").ToString

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 2
                                    GridLedgerStock.Text = tRows.Item("DebitOpening").ToString
                                    OpeningBalDrVal += Val(tRows.Item("DebitOpening").ToString)

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 3
                                    GridLedgerStock.Text = tRows.Item("CreditOpening").ToString
                                    OpeningBalCrVal += Val(tRows.Item("CreditOpening").ToString)

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 4
                                    GridLedgerStock.Text = tRows.Item("DebitClosing").ToString
                                    TotDrAmtVal += Val(tRows.Item("DebitClosing").ToString)

                                    GridLedgerStock.Row = Row + 1
                                    GridLedgerStock.Col = 5
                                    GridLedgerStock.Text = tRows.Item("CreditClosing").ToString
                                    TotCrAmtVal += Val(tRows.Item("CreditClosing").ToString)
                                    Row = Row + 1
                                Next
                                DrillDownlevel = 2
                                PnlLedgerStock.Visible = True
                                PnlLedgerStock.BringToFront()
                                GridLedgerStock.SetActiveCell(1, 3)
                                GridLedgerStock.Focus()
                            End If

                            LblLedgerStockHdr.Text = VType
                            ' Opening totals come from the Opening columns and closing totals from
                            ' the Closing columns, each summed through Val.
                            TxtOpeningCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(OpeningBalCrVal)))
                            TxtOpeningDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(OpeningBalDrVal)))

                            TxtClosingCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(TotCrAmtVal)))
                            TxtClosingDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Val(TotDrAmtVal)))
                        End If
                    End If
                Else
                    ' Income and expense groups fill GrdSub, which has no header rows, so record
                    ' idx goes to grid row idx+1.
                    If rsBal.Tables.Count <> 0 Then
                        If rsBal.Tables(0).Rows.Count <> 0 Then
                            ' The drill parameters are copied into labels along with the ledger
                            ' name.
                            LblCommonHdr.Text = Get_AccLedgerName(AcCode)
                            lblTrimLevel.Text = TrimLevel
                            lblAccLevel.Text = AccLevel
                            lblAccCode.Text = AcCode

                            GrdSub.MaxRows = 0
                            GrdSub.MaxRows = rsBal.Tables(0).Rows.Count
                            For idx = 0 To rsBal.Tables(0).Rows.Count - 1
                                GrdSub.Row = idx + 1
                                GrdSub.Col = COLLedger
                                GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("Ledger").ToString
                                ' The AcParent stored here becomes the AcCode when
                                ' PandL_Second_DblClick drills from this row.
                                GrdSub.CellTag = rsBal.Tables(0).Rows(idx).Item("AcParent").ToString
                                GrdSub.Row = idx + 1
                                GrdSub.Col = COLDebit
                                GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("Debit").ToString
                                ' Val on the raw item gives the running debit total shown in
                                ' TxtDebitGroup.
                                OpeningBalDr += Val(rsBal.Tables(0).Rows(idx).Item("Debit"))

                                GrdSub.Row = idx + 1
                                GrdSub.Col = COLCredit
                                GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("Credit").ToString
                                OpeningBalCr += Val(rsBal.Tables(0).Rows(idx).Item("Credit"))
                            Next
                            PnlDtl.Visible = True
                            PnlDtl.BringToFront()
                            GrdSub.SetActiveCell(1, 1)
                            GrdSub.Focus()
                        End If
                        ' The level and the "0.00"-formatted totals are set whenever the query
                        ' returned a table, even an empty one; in that case PnlDtl is not opened.
                        DrillDownlevel = 2
                        TxtCreditGroup.Text = OpeningBalCr.ToString("0.00")
                        TxtDebitGroup.Text = OpeningBalDr.ToString("0.00")
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Second-level drill from GrdSub, acting only on the COLLedger column. The cell text serves
    ''' only as a non-empty check; the CellTag (an AcParent) is the code whose children are listed.
    ''' The query matches the first-level one, with an extra filter AcLevel in (n, -n): AccLevel "3"
    ''' gives in (3,-3). GrdSub is refilled in place with AcName instead of Ledger, and totals go to
    ''' txtCredit and txtDebit. DrillDownlevel is not changed.
    ''' </summary>
    Private Sub PandL_Second_DblClick(ByVal TrimLevel As String, ByVal AccLevel As String)
        Dim VType As String
        Dim AcCode As String
        Dim rsBal As New DataSet
        Dim msXML As String
        Dim OpeningBalDr As Double
        Dim OpeningBalCr As Double


        Dim Ws As New WovenServ.WovenService

        Dim SsQuery As String
        If (GrdSub.ActiveCol = COLLedger) Then
            GrdSub.Row = GrdSub.ActiveRow
            GrdSub.Col = GrdSub.ActiveCol
            VType = GrdSub.Text
            AcCode = GrdSub.CellTag
            If VType <> "" Then
                SsQuery = " Select B.AcCode,B.AcName,B.AcParent,Sum(Debit) as Debit,Sum(Credit) as Credit from TempProfitFinal  DC  inner join (Select AcCode,AcName,AcParent from elmevex_Acc_Grp_Led  where left(AcParent," & TrimLevel & ") in ('" & AcCode & "') and AcLevel in (" & AccLevel & ",-" & AccLevel & "))  as B on (B.AcParent=left(DC.AcParent," & (Val(TrimLevel) + 5).ToString & "))  Group by B.AcCode,B.AcName,B.AcParent "

                ' The XML returned by the service is turned into the DataSet read below.
                msXML = Ws.ExecuteQuery(SsQuery.ToString).OuterXml
                rsBal = GetDataSet(msXML, "")
                If rsBal.Tables.Count <> 0 Then
                    ' When no rows come back, GrdSub keeps its previous rows, but the totals are
                    ' reset to 0.00 and the panel is still shown.
                    If rsBal.Tables(0).Rows.Count <> 0 Then
                        LblCommonHdr.Text = Get_AccLedgerName(AcCode)
                        lblTrimLevel.Text = TrimLevel
                        lblAccLevel.Text = AccLevel

                        lblAccCode.Text = AcCode
                        GrdSub.MaxRows = 0
                        GrdSub.MaxRows = rsBal.Tables(0).Rows.Count
                        For idx = 0 To rsBal.Tables(0).Rows.Count - 1
                            GrdSub.Row = idx + 1
                            GrdSub.Col = COLLedger
                            GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("AcName").ToString
                            GrdSub.CellTag = rsBal.Tables(0).Rows(idx).Item("AcParent").ToString

                            GrdSub.Row = idx + 1
                            GrdSub.Col = COLDebit
                            GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("Debit").ToString
                            OpeningBalDr += Val(rsBal.Tables(0).Rows(idx).Item("Debit"))

                            GrdSub.Row = idx + 1
                            GrdSub.Col = COLCredit
                            GrdSub.Text = rsBal.Tables(0).Rows(idx).Item("Credit").ToString
                            OpeningBalCr += Val(rsBal.Tables(0).Rows(idx).Item("Credit"))
                        Next
                    End If
                    txtCredit.Text = OpeningBalCr.ToString("0.00")
                    txtDebit.Text = OpeningBalDr.ToString("0.00")
                    PnlDtl.Visible = True
                    PnlDtl.BringToFront()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Escape steps back one level, judged by which of PnlDtl and PnlPandL is visible plus
    ''' DrillDownlevel. With only PnlDtl shown, level 1 closes PnlLedgerStock if open, else PnlDtl,
    ''' and level 2 rebuilds the group view through MainGroupdetail(DrillAccParent) and returns to
    ''' level 1. With only PnlPandL shown, level 1 closes it and level 2 closes PnlLedgerStock. With
    ''' both shown, PnlDtl closes. With neither, the form closes.
    ''' </summary>
    Private Sub BalanceSheetReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Dim DrillDownlevelTemp As Integer
            DrillDownlevelTemp = DrillDownlevel
            If PnlDtl.Visible = True And PnlPandL.Visible = False Then
                If DrillDownlevel = 1 Then
                    If PnlLedgerStock.Visible = True Then
                        PnlLedgerStock.Visible = False
                        GrdSub.SetActiveCell(1, 1)
                        GrdSub.Focus()
                    Else
                        PnlDtl.Visible = False
                        GridDetails.SetActiveCell(1, 1)
                        GridDetails.Focus()
                    End If
                ElseIf DrillDownlevel = 2 Then
                    ' Rebuilds the previous group list from the stored parent code rather than
                    ' hiding a panel.
                    MainGroupdetail(DrillAccParent)
                    DrillDownlevel = 1
                End If
            ElseIf PnlDtl.Visible = False And PnlPandL.Visible = True Then
                If DrillDownlevel = 1 Then
                    PnlPandL.Visible = False
                    GridDetails.SetActiveCell(1, 1)
                    GridDetails.Focus()
                ElseIf DrillDownlevel = 2 Then
                    PnlLedgerStock.Visible = False
                    DataGridStock.SetActiveCell(1, 1)
                    DataGridStock.Focus()
                    DrillDownlevel = 1
                End If
            ElseIf PnlDtl.Visible = True And PnlPandL.Visible = True Then
                ' PnlDtl opened over PnlPandL is closed first, and focus goes back to
                ' DataGridStock.
                PnlDtl.Visible = False
                DataGridStock.SetActiveCell(1, 1)
                DataGridStock.Focus()
                DrillDownlevel = 1
            Else
                ' No detail panel is open, so Escape closes the report form.
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides only the detail panel and leaves DrillDownlevel and focus unchanged.
    ''' </summary>
    Private Sub CloseButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlDtl.Visible = False
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Print runs only when the From date is on or before the To date; otherwise focus goes to
        ' DTPFrom.
        If DTPFrom.Value > DTPTo.Value Then
            MessageBox.Show("From Date Should not be greater than To Date", Me.Text, MessageBoxButtons.OK)
            DTPFrom.Focus()
            Exit Sub
        End If
        Print()
    End Sub


End Class
End Namespace
