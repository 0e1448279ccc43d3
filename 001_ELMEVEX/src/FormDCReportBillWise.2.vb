Imports ADODB
Imports Microsoft.Office.Interop.Excel
Imports AxFPSpreadADO

Namespace ELMEVEX
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel


    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    ''' <summary>
    ''' This is Public, unlike the other controls, so code outside the form can reach the image list
    ''' directly.
    ''' </summary>
    Public WithEvents imgIcon As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Resets the form for a new query: clears the inputs, enables the controls and fills in the
    ''' company.
    ''' </summary>
    Private Sub Init()
        ' This runs first so that anything it resets cannot overwrite the company values set
        ' below.
        ClearText()
        Enable_Disable_Controls(True)
        ' Focus takes effect only once the form is visible. If Init runs before the form is shown,
        ' the call returns False and focus stays where it was.
        Me.TextBoxCustomer.Focus()
        ' Trim drops leading and trailing spaces, so padded company text shows without them.
        Me.TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' Val reads only a leading number, so an id like "12A" becomes 12 and text with no leading
        ' number becomes 0. Either way the Tag holds a Double, so code reading it back must
        ' convert it.
        Me.TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub
End Class
End Namespace
