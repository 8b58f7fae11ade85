<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox77)
        Me.GroupBox5.Controls.Add(Me.Label79)
        Me.GroupBox5.Controls.Add(Me.TextBox76)
        Me.GroupBox5.Controls.Add(Me.Label78)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.TextBox59)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.TextBox58)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.TextBox57)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Controls.Add(Me.TextBox37)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.TextBox36)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.TextBox35)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.TextBox34)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.TextBox33)
        Me.GroupBox5.Controls.Add(Me.TextBox32)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.TextBox31)
        Me.GroupBox5.Controls.Add(Me.TextBox30)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.TextBox29)
        Me.GroupBox5.Controls.Add(Me.TextBox28)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox5.Location = New System.Drawing.Point(753, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(447, 700)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Results"
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(156, 237)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ReadOnly = True
        Me.TextBox77.Size = New System.Drawing.Size(65, 23)
        Me.TextBox77.TabIndex = 32
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(6, 240)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(145, 15)
        Me.Label79.TabIndex = 31
        Me.Label79.Text = "Stack height (m)................."
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(374, 122)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.ReadOnly = True
        Me.TextBox76.Size = New System.Drawing.Size(67, 23)
        Me.TextBox76.TabIndex = 30
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(235, 125)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(118, 15)
        Me.Label78.TabIndex = 29
        Me.Label78.Text = "Avg. density (kg/m3)"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox75)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.TextBox74)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.TextBox73)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.TextBox72)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.TextBox71)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.TextBox70)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.TextBox69)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.TextBox68)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.TextBox67)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.TextBox66)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.TextBox65)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.TextBox64)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 275)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(447, 234)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Peak composition"
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(374, 169)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.ReadOnly = True
        Me.TextBox75.Size = New System.Drawing.Size(65, 23)
        Me.TextBox75.TabIndex = 52
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(235, 175)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(134, 15)
        Me.Label77.TabIndex = 51
        Me.Label77.Text = "after (m)..........................."
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(374, 140)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.ReadOnly = True
        Me.TextBox74.Size = New System.Drawing.Size(65, 23)
        Me.TextBox74.TabIndex = 50
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(235, 146)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(134, 15)
        Me.Label76.TabIndex = 49
        Me.Label76.Text = "after (m)..........................."
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(374, 111)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.ReadOnly = True
        Me.TextBox73.Size = New System.Drawing.Size(65, 23)
        Me.TextBox73.TabIndex = 48
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(235, 117)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(134, 15)
        Me.Label75.TabIndex = 47
        Me.Label75.Text = "after (m)..........................."
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(374, 81)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.ReadOnly = True
        Me.TextBox72.Size = New System.Drawing.Size(65, 23)
        Me.TextBox72.TabIndex = 46
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(235, 87)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(134, 15)
        Me.Label74.TabIndex = 45
        Me.Label74.Text = "after (m)..........................."
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(374, 52)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.ReadOnly = True
        Me.TextBox71.Size = New System.Drawing.Size(65, 23)
        Me.TextBox71.TabIndex = 44
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(235, 58)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(134, 15)
        Me.Label73.TabIndex = 43
        Me.Label73.Text = "after (m)..........................."
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(374, 23)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.ReadOnly = True
        Me.TextBox70.Size = New System.Drawing.Size(65, 23)
        Me.TextBox70.TabIndex = 42
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(235, 29)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(134, 15)
        Me.Label72.TabIndex = 41
        Me.Label72.Text = "after (m)..........................."
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(156, 169)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.ReadOnly = True
        Me.TextBox69.Size = New System.Drawing.Size(65, 23)
        Me.TextBox69.TabIndex = 40
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 172)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(144, 15)
        Me.Label71.TabIndex = 39
        Me.Label71.Text = "Other pollutant 3 (ug/m3)"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(156, 140)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.ReadOnly = True
        Me.TextBox68.Size = New System.Drawing.Size(65, 23)
        Me.TextBox68.TabIndex = 38
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(6, 143)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(144, 15)
        Me.Label70.TabIndex = 37
        Me.Label70.Text = "Other pollutant 2 (ug/m3)"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(155, 111)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.ReadOnly = True
        Me.TextBox67.Size = New System.Drawing.Size(65, 23)
        Me.TextBox67.TabIndex = 36
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(5, 114)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(144, 15)
        Me.Label69.TabIndex = 35
        Me.Label69.Text = "Other pollutant (ug/m3)..."
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(155, 81)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.ReadOnly = True
        Me.TextBox66.Size = New System.Drawing.Size(65, 23)
        Me.TextBox66.TabIndex = 34
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(5, 84)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(135, 15)
        Me.Label68.TabIndex = 33
        Me.Label68.Text = "H2S (ug/m3)...................."
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(156, 52)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.ReadOnly = True
        Me.TextBox65.Size = New System.Drawing.Size(65, 23)
        Me.TextBox65.TabIndex = 32
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(6, 55)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(138, 15)
        Me.Label67.TabIndex = 31
        Me.Label67.Text = "NO2 (ug/m3)...................."
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(156, 23)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Size = New System.Drawing.Size(65, 23)
        Me.TextBox64.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 15)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "SO2 (ug/m3)...................."
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(156, 93)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.ReadOnly = True
        Me.TextBox59.Size = New System.Drawing.Size(65, 23)
        Me.TextBox59.TabIndex = 27
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 96)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(146, 15)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Gas vel. inside stack (m/s):"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(374, 179)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.ReadOnly = True
        Me.TextBox58.Size = New System.Drawing.Size(67, 23)
        Me.TextBox58.TabIndex = 25
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(235, 184)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(134, 15)
        Me.Label62.TabIndex = 24
        Me.Label62.Text = "Tip ID (m)........................."
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(374, 150)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.ReadOnly = True
        Me.TextBox57.Size = New System.Drawing.Size(67, 23)
        Me.TextBox57.TabIndex = 23
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(235, 153)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(131, 15)
        Me.Label61.TabIndex = 22
        Me.Label61.Text = "Due to tip (Pa)................"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(374, 93)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(67, 23)
        Me.TextBox37.TabIndex = 21
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(235, 96)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(135, 15)
        Me.Label41.TabIndex = 20
        Me.Label41.Text = "Wind speed at top (m/s)"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(374, 208)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(65, 23)
        Me.TextBox36.TabIndex = 19
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(235, 211)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(141, 15)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "Effective stack height (m)"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(156, 208)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(65, 23)
        Me.TextBox35.TabIndex = 17
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 211)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(135, 15)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "Plume rise (m)................."
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(156, 179)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(65, 23)
        Me.TextBox34.TabIndex = 15
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 184)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(139, 15)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "ID calculated (m).............."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 153)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(138, 15)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "Total DeltaP (Pa)..............."
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(156, 150)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(65, 23)
        Me.TextBox33.TabIndex = 12
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(156, 121)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(65, 23)
        Me.TextBox32.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 124)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 15)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Stack effect (Pa)..............."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(235, 69)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(133, 15)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Temp. at top (°C)............"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(374, 66)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(67, 23)
        Me.TextBox31.TabIndex = 8
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(156, 66)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(65, 23)
        Me.TextBox30.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 69)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(142, 15)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Gas vel. at stack tip (m/s):"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(235, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 15)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Fluegas (kmol/h)............"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(374, 36)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(67, 23)
        Me.TextBox29.TabIndex = 4
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(156, 36)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(65, 23)
        Me.TextBox28.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(137, 15)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Fluegas (kg/h).................."
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Controls.Add(Me.GroupBox5)
        Me.Name = "Form2"
        Me.Text = "Results"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents TextBox74 As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents Label73 As Label
    Friend WithEvents TextBox70 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents TextBox66 As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents Label79 As Label
End Class
