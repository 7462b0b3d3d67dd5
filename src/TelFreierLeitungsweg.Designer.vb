<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelFreierLeitungsweg
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelFreierLeitungsweg))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbVertnr = New System.Windows.Forms.ComboBox()
        Me.cbVertkabel = New System.Windows.Forms.ComboBox()
        Me.tbPaar1 = New System.Windows.Forms.TextBox()
        Me.tbHauptnummer = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbraumbnr = New System.Windows.Forms.TextBox()
        Me.tbTuerschildnr = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbBemerkung = New System.Windows.Forms.TextBox()
        Me.cmdSuche = New System.Windows.Forms.Button()
        Me.cmdBericht = New System.Windows.Forms.Button()
        Me.tbKlappe = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgKabel = New TORTERIO.TORTERIO_DataGridView()
        Me.colvertRbnrvert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVerteilernr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVertKabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpaar1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTinsert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsertyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colvertRbnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTuersnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHauptnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKlappe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colATypID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colvert_inserttyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkAlleAnzeigen = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdAbbruch = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgKabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 181.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 217.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdHelp, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbVertnr, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbVertkabel, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPaar1, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbHauptnummer, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbraumbnr, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbTuerschildnr, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 5, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbBemerkung, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSuche, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdBericht, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbKlappe, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.dgKabel, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.chkAlleAnzeigen, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 5, 8)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlp.SetHelpKeyword(Me.TableLayoutPanel1, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.TableLayoutPanel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.hlp.SetShowHelp(Me.TableLayoutPanel1, True)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(812, 485)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel3, 6)
        Me.Panel3.Location = New System.Drawing.Point(7, 33)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(795, 3)
        Me.Panel3.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label10, 3)
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 19)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Freier Leitungsweg"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 14)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Verteilernummer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 73)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 14)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Verteilerkabel"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 6)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(7, 155)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(795, 3)
        Me.Panel1.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(795, 3)
        Me.Panel2.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 14)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Paar 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 129)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Hauptnummer"
        '
        'cbVertnr
        '
        Me.cbVertnr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVertnr.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cbVertnr, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cbVertnr, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbVertnr.Location = New System.Drawing.Point(153, 43)
        Me.cbVertnr.Name = "cbVertnr"
        Me.hlp.SetShowHelp(Me.cbVertnr, True)
        Me.cbVertnr.Size = New System.Drawing.Size(115, 22)
        Me.cbVertnr.TabIndex = 0
        '
        'cbVertkabel
        '
        Me.cbVertkabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVertkabel.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cbVertkabel, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cbVertkabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbVertkabel.Location = New System.Drawing.Point(153, 71)
        Me.cbVertkabel.Name = "cbVertkabel"
        Me.hlp.SetShowHelp(Me.cbVertkabel, True)
        Me.cbVertkabel.Size = New System.Drawing.Size(115, 22)
        Me.cbVertkabel.TabIndex = 1
        '
        'tbPaar1
        '
        Me.hlp.SetHelpKeyword(Me.tbPaar1, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbPaar1, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPaar1.Location = New System.Drawing.Point(153, 101)
        Me.tbPaar1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.tbPaar1.Name = "tbPaar1"
        Me.hlp.SetShowHelp(Me.tbPaar1, True)
        Me.tbPaar1.Size = New System.Drawing.Size(115, 20)
        Me.tbPaar1.TabIndex = 2
        '
        'tbHauptnummer
        '
        Me.hlp.SetHelpKeyword(Me.tbHauptnummer, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbHauptnummer, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbHauptnummer.Location = New System.Drawing.Point(153, 129)
        Me.tbHauptnummer.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.tbHauptnummer.Name = "tbHauptnummer"
        Me.hlp.SetShowHelp(Me.tbHauptnummer, True)
        Me.tbHauptnummer.Size = New System.Drawing.Size(115, 20)
        Me.tbHauptnummer.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(334, 45)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 14)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Raumbuchnummer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(334, 73)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 14)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Türschildnummer"
        '
        'tbraumbnr
        '
        Me.hlp.SetHelpKeyword(Me.tbraumbnr, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbraumbnr, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbraumbnr.Location = New System.Drawing.Point(460, 45)
        Me.tbraumbnr.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.tbraumbnr.Name = "tbraumbnr"
        Me.hlp.SetShowHelp(Me.tbraumbnr, True)
        Me.tbraumbnr.Size = New System.Drawing.Size(114, 20)
        Me.tbraumbnr.TabIndex = 30
        '
        'tbTuerschildnr
        '
        Me.hlp.SetHelpKeyword(Me.tbTuerschildnr, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbTuerschildnr, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbTuerschildnr.Location = New System.Drawing.Point(460, 73)
        Me.tbTuerschildnr.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.tbTuerschildnr.Name = "tbTuerschildnr"
        Me.hlp.SetShowHelp(Me.tbTuerschildnr, True)
        Me.tbTuerschildnr.Size = New System.Drawing.Size(114, 20)
        Me.tbTuerschildnr.TabIndex = 31
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClose, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(601, 452)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 30)
        Me.TableLayoutPanel2.TabIndex = 32
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlp.SetHelpKeyword(Me.cmdClose, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cmdClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdClose.Location = New System.Drawing.Point(122, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.hlp.SetShowHelp(Me.cmdClose, True)
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel4, 6)
        Me.Panel4.Location = New System.Drawing.Point(7, 442)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(795, 3)
        Me.Panel4.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(334, 101)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 14)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Bemerkung"
        '
        'tbBemerkung
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.tbBemerkung, 2)
        Me.hlp.SetHelpKeyword(Me.tbBemerkung, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbBemerkung, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbBemerkung.Location = New System.Drawing.Point(460, 99)
        Me.tbBemerkung.Name = "tbBemerkung"
        Me.hlp.SetShowHelp(Me.tbBemerkung, True)
        Me.tbBemerkung.Size = New System.Drawing.Size(303, 20)
        Me.tbBemerkung.TabIndex = 36
        '
        'cmdSuche
        '
        Me.hlp.SetHelpKeyword(Me.cmdSuche, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cmdSuche, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdSuche.Image = CType(resources.GetObject("cmdSuche.Image"), System.Drawing.Image)
        Me.cmdSuche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSuche.Location = New System.Drawing.Point(677, 43)
        Me.cmdSuche.Name = "cmdSuche"
        Me.hlp.SetShowHelp(Me.cmdSuche, True)
        Me.cmdSuche.Size = New System.Drawing.Size(86, 22)
        Me.cmdSuche.TabIndex = 33
        Me.cmdSuche.Text = "Suchen"
        Me.cmdSuche.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSuche.UseVisualStyleBackColor = True
        '
        'cmdBericht
        '
        Me.hlp.SetHelpKeyword(Me.cmdBericht, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cmdBericht, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdBericht.Location = New System.Drawing.Point(677, 71)
        Me.cmdBericht.Name = "cmdBericht"
        Me.hlp.SetShowHelp(Me.cmdBericht, True)
        Me.cmdBericht.Size = New System.Drawing.Size(86, 22)
        Me.cmdBericht.TabIndex = 34
        Me.cmdBericht.Text = "Bericht"
        Me.cmdBericht.UseVisualStyleBackColor = True
        '
        'tbKlappe
        '
        Me.hlp.SetHelpKeyword(Me.tbKlappe, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.tbKlappe, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbKlappe.Location = New System.Drawing.Point(460, 129)
        Me.tbKlappe.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.tbKlappe.Name = "tbKlappe"
        Me.hlp.SetShowHelp(Me.tbKlappe, True)
        Me.tbKlappe.Size = New System.Drawing.Size(115, 20)
        Me.tbKlappe.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(334, 129)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 14)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Klappe"
        '
        'dgKabel
        '
        Me.dgKabel.AllowUserToAddRows = False
        Me.dgKabel.AllowUserToDeleteRows = False
        Me.dgKabel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.dgKabel.BackgroundColor = System.Drawing.Color.White
        Me.dgKabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKabel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgKabel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colvertRbnrvert, Me.colVerteilernr, Me.colVertKabel, Me.colpaar1, Me.colTinsert, Me.colInsertyp, Me.colvertRbnr, Me.colTuersnr, Me.colBemerkung, Me.colHauptnummer, Me.colKlappe, Me.DataGridViewTextBoxColumn10, Me.colATypID, Me.colvert_inserttyp})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgKabel, 5)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgKabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgKabel.EnableHeadersVisualStyles = False
        Me.hlp.SetHelpKeyword(Me.dgKabel, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.dgKabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.dgKabel.Location = New System.Drawing.Point(25, 162)
        Me.dgKabel.Margin = New System.Windows.Forms.Padding(0)
        Me.dgKabel.MultiSelect = False
        Me.dgKabel.Name = "dgKabel"
        Me.dgKabel.RowHeadersWidth = 25
        Me.dgKabel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgKabel.ShowEditingIcon = False
        Me.hlp.SetShowHelp(Me.dgKabel, True)
        Me.dgKabel.Size = New System.Drawing.Size(779, 241)
        Me.dgKabel.TabIndex = 26
        '
        'colvertRbnrvert
        '
        Me.colvertRbnrvert.DataPropertyName = "vert_rbnrverteiler"
        Me.colvertRbnrvert.HeaderText = "Raumbuchnr. Vert"
        Me.colvertRbnrvert.Name = "colvertRbnrvert"
        Me.colvertRbnrvert.ReadOnly = True
        Me.colvertRbnrvert.Width = 120
        '
        'colVerteilernr
        '
        Me.colVerteilernr.DataPropertyName = "vert_verteilernr"
        Me.colVerteilernr.HeaderText = "Verteilernr."
        Me.colVerteilernr.Name = "colVerteilernr"
        Me.colVerteilernr.ReadOnly = True
        Me.colVerteilernr.Width = 80
        '
        'colVertKabel
        '
        Me.colVertKabel.DataPropertyName = "vert_kabel"
        Me.colVertKabel.HeaderText = "Kabel"
        Me.colVertKabel.Name = "colVertKabel"
        Me.colVertKabel.ReadOnly = True
        Me.colVertKabel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVertKabel.Width = 40
        '
        'colpaar1
        '
        Me.colpaar1.DataPropertyName = "paar1"
        Me.colpaar1.HeaderText = "Paar1"
        Me.colpaar1.Name = "colpaar1"
        '
        'colTinsert
        '
        Me.colTinsert.DataPropertyName = "vert_insert"
        Me.colTinsert.HeaderText = "Insert"
        Me.colTinsert.Name = "colTinsert"
        Me.colTinsert.ReadOnly = True
        Me.colTinsert.Visible = False
        Me.colTinsert.Width = 50
        '
        'colInsertyp
        '
        Me.colInsertyp.DataPropertyName = "Vert_inserttyp"
        Me.colInsertyp.HeaderText = "Insert Typ"
        Me.colInsertyp.Name = "colInsertyp"
        Me.colInsertyp.ReadOnly = True
        Me.colInsertyp.Visible = False
        '
        'colvertRbnr
        '
        Me.colvertRbnr.DataPropertyName = "vert_rbnr"
        Me.colvertRbnr.HeaderText = "Raumbuchnr."
        Me.colvertRbnr.Name = "colvertRbnr"
        Me.colvertRbnr.ReadOnly = True
        Me.colvertRbnr.Width = 80
        '
        'colTuersnr
        '
        Me.colTuersnr.DataPropertyName = "tuersnr"
        Me.colTuersnr.HeaderText = "Türschildnummer"
        Me.colTuersnr.Name = "colTuersnr"
        Me.colTuersnr.ReadOnly = True
        '
        'colBemerkung
        '
        Me.colBemerkung.DataPropertyName = "Bemerkung"
        Me.colBemerkung.HeaderText = "Bemerkung"
        Me.colBemerkung.Name = "colBemerkung"
        '
        'colHauptnummer
        '
        Me.colHauptnummer.DataPropertyName = "hauptnummer"
        Me.colHauptnummer.HeaderText = "Hauptnr."
        Me.colHauptnummer.Name = "colHauptnummer"
        Me.colHauptnummer.Width = 60
        '
        'colKlappe
        '
        Me.colKlappe.DataPropertyName = "klappe"
        Me.colKlappe.HeaderText = "Klappe"
        Me.colKlappe.Name = "colKlappe"
        Me.colKlappe.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.HeaderText = ""
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'colATypID
        '
        Me.colATypID.DataPropertyName = "apparatetyp"
        Me.colATypID.HeaderText = ""
        Me.colATypID.MaxInputLength = 50
        Me.colATypID.Name = "colATypID"
        Me.colATypID.ReadOnly = True
        Me.colATypID.Visible = False
        '
        'colvert_inserttyp
        '
        Me.colvert_inserttyp.DataPropertyName = "vert_inserttyp"
        Me.colvert_inserttyp.HeaderText = "vert_inserttyp"
        Me.colvert_inserttyp.Name = "colvert_inserttyp"
        Me.colvert_inserttyp.Visible = False
        '
        'chkAlleAnzeigen
        '
        Me.chkAlleAnzeigen.AutoSize = True
        Me.hlp.SetHelpKeyword(Me.chkAlleAnzeigen, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.chkAlleAnzeigen, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkAlleAnzeigen.Location = New System.Drawing.Point(677, 127)
        Me.chkAlleAnzeigen.Name = "chkAlleAnzeigen"
        Me.hlp.SetShowHelp(Me.chkAlleAnzeigen, True)
        Me.chkAlleAnzeigen.Size = New System.Drawing.Size(111, 18)
        Me.chkAlleAnzeigen.TabIndex = 38
        Me.chkAlleAnzeigen.Text = "Belegte Anzeigen"
        Me.chkAlleAnzeigen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdAbbruch, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(601, 407)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 29)
        Me.TableLayoutPanel3.TabIndex = 37
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlp.SetHelpKeyword(Me.cmdSave, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cmdSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(19, 3)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.hlp.SetShowHelp(Me.cmdSave, True)
        Me.cmdSave.Size = New System.Drawing.Size(91, 23)
        Me.cmdSave.TabIndex = 27
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlp.SetHelpKeyword(Me.cmdAbbruch, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
        Me.hlp.SetHelpNavigator(Me.cmdAbbruch, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdAbbruch.Location = New System.Drawing.Point(122, 3)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.hlp.SetShowHelp(Me.cmdAbbruch, True)
        Me.cmdAbbruch.Size = New System.Drawing.Size(75, 23)
        Me.cmdAbbruch.TabIndex = 6
        Me.cmdAbbruch.Text = "Verwerfen"
        Me.cmdAbbruch.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(770, 3)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(31, 23)
        Me.cmdHelp.TabIndex = 10
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'TelFreierLeitungsweg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(812, 485)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "TelFreierLeitungsweg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TelFreierLeitungsweg"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgKabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbVertnr As System.Windows.Forms.ComboBox
    Friend WithEvents cbVertkabel As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbPaar1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbKlappe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbHauptnummer As System.Windows.Forms.TextBox
    Friend WithEvents dgKabel As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbraumbnr As System.Windows.Forms.TextBox
    Friend WithEvents tbTuerschildnr As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSuche As System.Windows.Forms.Button
    Friend WithEvents cmdBericht As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdAbbruch As System.Windows.Forms.Button
    Friend WithEvents chkAlleAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents colvertRbnrvert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVerteilernr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVertKabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpaar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTinsert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInsertyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colvertRbnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTuersnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHauptnummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKlappe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colATypID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colvert_inserttyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents hlp As System.Windows.Forms.HelpProvider
End Class
