Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Web.Mail
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports MsgBox = ELMEVEXDisplay.MsgBox
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form
    'Billing Item details
    'Item Detail
    Public Function Cal_Cost(ByVal Grddetails As Object, ByVal LCol As Long) As Double
        Dim I As Integer
        With Grddetails
            If LCol > .Maxcols Then Exit Function

            For I = 1 To .maxrows
                .row = I
                .col = 1
                'Quantity
                If Val(.text) <> 0 Then
                    .row = I
                    .col = LCol
                    Cal_Cost = Cal_Cost + Val(.text)
                End If
            Next
        End With
    End Function

    'To find the Percentage Value passed to Amount column corresponds to the row
    Public Function Cal_Percentage(ByVal Grddetails As Object, ByVal LCol As Long, ByVal AmountCol As Long) As Double
        Dim I As Integer
        Dim Amount As Double, PercentAmount As Double
        With Grddetails
            If LCol > .Maxcols Then Exit Function

            For I = 1 To .maxrows
                .Row = I
                .Col = 1
                'Quantity
                If Val(.Text) <> 0 Then
                    .row = I
                    .col = AmountCol
                    Amount = Format(Val(.text), gen_Roundoff_Format)
                    .row = I
                    .col = LCol
                    Cal_Percentage = Cal_Percentage + (Val(Amount) * Val(.text)) / 100
                End If
            Next
        End With
    End Function

    'To find the Percentage Value passed to Amount column corresponds to the row
    Public Function Cal_DiscPercentageRows(ByVal inactrows As Integer, ByVal Grddetails As Object, ByVal LCol As Long, ByVal AmountCol As Long) As Double
        Dim I As Integer
        Dim Amount As Double, PercentAmount As Double, DiscPer As Double
        With Grddetails
            If LCol > .Maxcols Then Exit Function
            .Row = inactrows
            .Col = 1
            'Quantity
            If Val(.Text) <> 0 Then
                .row = inactrows
                .col = AmountCol
                Amount = Val(.text)
                .col = COLDiscountPer
                DiscPer = Val(.text)
                If Val(.text) = 0 Then
                    .col = LCol
                    PercentAmount = Val(Amount) * DiscPer / 100
                    .text = Format(PercentAmount, gen_Roundoff_Format)
                Else
                    .col = LCol
                    PercentAmount = Val(Amount) * DiscPer / 100
                    .text = Format(PercentAmount, gen_Roundoff_Format)
                End If
                .col = LCol
                Cal_DiscPercentageRows = Cal_DiscPercentageRows + PercentAmount
            End If
        End With
    End Function

    'To find the Percentage Value passed to Amount column corresponds to the row
    Public Function Cal_DiscPercentage(ByVal Grddetails As Object, ByVal LCol As Long, ByVal AmountCol As Long) As Double
        Dim I As Integer
        Dim Amount As Double, PercentAmount As Double, DiscPer As Double
        With Grddetails
            If LCol > .Maxcols Then Exit Function

            For I = 1 To .maxrows
                .row = I
                .col = 1
                'Quantity
                If Val(.Text) <> 0 Then
                    .row = I
                    .col = COLAmount
                    Amount = Val(.text)
                    .col = COLDiscountPer
                    DiscPer = Val(.text)
                    If Val(.text) = 0 Then
                        .col = LCol
                        PercentAmount = Val(Amount) * DiscPer / 100
                        .text = Format(PercentAmount, gen_Roundoff_Format)
                    Else
                        .col = LCol
                        PercentAmount = Val(Amount) * DiscPer / 100
                        .text = Format(PercentAmount, gen_Roundoff_Format)
                    End If
                    .col = LCol
                    Cal_DiscPercentage = Cal_DiscPercentage + PercentAmount
                End If
            Next
        End With
    End Function

    Public Function Cal_CSTVATPercentageRows(ByVal intactrows As Integer, ByVal Grddetails As Object, ByVal LCol As Long, ByVal AmountCol As Long, ByVal DisAmountCol As Long, ByVal ExciseAmountCol As Long) As Double
        Dim I As Integer
        Dim Amount As Double, DisAmount As Double, ExciseAmount As Double
        Dim Decimalplace As Integer
        Decimalplace = Val(gen_Reqd_Roundoff)
        With Grddetails
            If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 Then
                If LCol > .Maxcols Then GoTo avatbottom

                .Row = intactrows
                .Col = 1
                'Quantity
                If Val(.Text) <> 0 Then
                    .row = intactrows
                    .col = AmountCol
                    Amount = Format(Val(.text), gen_Roundoff_Format)
                    .col = DisAmountCol
                    DisAmount = Format(Val(.text), gen_Roundoff_Format)
                    .col = ExciseAmountCol
                    ExciseAmount = Val(0)

                    If LCol = 38 Then
                        .col = COLCGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    ElseIf LCol = 40 Then
                        .col = COLSGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    Else
                        .col = COLIGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    End If
                End If
SkipBottom:
            End If
            If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                If LCol > .Maxcols Then GoTo avatbottom

                .Row = intactrows
                .Col = 1
                'Quantity
                If Val(.Text) <> 0 Then
                    .row = intactrows
                    .col = AmountCol
                    Amount = Format(Val(.text), gen_Roundoff_Format)
                    .col = DisAmountCol
                    DisAmount = Format(Val(.text), gen_Roundoff_Format)
                    .col = ExciseAmountCol
                    ExciseAmount = Val(0)

                    If LCol = 38 Then
                        .col = COLCGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom1
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    ElseIf LCol = 40 Then
                        .col = COLSGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom1
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    Else
                        .col = COLIGSTDesc
                        If Val(.CellTag) = 0 Then GoTo SkipBottom1
                        .col = LCol
                        Cal_CSTVATPercentageRows = Cal_CSTVATPercentageRows + Val(Amount - DisAmount + ExciseAmount) * Val(.text) / 100
                    End If
                End If
SkipBottom1:
            End If
avatbottom:
        End With
    End Function

End Class
End Namespace
