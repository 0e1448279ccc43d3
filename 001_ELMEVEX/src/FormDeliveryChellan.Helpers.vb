Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stock on hand of each product in the comma-separated id list, in the branch's warehouses:
    ''' Qty_On_Hand in the primary unit and SQty_On_Hand in the secondary unit.
    ''' </summary>
    Private Function Get_Stock2(ByVal ProductIds As String, ByVal BranchId As Long) As DataSet
        Dim Ids As New List(Of String)
        Dim Params As New List(Of WovenServ.SqlParameter)
        Params.Add(New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)})
        Params.Add(New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = BranchId})
        For Each Id As String In ProductIds.Split(","c)
            Ids.Add("@P" & Ids.Count)
            Params.Add(New WovenServ.SqlParameter With {.ParameterName = Ids(Ids.Count - 1), .DbType = WovenServ.DbType.Int64, .Value = Val(Id)})
        Next
        Try
            ' Not through ModMain.FillDatasetFromQuery: that sets the module's DS, which Retrive_Edit is still reading.
            Return GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery("select S.Product_Details_Id,isnull(sum(S.Stock),0) as Qty_On_Hand,isnull(sum(S.Stock),0)*isnull(max(P.ConQty),1) as SQty_On_Hand" &
                " from ELMEVEX_Stock_Warehouse as S inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=S.Product_Details_Id where S.CompanyId=@Company_Id and S.BranchId=@Branch_Id" &
                " and S.Product_Details_Id in (" & String.Join(",", Ids) & ") group by S.Product_Details_Id", Params.ToArray).OuterXml, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows the customer branch with this id and its contact, state code and distance, as
    ''' Branch_Help does for a picked branch.
    ''' </summary>
    Private Sub Branch_Retrieve(ByVal BranchId As Integer)
        Dim ds As DataSet
        Try
            ds = ModMain.FillDatasetFromQuery("select Branch_Name,isnull(Contact_Person,'') as Contact_Person,isnull(Phone,'') as Phone," &
                "isnull(StateCode,'') as StateCode,isnull(Distance,0) as Distance from ELMEVEX_BRANCH_MST where Branch_Id=@Branch_Id",
                {New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = BranchId}})
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
            With ds.Tables(0).Rows(0)
                TextBoxBranch.Tag = BranchId
                TextBoxBranch.Text = Trim(.Item("Branch_Name"))
                txtContactPerson.Text = Trim(.Item("Contact_Person"))
                txtContactNo.Text = Trim(.Item("Phone"))
                txtContactNo.Tag = Trim(.Item("StateCode"))
                txtboxdistance.Text = Val(.Item("Distance"))
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Brings the edited line's primary and secondary columns in step, then works out every line
    ''' in use (amount = actual quantity x actual rate less the discount %) and the note's total
    ''' quantity and amount, with the round-off worked out while a new or edited note is open.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblQty, dblTotAmt As Double
        Calc_Rate_Qty(IntActRow)
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLAct_Qty : dblAmt = Val(.Text) : dblQty += dblAmt
                .Col = COLAct_Rate : dblAmt = dblAmt * Val(.Text)
                .Col = COLDiscper : dblAmt = Val(Format(dblAmt - dblAmt * Val(.Text) / 100, Gen_Roundoff_Format))
                .Col = COLAmount : .Text = If(dblAmt = 0, "", Format(dblAmt, Gen_Roundoff_Format))
                dblTotAmt += dblAmt
            Next
        End With
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblTotAmt, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblTotAmt), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblTotAmt, 1, 0)
            End If
        End If
        If cmbRoundOff.SelectedIndex = 1 Then dblTotAmt -= Val(txtRoundOff.Text) Else dblTotAmt += Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        txtTotalQty.Text = Format(dblQty, Gen_Roundoff_Format)
    End Sub

End Class
End Namespace
