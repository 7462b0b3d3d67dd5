<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelKabelEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelKabelEdit))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAddKabel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.tbKabel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbVerteilerNr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbFilter = New System.Windows.Forms.CheckBox()
        Me.cbKabel = New System.Windows.Forms.ComboBox()
        Me.cbVerteilerNr = New System.Windows.Forms.ComboBox()
        Me.dgKabel = New TORTERIO.TORTERIO_DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbInsertTyp = New System.Windows.Forms.TextBox()
        Me.tbInsert = New System.Windows.Forms.TextBox()
        Me.tbPanell = New System.Windows.Forms.TextBox()
        Me.tbRbnr = New System.Windows.Forms.TextBox()
        Me.tbRbnrVert = New System.Windows.Forms.TextBox()
        Me.colHaupt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKlappe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVerteilerNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVerteilerKabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPanell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsertTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRbnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRbNrVerteiler = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelKabel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colK_alt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colV_alt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIT_alt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colI_alt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgKabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.39024!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.60976!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 233.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 184.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 209.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAddKabel, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbKabel, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbVerteilerNr, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.dgKabel, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbInsertTyp, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbInsert, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPanell, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbRbnr, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbRbnrVert, 4, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1034, 579)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(224, 19)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Telefon-EDV-Kabel-Wartung"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 5)
        Me.Panel2.Location = New System.Drawing.Point(8, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1013, 3)
        Me.Panel2.TabIndex = 5
        '
        'cmdAddKabel
        '
        Me.cmdAddKabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddKabel.Image = CType(resources.GetObject("cmdAddKabel.Image"), System.Drawing.Image)
        Me.cmdAddKabel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdAddKabel.Location = New System.Drawing.Point(818, 159)
        Me.cmdAddKabel.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.cmdAddKabel.Name = "cmdAddKabel"
        Me.cmdAddKabel.Size = New System.Drawing.Size(92, 25)
        Me.cmdAddKabel.TabIndex = 4
        Me.cmdAddKabel.Text = "Hinzufügen"
        Me.cmdAddKabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddKabel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 5)
        Me.Panel1.Location = New System.Drawing.Point(8, 537)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1013, 3)
        Me.Panel1.TabIndex = 95
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 4)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.86956!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.13044!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdExit, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(814, 547)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(207, 29)
        Me.TableLayoutPanel2.TabIndex = 102
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(129, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "Schließen"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(27, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'tbKabel
        '
        Me.tbKabel.Location = New System.Drawing.Point(104, 43)
        Me.tbKabel.MaxLength = 200
        Me.tbKabel.Name = "tbKabel"
        Me.tbKabel.Size = New System.Drawing.Size(171, 21)
        Me.tbKabel.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 45)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Kabel"
        '
        'tbVerteilerNr
        '
        Me.tbVerteilerNr.Location = New System.Drawing.Point(104, 71)
        Me.tbVerteilerNr.MaxLength = 200
        Me.tbVerteilerNr.Name = "tbVerteilerNr"
        Me.tbVerteilerNr.Size = New System.Drawing.Size(171, 21)
        Me.tbVerteilerNr.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 73)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Verteiler Nr."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 159)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 15)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Filter"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cbFilter, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cbKabel, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cbVerteilerNr, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(102, 155)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(293, 33)
        Me.TableLayoutPanel3.TabIndex = 110
        '
        'cbFilter
        '
        Me.cbFilter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbFilter.AutoSize = True
        Me.cbFilter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilter.Location = New System.Drawing.Point(197, 7)
        Me.cbFilter.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.cbFilter.Name = "cbFilter"
        Me.cbFilter.Size = New System.Drawing.Size(93, 18)
        Me.cbFilter.TabIndex = 2
        Me.cbFilter.Text = "Filter aktivieren"
        Me.cbFilter.UseVisualStyleBackColor = True
        Me.cbFilter.Visible = False
        '
        'cbKabel
        '
        Me.cbKabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKabel.FormattingEnabled = True
        Me.cbKabel.Location = New System.Drawing.Point(100, 3)
        Me.cbKabel.Name = "cbKabel"
        Me.cbKabel.Size = New System.Drawing.Size(91, 23)
        Me.cbKabel.TabIndex = 1
        '
        'cbVerteilerNr
        '
        Me.cbVerteilerNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerteilerNr.FormattingEnabled = True
        Me.cbVerteilerNr.Location = New System.Drawing.Point(3, 3)
        Me.cbVerteilerNr.Name = "cbVerteilerNr"
        Me.cbVerteilerNr.Size = New System.Drawing.Size(91, 23)
        Me.cbVerteilerNr.TabIndex = 0
        '
        'dgKabel
        '
        Me.dgKabel.AllowUserToAddRows = False
        Me.dgKabel.AllowUserToDeleteRows = False
        Me.dgKabel.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Cornsilk
        Me.dgKabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgKabel.BackgroundColor = System.Drawing.Color.White
        Me.dgKabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKabel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgKabel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHaupt, Me.colKlappe, Me.colVerteilerNr, Me.colVerteilerKabel, Me.colPanell, Me.colInsertTyp, Me.colInsert, Me.colRbnr, Me.colRbNrVerteiler, Me.colDelKabel, Me.DataGridViewTextBoxColumn10, Me.colK_alt, Me.colV_alt, Me.colIT_alt, Me.colI_alt})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgKabel, 5)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgKabel.EnableHeadersVisualStyles = False
        Me.dgKabel.Location = New System.Drawing.Point(5, 191)
        Me.dgKabel.Margin = New System.Windows.Forms.Padding(0)
        Me.dgKabel.MultiSelect = False
        Me.dgKabel.Name = "dgKabel"
        Me.dgKabel.ReadOnly = True
        Me.dgKabel.RowHeadersWidth = 25
        Me.dgKabel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgKabel.ShowEditingIcon = False
        Me.dgKabel.Size = New System.Drawing.Size(1019, 343)
        Me.dgKabel.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(401, 73)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "RBNr."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(401, 101)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 15)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "RBNr-Verteiler"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 101)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 15)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Panell"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(401, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Insert"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 129)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Insert-Typ"
        '
        'tbInsertTyp
        '
        Me.tbInsertTyp.Location = New System.Drawing.Point(104, 127)
        Me.tbInsertTyp.MaxLength = 255
        Me.tbInsertTyp.Name = "tbInsertTyp"
        Me.tbInsertTyp.Size = New System.Drawing.Size(171, 21)
        Me.tbInsertTyp.TabIndex = 2
        '
        'tbInsert
        '
        Me.tbInsert.Location = New System.Drawing.Point(634, 43)
        Me.tbInsert.MaxLength = 50
        Me.tbInsert.Name = "tbInsert"
        Me.tbInsert.Size = New System.Drawing.Size(171, 21)
        Me.tbInsert.TabIndex = 3
        '
        'tbPanell
        '
        Me.tbPanell.Location = New System.Drawing.Point(104, 99)
        Me.tbPanell.Name = "tbPanell"
        Me.tbPanell.Size = New System.Drawing.Size(171, 21)
        Me.tbPanell.TabIndex = 114
        '
        'tbRbnr
        '
        Me.tbRbnr.Location = New System.Drawing.Point(634, 71)
        Me.tbRbnr.Name = "tbRbnr"
        Me.tbRbnr.Size = New System.Drawing.Size(171, 21)
        Me.tbRbnr.TabIndex = 115
        '
        'tbRbnrVert
        '
        Me.tbRbnrVert.Location = New System.Drawing.Point(634, 99)
        Me.tbRbnrVert.Name = "tbRbnrVert"
        Me.tbRbnrVert.Size = New System.Drawing.Size(171, 21)
        Me.tbRbnrVert.TabIndex = 116
        '
        'colHaupt
        '
        Me.colHaupt.DataPropertyName = "hauptnummer"
        Me.colHaupt.HeaderText = "Hauptnummer"
        Me.colHaupt.Name = "colHaupt"
        Me.colHaupt.ReadOnly = True
        Me.colHaupt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colHaupt.Width = 90
        '
        'colKlappe
        '
        Me.colKlappe.DataPropertyName = "klappe"
        Me.colKlappe.HeaderText = "Klappe"
        Me.colKlappe.Name = "colKlappe"
        Me.colKlappe.ReadOnly = True
        Me.colKlappe.Width = 50
        '
        'colVerteilerNr
        '
        Me.colVerteilerNr.DataPropertyName = "vert_verteilernr"
        Me.colVerteilerNr.HeaderText = "Verteiler-Nr."
        Me.colVerteilerNr.MaxInputLength = 200
        Me.colVerteilerNr.Name = "colVerteilerNr"
        Me.colVerteilerNr.ReadOnly = True
        Me.colVerteilerNr.Width = 80
        '
        'colVerteilerKabel
        '
        Me.colVerteilerKabel.DataPropertyName = "vert_kabel"
        Me.colVerteilerKabel.HeaderText = "Kabel"
        Me.colVerteilerKabel.MaxInputLength = 200
        Me.colVerteilerKabel.Name = "colVerteilerKabel"
        Me.colVerteilerKabel.ReadOnly = True
        Me.colVerteilerKabel.Width = 50
        '
        'colPanell
        '
        Me.colPanell.DataPropertyName = "vert_panell"
        Me.colPanell.HeaderText = "Panell"
        Me.colPanell.MaxInputLength = 50
        Me.colPanell.Name = "colPanell"
        Me.colPanell.ReadOnly = True
        Me.colPanell.Width = 50
        '
        'colInsertTyp
        '
        Me.colInsertTyp.DataPropertyName = "vert_inserttyp"
        Me.colInsertTyp.HeaderText = "Insert-Typ"
        Me.colInsertTyp.MaxInputLength = 200
        Me.colInsertTyp.Name = "colInsertTyp"
        Me.colInsertTyp.ReadOnly = True
        Me.colInsertTyp.Width = 70
        '
        'colInsert
        '
        Me.colInsert.DataPropertyName = "vert_insert"
        Me.colInsert.HeaderText = "Insert"
        Me.colInsert.MaxInputLength = 50
        Me.colInsert.Name = "colInsert"
        Me.colInsert.ReadOnly = True
        Me.colInsert.Width = 50
        '
        'colRbnr
        '
        Me.colRbnr.DataPropertyName = "vert_rbnr"
        Me.colRbnr.HeaderText = "RBNr-Endstelle"
        Me.colRbnr.MaxInputLength = 255
        Me.colRbnr.Name = "colRbnr"
        Me.colRbnr.ReadOnly = True
        Me.colRbnr.Width = 130
        '
        'colRbNrVerteiler
        '
        Me.colRbNrVerteiler.DataPropertyName = "vert_rbnrverteiler"
        Me.colRbNrVerteiler.HeaderText = "RBNr-Verteiler"
        Me.colRbNrVerteiler.MaxInputLength = 200
        Me.colRbNrVerteiler.Name = "colRbNrVerteiler"
        Me.colRbNrVerteiler.ReadOnly = True
        Me.colRbNrVerteiler.Width = 120
        '
        'colDelKabel
        '
        Me.colDelKabel.HeaderText = ""
        Me.colDelKabel.Image = CType(resources.GetObject("colDelKabel.Image"), System.Drawing.Image)
        Me.colDelKabel.Name = "colDelKabel"
        Me.colDelKabel.ReadOnly = True
        Me.colDelKabel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDelKabel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colDelKabel.Visible = False
        Me.colDelKabel.Width = 20
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.HeaderText = ""
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'colK_alt
        '
        Me.colK_alt.DataPropertyName = "Kabel_alt"
        Me.colK_alt.HeaderText = ""
        Me.colK_alt.Name = "colK_alt"
        Me.colK_alt.ReadOnly = True
        Me.colK_alt.Visible = False
        '
        'colV_alt
        '
        Me.colV_alt.DataPropertyName = "verteiler_alt"
        Me.colV_alt.HeaderText = ""
        Me.colV_alt.Name = "colV_alt"
        Me.colV_alt.ReadOnly = True
        Me.colV_alt.Visible = False
        '
        'colIT_alt
        '
        Me.colIT_alt.DataPropertyName = "insertTyp_alt"
        Me.colIT_alt.HeaderText = ""
        Me.colIT_alt.Name = "colIT_alt"
        Me.colIT_alt.ReadOnly = True
        Me.colIT_alt.Visible = False
        '
        'colI_alt
        '
        Me.colI_alt.DataPropertyName = "insert_alt"
        Me.colI_alt.HeaderText = ""
        Me.colI_alt.Name = "colI_alt"
        Me.colI_alt.ReadOnly = True
        Me.colI_alt.Visible = False
        '
        'TelKabelEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 579)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "TelKabelEdit"
        Me.Text = "TelKabelEdit"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.dgKabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgKabel As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAddKabel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbInsertTyp As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbInsert As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbKabel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbVerteilerNr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbKabel As System.Windows.Forms.ComboBox
    Friend WithEvents cbVerteilerNr As System.Windows.Forms.ComboBox
    Friend WithEvents cbFilter As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbPanell As System.Windows.Forms.TextBox
    Friend WithEvents tbRbnr As System.Windows.Forms.TextBox
    Friend WithEvents tbRbnrVert As System.Windows.Forms.TextBox
    Friend WithEvents colHaupt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKlappe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVerteilerNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVerteilerKabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPanell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInsertTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInsert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRbnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRbNrVerteiler As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDelKabel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colK_alt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colV_alt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIT_alt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colI_alt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
