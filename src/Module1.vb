' Sizes a flue-gas stack and estimates ground-level pollutant concentrations downwind of it. The
' hydraulic part adds fitting and friction losses, a tip-orifice loss and the stack draft. The
' dispersion part scales wind speed to stack height, computes plume rise and fills six
' concentration arrays along the wind axis at 1 m steps. Inputs and results live in public module
' fields that the functions read as well as their arguments, so DPs needs vgas, visco and e_r set
' beforehand. One of the two Gaussian models must run before salvataggio or salvataggioXLS, which
' only read the arrays.
Imports Microsoft.Win32

Module Module1

    ''' <summary>
    ''' The number of points, one per metre downwind; the loops run 1 to MAXpoints.
    ''' </summary>
    Public Const MAXpoints As Integer = 10000

    'Molecular weights
    Public Const Mw_N2 As Double = 28.0134
    ''' <summary>
    ''' Molar masses in kg/kmol; salvataggio divides each kg/h flow by its mass here to print the
    ''' kmol/h column.
    ''' </summary>
    Public Const Mw_O2 As Double = 31.998
    Public Const Mw_Ar As Double = 39.948
    Public Const Mw_SO2 As Double = 64.066
    Public Const Mw_CO2 As Double = 44.0100
    Public Const Mw_H2O As Double = 18.01
    Public Const Mw_NO2 As Double = 46.0055
    Public Const Mw_H2S As Double = 34.082

    'variables
    Public ID As Double
    ''' <summary>
    ''' Stack body diameter, tip diameter and height in metres; orifice takes the ratio IDtip / ID
    ''' as its contraction.
    ''' </summary>
    Public IDtip As Double, stackH As Double
    ''' <summary>
    ''' Component flows in kg/h; SO2F, NO2F, H2SF and the poll*F flows are the emission rates fed to
    ''' the Gaussian models.
    ''' </summary>
    Public N2F As Double, O2F As Double, ArF As Double, SO2F As Double, CO2F As Double, H2OF As Double, poll1F As Double, poll2F As Double, poll3F As Double, NO2F As Double, H2SF As Double
    Public u0 As Double 'rif velocity
    ''' <summary>
    ''' massflow is in kg/h, so DPs and orifice divide it by 3600 to get kg/s; the y* fields are the
    ''' volume fractions printed beside each component.
    ''' </summary>
    Public massflow As Double, moleflow As Double, yN2 As Double, yO2 As Double, yCO2 As Double, yH2O As Double, ySO2 As Double, yAr As Double, yp1 As Double, yp2 As Double, yp3 As Double
    Public yNO2 As Double, yH2S As Double, MW_p1 As Double, MW_p2 As Double, MW_p3 As Double, MWgas As Double
    Public vwind As Double, vwind0 As Double
    Public controlvalve As Boolean
    ''' <summary>
    ''' Scales deltaT_stack by (1 + TH_overdesign), so 0.2 makes the result 20% larger.
    ''' </summary>
    Public TH_overdesign As Double
    Public totalflow As Double
    Public rhos As Double, Tstack As Double, Tamb As Double, Pamb As Double, TstackAVG As Double
    Public vgas As Double, vgas_tip As Double, stackeffect As Double, deltaP As Double
    Public dH As Double, He As Double
    ''' <summary>
    ''' visco is taken in mPa·s, because Re divides it by 1000 to get Pa·s.
    ''' </summary>
    Public reynolds As Double, darcy As Double, visco As Double
    ''' <summary>
    ''' Wall roughness in millimetres; darcy_func converts it to metres before use.
    ''' </summary>
    Public e_r As Double 'rugosità
    ''' <summary>
    ''' Resistance coefficients for fittings; DPs multiplies each by its count in nelbow, nmiter1
    ''' and the others and adds them to the friction term.
    ''' </summary>
    Public Const Kelbow90 As Double = 0.35 'loss coeff for elbow 90 deg
    Public Const Kmiter1 As Double = 0.72 'loss coeff for miter bend 60 deg
    Public Const Kmiter15 As Double = 0.583
    Public Const Kmiter2 As Double = 0.526
    Public Const Kmiter3_1 As Double = 0.18 'loss coeff for miter bend 30 deg
    Public Const Kmiter3_15 As Double = 0.145
    Public Const Kmiter3_2 As Double = 0.131
    ''' <summary>
    ''' Fitting counts are Double, so DPs adds non-integer counts in proportion.
    ''' </summary>
    Public nelbow As Double, nmiter1 As Double, nmiter15 As Double, nmiter2 As Double, nmiter3_1 As Double, nmiter3_15 As Double, nmiter3_2 As Double
    ''' <summary>
    ''' Each array has indices 0 to MAXpoints. Both models fill indices 1 to MAXpoints.
    ''' </summary>
    Public concSO2(MAXpoints) As Double, concNO2(MAXpoints) As Double, concH2S(MAXpoints) As Double, concp1(MAXpoints) As Double, concp2(MAXpoints) As Double, concp3(MAXpoints) As Double
    ''' <summary>
    ''' Scratch fields for the serial model only; each loop pass overwrites both.
    ''' </summary>
    Public sigmay As Double, sigmaz As Double
    ''' <summary>
    ''' These per-index arrays exist so parallel iterations never share sigma or term values. Each
    ''' holds MAXpoints + 2 elements, so index MAXpoints fits.
    ''' </summary>
    Dim sigmayMP(MAXpoints + 1) As Double
    ''' <summary>
    ''' The parallel model uses these module arrays A, B and C, not locals, so two overlapping calls
    ''' to gaussianmodel_MP would share them.
    ''' </summary>
    Dim sigmazMP(MAXpoints + 1) As Double
    Dim A(MAXpoints + 1) As Double
    Dim B(MAXpoints + 1) As Double
    Dim C(MAXpoints + 1) As Double
    Public Const versione As String = "1.2"
    Public Const author As String = " by Alex Sample"
    ''' <summary>
    ''' excelInstalled and fanexist are flags; salvataggio prints a fan line only when fanexist is
    ''' True.
    ''' </summary>
    Public excelInstalled As Boolean
    Public fanexist As Boolean
    Public maxValue As Double, maxIndex As Integer
    ''' <summary>
    ''' deltaPorifice holds a pressure drop in Pa, as orifice returns.
    ''' </summary>
    Public deltaPorifice As Double
    ''' <summary>
    ''' Both output folders default to the user's Documents folder; the save routines append a
    ''' backslash and a fixed file name.
    ''' </summary>
    Public percorsoCSV As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    Public percorsoXLS As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

    ''' <summary>
    ''' Empirical fit that is linear in ID, Tgas, Tamb and vwind, with 1/vgas, 1/vgas² and vwind²
    ''' terms, then scaled. For example, ID 1, vgas 10, Tgas 200, Tamb 20, vwind 5 and no overdesign
    ''' give a sum of about 17.22, and 17.22 / 50 is about 0.344. vgas must be nonzero, or the
    ''' reciprocal terms become infinite.
    ''' </summary>
    Function deltaT_stack(ID As Double, vgas As Double, Tgas As Double, Tamb As Double, vwind As Double) As Double
        Dim delta As Double = 0
        Dim a0, a1, a2, a3, a4, a5, a6, a7 As Double
        a0 = -4.04519445701456
        a1 = -3.27291302591108
        a2 = 125.712101047965
        a3 = -423.529787136567
        a4 = 0.0681240890667957
        a5 = -0.075506443424853
        a6 = 1.00668381750665
        a7 = -0.0376803646206339
        delta = a0 + a1 * ID + a2 / vgas + a3 / (vgas) ^ 2 + a4 * Tgas + a5 * Tamb + a6 * vwind + a7 * vwind ^ 2
        delta = (1 + TH_overdesign) * delta / 50
        Return delta
    End Function

    ''' <summary>
    ''' Returns the tip contraction loss in Pa as (G²/2ρ)·(1−β⁴)/Co² with G the mass flux through
    ''' the tip, because 8/(π²·d⁴) equals 1/(2·A²) for a circle of diameter d. For example, 36000
    ''' kg/h, rhos 1, ID 1 and IDtip 0.5 give β⁴ 0.0625 and about 3377 Pa.
    ''' </summary>
    Function orifice(ID As Double, IDtip As Double, rhos As Double, massflow As Double) As Double
        Dim deltaP As Double
        Dim beta As Double, Co As Double 'Co - discharge coefficient
        beta = IDtip / ID
        ' A tip equal to the body diameter means no contraction, so the loss is taken as zero; the
        ' test is exact equality on Double.
        If beta = 1 Then
            deltaP = 0
        Else
            Co = 0.6
            deltaP = (massflow / 3600) ^ 2 / (rhos) 'Pa
            deltaP = deltaP * (1 - beta ^ 4) / Co ^ 2 '(1 - beta ^ 4) / Co ^ 2 coeff based on ISO 5167-2 (Homogeneous, thin-lip orifice)
            deltaP = deltaP * 8 / Math.PI ^ 2
            deltaP = deltaP / (IDtip ^ 4)
        End If
        Return deltaP
    End Function


    ''' <summary>
    ''' Total loss in Pa, built as the sum of all K values plus f·h/D, times the dynamic pressure
    ''' G²/(2ρ) at the body cross-section, plus the orifice loss. VB locals start at zero, so a
    ''' False flag drops that K from the sum.
    ''' </summary>
    Function DPs(ID As Double, IDtip As Double, rhos As Double, hstack As Double, massflow As Double, switchvalve As Boolean, pipeinlet As Boolean, pipeoutlet As Boolean, nelbow As Double, nmiter1 As Double, nmiter15 As Double, nmiter2 As Double, nmiter3_1 As Double, nmiter3_15 As Double, nmiter3_2 As Double) As Double
        Dim deltaP As Double, ff As Double 'Darcy-Weisbach friction factor
        Dim Kvalve As Double
        Dim Kpipe_inlet As Double
        Dim Kpipe_outlet As Double
        If switchvalve Then
            Kvalve = 1.5
        End If
        If pipeinlet Then
            Kpipe_inlet = 0.5
        End If
        If pipeoutlet Then
            Kpipe_outlet = 1
        End If

        Dim rey As Double
        ff = 0.02
        ' The Reynolds number uses the module field vgas, not a velocity derived from massflow, so
        ' vgas and visco must already match this case.
        rey = Re(rhos, vgas, ID, visco)
        ff = darcy_func(ID, rey, e_r) 'attrito sulla colonna
        ' For example, with inlet 0.5, outlet 1 and f·h/D of 0.015·50/1 = 0.75, the K sum is 2.25.
        ' At 36000 kg/h through 1 m, G is 12.73 kg/m²s, so with rhos 1 this gives 2.25·81.06,
        ' about 182 Pa.
        deltaP = (Kpipe_inlet + Kpipe_outlet + Kvalve + nelbow * Kelbow90 + nmiter1 * Kmiter1 + nmiter15 * Kmiter15 + nmiter2 * Kmiter2 + nmiter3_1 * Kmiter3_1 + nmiter3_15 * Kmiter3_15 + nmiter3_2 * Kmiter3_2 + ff * hstack / (ID)) * (massflow / 3600 / (Math.PI / 4 * ID ^ 2)) ^ 2 * 1 / (2 * rhos)

        deltaP = deltaP + orifice(ID, IDtip, rhos, massflow)
        Return deltaP
    End Function


    ''' <summary>
    ''' Draft from the density difference over the height; it is positive when ambient air is
    ''' denser. For example, 50 m with 1.2 and 0.8 kg/m³ gives 50·0.4·9.807, about 196 Pa.
    ''' </summary>
    Function stack_effect(hstack As Double, rhoa As Double, rhos As Double) As Double
        Dim stackeffect As Double
        stackeffect = hstack * (rhoa - rhos) * 9.807 'stack effect in Pa
        Return stackeffect
    End Function

    'He plume rise in m
    Function deltaH(massflow As Double, tstackavg As Double, tair As Double, IDtip As Double, vgas_tip As Double, vwind As Double, atmclass As Integer) As Double
        Dim dH As Double
        If vwind <= 0 Then
            vwind = 1
        End If
        ' This test reads the module field Tstack, while the buoyancy terms below use the
        ' tstackavg argument.
        If Tstack - tair < 50 Then 'low  heat emission stack

            ' Momentum-only rise. For example, IDtip 1, vgas_tip 10 and wind 5 give 2^1.4, about
            ' 2.64 m.
            dH = IDtip * (vgas_tip / vwind) ^ 1.4
        Else
            Dim Fb As Double, Fm As Double
            ' Classes 0–3 use the buoyancy flux Fb = g·v·r²·ΔT/T and a second flux from one of two
            ' power laws split at Fb = 55. For example, v 10, IDtip 1, ΔT 150 and tair 20 give Fb
            ' about 12.55 and Fm about 68.0; with wind 5, dH is about 28.6 m.
            If atmclass = 0 Or atmclass = 1 Or atmclass = 2 Or atmclass = 3 Then
                Fb = 9.81 * vgas_tip * (IDtip / 2) ^ 2 '(1.126 kg/m3 @0C)'
                Fb = Fb * (tstackavg - tair) / (tair + 273.15) 'buoyancy parameter in m4/s3
                If Fb <= 55 Then
                    Fm = 14 * (Fb ^ 0.625) '(m3/s2)
                Else
                    Fm = 34 * (Fb ^ 0.4)
                End If
                dH = 1.6 * (Fb ^ (1 / 3)) * ((3.5 * Fm) ^ (2 / 3)) / vwind
            End If

            'PLM - power law model) (Stable conditions)
            If atmclass = 4 Then
                Dim dv As Double = 0
                Dim deltat As Double = 0.01
                Dim n = 9.81 / (tair + 273.15) * (dv + deltat)
                Fb = 9.81 * vgas_tip * (IDtip / 2) ^ 2 '(1.126 kg/m3 @0C)'
                Fb = Fb * (tstackavg - tair) / (tair + 273.15) 'buoyancy parameter in m4/s3

                dH = 2.6 * (Fb / (n * vwind)) ^ 0.33333
            End If
            If atmclass = 5 Then
                Dim dv As Double = 0.025
                Dim deltat As Double = 0.01
                Dim n = 9.81 / (tair + 273.15) * (dv + deltat)
                Fb = 9.81 * vgas_tip * (IDtip / 2) ^ 2 '(1.126 kg/m3 @0C)'
                Fb = Fb * (tstackavg - tair) / (tair + 273.15) 'buoyancy parameter in m4/s3

                dH = 2.6 * (Fb / (n * vwind)) ^ 0.33333
            End If


        End If
        Return dH
    End Function

    ''' <summary>
    ''' For each distance i in metres, computes the centreline ground concentration
    ''' Q/(π·u·σy·σz)·exp(−He²/(2σz²)) for six pollutants, using σ curves chosen by atmclass. The
    ''' locals A, B and C hide the module arrays of the same names. u must be nonzero.
    ''' </summary>
    Sub gaussianmodel(He As Double, atmclass As Double, u As Double, SO2F As Double, NO2F As Double, H2SF As Double, poll1F As Double, poll2F As Double, poll3F As Double)
        Dim A As Double, B As Double, C As Double
        Dim i As Integer
        ' Stability classes: 
        ' (C = 2.75) very unstable
        '  (C = 2.25) unstable
        '  (C = 1.75) slightly unstable
        '  (C = 1.25) neutral
        '  (C = 0.875) slightly stable
        '  (C = 0.5) stable
        '  (C = 0)    very stable
        '  The value of C increases from unstable to neutral and then decreases from neutral to stable
        For i = 1 To MAXpoints
            ' The lateral and vertical spread grow roughly linearly with i, damped by the
            ' square-root terms; both narrow from class 0 to class 5.
            If atmclass = 0 Then
                sigmay = 0.22 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.2 * i
            End If

            If atmclass = 1 Then
                sigmay = 0.16 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.12 * i
            End If

            If atmclass = 2 Then
                sigmay = 0.11 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.08 * i / Math.Sqrt(1 + 0.0002 * i)
            End If

            If atmclass = 3 Then
                sigmay = 0.08 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.06 * i / Math.Sqrt(1 + 0.00015 * i)
            End If
            If atmclass = 4 Then
                sigmay = 0.06 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.03 * i / Math.Sqrt(1 + 0.0003 * i)
            End If
            If atmclass = 5 Then
                sigmay = 0.04 * i / Math.Sqrt(1 + 0.0001 * i)
                sigmaz = 0.016 * i / Math.Sqrt(1 + 0.0001 * i)
            End If

            ' Dividing kg/h by 3.6 and then multiplying by 10⁶ gives a net factor of 10⁹/3600,
            ' turning kg/h into µg/s, so the stored values are µg/m³. For example, at class 3, i =
            ' 1000, He 50, u 5 and SO2F 10 kg/h, σy is 76.3 and σz is 56.0, giving about 27.8.
            A = SO2F / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concSO2(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concSO2(i) = concSO2(i) * 1000 * 1000 'Normal reference conditions
            A = NO2F / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concNO2(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concNO2(i) = concNO2(i) * 1000 * 1000 'Normal reference conditions
            A = H2SF / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concH2S(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concH2S(i) = concH2S(i) * 1000 * 1000 'Normal reference conditions
            A = poll1F / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concp1(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concp1(i) = concp1(i) * 1000 * 1000 'Normal reference conditions
            A = poll2F / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concp2(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concp2(i) = concp2(i) * 1000 * 1000 'Normal reference conditions
            A = poll3F / 3.6 / (u * Math.PI)
            B = sigmay * sigmaz
            C = -0.5 * He ^ 2
            concp3(i) = A / B * Math.Exp(C / sigmaz ^ 2) 'kg/m3
            concp3(i) = concp3(i) * 1000 * 1000 'Normal reference conditions
        Next
    End Sub

    ''' <summary>
    ''' Same results as gaussianmodel, computed concurrently with the σ values and terms kept per
    ''' index.
    ''' </summary>
    Sub gaussianmodel_MP(He As Double, atmclass As Double, u As Double, SO2F As Double, NO2F As Double, H2SF As Double, poll1F As Double, poll2F As Double, poll3F As Double)
        Dim options As ParallelOptions = New ParallelOptions()
        ' This caps the loop at eight worker threads regardless of the core count.
        options.MaxDegreeOfParallelism = 8
        ' Parallel.For excludes its upper bound, so i runs 1 to MAXpoints, the same points as the
        ' loop in gaussianmodel. Each iteration reads and writes only index i of every
        ' array, so iterations share no slot and need no locking.
        Parallel.For(1, MAXpoints + 1, options, Sub(i)
                                            If atmclass = 0 Then
                                                sigmayMP(i) = 0.22 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.2 * i
                                            End If

                                            If atmclass = 1 Then
                                                sigmayMP(i) = 0.16 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.12 * i
                                            End If

                                            If atmclass = 2 Then
                                                sigmayMP(i) = 0.11 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.08 * i / Math.Sqrt(1 + 0.0002 * i)
                                            End If

                                            If atmclass = 3 Then
                                                sigmayMP(i) = 0.08 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.06 * i / Math.Sqrt(1 + 0.00015 * i)
                                            End If
                                            If atmclass = 4 Then
                                                sigmayMP(i) = 0.06 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.03 * i / Math.Sqrt(1 + 0.0003 * i)
                                            End If
                                            If atmclass = 5 Then
                                                sigmayMP(i) = 0.04 * i / Math.Sqrt(1 + 0.0001 * i)
                                                sigmazMP(i) = 0.016 * i / Math.Sqrt(1 + 0.0001 * i)
                                            End If

                                            ' These A, B and C are the module arrays, since this
                                            ' Sub declares no locals by those names; writing only
                                            ' index i keeps the iterations apart.
                                            A(i) = SO2F / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concSO2(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concSO2(i) = concSO2(i) * 1000 * 1000 'Normal reference conditions
                                            A(i) = NO2F / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concNO2(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concNO2(i) = concNO2(i) * 1000 * 1000 'Normal reference conditions
                                            A(i) = H2SF / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concH2S(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concH2S(i) = concH2S(i) * 1000 * 1000 'Normal reference conditions

                                            A(i) = poll1F / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concp1(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concp1(i) = concp1(i) * 1000 * 1000 'Normal reference conditions
                                            A(i) = poll2F / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concp2(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concp2(i) = concp2(i) * 1000 * 1000 'Normal reference conditions
                                            A(i) = poll3F / 3.6 / (u * Math.PI)
                                            B(i) = sigmayMP(i) * sigmazMP(i)
                                            C(i) = -0.5 * He ^ 2
                                            concp3(i) = A(i) / B(i) * Math.Exp(C(i) / sigmazMP(i) ^ 2) 'kg/m3
                                            concp3(i) = concp3(i) * 1000 * 1000 'Normal reference conditions
                                        End Sub)

    End Sub

    ''' <summary>
    ''' Power-law profile from a 10 m reference height, with the exponent rising from 0.12 to 0.4
    ''' across classes 0–5. For example, u0 5, height 40 and class 3 give 5·4^0.25, about 7.07 m/s.
    ''' Any other class returns 0.
    ''' </summary>
    Function v_wind(u0 As Double, stackH As Double, selectedclass As Integer) As Double
        Dim vwind As Double
        If selectedclass = 0 Then
            vwind = u0 * ((stackH / 10) ^ (0.12))
        ElseIf selectedclass = 1 Then
            vwind = u0 * ((stackH / 10) ^ (0.16))
        ElseIf selectedclass = 2 Then
            vwind = u0 * ((stackH / 10) ^ (0.2))
        ElseIf selectedclass = 3 Then 'neutral
            vwind = u0 * ((stackH / 10) ^ 0.25)
        ElseIf selectedclass = 4 Then
            vwind = u0 * ((stackH / 10) ^ (0.3))
        ElseIf selectedclass = 5 Then
            vwind = u0 * ((stackH / 10) ^ (0.4))
        End If
        Return vwind
    End Function

    ''' <summary>
    ''' Creates or overwrites output.txt in the given folder. The file holds a header, the
    ''' composition and stack results from the module fields, then one comma-separated row per metre
    ''' from the concentration arrays.
    ''' </summary>
    Sub salvataggio(percorso As String)
        Dim nomefile As String = percorso & "\output.txt"
        ' Save results
        Dim saveFile As New System.IO.StreamWriter(nomefile)
        saveFile.WriteLine("//////////////////////////////////////////////////////////////")
        saveFile.WriteLine("//////////////////////////////////////////////////////////////")
        saveFile.WriteLine("StackCalc " + versione + author)
        saveFile.WriteLine("Date " + DateTime.Now)
        saveFile.WriteLine("//////////////////////////////////////////////////////////////")
        saveFile.WriteLine("//////////////////////////////////////////////////////////////")
        saveFile.WriteLine("--------------------------------------------------------------")
        saveFile.WriteLine("Fluegas (kg/h): " + massflow.ToString("F4"))
        saveFile.WriteLine("Fluegas (kmol/h): " + moleflow.ToString("F4"))
        saveFile.WriteLine("Molecular weight: " + MWgas.ToString("F4"))
        saveFile.WriteLine("--------------------------------------------------------------")
        saveFile.WriteLine("Gas composition")

        saveFile.WriteLine("--------------------------------------------------------------")

        ' The third value is the plain mass fraction F/massflow, so 100 of 1000 kg/h prints 0.1. A
        ' massflow of zero yields non-finite values rather than an exception.
        saveFile.WriteLine("N2 (kg/h, kmol/h, %wt, %vol): " & CStr(N2F) & "," & CStr(N2F / Mw_N2) & "," & CStr(N2F / massflow) & "," & CStr(yN2))
        saveFile.WriteLine("O2 (kg/h, kmol/h, %wt, %vol): " & CStr(O2F) & "," & CStr(O2F / Mw_O2) & "," & CStr(O2F / massflow) & "," & CStr(yO2))
        saveFile.WriteLine("Ar (kg/h, kmol/h, %wt, %vol): " & CStr(ArF) & "," & CStr(ArF / Mw_Ar) & "," & CStr(ArF / massflow) & "," & CStr(yAr))
        saveFile.WriteLine("CO2 (kg/h, kmol/h, %wt, %vol): " & CStr(CO2F) & "," & CStr(CO2F / Mw_CO2) & "," & CStr(CO2F / massflow) & "," & CStr(yCO2))
        saveFile.WriteLine("H2O (kg/h, kmol/h, %wt, %vol): " & CStr(H2OF) & "," & CStr(H2OF / Mw_H2O) & "," & CStr(H2OF / massflow) & "," & CStr(yH2O))
        saveFile.WriteLine("SO2 (kg/h, kmol/h, %wt, %vol): " & CStr(SO2F) & "," & CStr(SO2F / Mw_SO2) & "," & CStr(SO2F / massflow) & "," & CStr(ySO2))
        saveFile.WriteLine("H2S (kg/h, kmol/h, %wt, %vol): " & CStr(H2SF) & "," & CStr(H2SF / Mw_H2S) & "," & CStr(H2SF / massflow) & "," & CStr(yH2S))
        saveFile.WriteLine("Pollutant 1 (kg/h, kmol/h, %wt, %vol): " & CStr(poll1F) & "," & CStr(poll1F / MW_p1) & "," & CStr(poll1F / massflow) & "," & CStr(yp1))
        saveFile.WriteLine("Pollutant 2 (kg/h, kmol/h, %wt, %vol): " & CStr(poll2F) & "," & CStr(poll2F / MW_p2) & "," & CStr(poll2F / massflow) & "," & CStr(yp2))
        saveFile.WriteLine("Pollutant 3 (kg/h, kmol/h, %wt, %vol): " & CStr(poll3F) & "," & CStr(poll3F / MW_p3) & "," & CStr(poll3F / massflow) & "," & CStr(yp3))
        saveFile.WriteLine("--------------------------------------------------------------")
        saveFile.WriteLine("T at stack inlet (°C): " + Tstack.ToString("F4"))
        saveFile.WriteLine("T at stack outlet (°C): " + TstackAVG.ToString("F4"))
        saveFile.WriteLine("Gas velocity inside stack (avg, m/s): " + vgas.ToString("F4"))
        saveFile.WriteLine("Gas velocity at stack tip (m/s): " + vgas_tip.ToString("F4"))
        saveFile.WriteLine("Gas density at stack tip (kg/m3): " + rhos.ToString("F4"))
        saveFile.WriteLine("--------------------------------------------------------------")
        saveFile.WriteLine("Stack internal diameter (m): " + ID.ToString("F4"))
        saveFile.WriteLine("Stack tip internal diameter (m): " + IDtip.ToString("F4"))
        saveFile.WriteLine("Stack height (m): " + stackH.ToString("F4"))
        saveFile.WriteLine("Stack effect (Pa): " + stackeffect.ToString("F4"))
        saveFile.WriteLine("DeltaP (Pa): " + deltaP.ToString("F4"))
        If fanexist Then saveFile.WriteLine("A fan is installed. ")
        saveFile.WriteLine("Plume rise (m): " + dH.ToString("F4"))
        saveFile.WriteLine("Effective stack height (m): " + He.ToString("F4"))
        saveFile.WriteLine("--------------------------------------------------------------")
        saveFile.WriteLine("Stack pollutant dispersion at ground in the direction of wind")
        saveFile.WriteLine("distance (m),conc SO2,conc NO2, conc H2S, conc p1, conc p2, conc p3 (ug/m3)")
        ' i matches the array index and the distance in metres, 1 to MAXpoints.
        For i = 1 To MAXpoints '  PASSO DI 1 m
            saveFile.WriteLine(CStr(i) + "," + concSO2(i).ToString("F6") + "," + concNO2(i).ToString("F6") + "," + concH2S(i).ToString("F6") + "," + concp1(i).ToString("F6") + "," + concp2(i).ToString("F6") + "," + concp3(i).ToString("F6"))
        Next
        ' Closing flushes the buffered lines; until then the file may be incomplete.
        saveFile.Close()
    End Sub

    ''' <summary>
    ''' Creates an Excel workbook through COM and saves it as output.xlsx in the given folder. This
    ''' needs Excel registered, which IsExcelInstalled checks.
    ''' </summary>
    Sub salvataggioXLS(percorso As String)
        Dim nomefile As String = percorso & "\output.xlsx"
        ' The same table as output.txt: a header row, then one row per metre, written in one block
        Dim dati(MAXpoints, 6) As Object
        Dim intestazione() As String = {"distance (m)", "conc SO2", "conc NO2", "conc H2S", "conc p1", "conc p2", "conc p3 (ug/m3)"}
        For j = 0 To 6
            dati(0, j) = intestazione(j)
        Next
        For i = 1 To MAXpoints '  PASSO DI 1 m
            dati(i, 0) = i
            dati(i, 1) = concSO2(i)
            dati(i, 2) = concNO2(i)
            dati(i, 3) = concH2S(i)
            dati(i, 4) = concp1(i)
            dati(i, 5) = concp2(i)
            dati(i, 6) = concp3(i)
        Next
        ' Excel is reached late-bound, so no interop assembly is needed
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlWorkBook As Object = xlApp.Workbooks.Add()
        Dim xlWorkSheet As Object = xlWorkBook.Sheets(1)
        ' One Range assignment writes the whole block in a single COM call. A1:G10001 matches the
        ' array only while MAXpoints is 10000, so the two must change together.
        xlWorkSheet.Range("A1:G10001").Value = dati
        ' Turning alerts off lets SaveAs overwrite an existing file without a prompt.
        xlApp.DisplayAlerts = False
        xlWorkBook.SaveAs(nomefile)
        xlWorkBook.Close()
        xlApp.Quit()
        ' The sheet, workbook and application are released in that order, innermost first.
        For Each obj As Object In {xlWorkSheet, xlWorkBook, xlApp}
            If System.Runtime.InteropServices.Marshal.IsComObject(obj) Then ReleaseObject(obj)
        Next
    End Sub

    ''' <summary>
    ''' Decrements the COM wrapper's reference count so Excel can exit. Any failure shows a message
    ''' box instead of propagating.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            If obj IsNot Nothing Then
                ' Rilascia il COM object e pone obj a null
                System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
                obj = Nothing
            End If
        Catch ex As Exception
            obj = Nothing
            MessageBox.Show("Errore durante il rilascio delle risorse COM: " & ex.Message)
        Finally
            ' This runs on every call, whether or not the release succeeded.
            GC.Collect() ' Forza la garbage collection per liberare le risorse
        End Try
    End Sub
    Sub calcmassflow()
        totalflow = Convert.ToDouble(Form1.TextBox1.Text)
        totalflow += Convert.ToDouble(Form1.TextBox2.Text)
        totalflow += Convert.ToDouble(Form1.TextBox18.Text)
        totalflow += Convert.ToDouble(Form1.TextBox3.Text)
        totalflow += Convert.ToDouble(Form1.TextBox7.Text)
        totalflow += Convert.ToDouble(Form1.TextBox4.Text)
        totalflow += Convert.ToDouble(Form1.TextBox20.Text)
        totalflow += Convert.ToDouble(Form1.TextBox23.Text)
        totalflow += Convert.ToDouble(Form1.TextBox6.Text)
        totalflow += Convert.ToDouble(Form1.TextBox11.Text)
        totalflow += Convert.ToDouble(Form1.TextBox8.Text)
        Form1.TextBox60.Text = totalflow.ToString("F2")
    End Sub

    ''' <summary>
    ''' Computes ρ·v·D/μ with μ converted from mPa·s. For example, 0.8 kg/m³, 10 m/s, 1 m and 0.02
    ''' mPa·s give 400000.
    ''' </summary>
    Function Re(rhog As Double, V As Double, ID As Double, visco As Double) As Double
        Dim reyn As Double = rhog * V * ID / (visco / 1000)
        Return reyn
    End Function

    ''' <summary>
    ''' Colebrook–White iteration run a fixed 20 times from f = 0.002 rather than to a tolerance.
    ''' For example, e_r 0.05 mm, ID 1 and Re 4e5 move through 0.0172 and 0.0141 and settle near
    ''' 0.0143. Re must be nonzero.
    ''' </summary>
    Function darcy_func(ID As Double, Re As Double, e_r As Double) As Double

        Dim f As Double = 0.002
        Dim i As Integer
        Dim f1, X, Y As Double

        ' The conversion from mm to m changes only this call's copy of e_r.
        e_r = e_r / 1000

        For i = 1 To 20
            f1 = e_r / (3.71 * ID)
            Y = 2.51 / (Re * Math.Sqrt(f))
            X = -2 * Math.Log10(f1 + Y)
            f = (1 / X) ^ 2
        Next i

        Return f
    End Function

    ''' <summary>
    ''' Looks for the Excel.Application key under HKEY_CLASSES_ROOT, the same name salvataggioXLS
    ''' passes to CreateObject. The Using block disposes the key even when returning from inside it,
    ''' and any exception while opening is reported as False.
    ''' </summary>
    Function IsExcelInstalled() As Boolean
        Try
            ' Cerca la chiave di registro associata a Excel
            Using excelKey As Microsoft.Win32.RegistryKey = Registry.ClassesRoot.OpenSubKey("Excel.Application")

                ' Se la chiave esiste, Excel è installato
                Return excelKey IsNot Nothing
            End Using
        Catch ex As Exception
            ' In caso di eccezioni, assumiamo che Excel non sia installato
            Return False
        End Try
    End Function

End Module
