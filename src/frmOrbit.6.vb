' Draws a yearly environment chart on env_graph and supplies the solar flux formula it uses. For
' each of the 12 months, trace_environment computes the solar flux from that month's sun distance
' and reads the month's albedo and Earth IR values, then plots all three as line series. The month
' labels on the X axis are added only on the first call. The two trailing subs are public entry
' points that forward to select_orbit_type and txtSSAltitude_Leave.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Friend Class frmOrbit
	Inherits System.Windows.Forms.Form

#Region "orbital elements ploting"

    Private Sub trace_environment()
        ' Static, so it keeps its value between calls; the axis labels below are never cleared,
        ' and without this flag each redraw would add another set of 12.
        Static env_init As Boolean
        Dim mois As Integer
        Dim sea_x, sol As New ArrayList
        Dim x As New ArrayList
        Dim alb As New ArrayList
        Dim ir_x As New ArrayList
        Dim ir As New ArrayList
        Dim xm As Double
        Dim tmp As Double

        For mois = 0 To 11
            ' Puts each point in the middle of its month's label range, e.g. month 0 plots at 0.5
            ' under "J" (0 to 1).
            xm = mois + 0.5
            tmp = solar_flux(dsun(mois))
            sea_x.Add(xm)
            sol.Add(tmp)

            tmp = basDeclaration.Albedo_month(mois)
            x.Add(xm)
            alb.Add(tmp)

            tmp = basDeclaration.IR_month(mois)
            ir_x.Add(xm)
            ir.Add(tmp)
        Next
        With env_graph
            ' Every series is rebuilt on each call, so clearing first stops a second Add of the
            ' same name from failing.
            .Series.Clear()
            .Series.Add("Solar")
            .Series.Item("Solar").Points.DataBindXY(sea_x, sol)
            .Series.Item("Solar").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series.Item("Solar").ShadowOffset = 1
            .Series.Item("Solar").BorderWidth = 2
            .Series.Item("Solar").Color = Color.Yellow

            .Series.Add("Albedo")
            .Series.Item("Albedo").Points.DataBindXY(x, alb)
            .Series.Item("Albedo").ChartType = DataVisualization.Charting.SeriesChartType.Line
            ' Albedo uses the secondary Y axis, so its scale is separate from the Solar and Earth
            ' IR series.
            .Series.Item("Albedo").YAxisType = DataVisualization.Charting.AxisType.Secondary
            .Series.Item("Albedo").ShadowOffset = 1
            .Series.Item("Albedo").BorderWidth = 2
            .Series.Item("Albedo").Color = Color.Orange

            .Series.Add("Earth IR")
            .Series.Item("Earth IR").Points.DataBindXY(ir_x, ir)
            .Series.Item("Earth IR").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series.Item("Earth IR").ShadowOffset = 1
            .Series.Item("Earth IR").BorderWidth = 2
            .Series.Item("Earth IR").Color = Color.Red

            If env_init = False Then
                .ChartAreas(0).AxisX.CustomLabels.Add(0, 1, "J")
                .ChartAreas(0).AxisX.CustomLabels.Add(1, 2, "F")
                .ChartAreas(0).AxisX.CustomLabels.Add(2, 3, "M")
                .ChartAreas(0).AxisX.CustomLabels.Add(3, 4, "A")
                .ChartAreas(0).AxisX.CustomLabels.Add(4, 5, "M")
                .ChartAreas(0).AxisX.CustomLabels.Add(5, 6, "J")
                .ChartAreas(0).AxisX.CustomLabels.Add(6, 7, "J")
                .ChartAreas(0).AxisX.CustomLabels.Add(7, 8, "A")
                .ChartAreas(0).AxisX.CustomLabels.Add(8, 9, "S")
                .ChartAreas(0).AxisX.CustomLabels.Add(9, 10, "O")
                .ChartAreas(0).AxisX.CustomLabels.Add(10, 11, "N")
                .ChartAreas(0).AxisX.CustomLabels.Add(11, 12, "D")
                env_init = True
            End If
        End With
    End Sub

#End Region

#Region "Solar flux function"

    Public Function solar_flux(ByVal d As Double) As Single

        ' Spreads SunPow over a sphere of radius d (inverse square law), so doubling d cuts the
        ' flux to a quarter.
        solar_flux = SunPow / 4 / System.Math.PI / d / d / 10 ^ 6 '  W/m2

    End Function

#End Region

    Public Sub select_orbit_type_fortest()
        select_orbit_type()
    End Sub
    Public Sub txtSSAltitude_Leave_fortest(eventSender As Object, eventArgs As EventArgs)
        txtSSAltitude_Leave(eventSender, eventArgs)
    End Sub
End Class
