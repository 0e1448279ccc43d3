' Holds the shared colour scheme and a helper that locks or unlocks a whole grid. GetColor loads
' heading, panel and form colours from Color.xml in the startup folder. It falls back to fixed
' defaults when the file, the Color table or the expected row count is missing, or when reading
' fails. TextColor is Navy on every path. BlockGrid works on any object that exposes the block and
' lock properties it sets.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Namespace ELMEVEX
Module modGen


    Public HeadingColor As Color
    Public PanelColor As Color
    Public FormColor As Color
    Public TextColor As Color
    Public Panals As System.Drawing.Color
    ''' <summary>
    ''' Selects the block from row 1, column 1 to MaxRows, MaxCols, then sets BlockMode, Lock and
    ''' Protect together to Ena. Because the grid is passed as Object, these members are resolved
    ''' only at run time.
    ''' </summary>
    Public Sub BlockGrid(ByVal GrdDetails As Object, ByVal Ena As Boolean)
        With GrdDetails
            .Row = 1
            .row2 = .MaxRows
            .col = 1
            .Col2 = .MaxCols
            .BlockMode = Ena
            .Lock = Ena
            .Protect = Ena
        End With
    End Sub

    ''' <summary>
    ''' No return value is ever set; callers use this for its effect on the colour fields.
    ''' </summary>
    Public Function GetColor()
        Try
            Dim ds As New DataSet
            If File.Exists(Application.StartupPath & "\Color.xml") Then
                ds.ReadXml(Application.StartupPath & "\Color.xml")
                If ds.Tables.Contains("Color") Then
                    ' Exactly three rows are needed: row 0 gives the heading colour, row 1 the
                    ' panel colour and row 2 the form colour. Two or four rows fall to the
                    ' defaults. Each row needs R, G and B values that CInt accepts and that lie in
                    ' 0 to 255, or FromArgb throws.
                    If ds.Tables("Color").Rows.Count = 3 Then
                        With ds.Tables("Color").Rows(0)
                            HeadingColor = System.Drawing.Color.FromArgb(CInt(.Item("R")), CInt(.Item("G")), CInt(.Item("B")))
                        End With
                        With ds.Tables("Color").Rows(1)
                            PanelColor = System.Drawing.Color.FromArgb(CInt(.Item("R")), CInt(.Item("G")), CInt(.Item("B")))
                        End With
                        With ds.Tables("Color").Rows(2)
                            FormColor = System.Drawing.Color.FromArgb(CInt(.Item("R")), CInt(.Item("G")), CInt(.Item("B")))
                        End With
                        TextColor = Color.Navy
                    Else
                        HeadingColor = Color.FromArgb(255, 128, 0)
                        PanelColor = Color.Gainsboro
                        FormColor = Color.LightSteelBlue
                        TextColor = Color.Navy
                    End If
                Else
                    HeadingColor = Color.FromArgb(255, 128, 0)
                    PanelColor = Color.Gainsboro
                    FormColor = Color.LightSteelBlue
                    TextColor = Color.Navy
                End If
            Else
                HeadingColor = Color.FromArgb(255, 128, 0)
                PanelColor = Color.Gainsboro
                FormColor = Color.LightSteelBlue
                TextColor = Color.Navy
            End If
        Catch ex As Exception
            HeadingColor = Color.FromArgb(255, 128, 0)
            PanelColor = Color.Gainsboro
            FormColor = Color.LightSteelBlue
            TextColor = Color.Navy

        End Try
    End Function

End Module
End Namespace
