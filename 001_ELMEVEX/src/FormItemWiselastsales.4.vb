' Lets the user pick a product through a search help, keeping its description in the item
' textbox's text and its numeric id in the Tag, and clears the Tag once the text is emptied.
Imports BL
Imports IMS.Model
Imports TBSDB
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math

Namespace ELMEVEX
Partial Public Class FormItemWiselastsales
    Inherits System.Windows.Forms.Form

    Private Sub ProductDetails_Help()
        '..........For Product Details
        Dim Tranid As String = ""
        Dim Trantype As String = ""

        Dim objGblSearch As New clsGblSearch
        Dim ELMEVEX_ProductDetails_Type As New clsGblSearch.ELMEVEX_ProductDetailsType

        Try

            ELMEVEX_ProductDetails_Type = objGblSearch.ELMEVEX_ProductDetailsHelp(Trim(TxtboxItemDesc.Text), Tranid, Trantype)

            If ELMEVEX_ProductDetails_Type.Ret = True Then

                TxtboxItemDesc.Text = Trim(ELMEVEX_ProductDetails_Type.Product_Details_Description)
                ' Val makes the id numeric; an id with no leading digits becomes 0.
                TxtboxItemDesc.Tag = Val(ELMEVEX_ProductDetails_Type.Product_Details_Id)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub TxtboxItemDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Resetting the Tag with the text stops an earlier product id from staying attached to a
        ' blank box.
        If Len(TxtboxItemDesc.Text) = 0 Then
            TxtboxItemDesc.Text = ""
            TxtboxItemDesc.Tag = ""
        End If
    End Sub
End Class
End Namespace
