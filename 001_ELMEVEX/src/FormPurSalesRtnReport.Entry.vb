' Shows one of two note registers for a company, chosen by the Tag the form is opened with. Load
' sets the title and the defaults, the supplier help fills an optional party filter, and Show
' Report chooses one of two queries by the same Tag. It runs that query with the company, the date
' range and the party, then fills the spread grid row by row.
Namespace ELMEVEX
Partial Public Class FormPurSalesRtnReport
    Inherits System.Windows.Forms.Form

    ''' <summary>Credit Note Register (Tag "FormPurSalesRtnReport") or Debit Note Register (Tag "PurchaseRR") of the company.</summary>
    Private Sub FormPurSalesRtnReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Tag other than "PurchaseRR", or no Tag, gives the credit note register; Show Report
        ' tests the Tag the same way.
        Me.Text = IIf(Trim(CStr(Me.Tag)) = "PurchaseRR", "Debit Note Register", "Credit Note Register")
        TextBoxCompany.Text = gblCompDet.Company
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ' Index 0 reports a date range; index 1 makes Show Report use only the from date.
        ComboBoxDateType.SelectedIndex = 0
        ' The default range runs from the first day of the current month to today; on the 17th of
        ' a month it covers days 1 to 17.
        DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerToDate.Value = Today
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        ' Parties of the logged-in company (gblCompId) or parties marked common are offered.
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxSupplier.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
        If Not GetId.Ret Then Exit Sub
        TextBoxSupplier.Text = Trim(GetId.Customer_Name)
        ' This Tag is the party id that the report filters by.
        TextBoxSupplier.Tag = Val(GetId.Customer_Id)
    End Sub

    ''' <summary>
    ''' Lists the notes of the company dated in the range (or on the day), of the party when one is chosen: note no
    ''' (its id on the cell), date, party, the bill it goes against and the net amount.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Dim Qry As String
        ' Both queries return the same columns, Id, Note_No, Note_Date, Customer_Name, Bill_No and
        ' Net_Amount, so a single loop fills the grid for either register.
        If Trim(CStr(Me.Tag)) = "PurchaseRR" Then
            ' For a NewRef note, the bill number is the one stored on the note itself; for other
            ' notes it comes from the linked bill. A party of 0 matches every party.
            Qry = "select MH.Return_Id as Id,MH.Mr_No as Note_No,convert(varchar(10),MH.Mr_Date,103) as Note_Date,CM.Customer_Name,case when MH.DNType='NewRef' then MH.OPurNo else PRH.PurNo end as Bill_No,MH.Net_Amount" &
                  " from ELMEVEX_MaterialReturn_Header as MH left outer join Elmevex_PurchaseBill_Hdr as PRH on PRH.PurId=MH.PurId left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=MH.Supp_Id" &
                  " where MH.Company_Id=@Company_Id and convert(date,MH.Mr_Date) between @FromDate and @ToDate and (@Party::bigint=0 or MH.Supp_Id=@Party::bigint) order by MH.Mr_Date,MH.Mr_No"
        Else
            Qry = "select ICH.Return_id as Id,ICH.Return_no as Note_No,convert(varchar(10),ICH.Return_date,103) as Note_Date,CM.Customer_Name,case when ICH.CNType='NewRef' then ICH.OSalesBillNo else SBH.Sales_Bill_No end as Bill_No,ICH.Net_Amount" &
                  " from tbl_Item_return_customer_header as ICH left outer join ELMEVEX_Sales_Bill_Header as SBH on SBH.Sales_Bill_Id=ICH.Sales_id left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=ICH.Customer_id" &
                  " where ICH.company_id=@Company_Id and convert(date,ICH.Return_date) between @FromDate and @ToDate and (@Party::bigint=0 or ICH.Customer_id=@Party::bigint) order by ICH.Return_date,ICH.Return_no"
        End If
        ' With the single-day option, the to date equals the from date, so the range shrinks to
        ' one day.
        Dim ToDate As Date = IIf(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)
        ' Dates go as yyyy-MM-dd text and are compared with the note date after its time part is
        ' removed, so a note timed late on the to date is still listed.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery(Qry, {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(ToDate, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@Party", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxSupplier.Tag)}})
        ' The grid is emptied before the result is checked, so a search that finds nothing shows
        ' an empty grid rather than the previous result.
        GridDtls.MaxRows = 0
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then MsgBox("No Records Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
        GridDtls.MaxRows = ds.Tables(0).Rows.Count
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim r As DataRow = ds.Tables(0).Rows(i)
            ' Grid rows count from 1, so data row i goes into grid row i + 1.
            GridDtls.Row = i + 1
            ' The note id is kept out of sight in the CellTag of the note number cell.
            GridDtls.Col = 1 : GridDtls.Text = r("Note_No").ToString : GridDtls.CellTag = Val(r("Id"))
            GridDtls.Col = 2 : GridDtls.Text = r("Note_Date").ToString
            GridDtls.Col = 3 : GridDtls.Text = r("Customer_Name").ToString
            GridDtls.Col = 4 : GridDtls.Text = r("Bill_No").ToString
            ' Val makes a null amount 0, which then shows in the general money format.
            GridDtls.Col = 5 : GridDtls.Text = Format(Val(r("Net_Amount")), Gen_Roundoff_Format)
        Next
    End Sub

End Class
End Namespace
