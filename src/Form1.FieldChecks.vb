' Keeps numeric input fields within bounds as they are edited, and handles the licence menu item
' and the output-file buttons. Each field handler parses its own box with the invariant culture,
' so "." is the decimal separator whatever the system locale is. Out-of-range text is overwritten
' at once, and some boxes also overwrite unparsable text. Writing Text raises the same handler
' again, but every replacement value passes its own check, so the second call changes nothing.
' Button3 writes the output path into TextBox22 and percorsoXLS, and Button5 later reads TextBox22
' to open that path.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox78_TextChanged(sender As Object, e As EventArgs) Handles TextBox78.TextChanged
        Try

            ' A negative value becomes 0. Text that does not parse, such as an empty box or a lone
            ' "-", throws and is left as typed by the empty Catch, so these boxes can hold
            ' non-numeric text.
            If Convert.ToDouble(TextBox78.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox78.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule as TextBox78: negatives become 0, and unparsable text is ignored.
    ''' </summary>
    Private Sub TextBox79_TextChanged(sender As Object, e As EventArgs) Handles TextBox79.TextChanged
        Try

            If Convert.ToDouble(TextBox79.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox79.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox80_TextChanged(sender As Object, e As EventArgs) Handles TextBox80.TextChanged
        Try

            If Convert.ToDouble(TextBox80.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox80.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox81_TextChanged(sender As Object, e As EventArgs) Handles TextBox81.TextChanged
        Try

            If Convert.ToDouble(TextBox81.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox81.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox82_TextChanged(sender As Object, e As EventArgs) Handles TextBox82.TextChanged
        Try

            If Convert.ToDouble(TextBox82.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox82.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox83_TextChanged(sender As Object, e As EventArgs) Handles TextBox83.TextChanged
        Try

            If Convert.ToDouble(TextBox83.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then Me.TextBox83.Text = Convert.ToString(0, Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        Try

            ' Values at or below -273.15 are replaced by the default. Setting the text raises this
            ' handler again, and the default passes, so there is no loop. Unparsable text, such as
            ' a lone minus sign, is left as typed.
            If Convert.ToDouble(TextBox12.Text, Globalization.CultureInfo.InvariantCulture) <= -273.15 Then
                TextBox12.Text = "100"
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Try

            ' Same lower bound as TextBox12, with 20 as the default, and unparsable text is again
            ' left alone.
            If Convert.ToDouble(TextBox13.Text, Globalization.CultureInfo.InvariantCulture) <= -273.15 Then
                TextBox13.Text = "20"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        Try

            ' Unlike the boxes above, this one also resets when parsing fails. Typing "-5" never
            ' gets past the "-", because that text throws and the Catch restores "40" before the 5
            ' arrives. Clearing the box restores "40" at once as well.
            If Convert.ToDouble(TextBox15.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                TextBox15.Text = "40"
            End If
        Catch ex As Exception
            TextBox15.Text = "40"
        End Try
    End Sub
    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged
        Try

            ' Zero is kept, so the leading zero of a value below one can be typed. The invariant
            ' culture reads "," as a thousands separator, so "1,013" parses as 1013 and is kept.
            If Convert.ToDouble(TextBox17.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                TextBox17.Text = "1.013"
            End If
        Catch ex As Exception
            ' An empty box or text such as "." also lands here, so this field is never left empty
            ' or non-numeric.
            TextBox17.Text = "1.013"
        End Try
    End Sub

    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Try

            ' Zero is accepted here.
            If Convert.ToDouble(TextBox19.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                TextBox19.Text = "3"
            End If
        Catch ex As Exception
            ' Clearing the field or typing a lone "-" brings back "3" immediately.
            TextBox19.Text = "3"
        End Try
    End Sub

    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        Try

            If Convert.ToDouble(TextBox27.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                ' "15" parses and is not negative, so the nested TextChanged call this assignment
                ' triggers makes no further change.
                TextBox27.Text = "15"
            End If
        Catch ex As Exception
            TextBox27.Text = "15"
        End Try
    End Sub
    Private Sub TextBox61_TextChanged(sender As Object, e As EventArgs) Handles TextBox61.TextChanged
        Try

            If Convert.ToDouble(TextBox61.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                ' With the invariant culture, "0.015" parses as 0.015 and passes the check, so
                ' writing it back does not loop.
                TextBox61.Text = "0.015"
            End If
        Catch ex As Exception
            TextBox61.Text = "0.015"
        End Try
    End Sub
    Private Sub TextBox62_TextChanged(sender As Object, e As EventArgs) Handles TextBox62.TextChanged
        Try
            If Convert.ToDouble(TextBox62.Text, Globalization.CultureInfo.InvariantCulture) < 0 Then
                ' Same pattern with default 0.045, which parses with the invariant culture and
                ' ends the re-entrant call.
                TextBox62.Text = "0.045"
            End If
        Catch ex As Exception
            TextBox62.Text = "0.045"
        End Try
    End Sub

    Private Sub LicenceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicenceToolStripMenuItem.Click
        Try
            Dim p As String
            ' Builds the path from the folder the executable started from, so licence.txt must sit
            ' beside the program.
            p = System.Windows.Forms.Application.StartupPath & "\licence.txt"
            ' Explorer is started minimized with focus. Any exception from building the path or
            ' starting the process is shown with its message.
            Shell("explorer.exe " & p, AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            MessageBox.Show("Error: Something strange happened. Original error: " & ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' On OK, the folder goes into percorsoXLS, and TextBox22 shows that folder with
            ' output.xlsx appended. On Cancel, both keep their previous values.
            percorsoXLS = FolderBrowserDialog1.SelectedPath
            TextBox22.Text = percorsoXLS & "\output.xlsx"
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim psi As New ProcessStartInfo("explorer.exe")
            ' The path is quoted as a single argument, so spaces in it do not split it.
            psi.Arguments = """" & TextBox22.Text & """"
            psi.WindowStyle = ProcessWindowStyle.Minimized
            ' Whatever TextBox22 holds is passed to explorer, including hand-edited text. Only a
            ' failure to start the process is caught, and it shows a fixed message.
            Process.Start(psi)
        Catch ex As Exception
            MsgBox("Errore!")
        End Try
    End Sub
End Class
