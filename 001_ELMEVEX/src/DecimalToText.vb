Namespace ELMEVEX
''' <summary>
''' Amounts in words in the international system (thousand, million, billion), for bills in a
''' currency other than the rupee (RupeeInWord spells lakhs). 1234.5 with "USD" gives
''' "USD One Thousand Two Hundred Thirty Four and Cents Fifty Only".
''' </summary>
Friend NotInheritable Class DecimalToText
    Private Shared ReadOnly Ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private Shared ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
    Private Shared ReadOnly Scales() As String = {"", " Thousand", " Million", " Billion", " Trillion"}

    Public Shared Function ConvertDecimalToText(ByVal Amount As Decimal, ByVal Currency As String) As String
        Amount = Math.Round(Math.Abs(Amount), 2, MidpointRounding.AwayFromZero)
        Dim Whole As Long = CLng(Math.Floor(Amount))
        Dim Cents As Integer = CInt((Amount - Whole) * 100)
        Dim Words As String = If(Whole = 0, "Zero", "")
        Dim Scale As Integer = 0
        While Whole > 0
            If Whole Mod 1000 <> 0 Then Words = Trim(Below1000(CInt(Whole Mod 1000)) & Scales(Scale) & " " & Words)
            Whole \= 1000
            Scale += 1
        End While
        Words = Trim(Trim(Currency) & " " & Words)
        If Cents > 0 Then Words = Words & " and Cents " & Below1000(Cents)
        Return Words & " Only"
    End Function

    Private Shared Function Below1000(ByVal Value As Integer) As String
        Dim Words As String = If(Value >= 100, Ones(Value \ 100) & " Hundred ", "")
        Value = Value Mod 100
        If Value < 20 Then Return Trim(Words & Ones(Value))
        Return Trim(Words & Tens(Value \ 10) & " " & Ones(Value Mod 10))
    End Function
End Class
End Namespace
