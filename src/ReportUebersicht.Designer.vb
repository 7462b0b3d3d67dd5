<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportUebersicht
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
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbReports = New System.Windows.Forms.ComboBox()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.repView = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbTuerschildnummer = New System.Windows.Forms.TextBox()
        Me.tbRaumbuchnummer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbTuerschildnrVerteiler = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.panHTrim_Filter, 6)
        Me.panHTrim_Filter.Location = New System.Drawing.Point(3, 59)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(776, 3)
        Me.panHTrim_Filter.TabIndex = 54
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Bericht auswählen:"
        '
        'cmbReports
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbReports, 2)
        Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReports.FormattingEnabled = True
        Me.cmbReports.Location = New System.Drawing.Point(142, 3)
        Me.cmbReports.Name = "cmbReports"
        Me.cmbReports.Size = New System.Drawing.Size(276, 21)
        Me.cmbReports.TabIndex = 51
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(672, 3)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(83, 21)
        Me.cmdShow.TabIndex = 52
        Me.cmdShow.Text = "Anzeigen"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 187.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.repView, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.panHTrim_Filter, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbReports, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbTuerschildnummer, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbRaumbuchnummer, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdShow, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbTuerschildnrVerteiler, 5, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(782, 433)
        Me.TableLayoutPanel1.TabIndex = 55
        '
        'repView
        '
        Me.repView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.repView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.repView, 6)
        Me.repView.Location = New System.Drawing.Point(3, 69)
        Me.repView.Name = "repView"
        Me.repView.Size = New System.Drawing.Size(776, 361)
        Me.repView.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 33)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Raum (Türschildnummer)"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(237, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 13)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Raumbuchnummer (Endstelle)"
        Me.Label3.Visible = False
        '
        'tbTuerschildnummer
        '
        Me.tbTuerschildnummer.Location = New System.Drawing.Point(142, 31)
        Me.tbTuerschildnummer.Name = "tbTuerschildnummer"
        Me.tbTuerschildnummer.Size = New System.Drawing.Size(89, 20)
        Me.tbTuerschildnummer.TabIndex = 58
        Me.tbTuerschildnummer.Visible = False
        '
        'tbRaumbuchnummer
        '
        Me.tbRaumbuchnummer.Location = New System.Drawing.Point(424, 31)
        Me.tbRaumbuchnummer.Name = "tbRaumbuchnummer"
        Me.tbRaumbuchnummer.Size = New System.Drawing.Size(94, 20)
        Me.tbRaumbuchnummer.TabIndex = 59
        Me.tbRaumbuchnummer.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(524, 33)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Türschildnummer Verteiler"
        Me.Label4.Visible = False
        '
        'tbTuerschildnrVerteiler
        '
        Me.tbTuerschildnrVerteiler.Location = New System.Drawing.Point(672, 31)
        Me.tbTuerschildnrVerteiler.Name = "tbTuerschildnrVerteiler"
        Me.tbTuerschildnrVerteiler.Size = New System.Drawing.Size(94, 20)
        Me.tbTuerschildnrVerteiler.TabIndex = 59
        Me.tbTuerschildnrVerteiler.Visible = False
        '
        'ReportUebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(782, 433)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ReportUebersicht"
        Me.Text = "Report Uebersicht"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHTrim_Filter As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbReports As ComboBox
    Friend WithEvents cmdShow As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents repView As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tbTuerschildnummer As TextBox
    Friend WithEvents tbRaumbuchnummer As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbTuerschildnrVerteiler As TextBox
End Class
