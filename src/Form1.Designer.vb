<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManualenglishVersionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents ResultsText As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents OpenAConfigFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAConfigFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Label42 As Label
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ManualitalianVersionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label28 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents TextBox82 As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents TextBox83 As TextBox
    Friend WithEvents Label85 As Label
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents LicenceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MicrosoftExcelNotInstalledToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckBox7 As CheckBox
End Class
