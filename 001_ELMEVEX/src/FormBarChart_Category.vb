' Fills a chart with two series, "Value" and "Unit", taking one monthly figure for each series
' from every row of the first table of a data set. ShowChart first styles the grid, labels and
' colours, then reads as many months from January on as its count allows. It pairs each S-suffixed
' column with "Value" and each P-suffixed column with "Unit". Nothing in ShowChart clears the
' series, so each call adds to the points already there. Two check boxes then switch the chart
' between flat and 3D view and both series between column and line drawing.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Namespace ELMEVEX
Public Class FormBarChart_Category
    ''' <summary>
    ''' The styling steps run even when the data set is empty, because the empty checks come after
    ''' them. cnt is the number of months to plot, counted from January.
    ''' </summary>
    Public Sub ShowChart(ByVal DS As DataSet, ByVal cnt As Integer)
        '*******************************
        ' Set the grid line style of the plotting axis
        '*******************************
        With Me.BChart.ChartAreas(0)
            .AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dot
            .AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        End With

        '*******************************
        'set the labels of the series
        '*******************************
        BChart.Series("Unit").IsValueShownAsLabel = True
        ' BarLabelStyle Center puts each value label in the middle of its bar, and the 90-degree
        ' angle turns the label upright.
        BChart.Series("Unit")("BarLabelStyle") = "Center"
        BChart.Series("Unit").LabelAngle = 90

        BChart.Series("Value").IsValueShownAsLabel = True
        BChart.Series("Value")("BarLabelStyle") = "Center"
        BChart.Series("Value").LabelAngle = 90
        With Me.BChart.Series("Unit")
            .BackGradientStyle = GradientStyle.TopBottom
            .Color = Color.Blue
            .BackSecondaryColor = Color.Blue
            .IsValueShownAsLabel = True
            ' PixelPointWidth sets each bar to 85 pixels wide, whatever the number of points on
            ' the axis.
            .CustomProperties = "DrawingStyle = Default,PixelPointWidth = 85 "
        End With

        With Me.BChart.Series("Value")
            .BackGradientStyle = GradientStyle.TopBottom
            .Color = Color.Orange
            .BackSecondaryColor = Color.Orange
            .IsValueShownAsLabel = True
            .CustomProperties = "DrawingStyle = Default,PixelPointWidth = 85 "
        End With

        Dim dr As DataRow
        Dim dt As DataTable
        Dim i As Integer

        ' With no table or no row, the series keep their styling but get no points.
        If DS.Tables.Count = 0 Then Exit Sub
        If DS.Tables(0).Rows.Count = 0 Then Exit Sub

        dt = DS.Tables(0)
        ' Each row adds its months to the end of both series, so several rows give repeated month
        ' labels along the X axis.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            BChart.Series("Value").Points.AddXY("Jan", dt.Rows(i)("JanS"))
            BChart.Series("Unit").Points.AddXY("Jan", dt.Rows(i)("JanP"))

            ' Each Else skips the rest of the row once the month count is used up, and Jan is
            ' added for every row. For example, cnt = 3 adds Jan, Feb and March, then fails the
            ' cnt > 3 test and moves to the next row. A cnt of 1 or less adds Jan only, and 12 or
            ' more adds all twelve months.
            If cnt > 1 Then
                BChart.Series("Value").Points.AddXY("Feb", dt.Rows(i)("FebS"))
                BChart.Series("Unit").Points.AddXY("Feb", dt.Rows(i)("FebP"))

            Else
                Continue For
            End If
            If cnt > 2 Then
                BChart.Series("Value").Points.AddXY("March", dt.Rows(i)("MarchS"))
                BChart.Series("Unit").Points.AddXY("March", dt.Rows(i)("MarchP"))

            Else
                Continue For
            End If
            If cnt > 3 Then
                BChart.Series("Value").Points.AddXY("April", dt.Rows(i)("AprilS"))
                BChart.Series("Unit").Points.AddXY("April", dt.Rows(i)("AprilP"))

            Else
                Continue For
            End If
            If cnt > 4 Then
                BChart.Series("Value").Points.AddXY("May", dt.Rows(i)("MayS"))
                BChart.Series("Unit").Points.AddXY("May", dt.Rows(i)("MayP"))

            Else
                Continue For
            End If
            If cnt > 5 Then
                BChart.Series("Value").Points.AddXY("June", dt.Rows(i)("JuneS"))
                BChart.Series("Unit").Points.AddXY("June", dt.Rows(i)("JuneP"))

            Else
                Continue For
            End If
            If cnt > 6 Then
                BChart.Series("Value").Points.AddXY("July", dt.Rows(i)("JulyS"))
                BChart.Series("Unit").Points.AddXY("July", dt.Rows(i)("JulyP"))

            Else
                Continue For
            End If
            If cnt > 7 Then
                ' The source table must have columns named exactly "AugestS" and "AugestP" for
                ' this lookup, even though the point label reads "August".
                BChart.Series("Value").Points.AddXY("August", dt.Rows(i)("AugestS"))
                BChart.Series("Unit").Points.AddXY("August", dt.Rows(i)("AugestP"))

            Else
                Continue For
            End If
            If cnt > 8 Then
                BChart.Series("Value").Points.AddXY("Sept", dt.Rows(i)("SeptS"))
                BChart.Series("Unit").Points.AddXY("Sept", dt.Rows(i)("SeptP"))

            Else
                Continue For
            End If
            If cnt > 9 Then
                BChart.Series("Value").Points.AddXY("Oct", dt.Rows(i)("OctS"))
                BChart.Series("Unit").Points.AddXY("Oct", dt.Rows(i)("OctP"))

            Else
                Continue For
            End If
            If cnt > 10 Then
                BChart.Series("Value").Points.AddXY("Nov", dt.Rows(i)("NovS"))
                BChart.Series("Unit").Points.AddXY("Nov", dt.Rows(i)("NovP"))

            Else
                Continue For
            End If
            If cnt > 11 Then
                BChart.Series("Value").Points.AddXY("Dec", dt.Rows(i)("DecS"))
                BChart.Series("Unit").Points.AddXY("Dec", dt.Rows(i)("DecP"))

            Else
                Continue For
            End If
        Next


        dt = Nothing
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub Ckh3D_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ckh3D.CheckedChanged
        ' The check box text names the view that the next click switches to, so it reads the
        ' opposite of the current state.
        If Ckh3D.Checked Then
            BChart.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
            Ckh3D.Text = "For Normal View"
        Else
            BChart.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False
            Ckh3D.Text = "For 3D View"
        End If
    End Sub

    Private Sub ChkType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkType.CheckedChanged
        If ChkType.Checked Then
            ' Both series change type together, so they always draw in the same style, and the
            ' text again names the other view.
            BChart.Series("Unit").ChartType = DataVisualization.Charting.SeriesChartType.Line
            BChart.Series("Value").ChartType = DataVisualization.Charting.SeriesChartType.Line
            ChkType.Text = "For Column View"
        Else
            BChart.Series("Unit").ChartType = DataVisualization.Charting.SeriesChartType.Column
            BChart.Series("Value").ChartType = DataVisualization.Charting.SeriesChartType.Column
            ChkType.Text = "For Line View"
        End If
    End Sub
End Class
End Namespace
