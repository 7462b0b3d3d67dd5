<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelPersonKlappeZuordnen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelPersonKlappeZuordnen))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPerson = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbKlappe = New System.Windows.Forms.Label()
        Me.cmdObjManInt = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdAddPers = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbHauptnummer = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbAnlagename = New System.Windows.Forms.Label()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.9894!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.0106!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdHelp, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPerson, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lbKlappe, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdObjManInt, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbHauptnummer, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbAnlagename, 2, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(405, 209)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(364, 3)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(24, 23)
        Me.cmdHelp.TabIndex = 10
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(302, 19)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Person der aktuellen Klappe zuordnen"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 3)
        Me.Panel2.Location = New System.Drawing.Point(8, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(380, 3)
        Me.Panel2.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 3)
        Me.Panel1.Location = New System.Drawing.Point(8, 143)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 3)
        Me.Panel1.TabIndex = 95
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 95)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 14)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Aktuelle Klappe"
        '
        'tbPerson
        '
        Me.tbPerson.Location = New System.Drawing.Point(154, 118)
        Me.tbPerson.Name = "tbPerson"
        Me.tbPerson.ReadOnly = True
        Me.tbPerson.Size = New System.Drawing.Size(179, 20)
        Me.tbPerson.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 14)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Person"
        '
        'lbKlappe
        '
        Me.lbKlappe.AutoSize = True
        Me.lbKlappe.Location = New System.Drawing.Point(154, 95)
        Me.lbKlappe.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lbKlappe.Name = "lbKlappe"
        Me.lbKlappe.Size = New System.Drawing.Size(0, 14)
        Me.lbKlappe.TabIndex = 109
        '
        'cmdObjManInt
        '
        Me.cmdObjManInt.AutoSize = True
        Me.cmdObjManInt.BackgroundImage = CType(resources.GetObject("cmdObjManInt.BackgroundImage"), System.Drawing.Image)
        Me.cmdObjManInt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdObjManInt.FlatAppearance.BorderSize = 0
        Me.cmdObjManInt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObjManInt.ImageKey = "(Keine)"
        Me.cmdObjManInt.Location = New System.Drawing.Point(364, 118)
        Me.cmdObjManInt.MinimumSize = New System.Drawing.Size(21, 18)
        Me.cmdObjManInt.Name = "cmdObjManInt"
        Me.cmdObjManInt.Size = New System.Drawing.Size(21, 18)
        Me.cmdObjManInt.TabIndex = 221
        Me.cmdObjManInt.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.5!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdExit, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdAddPers, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(188, 174)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 32)
        Me.TableLayoutPanel2.TabIndex = 102
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(118, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "Schließen"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdAddPers
        '
        Me.cmdAddPers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddPers.Image = CType(resources.GetObject("cmdAddPers.Image"), System.Drawing.Image)
        Me.cmdAddPers.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdAddPers.Location = New System.Drawing.Point(17, 3)
        Me.cmdAddPers.Name = "cmdAddPers"
        Me.cmdAddPers.Size = New System.Drawing.Size(95, 23)
        Me.cmdAddPers.TabIndex = 94
        Me.cmdAddPers.Text = "Hinzufügen"
        Me.cmdAddPers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddPers.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 14)
        Me.Label3.TabIndex = 222
        Me.Label3.Text = "Hauptnummer"
        '
        'lbHauptnummer
        '
        Me.lbHauptnummer.AutoSize = True
        Me.lbHauptnummer.Location = New System.Drawing.Point(154, 70)
        Me.lbHauptnummer.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lbHauptnummer.Name = "lbHauptnummer"
        Me.lbHauptnummer.Size = New System.Drawing.Size(0, 14)
        Me.lbHauptnummer.TabIndex = 223
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "Anlagenname"
        '
        'lbAnlagename
        '
        Me.lbAnlagename.AutoSize = True
        Me.lbAnlagename.Location = New System.Drawing.Point(154, 45)
        Me.lbAnlagename.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lbAnlagename.Name = "lbAnlagename"
        Me.lbAnlagename.Size = New System.Drawing.Size(0, 14)
        Me.lbAnlagename.TabIndex = 225
        '
        'TelPersonKlappeZuordnen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 209)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TelPersonKlappeZuordnen"
        Me.Text = "TelPersonKlappeZuordnen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAddPers As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbKlappe As System.Windows.Forms.Label
    Friend WithEvents cmdObjManInt As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbHauptnummer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbAnlagename As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As Button
    Friend WithEvents hlp As System.Windows.Forms.HelpProvider
End Class
