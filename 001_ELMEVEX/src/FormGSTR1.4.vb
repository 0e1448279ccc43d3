Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form

    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilt every time the form is activated, so company details changed elsewhere while
        ' this form stays open are picked up before the next report.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click

        ' A name of only spaces counts as empty, so no report runs.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If

        ' The export choice is made first; in either branch, anything other than rbDetail checked
        ' gives the summary layout.
        If chkExcel.Checked = True Then
            If rbDetail.Checked Then
                Excel_GSTR1_Report()
            Else
                Excel_GSTR1_Report_Summary()
            End If
        Else
            If rbDetail.Checked Then
                GSTR1_Report()
            Else
                GSTR1_Report_Summary()
            End If
        End If


    End Sub

End Class
End Namespace
