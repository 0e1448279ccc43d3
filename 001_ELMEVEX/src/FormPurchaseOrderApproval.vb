' Lists the purchase orders of the current company and branch that fall within the chosen dates
' and are not yet approved, and approves the ticked ones. The Show button fills the grid through
' GetPurchaseOrders. The Approve button walks the same grid and sends each ticked order's id, read
' back from the PO number cell's tag, to USP_POApproval. It then refills the grid with the same
' filter. The grid is the only state the two share, so Approve finds no rows until a list has been
' shown.
Namespace ELMEVEX
''' <summary>
''' Purchase order approval: lists the purchase orders of this company and branch dated within the
''' range that are not yet approved; the ticked ones are approved (APPROVED, ApprovedDate, ApprovedBy
''' of their header, as FormPurchaseOrder stores an approval) through USP_POApproval.
''' </summary>
Public Class FormPurchaseOrderApproval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are 1-based. Row 0 and column 0 are Spread headers.
    ''' </summary>
    Const COLSel = 1
    Const COLPONo = 2
    Const COLPODate = 3
    Const COLSupplier = 4
    ''' <summary>
    ''' COLNetAmount is the last column, so Load uses it as the column count.
    ''' </summary>
    Const COLNetAmount = 5

    Private Sub FormPurchaseOrderApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This gives the grid exactly the five data columns named by the constants above.
        GrdDetails.MaxCols = COLNetAmount
        Dim Captions() As String = {"Select", "PO No", "Date", "Supplier", "Net Amount"}
        ' Columns are 1-based and the array is 0-based, hence i - 1; row 0 is the header row.
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        ' The grid stays empty until the Show button is pressed.
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' The purchase orders waiting for approval, oldest first; the order id is kept in the number
    ''' cell's CellTag.
    ''' </summary>
    Private Sub GetPurchaseOrders()
        ' Only the date parts are compared, so equal From and To dates are accepted and give a
        ' one-day range.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' A null APPROVED or any value other than 'Y' counts as waiting. Style 103 returns the
        ' date as dd/mm/yyyy text. @ToDate is the day after the To date and is used with "<", so
        ' orders at any time on the To date are included: From = To = the 5th gives PO_Date >= 5th
        ' 00:00 and < 6th 00:00.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select PH.PO_Id,PH.PO_No,convert(char(10),PH.PO_Date,103) as PO_Date,SM.Customer_Name,PH.Net_Amount" &
            " from ELMEVEX_PO_Header as PH inner join ELMEVEX_CUSTOMER_MST as SM on SM.Customer_Id=PH.Supplier_Id" &
            " where isnull(PH.APPROVED,'N')<>'Y' and PH.Company_Id=@Company_Id and PH.Branch_Id=@Branch_Id" &
            " and PH.PO_Date>=@FromDate and PH.PO_Date<@ToDate order by PH.PO_Date,PH.PO_No", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is emptied before the empty-result check, so a search that finds nothing does
        ' not leave the previous list showing.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Data row i goes to grid row i + 1, because grid row 0 holds the headers.
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                GrdDetails.Row = i + 1
                ' The checkbox starts unticked, and its value reads as 0 in Approve.
                GrdDetails.Col = COLSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
                ' The order id is kept here; Approve reads it back as @PO_Id.
                GrdDetails.Col = COLPONo : GrdDetails.Text = Trim(.Item("PO_No").ToString) : GrdDetails.CellTag = Val(.Item("PO_Id").ToString)
                GrdDetails.Col = COLPODate : GrdDetails.Text = Trim(.Item("PO_Date").ToString)
                GrdDetails.Col = COLSupplier : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                ' A missing amount goes through Val as 0 before it is formatted.
                GrdDetails.Col = COLNetAmount : GrdDetails.Text = Format(Val(.Item("Net_Amount").ToString), Gen_Roundoff_Format)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approves the ticked purchase orders today, by the user logged in, and lists the rest again.
    ''' </summary>
    Private Sub Approve()
        Dim Count As Integer = 0
        Dim objService As New WovenServ.WovenService
        Try
            For i As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = i : GrdDetails.Col = COLSel
                ' Unticked rows have value 0 and are skipped.
                If Val(GrdDetails.Value) = 0 Then Continue For
                GrdDetails.Col = COLPONo
                ' The procedure is called once per ticked order, and the approval date is sent as
                ' text from DtToYMD.
                objService.FillDatasetFromProcedure("USP_POApproval", {
                    New WovenServ.SqlParameter With {.ParameterName = "@PO_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(GrdDetails.CellTag)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedBy", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)}})
                ' Count counts only calls that returned without raising an error.
                Count += 1
            Next
        Catch ex As Exception
            ' An error stops the loop at that row. Calls already made are not undone here, and the
            ' grid is not refilled.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' If nothing was ticked, no call was made and the list is left as it is.
        If Count = 0 Then
            MsgBox("Please Select the Purchase Order", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' The list is rebuilt with the same dates, so orders the procedure has now approved drop
        ' out.
        GetPurchaseOrders()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetPurchaseOrders()
    End Sub

    Private Sub ButtonApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApprove.Click
        Approve()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
