' Approves credit notes. GetNotes lists this company and branch's notes in the date range that are
' neither approved nor cancelled, one grid row each. Approve walks the rows, calls
' USP_CreditNoteApproval once per ticked row and then lists again. The grid is the only state the
' two share: the tick box in column 1 and the note id in the number cell's CellTag. Load builds
' the five captions and empties the grid.
Namespace ELMEVEX
''' <summary>
''' Credit note approval: lists the credit notes (goods a customer returned, FormMaterialReturnfromcustomer) of this
''' company and branch dated within the range that are neither approved nor cancelled; the ticked ones are approved
''' (Approve, ApprovedDate, ApprovedBy of their header, as clsGblSearch's credit note help reads them) through
''' USP_CreditNoteApproval.
''' </summary>
Public Class FormCreditNoteApproval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are 1-based. Row 0 and column 0 are Spread headers.
    ''' </summary>
    Const COLSel = 1
    Const COLNoteNo = 2
    Const COLNoteDate = 3
    Const COLParty = 4
    Const COLNetAmount = 5

    Private Sub FormCreditNoteApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The last column constant sets the column count, so the grid has exactly five data
        ' columns.
        GrdDetails.MaxCols = COLNetAmount
        Dim Captions() As String = {"Select", "Credit Note No", "Date", "Customer", "Net Amount"}
        ' The captions array is 0-based while the grid columns start at 1, hence i - 1.
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' The credit notes waiting for approval, oldest first; the note id is kept in the number cell's CellTag.
    ''' </summary>
    Private Sub GetNotes()
        ' Equal dates pass and cover a single day.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' Null Approve or Cancellation counts as not 'Y'. The upper bound is the day after To,
        ' used with <, so every time on the To day is included. With From = To = D, the range is D
        ' 00:00 <= date < D+1 00:00.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select H.Return_id,H.Return_no,convert(char(10),H.Return_date,103) as Return_date,CM.Customer_Name,H.Net_Amount" &
            " from tbl_Item_return_customer_header as H inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=H.Customer_id where isnull(H.Approve,'N')<>'Y' and isnull(H.Cancellation,'N')<>'Y' and H.Company_Id=@Company_Id and H.Branch_Id=@Branch_Id" &
            " and H.Return_date>=@FromDate and H.Return_date<@ToDate order by H.Return_date,H.Return_no", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is cleared before the empty check, so old rows never remain after a search that
        ' finds nothing.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                ' Data rows start at 1 because row 0 holds the captions.
                GrdDetails.Row = i + 1
                GrdDetails.Col = COLSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
                ' Approve reads the note id back from this CellTag.
                GrdDetails.Col = COLNoteNo : GrdDetails.Text = Trim(.Item("Return_no").ToString) : GrdDetails.CellTag = Val(.Item("Return_id").ToString)
                GrdDetails.Col = COLNoteDate : GrdDetails.Text = Trim(.Item("Return_date").ToString)
                GrdDetails.Col = COLParty : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                GrdDetails.Col = COLNetAmount : GrdDetails.Text = Format(Val(.Item("Net_Amount").ToString), Gen_Roundoff_Format)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approves the ticked credit notes today, by the user logged in, and lists the rest again.
    ''' </summary>
    Private Sub Approve()
        Dim Count As Integer = 0
        Dim objService As New WovenServ.WovenService
        Try
            ' With no rows the loop does not run, Count stays 0 and the select message appears.
            For i As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = i : GrdDetails.Col = COLSel
                ' An unticked checkbox cell has value 0.
                If Val(GrdDetails.Value) = 0 Then Continue For
                GrdDetails.Col = COLNoteNo
                ' The returned DataSet is not used; the call is made for its effect.
                objService.FillDatasetFromProcedure("USP_CreditNoteApproval", {
                    New WovenServ.SqlParameter With {.ParameterName = "@Return_id", .DbType = WovenServ.DbType.Int64, .Value = Val(GrdDetails.CellTag)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedBy", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)}})
                Count += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Count = 0 Then
            MsgBox("Please Select the Credit Note", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Lists again through the same pending filter.
        GetNotes()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetNotes()
    End Sub

    Private Sub ButtonApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApprove.Click
        Approve()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
