<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelEquEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelEquEdit))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbEqu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbDa = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbTyp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbAd = New System.Windows.Forms.TextBox()
        Me.cmdAddEqu = New System.Windows.Forms.Button()
        Me.dgEqu = New TORTERIO.TORTERIO_DataGridView()
        Me.colEqu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelEqu = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colEquID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgEqu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbEqu, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbDa, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbTyp, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbAd, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAddEqu, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.dgEqu, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 4, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(585, 426)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label10, 5)
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "EQU bearbeiten"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(567, 3)
        '
        'Label2 .. Label5 and their fields
        '
        Me.Label2.AutoSize = True
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "EQU"
        Me.tbEqu.MaxLength = 50
        Me.tbEqu.Name = "tbEqu"
        Me.tbEqu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.AutoSize = True
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "DA"
        Me.tbDa.MaxLength = 50
        Me.tbDa.Name = "tbDa"
        Me.tbDa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.AutoSize = True
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Typ"
        Me.tbTyp.MaxLength = 50
        Me.tbTyp.Name = "tbTyp"
        Me.tbTyp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.AutoSize = True
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "AD"
        Me.tbAd.MaxLength = 50
        Me.tbAd.Name = "tbAd"
        Me.tbAd.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'cmdAddEqu
        '
        Me.cmdAddEqu.Image = CType(resources.GetObject("cmdAddEqu.Image"), System.Drawing.Image)
        Me.cmdAddEqu.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdAddEqu.Name = "cmdAddEqu"
        Me.cmdAddEqu.Size = New System.Drawing.Size(92, 23)
        Me.cmdAddEqu.Text = "Hinzufügen"
        Me.cmdAddEqu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddEqu.UseVisualStyleBackColor = True
        '
        'dgEqu
        '
        Me.dgEqu.AllowUserToAddRows = False
        Me.dgEqu.AllowUserToDeleteRows = False
        Me.dgEqu.AllowUserToResizeRows = False
        Me.dgEqu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEqu.BackgroundColor = System.Drawing.Color.White
        Me.dgEqu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEqu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEqu, Me.colDa, Me.colTyp, Me.colAd, Me.colDelEqu, Me.colEquID})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgEqu, 5)
        Me.dgEqu.MultiSelect = False
        Me.dgEqu.Name = "dgEqu"
        Me.dgEqu.RowHeadersWidth = 25
        Me.dgEqu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'colEqu, colDa, colTyp, colAd
        '
        Me.colEqu.DataPropertyName = "an_equ"
        Me.colEqu.HeaderText = "EQU"
        Me.colEqu.Name = "colEqu"
        Me.colEqu.Width = 120
        Me.colDa.DataPropertyName = "an_da"
        Me.colDa.HeaderText = "DA"
        Me.colDa.Name = "colDa"
        Me.colTyp.DataPropertyName = "an_type"
        Me.colTyp.HeaderText = "Typ"
        Me.colTyp.Name = "colTyp"
        Me.colAd.DataPropertyName = "an_ad"
        Me.colAd.HeaderText = "AD"
        Me.colAd.Name = "colAd"
        Me.colAd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colDelEqu
        '
        Me.colDelEqu.HeaderText = ""
        Me.colDelEqu.Image = CType(resources.GetObject("colDelEqu.Image"), System.Drawing.Image)
        Me.colDelEqu.Name = "colDelEqu"
        Me.colDelEqu.Width = 20
        '
        'colEquID
        '
        Me.colEquID.DataPropertyName = "id"
        Me.colEquID.Name = "colEquID"
        Me.colEquID.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(567, 3)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdExit, 1, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(202, 29)
        '
        'cmdSave
        '
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 23)
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.Text = "Schließen"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'TelEquEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 426)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "TelEquEdit"
        Me.Text = "TelEquEdit"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgEqu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbEqu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbDa As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbTyp As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbAd As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddEqu As System.Windows.Forms.Button
    Friend WithEvents dgEqu As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents colEqu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDelEqu As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colEquID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
