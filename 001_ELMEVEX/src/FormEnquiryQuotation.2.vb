' Maps a save-dialog filter entry to a file extension, and hides the image panel and product-name
' label on a picture click.
Imports System.IO
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Drawing.Imaging

Namespace ELMEVEX
Partial Public Class FormEnquiryQuotation
    Inherits System.Windows.Forms.Form

    Private WithEvents PanelImage As System.Windows.Forms.Panel

    ''' <summary>
    ''' Expects one full filter entry, e.g. "PNG File (*. png)|*.png" gives ".png"; it must match
    ''' exactly, including the space after "*.".
    ''' </summary>
    Private Function GetFileType(ByVal Finx As String) As String
        Dim Ext As String = ""
        Select Case Finx
            Case "Microsoft Excel (*. xlsx)|*.xlsx"
                Ext = ".xlsx"
            Case "Microsoft Excel (*. xls)|*.xls"
                Ext = ".xls"
            Case "Microsoft Word (*. docx)|*.docx"
                Ext = ".docx"
            Case "Microsoft Word (*. doc)|*.doc"
                Ext = ".doc"
            Case "PNG File (*. png)|*.png"
                Ext = ".png"
            Case "Joint Photographic Experts Group (*. JPG)|*.jpg"
                Ext = ".jpg"
        End Select

        ' Unmatched entries return an empty string instead of failing.
        Return Ext

    End Function

    ''' <summary>
    ''' Hides the image panel and the product-name label together.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)
        Me.PanelImage.Visible = False
        Me.Lbproductname.Visible = False
    End Sub

End Class
End Namespace
