' Declares the main MDI form's designer-placed menu items as event-bound fields, plus public and
' private fields that other code can read and set.
Imports System.Data.SqlClient
Imports IsstControls

Namespace ELMEVEX
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class MdiMain
        Inherits System.Windows.Forms.Form

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' WithEvents lets Handles clauses in this class bind these menu items' events, and
        ''' reassigning a field moves those handlers to the new object.
        ''' </summary>
        Friend WithEvents MenuUpdateEInvoiceResponse As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemSalesUploadCusPortal As Global.IsstControls.IsstMenu
        Friend WithEvents MenuUpdateEWayBillResponse As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemHSNImportReport As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemFormPaymentFollowUp As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemFormSalesEventMaster As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemCustomerOutstandingForPaymentFollowup As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemCustomerOutstandingForPaymentDetails As Global.IsstControls.IsstMenu
        Friend WithEvents MenuUpdateEwayDetailsPortal As Global.IsstControls.IsstMenu
        ''' <summary>
        ''' The short IsstMenu name resolves through the IsstControls import to the same type as the
        ''' Global-qualified fields.
        ''' </summary>
        Friend WithEvents MenuItemGSTLimitationForEwayBill As IsstMenu
        Friend WithEvents MenuItemFiscalYearUpdate As Global.IsstControls.IsstMenu
        Friend WithEvents MenuItemUserControlCenter As IsstMenu
        Friend WithEvents MenuItemGSTREXPORT As IsstMenu
        Friend WithEvents MenuItemExporttoExcelGSTR1 As IsstMenu
        Friend WithEvents MenuItemExportExcelGSTR2A As IsstMenu
        Friend WithEvents MenuItemExportExcelGSTR2B As IsstMenu
        Friend WithEvents MenuItemCreditDebitReport As IsstMenu

#Region "Declaration"
        ''' <summary>
        ''' These strings stay Nothing until some code assigns them.
        ''' </summary>
        Public CRMReq As String
        Public ChkOnlinePo As String
        Public CreatedDate As String
        Private trd As System.Threading.Thread
        ''' <summary>
        ''' Unlike the menu fields above, this one lacks WithEvents, so Handles clauses cannot bind
        ''' to it.
        ''' </summary>
        Public MdMnu As IsstMenu
        Public Acc As System.Windows.Forms.Control
        Public Acc1 As System.Windows.Forms.Control
        ''' <summary>
        ''' Color is a structure, so both colors hold Color.Empty until assigned.
        ''' </summary>
        Public TheamColor As System.Drawing.Color
        Public BodyTheameColor As System.Drawing.Color
        Private hsnvaL As String
#End Region

    End Class
End Namespace
