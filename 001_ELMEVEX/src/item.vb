' Holds one line item as auto-implemented properties with no logic: amounts are Doubles, codes and
' serials are Strings, and AttribDtl and BchDtls objects nest inside it. Nothing here derives
' TotItemVal or any tax amount from Qty, UnitPrice or the rates, so callers fill every value, and
' each starts at zero or Nothing.
Namespace ELMEVEX
Public Class item
    Public Property AttribDtls() As AttribDtl()
    Public Property PrdSlNo As String
    ''' <summary>
    ''' Typed Object, so OrgCntry and OrdLineRef accept any value, including Nothing.
    ''' </summary>
    Public Property OrgCntry() As Object
    Public Property OrdLineRef() As Object
    Public Property TotItemVal As Double
    Public Property OthChrg As Double
    Public Property StateCesNonAdvlAmt As Double
    Public Property StateCesAmt As Double
    Public Property StateCesRt As Double
    Public Property CesNonAdvlAmt As Double
    Public Property CesAmt As Double
    Public Property CesRt As Double
    Public Property SgstAmt As Double
    Public Property CgstAmt As Double
    Public Property IgstAmt As Double
    Public Property Qty As Double
    Public Property AssAmt As Double
    Public Property PreTaxVal As Double
    Public Property Discount As Double
    Public Property TotAmt As Double
    Public Property UnitPrice As Double
    Public Property Unit As String
    Public Property FreeQty As Double
    Public Property GstRt As Double
    Public Property Barcde As String
    Public Property BchDtls As BchDtls
    Public Property HsnCd As String
    Public Property IsServc As String
    Public Property PrdDesc As String
    Public Property SlNo As String
End Class
End Namespace
