' Provides a plug-in user control for maintaining phone data. On load it reads the security policy
' and data source, adds a header, registers a data provider with the plug-in manager, hides the
' detail panels, locks editing when writing is not allowed, and fills the plant combo. Later
' document changes are passed to that provider to publish. A shared helper wraps any user control
' in a form sized to fit it, and the search button starts a new search.
Imports TORTERIO.Forms

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument
Imports TORTERIO.XMLStructure.XMLElementCollections
Imports TORTERIO.PlugInLib
Imports WeifenLuo
Imports GarlaRen.XMLComponentStructure
Imports GarlaRen.XMLComponentStructure.DomainModel
Imports GarlaRen.AnlageEditor
Imports GarlaRen.Telefondatenwartung
Imports GarlaRen.AnlageEditorForms
Imports GarlaRen.CSPacking
Imports TORTERIO.BLL

<PlugInInfoAttribute("Telefonwartung", True, "Telefonwartung", False),
SecurityInfoAttribute({"Telefonwartung"}),
Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class TelMain
    Inherits AbstractPlugInUC


    Private m_datasource As TORTERIODataSource
    Private m_SecPolicy As DRARALIOSecurityPolicy

    ''' <summary>
    ''' Built in RegisterProvider; it stays Nothing until the control has loaded.
    ''' </summary>
    Private m_DataProvider As Telefondatenwartung.TELDataProvider

    'Fenster-Einstellung
    Private m_DockContentHandler As WeifenLuo.WinFormsUI.Docking.DockContent

    'Reporterstellung
    Private m_ReportUe As ReportUebersicht

    'Aktuell selektierte Anlage
    Private m_AnlageId As Integer = -1

    Private m_TuerSNR_RBNR_List As Dictionary(Of String, String)

    Public Const ProvidedName As String = "Telefonwartung"

    Private components As System.ComponentModel.IContainer

    'Class Constructor

    Public Sub New()
        InitializeComponent()
        hlp.InitializeHelpNamespaceFromType(GetType(TelMain))
    End Sub

    Public Sub TelMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The policy has to be read before the write check further down in this handler.
        m_SecPolicy = DRARALIOSecurityProvider.GetInheritedSecPolicy(ProvidedName)

        ' Must be set before RegisterProvider, because the provider is built with this data
        ' source.
        m_datasource = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)

        LoadHeader()

        RegisterProvider()

        'Fenster-Einstellung
        Me.ParentForm.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
        ' The detail panels and the save button start hidden.
        llbPerson.Visible = False
        llbKlappeEntfernen.Visible = False
        tlpArbeitsplatz.Visible = False
        tlpPerson.Visible = False
        tlpAnlagedaten.Visible = False
        tlpVerkabelung.Visible = False
        cmdSave.Visible = False

        cmbSuchKriterium.SelectedIndex = 0


        ' Without write permission, the edit icons, import/export and save are hidden and the
        ' input panels are disabled. The disabled combos get a white background so they keep the
        ' look of normal fields.
        If m_SecPolicy.AllowWrite = False Then

            pbAnlageEdit.Visible = False
            pbEquEdit.Visible = False
            pbKabelEdit.Visible = False
            pbApparateEdit.Visible = False
            cmdSave.Visible = False

            TableLayoutPanel6.Visible = False
            cbEqu.Enabled = False
            cbEqu.BackColor = Color.White
            cbEquGanz.Enabled = False
            cbEquGanz.BackColor = Color.White
            cbVerteilerkabel.Enabled = False
            cbVerteilerkabel.BackColor = Color.White
            cbVerteilerNr.Enabled = False
            cbVerteilerNr.BackColor = Color.White

            cbApparateType.Enabled = False
            cbApparateType.BackColor = Color.White
            cbInsert.Enabled = False
            cbInsert.BackColor = Color.White
            cbInsertType.Enabled = False
            cbInsertType.BackColor = Color.White

            cmdImpExp.Visible = False
            tlpVerkabelung.Enabled = False
            tlpPerson.Enabled = False
            tlpAnlagedaten.Enabled = False
            tlpArbeitsplatz.Enabled = False
            tlpBelegungsdaten.Enabled = False

        End If

        ' The combo is filled before its selected value is read into m_AnlageId.
        FillAnlagenCombo()

        If Not cbAnlagen.SelectedValue Is Nothing Then
            m_AnlageId = CInt(cbAnlagen.SelectedValue)
        End If
    End Sub

    Private Sub TelMain_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the header panel as wide as the right panel of the splitter.
        tabPanHeader.Width = splMain.Panel2.Width
    End Sub

    Private Sub LoadHeader()
        Dim header = New TORTERIO.PlugInLib.ucHeader
        panTop.Controls.Add(header)
        header.Title = "Telefondatenwartung"
        ' The header's help and report buttons are routed to this control's own click handlers.
        AddHandler header.HelpClicked, AddressOf cmdHelp_Click
        AddHandler header.ReportClicked, AddressOf cmdReport_Click
        header.Dock = DockStyle.Fill
    End Sub

    Private Sub RegisterProvider()

        m_DataProvider = New Telefondatenwartung.TELDataProvider(Me.PlugInManager, m_datasource)

        ' A second registration under the same provider name replaces the earlier provider instead
        ' of adding a duplicate key.
        If Me.PlugInManager.ElementsDataProviders.ContainsKey(m_DataProvider.Name) Then
            Me.PlugInManager.ElementsDataProviders(m_DataProvider.Name) = m_DataProvider
        Else
            Me.PlugInManager.ElementsDataProviders.Add(m_DataProvider.Name, m_DataProvider)
        End If

    End Sub


    Public Overrides Sub XMLDocChanged(ByVal CurrXMLDoc As TORTERIO.XMLStructure.XMLDocument.XMLDoc)

        ' Document changes that arrive before the provider is registered are ignored.
        If Not m_DataProvider Is Nothing Then
            m_DataProvider.PublishAll(XMLDoc.CurrentXMLDoc)
        End If

    End Sub

    Public Shared Function CreateForm4UserControl(ByVal Caption As String,
                                                ByVal ico As Icon,
                                                ByVal uc As UserControl,
                                                Optional ByVal BorderStyle As FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable) _
                                                As System.Windows.Forms.Form
        ' The new form's outer size minus its display area gives the space used by the border and
        ' title bar. That space is added to the control's size. For example, a 400x300 control
        ' with 16 and 39 pixels of chrome gives a 416x339 form.
        Dim f As New Form
        ''get the difference between form-width and usercontrol-width
        Dim wdiff As Integer = f.Width - f.DisplayRectangle.Width
        ''get the difference between form-height and usercontrol-height
        Dim hdiff As Integer = f.Height - f.DisplayRectangle.Height

        f.Size = New Size(uc.Width + wdiff, uc.Height + hdiff)
        f.Text = Caption
        f.Icon = ico
        ' The minimum width follows the control's MinimumSize. The minimum height is the control's
        ' current height plus the chrome, so the form cannot be made shorter than the control.
        f.MinimumSize = New Size(uc.MinimumSize.Width + wdiff, uc.Height + hdiff)
        f.Controls.Add(uc)
        ' The control is docked to fill the form so it resizes along with the form.
        uc.Dock = DockStyle.Fill
        f.FormBorderStyle = BorderStyle
        f.StartPosition = FormStartPosition.CenterParent
        Return f
    End Function

#Region "Suchfunktion"
    Private Sub cmdSuchen_Click(sender As System.Object, e As System.EventArgs) Handles cmdSuchen.Click
        ' Clicking the search button starts a new search with NeueSuche.
        NeueSuche()
    End Sub

#End Region


End Class
