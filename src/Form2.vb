' Plots six ground-level concentration series on a chart and fills read-only text boxes with stack
' and flow figures when the form opens. The form computes none of these figures except the orifice
' pressure drop; everything else is read from shared values. Most numbers are shown to two
' decimals. For each concentration series, the form shows its peak value and the array index where
' that peak first occurs.
Imports ScottPlot

Public Class Form2
    ''' <summary>
    ''' The chart control is created in code and only attached to the form when it loads.
    ''' </summary>
    Private FormsPlot1 As New ScottPlot.WinForms.FormsPlot
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormsPlot1.Dock = DockStyle.Fill
        Me.Controls.Add(FormsPlot1)
        ' Index 0 puts the chart at the front of the z-order. Docking is laid out from the back
        ' forward, so this Fill control takes whatever space other docked controls leave.
        Me.Controls.SetChildIndex(FormsPlot1, 0)
        FormsPlot1.Plot.Clear()

        ' A Signal plots each value at an X equal to its array index, with a default spacing of 1.
        Dim SO2plot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concSO2)
        Dim H2Splot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concH2S)
        Dim NO2plot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concNO2)
        Dim p1plot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concp1)
        Dim p2plot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concp2)
        Dim p3plot As Plottables.Signal = FormsPlot1.Plot.Add.Signal(concp3)
        ' A marker size of 0 draws each series as a bare line.
        SO2plot.MarkerSize = 0
        H2Splot.MarkerSize = 0
        NO2plot.MarkerSize = 0
        p1plot.MarkerSize = 0
        p2plot.MarkerSize = 0
        p3plot.MarkerSize = 0
        SO2plot.LineWidth = 2
        H2Splot.LineWidth = 2
        NO2plot.LineWidth = 2
        p1plot.LineWidth = 2
        p2plot.LineWidth = 2
        p3plot.LineWidth = 2
        SO2plot.LegendText = "SO2 concentration"
        H2Splot.LegendText = "H2S concentration"
        NO2plot.LegendText = "NO2 concentration"
        p1plot.LegendText = "Pollutant p1"
        p2plot.LegendText = "Pollutant p2"
        p3plot.LegendText = "Pollutant p3"
        FormsPlot1.Plot.Title("Pollutant dispersion at ground")
        FormsPlot1.Plot.XLabel("Distance from stack (m)")
        FormsPlot1.Plot.YLabel("Pollutant (ug/m3)")
        ' Redraws the chart once all series, labels and the title are set.
        FormsPlot1.Refresh()

        TextBox28.Text = massflow.ToString("F2")

        TextBox29.Text = moleflow.ToString("F2")

        TextBox30.Text = vgas_tip.ToString("F2")

        TextBox31.Text = TstackAVG.ToString("F2")

        TextBox32.Text = stackeffect.ToString("F2")

        TextBox33.Text = deltaP.ToString("F2")

        TextBox34.Text = ID.ToString("F2")

        TextBox35.Text = dH.ToString("F2")

        TextBox36.Text = He.ToString("F2")

        TextBox37.Text = vwind.ToString("F2")

        ' Computed from the stack diameter, tip diameter, density and mass flow.
        Dim pressure_drop As Double = orifice(ID, IDtip, rhos, massflow)
        TextBox57.Text = pressure_drop.ToString("F2")

        TextBox58.Text = IDtip.ToString("F2")

        TextBox59.Text = vgas.ToString("F2")

        ' Print the highest concS02
        Dim concmax As Double = Linq.Enumerable.Max(concSO2)
        ' IndexOf returns the first matching position, so {1, 5, 5} gives 1; this is the same X
        ' position as on the chart. Max throws on an empty array.
        Dim maxindex As Integer = Array.IndexOf(concSO2, concmax)
        TextBox64.Text = concmax.ToString("F2")
        TextBox70.Text = maxindex.ToString

        ' Print the highest concNO2
        concmax = Linq.Enumerable.Max(concNO2)
        maxindex = Array.IndexOf(concNO2, concmax)
        TextBox65.Text = concmax.ToString("F2")
        TextBox71.Text = maxindex.ToString

        ' Print the highest concH2S
        concmax = Linq.Enumerable.Max(concH2S)
        maxindex = Array.IndexOf(concH2S, concmax)
        TextBox66.Text = concmax.ToString("F2")
        TextBox72.Text = maxindex.ToString


        ' Print the highest concp1
        concmax = Linq.Enumerable.Max(concp1)
        maxindex = Array.IndexOf(concp1, concmax)
        TextBox67.Text = concmax.ToString("F2")
        TextBox73.Text = maxindex.ToString

        ' Print the highest concp2
        concmax = Linq.Enumerable.Max(concp2)
        maxindex = Array.IndexOf(concp2, concmax)
        TextBox68.Text = concmax.ToString("F2")
        TextBox74.Text = maxindex.ToString

        ' Print the highest concp3
        concmax = Linq.Enumerable.Max(concp3)
        maxindex = Array.IndexOf(concp3, concmax)
        TextBox69.Text = concmax.ToString("F2")
        TextBox75.Text = maxindex.ToString

        ' Density is shown to three decimals and height to one.
        TextBox76.Text = rhos.ToString("F3")

        TextBox77.Text = stackH.ToString("F1")


    End Sub

    ''' <summary>
    ''' Empty handler with no effect.
    ''' </summary>
    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub
End Class
