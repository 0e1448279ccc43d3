' Closes an open sales order on a chosen date. The order number box searches through SO_Help,
' which fills the read-only details, keeps the order id in txtSalesOrderNo.Tag, and opens the date
' and the save toolbar. Save then sends that id, the date and the login user to the web service's
' SalesOrderCancellation, and it resets the screen through Init when the reply is empty.
Imports System.Globalization

Namespace ELMEVEX
Public Class FormSalesOrderCancellation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Back to the idle screen: no order chosen, only the order number open for a search.
    ''' </summary>
    Private Sub Init()
        txtSalesOrderNo.Text = "" : txtSalesOrderNo.Tag = ""
        TextBoxCustomer.Text = ""
        TextBoxOrderDate.Text = ""
        TextBoxNetAmount.Text = ""
        DateTimePickerClosedDate.Value = Today
        ' The date opens only once SO_Help has shown an order.
        DateTimePickerClosedDate.Enabled = False
        ToolbarWhenLoad(tbrGeneral)
        txtSalesOrderNo.Focus()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Help"
                SO_Help()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormSalesOrderCancellation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub FormSalesOrderCancellation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub txtSalesOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesOrderNo.KeyDown
        ' F2 or Enter starts the search with the typed number.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then SO_Help()
    End Sub

    ''' <summary>
    ''' Picks an open (not closed) sales order of this company and branch and shows it.
    ''' </summary>
    Private Sub SO_Help()
        Dim objHelp As New clsGblSearch
        Dim Getid As clsGblSearch.ELMEVEX_OrderType
        Try
            ' Only orders of the login company and branch whose SOCancellation flag is N or null
            ' are listed, so a closed order cannot be picked again.
            Getid = objHelp.ELMEVEX_Order_NoHelp(Trim(txtSalesOrderNo.Text), " and PH.Company_Id=" & Val(gblCompId) & " and PH.CBranch_Id=" & Val(gblBranchId) & " and isnull(PH.SOCancellation,'N')='N'")
            If Not Getid.Ret Then Exit Sub
            txtSalesOrderNo.Text = Getid.Order_No
            ' Save reads this Tag; Val of the blank that Init sets is 0, meaning no order.
            txtSalesOrderNo.Tag = Getid.Order_Id
            TextBoxCustomer.Text = Getid.Customer_Name
            TextBoxOrderDate.Text = Getid.Order_Date
            ' Example: a net amount of 1234.5 shows as 1234.50.
            TextBoxNetAmount.Text = Format(Getid.Net_Amount, "#0.00")
            DateTimePickerClosedDate.Enabled = True
            ToolbarWhenAdd(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the order on screen (SalesOrderCancellation); an empty reply means it is closed.
    ''' </summary>
    Private Sub Save()
        If Val(txtSalesOrderNo.Tag) = 0 Then
            MsgBox("Please Select the Sales Order", MsgBoxStyle.Information, Me.Text)
            txtSalesOrderNo.Focus()
            Exit Sub
        End If
        If MsgBox("Do You Want to Close the Sales Order ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim Message As String
        Try
            ' The order id, the flag Y, the closed date through DtToYMD and the login user id go
            ' to the service; an exception shows its message and leaves the screen as it is.
            Message = New WovenServ.WovenService().SalesOrderCancellation(Val(txtSalesOrderNo.Tag), "Y", DtToYMD(DateTimePickerClosedDate.Value), gblUserId)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Message = "" Then
            MsgBox("Sales Order Closed", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            ' Any non-empty reply is shown as the error, and the order stays on screen.
            MsgBox(Message, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

End Class
End Namespace
