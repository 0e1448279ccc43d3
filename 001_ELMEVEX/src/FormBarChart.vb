' Fills a chart with monthly sales, purchase and profit figures, and lets the user switch between
' flat and 3D views and between column and line views. ShowChart first styles the three series
' named Sales, Purchase and Profit. It then reads the first table of the given DataSet and adds
' points month by month to each series. Each profit value is that month's sales minus its
' purchases. The two check box handlers change only how the points are drawn, so they work the
' same before or after ShowChart has loaded data. Every series and chart area is looked up by
' name, so those names must already exist on BChart.
Imports System.Windows.Forms.DataVisualization.Charting

Namespace ELMEVEX
Public Class FormBarChart

    ''' <summary>
    ''' cnt is the number of months to plot, counted from January. Any value of 1 or less still
    ''' plots January alone, and any value of 12 or more plots all twelve months. Points are
    ''' appended and never cleared, so a second call adds to whatever the series already hold.
    ''' </summary>
    Public Sub ShowChart(ByVal DS As DataSet, cnt As Integer)
        Dim A1 As ChartArea = BChart.ChartAreas(0)

        A1.AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        A1.AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot

        ' Clearing the local variable drops only this reference; the dotted grid lines stay set on
        ' the chart area.
        A1 = Nothing
        ' Value labels are centered inside each bar and rotated 90 degrees, so they read
        ' vertically.
        BChart.Series("Sales").IsValueShownAsLabel = True
        BChart.Series("Sales")("BarLabelStyle") = "Center"
        BChart.Series("Sales").LabelAngle = 90
        BChart.Series("Purchase").IsValueShownAsLabel = True
        BChart.Series("Purchase")("BarLabelStyle") = "Center"
        BChart.Series("Purchase").LabelAngle = 90
        BChart.Series("Profit").IsValueShownAsLabel = True
        BChart.Series("Profit")("BarLabelStyle") = "Center"
        BChart.Series("Profit").LabelAngle = 90

        With BChart.Series("Sales")
            ' The fill blends from Color into BackSecondaryColor. Here both are SkyBlue, so Sales
            ' bars look flat, while Profit below blends from green into light green.
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            .Color = Color.SkyBlue
            .BackSecondaryColor = Color.SkyBlue
            .IsValueShownAsLabel = True
            ' PixelPointWidth fixes each bar at 100 pixels wide, however many points share the
            ' axis.
            .CustomProperties = "DrawingStyle = Default,PixelPointWidth = 100 "
        End With

        With BChart.Series("Purchase")
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            .Color = Color.Orange
            .BackSecondaryColor = Color.Orange
            .IsValueShownAsLabel = True
            .CustomProperties = "DrawingStyle = Default,PixelPointWidth = 100 "
        End With

        With BChart.Series("Profit")
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            .Color = Color.Green
            .BackSecondaryColor = Color.LightGreen
            .IsValueShownAsLabel = True
            .CustomProperties = "DrawingStyle = Default,PixelPointWidth = 100 "
        End With

        ' The styling above is applied even when there is no data. Only point loading is skipped,
        ' for a DataSet with no tables or with an empty first table.
        If DS.Tables.Count = 0 Then Exit Sub
        If DS.Tables(0).Rows.Count = 0 Then Exit Sub
        With DS.Tables(0)
            ' Each row adds its own run of months. With two rows and cnt = 3, every series gets
            ' six points: Jan, Feb, March, then Jan, Feb, March again under repeated labels.
            For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                BChart.Series("Sales").Points.AddXY("Jan", .Rows(i).Item("JanS"))
                BChart.Series("Purchase").Points.AddXY("Jan", .Rows(i).Item("JanP"))
                ' Profit is the difference of the two cells for the same row and month. For
                ' example, JanS = 500 and JanP = 320 give a Profit point of 180.
                BChart.Series("Profit").Points.AddXY("Jan", .Rows(i).Item("JanS") - .Rows(i).Item("JanP"))
                ' Each deeper level runs only when cnt exceeds the previous month's number. With
                ' cnt = 5 the loop stops after May and never reads the June to December columns,
                ' so those columns need not be in the table.
                If cnt > 1 Then
                    BChart.Series("Sales").Points.AddXY("Feb", .Rows(i).Item("FebS"))
                    BChart.Series("Purchase").Points.AddXY("Feb", .Rows(i).Item("FebP"))
                    BChart.Series("Profit").Points.AddXY("Feb", .Rows(i).Item("FebS") - .Rows(i).Item("FebP"))
                    If cnt > 2 Then
                        BChart.Series("Sales").Points.AddXY("March", .Rows(i).Item("MarchS"))
                        BChart.Series("Purchase").Points.AddXY("March", .Rows(i).Item("MarchP"))
                        BChart.Series("Profit").Points.AddXY("March", .Rows(i).Item("MarchS") - .Rows(i).Item("MarchP"))
                        If cnt > 3 Then
                            BChart.Series("Sales").Points.AddXY("April", .Rows(i).Item("AprilS"))
                            BChart.Series("Purchase").Points.AddXY("April", .Rows(i).Item("AprilP"))
                            BChart.Series("Profit").Points.AddXY("April", .Rows(i).Item("AprilS") - .Rows(i).Item("AprilP"))
                            If cnt > 4 Then
                                BChart.Series("Sales").Points.AddXY("May", .Rows(i).Item("MayS"))
                                BChart.Series("Purchase").Points.AddXY("May", .Rows(i).Item("MayP"))
                                BChart.Series("Profit").Points.AddXY("May", .Rows(i).Item("MayS") - .Rows(i).Item("MayP"))

                                If cnt > 5 Then
                                    BChart.Series("Sales").Points.AddXY("June", .Rows(i).Item("JuneS"))
                                    BChart.Series("Purchase").Points.AddXY("June", .Rows(i).Item("JuneP"))
                                    BChart.Series("Profit").Points.AddXY("June", .Rows(i).Item("JuneS") - .Rows(i).Item("JuneP"))
                                    If cnt > 6 Then
                                        BChart.Series("Sales").Points.AddXY("July", .Rows(i).Item("JulyS"))
                                        BChart.Series("Purchase").Points.AddXY("July", .Rows(i).Item("JulyP"))
                                        BChart.Series("Profit").Points.AddXY("July", .Rows(i).Item("JulyS") - .Rows(i).Item("JulyP"))
                                        If cnt > 7 Then
                                            ' The point is labeled August, but its values are read
                                            ' from the columns named AugestS and AugestP.
                                            BChart.Series("Sales").Points.AddXY("August", .Rows(i).Item("AugestS"))
                                            BChart.Series("Purchase").Points.AddXY("August", .Rows(i).Item("AugestP"))
                                            BChart.Series("Profit").Points.AddXY("August", .Rows(i).Item("AugestS") - .Rows(i).Item("AugestP"))
                                            If cnt > 8 Then
                                                BChart.Series("Sales").Points.AddXY("Sept", .Rows(i).Item("SeptS"))
                                                BChart.Series("Purchase").Points.AddXY("Sept", .Rows(i).Item("SeptP"))
                                                BChart.Series("Profit").Points.AddXY("Sept", .Rows(i).Item("SeptS") - .Rows(i).Item("SeptP"))
                                                If cnt > 9 Then
                                                    BChart.Series("Sales").Points.AddXY("Oct", .Rows(i).Item("OctS"))
                                                    BChart.Series("Purchase").Points.AddXY("Oct", .Rows(i).Item("OctP"))
                                                    BChart.Series("Profit").Points.AddXY("Oct", .Rows(i).Item("OctS") - .Rows(i).Item("OctP"))
                                                    If cnt > 10 Then
                                                        BChart.Series("Sales").Points.AddXY("Nov", .Rows(i).Item("NovS"))
                                                        BChart.Series("Purchase").Points.AddXY("Nov", .Rows(i).Item("NovP"))
                                                        BChart.Series("Profit").Points.AddXY("Nov", .Rows(i).Item("NovS") - .Rows(i).Item("NovP"))
                                                        If cnt > 11 Then
                                                            BChart.Series("Sales").Points.AddXY("Dec", .Rows(i).Item("DecS"))
                                                            BChart.Series("Purchase").Points.AddXY("Dec", .Rows(i).Item("DecP"))
                                                            BChart.Series("Profit").Points.AddXY("Dec", .Rows(i).Item("DecS") - .Rows(i).Item("DecP"))
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End With
    End Sub
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This toggles 3D rendering for the area named ChartArea1. The caption always names the view
    ''' that the next click will switch to.
    ''' </summary>
    Private Sub Ckh3D_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ckh3D.CheckedChanged
        If Ckh3D.Checked = True Then
            BChart.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
            Ckh3D.Text = "For Normal View"
        Else
            BChart.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False
            Ckh3D.Text = "For 3D View"
        End If
    End Sub

    ''' <summary>
    ''' All three series switch together between line and column types. The points themselves are
    ''' left untouched, so the change is reversible at any time, and the caption names the type the
    ''' next click will give.
    ''' </summary>
    Private Sub ChkType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkType.CheckedChanged
        If ChkType.Checked = True Then
            BChart.Series("Sales").ChartType = DataVisualization.Charting.SeriesChartType.Line
            BChart.Series("Purchase").ChartType = DataVisualization.Charting.SeriesChartType.Line
            BChart.Series("Profit").ChartType = DataVisualization.Charting.SeriesChartType.Line
            ChkType.Text = "For Column View"
        Else
            BChart.Series("Sales").ChartType = DataVisualization.Charting.SeriesChartType.Column
            BChart.Series("Purchase").ChartType = DataVisualization.Charting.SeriesChartType.Column
            BChart.Series("Profit").ChartType = DataVisualization.Charting.SeriesChartType.Column
            ChkType.Text = "For Line View"
        End If
    End Sub
End Class
End Namespace
