' Stand-in for the one member of Microsoft.VisualBasic.Compatibility.VB6 that the code calls:
' Support.SetItemData, which ties a VB6-style ItemData number to a list item of a ComboBox or ListBox.
Imports System.Runtime.CompilerServices

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        Private ReadOnly ItemData As New ConditionalWeakTable(Of Object, Dictionary(Of Integer, Integer))

        Public Sub SetItemData(ByVal ListBox As Object, ByVal Index As Integer, ByVal ItemData As Integer)
            Support.ItemData.GetOrCreateValue(ListBox)(Index) = ItemData
        End Sub
    End Module
End Namespace
