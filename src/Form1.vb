' Runs the whole stack calculation when Button1 is clicked. It reads the flue-gas composition,
' geometry, weather and fitting counts from the form into shared fields, then derives mole
' fractions, molecular weight, gas density and velocity. It then weighs pressure loss against
' stack effect before computing plume rise and effective height. With no fan it widens the stack
' until the loss drops below the draft; with a fan it reports one pass at the entered size. The
' effective height drives the single-core or multi-core Gaussian routine, whose concentration
' arrays are sampled at six distances, printed, saved to file, and Form2 is reopened last.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Threading
Imports ScottPlot
Imports ScottPlot.Plottables

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Order matters throughout: the inputs are parsed, then the gas properties, then the diameter
    ''' check, then plume rise, because each later step reads shared fields written by the earlier
    ''' ones (ID, IDtip, rhos, vgas, vgas_tip, TstackAVG).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'la variabile di uscita è ResultsText

        Dim atmclass As Integer
        ' These three flags are local and start as False each click, so the checkbox tests below
        ' only ever need to set them to True.
        Dim switchvalve As Boolean
        Dim pipeinlet As Boolean
        Dim pipeoutlet As Boolean

        ' Setting the thread culture makes every later ToString("F2") and string concatenation
        ' print a dot as the decimal separator, matching the invariant parsing used for the
        ' inputs.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture

        Try
            ' Every numeric field is parsed inside one Try, so a single non-numeric box aborts the
            ' whole run before any result text is cleared or written.
            ID = Convert.ToDouble(TextBox14.Text, CultureInfo.InvariantCulture)
            IDtip = Convert.ToDouble(TextBox26.Text, CultureInfo.InvariantCulture)
            stackH = Convert.ToDouble(TextBox15.Text, CultureInfo.InvariantCulture)
            N2F = Convert.ToDouble(TextBox1.Text, CultureInfo.InvariantCulture)
            O2F = Convert.ToDouble(TextBox2.Text, CultureInfo.InvariantCulture)
            ArF = Convert.ToDouble(TextBox18.Text, CultureInfo.InvariantCulture)
            CO2F = Convert.ToDouble(TextBox3.Text, CultureInfo.InvariantCulture)
            H2OF = Convert.ToDouble(TextBox7.Text, CultureInfo.InvariantCulture)
            SO2F = Convert.ToDouble(TextBox4.Text, CultureInfo.InvariantCulture)
            NO2F = Convert.ToDouble(TextBox20.Text, CultureInfo.InvariantCulture)
            H2SF = Convert.ToDouble(TextBox23.Text, CultureInfo.InvariantCulture)
            poll1F = Convert.ToDouble(TextBox6.Text, CultureInfo.InvariantCulture)
            poll2F = Convert.ToDouble(TextBox11.Text, CultureInfo.InvariantCulture)
            poll3F = Convert.ToDouble(TextBox8.Text, CultureInfo.InvariantCulture)

            MW_p1 = Convert.ToDouble(TextBox5.Text, CultureInfo.InvariantCulture)
            MW_p2 = Convert.ToDouble(TextBox10.Text, CultureInfo.InvariantCulture)
            MW_p3 = Convert.ToDouble(TextBox9.Text, CultureInfo.InvariantCulture)

            Tstack = Convert.ToDouble(TextBox12.Text, CultureInfo.InvariantCulture)
            Tamb = Convert.ToDouble(TextBox13.Text, CultureInfo.InvariantCulture)
            Pamb = Convert.ToDouble(TextBox17.Text, CultureInfo.InvariantCulture)

            vwind0 = Convert.ToDouble(TextBox19.Text, CultureInfo.InvariantCulture)

            'CHECKBOXES
            If CheckBox1.Checked = True Then
                switchvalve = True
            End If
            If CheckBox5.Checked = True Then
                pipeinlet = True
            End If
            If CheckBox6.Checked = True Then
                pipeoutlet = True
            End If
            If CheckBox7.Checked = True Then
                ' fanexist is a shared field rather than a local, so it keeps its value between
                ' clicks; both branches assign it explicitly so an unticked box resets it.
                fanexist = True
            Else
                fanexist = False
            End If

            nelbow = Convert.ToDouble(TextBox63.Text, CultureInfo.InvariantCulture)
            nmiter1 = Convert.ToDouble(TextBox78.Text, CultureInfo.InvariantCulture)
            nmiter15 = Convert.ToDouble(TextBox79.Text, CultureInfo.InvariantCulture)
            nmiter2 = Convert.ToDouble(TextBox80.Text, CultureInfo.InvariantCulture)
            nmiter3_1 = Convert.ToDouble(TextBox81.Text, CultureInfo.InvariantCulture)
            nmiter3_15 = Convert.ToDouble(TextBox82.Text, CultureInfo.InvariantCulture)
            nmiter3_2 = Convert.ToDouble(TextBox83.Text, CultureInfo.InvariantCulture)

            ' SelectedIndex is passed on unchanged as the stability class index, and it is -1 when
            ' nothing is selected in the combo box.
            atmclass = ComboBox1.SelectedIndex

            ' The field is entered as a percentage and stored as a fraction, e.g. 10 becomes 0.10.
            TH_overdesign = Convert.ToDouble(TextBox27.Text, CultureInfo.InvariantCulture) / 100

            visco = Convert.ToDouble(TextBox61.Text, CultureInfo.InvariantCulture)
            e_r = Convert.ToDouble(TextBox62.Text, CultureInfo.InvariantCulture)
        Catch ex As Exception
            MessageBox.Show("Error: Each field must hold a number. Original error: " & ex.Message)
            Exit Sub
        End Try

        ResultsText.Clear()
        ResultsText.AppendText("Start of calculation...")
        ResultsText.AppendText(Environment.NewLine)

        'assegnazione vento
        If CheckBox3.Checked = True Then
            ' When CheckBox3 is ticked, the entered speed is adjusted through v_wind using the
            ' stack height and class; otherwise the entered speed is used as is.
            vwind = v_wind(vwind0, stackH, atmclass)
        Else
            vwind = vwind0
        End If

        ' The speed is floored at 1.0 m/s here, after any height adjustment, so the plume-rise and
        ' Gaussian calls below never receive zero or a negative speed.
        If vwind <= 0 Then
            vwind = 1.0
            ResultsText.AppendText("NOTE: wind speed set to the minimum of 1 m/s (the Gaussian model requires a non-zero wind)." & vbCrLf)
        End If

        'CALCOLO MASSA E TOTALE
        massflow = N2F + O2F + ArF + CO2F + H2OF + SO2F + poll1F + poll2F + poll3F + NO2F + H2SF 'kg/h
        ' Each component's kg/h is divided by its molecular weight to give kmol/h, so the
        ' user-entered MW_p1..MW_p3 must be non-zero.
        moleflow = N2F / Mw_N2 + O2F / Mw_O2 + CO2F / Mw_CO2 + H2OF / Mw_H2O + ArF / Mw_Ar + SO2F / Mw_SO2 + poll1F / MW_p1 + poll2F / MW_p2 + poll3F / MW_p3 + NO2F / Mw_NO2 + H2SF / Mw_H2S 'kmol/h

        ' Guard against a zero/negative total flow (which would otherwise give a division by zero
        ' when the gas properties are computed below).
        If massflow <= 0 Then
            MessageBox.Show("The total flue gas mass flow must be greater than zero. Check the gas composition values.", "StackCalc", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Mole fractions divide by moleflow, so they sum to 1 when every molar mass is positive;
        ' e.g. 28 kg/h N2 plus 32 kg/h O2 gives 1 + 1 kmol/h and yN2 = yO2 = 0.5.
        yN2 = N2F / Mw_N2 / moleflow
        yO2 = O2F / Mw_O2 / moleflow
        yCO2 = CO2F / Mw_CO2 / moleflow
        yH2O = H2OF / Mw_H2O / moleflow
        yAr = ArF / Mw_Ar / moleflow
        ySO2 = SO2F / Mw_SO2 / moleflow

        yp1 = poll1F / MW_p1 / moleflow
        yp2 = poll2F / MW_p2 / moleflow
        yp3 = poll3F / MW_p3 / moleflow
        yNO2 = NO2F / Mw_NO2 / moleflow
        yH2S = H2SF / Mw_H2S / moleflow

        ' The mole-weighted average equals massflow / moleflow in exact arithmetic; with the 50/50
        ' N2/O2 example above it is about 30.
        MWgas = yN2 * Mw_N2 + yO2 * Mw_O2 + yCO2 * Mw_CO2 + yH2O * Mw_H2O + yAr * Mw_Ar + ySO2 * Mw_SO2 + yp1 * MW_p1 + yp2 * MW_p2 + yp3 * MW_p3 + yNO2 * Mw_NO2 + yH2S * Mw_H2S

        ResultsText.AppendText("Total amount of flue gas (kg/h): " & massflow)
        ResultsText.AppendText(Environment.NewLine)
        ResultsText.AppendText("Total amount of flue gas (kmol/h): " & moleflow.ToString("F2"))
        ResultsText.AppendText(Environment.NewLine)
        ResultsText.AppendText("Molecular weight of gas: " & MWgas.ToString("F2"))
        ResultsText.AppendText(Environment.NewLine)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        Dim n As Integer

        'CALCOLO GAS
        TstackAVG = Tstack

        For i = 1 To 10 'ciclo fisso che percorre 10 volte, molto peso computazionale
            ' Ideal-gas density with R = 0.0821 L·atm/(mol·K), so with Pamb in atm the result is
            ' kg/m3; e.g. MWgas 28.95, Pamb 1, T 20 °C gives 28.95 / (0.0821 × 293.15) ≈ 1.20.
            rhos = MWgas * Pamb / (0.0821 * (273.15 + TstackAVG))
            ' Volumetric flow in m3/s divided by the circular cross-section; e.g. 3600 kg/h at 1
            ' kg/m3 through ID 1 m gives 1 m3/s / 0.785 ≈ 1.27 m/s.
            vgas = massflow / rhos / 3600 / (Math.PI / 4 * ID ^ 2)
            vgas_tip = massflow / rhos / 3600 / (Math.PI / 4 * IDtip ^ 2)
            ' Fixed-point loop: the average gas temperature sets density and velocity, and these
            ' feed deltaT_stack, whose result scaled by stackH gives the next temperature. Ten
            ' passes are run with no convergence test.
            TstackAVG = Tstack - deltaT_stack(ID, vgas, Tstack, Tamb, vwind) * stackH
            ' The cap keeps the average temperature from exceeding the inlet temperature when
            ' deltaT_stack returns a negative value.
            If TstackAVG > Tstack Then
                TstackAVG = Tstack
            End If
        Next

        ResultsText.AppendText("Average speed of gas in stack: " & vgas.ToString("F2") & vbCrLf)
        reynolds = Re(rhos, vgas, ID, visco)
        ResultsText.AppendText("Reynolds number inside stack: " & reynolds.ToString("F2") & vbCrLf)
        ResultsText.AppendText("Density of gas at stack exit: " & rhos.ToString("F3") & vbCrLf)
        ResultsText.AppendText("Temperature of gas at stack exit (°C): " & TstackAVG.ToString("F2") & vbCrLf)

        Dim rhoa As Double
        ' Ambient air density uses the same ideal-gas form with a fixed air molecular weight of
        ' 28.95; this value is also reused unchanged by the fan branch below.
        rhoa = 28.95 * Pamb / (0.0821 * (273.15 + Tamb))

        If fanexist = False Then

            stackeffect = stack_effect(stackH, rhoa, rhos)
            ResultsText.AppendText("Stack effect (Pa): " & stackeffect.ToString("F2"))
            ResultsText.AppendText(Environment.NewLine)

            ' The tip is kept between 60% and 100% of the stack bore; e.g. ID 1.0 m with IDtip 0.5
            ' m becomes 0.6 m, and IDtip 1.2 m becomes 1.0 m.
            If IDtip / ID < 0.6 Then
                IDtip = ID * 0.6
            End If
            If IDtip / ID > 1 Then
                IDtip = ID
            End If
            ' The tip velocity is recomputed because IDtip may have just been clamped, and deltaH
            ' later reads vgas_tip.
            vgas_tip = massflow / rhos / 3600 / (Math.PI / 4 * IDtip ^ 2)

            deltaP = DPs(ID, IDtip, rhos, stackH, massflow, switchvalve, pipeinlet, pipeoutlet, nelbow, nmiter1, nmiter15, nmiter2, nmiter3_1, nmiter3_15, nmiter3_2)

            ResultsText.AppendText("Stack deltaP (Pa): " & deltaP.ToString("F2") & vbCrLf)

            deltaPorifice = orifice(ID, IDtip, rhos, massflow)
            ResultsText.AppendText("Tip deltaP (Pa): " & deltaPorifice.ToString("F2") & vbCrLf)

            ' Natural draft must exceed the total pressure loss; when it does not, the loop widens
            ' both diameters and repeats the full gas and pressure calculation.
            If deltaP > stackeffect Then
                ResultsText.AppendText("ERROR: Stack effect too low. Trying to increase the diameter in steps of 1 cm or put a fan..." & vbCrLf)

                ' Up to 1000 tries of +0.01 m each, so ID can grow by at most 10 m. If the
                ' condition is never met, the last tried diameters are kept and the run continues
                ' with them.
                For n = 1 To 1000

                    ID = ID + 0.01
                    ' IDtip grows by the same absolute step as ID and is not re-clamped, so their
                    ' ratio moves toward 1; e.g. 1.0/0.6 becomes 1.4/1.0 after 40 tries.
                    IDtip = IDtip + 0.01

                    ResultsText.AppendText("Tentative " & n.ToString & ":" & vbCrLf)
                    ResultsText.AppendText("Trying ID of: " & ID.ToString("F3") & " m" & vbCrLf)
                    ResultsText.AppendText("ID tip: " & IDtip.ToString("F3") & " m" & vbCrLf)

                    'CALCOLO GAS
                    TstackAVG = Tstack

                    For i = 1 To 10 'ciclo fisso che percorre 10 volte, molto peso computazionale
                        rhos = MWgas * Pamb / (0.0821 * (273.15 + TstackAVG))
                        vgas = massflow / rhos / 3600 / (Math.PI / 4 * ID ^ 2)
                        vgas_tip = massflow / rhos / 3600 / (Math.PI / 4 * IDtip ^ 2)
                        TstackAVG = Tstack - deltaT_stack(ID, vgas, Tstack, Tamb, vwind) * stackH
                        If TstackAVG > Tstack Then
                            TstackAVG = Tstack
                        End If
                    Next

                    ' Recomputed each try although none of its inputs change inside the loop.
                    rhoa = 28.95 * Pamb / (0.0821 * (273.15 + Tamb))
                    stackeffect = stack_effect(stackH, rhoa, rhos)

                    ResultsText.AppendText("Stack effect (Pa): " & stackeffect.ToString("F2"))
                    ResultsText.AppendText(Environment.NewLine)

                    deltaP = DPs(ID, IDtip, rhos, stackH, massflow, switchvalve, pipeinlet, pipeoutlet, nelbow, nmiter1, nmiter15, nmiter2, nmiter3_1, nmiter3_15, nmiter3_2)

                    ResultsText.AppendText("Stack deltaP (Pa): " & deltaP.ToString("F2") & vbCrLf)

                    deltaPorifice = orifice(ID, IDtip, rhos, massflow)
                    ResultsText.AppendText("Of which due to tip (Pa): " & deltaPorifice.ToString("F2") & vbCrLf)

                    ResultsText.AppendText(Environment.NewLine)

                    ' The loop stops at the first diameter where the loss is strictly below the
                    ' draft, so the reported ID is the smallest 1 cm step that satisfies it.
                    If deltaP < stackeffect Then
                        Exit For
                    End If

                Next

            End If

        End If

        ' With a fan the draft balance is not enforced: losses are computed once at the entered
        ' diameters after the same tip clamp, and the figures are printed.
        If fanexist Then
            stackeffect = stack_effect(stackH, rhoa, rhos)
            ResultsText.AppendText("Stack effect (Pa): " & stackeffect.ToString("F2"))
            ResultsText.AppendText(Environment.NewLine)

            If IDtip / ID < 0.6 Then
                IDtip = ID * 0.6
            End If
            If IDtip / ID > 1 Then
                IDtip = ID
            End If
            vgas_tip = massflow / rhos / 3600 / (Math.PI / 4 * IDtip ^ 2)

            deltaP = DPs(ID, IDtip, rhos, stackH, massflow, switchvalve, pipeinlet, pipeoutlet, nelbow, nmiter1, nmiter15, nmiter2, nmiter3_1, nmiter3_15, nmiter3_2)
            ResultsText.AppendText("Stack deltaP (Pa): " & deltaP.ToString("F2") & vbCrLf)
            deltaPorifice = orifice(ID, IDtip, rhos, massflow)
            ResultsText.AppendText("Tip deltaP (Pa): " & deltaPorifice.ToString("F2") & vbCrLf)

            ResultsText.AppendText("ID of: " & ID.ToString("F3") & " m" & vbCrLf)
            ResultsText.AppendText("ID tip: " & IDtip.ToString("F3") & " m" & vbCrLf)
            ResultsText.AppendText("Stack effect (Pa): " & stackeffect.ToString("F2"))
            ResultsText.AppendText(Environment.NewLine)
            ResultsText.AppendText("Stack deltaP (Pa): " & deltaP.ToString("F2") & vbCrLf)
            deltaPorifice = orifice(ID, IDtip, rhos, massflow)
            ResultsText.AppendText("Of which due to tip (Pa): " & deltaPorifice.ToString("F2") & vbCrLf)
            ResultsText.AppendText(Environment.NewLine)

        End If

        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ' Reynolds number is recomputed here because ID and vgas may have changed during the
        ' diameter search; the friction factor then uses this value and the roughness e_r.
        reynolds = Re(rhos, vgas, ID, visco)
        ResultsText.AppendText("Reynolds number inside stack: " & reynolds.ToString("F2") & vbCrLf)
        darcy = darcy_func(ID, reynolds, e_r)
        ResultsText.AppendText("Darcy inside stack: " & darcy.ToString("F4") & vbCrLf)
        ResultsText.AppendText("Average speed of gas in stack: " & vgas.ToString("F2"))
        ResultsText.AppendText(Environment.NewLine)
        ResultsText.AppendText("Density of gas at stack exit: " & rhos.ToString("F3"))
        ResultsText.AppendText(Environment.NewLine)
        ResultsText.AppendText("Temperature of gas at stack exit (°C): " & TstackAVG.ToString("F2"))
        ResultsText.AppendText(Environment.NewLine)

        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ' Plume rise uses the tip diameter and tip velocity, not the bore values, together with
        ' the final average temperature and the wind and class chosen above.
        dH = deltaH(massflow, TstackAVG, Tamb, IDtip, vgas_tip, vwind, atmclass)
        ResultsText.AppendText("Plume rise (m): " & dH.ToString("F2") & vbCrLf)

        ' Effective height is the physical height plus plume rise, and it is the only geometric
        ' input the Gaussian routines receive.
        He = dH + stackH
        ResultsText.AppendText("Effective stack height (m): " & He.ToString("F2") & vbCrLf)

        ResultsText.AppendText("Calculating gaussian model for pollutant dispersion..." & vbCrLf)

        ' The stopwatch brackets only the dispersion call, so the printed time excludes the stack
        ' calculation and the file saving.
        Dim timer As New Stopwatch()
        timer.Restart() ' Stop, reset, and restart the timer.

        ' CheckBox4 selects the multi-core routine; both routines take the same arguments, and the
        ' concentration arrays are read only after the chosen one returns.
        If CheckBox4.Checked Then
            Call gaussianmodel_MP(He, atmclass, vwind, SO2F, NO2F, H2SF, poll1F, poll2F, poll3F)
            ResultsText.AppendText("Gaussian model completed: MULTI core code used" & vbCrLf)
        Else
            Call gaussianmodel(He, atmclass, vwind, SO2F, NO2F, H2SF, poll1F, poll2F, poll3F)
            ResultsText.AppendText("Gaussian model completed: SINGLE core code used" & vbCrLf)
        End If
        timer.Stop()

        ResultsText.AppendText("Time (ms): " & timer.ElapsedMilliseconds.ToString & vbCrLf)

        ' Each array is read at index 100 here and at 500, 1000, 2000, 5000 and 10000 below, so
        ' those arrays must have at least 10001 elements.
        ResultsText.AppendText("Concentration of SO2 at 100 m (ug/m3): " & concSO2(100) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 100 m (ug/m3): " & concNO2(100) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 100 m (ug/m3): " & concH2S(100) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 100 m (ug/m3): " & concp1(100) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 100 m (ug/m3): " & concp2(100) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 100 m (ug/m3): " & concp3(100) & vbCrLf)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ResultsText.AppendText("Concentration of SO2 at 500 m (ug/m3): " & concSO2(500) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 500 m (ug/m3): " & concNO2(500) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 500 m (ug/m3): " & concH2S(500) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 500 m (ug/m3): " & concp1(500) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 500 m (ug/m3): " & concp2(500) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 500 m (ug/m3): " & concp3(500) & vbCrLf)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ResultsText.AppendText("Concentration of SO2 at 1000 m (ug/m3): " & concSO2(1000) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 1000 m (ug/m3): " & concNO2(1000) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 1000 m (ug/m3): " & concH2S(1000) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 1000 m (ug/m3): " & concp1(1000) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 1000 m (ug/m3): " & concp2(1000) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 1000 m (ug/m3): " & concp3(1000) & vbCrLf)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ResultsText.AppendText("Concentration of SO2 at 2000 m (ug/m3): " & concSO2(2000) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 2000 m (ug/m3): " & concNO2(2000) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 2000 m (ug/m3): " & concH2S(2000) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 2000 m (ug/m3): " & concp1(2000) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 2000 m (ug/m3): " & concp2(2000) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 2000 m (ug/m3): " & concp3(2000) & vbCrLf)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ResultsText.AppendText("Concentration of SO2 at 5000 m (ug/m3): " & concSO2(5000) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 5000 m (ug/m3): " & concNO2(5000) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 5000 m (ug/m3): " & concH2S(5000) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 5000 m (ug/m3): " & concp1(5000) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 5000 m (ug/m3): " & concp2(5000) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 5000 m (ug/m3): " & concp3(5000) & vbCrLf)
        ResultsText.AppendText("--------------------------------------------------------" & vbCrLf)

        ResultsText.AppendText("Concentration of SO2 at 10000 m (ug/m3): " & concSO2(10000) & vbCrLf)
        ResultsText.AppendText("Concentration of NO2 at 10000 m (ug/m3): " & concNO2(10000) & vbCrLf)
        ResultsText.AppendText("Concentration of H2S at 10000 m (ug/m3): " & concH2S(10000) & vbCrLf)
        ResultsText.AppendText("Concentration of P1 at 10000 m (ug/m3): " & concp1(10000) & vbCrLf)
        ResultsText.AppendText("Concentration of P2 at 10000 m (ug/m3): " & concp2(10000) & vbCrLf)
        ResultsText.AppendText("Concentration of P3 at 10000 m (ug/m3): " & concp3(10000) & vbCrLf)

        ' Saving data
        ResultsText.AppendText("Saving data..." & vbCrLf)
        ' The CSV and XLS saves each have their own Try, so a failure in one still lets the other
        ' run and the final line be written.
        Try
            salvataggio(percorsoCSV)
        Catch ex As Exception
            MessageBox.Show("Error: Impossibile to save the file with the dispersion points. Maybe the user does not have the right to write in the folder? Original error: " & ex.Message)
        End Try
        ' The XLS file is written only when excelInstalled is True and the user ticked CheckBox2.
        If excelInstalled And CheckBox2.Checked = True Then

            Try
                salvataggioXLS(percorsoXLS)
            Catch ex As Exception
                MessageBox.Show("Error: Impossibile to save the EXCEL file with the dispersion points. Maybe the user does not have the right to write in the folder? Original error: " & ex.Message)
            End Try


        End If
        ResultsText.AppendText("END PROGRAM" & vbCrLf)


        ' Any open Form2 is closed first, so the Show call below opens a new default instance
        ' instead of reusing one already on screen.
        If Not Form2 Is Nothing Then
            If Not Form2.IsDisposed Then
                Form2.Close()
            End If
        End If

        Form2.Show()

    End Sub

End Class
