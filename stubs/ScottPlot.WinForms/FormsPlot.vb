' Stand-in for the ScottPlot.WinForms package (not served here): a control that holds a real
' ScottPlot.Plot and paints its rendered image at the control's size each time it paints.
Imports System.IO
Imports System.Windows.Forms

Namespace ScottPlot.WinForms
    Public Class FormsPlot
        Inherits Control

        Public ReadOnly Property Plot As New Global.ScottPlot.Plot()

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Width < 1 OrElse Height < 1 Then Return
            Dim bytes As Byte() = Plot.GetImage(Width, Height).GetImageBytes(Global.ScottPlot.ImageFormat.Png, 100)
            Using stream As New MemoryStream(bytes), picture As New System.Drawing.Bitmap(stream)
                e.Graphics.DrawImage(picture, 0, 0)
            End Using
        End Sub
    End Class
End Namespace
