Partial Class TelMain
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelMain))
        Me.panTop = New System.Windows.Forms.Panel()
        Me.splMain = New System.Windows.Forms.SplitContainer()
        Me.tabPanHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.tbKlappe = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAnlagen = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pbAnlageEdit = New System.Windows.Forms.PictureBox()
        Me.tbHauptnummer = New System.Windows.Forms.TextBox()
        Me.cmdSuchen = New System.Windows.Forms.Button()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.llbPerson = New System.Windows.Forms.LinkLabel()
        Me.llbNeuanlage = New System.Windows.Forms.LinkLabel()
        Me.llbPersonAndKlappe = New System.Windows.Forms.LinkLabel()
        Me.llbPersonEntfernen = New System.Windows.Forms.LinkLabel()
        Me.llbKlappeAllgRaum = New System.Windows.Forms.LinkLabel()
        Me.llbFreierLeitungsweg = New System.Windows.Forms.LinkLabel()
        Me.llbKlappeEntfernen = New System.Windows.Forms.LinkLabel()
        Me.llbChangeKlappe = New System.Windows.Forms.LinkLabel()
        Me.lbPersonen = New System.Windows.Forms.ListBox()
        Me.cmdImpExp = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmbSuchKriterium = New System.Windows.Forms.ComboBox()
        Me.tbSuchText = New System.Windows.Forms.TextBox()
        Me.cmdDatenabgleich = New System.Windows.Forms.Button()
        Me.cmdPrintDb = New System.Windows.Forms.Button()
        Me.tlpBelegungsdaten = New System.Windows.Forms.TableLayoutPanel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbRkvId = New System.Windows.Forms.Label()
        Me.lbRaumbuchnr = New System.Windows.Forms.Label()
        Me.lbTuerschild = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lbWarnung = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.tlpVerkabelung = New System.Windows.Forms.TableLayoutPanel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cbVerteilerNr = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tbHauptkabel = New System.Windows.Forms.TextBox()
        Me.tbPaar1 = New System.Windows.Forms.TextBox()
        Me.tbPost = New System.Windows.Forms.TextBox()
        Me.tbPaar2 = New System.Windows.Forms.TextBox()
        Me.tbVerteilerkabel3 = New System.Windows.Forms.TextBox()
        Me.tbPaar3 = New System.Windows.Forms.TextBox()
        Me.cbVerteilerkabel = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lbTuerschildEnd = New System.Windows.Forms.Label()
        Me.lbRaumbuchEnd = New System.Windows.Forms.Label()
        Me.lbTuerschildVerteiler = New System.Windows.Forms.Label()
        Me.lbRaumbuchVerteiler = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.pbKabelEdit = New System.Windows.Forms.PictureBox()
        Me.lbVerteilerkabel2 = New System.Windows.Forms.Label()
        Me.tbVerteilerkabel2 = New System.Windows.Forms.TextBox()
        Me.tlpAnlagedaten = New System.Windows.Forms.TableLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbDA = New System.Windows.Forms.Label()
        Me.lbTyp = New System.Windows.Forms.Label()
        Me.cbEqu = New System.Windows.Forms.ComboBox()
        Me.cbEquGanz = New System.Windows.Forms.ComboBox()
        Me.pbEquEdit = New System.Windows.Forms.PictureBox()
        Me.tlpPerson = New System.Windows.Forms.TableLayoutPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbPNR = New System.Windows.Forms.Label()
        Me.lbVName = New System.Windows.Forms.Label()
        Me.lbNName = New System.Windows.Forms.Label()
        Me.lbAbt = New System.Windows.Forms.Label()
        Me.lbAbtIpa = New System.Windows.Forms.Label()
        Me.lbHauptanschluss = New System.Windows.Forms.Label()
        Me.tbHandyNr = New System.Windows.Forms.TextBox()
        Me.llbklappe = New System.Windows.Forms.LinkLabel()
        Me.tlpArbeitsplatz = New System.Windows.Forms.TableLayoutPanel()
        Me.pbApparateEdit = New System.Windows.Forms.PictureBox()
        Me.lbHersteller = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbKlappenbez = New System.Windows.Forms.TextBox()
        Me.cbApparateType = New System.Windows.Forms.ComboBox()
        Me.tbDosenNr = New System.Windows.Forms.TextBox()
        Me.cbInsert = New System.Windows.Forms.ComboBox()
        Me.cbInsertType = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbAnmerkung = New System.Windows.Forms.TextBox()
        Me.ckBesprraum = New System.Windows.Forms.CheckBox()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        CType(Me.splMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splMain.Panel1.SuspendLayout
        Me.splMain.Panel2.SuspendLayout
        Me.splMain.SuspendLayout
        Me.tabPanHeader.SuspendLayout
        CType(Me.pbAnlageEdit, System.ComponentModel.ISupportInitialize).BeginInit
        Me.TableLayoutPanel6.SuspendLayout
        Me.tlpBelegungsdaten.SuspendLayout
        Me.tlpVerkabelung.SuspendLayout
        CType(Me.pbKabelEdit, System.ComponentModel.ISupportInitialize).BeginInit
        Me.tlpAnlagedaten.SuspendLayout
        CType(Me.pbEquEdit, System.ComponentModel.ISupportInitialize).BeginInit
        Me.tlpPerson.SuspendLayout
        Me.tlpArbeitsplatz.SuspendLayout
        CType(Me.pbApparateEdit, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.SystemColors.Window
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(1118, 60)
        Me.panTop.TabIndex = 2
        '
        'splMain
        '
        Me.splMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splMain.IsSplitterFixed = true
        Me.splMain.Location = New System.Drawing.Point(0, 0)
        Me.splMain.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.splMain.Name = "splMain"
        Me.splMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splMain.Panel1
        '
        Me.splMain.Panel1.Controls.Add(Me.panTop)
        '
        'splMain.Panel2
        '
        Me.splMain.Panel2.AutoScroll = true
        Me.splMain.Panel2.Controls.Add(Me.tabPanHeader)
        Me.splMain.Panel2.Controls.Add(Me.cmdPrintDb)
        Me.splMain.Panel2.Controls.Add(Me.tlpBelegungsdaten)
        Me.splMain.Panel2.Controls.Add(Me.cmdSave)
        Me.splMain.Panel2.Controls.Add(Me.tlpVerkabelung)
        Me.splMain.Panel2.Controls.Add(Me.tlpAnlagedaten)
        Me.splMain.Panel2.Controls.Add(Me.tlpPerson)
        Me.splMain.Panel2.Controls.Add(Me.tlpArbeitsplatz)
        Me.splMain.Panel2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.splMain.Size = New System.Drawing.Size(1118, 881)
        Me.splMain.SplitterDistance = 60
        Me.splMain.SplitterWidth = 3
        Me.splMain.TabIndex = 4
        '
        'tabPanHeader
        '
        Me.tabPanHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tabPanHeader.ColumnCount = 9
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 202!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 169!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 138!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 62!))
        Me.tabPanHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 204!))
        Me.tabPanHeader.Controls.Add(Me.tbKlappe, 6, 1)
        Me.tabPanHeader.Controls.Add(Me.Label44, 0, 1)
        Me.tabPanHeader.Controls.Add(Me.Panel3, 0, 0)
        Me.tabPanHeader.Controls.Add(Me.Label2, 5, 1)
        Me.tabPanHeader.Controls.Add(Me.cbAnlagen, 1, 1)
        Me.tabPanHeader.Controls.Add(Me.Label1, 3, 1)
        Me.tabPanHeader.Controls.Add(Me.pbAnlageEdit, 2, 1)
        Me.tabPanHeader.Controls.Add(Me.tbHauptnummer, 4, 1)
        Me.tabPanHeader.Controls.Add(Me.cmdSuchen, 8, 1)
        Me.tabPanHeader.Controls.Add(Me.TableLayoutPanel6, 3, 3)
        Me.tabPanHeader.Controls.Add(Me.lbPersonen, 0, 3)
        Me.tabPanHeader.Controls.Add(Me.cmdImpExp, 0, 2)
        Me.tabPanHeader.Controls.Add(Me.Label45, 3, 2)
        Me.tabPanHeader.Controls.Add(Me.cmbSuchKriterium, 4, 2)
        Me.tabPanHeader.Controls.Add(Me.tbSuchText, 5, 2)
        Me.tabPanHeader.Controls.Add(Me.cmdDatenabgleich, 1, 2)
        Me.tabPanHeader.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.hlp.SetHelpKeyword(Me.tabPanHeader, "telsuche")
        Me.hlp.SetHelpNavigator(Me.tabPanHeader, System.Windows.Forms.HelpNavigator.Topic)
        Me.tabPanHeader.Location = New System.Drawing.Point(1, 3)
        Me.tabPanHeader.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tabPanHeader.Name = "tabPanHeader"
        Me.tabPanHeader.RowCount = 4
        Me.tabPanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12!))
        Me.tabPanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29!))
        Me.tabPanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29!))
        Me.tabPanHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.hlp.SetShowHelp(Me.tabPanHeader, true)
        Me.tabPanHeader.Size = New System.Drawing.Size(962, 153)
        Me.tabPanHeader.TabIndex = 4
        '
        'tbKlappe
        '
        Me.hlp.SetHelpKeyword(Me.tbKlappe, "telsuche")
        Me.hlp.SetHelpNavigator(Me.tbKlappe, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbKlappe.Location = New System.Drawing.Point(742, 15)
        Me.tbKlappe.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbKlappe.Name = "tbKlappe"
        Me.hlp.SetShowHelp(Me.tbKlappe, true)
        Me.tbKlappe.Size = New System.Drawing.Size(96, 18)
        Me.tbKlappe.TabIndex = 14
        '
        'Label44
        '
        Me.Label44.AutoSize = true
        Me.Label44.Location = New System.Drawing.Point(2, 17)
        Me.Label44.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(62, 12)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Telefonanlage"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tabPanHeader.SetColumnSpan(Me.Panel3, 9)
        Me.Panel3.Location = New System.Drawing.Point(2, 4)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1138, 3)
        Me.Panel3.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(631, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 12)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Klappennummer"
        '
        'cbAnlagen
        '
        Me.cbAnlagen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnlagen.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbAnlagen, "telsuche")
        Me.hlp.SetHelpNavigator(Me.cbAnlagen, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbAnlagen.Location = New System.Drawing.Point(103, 15)
        Me.cbAnlagen.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbAnlagen.Name = "cbAnlagen"
        Me.hlp.SetShowHelp(Me.cbAnlagen, true)
        Me.cbAnlagen.Size = New System.Drawing.Size(190, 20)
        Me.cbAnlagen.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(371, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Hauptnummer"
        '
        'pbAnlageEdit
        '
        Me.hlp.SetHelpKeyword(Me.pbAnlageEdit, "telsuche")
        Me.hlp.SetHelpNavigator(Me.pbAnlageEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.pbAnlageEdit.Image = CType(resources.GetObject("pbAnlageEdit.Image"),System.Drawing.Image)
        Me.pbAnlageEdit.Location = New System.Drawing.Point(305, 17)
        Me.pbAnlageEdit.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.pbAnlageEdit.Name = "pbAnlageEdit"
        Me.hlp.SetShowHelp(Me.pbAnlageEdit, true)
        Me.pbAnlageEdit.Size = New System.Drawing.Size(29, 21)
        Me.pbAnlageEdit.TabIndex = 18
        Me.pbAnlageEdit.TabStop = false
        '
        'tbHauptnummer
        '
        Me.hlp.SetHelpKeyword(Me.tbHauptnummer, "telsuche")
        Me.hlp.SetHelpNavigator(Me.tbHauptnummer, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbHauptnummer.Location = New System.Drawing.Point(464, 15)
        Me.tbHauptnummer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbHauptnummer.Name = "tbHauptnummer"
        Me.hlp.SetShowHelp(Me.tbHauptnummer, true)
        Me.tbHauptnummer.Size = New System.Drawing.Size(98, 18)
        Me.tbHauptnummer.TabIndex = 13
        Me.tbHauptnummer.Text = "0123-4567"
        '
        'cmdSuchen
        '
        Me.hlp.SetHelpKeyword(Me.cmdSuchen, "telsuche")
        Me.hlp.SetHelpNavigator(Me.cmdSuchen, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdSuchen.Image = CType(resources.GetObject("cmdSuchen.Image"),System.Drawing.Image)
        Me.cmdSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSuchen.Location = New System.Drawing.Point(940, 15)
        Me.cmdSuchen.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSuchen.Name = "cmdSuchen"
        Me.hlp.SetShowHelp(Me.cmdSuchen, true)
        Me.cmdSuchen.Size = New System.Drawing.Size(84, 22)
        Me.cmdSuchen.TabIndex = 15
        Me.cmdSuchen.Text = "Suchen"
        Me.cmdSuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSuchen.UseVisualStyleBackColor = true
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.tabPanHeader.SetColumnSpan(Me.TableLayoutPanel6, 6)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 253!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 302!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140!))
        Me.TableLayoutPanel6.Controls.Add(Me.llbPerson, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.llbNeuanlage, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.llbPersonAndKlappe, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.llbPersonEntfernen, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.llbKlappeAllgRaum, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.llbFreierLeitungsweg, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.llbKlappeEntfernen, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.llbChangeKlappe, 2, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(371, 73)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(695, 73)
        Me.TableLayoutPanel6.TabIndex = 3
        '
        'llbPerson
        '
        Me.llbPerson.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbPerson, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbPerson, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbPerson.Location = New System.Drawing.Point(2, 29)
        Me.llbPerson.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.llbPerson.Name = "llbPerson"
        Me.hlp.SetShowHelp(Me.llbPerson, true)
        Me.llbPerson.Size = New System.Drawing.Size(194, 12)
        Me.llbPerson.TabIndex = 0
        Me.llbPerson.TabStop = true
        Me.llbPerson.Text = "Eine Person zu der aktuellen Klappe zuordnen"
        '
        'llbNeuanlage
        '
        Me.llbNeuanlage.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbNeuanlage, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbNeuanlage, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbNeuanlage.Location = New System.Drawing.Point(2, 5)
        Me.llbNeuanlage.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.llbNeuanlage.Name = "llbNeuanlage"
        Me.hlp.SetShowHelp(Me.llbNeuanlage, true)
        Me.llbNeuanlage.Size = New System.Drawing.Size(103, 12)
        Me.llbNeuanlage.TabIndex = 1
        Me.llbNeuanlage.TabStop = true
        Me.llbNeuanlage.Text = "Neuanlage einer Klappe"
        Me.llbNeuanlage.Visible = false
        '
        'llbPersonAndKlappe
        '
        Me.llbPersonAndKlappe.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbPersonAndKlappe, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbPersonAndKlappe, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbPersonAndKlappe.Location = New System.Drawing.Point(255, 5)
        Me.llbPersonAndKlappe.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.llbPersonAndKlappe.Name = "llbPersonAndKlappe"
        Me.hlp.SetShowHelp(Me.llbPersonAndKlappe, true)
        Me.llbPersonAndKlappe.Size = New System.Drawing.Size(216, 12)
        Me.llbPersonAndKlappe.TabIndex = 3
        Me.llbPersonAndKlappe.TabStop = true
        Me.llbPersonAndKlappe.Text = "Die aktuelle Person einer anderen Klappe zuordnen"
        Me.llbPersonAndKlappe.Visible = false
        '
        'llbPersonEntfernen
        '
        Me.llbPersonEntfernen.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbPersonEntfernen, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbPersonEntfernen, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbPersonEntfernen.Location = New System.Drawing.Point(255, 29)
        Me.llbPersonEntfernen.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.llbPersonEntfernen.Name = "llbPersonEntfernen"
        Me.hlp.SetShowHelp(Me.llbPersonEntfernen, true)
        Me.llbPersonEntfernen.Size = New System.Drawing.Size(195, 12)
        Me.llbPersonEntfernen.TabIndex = 2
        Me.llbPersonEntfernen.TabStop = true
        Me.llbPersonEntfernen.Text = "Die aktuelle Person von der Klappe entfernen"
        Me.llbPersonEntfernen.Visible = false
        '
        'llbKlappeAllgRaum
        '
        Me.llbKlappeAllgRaum.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbKlappeAllgRaum, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbKlappeAllgRaum, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbKlappeAllgRaum.Location = New System.Drawing.Point(255, 53)
        Me.llbKlappeAllgRaum.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.llbKlappeAllgRaum.Name = "llbKlappeAllgRaum"
        Me.hlp.SetShowHelp(Me.llbKlappeAllgRaum, true)
        Me.llbKlappeAllgRaum.Size = New System.Drawing.Size(132, 12)
        Me.llbKlappeAllgRaum.TabIndex = 4
        Me.llbKlappeAllgRaum.TabStop = true
        Me.llbKlappeAllgRaum.Text = "Aktuelle Klappe --> Allg. Raum"
        '
        'llbFreierLeitungsweg
        '
        Me.llbFreierLeitungsweg.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbFreierLeitungsweg, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbFreierLeitungsweg, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbFreierLeitungsweg.Location = New System.Drawing.Point(559, 3)
        Me.llbFreierLeitungsweg.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.llbFreierLeitungsweg.Name = "llbFreierLeitungsweg"
        Me.hlp.SetShowHelp(Me.llbFreierLeitungsweg, true)
        Me.llbFreierLeitungsweg.Size = New System.Drawing.Size(83, 12)
        Me.llbFreierLeitungsweg.TabIndex = 5
        Me.llbFreierLeitungsweg.TabStop = true
        Me.llbFreierLeitungsweg.Text = "Freier Leitungsweg"
        '
        'llbKlappeEntfernen
        '
        Me.llbKlappeEntfernen.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbKlappeEntfernen, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbKlappeEntfernen, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbKlappeEntfernen.Location = New System.Drawing.Point(4, 51)
        Me.llbKlappeEntfernen.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.llbKlappeEntfernen.Name = "llbKlappeEntfernen"
        Me.hlp.SetShowHelp(Me.llbKlappeEntfernen, true)
        Me.llbKlappeEntfernen.Size = New System.Drawing.Size(76, 12)
        Me.llbKlappeEntfernen.TabIndex = 6
        Me.llbKlappeEntfernen.TabStop = true
        Me.llbKlappeEntfernen.Text = "Klappe entfernen"
        '
        'llbChangeKlappe
        '
        Me.llbChangeKlappe.AutoSize = true
        Me.hlp.SetHelpKeyword(Me.llbChangeKlappe, "telzuweisung")
        Me.hlp.SetHelpNavigator(Me.llbChangeKlappe, System.Windows.Forms.HelpNavigator.Topic)
        Me.llbChangeKlappe.Location = New System.Drawing.Point(559, 27)
        Me.llbChangeKlappe.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.llbChangeKlappe.Name = "llbChangeKlappe"
        Me.hlp.SetShowHelp(Me.llbChangeKlappe, true)
        Me.llbChangeKlappe.Size = New System.Drawing.Size(103, 12)
        Me.llbChangeKlappe.TabIndex = 5
        Me.llbChangeKlappe.TabStop = true
        Me.llbChangeKlappe.Text = "Klappennummer ändern"
        '
        'lbPersonen
        '
        Me.lbPersonen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tabPanHeader.SetColumnSpan(Me.lbPersonen, 3)
        Me.lbPersonen.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.lbPersonen, "telsuche")
        Me.hlp.SetHelpNavigator(Me.lbPersonen, System.Windows.Forms.HelpNavigator.Topic)
        Me.lbPersonen.ItemHeight = 12
        Me.lbPersonen.Location = New System.Drawing.Point(4, 73)
        Me.lbPersonen.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lbPersonen.Name = "lbPersonen"
        Me.hlp.SetShowHelp(Me.lbPersonen, true)
        Me.lbPersonen.Size = New System.Drawing.Size(361, 52)
        Me.lbPersonen.TabIndex = 24
        '
        'cmdImpExp
        '
        Me.cmdImpExp.Location = New System.Drawing.Point(4, 44)
        Me.cmdImpExp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdImpExp.Name = "cmdImpExp"
        Me.cmdImpExp.Size = New System.Drawing.Size(90, 22)
        Me.cmdImpExp.TabIndex = 23
        Me.cmdImpExp.Text = "Import"
        Me.cmdImpExp.UseVisualStyleBackColor = true
        '
        'Label45
        '
        Me.Label45.AutoSize = true
        Me.Label45.Location = New System.Drawing.Point(371, 46)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(54, 12)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "Suche nach"
        '
        'cmbSuchKriterium
        '
        Me.cmbSuchKriterium.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbSuchKriterium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSuchKriterium.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cmbSuchKriterium, "telsuche")
        Me.hlp.SetHelpNavigator(Me.cmbSuchKriterium, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbSuchKriterium.Items.AddRange(New Object() {"Personalnummer", "Person (Familienname)", "Klappenbezeichnung"})
        Me.cmbSuchKriterium.Location = New System.Drawing.Point(464, 44)
        Me.cmbSuchKriterium.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbSuchKriterium.Name = "cmbSuchKriterium"
        Me.hlp.SetShowHelp(Me.cmbSuchKriterium, true)
        Me.cmbSuchKriterium.Size = New System.Drawing.Size(161, 20)
        Me.cmbSuchKriterium.TabIndex = 25
        '
        'tbSuchText
        '
        Me.tabPanHeader.SetColumnSpan(Me.tbSuchText, 2)
        Me.hlp.SetHelpKeyword(Me.tbSuchText, "telsuche")
        Me.hlp.SetHelpNavigator(Me.tbSuchText, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbSuchText.Location = New System.Drawing.Point(633, 44)
        Me.tbSuchText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbSuchText.Name = "tbSuchText"
        Me.hlp.SetShowHelp(Me.tbSuchText, true)
        Me.tbSuchText.Size = New System.Drawing.Size(206, 18)
        Me.tbSuchText.TabIndex = 26
        '
        'cmdDatenabgleich
        '
        Me.cmdDatenabgleich.Location = New System.Drawing.Point(104, 44)
        Me.cmdDatenabgleich.Name = "cmdDatenabgleich"
        Me.cmdDatenabgleich.Size = New System.Drawing.Size(75, 23)
        Me.cmdDatenabgleich.TabIndex = 27
        Me.cmdDatenabgleich.Text = "Datenabgleich"
        Me.cmdDatenabgleich.UseVisualStyleBackColor = true
        Me.cmdDatenabgleich.Visible = false
        '
        'cmdPrintDb
        '
        Me.cmdPrintDb.Image = CType(resources.GetObject("cmdPrintDb.Image"),System.Drawing.Image)
        Me.cmdPrintDb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrintDb.Location = New System.Drawing.Point(668, 700)
        Me.cmdPrintDb.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdPrintDb.Name = "cmdPrintDb"
        Me.cmdPrintDb.Size = New System.Drawing.Size(136, 27)
        Me.cmdPrintDb.TabIndex = 6
        Me.cmdPrintDb.Text = "Datenblatt drucken"
        Me.cmdPrintDb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPrintDb.UseVisualStyleBackColor = true
        '
        'tlpBelegungsdaten
        '
        Me.tlpBelegungsdaten.ColumnCount = 3
        Me.tlpBelegungsdaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.09272!))
        Me.tlpBelegungsdaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.90728!))
        Me.tlpBelegungsdaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130!))
        Me.tlpBelegungsdaten.Controls.Add(Me.Label38, 0, 4)
        Me.tlpBelegungsdaten.Controls.Add(Me.Label39, 0, 0)
        Me.tlpBelegungsdaten.Controls.Add(Me.Panel7, 0, 1)
        Me.tlpBelegungsdaten.Controls.Add(Me.Label42, 2, 0)
        Me.tlpBelegungsdaten.Controls.Add(Me.Label43, 2, 2)
        Me.tlpBelegungsdaten.Controls.Add(Me.lbRkvId, 1, 4)
        Me.tlpBelegungsdaten.Controls.Add(Me.lbRaumbuchnr, 1, 2)
        Me.tlpBelegungsdaten.Controls.Add(Me.lbTuerschild, 1, 3)
        Me.tlpBelegungsdaten.Controls.Add(Me.Label41, 0, 3)
        Me.tlpBelegungsdaten.Controls.Add(Me.Label40, 0, 2)
        Me.tlpBelegungsdaten.Controls.Add(Me.lbWarnung, 0, 5)
        Me.hlp.SetHelpKeyword(Me.tlpBelegungsdaten, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tlpBelegungsdaten, System.Windows.Forms.HelpNavigator.Topic)
        Me.tlpBelegungsdaten.Location = New System.Drawing.Point(1, 640)
        Me.tlpBelegungsdaten.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpBelegungsdaten.Name = "tlpBelegungsdaten"
        Me.tlpBelegungsdaten.RowCount = 6
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpBelegungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22!))
        Me.hlp.SetShowHelp(Me.tlpBelegungsdaten, true)
        Me.tlpBelegungsdaten.Size = New System.Drawing.Size(557, 136)
        Me.tlpBelegungsdaten.TabIndex = 5
        Me.tlpBelegungsdaten.Visible = false
        '
        'Label38
        '
        Me.Label38.AutoSize = true
        Me.Label38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label38.Location = New System.Drawing.Point(2, 90)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 12)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "RKV_ID"
        '
        'Label39
        '
        Me.Label39.AutoSize = true
        Me.tlpBelegungsdaten.SetColumnSpan(Me.Label39, 2)
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label39.Location = New System.Drawing.Point(2, 5)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 16)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Belegungsdaten"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpBelegungsdaten.SetColumnSpan(Me.Panel7, 2)
        Me.Panel7.Location = New System.Drawing.Point(2, 30)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(422, 3)
        Me.Panel7.TabIndex = 15
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label42.Location = New System.Drawing.Point(428, 5)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(0, 14)
        Me.Label42.TabIndex = 28
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label43.Location = New System.Drawing.Point(428, 42)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(0, 14)
        Me.Label43.TabIndex = 29
        '
        'lbRkvId
        '
        Me.lbRkvId.AutoSize = true
        Me.lbRkvId.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbRkvId.Location = New System.Drawing.Point(156, 90)
        Me.lbRkvId.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbRkvId.Name = "lbRkvId"
        Me.lbRkvId.Size = New System.Drawing.Size(0, 12)
        Me.lbRkvId.TabIndex = 32
        '
        'lbRaumbuchnr
        '
        Me.lbRaumbuchnr.AutoSize = true
        Me.lbRaumbuchnr.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbRaumbuchnr.Location = New System.Drawing.Point(156, 42)
        Me.lbRaumbuchnr.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbRaumbuchnr.Name = "lbRaumbuchnr"
        Me.lbRaumbuchnr.Size = New System.Drawing.Size(0, 12)
        Me.lbRaumbuchnr.TabIndex = 31
        '
        'lbTuerschild
        '
        Me.lbTuerschild.AutoSize = true
        Me.lbTuerschild.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbTuerschild.Location = New System.Drawing.Point(156, 66)
        Me.lbTuerschild.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbTuerschild.Name = "lbTuerschild"
        Me.lbTuerschild.Size = New System.Drawing.Size(0, 12)
        Me.lbTuerschild.TabIndex = 30
        '
        'Label41
        '
        Me.Label41.AutoSize = true
        Me.Label41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label41.Location = New System.Drawing.Point(2, 66)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 12)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "Türschildnummer"
        '
        'Label40
        '
        Me.Label40.AutoSize = true
        Me.Label40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label40.Location = New System.Drawing.Point(2, 42)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(84, 12)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Raumbuchnummer"
        '
        'lbWarnung
        '
        Me.lbWarnung.AutoSize = true
        Me.tlpBelegungsdaten.SetColumnSpan(Me.lbWarnung, 3)
        Me.lbWarnung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbWarnung.ForeColor = System.Drawing.Color.Red
        Me.lbWarnung.Location = New System.Drawing.Point(2, 114)
        Me.lbWarnung.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbWarnung.Name = "lbWarnung"
        Me.lbWarnung.Size = New System.Drawing.Size(0, 14)
        Me.lbWarnung.TabIndex = 33
        '
        'cmdSave
        '
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"),System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(845, 700)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 27)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = true
        '
        'tlpVerkabelung
        '
        Me.tlpVerkabelung.ColumnCount = 3
        Me.tlpVerkabelung.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.76151!))
        Me.tlpVerkabelung.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.23849!))
        Me.tlpVerkabelung.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 237!))
        Me.tlpVerkabelung.Controls.Add(Me.Label25, 0, 0)
        Me.tlpVerkabelung.Controls.Add(Me.Panel6, 0, 1)
        Me.tlpVerkabelung.Controls.Add(Me.cbVerteilerNr, 1, 14)
        Me.tlpVerkabelung.Controls.Add(Me.Label26, 0, 2)
        Me.tlpVerkabelung.Controls.Add(Me.Label27, 0, 3)
        Me.tlpVerkabelung.Controls.Add(Me.Label28, 0, 4)
        Me.tlpVerkabelung.Controls.Add(Me.Label29, 0, 5)
        Me.tlpVerkabelung.Controls.Add(Me.Label30, 0, 7)
        Me.tlpVerkabelung.Controls.Add(Me.Label31, 0, 8)
        Me.tlpVerkabelung.Controls.Add(Me.Label32, 0, 9)
        Me.tlpVerkabelung.Controls.Add(Me.Label37, 0, 14)
        Me.tlpVerkabelung.Controls.Add(Me.tbHauptkabel, 1, 2)
        Me.tlpVerkabelung.Controls.Add(Me.tbPaar1, 1, 3)
        Me.tlpVerkabelung.Controls.Add(Me.tbPost, 1, 4)
        Me.tlpVerkabelung.Controls.Add(Me.tbPaar2, 1, 7)
        Me.tlpVerkabelung.Controls.Add(Me.tbVerteilerkabel3, 1, 8)
        Me.tlpVerkabelung.Controls.Add(Me.tbPaar3, 1, 9)
        Me.tlpVerkabelung.Controls.Add(Me.cbVerteilerkabel, 1, 5)
        Me.tlpVerkabelung.Controls.Add(Me.Label33, 0, 11)
        Me.tlpVerkabelung.Controls.Add(Me.Label34, 0, 10)
        Me.tlpVerkabelung.Controls.Add(Me.lbTuerschildEnd, 1, 11)
        Me.tlpVerkabelung.Controls.Add(Me.lbRaumbuchEnd, 1, 10)
        Me.tlpVerkabelung.Controls.Add(Me.lbTuerschildVerteiler, 1, 13)
        Me.tlpVerkabelung.Controls.Add(Me.lbRaumbuchVerteiler, 1, 12)
        Me.tlpVerkabelung.Controls.Add(Me.Label35, 0, 13)
        Me.tlpVerkabelung.Controls.Add(Me.Label36, 0, 12)
        Me.tlpVerkabelung.Controls.Add(Me.pbKabelEdit, 2, 14)
        Me.tlpVerkabelung.Controls.Add(Me.lbVerteilerkabel2, 0, 6)
        Me.tlpVerkabelung.Controls.Add(Me.tbVerteilerkabel2, 1, 6)
        Me.tlpVerkabelung.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.hlp.SetHelpKeyword(Me.tlpVerkabelung, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tlpVerkabelung, System.Windows.Forms.HelpNavigator.Topic)
        Me.tlpVerkabelung.Location = New System.Drawing.Point(0, 275)
        Me.tlpVerkabelung.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpVerkabelung.Name = "tlpVerkabelung"
        Me.tlpVerkabelung.RowCount = 15
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpVerkabelung.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.hlp.SetShowHelp(Me.tlpVerkabelung, true)
        Me.tlpVerkabelung.Size = New System.Drawing.Size(503, 359)
        Me.tlpVerkabelung.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.tlpVerkabelung.SetColumnSpan(Me.Label25, 2)
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 5)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 16)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Verkabelung"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpVerkabelung.SetColumnSpan(Me.Panel6, 3)
        Me.Panel6.Location = New System.Drawing.Point(2, 30)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(499, 3)
        Me.Panel6.TabIndex = 27
        '
        'cbVerteilerNr
        '
        Me.cbVerteilerNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerteilerNr.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbVerteilerNr, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.cbVerteilerNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbVerteilerNr.Location = New System.Drawing.Point(168, 331)
        Me.cbVerteilerNr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbVerteilerNr.Name = "cbVerteilerNr"
        Me.hlp.SetShowHelp(Me.cbVerteilerNr, true)
        Me.cbVerteilerNr.Size = New System.Drawing.Size(95, 20)
        Me.cbVerteilerNr.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.Location = New System.Drawing.Point(2, 42)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 12)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "Hauptkabel"
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.Location = New System.Drawing.Point(2, 66)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 12)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Paar 1"
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.Location = New System.Drawing.Point(2, 90)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(118, 12)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Post Verrechnungsnummer"
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.Location = New System.Drawing.Point(2, 114)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 12)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Anschlussdose"
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.Location = New System.Drawing.Point(2, 165)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 12)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Paar 2"
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label31.Location = New System.Drawing.Point(2, 189)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 12)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Verteilerkabel 3"
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label32.Location = New System.Drawing.Point(2, 213)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 12)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Paar 3"
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label37.Location = New System.Drawing.Point(2, 333)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(73, 12)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "Verteilernummer"
        '
        'tbHauptkabel
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbHauptkabel, 2)
        Me.hlp.SetHelpKeyword(Me.tbHauptkabel, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbHauptkabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbHauptkabel.Location = New System.Drawing.Point(168, 40)
        Me.tbHauptkabel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbHauptkabel.MaxLength = 15
        Me.tbHauptkabel.Name = "tbHauptkabel"
        Me.hlp.SetShowHelp(Me.tbHauptkabel, true)
        Me.tbHauptkabel.Size = New System.Drawing.Size(194, 18)
        Me.tbHauptkabel.TabIndex = 40
        '
        'tbPaar1
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbPaar1, 2)
        Me.hlp.SetHelpKeyword(Me.tbPaar1, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbPaar1, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPaar1.Location = New System.Drawing.Point(168, 64)
        Me.tbPaar1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbPaar1.MaxLength = 10
        Me.tbPaar1.Name = "tbPaar1"
        Me.hlp.SetShowHelp(Me.tbPaar1, true)
        Me.tbPaar1.Size = New System.Drawing.Size(194, 18)
        Me.tbPaar1.TabIndex = 41
        '
        'tbPost
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbPost, 2)
        Me.hlp.SetHelpKeyword(Me.tbPost, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbPost, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPost.Location = New System.Drawing.Point(168, 88)
        Me.tbPost.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbPost.MaxLength = 12
        Me.tbPost.Name = "tbPost"
        Me.hlp.SetShowHelp(Me.tbPost, true)
        Me.tbPost.Size = New System.Drawing.Size(194, 18)
        Me.tbPost.TabIndex = 42
        '
        'tbPaar2
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbPaar2, 2)
        Me.hlp.SetHelpKeyword(Me.tbPaar2, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbPaar2, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPaar2.Location = New System.Drawing.Point(168, 163)
        Me.tbPaar2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbPaar2.MaxLength = 10
        Me.tbPaar2.Name = "tbPaar2"
        Me.hlp.SetShowHelp(Me.tbPaar2, true)
        Me.tbPaar2.Size = New System.Drawing.Size(194, 18)
        Me.tbPaar2.TabIndex = 43
        '
        'tbVerteilerkabel3
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbVerteilerkabel3, 2)
        Me.hlp.SetHelpKeyword(Me.tbVerteilerkabel3, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbVerteilerkabel3, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbVerteilerkabel3.Location = New System.Drawing.Point(168, 187)
        Me.tbVerteilerkabel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbVerteilerkabel3.MaxLength = 15
        Me.tbVerteilerkabel3.Name = "tbVerteilerkabel3"
        Me.hlp.SetShowHelp(Me.tbVerteilerkabel3, true)
        Me.tbVerteilerkabel3.Size = New System.Drawing.Size(194, 18)
        Me.tbVerteilerkabel3.TabIndex = 44
        '
        'tbPaar3
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbPaar3, 2)
        Me.hlp.SetHelpKeyword(Me.tbPaar3, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.tbPaar3, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPaar3.Location = New System.Drawing.Point(168, 211)
        Me.tbPaar3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbPaar3.MaxLength = 10
        Me.tbPaar3.Name = "tbPaar3"
        Me.hlp.SetShowHelp(Me.tbPaar3, true)
        Me.tbPaar3.Size = New System.Drawing.Size(194, 18)
        Me.tbPaar3.TabIndex = 45
        '
        'cbVerteilerkabel
        '
        Me.cbVerteilerkabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerteilerkabel.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbVerteilerkabel, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.cbVerteilerkabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbVerteilerkabel.Location = New System.Drawing.Point(168, 112)
        Me.cbVerteilerkabel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbVerteilerkabel.Name = "cbVerteilerkabel"
        Me.hlp.SetShowHelp(Me.cbVerteilerkabel, true)
        Me.cbVerteilerkabel.Size = New System.Drawing.Size(95, 20)
        Me.cbVerteilerkabel.TabIndex = 50
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label33.Location = New System.Drawing.Point(2, 261)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(117, 12)
        Me.Label33.TabIndex = 35
        Me.Label33.Text = "Türschildnummer Endstelle"
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label34.Location = New System.Drawing.Point(2, 237)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(125, 12)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Raumbuchnummer Endstelle"
        '
        'lbTuerschildEnd
        '
        Me.lbTuerschildEnd.AutoSize = true
        Me.lbTuerschildEnd.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbTuerschildEnd.Location = New System.Drawing.Point(168, 261)
        Me.lbTuerschildEnd.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbTuerschildEnd.Name = "lbTuerschildEnd"
        Me.lbTuerschildEnd.Size = New System.Drawing.Size(0, 12)
        Me.lbTuerschildEnd.TabIndex = 46
        '
        'lbRaumbuchEnd
        '
        Me.lbRaumbuchEnd.AutoSize = true
        Me.lbRaumbuchEnd.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbRaumbuchEnd.Location = New System.Drawing.Point(168, 237)
        Me.lbRaumbuchEnd.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbRaumbuchEnd.Name = "lbRaumbuchEnd"
        Me.lbRaumbuchEnd.Size = New System.Drawing.Size(0, 12)
        Me.lbRaumbuchEnd.TabIndex = 47
        '
        'lbTuerschildVerteiler
        '
        Me.lbTuerschildVerteiler.AutoSize = true
        Me.lbTuerschildVerteiler.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbTuerschildVerteiler.Location = New System.Drawing.Point(168, 309)
        Me.lbTuerschildVerteiler.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbTuerschildVerteiler.Name = "lbTuerschildVerteiler"
        Me.lbTuerschildVerteiler.Size = New System.Drawing.Size(0, 12)
        Me.lbTuerschildVerteiler.TabIndex = 48
        '
        'lbRaumbuchVerteiler
        '
        Me.lbRaumbuchVerteiler.AutoSize = true
        Me.lbRaumbuchVerteiler.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbRaumbuchVerteiler.Location = New System.Drawing.Point(168, 285)
        Me.lbRaumbuchVerteiler.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbRaumbuchVerteiler.Name = "lbRaumbuchVerteiler"
        Me.lbRaumbuchVerteiler.Size = New System.Drawing.Size(0, 12)
        Me.lbRaumbuchVerteiler.TabIndex = 49
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label35.Location = New System.Drawing.Point(2, 309)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 12)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Türschildnummer Verteiler"
        '
        'Label36
        '
        Me.Label36.AutoSize = true
        Me.Label36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label36.Location = New System.Drawing.Point(2, 285)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(121, 12)
        Me.Label36.TabIndex = 38
        Me.Label36.Text = "Raumbuchnummer Verteiler"
        '
        'pbKabelEdit
        '
        Me.hlp.SetHelpKeyword(Me.pbKabelEdit, "telverkabelung")
        Me.hlp.SetHelpNavigator(Me.pbKabelEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.pbKabelEdit.Image = CType(resources.GetObject("pbKabelEdit.Image"),System.Drawing.Image)
        Me.pbKabelEdit.Location = New System.Drawing.Point(267, 331)
        Me.pbKabelEdit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbKabelEdit.Name = "pbKabelEdit"
        Me.hlp.SetShowHelp(Me.pbKabelEdit, true)
        Me.pbKabelEdit.Size = New System.Drawing.Size(20, 24)
        Me.pbKabelEdit.TabIndex = 51
        Me.pbKabelEdit.TabStop = false
        '
        'lbVerteilerkabel2
        '
        Me.lbVerteilerkabel2.AutoSize = true
        Me.lbVerteilerkabel2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbVerteilerkabel2.Location = New System.Drawing.Point(2, 141)
        Me.lbVerteilerkabel2.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbVerteilerkabel2.Name = "lbVerteilerkabel2"
        Me.lbVerteilerkabel2.Size = New System.Drawing.Size(69, 12)
        Me.lbVerteilerkabel2.TabIndex = 33
        Me.lbVerteilerkabel2.Text = "Verteilerkabel 2"
        '
        'tbVerteilerkabel2
        '
        Me.tlpVerkabelung.SetColumnSpan(Me.tbVerteilerkabel2, 2)
        Me.tbVerteilerkabel2.Location = New System.Drawing.Point(169, 139)
        Me.tbVerteilerkabel2.Name = "tbVerteilerkabel2"
        Me.tbVerteilerkabel2.Size = New System.Drawing.Size(193, 18)
        Me.tbVerteilerkabel2.TabIndex = 52
        '
        'tlpAnlagedaten
        '
        Me.tlpAnlagedaten.ColumnCount = 4
        Me.tlpAnlagedaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.63063!))
        Me.tlpAnlagedaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.36937!))
        Me.tlpAnlagedaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130!))
        Me.tlpAnlagedaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250!))
        Me.tlpAnlagedaten.Controls.Add(Me.Label24, 0, 4)
        Me.tlpAnlagedaten.Controls.Add(Me.Label21, 0, 0)
        Me.tlpAnlagedaten.Controls.Add(Me.Panel5, 0, 1)
        Me.tlpAnlagedaten.Controls.Add(Me.Label22, 0, 3)
        Me.tlpAnlagedaten.Controls.Add(Me.Label23, 0, 2)
        Me.tlpAnlagedaten.Controls.Add(Me.lbDA, 1, 3)
        Me.tlpAnlagedaten.Controls.Add(Me.lbTyp, 1, 4)
        Me.tlpAnlagedaten.Controls.Add(Me.cbEqu, 1, 2)
        Me.tlpAnlagedaten.Controls.Add(Me.cbEquGanz, 2, 2)
        Me.tlpAnlagedaten.Controls.Add(Me.pbEquEdit, 3, 2)
        Me.hlp.SetHelpKeyword(Me.tlpAnlagedaten, "telanlagedaten")
        Me.hlp.SetHelpNavigator(Me.tlpAnlagedaten, System.Windows.Forms.HelpNavigator.Topic)
        Me.tlpAnlagedaten.Location = New System.Drawing.Point(1, 159)
        Me.tlpAnlagedaten.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpAnlagedaten.Name = "tlpAnlagedaten"
        Me.tlpAnlagedaten.RowCount = 5
        Me.tlpAnlagedaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpAnlagedaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpAnlagedaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpAnlagedaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23!))
        Me.tlpAnlagedaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23!))
        Me.hlp.SetShowHelp(Me.tlpAnlagedaten, true)
        Me.tlpAnlagedaten.Size = New System.Drawing.Size(503, 115)
        Me.tlpAnlagedaten.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.Location = New System.Drawing.Point(2, 92)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(21, 12)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Typ"
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.tlpAnlagedaten.SetColumnSpan(Me.Label21, 3)
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(2, 5)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Anlagedaten"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpAnlagedaten.SetColumnSpan(Me.Panel5, 4)
        Me.Panel5.Location = New System.Drawing.Point(2, 30)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(499, 3)
        Me.Panel5.TabIndex = 15
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.Location = New System.Drawing.Point(2, 69)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 12)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "DA"
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label23.Location = New System.Drawing.Point(2, 42)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 12)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "EQU"
        '
        'lbDA
        '
        Me.lbDA.AutoSize = true
        Me.lbDA.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbDA.Location = New System.Drawing.Point(39, 69)
        Me.lbDA.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbDA.Name = "lbDA"
        Me.lbDA.Size = New System.Drawing.Size(0, 12)
        Me.lbDA.TabIndex = 28
        '
        'lbTyp
        '
        Me.lbTyp.AutoSize = true
        Me.lbTyp.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbTyp.Location = New System.Drawing.Point(39, 92)
        Me.lbTyp.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbTyp.Name = "lbTyp"
        Me.lbTyp.Size = New System.Drawing.Size(0, 12)
        Me.lbTyp.TabIndex = 29
        '
        'cbEqu
        '
        Me.cbEqu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqu.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbEqu, "telanlagedaten")
        Me.hlp.SetHelpNavigator(Me.cbEqu, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbEqu.Location = New System.Drawing.Point(39, 40)
        Me.cbEqu.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbEqu.Name = "cbEqu"
        Me.hlp.SetShowHelp(Me.cbEqu, true)
        Me.cbEqu.Size = New System.Drawing.Size(81, 20)
        Me.cbEqu.TabIndex = 30
        '
        'cbEquGanz
        '
        Me.cbEquGanz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEquGanz.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbEquGanz, "telanlagedaten")
        Me.hlp.SetHelpNavigator(Me.cbEquGanz, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbEquGanz.Location = New System.Drawing.Point(124, 40)
        Me.cbEquGanz.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbEquGanz.Name = "cbEquGanz"
        Me.hlp.SetShowHelp(Me.cbEquGanz, true)
        Me.cbEquGanz.Size = New System.Drawing.Size(112, 20)
        Me.cbEquGanz.TabIndex = 31
        '
        'pbEquEdit
        '
        Me.hlp.SetHelpKeyword(Me.pbEquEdit, "telanlagedaten")
        Me.hlp.SetHelpNavigator(Me.pbEquEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.pbEquEdit.Image = CType(resources.GetObject("pbEquEdit.Image"),System.Drawing.Image)
        Me.pbEquEdit.Location = New System.Drawing.Point(254, 40)
        Me.pbEquEdit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbEquEdit.Name = "pbEquEdit"
        Me.hlp.SetShowHelp(Me.pbEquEdit, true)
        Me.pbEquEdit.Size = New System.Drawing.Size(23, 20)
        Me.pbEquEdit.TabIndex = 32
        Me.pbEquEdit.TabStop = false
        '
        'tlpPerson
        '
        Me.tlpPerson.ColumnCount = 2
        Me.tlpPerson.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.tlpPerson.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.tlpPerson.Controls.Add(Me.Label20, 0, 9)
        Me.tlpPerson.Controls.Add(Me.Label12, 0, 0)
        Me.tlpPerson.Controls.Add(Me.Panel4, 0, 1)
        Me.tlpPerson.Controls.Add(Me.Label13, 0, 2)
        Me.tlpPerson.Controls.Add(Me.Label14, 0, 3)
        Me.tlpPerson.Controls.Add(Me.Label15, 0, 4)
        Me.tlpPerson.Controls.Add(Me.Label16, 0, 5)
        Me.tlpPerson.Controls.Add(Me.Label17, 0, 6)
        Me.tlpPerson.Controls.Add(Me.Label18, 0, 7)
        Me.tlpPerson.Controls.Add(Me.Label19, 0, 8)
        Me.tlpPerson.Controls.Add(Me.lbPNR, 1, 2)
        Me.tlpPerson.Controls.Add(Me.lbVName, 1, 3)
        Me.tlpPerson.Controls.Add(Me.lbNName, 1, 4)
        Me.tlpPerson.Controls.Add(Me.lbAbt, 1, 5)
        Me.tlpPerson.Controls.Add(Me.lbAbtIpa, 1, 6)
        Me.tlpPerson.Controls.Add(Me.lbHauptanschluss, 1, 7)
        Me.tlpPerson.Controls.Add(Me.tbHandyNr, 1, 9)
        Me.tlpPerson.Controls.Add(Me.llbklappe, 1, 8)
        Me.hlp.SetHelpKeyword(Me.tlpPerson, "telperson")
        Me.hlp.SetHelpNavigator(Me.tlpPerson, System.Windows.Forms.HelpNavigator.Topic)
        Me.tlpPerson.Location = New System.Drawing.Point(562, 456)
        Me.tlpPerson.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpPerson.Name = "tlpPerson"
        Me.tlpPerson.RowCount = 10
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpPerson.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.hlp.SetShowHelp(Me.tlpPerson, true)
        Me.tlpPerson.Size = New System.Drawing.Size(434, 240)
        Me.tlpPerson.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.Location = New System.Drawing.Point(2, 210)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 12)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Handynummer"
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.tlpPerson.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(2, 5)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Angaben zur Person"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpPerson.SetColumnSpan(Me.Panel4, 2)
        Me.Panel4.Location = New System.Drawing.Point(2, 30)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(430, 3)
        Me.Panel4.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 42)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 12)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Personalnummer"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 66)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Vorname"
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(2, 90)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 12)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Nachname"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 114)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 12)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Abteilung"
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.Location = New System.Drawing.Point(2, 138)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 12)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Abteilung IPA"
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(2, 162)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 12)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Hauptanschlußnummer"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(2, 186)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 12)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Klappennummer"
        '
        'lbPNR
        '
        Me.lbPNR.AutoSize = true
        Me.lbPNR.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbPNR.Location = New System.Drawing.Point(219, 42)
        Me.lbPNR.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbPNR.Name = "lbPNR"
        Me.lbPNR.Size = New System.Drawing.Size(0, 12)
        Me.lbPNR.TabIndex = 24
        '
        'lbVName
        '
        Me.lbVName.AutoSize = true
        Me.lbVName.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbVName.Location = New System.Drawing.Point(219, 66)
        Me.lbVName.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbVName.Name = "lbVName"
        Me.lbVName.Size = New System.Drawing.Size(0, 12)
        Me.lbVName.TabIndex = 25
        '
        'lbNName
        '
        Me.lbNName.AutoSize = true
        Me.lbNName.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbNName.Location = New System.Drawing.Point(219, 90)
        Me.lbNName.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbNName.Name = "lbNName"
        Me.lbNName.Size = New System.Drawing.Size(0, 12)
        Me.lbNName.TabIndex = 26
        '
        'lbAbt
        '
        Me.lbAbt.AutoSize = true
        Me.lbAbt.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbAbt.Location = New System.Drawing.Point(219, 114)
        Me.lbAbt.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbAbt.Name = "lbAbt"
        Me.lbAbt.Size = New System.Drawing.Size(0, 12)
        Me.lbAbt.TabIndex = 27
        '
        'lbAbtIpa
        '
        Me.lbAbtIpa.AutoSize = true
        Me.lbAbtIpa.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbAbtIpa.Location = New System.Drawing.Point(219, 138)
        Me.lbAbtIpa.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbAbtIpa.Name = "lbAbtIpa"
        Me.lbAbtIpa.Size = New System.Drawing.Size(0, 12)
        Me.lbAbtIpa.TabIndex = 28
        '
        'lbHauptanschluss
        '
        Me.lbHauptanschluss.AutoSize = true
        Me.lbHauptanschluss.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbHauptanschluss.Location = New System.Drawing.Point(219, 162)
        Me.lbHauptanschluss.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbHauptanschluss.Name = "lbHauptanschluss"
        Me.lbHauptanschluss.Size = New System.Drawing.Size(0, 12)
        Me.lbHauptanschluss.TabIndex = 29
        '
        'tbHandyNr
        '
        Me.hlp.SetHelpKeyword(Me.tbHandyNr, "telperson")
        Me.hlp.SetHelpNavigator(Me.tbHandyNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbHandyNr.Location = New System.Drawing.Point(219, 208)
        Me.tbHandyNr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbHandyNr.MaxLength = 30
        Me.tbHandyNr.Name = "tbHandyNr"
        Me.hlp.SetShowHelp(Me.tbHandyNr, true)
        Me.tbHandyNr.Size = New System.Drawing.Size(116, 18)
        Me.tbHandyNr.TabIndex = 31
        '
        'llbklappe
        '
        Me.llbklappe.AutoSize = true
        Me.llbklappe.Location = New System.Drawing.Point(221, 184)
        Me.llbklappe.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.llbklappe.Name = "llbklappe"
        Me.llbklappe.Size = New System.Drawing.Size(49, 12)
        Me.llbklappe.TabIndex = 32
        Me.llbklappe.TabStop = true
        Me.llbklappe.Text = "LinkLabel1"
        '
        'tlpArbeitsplatz
        '
        Me.tlpArbeitsplatz.ColumnCount = 3
        Me.tlpArbeitsplatz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.25259!))
        Me.tlpArbeitsplatz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.74741!))
        Me.tlpArbeitsplatz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 174!))
        Me.tlpArbeitsplatz.Controls.Add(Me.pbApparateEdit, 2, 3)
        Me.tlpArbeitsplatz.Controls.Add(Me.lbHersteller, 1, 4)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label10, 0, 7)
        Me.tlpArbeitsplatz.Controls.Add(Me.Panel1, 0, 1)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label3, 0, 0)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label4, 0, 2)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label5, 0, 6)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label6, 0, 5)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label7, 0, 4)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label9, 0, 3)
        Me.tlpArbeitsplatz.Controls.Add(Me.tbKlappenbez, 1, 2)
        Me.tlpArbeitsplatz.Controls.Add(Me.cbApparateType, 1, 3)
        Me.tlpArbeitsplatz.Controls.Add(Me.tbDosenNr, 1, 5)
        Me.tlpArbeitsplatz.Controls.Add(Me.cbInsert, 1, 6)
        Me.tlpArbeitsplatz.Controls.Add(Me.cbInsertType, 1, 7)
        Me.tlpArbeitsplatz.Controls.Add(Me.Panel2, 0, 8)
        Me.tlpArbeitsplatz.Controls.Add(Me.Label11, 0, 9)
        Me.tlpArbeitsplatz.Controls.Add(Me.tbAnmerkung, 1, 9)
        Me.tlpArbeitsplatz.Controls.Add(Me.ckBesprraum, 1, 10)
        Me.hlp.SetHelpKeyword(Me.tlpArbeitsplatz, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.tlpArbeitsplatz, System.Windows.Forms.HelpNavigator.Topic)
        Me.tlpArbeitsplatz.Location = New System.Drawing.Point(562, 159)
        Me.tlpArbeitsplatz.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpArbeitsplatz.Name = "tlpArbeitsplatz"
        Me.tlpArbeitsplatz.RowCount = 11
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66!))
        Me.tlpArbeitsplatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27!))
        Me.hlp.SetShowHelp(Me.tlpArbeitsplatz, true)
        Me.tlpArbeitsplatz.Size = New System.Drawing.Size(434, 293)
        Me.tlpArbeitsplatz.TabIndex = 0
        '
        'pbApparateEdit
        '
        Me.hlp.SetHelpKeyword(Me.pbApparateEdit, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.pbApparateEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.pbApparateEdit.Image = CType(resources.GetObject("pbApparateEdit.Image"),System.Drawing.Image)
        Me.pbApparateEdit.Location = New System.Drawing.Point(261, 64)
        Me.pbApparateEdit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbApparateEdit.Name = "pbApparateEdit"
        Me.hlp.SetShowHelp(Me.pbApparateEdit, true)
        Me.pbApparateEdit.Size = New System.Drawing.Size(23, 17)
        Me.pbApparateEdit.TabIndex = 33
        Me.pbApparateEdit.TabStop = false
        '
        'lbHersteller
        '
        Me.lbHersteller.AutoSize = true
        Me.lbHersteller.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lbHersteller.Location = New System.Drawing.Point(114, 93)
        Me.lbHersteller.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.lbHersteller.Name = "lbHersteller"
        Me.lbHersteller.Size = New System.Drawing.Size(0, 12)
        Me.lbHersteller.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 168)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Insert Type"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpArbeitsplatz.SetColumnSpan(Me.Panel1, 3)
        Me.Panel1.Location = New System.Drawing.Point(2, 30)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 3)
        Me.Panel1.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.tlpArbeitsplatz.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Arbeitsplatzdaten"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 42)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Klappenbezeichnung"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 141)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Insert"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 117)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Dosennummer"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 93)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Apparate Hersteller"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 66)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 12)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Apparate Type"
        '
        'tbKlappenbez
        '
        Me.hlp.SetHelpKeyword(Me.tbKlappenbez, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.tbKlappenbez, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbKlappenbez.Location = New System.Drawing.Point(114, 40)
        Me.tbKlappenbez.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbKlappenbez.MaxLength = 100
        Me.tbKlappenbez.Name = "tbKlappenbez"
        Me.hlp.SetShowHelp(Me.tbKlappenbez, true)
        Me.tbKlappenbez.Size = New System.Drawing.Size(143, 18)
        Me.tbKlappenbez.TabIndex = 20
        '
        'cbApparateType
        '
        Me.cbApparateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbApparateType.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbApparateType, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.cbApparateType, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbApparateType.Location = New System.Drawing.Point(114, 64)
        Me.cbApparateType.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbApparateType.Name = "cbApparateType"
        Me.hlp.SetShowHelp(Me.cbApparateType, true)
        Me.cbApparateType.Size = New System.Drawing.Size(143, 20)
        Me.cbApparateType.TabIndex = 21
        '
        'tbDosenNr
        '
        Me.hlp.SetHelpKeyword(Me.tbDosenNr, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.tbDosenNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDosenNr.Location = New System.Drawing.Point(114, 115)
        Me.tbDosenNr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbDosenNr.MaxLength = 50
        Me.tbDosenNr.Name = "tbDosenNr"
        Me.hlp.SetShowHelp(Me.tbDosenNr, true)
        Me.tbDosenNr.Size = New System.Drawing.Size(143, 18)
        Me.tbDosenNr.TabIndex = 23
        '
        'cbInsert
        '
        Me.cbInsert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInsert.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbInsert, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.cbInsert, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbInsert.Location = New System.Drawing.Point(114, 139)
        Me.cbInsert.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbInsert.Name = "cbInsert"
        Me.hlp.SetShowHelp(Me.cbInsert, true)
        Me.cbInsert.Size = New System.Drawing.Size(143, 20)
        Me.cbInsert.TabIndex = 24
        '
        'cbInsertType
        '
        Me.cbInsertType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInsertType.FormattingEnabled = true
        Me.hlp.SetHelpKeyword(Me.cbInsertType, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.cbInsertType, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbInsertType.Location = New System.Drawing.Point(114, 166)
        Me.cbInsertType.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbInsertType.Name = "cbInsertType"
        Me.hlp.SetShowHelp(Me.cbInsertType, true)
        Me.cbInsertType.Size = New System.Drawing.Size(143, 20)
        Me.cbInsertType.TabIndex = 25
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.tlpArbeitsplatz.SetColumnSpan(Me.Panel2, 3)
        Me.Panel2.Location = New System.Drawing.Point(2, 193)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 3)
        Me.Panel2.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 205)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 5, 2, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 12)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Anmerkung"
        '
        'tbAnmerkung
        '
        Me.hlp.SetHelpKeyword(Me.tbAnmerkung, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.tbAnmerkung, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbAnmerkung.Location = New System.Drawing.Point(114, 203)
        Me.tbAnmerkung.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tbAnmerkung.MaxLength = 1000
        Me.tbAnmerkung.Multiline = true
        Me.tbAnmerkung.Name = "tbAnmerkung"
        Me.hlp.SetShowHelp(Me.tbAnmerkung, true)
        Me.tbAnmerkung.Size = New System.Drawing.Size(143, 59)
        Me.tbAnmerkung.TabIndex = 28
        '
        'ckBesprraum
        '
        Me.ckBesprraum.AutoSize = true
        Me.ckBesprraum.Enabled = false
        Me.hlp.SetHelpKeyword(Me.ckBesprraum, "telarbeitsplatz")
        Me.hlp.SetHelpNavigator(Me.ckBesprraum, System.Windows.Forms.HelpNavigator.Topic)
        Me.ckBesprraum.Location = New System.Drawing.Point(114, 269)
        Me.ckBesprraum.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ckBesprraum.Name = "ckBesprraum"
        Me.hlp.SetShowHelp(Me.ckBesprraum, true)
        Me.ckBesprraum.Size = New System.Drawing.Size(104, 16)
        Me.ckBesprraum.TabIndex = 34
        Me.ckBesprraum.Text = "Besprechungsraum"
        Me.ckBesprraum.UseVisualStyleBackColor = true
        Me.ckBesprraum.Visible = false
        '
        'TelMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.splMain)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "TelMain"
        Me.Size = New System.Drawing.Size(1118, 881)
        Me.splMain.Panel1.ResumeLayout(false)
        Me.splMain.Panel2.ResumeLayout(false)
        CType(Me.splMain, System.ComponentModel.ISupportInitialize).EndInit
        Me.splMain.ResumeLayout(false)
        Me.tabPanHeader.ResumeLayout(false)
        Me.tabPanHeader.PerformLayout
        CType(Me.pbAnlageEdit, System.ComponentModel.ISupportInitialize).EndInit
        Me.TableLayoutPanel6.ResumeLayout(false)
        Me.TableLayoutPanel6.PerformLayout
        Me.tlpBelegungsdaten.ResumeLayout(false)
        Me.tlpBelegungsdaten.PerformLayout
        Me.tlpVerkabelung.ResumeLayout(false)
        Me.tlpVerkabelung.PerformLayout
        CType(Me.pbKabelEdit, System.ComponentModel.ISupportInitialize).EndInit
        Me.tlpAnlagedaten.ResumeLayout(false)
        Me.tlpAnlagedaten.PerformLayout
        CType(Me.pbEquEdit, System.ComponentModel.ISupportInitialize).EndInit
        Me.tlpPerson.ResumeLayout(false)
        Me.tlpPerson.PerformLayout
        Me.tlpArbeitsplatz.ResumeLayout(false)
        Me.tlpArbeitsplatz.PerformLayout
        CType(Me.pbApparateEdit, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

End Class
