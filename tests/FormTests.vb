''' <summary>
''' Exercises the main window the way a user would. Each test builds a fresh Form1 through its
''' default instance, sets text boxes and checkboxes, and clicks buttons with PerformClick. It then
''' checks the window's own boxes, the results window, module fields such as concSO2, ID and vgas,
''' or files written to a new temporary folder. Tests that expect the calculation to finish first
''' point percorsoCSV at a new folder, so output.txt from one run never mixes with another.
''' </summary>
Public Class FormTests
    <Fact>
    Sub StartCalculationWritesOutputAndShowsResults()
        Dim form As Form1 = NewMainForm()
        percorsoCSV = NewFolder()
        form.Button1.PerformClick()

        ' The predicate skips blank trailing lines, so the last real line of the log shows the run
        ' reached its end.
        Assert.Equal("END PROGRAM", form.ResultsText.Lines.Last(Function(l) l <> ""))
        Dim lines As String() = File.ReadAllLines(Path.Combine(percorsoCSV, "output.txt"))
        Assert.Contains("Fluegas (kg/h): 193873.2000", lines)
        Dim header As Integer = Array.IndexOf(lines, "distance (m),conc SO2,conc NO2, conc H2S, conc p1, conc p2, conc p3 (ug/m3)")
        ' Every line after the header is one distance, so a run writes exactly 10000 points.
        Assert.Equal(10000, lines.Length - header - 1)
        Assert.Equal("193873.20", Results().TextBox28.Text)
        Assert.Equal("2.52", Results().TextBox34.Text)
        ' The expected values come from the module array filled by this same run: the peak shown
        ' with two decimals, and the index where that peak first occurs.
        Assert.Equal(concSO2.Max().ToString("F2"), Results().TextBox64.Text)
        Assert.Equal(Array.IndexOf(concSO2, concSO2.Max()).ToString(), Results().TextBox70.Text)
    End Sub

    <Fact>
    Sub AFieldWithNoNumberStopsTheCalculationWithAMessage()
        Dim form As Form1 = NewMainForm()
        ' An empty box has no number, so the click raises a message box; ClosesAMessageBox
        ' dismisses it so the test cannot hang.
        form.TextBox1.Text = ""
        Assert.True(ClosesAMessageBox(Sub() form.Button1.PerformClick()))
        ' The log must stay without its start line, proving the check runs before any calculation.
        Assert.DoesNotContain("Start of calculation", form.ResultsText.Text)
    End Sub

    <Fact>
    Sub StartFillsFlowsAndTellsWhetherExcelIsInstalled()
        Dim form As Form1 = NewMainForm()
        ' These boxes are filled as soon as the window opens, from the designer's values alone.
        Assert.Equal("5354.58", form.TextBox46.Text)
        Assert.Equal("0.67", form.TextBox56.Text)
        Assert.Equal("193873.20", form.TextBox60.Text)
        ' The startup check and the test's call must agree; that flag sets both the menu text and
        ' whether CheckBox2 can be ticked.
        Assert.Equal(IsExcelInstalled(), excelInstalled)
        Assert.Equal(If(excelInstalled, "Microsoft Excel is installed.", "Microsoft Excel is NOT installed."), form.MicrosoftExcelNotInstalledToolStripMenuItem.Text)
        Assert.Equal(excelInstalled, form.CheckBox2.Enabled)
    End Sub

    <Fact>
    Sub CompositionUpdatesKmolAndTotalFlow()
        Dim form As Form1 = NewMainForm()
        ' Typing recalculates at once: TextBox46 becomes 35.70, and TextBox60 falls by 149000,
        ' from 193873.20 to 44873.20.
        form.TextBox1.Text = "1000"
        Assert.Equal("35.70", form.TextBox46.Text)
        Assert.Equal("44873.20", form.TextBox60.Text)
        form.TextBox10.Text = "50"
        Assert.Equal("0.30", form.TextBox55.Text)
        form.TextBox9.Text = "40"
        Assert.Equal("0.50", form.TextBox56.Text)
    End Sub

    <Fact>
    Sub FieldChecksKeepValuesInRange()
        Dim form As Form1 = NewMainForm()
        ' A value outside the allowed range is not kept; TextBox15 is replaced by 40.
        form.TextBox15.Text = "-1"
        Assert.Equal("40", form.TextBox15.Text)
        ' What a user has typed so far stands: the leading zero of 0.5, the minus sign of -5.
        For Each box In {form.TextBox15, form.TextBox17, form.TextBox61}
            box.Text = "0"
            Assert.Equal("0", box.Text)
        Next
        For Each box In {form.TextBox12, form.TextBox13}
            box.Text = "-"
            Assert.Equal("-", box.Text)
        Next
        ' Past the lower bound, TextBox12 is replaced by 100 rather than kept.
        form.TextBox12.Text = "-300"
        Assert.Equal("100", form.TextBox12.Text)
        form.TextBox26.Text = "3"
        Assert.Equal("2.5", form.TextBox26.Text)
        ' 0.5 is replaced by 1, and TextBox54, derived from it, then reads 10.00.
        form.TextBox5.Text = "0.5"
        Assert.Equal("1", form.TextBox5.Text)
        Assert.Equal("10.00", form.TextBox54.Text)
        ' An emptied box is refilled with 0.01 instead of staying blank.
        form.TextBox14.Text = ""
        Assert.Equal("0.01", form.TextBox14.Text)
        form.TextBox78.Text = "-2"
        Assert.Equal("0", form.TextBox78.Text)
    End Sub

    <Fact>
    Sub WindAtStackOutletIsNotScaled()
        Dim form As Form1 = NewMainForm()
        Assert.Equal("@ 10 meters from ground", form.Label28.Text)
        ' Unticking CheckBox3 moves the wind reference to the stack outlet.
        form.CheckBox3.Checked = False
        Assert.Equal("@ stack outlet", form.Label28.Text)
        percorsoCSV = NewFolder()
        form.Button1.PerformClick()
        ' At the outlet the wind is used as typed, 3.00; with the 10 m reference it is scaled to
        ' 4.24, about 1.41 times higher.
        Assert.Equal("3.00", Results().TextBox37.Text)
        form.CheckBox3.Checked = True
        form.Button1.PerformClick()
        Assert.Equal("4.24", Results().TextBox37.Text)
    End Sub

    <Fact>
    Sub LossesAboveDraftWidenTheStackUnlessAFanDrivesIt()
        Dim form As Form1 = NewMainForm()
        percorsoCSV = NewFolder()
        ' With a 2 m bore, TextBox26 at 1 and CheckBox7 ticked, the run must keep ID at 2 and log
        ' no Tentative lines.
        form.TextBox14.Text = "2"
        form.TextBox26.Text = "1"
        form.CheckBox7.Checked = True
        form.Button1.PerformClick()
        Assert.Equal(2.0, ID)
        Assert.DoesNotContain("Tentative", form.ResultsText.Text)
        ' The tip is held at 0.6 times the bore, and its velocity follows it.
        Assert.Equal(1.2, IDtip, 9)
        ' Velocity scales with the inverse square of the diameter: (2 / 1.2)² ≈ 2.78 times vgas.
        Assert.Equal(vgas * (ID / IDtip) ^ 2, vgas_tip, 9)
        ' Unticked, the run retries, logging Tentative lines and widening ID past 2 until deltaP
        ' falls below stackeffect.
        form.CheckBox7.Checked = False
        form.Button1.PerformClick()
        Assert.Contains("Tentative 1:", form.ResultsText.Text)
        Assert.True(ID > 2.0)
        Assert.True(deltaP < stackeffect)
    End Sub

    <Fact>
    Sub ConfigFileRestoresBoxesAndCheckboxes()
        Dim form As Form1 = NewMainForm()
        Dim file As String = Path.Combine(NewFolder(), "case.scconf")
        form.TextBox15.Text = "55"
        form.TextBox2.Text = "30000"
        form.TextBox82.Text = "2"
        form.CheckBox4.Checked = True
        form.SaveCFG(file)
        ' Changing the boxes after saving proves the asserted values come from the file.
        form.TextBox15.Text = "60"
        form.TextBox2.Text = "1"
        form.TextBox82.Text = "0"
        form.CheckBox4.Checked = False
        form.readCFG(file)
        Assert.Equal("55", form.TextBox15.Text)
        Assert.Equal("30000", form.TextBox2.Text)
        ' TextBox47 is never set here; 937.56 appears because loading TextBox2 fires the same
        ' recalculation as typing.
        Assert.Equal("937.56", form.TextBox47.Text)
        Assert.Equal("2", form.TextBox82.Text)
        Assert.True(form.CheckBox4.Checked)
    End Sub

    <Fact>
    Sub AboutShowsVersionAndAuthor()
        Dim form As Form1 = NewMainForm()
        form.AboutToolStripMenuItem2.PerformClick()
        ' The About form is reached through its default instance, as the menu handler opens it.
        Dim about As About = Global.StackCalc.My.MyProject.Forms.About
        Assert.True(about.Visible)
        Assert.Equal("StackCalc 1.2 by Alex Sample", about.Label1.Text)
    End Sub

    <Fact>
    Sub SaveInExcelWritesTheDispersionPoints()
        ' Calling the model directly fills the module arrays without the form.
        gaussianmodel(120, 3, 4, 38.2, 50, 40, 10, 15, 20)
        Dim folder As String = NewFolder()
        salvataggioXLS(folder)
        Dim rows = MiniExcelLibs.MiniExcel.Query(Path.Combine(folder, "output.xlsx")).Cast(Of IDictionary(Of String, Object)).ToList()
        ' One header row plus 10000 points. Without a header option, MiniExcel keys columns by
        ' letter, so row n holds distance n.
        Assert.Equal(10001, rows.Count)
        Assert.Equal("distance (m)", rows(0)("A"))
        For Each distance In {1, 500, 9999}
            Dim row As IDictionary(Of String, Object) = rows(distance)
            Assert.Equal(distance, CDbl(row("A")))
            Assert.Equal(concSO2(distance), CDbl(row("B")), 9)
            Assert.Equal(concp3(distance), CDbl(row("G")), 9)
        Next
    End Sub

    <Fact>
    Sub ExplorerGetsTheManualAndTheXlsxPath()
        Dim folder As String = NewFolder()
        Dim opened As String = Path.Combine(folder, "opened.txt")
        Dim explorer As String = Path.Combine(folder, "explorer.exe")
        File.WriteAllText(explorer, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" >> """ & opened & """" & vbLf)
        Process.Start("chmod", "+x " & explorer).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first on PATH makes the program start this script instead of any real
        ' explorer.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            Dim form As Form1 = NewMainForm()
            form.ManualenglishVersionToolStripMenuItem.PerformClick()
            Dim manual As String = Application.StartupPath & "\StackCalc_ENG.pdf"
            Assert.Equal({manual}, WaitForLines(opened, 1))
            Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StackCalc_ENG.pdf")))

            ' The space in the folder name checks that the path arrives as a single argument.
            form.TextBox22.Text = Path.Combine(folder, "a b", "output.xlsx")
            form.Button5.Enabled = True
            form.Button5.PerformClick()
            Assert.Equal({manual, form.TextBox22.Text}, WaitForLines(opened, 2))
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    ''' <summary>
    ''' The script runs in another process, so this polls up to 100 times at 100 ms. After that it
    ''' returns whatever lines exist, letting the assertion show them.
    ''' </summary>
    Private Function WaitForLines(file As String, count As Integer) As String()
        For i = 1 To 100
            If IO.File.Exists(file) AndAlso IO.File.ReadAllLines(file).Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return IO.File.ReadAllLines(file)
    End Function
End Class
