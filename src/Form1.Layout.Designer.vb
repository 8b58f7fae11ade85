Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        MenuStrip1 = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        OpenAConfigFileToolStripMenuItem = New ToolStripMenuItem()
        SaveAConfigFileToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        HelpToolStripMenuItem = New ToolStripMenuItem()
        ManualenglishVersionToolStripMenuItem = New ToolStripMenuItem()
        ManualitalianVersionToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem1 = New ToolStripMenuItem()
        AboutToolStripMenuItem2 = New ToolStripMenuItem()
        LicenceToolStripMenuItem = New ToolStripMenuItem()
        MicrosoftExcelNotInstalledToolStripMenuItem = New ToolStripMenuItem()
        GroupBox1 = New GroupBox()
        TextBox61 = New TextBox()
        Label64 = New Label()
        TextBox60 = New TextBox()
        Label63 = New Label()
        Label60 = New Label()
        TextBox56 = New TextBox()
        Label59 = New Label()
        TextBox55 = New TextBox()
        Label58 = New Label()
        TextBox54 = New TextBox()
        Label57 = New Label()
        TextBox53 = New TextBox()
        Label56 = New Label()
        TextBox52 = New TextBox()
        Label55 = New Label()
        TextBox51 = New TextBox()
        Label54 = New Label()
        TextBox50 = New TextBox()
        Label53 = New Label()
        TextBox49 = New TextBox()
        Label52 = New Label()
        TextBox48 = New TextBox()
        Label51 = New Label()
        TextBox47 = New TextBox()
        Label50 = New Label()
        TextBox46 = New TextBox()
        Label49 = New Label()
        TextBox45 = New TextBox()
        Label48 = New Label()
        TextBox44 = New TextBox()
        Label47 = New Label()
        TextBox43 = New TextBox()
        Label46 = New Label()
        TextBox42 = New TextBox()
        Label45 = New Label()
        TextBox41 = New TextBox()
        Label44 = New Label()
        TextBox40 = New TextBox()
        Label43 = New Label()
        TextBox39 = New TextBox()
        Label42 = New Label()
        TextBox38 = New TextBox()
        TextBox23 = New TextBox()
        Label25 = New Label()
        TextBox20 = New TextBox()
        Label22 = New Label()
        TextBox18 = New TextBox()
        Label19 = New Label()
        TextBox12 = New TextBox()
        Label12 = New Label()
        Label10 = New Label()
        TextBox10 = New TextBox()
        TextBox11 = New TextBox()
        Label11 = New Label()
        Label5 = New Label()
        TextBox5 = New TextBox()
        TextBox6 = New TextBox()
        Label6 = New Label()
        Label9 = New Label()
        TextBox9 = New TextBox()
        TextBox8 = New TextBox()
        Label8 = New Label()
        TextBox7 = New TextBox()
        Label7 = New Label()
        TextBox4 = New TextBox()
        Label4 = New Label()
        TextBox3 = New TextBox()
        Label3 = New Label()
        TextBox2 = New TextBox()
        Label2 = New Label()
        TextBox1 = New TextBox()
        Label1 = New Label()
        GroupBox2 = New GroupBox()
        TextBox62 = New TextBox()
        Label65 = New Label()
        GroupBox3 = New GroupBox()
        Label28 = New Label()
        ComboBox1 = New ComboBox()
        Label21 = New Label()
        TextBox19 = New TextBox()
        Label20 = New Label()
        TextBox17 = New TextBox()
        Label17 = New Label()
        TextBox13 = New TextBox()
        Label13 = New Label()
        GroupBox6 = New GroupBox()
        CheckBox7 = New CheckBox()
        CheckBox5 = New CheckBox()
        CheckBox6 = New CheckBox()
        TextBox63 = New TextBox()
        Label66 = New Label()
        TextBox78 = New TextBox()
        Label80 = New Label()
        TextBox79 = New TextBox()
        Label81 = New Label()
        TextBox80 = New TextBox()
        Label82 = New Label()
        TextBox81 = New TextBox()
        Label83 = New Label()
        TextBox82 = New TextBox()
        Label84 = New Label()
        TextBox83 = New TextBox()
        Label85 = New Label()
        CheckBox1 = New CheckBox()
        TextBox26 = New TextBox()
        Label29 = New Label()
        TextBox25 = New TextBox()
        Label27 = New Label()
        TextBox24 = New TextBox()
        Label26 = New Label()
        TextBox16 = New TextBox()
        Label16 = New Label()
        TextBox15 = New TextBox()
        Label15 = New Label()
        TextBox14 = New TextBox()
        Label14 = New Label()
        ResultsText = New TextBox()
        Button1 = New Button()
        GroupBox4 = New GroupBox()
        Button5 = New Button()
        Button4 = New Button()
        Button3 = New Button()
        Button2 = New Button()
        TextBox22 = New TextBox()
        Label24 = New Label()
        TextBox21 = New TextBox()
        Label23 = New Label()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        TabPage2 = New TabPage()
        TabPage4 = New TabPage()
        CheckBox4 = New CheckBox()
        TextBox27 = New TextBox()
        Label30 = New Label()
        CheckBox3 = New CheckBox()
        CheckBox2 = New CheckBox()
        TabPage3 = New TabPage()
        FolderBrowserDialog1 = New FolderBrowserDialog()
        OpenFileDialog1 = New OpenFileDialog()
        SaveFileDialog1 = New SaveFileDialog()
        MenuStrip1.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox2.SuspendLayout()
        GroupBox3.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox4.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        TabPage4.SuspendLayout()
        TabPage3.SuspendLayout()
        SuspendLayout()
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, HelpToolStripMenuItem, AboutToolStripMenuItem1, MicrosoftExcelNotInstalledToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(882, 24)
        MenuStrip1.TabIndex = 1
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {OpenAConfigFileToolStripMenuItem, SaveAConfigFileToolStripMenuItem, ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(37, 20)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' OpenAConfigFileToolStripMenuItem
        ' 
        OpenAConfigFileToolStripMenuItem.Name = "OpenAConfigFileToolStripMenuItem"
        OpenAConfigFileToolStripMenuItem.Size = New Size(180, 22)
        OpenAConfigFileToolStripMenuItem.Text = "Open a config file"
        ' 
        ' SaveAConfigFileToolStripMenuItem
        ' 
        SaveAConfigFileToolStripMenuItem.Name = "SaveAConfigFileToolStripMenuItem"
        SaveAConfigFileToolStripMenuItem.Size = New Size(180, 22)
        SaveAConfigFileToolStripMenuItem.Text = "Save a config file"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(180, 22)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' HelpToolStripMenuItem
        ' 
        HelpToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ManualenglishVersionToolStripMenuItem, ManualitalianVersionToolStripMenuItem})
        HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        HelpToolStripMenuItem.Size = New Size(44, 20)
        HelpToolStripMenuItem.Text = "Help"
        ' 
        ' ManualenglishVersionToolStripMenuItem
        ' 
        ManualenglishVersionToolStripMenuItem.Name = "ManualenglishVersionToolStripMenuItem"
        ManualenglishVersionToolStripMenuItem.Size = New Size(204, 22)
        ManualenglishVersionToolStripMenuItem.Text = "Manual (english version)"
        ' 
        ' ManualitalianVersionToolStripMenuItem
        ' 
        ManualitalianVersionToolStripMenuItem.Name = "ManualitalianVersionToolStripMenuItem"
        ManualitalianVersionToolStripMenuItem.Size = New Size(204, 22)
        ManualitalianVersionToolStripMenuItem.Text = "Manual (italian version)"
        ' 
        ' AboutToolStripMenuItem1
        ' 
        AboutToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {AboutToolStripMenuItem2, LicenceToolStripMenuItem})
        AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        AboutToolStripMenuItem1.Size = New Size(52, 20)
        AboutToolStripMenuItem1.Text = "About"
        ' 
        ' AboutToolStripMenuItem2
        ' 
        AboutToolStripMenuItem2.Name = "AboutToolStripMenuItem2"
        AboutToolStripMenuItem2.Size = New Size(114, 22)
        AboutToolStripMenuItem2.Text = "About"
        ' 
        ' LicenceToolStripMenuItem
        ' 
        LicenceToolStripMenuItem.Name = "LicenceToolStripMenuItem"
        LicenceToolStripMenuItem.Size = New Size(114, 22)
        LicenceToolStripMenuItem.Text = "Licence"
        ' 
        ' MicrosoftExcelNotInstalledToolStripMenuItem
        ' 
        MicrosoftExcelNotInstalledToolStripMenuItem.Alignment = ToolStripItemAlignment.Right
        MicrosoftExcelNotInstalledToolStripMenuItem.Name = "MicrosoftExcelNotInstalledToolStripMenuItem"
        MicrosoftExcelNotInstalledToolStripMenuItem.Size = New Size(168, 20)
        MicrosoftExcelNotInstalledToolStripMenuItem.Text = "Microsoft Excel not installed"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(TextBox61)
        GroupBox1.Controls.Add(Label64)
        GroupBox1.Controls.Add(TextBox60)
        GroupBox1.Controls.Add(Label63)
        GroupBox1.Controls.Add(Label60)
        GroupBox1.Controls.Add(TextBox56)
        GroupBox1.Controls.Add(Label59)
        GroupBox1.Controls.Add(TextBox55)
        GroupBox1.Controls.Add(Label58)
        GroupBox1.Controls.Add(TextBox54)
        GroupBox1.Controls.Add(Label57)
        GroupBox1.Controls.Add(TextBox53)
        GroupBox1.Controls.Add(Label56)
        GroupBox1.Controls.Add(TextBox52)
        GroupBox1.Controls.Add(Label55)
        GroupBox1.Controls.Add(TextBox51)
        GroupBox1.Controls.Add(Label54)
        GroupBox1.Controls.Add(TextBox50)
        GroupBox1.Controls.Add(Label53)
        GroupBox1.Controls.Add(TextBox49)
        GroupBox1.Controls.Add(Label52)
        GroupBox1.Controls.Add(TextBox48)
        GroupBox1.Controls.Add(Label51)
        GroupBox1.Controls.Add(TextBox47)
        GroupBox1.Controls.Add(Label50)
        GroupBox1.Controls.Add(TextBox46)
        GroupBox1.Controls.Add(Label49)
        GroupBox1.Controls.Add(TextBox45)
        GroupBox1.Controls.Add(Label48)
        GroupBox1.Controls.Add(TextBox44)
        GroupBox1.Controls.Add(Label47)
        GroupBox1.Controls.Add(TextBox43)
        GroupBox1.Controls.Add(Label46)
        GroupBox1.Controls.Add(TextBox42)
        GroupBox1.Controls.Add(Label45)
        GroupBox1.Controls.Add(TextBox41)
        GroupBox1.Controls.Add(Label44)
        GroupBox1.Controls.Add(TextBox40)
        GroupBox1.Controls.Add(Label43)
        GroupBox1.Controls.Add(TextBox39)
        GroupBox1.Controls.Add(Label42)
        GroupBox1.Controls.Add(TextBox38)
        GroupBox1.Controls.Add(TextBox23)
        GroupBox1.Controls.Add(Label25)
        GroupBox1.Controls.Add(TextBox20)
        GroupBox1.Controls.Add(Label22)
        GroupBox1.Controls.Add(TextBox18)
        GroupBox1.Controls.Add(Label19)
        GroupBox1.Controls.Add(TextBox12)
        GroupBox1.Controls.Add(Label12)
        GroupBox1.Controls.Add(Label10)
        GroupBox1.Controls.Add(TextBox10)
        GroupBox1.Controls.Add(TextBox11)
        GroupBox1.Controls.Add(Label11)
        GroupBox1.Controls.Add(Label5)
        GroupBox1.Controls.Add(TextBox5)
        GroupBox1.Controls.Add(TextBox6)
        GroupBox1.Controls.Add(Label6)
        GroupBox1.Controls.Add(Label9)
        GroupBox1.Controls.Add(TextBox9)
        GroupBox1.Controls.Add(TextBox8)
        GroupBox1.Controls.Add(Label8)
        GroupBox1.Controls.Add(TextBox7)
        GroupBox1.Controls.Add(Label7)
        GroupBox1.Controls.Add(TextBox4)
        GroupBox1.Controls.Add(Label4)
        GroupBox1.Controls.Add(TextBox3)
        GroupBox1.Controls.Add(Label3)
        GroupBox1.Controls.Add(TextBox2)
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(TextBox1)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Location = New Point(10, 6)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(533, 493)
        GroupBox1.TabIndex = 2
        GroupBox1.TabStop = False
        GroupBox1.Text = "Flue gas data"
        ' 
        ' TextBox61
        ' 
        TextBox61.Location = New Point(436, 416)
        TextBox61.Name = "TextBox61"
        TextBox61.Size = New Size(84, 23)
        TextBox61.TabIndex = 75
        TextBox61.Text = "0.015"
        ' 
        ' Label64
        ' 
        Label64.AutoSize = True
        Label64.Location = New Point(263, 419)
        Label64.Name = "Label64"
        Label64.Size = New Size(167, 15)
        Label64.TabIndex = 74
        Label64.Text = "Dyn. Viscosity (cp)....................."
        ' 
        ' TextBox60
        ' 
        TextBox60.Location = New Point(149, 348)
        TextBox60.Name = "TextBox60"
        TextBox60.ReadOnly = True
        TextBox60.Size = New Size(86, 23)
        TextBox60.TabIndex = 73
        TextBox60.Text = "20"
        ' 
        ' Label63
        ' 
        Label63.AutoSize = True
        Label63.Location = New Point(5, 351)
        Label63.Name = "Label63"
        Label63.Size = New Size(110, 15)
        Label63.TabIndex = 72
        Label63.Text = "TOTAL FLOW (kg/h)"
        ' 
        ' Label60
        ' 
        Label60.AutoSize = True
        Label60.Location = New Point(400, 321)
        Label60.Name = "Label60"
        Label60.Size = New Size(46, 15)
        Label60.TabIndex = 71
        Label60.Text = "kmol/h"
        ' 
        ' TextBox56
        ' 
        TextBox56.Location = New Point(452, 318)
        TextBox56.Name = "TextBox56"
        TextBox56.ReadOnly = True
        TextBox56.Size = New Size(68, 23)
        TextBox56.TabIndex = 70
        TextBox56.Text = "28.0134"
        ' 
        ' Label59
        ' 
        Label59.AutoSize = True
        Label59.Location = New Point(400, 292)
        Label59.Name = "Label59"
        Label59.Size = New Size(46, 15)
        Label59.TabIndex = 69
        Label59.Text = "kmol/h"
        ' 
        ' TextBox55
        ' 
        TextBox55.Location = New Point(452, 289)
        TextBox55.Name = "TextBox55"
        TextBox55.ReadOnly = True
        TextBox55.Size = New Size(68, 23)
        TextBox55.TabIndex = 68
        TextBox55.Text = "28.0134"
        ' 
        ' Label58
        ' 
        Label58.AutoSize = True
        Label58.Location = New Point(400, 263)
        Label58.Name = "Label58"
        Label58.Size = New Size(46, 15)
        Label58.TabIndex = 67
        Label58.Text = "kmol/h"
        ' 
        ' TextBox54
        ' 
        TextBox54.Location = New Point(452, 260)
        TextBox54.Name = "TextBox54"
        TextBox54.ReadOnly = True
        TextBox54.Size = New Size(68, 23)
        TextBox54.TabIndex = 66
        TextBox54.Text = "28.0134"
        ' 
        ' Label57
        ' 
        Label57.AutoSize = True
        Label57.Location = New Point(400, 234)
        Label57.Name = "Label57"
        Label57.Size = New Size(46, 15)
        Label57.TabIndex = 65
        Label57.Text = "kmol/h"
        ' 
        ' TextBox53
        ' 
        TextBox53.Location = New Point(452, 231)
        TextBox53.Name = "TextBox53"
        TextBox53.ReadOnly = True
        TextBox53.Size = New Size(68, 23)
        TextBox53.TabIndex = 64
        TextBox53.Text = "28.0134"
        ' 
        ' Label56
        ' 
        Label56.AutoSize = True
        Label56.Location = New Point(400, 205)
        Label56.Name = "Label56"
        Label56.Size = New Size(46, 15)
        Label56.TabIndex = 63
        Label56.Text = "kmol/h"
        ' 
        ' TextBox52
        ' 
        TextBox52.Location = New Point(452, 202)
        TextBox52.Name = "TextBox52"
        TextBox52.ReadOnly = True
        TextBox52.Size = New Size(68, 23)
        TextBox52.TabIndex = 62
        TextBox52.Text = "28.0134"
        ' 
        ' Label55
        ' 
        Label55.AutoSize = True
        Label55.Location = New Point(400, 176)
        Label55.Name = "Label55"
        Label55.Size = New Size(46, 15)
        Label55.TabIndex = 61
        Label55.Text = "kmol/h"
        ' 
        ' TextBox51
        ' 
        TextBox51.Location = New Point(452, 173)
        TextBox51.Name = "TextBox51"
        TextBox51.ReadOnly = True
        TextBox51.Size = New Size(68, 23)
        TextBox51.TabIndex = 60
        TextBox51.Text = "28.0134"
        ' 
        ' Label54
        ' 
        Label54.AutoSize = True
        Label54.Location = New Point(400, 147)
        Label54.Name = "Label54"
        Label54.Size = New Size(46, 15)
        Label54.TabIndex = 59
        Label54.Text = "kmol/h"
        ' 
        ' TextBox50
        ' 
        TextBox50.Location = New Point(452, 144)
        TextBox50.Name = "TextBox50"
        TextBox50.ReadOnly = True
        TextBox50.Size = New Size(68, 23)
        TextBox50.TabIndex = 58
        TextBox50.Text = "28.0134"
        ' 
        ' Label53
        ' 
        Label53.AutoSize = True
        Label53.Location = New Point(400, 118)
        Label53.Name = "Label53"
        Label53.Size = New Size(46, 15)
        Label53.TabIndex = 57
        Label53.Text = "kmol/h"
        ' 
        ' TextBox49
        ' 
        TextBox49.Location = New Point(452, 115)
        TextBox49.Name = "TextBox49"
        TextBox49.ReadOnly = True
        TextBox49.Size = New Size(68, 23)
        TextBox49.TabIndex = 56
        TextBox49.Text = "28.0134"
        ' 
        ' Label52
        ' 
        Label52.AutoSize = True
        Label52.Location = New Point(400, 87)
        Label52.Name = "Label52"
        Label52.Size = New Size(46, 15)
        Label52.TabIndex = 55
        Label52.Text = "kmol/h"
        ' 
        ' TextBox48
        ' 
        TextBox48.Location = New Point(452, 84)
        TextBox48.Name = "TextBox48"
        TextBox48.ReadOnly = True
        TextBox48.Size = New Size(68, 23)
        TextBox48.TabIndex = 54
        TextBox48.Text = "28.0134"
        ' 
        ' Label51
        ' 
        Label51.AutoSize = True
        Label51.Location = New Point(400, 58)
        Label51.Name = "Label51"
        Label51.Size = New Size(46, 15)
        Label51.TabIndex = 53
        Label51.Text = "kmol/h"
        ' 
        ' TextBox47
        ' 
        TextBox47.Location = New Point(452, 55)
        TextBox47.Name = "TextBox47"
        TextBox47.ReadOnly = True
        TextBox47.Size = New Size(68, 23)
        TextBox47.TabIndex = 52
        TextBox47.Text = "28.0134"
        ' 
        ' Label50
        ' 
        Label50.AutoSize = True
        Label50.Location = New Point(400, 29)
        Label50.Name = "Label50"
        Label50.Size = New Size(46, 15)
        Label50.TabIndex = 51
        Label50.Text = "kmol/h"
        ' 
        ' TextBox46
        ' 
        TextBox46.Location = New Point(452, 26)
        TextBox46.Name = "TextBox46"
        TextBox46.ReadOnly = True
        TextBox46.Size = New Size(68, 23)
        TextBox46.TabIndex = 50
        TextBox46.Text = "28.0134"
        ' 
        ' Label49
        ' 
        Label49.AutoSize = True
        Label49.Location = New Point(261, 234)
        Label49.Name = "Label49"
        Label49.Size = New Size(38, 15)
        Label49.TabIndex = 49
        Label49.Text = "MW..."
        ' 
        ' TextBox45
        ' 
        TextBox45.Location = New Point(307, 231)
        TextBox45.Name = "TextBox45"
        TextBox45.ReadOnly = True
        TextBox45.Size = New Size(68, 23)
        TextBox45.TabIndex = 48
        TextBox45.Text = "34.082"
        ' 
        ' Label48
        ' 
        Label48.AutoSize = True
        Label48.Location = New Point(261, 205)
        Label48.Name = "Label48"
        Label48.Size = New Size(38, 15)
        Label48.TabIndex = 47
        Label48.Text = "MW..."
        ' 
        ' TextBox44
        ' 
        TextBox44.Location = New Point(307, 202)
        TextBox44.Name = "TextBox44"
        TextBox44.ReadOnly = True
        TextBox44.Size = New Size(68, 23)
        TextBox44.TabIndex = 46
        TextBox44.Text = "46.0055"
        ' 
        ' Label47
        ' 
        Label47.AutoSize = True
        Label47.Location = New Point(261, 176)
        Label47.Name = "Label47"
        Label47.Size = New Size(38, 15)
        Label47.TabIndex = 45
        Label47.Text = "MW..."
        ' 
        ' TextBox43
        ' 
        TextBox43.Location = New Point(307, 173)
        TextBox43.Name = "TextBox43"
        TextBox43.ReadOnly = True
        TextBox43.Size = New Size(68, 23)
        TextBox43.TabIndex = 44
        TextBox43.Text = "64.066"
        ' 
        ' Label46
        ' 
        Label46.AutoSize = True
        Label46.Location = New Point(262, 147)
        Label46.Name = "Label46"
        Label46.Size = New Size(38, 15)
        Label46.TabIndex = 43
        Label46.Text = "MW..."
        ' 
        ' TextBox42
        ' 
        TextBox42.Location = New Point(308, 144)
        TextBox42.Name = "TextBox42"
        TextBox42.ReadOnly = True
        TextBox42.Size = New Size(68, 23)
        TextBox42.TabIndex = 42
        TextBox42.Text = "18.01"
        ' 
        ' Label45
        ' 
        Label45.AutoSize = True
        Label45.Location = New Point(262, 118)
        Label45.Name = "Label45"
        Label45.Size = New Size(38, 15)
        Label45.TabIndex = 41
        Label45.Text = "MW..."
        ' 
        ' TextBox41
        ' 
        TextBox41.Location = New Point(308, 115)
        TextBox41.Name = "TextBox41"
        TextBox41.ReadOnly = True
        TextBox41.Size = New Size(68, 23)
        TextBox41.TabIndex = 40
        TextBox41.Text = "44.01"
        ' 
        ' Label44
        ' 
        Label44.AutoSize = True
        Label44.Location = New Point(262, 87)
        Label44.Name = "Label44"
        Label44.Size = New Size(38, 15)
        Label44.TabIndex = 39
        Label44.Text = "MW..."
        ' 
        ' TextBox40
        ' 
        TextBox40.Location = New Point(308, 84)
        TextBox40.Name = "TextBox40"
        TextBox40.ReadOnly = True
        TextBox40.Size = New Size(68, 23)
        TextBox40.TabIndex = 38
        TextBox40.Text = "39.948"
        ' 
        ' Label43
        ' 
        Label43.AutoSize = True
        Label43.Location = New Point(262, 58)
        Label43.Name = "Label43"
        Label43.Size = New Size(38, 15)
        Label43.TabIndex = 37
        Label43.Text = "MW..."
        ' 
        ' TextBox39
        ' 
        TextBox39.Location = New Point(308, 55)
        TextBox39.Name = "TextBox39"
        TextBox39.ReadOnly = True
        TextBox39.Size = New Size(68, 23)
        TextBox39.TabIndex = 36
        TextBox39.Text = "31.998"
        ' 
        ' Label42
        ' 
        Label42.AutoSize = True
        Label42.Location = New Point(262, 29)
        Label42.Name = "Label42"
        Label42.Size = New Size(38, 15)
        Label42.TabIndex = 35
        Label42.Text = "MW..."
        ' 
        ' TextBox38
        ' 
        TextBox38.Location = New Point(308, 26)
        TextBox38.Name = "TextBox38"
        TextBox38.ReadOnly = True
        TextBox38.Size = New Size(68, 23)
        TextBox38.TabIndex = 34
        TextBox38.Text = "28.0134"
        ' 
        ' TextBox23
        ' 
        TextBox23.Location = New Point(150, 231)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New Size(85, 23)
        TextBox23.TabIndex = 33
        TextBox23.Text = "40"
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Location = New Point(6, 234)
        Label25.Name = "Label25"
        Label25.Size = New Size(140, 15)
        Label25.TabIndex = 32
        Label25.Text = "H2S flowrate (kg/h).........."
        ' 
        ' TextBox20
        ' 
        TextBox20.Location = New Point(150, 202)
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New Size(85, 23)
        TextBox20.TabIndex = 31
        TextBox20.Text = "50"
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Location = New Point(6, 205)
        Label22.Name = "Label22"
        Label22.Size = New Size(143, 15)
        Label22.TabIndex = 30
        Label22.Text = "NO2 flowrate (kg/h).........."
        ' 
        ' TextBox18
        ' 
        TextBox18.Location = New Point(151, 84)
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New Size(84, 23)
        TextBox18.TabIndex = 29
        TextBox18.Text = "1500"
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Location = New Point(10, 87)
        Label19.Name = "Label19"
        Label19.Size = New Size(134, 15)
        Label19.TabIndex = 28
        Label19.Text = "Ar flowrate (kg/h)..........."
        ' 
        ' TextBox12
        ' 
        TextBox12.Location = New Point(150, 416)
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New Size(84, 23)
        TextBox12.TabIndex = 27
        TextBox12.Text = "100"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(7, 419)
        Label12.Name = "Label12"
        Label12.Size = New Size(132, 15)
        Label12.TabIndex = 26
        Label12.Text = "Temp. at stack inlet (°C)"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(262, 292)
        Label10.Name = "Label10"
        Label10.Size = New Size(38, 15)
        Label10.TabIndex = 25
        Label10.Text = "MW..."
        ' 
        ' TextBox10
        ' 
        TextBox10.Location = New Point(307, 289)
        TextBox10.Name = "TextBox10"
        TextBox10.Size = New Size(68, 23)
        TextBox10.TabIndex = 24
        TextBox10.Text = "25"
        ' 
        ' TextBox11
        ' 
        TextBox11.Location = New Point(149, 289)
        TextBox11.Name = "TextBox11"
        TextBox11.Size = New Size(86, 23)
        TextBox11.TabIndex = 23
        TextBox11.Text = "15"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(5, 292)
        Label11.Name = "Label11"
        Label11.Size = New Size(139, 15)
        Label11.TabIndex = 22
        Label11.Text = "Other pollutant 2 (kg/h).."
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(263, 263)
        Label5.Name = "Label5"
        Label5.Size = New Size(38, 15)
        Label5.TabIndex = 21
        Label5.Text = "MW..."
        ' 
        ' TextBox5
        ' 
        TextBox5.Location = New Point(308, 260)
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(68, 23)
        TextBox5.TabIndex = 20
        TextBox5.Text = "17"
        ' 
        ' TextBox6
        ' 
        TextBox6.Location = New Point(150, 260)
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New Size(85, 23)
        TextBox6.TabIndex = 19
        TextBox6.Text = "10"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(6, 263)
        Label6.Name = "Label6"
        Label6.Size = New Size(139, 15)
        Label6.TabIndex = 18
        Label6.Text = "Other pollutant (kg/h)....."
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(262, 321)
        Label9.Name = "Label9"
        Label9.Size = New Size(38, 15)
        Label9.TabIndex = 17
        Label9.Text = "MW..."
        ' 
        ' TextBox9
        ' 
        TextBox9.Location = New Point(307, 318)
        TextBox9.Name = "TextBox9"
        TextBox9.Size = New Size(68, 23)
        TextBox9.TabIndex = 16
        TextBox9.Text = "30"
        ' 
        ' TextBox8
        ' 
        TextBox8.Location = New Point(149, 318)
        TextBox8.Name = "TextBox8"
        TextBox8.Size = New Size(86, 23)
        TextBox8.TabIndex = 15
        TextBox8.Text = "20"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(5, 321)
        Label8.Name = "Label8"
        Label8.Size = New Size(139, 15)
        Label8.TabIndex = 14
        Label8.Text = "Other pollutant 3 (kg/h).."
        ' 
        ' TextBox7
        ' 
        TextBox7.Location = New Point(151, 144)
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(84, 23)
        TextBox7.TabIndex = 13
        TextBox7.Text = "2000"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(7, 147)
        Label7.Name = "Label7"
        Label7.Size = New Size(143, 15)
        Label7.TabIndex = 12
        Label7.Text = "H2O flowrate (kg/h).........."
        ' 
        ' TextBox4
        ' 
        TextBox4.Location = New Point(151, 173)
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New Size(84, 23)
        TextBox4.TabIndex = 7
        TextBox4.Text = "38.2"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(7, 176)
        Label4.Name = "Label4"
        Label4.Size = New Size(140, 15)
        Label4.TabIndex = 6
        Label4.Text = "SO2 flowrate (kg/h).........."
        ' 
        ' TextBox3
        ' 
        TextBox3.Location = New Point(151, 115)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New Size(84, 23)
        TextBox3.TabIndex = 5
        TextBox3.Text = "200"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(7, 118)
        Label3.Name = "Label3"
        Label3.Size = New Size(142, 15)
        Label3.TabIndex = 4
        Label3.Text = "CO2 flowrate (kg/h).........."
        ' 
        ' TextBox2
        ' 
        TextBox2.Location = New Point(151, 55)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(84, 23)
        TextBox2.TabIndex = 3
        TextBox2.Text = "40000"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(7, 58)
        Label2.Name = "Label2"
        Label2.Size = New Size(137, 15)
        Label2.TabIndex = 2
        Label2.Text = "O2 flowrate (kg/h)..........."
        ' 
        ' TextBox1
        ' 
        TextBox1.Location = New Point(151, 26)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(84, 23)
        TextBox1.TabIndex = 1
        TextBox1.Text = "150000"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(7, 29)
        Label1.Name = "Label1"
        Label1.Size = New Size(137, 15)
        Label1.TabIndex = 0
        Label1.Text = "N2 flowrate (kg/h)..........."
        ' 
        ' GroupBox2
        ' 
        GroupBox2.Controls.Add(TextBox62)
        GroupBox2.Controls.Add(Label65)
        GroupBox2.Controls.Add(GroupBox3)
        GroupBox2.Controls.Add(GroupBox6)
        GroupBox2.Controls.Add(TextBox26)
        GroupBox2.Controls.Add(Label29)
        GroupBox2.Controls.Add(TextBox25)
        GroupBox2.Controls.Add(Label27)
        GroupBox2.Controls.Add(TextBox24)
        GroupBox2.Controls.Add(Label26)
        GroupBox2.Controls.Add(TextBox16)
        GroupBox2.Controls.Add(Label16)
        GroupBox2.Controls.Add(TextBox15)
        GroupBox2.Controls.Add(Label15)
        GroupBox2.Controls.Add(TextBox14)
        GroupBox2.Controls.Add(Label14)
        GroupBox2.Location = New Point(6, 6)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New Size(846, 482)
        GroupBox2.TabIndex = 3
        GroupBox2.TabStop = False
        GroupBox2.Text = "Stack"
        ' 
        ' TextBox62
        ' 
        TextBox62.Location = New Point(426, 118)
        TextBox62.Name = "TextBox62"
        TextBox62.Size = New Size(94, 23)
        TextBox62.TabIndex = 19
        TextBox62.Text = "0.045"
        ' 
        ' Label65
        ' 
        Label65.AutoSize = True
        Label65.Location = New Point(253, 121)
        Label65.Name = "Label65"
        Label65.Size = New Size(170, 15)
        Label65.TabIndex = 18
        Label65.Text = "Roughness (mm)........................"
        ' 
        ' GroupBox3
        ' 
        GroupBox3.Controls.Add(Label28)
        GroupBox3.Controls.Add(ComboBox1)
        GroupBox3.Controls.Add(Label21)
        GroupBox3.Controls.Add(TextBox19)
        GroupBox3.Controls.Add(Label20)
        GroupBox3.Controls.Add(TextBox17)
        GroupBox3.Controls.Add(Label17)
        GroupBox3.Controls.Add(TextBox13)
        GroupBox3.Controls.Add(Label13)
        GroupBox3.Location = New Point(4, 383)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New Size(533, 93)
        GroupBox3.TabIndex = 17
        GroupBox3.TabStop = False
        GroupBox3.Text = "Ambient data"
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Location = New Point(384, 29)
        Label28.Name = "Label28"
        Label28.Size = New Size(143, 15)
        Label28.TabIndex = 36
        Label28.Text = "@ 10 meters from ground"
        ' 
        ' ComboBox1
        ' 
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"A - VERY UNSTABLE", "B - UNSTABLE", "C - SLIGHTLY UNSTABLE", "D - NEUTRAL", "E - SLIGHTLY STABLE", "F - STABLE"})
        ComboBox1.Location = New Point(288, 58)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(232, 23)
        ComboBox1.TabIndex = 35
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Location = New Point(188, 58)
        Label21.Name = "Label21"
        Label21.Size = New Size(77, 15)
        Label21.TabIndex = 34
        Label21.Text = "Stability class"
        ' 
        ' TextBox19
        ' 
        TextBox19.Location = New Point(288, 26)
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New Size(87, 23)
        TextBox19.TabIndex = 33
        TextBox19.Text = "3"
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Location = New Point(188, 29)
        Label20.Name = "Label20"
        Label20.Size = New Size(93, 15)
        Label20.TabIndex = 32
        Label20.Text = "Wind speed m/s"
        ' 
        ' TextBox17
        ' 
        TextBox17.Location = New Point(99, 55)
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New Size(68, 23)
        TextBox17.TabIndex = 31
        TextBox17.Text = "1.013"
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(7, 58)
        Label17.Name = "Label17"
        Label17.Size = New Size(85, 15)
        Label17.TabIndex = 30
        Label17.Text = "Pressure (bara)"
        ' 
        ' TextBox13
        ' 
        TextBox13.Location = New Point(99, 26)
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New Size(68, 23)
        TextBox13.TabIndex = 29
        TextBox13.Text = "20"
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(7, 29)
        Label13.Name = "Label13"
        Label13.Size = New Size(86, 15)
        Label13.TabIndex = 28
        Label13.Text = "Ambient T (°C)"
        ' 
        ' GroupBox6
        ' 
        GroupBox6.Controls.Add(CheckBox7)
        GroupBox6.Controls.Add(CheckBox5)
        GroupBox6.Controls.Add(CheckBox6)
        GroupBox6.Controls.Add(TextBox63)
        GroupBox6.Controls.Add(Label66)
        GroupBox6.Controls.Add(TextBox78)
        GroupBox6.Controls.Add(Label80)
        GroupBox6.Controls.Add(TextBox79)
        GroupBox6.Controls.Add(Label81)
        GroupBox6.Controls.Add(TextBox80)
        GroupBox6.Controls.Add(Label82)
        GroupBox6.Controls.Add(TextBox81)
        GroupBox6.Controls.Add(Label83)
        GroupBox6.Controls.Add(TextBox82)
        GroupBox6.Controls.Add(Label84)
        GroupBox6.Controls.Add(TextBox83)
        GroupBox6.Controls.Add(Label85)
        GroupBox6.Controls.Add(CheckBox1)
        GroupBox6.Location = New Point(6, 179)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New Size(531, 198)
        GroupBox6.TabIndex = 16
        GroupBox6.TabStop = False
        GroupBox6.Text = "Stack pressure drop and fittings"
        ' 
        ' CheckBox7
        ' 
        CheckBox7.AutoSize = True
        CheckBox7.Location = New Point(286, 140)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New Size(183, 19)
        CheckBox7.TabIndex = 20
        CheckBox7.Text = "Stack is after a fan or a blower"
        CheckBox7.UseVisualStyleBackColor = True
        ' 
        ' CheckBox5
        ' 
        CheckBox5.AutoSize = True
        CheckBox5.Checked = True
        CheckBox5.CheckState = CheckState.Checked
        CheckBox5.Location = New Point(286, 27)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New Size(75, 19)
        CheckBox5.TabIndex = 14
        CheckBox5.Text = "Pipe inlet"
        CheckBox5.UseVisualStyleBackColor = True
        ' 
        ' CheckBox6
        ' 
        CheckBox6.AutoSize = True
        CheckBox6.Checked = True
        CheckBox6.CheckState = CheckState.Checked
        CheckBox6.Location = New Point(420, 27)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New Size(83, 19)
        CheckBox6.TabIndex = 13
        CheckBox6.Text = "Pipe outlet"
        CheckBox6.UseVisualStyleBackColor = True
        ' 
        ' TextBox63
        ' 
        TextBox63.Location = New Point(144, 56)
        TextBox63.Name = "TextBox63"
        TextBox63.Size = New Size(97, 23)
        TextBox63.TabIndex = 11
        TextBox63.Text = "0"
        ' 
        ' Label66
        ' 
        Label66.AutoSize = True
        Label66.Location = New Point(6, 59)
        Label66.Name = "Label66"
        Label66.Size = New Size(133, 15)
        Label66.TabIndex = 10
        Label66.Text = "Elbows 90° L/D=1..........."
        ' 
        ' TextBox78
        ' 
        TextBox78.Location = New Point(144, 84)
        TextBox78.Name = "TextBox78"
        TextBox78.Size = New Size(97, 23)
        TextBox78.TabIndex = 21
        TextBox78.Text = "0"
        ' 
        ' Label80
        ' 
        Label80.AutoSize = True
        Label80.Location = New Point(6, 87)
        Label80.Name = "Label80"
        Label80.Size = New Size(134, 15)
        Label80.TabIndex = 22
        Label80.Text = "Miter bends 1 seg r/D=1"
        ' 
        ' TextBox79
        ' 
        TextBox79.Location = New Point(144, 112)
        TextBox79.Name = "TextBox79"
        TextBox79.Size = New Size(97, 23)
        TextBox79.TabIndex = 23
        TextBox79.Text = "0"
        ' 
        ' Label81
        ' 
        Label81.AutoSize = True
        Label81.Location = New Point(6, 115)
        Label81.Name = "Label81"
        Label81.Size = New Size(143, 15)
        Label81.TabIndex = 24
        Label81.Text = "Miter bends 1 seg r/D=1.5"
        ' 
        ' TextBox80
        ' 
        TextBox80.Location = New Point(144, 140)
        TextBox80.Name = "TextBox80"
        TextBox80.Size = New Size(97, 23)
        TextBox80.TabIndex = 25
        TextBox80.Text = "0"
        ' 
        ' Label82
        ' 
        Label82.AutoSize = True
        Label82.Location = New Point(6, 143)
        Label82.Name = "Label82"
        Label82.Size = New Size(134, 15)
        Label82.TabIndex = 26
        Label82.Text = "Miter bends 1 seg r/D=2"
        ' 
        ' TextBox81
        ' 
        TextBox81.Location = New Point(420, 56)
        TextBox81.Name = "TextBox81"
        TextBox81.Size = New Size(97, 23)
        TextBox81.TabIndex = 27
        TextBox81.Text = "0"
        ' 
        ' Label83
        ' 
        Label83.AutoSize = True
        Label83.Location = New Point(286, 59)
        Label83.Name = "Label83"
        Label83.Size = New Size(134, 15)
        Label83.TabIndex = 28
        Label83.Text = "Miter bends 3 seg r/D=1"
        ' 
        ' TextBox82
        ' 
        TextBox82.Location = New Point(420, 84)
        TextBox82.Name = "TextBox82"
        TextBox82.Size = New Size(97, 23)
        TextBox82.TabIndex = 29
        TextBox82.Text = "0"
        ' 
        ' Label84
        ' 
        Label84.AutoSize = True
        Label84.Location = New Point(286, 87)
        Label84.Name = "Label84"
        Label84.Size = New Size(143, 15)
        Label84.TabIndex = 30
        Label84.Text = "Miter bends 3 seg r/D=1.5"
        ' 
        ' TextBox83
        ' 
        TextBox83.Location = New Point(420, 112)
        TextBox83.Name = "TextBox83"
        TextBox83.Size = New Size(97, 23)
        TextBox83.TabIndex = 31
        TextBox83.Text = "0"
        ' 
        ' Label85
        ' 
        Label85.AutoSize = True
        Label85.Location = New Point(286, 115)
        Label85.Name = "Label85"
        Label85.Size = New Size(134, 15)
        Label85.TabIndex = 32
        Label85.Text = "Miter bends 3 seg r/D=2"
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.Location = New Point(6, 27)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(223, 19)
        CheckBox1.TabIndex = 9
        CheckBox1.Text = "Control valve / damper pressure drop"
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' TextBox26
        ' 
        TextBox26.Location = New Point(150, 51)
        TextBox26.Name = "TextBox26"
        TextBox26.Size = New Size(97, 23)
        TextBox26.TabIndex = 15
        TextBox26.Text = "2.5"
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Location = New Point(6, 54)
        Label29.Name = "Label29"
        Label29.Size = New Size(110, 15)
        Label29.TabIndex = 14
        Label29.Text = "Tip diameter (m)....."
        ' 
        ' TextBox25
        ' 
        TextBox25.Enabled = False
        TextBox25.Location = New Point(426, 147)
        TextBox25.Name = "TextBox25"
        TextBox25.ReadOnly = True
        TextBox25.Size = New Size(94, 23)
        TextBox25.TabIndex = 13
        TextBox25.Text = "45"
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Location = New Point(253, 150)
        Label27.Name = "Label27"
        Label27.Size = New Size(167, 15)
        Label27.TabIndex = 12
        Label27.Text = "Thermal conductivity (W/mK):"
        ' 
        ' TextBox24
        ' 
        TextBox24.Enabled = False
        TextBox24.Location = New Point(150, 147)
        TextBox24.Name = "TextBox24"
        TextBox24.ReadOnly = True
        TextBox24.Size = New Size(97, 23)
        TextBox24.TabIndex = 11
        TextBox24.Text = "CARBON STEEL"
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Location = New Point(6, 150)
        Label26.Name = "Label26"
        Label26.Size = New Size(105, 15)
        Label26.TabIndex = 10
        Label26.Text = "Stack material........"
        ' 
        ' TextBox16
        ' 
        TextBox16.Enabled = False
        TextBox16.Location = New Point(150, 118)
        TextBox16.Name = "TextBox16"
        TextBox16.ReadOnly = True
        TextBox16.Size = New Size(97, 23)
        TextBox16.TabIndex = 7
        TextBox16.Text = "12"
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(6, 121)
        Label16.Name = "Label16"
        Label16.Size = New Size(144, 15)
        Label16.TabIndex = 6
        Label16.Text = "Stack thickness (mm)........"
        ' 
        ' TextBox15
        ' 
        TextBox15.Location = New Point(150, 89)
        TextBox15.Name = "TextBox15"
        TextBox15.Size = New Size(97, 23)
        TextBox15.TabIndex = 5
        TextBox15.Text = "40"
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(6, 92)
        Label15.Name = "Label15"
        Label15.Size = New Size(133, 15)
        Label15.TabIndex = 4
        Label15.Text = "Stack height (m)............."
        ' 
        ' TextBox14
        ' 
        TextBox14.Location = New Point(150, 22)
        TextBox14.Name = "TextBox14"
        TextBox14.Size = New Size(97, 23)
        TextBox14.TabIndex = 3
        TextBox14.Text = "2.5"
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(6, 25)
        Label14.Name = "Label14"
        Label14.Size = New Size(134, 15)
        Label14.TabIndex = 2
        Label14.Text = "Internal diameter (m)....."
        ' 
        ' ResultsText
        ' 
        ResultsText.Location = New Point(3, 3)
        ResultsText.Multiline = True
        ResultsText.Name = "ResultsText"
        ResultsText.ReadOnly = True
        ResultsText.ScrollBars = ScrollBars.Vertical
        ResultsText.Size = New Size(851, 488)
        ResultsText.TabIndex = 5
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(12, 576)
        Button1.Name = "Button1"
        Button1.Size = New Size(223, 81)
        Button1.TabIndex = 6
        Button1.Text = "Start calculation"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' GroupBox4
        ' 
        GroupBox4.Controls.Add(Button5)
        GroupBox4.Controls.Add(Button4)
        GroupBox4.Controls.Add(Button3)
        GroupBox4.Controls.Add(Button2)
        GroupBox4.Controls.Add(TextBox22)
        GroupBox4.Controls.Add(Label24)
        GroupBox4.Controls.Add(TextBox21)
        GroupBox4.Controls.Add(Label23)
        GroupBox4.Location = New Point(241, 576)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New Size(637, 81)
        GroupBox4.TabIndex = 7
        GroupBox4.TabStop = False
        GroupBox4.Text = "File paths"
        ' 
        ' Button5
        ' 
        Button5.Enabled = False
        Button5.Location = New Point(522, 48)
        Button5.Name = "Button5"
        Button5.Size = New Size(107, 24)
        Button5.TabIndex = 16
        Button5.Text = "Open XLSX"
        Button5.UseVisualStyleBackColor = True
        ' 
        ' Button4
        ' 
        Button4.Location = New Point(522, 19)
        Button4.Name = "Button4"
        Button4.Size = New Size(107, 24)
        Button4.TabIndex = 15
        Button4.Text = "Open file"
        Button4.UseVisualStyleBackColor = True
        ' 
        ' Button3
        ' 
        Button3.Enabled = False
        Button3.Location = New Point(409, 47)
        Button3.Name = "Button3"
        Button3.Size = New Size(107, 24)
        Button3.TabIndex = 14
        Button3.Text = "Path for XLSX"
        Button3.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(409, 19)
        Button2.Name = "Button2"
        Button2.Size = New Size(107, 24)
        Button2.TabIndex = 13
        Button2.Text = "Path for CSV"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' TextBox22
        ' 
        TextBox22.Location = New Point(123, 48)
        TextBox22.Name = "TextBox22"
        TextBox22.ReadOnly = True
        TextBox22.Size = New Size(280, 23)
        TextBox22.TabIndex = 12
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Location = New Point(6, 51)
        Label24.Name = "Label24"
        Label24.Size = New Size(90, 15)
        Label24.TabIndex = 11
        Label24.Text = "Filepath (Excel):"
        ' 
        ' TextBox21
        ' 
        TextBox21.Location = New Point(123, 19)
        TextBox21.Name = "TextBox21"
        TextBox21.ReadOnly = True
        TextBox21.Size = New Size(280, 23)
        TextBox21.TabIndex = 10
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Location = New Point(6, 22)
        Label23.Name = "Label23"
        Label23.Size = New Size(84, 15)
        Label23.TabIndex = 10
        Label23.Text = "Filepath (CSV):"
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Location = New Point(12, 37)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(866, 533)
        TabControl1.TabIndex = 8
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(GroupBox1)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(858, 505)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Process data"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(GroupBox2)
        TabPage2.Location = New Point(4, 24)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(858, 505)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Stack and ambient data"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' TabPage4
        ' 
        TabPage4.Controls.Add(CheckBox4)
        TabPage4.Controls.Add(TextBox27)
        TabPage4.Controls.Add(Label30)
        TabPage4.Controls.Add(CheckBox3)
        TabPage4.Controls.Add(CheckBox2)
        TabPage4.Location = New Point(4, 24)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New Size(858, 505)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Options"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' CheckBox4
        ' 
        CheckBox4.AutoSize = True
        CheckBox4.Location = New Point(13, 67)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New Size(206, 19)
        CheckBox4.TabIndex = 14
        CheckBox4.Text = "Multithreading (EXPERIMENTAL!!!)"
        CheckBox4.UseVisualStyleBackColor = True
        ' 
        ' TextBox27
        ' 
        TextBox27.Location = New Point(188, 98)
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New Size(78, 23)
        TextBox27.TabIndex = 13
        TextBox27.Text = "15"
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Location = New Point(13, 101)
        Label30.Name = "Label30"
        Label30.Size = New Size(169, 15)
        Label30.TabIndex = 12
        Label30.Text = "Thermal losses overdesign (%):"
        ' 
        ' CheckBox3
        ' 
        CheckBox3.AutoSize = True
        CheckBox3.Checked = True
        CheckBox3.CheckState = CheckState.Checked
        CheckBox3.Location = New Point(13, 42)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(253, 19)
        CheckBox3.TabIndex = 11
        CheckBox3.Text = "Wind is specified at 10 meters from ground"
        CheckBox3.UseVisualStyleBackColor = True
        ' 
        ' CheckBox2
        ' 
        CheckBox2.AutoSize = True
        CheckBox2.Enabled = False
        CheckBox2.Location = New Point(13, 17)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(187, 19)
        CheckBox2.TabIndex = 10
        CheckBox2.Text = "Save also in Excel format (xlsx)"
        CheckBox2.UseVisualStyleBackColor = True
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(ResultsText)
        TabPage3.Location = New Point(4, 24)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(858, 505)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Debug window"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(882, 661)
        Controls.Add(TabControl1)
        Controls.Add(GroupBox4)
        Controls.Add(Button1)
        Controls.Add(MenuStrip1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuStrip1
        MaximizeBox = False
        Name = "Form1"
        Text = "StackCalc"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
