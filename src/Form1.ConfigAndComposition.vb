' Keeps the main form's inputs consistent and lets them be saved and restored. SaveCFG and readCFG
' write and read a plain-text config with one value per line, and the line order itself is the
' file format. Form1_Load sets the invariant culture, checks for Excel, fills the molar-flow boxes
' and runs calcmassflow. Each mass box's TextChanged handler divides its mass by a molecular
' weight, shows the result in kmol with two decimals and calls calcmassflow. Because readCFG
' assigns text boxes, loading a file raises these same handlers in file order.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Writes 76 lines in a fixed order: TextBox1-27, ten computed fields, TextBox38-56, three more
    ''' computed fields, TextBox60-63, CheckBox1-7 as "True"/"False", then TextBox78-83. readCFG
    ''' reads them back purely by position, so adding or moving a line here needs the same change
    ''' there.
    ''' </summary>
    Public Sub SaveCFG(ByVal filepath As String)
        ' The writer replaces any existing file at the path. Nothing is written to disk for
        ' certain until Close below flushes it.
        Dim SW As StreamWriter = New StreamWriter(filepath)
        SW.WriteLine(TextBox1.Text)
        SW.WriteLine(TextBox2.Text)
        SW.WriteLine(TextBox3.Text)
        SW.WriteLine(TextBox4.Text)
        SW.WriteLine(TextBox5.Text)
        SW.WriteLine(TextBox6.Text)
        SW.WriteLine(TextBox7.Text)
        SW.WriteLine(TextBox8.Text)
        SW.WriteLine(TextBox9.Text)
        SW.WriteLine(TextBox10.Text)
        SW.WriteLine(TextBox11.Text)
        SW.WriteLine(TextBox12.Text)
        SW.WriteLine(TextBox13.Text)
        SW.WriteLine(TextBox14.Text)
        SW.WriteLine(TextBox15.Text)
        SW.WriteLine(TextBox16.Text)
        SW.WriteLine(TextBox17.Text)
        SW.WriteLine(TextBox18.Text)
        SW.WriteLine(TextBox19.Text)
        SW.WriteLine(TextBox20.Text)
        SW.WriteLine(TextBox21.Text)
        SW.WriteLine(TextBox22.Text)
        SW.WriteLine(TextBox23.Text)
        SW.WriteLine(TextBox24.Text)
        SW.WriteLine(TextBox25.Text)
        SW.WriteLine(TextBox26.Text)
        SW.WriteLine(TextBox27.Text)
        ' These numbers are formatted with the current culture, which Form1_Load sets to
        ' invariant, so "F2" gives a dot decimal and exactly two places, e.g. 12.345 becomes
        ' "12.35".
        SW.WriteLine(massflow.ToString("F2"))
        SW.WriteLine(moleflow.ToString("F2"))
        SW.WriteLine(vgas_tip.ToString("F2"))
        SW.WriteLine(TstackAVG.ToString("F2"))
        SW.WriteLine(stackeffect.ToString("F2"))
        SW.WriteLine(deltaP.ToString("F2"))
        SW.WriteLine(ID.ToString("F2"))
        SW.WriteLine(dH.ToString("F2"))
        SW.WriteLine(He.ToString("F2"))
        SW.WriteLine(vwind.ToString("F2"))
        SW.WriteLine(TextBox38.Text)
        SW.WriteLine(TextBox39.Text)
        SW.WriteLine(TextBox40.Text)
        SW.WriteLine(TextBox41.Text)
        SW.WriteLine(TextBox42.Text)
        SW.WriteLine(TextBox43.Text)
        SW.WriteLine(TextBox44.Text)
        SW.WriteLine(TextBox45.Text)
        SW.WriteLine(TextBox46.Text)
        SW.WriteLine(TextBox47.Text)
        SW.WriteLine(TextBox48.Text)
        SW.WriteLine(TextBox49.Text)
        SW.WriteLine(TextBox50.Text)
        SW.WriteLine(TextBox51.Text)
        SW.WriteLine(TextBox52.Text)
        SW.WriteLine(TextBox53.Text)
        SW.WriteLine(TextBox54.Text)
        SW.WriteLine(TextBox55.Text)
        SW.WriteLine(TextBox56.Text)
        SW.WriteLine(deltaPorifice.ToString("F2"))
        SW.WriteLine(IDtip.ToString("F2"))
        SW.WriteLine(vgas.ToString("F2"))
        SW.WriteLine(TextBox60.Text)
        SW.WriteLine(TextBox61.Text)
        SW.WriteLine(TextBox62.Text)
        SW.WriteLine(TextBox63.Text)
        ' Boolean.ToString gives "True" or "False", which Convert.ToBoolean accepts when reading
        ' back.
        SW.WriteLine(CheckBox1.Checked.ToString)
        SW.WriteLine(CheckBox2.Checked.ToString)
        SW.WriteLine(CheckBox3.Checked.ToString)
        SW.WriteLine(CheckBox4.Checked.ToString)
        SW.WriteLine(CheckBox5.Checked.ToString)
        SW.WriteLine(CheckBox6.Checked.ToString)
        SW.WriteLine(CheckBox7.Checked.ToString)
        SW.WriteLine(TextBox78.Text)
        SW.WriteLine(TextBox79.Text)
        SW.WriteLine(TextBox80.Text)
        SW.WriteLine(TextBox81.Text)
        SW.WriteLine(TextBox82.Text)
        SW.WriteLine(TextBox83.Text)
        SW.Close()
    End Sub
    Public Sub readCFG(ByVal filepath As String)
        Using SR As StreamReader = New StreamReader(filepath)
            TextBox1.Text = SR.ReadLine
            TextBox2.Text = SR.ReadLine
            TextBox3.Text = SR.ReadLine
            TextBox4.Text = SR.ReadLine
            ' TextBox5, a weight, is read before TextBox6, its mass, so the TextBox6 handler
            ' divides by the newly loaded weight. TextBox10 before TextBox11 follows the same
            ' rule, and the TextBox9 handler re-runs the TextBox8 calculation itself.
            TextBox5.Text = SR.ReadLine
            TextBox6.Text = SR.ReadLine
            TextBox7.Text = SR.ReadLine
            TextBox8.Text = SR.ReadLine
            TextBox9.Text = SR.ReadLine
            TextBox10.Text = SR.ReadLine
            TextBox11.Text = SR.ReadLine
            TextBox12.Text = SR.ReadLine
            TextBox13.Text = SR.ReadLine
            ' TextBox14 is loaded before TextBox26 because the TextBox26 handler caps its value at
            ' TextBox14's.
            TextBox14.Text = SR.ReadLine
            TextBox15.Text = SR.ReadLine
            TextBox16.Text = SR.ReadLine
            TextBox17.Text = SR.ReadLine
            TextBox18.Text = SR.ReadLine
            TextBox19.Text = SR.ReadLine
            TextBox20.Text = SR.ReadLine
            TextBox21.Text = SR.ReadLine
            TextBox22.Text = SR.ReadLine
            TextBox23.Text = SR.ReadLine
            TextBox24.Text = SR.ReadLine
            TextBox25.Text = SR.ReadLine
            TextBox26.Text = SR.ReadLine
            TextBox27.Text = SR.ReadLine
            ' The ten values SaveCFG wrote from computed fields are restored as text into Form2,
            ' not into those fields.
            Form2.TextBox28.Text = SR.ReadLine
            Form2.TextBox29.Text = SR.ReadLine
            Form2.TextBox30.Text = SR.ReadLine
            Form2.TextBox31.Text = SR.ReadLine
            Form2.TextBox32.Text = SR.ReadLine
            Form2.TextBox33.Text = SR.ReadLine
            Form2.TextBox34.Text = SR.ReadLine
            Form2.TextBox35.Text = SR.ReadLine
            Form2.TextBox36.Text = SR.ReadLine
            Form2.TextBox37.Text = SR.ReadLine
            TextBox38.Text = SR.ReadLine
            TextBox39.Text = SR.ReadLine
            TextBox40.Text = SR.ReadLine
            TextBox41.Text = SR.ReadLine
            TextBox42.Text = SR.ReadLine
            TextBox43.Text = SR.ReadLine
            TextBox44.Text = SR.ReadLine
            TextBox45.Text = SR.ReadLine
            TextBox46.Text = SR.ReadLine
            TextBox47.Text = SR.ReadLine
            TextBox48.Text = SR.ReadLine
            TextBox49.Text = SR.ReadLine
            TextBox50.Text = SR.ReadLine
            TextBox51.Text = SR.ReadLine
            TextBox52.Text = SR.ReadLine
            TextBox53.Text = SR.ReadLine
            TextBox54.Text = SR.ReadLine
            TextBox55.Text = SR.ReadLine
            TextBox56.Text = SR.ReadLine
            Form2.TextBox57.Text = SR.ReadLine
            Form2.TextBox58.Text = SR.ReadLine
            Form2.TextBox59.Text = SR.ReadLine
            TextBox60.Text = SR.ReadLine
            TextBox61.Text = SR.ReadLine
            TextBox62.Text = SR.ReadLine
            TextBox63.Text = SR.ReadLine
            ' Convert.ToBoolean needs "True" or "False" (case-insensitive). Any other text throws,
            ' and the Open menu handler catches it with the boxes read so far already changed.
            CheckBox1.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox2.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox3.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox4.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox5.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox6.Checked = Convert.ToBoolean(SR.ReadLine)
            CheckBox7.Checked = Convert.ToBoolean(SR.ReadLine)
            TextBox78.Text = SR.ReadLine
            TextBox79.Text = SR.ReadLine
            TextBox80.Text = SR.ReadLine
            TextBox81.Text = SR.ReadLine
            TextBox82.Text = SR.ReadLine
            TextBox83.Text = SR.ReadLine
        End Using
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With the invariant culture, "." is the decimal separator for every parse and format on
        ' this thread. That includes the implicit String-to-Double conversions in the TextChanged
        ' handlers.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        ' Selects the fourth item of ComboBox1.
        ComboBox1.SelectedIndex = 3
        Me.Text = "StackCalc 1.2 by Alex Rivera"
        ' AppendText adds to whatever the box already holds, whereas Button2 replaces the whole
        ' text.
        TextBox21.AppendText(percorsoCSV & "\output.txt")
        TextBox22.AppendText(percorsoXLS & "\output.xlsx")
        ' Starting weights for the three user-defined components, used by the TextBox6, TextBox11
        ' and TextBox8 handlers until the TextBox5, TextBox10 and TextBox9 handlers overwrite
        ' them.
        MW_p1 = 17
        MW_p2 = 25
        MW_p3 = 30
        excelInstalled = IsExcelInstalled()
        ' The Excel-dependent controls CheckBox2, Button3 and Button5 are enabled only when
        ' IsExcelInstalled reports true.
        If excelInstalled = True Then
            MicrosoftExcelNotInstalledToolStripMenuItem.Text = "Microsoft Excel is installed."
            MicrosoftExcelNotInstalledToolStripMenuItem.ForeColor = Color.Blue
            CheckBox2.Enabled = True
            Button3.Enabled = True
            Button5.Enabled = True
        Else
            MicrosoftExcelNotInstalledToolStripMenuItem.Text = "Microsoft Excel is NOT installed."
            MicrosoftExcelNotInstalledToolStripMenuItem.ForeColor = Color.Brown
            CheckBox2.Enabled = False
            Button3.Enabled = False
            Button5.Enabled = False
        End If
        Dim mass As Double
        Dim mw As Double
        Dim kmol As Double

        ' Each block divides a mass box by its weight box and shows kmol with two decimals, e.g.
        ' mass 100 and weight 28 give "3.57". Here the weights come from the text boxes rather
        ' than from the Mw_ fields the handlers use.
        mass = Convert.ToDouble(TextBox1.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox38.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox46.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox2.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox39.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox47.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox18.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox40.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox48.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox3.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox41.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox49.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox7.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox42.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox50.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox4.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox43.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox51.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox20.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox44.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox52.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox23.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox45.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox53.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox6.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox5.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox54.Text = kmol.ToString("F2")

        mass = Convert.ToDouble(TextBox11.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox10.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox55.Text = kmol.ToString("F2")


        mass = Convert.ToDouble(TextBox8.Text, CultureInfo.InvariantCulture)
        mw = Convert.ToDouble(TextBox9.Text, CultureInfo.InvariantCulture)
        kmol = mass / mw
        TextBox56.Text = kmol.ToString("F2")

        ' Both values are equal, so the TextBox26 handler's cap against TextBox14 leaves 2.5
        ' unchanged.
        TextBox14.Text = "2.5"
        TextBox26.Text = "2.5"
        calcmassflow()

    End Sub

    Private Sub AboutToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem2.Click
        About.Show()
    End Sub

    ''' <summary>
    ''' End stops the program at once, without the normal form-closing sequence.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            Label28.Text = "@ 10 meters from ground"
        Else
            Label28.Text = "@ stack outlet"
        End If
    End Sub

    ''' <summary>
    ''' Opens the output path in Explorer. Any exception from Shell is replaced by a generic message
    ''' box.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Shell("explorer.exe " & TextBox21.Text)
        Catch
            MsgBox("Errore!")
        End Try
    End Sub

    ''' <summary>
    ''' Only the folder is chosen here; the file name is always output.txt, and percorsoCSV keeps
    ''' the folder alone.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If (FolderBrowserDialog1.ShowDialog = DialogResult.OK) Then
            percorsoCSV = FolderBrowserDialog1.SelectedPath
            TextBox21.Text = percorsoCSV & "\output.txt"
        End If
    End Sub

    ''' <summary>
    ''' The Text / Mw_N2 division converts the string implicitly. Empty or non-numeric text throws,
    ''' which shows "0" and skips calcmassflow. The six handlers below follow the same pattern, each
    ''' with its own Mw_ field and output box.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim kmol As Double = TextBox1.Text / Mw_N2
            TextBox46.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox46.Text = "0"
        End Try
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim kmol As Double = TextBox2.Text / Mw_O2
            TextBox47.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox47.Text = "0"
        End Try
    End Sub

    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        Try
            Dim kmol As Double = TextBox18.Text / Mw_Ar
            TextBox48.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox48.Text = "0"
        End Try
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            Dim kmol As Double = TextBox3.Text / Mw_CO2
            TextBox49.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox49.Text = "0"
        End Try
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        Try
            Dim kmol As Double = TextBox7.Text / Mw_H2O
            TextBox50.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox50.Text = "0"
        End Try
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            Dim kmol As Double = TextBox4.Text / Mw_SO2
            TextBox51.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox51.Text = "0"
        End Try
    End Sub

    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        Try
            Dim kmol As Double = TextBox20.Text / Mw_NO2
            TextBox52.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox52.Text = "0"
        End Try
    End Sub

    Private Sub TextBox23_TextChanged(sender As Object, e As EventArgs) Handles TextBox23.TextChanged
        Try
            Dim kmol As Double = TextBox23.Text / Mw_H2S
            TextBox53.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox53.Text = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Keeps MW_p1 at 1 or more: a value of 1 or less, or text that does not parse (including
    ''' empty), becomes "1". Rewriting the text raises this handler again, and that nested run sees
    ''' 1.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            MW_p1 = Convert.ToDouble(TextBox5.Text)
            If (Convert.ToDouble(TextBox5.Text) <= 1) Then
                TextBox5.Text = "1"
                MW_p1 = 1
            End If
            ' This path refreshes only TextBox54; calcmassflow runs when TextBox6 itself changes.
            Try
                Dim kmol As Double = TextBox6.Text / MW_p1
                TextBox54.Text = kmol.ToString("F2")
            Catch
                TextBox54.Text = "0"
            End Try
        Catch
            TextBox5.Text = "1"
            MW_p1 = 1
        End Try
    End Sub


    ''' <summary>
    ''' Same clamp for MW_p2. It then re-runs the TextBox11 calculation so TextBox55 and
    ''' calcmassflow use the new weight.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            MW_p2 = Convert.ToDouble(TextBox10.Text)
            If (Convert.ToDouble(TextBox10.Text) <= 1) Then
                TextBox10.Text = "1"
                MW_p2 = 1
            End If
            ' The handler is called directly; TextBox11_TextChanged ignores the sender it is
            ' given.
            TextBox11_TextChanged(sender, e)
        Catch
            TextBox10.Text = "1"
            MW_p2 = 1
        End Try
    End Sub

    ''' <summary>
    ''' Same clamp for MW_p3, paired with the mass in TextBox8, whose handler is re-run below.
    ''' </summary>
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        Try
            MW_p3 = Convert.ToDouble(TextBox9.Text)
            If (Convert.ToDouble(TextBox9.Text) <= 1) Then
                TextBox9.Text = "1"
                MW_p3 = 1
            End If
            TextBox8_TextChanged(sender, e)
        Catch
            TextBox9.Text = "1"
            MW_p3 = 1
        End Try
    End Sub

    ''' <summary>
    ''' Divides by the MW_p1 field rather than re-reading TextBox5, so the field must already hold
    ''' the clamped weight.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            Dim kmol As Double = TextBox6.Text / MW_p1
            TextBox54.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox54.Text = "0"
        End Try
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        Try
            Dim kmol As Double = TextBox11.Text / MW_p2
            TextBox55.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox55.Text = "0"
        End Try
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            Dim kmol As Double = TextBox8.Text / MW_p3
            TextBox56.Text = kmol.ToString("F2")
            calcmassflow()
        Catch
            TextBox56.Text = "0"
        End Try
    End Sub

    ''' <summary>
    ''' readCFG exceptions, such as a missing file or a bad Boolean line, are caught here. Controls
    ''' already assigned before the failure keep their new values.
    ''' </summary>
    Private Sub OpenAConfigFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenAConfigFileToolStripMenuItem.Click
        OpenFileDialog1.Filter = "Config file (*.scconf)|*.scconf|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim f As String = OpenFileDialog1.FileName
                readCFG(f)
            Catch ex As Exception
                MessageBox.Show("Error: Impossibile to read the file. Original error: " + ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any exception from SaveCFG is caught and shown in a message box.
    ''' </summary>
    Private Sub SaveAConfigFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAConfigFileToolStripMenuItem.Click
        SaveFileDialog1.Filter = "Config file (*.scconf)|*.scconf|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim f As String = SaveFileDialog1.FileName
                SaveCFG(f)
                MessageBox.Show("File saved.", "File saved.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Error: Impossibile to read the file. Original error: " + ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens a PDF expected in the application's startup folder by passing its path to Explorer.
    ''' </summary>
    Private Sub ManualitalianVersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualitalianVersionToolStripMenuItem.Click
        Try
            Dim newsc As String = Application.StartupPath() & "\StackCalc_ITA.pdf"
            Shell("explorer.exe " & newsc)
        Catch ex As Exception
            MessageBox.Show("Error: Something strange happened. Original error: " + ex.Message)
        End Try
    End Sub

    Private Sub ManualenglishVersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualenglishVersionToolStripMenuItem.Click
        Try
            Dim newsc As String = Application.StartupPath() & "\StackCalc_ENG.pdf"
            Shell("explorer.exe " & newsc)
        Catch ex As Exception
            MessageBox.Show("Error: Something strange happened. Original error: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A negative or unparsable value becomes "0.01"; zero is accepted. For example, "-3" becomes
    ''' "0.01". The reassignment re-raises this handler, which then accepts 0.01.
    ''' </summary>
    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        Try
            If (Convert.ToDouble(TextBox14.Text, CultureInfo.InvariantCulture) < 0) Then
                TextBox14.Text = Convert.ToString(0.01, CultureInfo.InvariantCulture)
            End If
        Catch ex As Exception
            TextBox14.Text = Convert.ToString(0.01, CultureInfo.InvariantCulture)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps TextBox26 between 0 and TextBox14's value. For example, with TextBox14 at 2.5, typing
    ''' 3 sets TextBox26 to "2.5". The check runs only when TextBox26 changes.
    ''' </summary>
    Private Sub TextBox26_TextChanged(sender As Object, e As EventArgs) Handles TextBox26.TextChanged
        Try
            Dim tip As Double = Convert.ToDouble(TextBox26.Text, CultureInfo.InvariantCulture)
            Dim bore As Double = Convert.ToDouble(TextBox14.Text, CultureInfo.InvariantCulture)
            If (tip < 0) Then
                ' Convert.ToString without a culture uses the current culture, which Form1_Load
                ' sets to invariant, so this gives "0.01".
                TextBox26.Text = Convert.ToString(0.01)
            Else
                If (bore < tip) Then
                    TextBox26.Text = TextBox14.Text
                End If
            End If
        Catch ex As Exception
            ' If either box fails to parse, TextBox26 falls back to a copy of TextBox14's text.
            TextBox26.Text = TextBox14.Text
        End Try

    End Sub

    ''' <summary>
    ''' Negative values become "0"; unparsable text is left as typed because the exception is
    ''' ignored.
    ''' </summary>
    Private Sub TextBox63_TextChanged(sender As Object, e As EventArgs) Handles TextBox63.TextChanged
        Try
            If (Convert.ToDouble(TextBox63.Text, CultureInfo.InvariantCulture) < 0) Then
                TextBox63.Text = Convert.ToString(0, CultureInfo.InvariantCulture)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
