' Declares a SheetView class with no members; Option Strict Off allows late binding and implicit
' narrowing conversions.
Option Strict Off
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Web
Imports Microsoft.VisualBasic
Imports ELMEVEX.FarPoint.Win.Spread
Imports ELMEVEX.FarPoint.Win.Spread.CellType
Imports FarPoint = ELMEVEX.FarPoint.Win.Spread
Imports System.Data.OleDb


Namespace ELMEVEX.FarPoint.Win.Spread
''' <summary>
''' Without an access modifier, this class is Friend and visible only inside its assembly.
''' </summary>
Class SheetView 'FarPoint
#Region "SheetView"

#End Region
End Class
End Namespace
