''' <summary>
''' Fills Label1 with the program name, versione and author when the form loads.
''' </summary>
Public Class About
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "StackCalc " & versione & author
    End Sub
End Class
