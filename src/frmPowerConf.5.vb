' Builds four charts from the battery model in power_bat: discharge and charge curves over a
' normalised time axis, available capacity against temperature, and self-discharge over time. Each
' routine samples its model into paired x and y ArrayLists, clears the target chart's series, and
' binds one Spline series per case with DataBindXY. The discharge and charge curves have the same
' shape. Each is a quadratic up to a first break time, then a straight line to a middle time, then
' a closing quadratic or cubic. Break times and levels come from power_bat coefficient arrays,
' shifted either by log10 of a C-rate or by the temperature minus 25°C, and a Checked control
' picks which family is drawn. The routines share only power_bat and the charts, and every call
' replaces the series it draws.
Option Explicit On
Option Infer Off
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form

#Region "Functions and procedures"
	'This procedure draw the battery discharge curve
	Private Sub trace_discharge_bat()
		'Declaration of variables
		Dim t_decharge As Double
		Dim t_milieu As Double
		Dim t As Double
		Dim s As Double
		' y holds the opening quadratic's coefficients for t², t and the constant, and z holds
		' those of the closing quadratic.
		Dim y(2) As Double
		Dim z(2) As Double
		' C-rates of the four curves in the current family, matching the series names "0.2 C" to
		' "2 C".
		Dim curr(3) As Single
		Dim j, k As Integer
		Dim vx0 As New ArrayList()
		Dim vy0 As New ArrayList()
		Dim vx1 As New ArrayList()
		Dim vy1 As New ArrayList()
		Dim vx2 As New ArrayList()
		Dim vy2 As New ArrayList()
		Dim vx3 As New ArrayList()
		Dim vy3 As New ArrayList()
		Dim i As Integer
		Dim p0_, p1_, p2_, p100_ As Single
		Dim p_ As Double

		If bat_dch_opt_courant.Checked = True Then  ''Tensions a courant optimise

			' Definition du courant optimisé
			curr(0) = 0.2 : curr(1) = 0.5 : curr(2) = 1 : curr(3) = 2
			For k = 0 To 3
				' Break times are stored as percentages: index 0 is the base and index 2 is the
				' change per decade of current. Dividing by 100 puts them on a 0 to 1 axis. At
				' curr = 1 the log term is 0, so the base values are used; at 0.2 it is about
				' -0.699 and at 2 about 0.301.
				t_decharge = (power_bat.de1(0) + power_bat.de1(2) * Math.Log10(curr(k))) / 100
				t_milieu = (power_bat.de2(0) + power_bat.de2(2) * Math.Log10(curr(k))) / 100
				' Levels use index 3 as the base and index 5 per decade of current. p0_ is the
				' value at t = 0, p1_ at t_decharge, p2_ at t_milieu and p100_ at t = 1.
				p0_ = power_bat.de0(3) + power_bat.de0(5) * Math.Log10(curr(k))
				p1_ = power_bat.de1(3) + power_bat.de1(5) * Math.Log10(curr(k))
				p2_ = power_bat.de2(3) + power_bat.de2(5) * Math.Log10(curr(k))
				p100_ = power_bat.de100(3) + power_bat.de100(5) * Math.Log10(curr(k))
				' s is the slope of the middle straight segment. The fit needs 0 < t_decharge <
				' t_milieu < 1, because t_decharge, t_milieu - t_decharge and (t_milieu - 1)² are
				' all divisors.
				s = (p2_ - p1_) / (t_milieu - t_decharge)
				' With y(1) = s - 2·t_decharge·y(0), the quadratic at t_decharge becomes
				' -y(0)·t_decharge² + s·t_decharge + p0_, and this y(0) turns that into p1_. The
				' first piece therefore starts at p0_ and meets the line at p1_ with the line's
				' slope s.
				y(0) = (s * t_decharge + p0_ - p1_) / t_decharge / t_decharge
				y(1) = s - 2 * t_decharge * y(0)
				y(2) = p0_
				' The denominator equals -(t_milieu - 1)². With the next two lines this gives a
				' quadratic worth p2_ with slope s at t_milieu and p100_ at t = 1, so all three
				' pieces join without jumps or kinks.
				z(0) = (p2_ - p100_ + s * (1 - t_milieu)) / (2 * t_milieu - 1 - t_milieu * t_milieu)
				z(1) = s - 2 * t_milieu * z(0)
				z(2) = z(0) * (2 * t_milieu - 1) - s + p100_
				'Draw the curves
				With bat_decharge_graph
					For i = 0 To 100
						' t steps by 0.01 from 0 to 1, so each curve gets 101 points.
						t = 0.01 * i
						' The pieces have equal values where they meet, so which side takes a
						' boundary point does not change the curve.
						If t <= t_decharge Then
							p_ = y(0) * t * t + y(1) * t + y(2)
						ElseIf (t > t_decharge And t < t_milieu) Then
							p_ = s * (t - t_decharge) + p1_
						Else
							p_ = z(0) * t * t + z(1) * t + z(2)
						End If
						' k selects the list pair of the curve being sampled.
						Select Case k
							Case 0
								vx0.Add(t)
								vy0.Add(p_)
							Case 1
								vx1.Add(t)
								vy1.Add(p_)
							Case 2
								vx2.Add(t)
								vy2.Add(p_)
							Case 3
								vx3.Add(t)
								vy3.Add(p_)
						End Select
					Next
				End With
			Next

			With bat_decharge_graph
				' Series are cleared first so that a repeat call replaces them instead of adding
				' duplicates. Each name is both the legend text and the key used to look the
				' series up.
				.Series.Clear()
				.Series.Add("0.2 C")
				.Series("0.2 C").Points.DataBindXY(vx0, vy0)
				.Series("0.2 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0.2 C").ShadowOffset = 1 : .Series("0.2 C").Color = Color.Blue
				.Series.Add("0.5 C")
				.Series("0.5 C").Points.DataBindXY(vx1, vy1)
				.Series("0.5 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0.5 C").ShadowOffset = 1 : .Series("0.5 C").Color = Color.Yellow
				.Series.Add("C")
				.Series("C").Points.DataBindXY(vx2, vy2)
				.Series("C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("C").ShadowOffset = 1 : .Series("C").Color = Color.Orange
				.Series.Add("2 C")
				.Series("2 C").Points.DataBindXY(vx3, vy3)
				.Series("2 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("2 C").ShadowOffset = 1 : .Series("2 C").Color = Color.Red
			End With
		Else ''Temperature optimisee

			For k = 0 To 3
				' j is the temperature (-25, 0, 25, 50°C), and j - 25 is its offset from 25°C, so
				' the 25°C curve uses the bare base values.
				j = -25 + k * 25
				' This family takes index 1 for times and index 4 for levels, as changes per
				' degree, in place of the log-current indexes 2 and 5.
				t_decharge = (power_bat.de1(0) + power_bat.de1(1) * (j - 25)) / 100
				t_milieu = (power_bat.de2(0) + power_bat.de2(1) * (j - 25)) / 100
				p0_ = power_bat.de0(3) + power_bat.de0(4) * (j - 25)
				p1_ = power_bat.de1(3) + power_bat.de1(4) * (j - 25)
				p2_ = power_bat.de2(3) + power_bat.de2(4) * (j - 25)
				p100_ = power_bat.de100(3) + power_bat.de100(4) * (j - 25)
				s = (p2_ - p1_) / (t_milieu - t_decharge)
				y(0) = (s * t_decharge + p0_ - p1_) / t_decharge / t_decharge
				y(1) = s - 2 * t_decharge * y(0)
				y(2) = p0_
				z(0) = (p2_ - p100_ + s * (1 - t_milieu)) / (2 * t_milieu - 1 - t_milieu * t_milieu)
				z(1) = s - 2 * t_milieu * z(0)
				z(2) = z(0) * (2 * t_milieu - 1) - s + p100_
				'Draw the curves
				For i = 0 To 100
					t = 0.01 * i
					' Strict < here and <= in the current family give the same curve, because the
					' pieces are continuous.
					If t < t_decharge Then
						p_ = y(0) * t * t + y(1) * t + y(2)
					ElseIf (t >= t_decharge And t <= t_milieu) Then
						p_ = s * (t - t_decharge) + p1_
					Else
						p_ = z(0) * t * t + z(1) * t + z(2)
					End If
					Select Case (k)
						Case 0
							vx0.Add(t)
							vy0.Add(p_)
						Case 1
							vx1.Add(t)
							vy1.Add(p_)
						Case 2
							vx2.Add(t)
							vy2.Add(p_)
						Case 3
							vx3.Add(t)
							vy3.Add(p_)
					End Select
				Next

			Next
			With bat_decharge_graph
				' Only this family sets the chart title.
				.Titles(0).Text = "Discharge characteristics at Cnom"
				.Series.Clear()
				.Series.Add("-25°C")
				.Series("-25°C").Points.DataBindXY(vx0, vy0)
				.Series("-25°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				' BorderWidth 2 draws these lines thicker than the default.
				.Series("-25°C").ShadowOffset = 1 : .Series("-25°C").BorderWidth = 2 : .Series("-25°C").Color = Color.Blue
				'Draw the curve with the medium temperature
				.Series.Add("0°C")
				.Series("0°C").Points.DataBindXY(vx1, vy1)
				.Series("0°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0°C").ShadowOffset = 1 : .Series("0°C").BorderWidth = 2 : .Series("0°C").Color = Color.Yellow
				'Draw the curve with the higher temperature
				.Series.Add("25°C")
				.Series("25°C").Points.DataBindXY(vx2, vy2)
				.Series("25°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("25°C").ShadowOffset = 1 : .Series("25°C").BorderWidth = 2 : .Series("25°C").Color = Color.Orange
				.Series.Add("50°C")
				.Series("50°C").Points.DataBindXY(vx3, vy3)
				.Series("50°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("50°C").ShadowOffset = 1 : .Series("50°C").BorderWidth = 2 : .Series("50°C").Color = Color.Red
			End With
		End If

	End Sub

	'Draw the available capacity in fonction of temperature
	Private Sub trace_capacity_temp()
		' Declaration of variables
		Dim t As Integer
		Dim ct As Double
		Dim t_min, t_max As Integer
		Dim j As Integer
		Dim vx0 As New ArrayList()
		Dim vy0 As New ArrayList()
		Dim vx1 As New ArrayList()
		Dim vy1 As New ArrayList()
		Dim vx2 As New ArrayList()
		Dim vy2 As New ArrayList()

		' The two limits are ordered so that t_min <= t_max whichever is larger. Int rounds toward
		' minus infinity, so -20.5 becomes -21.
		If power_bat.tbatmin > power_bat.tbat99 Then
			t_max = Int(power_bat.tbatmin)
			t_min = Int(power_bat.tbat99)
		Else
			t_min = Int(power_bat.tbatmin)
			t_max = Int(power_bat.tbat99)
		End If
		t = t_max - t_min

		' Starting j at 2 makes ct run from t_min + 1 to t_max, one point per degree, so t_min
		' itself is not plotted. For example, limits -20 and 45 give 65 points from -19 to 45.
		' Equal limits give t = 0, the loop does not run, and the series are empty.
		For j = 2 To t + 1
			ct = t_min + (j - 1)
			Dim x, y As Single
			x = CSng(ct)
			' Available capacity in percent is the current derating factor at the given rate times
			' the temperature factor at ct times 100. The rates 0.1, 1 and 10 match the series
			' names.
			y = CSng(power_bat.derating_current(0.1) * power_bat.derating_temp(ct) * 100)
			vx0.Add(x) : vy0.Add(y)
			y = CSng(power_bat.derating_current(1.0) * power_bat.derating_temp(ct) * 100)
			vx1.Add(x) : vy1.Add(y)
			y = CSng(power_bat.derating_current(10.0) * power_bat.derating_temp(ct) * 100)
			vx2.Add(x) : vy2.Add(y)

		Next
		With bat_cdispo_graph
			.Titles(0).Text = "Available capacity"
			.Series.Clear()
			.Series.Add("0.1 C")
			.Series("0.1 C").Points.DataBindXY(vx0, vy0)
			.Series("0.1 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("0.1 C").ShadowOffset = 1 : .Series("0.1 C").Color = Color.Blue
			.Series.Add("C")
			.Series("C").Points.DataBindXY(vx1, vy1)
			.Series("C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("C").ShadowOffset = 1 : .Series("C").Color = Color.Orange
			.Series.Add("10 C")
			.Series("10 C").Points.DataBindXY(vx2, vy2)
			.Series("10 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("10 C").ShadowOffset = 1 : .Series("10 C").Color = Color.Red
		End With

	End Sub

	'This procedure draw the battery charge curve
	Private Sub trace_charge_bat()
		'Declaration of variables
		Dim new_temps As Double
		Dim temp_charge As Double
		Dim temp_milieu As Double
		Dim vit_max As Double
		Dim t As Double
		Dim s As Double
		Dim y(2) As Double
		' z holds four coefficients because the last charge segment is a cubic.
		Dim z(3) As Double
		Dim curr(2) As Single
		Dim j As Integer
		Dim k As Integer
		Dim n As Integer
		Dim vx0 As New ArrayList()
		Dim vy0 As New ArrayList()
		Dim vx1 As New ArrayList()
		Dim vy1 As New ArrayList()
		Dim vx2 As New ArrayList()
		Dim vy2 As New ArrayList()
		Dim vx3 As New ArrayList()
		Dim vy3 As New ArrayList()
		Dim i As Integer
		Dim p0_, p1_, p2_, p3_ As Single
		Dim p_ As Double

		If bat_ch_opt_courant.Checked = True Then 'Generate the chart with the same current o


			' vit_max is the end of the x axis, 0.1 past a time built from och(0) plus or minus
			' och(2). The choice between plus and minus follows the sign of och(1).
			If power_bat.och(1) >= 0 Then
				vit_max = (power_bat.och(0) + power_bat.och(2)) / 100 + 0.1
			Else
				vit_max = (power_bat.och(0) - power_bat.och(2)) / 100 + 0.1
			End If

			'' definition du courant optimise = constant quelque soit la temperature
			curr(0) = 0.2 : curr(1) = 0.5 : curr(2) = 1

			For k = 0 To 2 'Generate chart depend of the current
				temp_charge = (power_bat.ch1(0) + power_bat.ch1(2) * Math.Log10(curr(k))) / 100
				temp_milieu = (power_bat.ch2(0) + power_bat.ch2(2) * Math.Log10(curr(k))) / 100
				new_temps = (power_bat.och(0) + power_bat.och(2) * Math.Log10(curr(k))) / 100
				p0_ = power_bat.ch0(3) + power_bat.ch0(5) * Math.Log10(curr(k))
				p1_ = power_bat.ch1(3) + power_bat.ch1(5) * Math.Log10(curr(k))
				p2_ = power_bat.ch2(3) + power_bat.ch2(5) * Math.Log10(curr(k))
				p3_ = power_bat.och(3) + power_bat.och(5) * Math.Log10(curr(k))
				s = (p2_ - p1_) / (temp_milieu - temp_charge)
				y(0) = (s * temp_charge + p0_ - p1_) / temp_charge / temp_charge
				y(1) = s - 2 * temp_charge * y(0)
				y(2) = p0_

				' z is an array, so define_p3 can set its elements. They are read afterwards as
				' the cubic's coefficients for t³, t², t and the constant.
				power_bat.define_p3(s, temp_milieu, new_temps, p2_, p3_, z)
				' The x step is 0.02 and the point count is Truncate(vit_max / 0.02). For example,
				' vit_max = 1.0 gives 50 points from t = 0 to 0.98. Unlike the discharge axis,
				' this one can end before or after 1.
				For j = 0 To Math.Truncate(vit_max / 0.02) - 1
					t = 0.02 * j

					If t <= temp_charge Then

						p_ = y(0) * t * t + y(1) * t + y(2)
					ElseIf (t > temp_charge And t < temp_milieu) Then
						p_ = s * (t - temp_charge) + p1_
					Else
						' Past temp_milieu the curve follows the cubic built by define_p3 instead
						' of a quadratic.
						p_ = z(0) * t ^ 3 + z(1) * t * t + z(2) * t + z(3)
					End If
					Select Case k
						Case 0
							vx0.Add(t)
							vy0.Add(p_)
						Case 1
							vx1.Add(t)
							vy1.Add(p_)
						Case 2
							vx2.Add(t)
							vy2.Add(p_)
					End Select
				Next
			Next

			With bat_charge_graph
				.Titles(0).Text = "Charge characteristics at 25°C"
				.Series.Clear()
				.Series.Add("0.2 C")
				.Series("0.2 C").Points.DataBindXY(vx0, vy0)
				.Series("0.2 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0.2 C").ShadowOffset = 1 : .Series("0.2 C").BorderWidth = 2 : .Series("0.2 C").Color = Color.Yellow
				.Series.Add("0.5 C")
				.Series("0.5 C").Points.DataBindXY(vx1, vy1)
				.Series("0.5 C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0.5 C").ShadowOffset = 1 : .Series("0.5 C").BorderWidth = 2 : .Series("0.5 C").Color = Color.Orange
				.Series.Add("C")
				.Series("C").Points.DataBindXY(vx2, vy2)
				.Series("C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("C").ShadowOffset = 1 : .Series("C").BorderWidth = 2 : .Series("C").Color = Color.Red
			End With
		Else ''Generate chart regards to difference temperature value

			' The expression is new_temps at whichever end temperature makes it largest: 50°C
			' (offset +25) when och(1) >= 0, or -25°C (offset -50) otherwise. Adding 0.1 lets
			' every curve's last point fit on the axis.
			If power_bat.och(1) >= 0 Then
				vit_max = (power_bat.och(0) + power_bat.och(1) * 25) / 100 + 0.1
			Else
				vit_max = (power_bat.och(0) - power_bat.och(1) * 50) / 100 + 0.1
			End If

			For k = 0 To 3
				n = -25 + k * 25
				' n is the temperature here: -25, 0, 25 and 50°C for k = 0 to 3.
				temp_charge = (power_bat.ch1(0) + power_bat.ch1(1) * (n - 25)) / 100
				temp_milieu = (power_bat.ch2(0) + power_bat.ch2(1) * (n - 25)) / 100
				new_temps = (power_bat.och(0) + power_bat.och(1) * (n - 25)) / 100
				p0_ = power_bat.ch0(3) + power_bat.ch0(4) * (n - 25)
				p1_ = power_bat.ch1(3) + power_bat.ch1(4) * (n - 25)
				p2_ = power_bat.ch2(3) + power_bat.ch2(4) * (n - 25)
				p3_ = power_bat.och(3) + power_bat.och(4) * (n - 25)
				s = (p2_ - p1_) / (temp_milieu - temp_charge)
				y(0) = (s * temp_charge + p0_ - p1_) / temp_charge / temp_charge
				y(1) = s - 2 * temp_charge * y(0)
				y(2) = p0_

				power_bat.define_p3(s, temp_milieu, new_temps, p2_, p3_, z)
				For i = 0 To Math.Truncate(vit_max / 0.02) - 1
					t = 0.02 * i

					If t <= temp_charge Then
						p_ = y(0) * t * t + y(1) * t + y(2)
					ElseIf (t > temp_charge And t < temp_milieu) Then
						p_ = s * (t - temp_charge) + p1_
					Else
						p_ = z(0) * t ^ 3 + z(1) * t * t + z(2) * t + z(3)
					End If
					Select Case k
						Case 0
							vx0.Add(t)
							vy0.Add(p_)
						Case 1
							vx1.Add(t)
							vy1.Add(p_)
						Case 2
							vx2.Add(t)
							vy2.Add(p_)
						Case 3
							vx3.Add(t)
							vy3.Add(p_)
					End Select
				Next
			Next
			With bat_charge_graph
				.Titles(0).Text = "Charge characteristics at Cnom"
				.Series.Clear()
				'Draw the curve with the lowest temperature
				.Series.Add("-25°C")
				.Series("-25°C").Points.DataBindXY(vx0, vy0)
				.Series("-25°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("-25°C").ShadowOffset = 1 : .Series("-25°C").Color = Color.Blue
				'Draw the curve with the medium temperature
				.Series.Add("0°C")
				.Series("0°C").Points.DataBindXY(vx1, vy1)
				.Series("0°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("0°C").ShadowOffset = 1 : .Series("0°C").Color = Color.Yellow
				'Draw the curve with the higher temperature
				.Series.Add("25°C")
				.Series("25°C").Points.DataBindXY(vx2, vy2)
				.Series("25°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("25°C").ShadowOffset = 1 : .Series("25°C").Color = Color.Orange
				.Series.Add("50°C")
				.Series("50°C").Points.DataBindXY(vx3, vy3)
				.Series("50°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
				.Series("50°C").ShadowOffset = 1 : .Series("50°C").Color = Color.Red
			End With
		End If
	End Sub


	' Draw the chart about the self-discharge
	Private Sub trace_autodecharge()
		'Declaration variables
		Dim t As Integer 'Time
		Dim perte As Single 'Self-discharge
		Dim var_t As Integer
		Dim vx0 As New ArrayList() 'Temps
		Dim vy0 As New ArrayList() 'Charge
		Dim vx50 As New ArrayList() 'Temps
		Dim vy50 As New ArrayList() 'Charge
		Dim vx25 As New ArrayList() 'Temps
		Dim vy25 As New ArrayList() 'Charge

		' The plot spans 1.5 time constants at 0°C, with one point per time unit. For example, tc0
		' = 400 gives 600 points.
		var_t = Int(power_bat.tc0 * 1.5)

		For t = 0 To var_t - 1
			' This is exponential decay from 100%. At t = tc0 the remaining charge is 100/e, about
			' 36.8%.
			perte = 100 * Math.Exp(-t / power_bat.tc0) 'self-discharge at 0°C
			vx0.Add(CSng(t)) : vy0.Add(perte)
			' The 25°C time constant is interpolated on a log scale halfway between 0 and 50°C:
			' tc0·(tc50/tc0)^(25/50) = √(tc0·tc50). For example, tc0 = 400 and tc50 = 100 give
			' 200.
			perte = 100 * Math.Exp(-t / (power_bat.tc0 * Math.Exp(Math.Log(power_bat.tc50 / power_bat.tc0) * 25 / 50))) 'self-discharge at 25°C
			vx25.Add(CSng(t)) : vy25.Add(perte)
			perte = 100 * Math.Exp(-t / power_bat.tc50) 'self-discharge at 50°C
			vx50.Add(CSng(t)) : vy50.Add(perte)
		Next

		With bat_auto_graph
			.Titles(0).Text = "Batteries self-discharge"
			' The y axis is fixed at 0 to 100 so the three percentage curves share one scale.
			.ChartAreas.Item(0).AxisY.Minimum = 0
			.ChartAreas.Item(0).AxisY.Maximum = 100
			.Series.Clear()
			.Series.Add("0°C")
			.Series("0°C").Points.DataBindXY(vx0, vy0)
			.Series("0°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("0°C").ShadowOffset = 1 : .Series("0°C").Color = Color.Blue
			.Series.Add("25°C")
			.Series("25°C").Points.DataBindXY(vx25, vy25)
			.Series("25°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("25°C").ShadowOffset = 1 : .Series("25°C").Color = Color.Orange
			.Series.Add("50°C")
			.Series("50°C").Points.DataBindXY(vx50, vy50)
			.Series("50°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
			.Series("50°C").ShadowOffset = 1 : .Series("50°C").Color = Color.Red
		End With
	End Sub

#End Region
End Class
