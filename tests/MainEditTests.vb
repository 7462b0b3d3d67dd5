Imports System.Reflection
Imports TORTERIO.PlugInLib
Imports Xunit

''' <summary>TelMain's editing links and buttons, from the host's start, read back from the database.</summary>
Public Class MainEditTests
    Implements IDisposable

    ''' <summary>
    ''' The TelMain window under test; each test gets its own.
    ''' </summary>
    Private ReadOnly m_Form As Form
    ''' <summary>
    ''' The answers queued on it must match the message boxes the clicks raise, in number and order,
    ''' or Pending fails in Dispose.
    ''' </summary>
    Private ReadOnly m_Dialogs As New Dialogs

    Public Sub New()
        ' A new instance per test means each test starts from the reset data.
        Db.Reset()
        m_Form = StartTelMain()
        Find(Of ComboBox)(m_Form, "cbAnlagen").SelectedValue = 1
    End Sub

    Private Function Control(Of T As Control)(ByVal name As String) As T
        Return Find(Of T)(m_Form, name)
    End Function

    ''' <summary>
    ''' The extension number is searched so that its data fills the edit fields the tests then
    ''' change.
    ''' </summary>
    Private Sub Search(ByVal klappe As String)
        SearchExtension(m_Form, klappe)
    End Sub

    Private Function Results() As String()
        Return Ui.Results(m_Form)
    End Function

    Private Sub ClickLink(ByVal name As String)
        ' Pumping after the click lets the link's handler and the refresh it triggers finish
        ' before the database and Results are read.
        Click(Control(Of LinkLabel)(name))
        Pump()
    End Sub

    <Fact>
    Public Sub SaveWritesThePanelsAndTheMobileNumber()
        ' A cable entry without extension on the same distributor and cable offers its PAAR1.
        Db.Execute("INSERT INTO t_telefon (anlageid, verteilernr, verteilerkabel1, paar1) VALUES (1, 'V1', 'K1', '9')")
        Search("23")
        Control(Of TextBox)("tbKlappenbez").Text = "Empfang Nord"
        Control(Of TextBox)("tbDosenNr").Text = "D9"
        Control(Of TextBox)("tbHandyNr").Text = "0170-9"
        Control(Of ComboBox)("cbApparateType").SelectedValue = "OpenStage 60"
        ' Yes answers the PAAR1 question and OK answers the success message, in the order they
        ' appear.
        m_Dialogs.Answer(DialogResult.Yes).Answer(DialogResult.OK)
        Control(Of Button)("cmdSave").PerformClick()
        Assert.Equal({"Wollen Sie bereits definierte PAAR1 (9) übernehmen?", "Speicherung erfolgreich"}, m_Dialogs.Messages)
        Dim row As DataRow = Db.Query("SELECT * FROM t_telefon WHERE klappe = '23'").Rows(0)
        ' Manufacturer, EQU, DA, type and raumbuchverteiler were not typed in, so the save filled
        ' them from other tables.
        Assert.Equal({"Empfang Nord", "D9", "OpenStage 60", "Unify", "9", "a1b2c3d4", "12", "TLA", "V1", "K1", "RB-102"},
                     {"klappenbezeichnung", "dosennr", "apparatetyp", "apparatehersteller", "paar1", "equ", "da", "typ", "verteilernr", "verteilerkabel1", "raumbuchverteiler"}.Select(Function(c) row(c).ToString()))
        ' The extensionless cable row was merged into 23, so no row without an extension remains.
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM t_telefon WHERE klappe IS NULL"))
        Assert.Equal("0170-9", Db.Scalar("SELECT handy FROM ixtelefonbuch WHERE pnr = 42"))
        ' One without PAAR1 is taken over without the question.
        Db.Execute("INSERT INTO t_telefon (anlageid, verteilernr, verteilerkabel1) VALUES (1, 'V1', 'K1')")
        m_Dialogs.Answer(DialogResult.OK)
        Control(Of Button)("cmdSave").PerformClick()
        Assert.Equal("Speicherung erfolgreich", m_Dialogs.Messages.Last())
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM t_telefon WHERE klappe IS NULL"))
    End Sub

    <Fact>
    Public Sub ExtensionWithoutHandsetTypeOrCableShowsAndKeepsNone()
        ' 24 (V1, K2) gets a handset type, so that both lists had another entry selected before 28.
        Db.Execute("UPDATE t_telefon SET apparatetyp = 'OpenStage 40' WHERE klappe = '24'")
        Db.Execute("INSERT INTO t_telefon (anlageid, hauptnummer, klappe, klappenbezeichnung, raumohneperson, verteilernr, tinsert, inserttyp) VALUES (1, '100', '28', 'Flur', true, 'V1', '1', 'TYP1')")
        Search("24")
        Search("28")
        Assert.Equal({"", "", ""}, {Control(Of ComboBox)("cbApparateType").Text, Control(Of Label)("lbHersteller").Text, Control(Of ComboBox)("cbVerteilerkabel").Text})
        m_Dialogs.Answer(DialogResult.OK)
        Control(Of Button)("cmdSave").PerformClick()
        Assert.Equal({"Speicherung erfolgreich"}, m_Dialogs.Messages)
        ' The empty type and manufacturer plus ' ' & 'V1' & ' ' plus an empty cable give " V1 ",
        ' so saving 28 wrote no type and no cable.
        Assert.Equal(" V1 ", Db.Scalar("SELECT coalesce(apparatetyp, '') || coalesce(apparatehersteller, '') || ' ' || verteilernr || ' ' || coalesce(verteilerkabel1, '') FROM t_telefon WHERE klappe = '28'"))
    End Sub

    <Fact>
    Public Sub RemovingThePersonFreesTheExtension()
        ' The person's other extension keeps the person.
        Db.Execute("INSERT INTO ixtelefonbuch (pnr, hauptnummer, klappe, anlageid) VALUES (42, '100', '25', 1)")
        Search("23")
        ' Yes confirms the removal and OK answers the success message.
        m_Dialogs.Answer(DialogResult.Yes).Answer(DialogResult.OK)
        ClickLink("llbPersonEntfernen")
        Assert.Equal("Person wurde erfolgreich entfernt.", m_Dialogs.Messages.Last())
        Assert.Equal("25", Db.Scalar("SELECT string_agg(klappe, ',') FROM ixtelefonbuch WHERE pnr = 42"))
        ' Without its person, 23 is listed as a new extension.
        Assert.Equal({"10023 - Empfang - Neue Klappe"}, Results())
    End Sub

    <Fact>
    Public Sub GeneralRoomIsSwitchedOnAndOff()
        Search("25")
        m_Dialogs.Answer(DialogResult.OK)
        ' Each click toggles raumohneperson, and the listed label follows it.
        ClickLink("llbKlappeAllgRaum")
        Assert.Equal(True, Db.Scalar("SELECT raumohneperson FROM t_telefon WHERE klappe = '25'"))
        Assert.Equal({"10025 - Lager - Allg. Raum"}, Results())
        m_Dialogs.Answer(DialogResult.OK)
        ClickLink("llbKlappeAllgRaum")
        Assert.Equal(False, Db.Scalar("SELECT raumohneperson FROM t_telefon WHERE klappe = '25'"))
        Assert.Equal({"10025 - Lager - Neue Klappe"}, Results())
    End Sub

    <Fact>
    Public Sub ExtensionWithoutPersonIsDeleted()
        Search("25")
        m_Dialogs.Answer(DialogResult.OK)
        ' The extension has no person, so the delete goes ahead and only its confirmation message
        ' appears.
        ClickLink("llbKlappeEntfernen")
        Assert.Equal({"Klappe wurde entfernt!"}, m_Dialogs.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM t_telefon WHERE klappe = '25'"))
        Assert.Empty(Results())
        ' After the delete the workplace panel is hidden, as no extension is shown.
        Assert.False(Control(Of Control)("tlpArbeitsplatz").Visible)
    End Sub

    <Fact>
    Public Sub ExtensionNumberChangeMovesTheExtensionAndItsPerson()
        Search("23")
        ' Its own number keeps the extension and its person.
        m_Dialogs.Input("23").Answer(DialogResult.OK)
        ClickLink("llbChangeKlappe")
        Assert.Equal("Empfang 42", Db.Scalar("SELECT string_agg(klappenbezeichnung || ' ' || pnr, ',') FROM t_telefon JOIN ixtelefonbuch USING (klappe) WHERE klappe = '23'"))
        m_Dialogs.Input("28").Answer(DialogResult.OK)
        ClickLink("llbChangeKlappe")
        Assert.Equal("Klappe wurde erfolgreich geändert!", m_Dialogs.Messages.Last())
        Assert.Equal("Empfang", Db.Scalar("SELECT klappenbezeichnung FROM t_telefon WHERE klappe = '28'"))
        ' Person 42 moved with the extension to 28.
        Assert.Equal(42, Db.Scalar("SELECT pnr FROM ixtelefonbuch WHERE klappe = '28'"))
        Assert.Equal({"10028 - Empfang - 42 - HM"}, Results())
        ' Onto an existing extension only after the question.
        m_Dialogs.Input("25").Answer(DialogResult.Yes).Answer(DialogResult.OK)
        ClickLink("llbChangeKlappe")
        ' Exactly one row is left at 25, carrying the moved description, so the overwrite did not
        ' add a duplicate.
        Assert.Equal({"Empfang"}, Db.Query("SELECT klappenbezeichnung FROM t_telefon WHERE klappe = '25'").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub

    <Fact>
    Public Sub RefusalsChangeNothing()
        ' A person still assigned, special characters, an overwrite answered No, a cancelled input.
        Search("23")
        m_Dialogs.Answer(DialogResult.OK)
        ClickLink("llbKlappeEntfernen")
        Control(Of TextBox)("tbDosenNr").Text = "D'1"
        m_Dialogs.Answer(DialogResult.OK)
        Control(Of Button)("cmdSave").PerformClick()
        m_Dialogs.Input("25").Answer(DialogResult.No)
        ClickLink("llbChangeKlappe")
        ' Input(Nothing) cancels the prompt, so no answer follows it.
        m_Dialogs.Input(Nothing)
        ClickLink("llbChangeKlappe")
        Assert.Equal({"Der Klappe ist noch eine Person zugeordnet!", "Dosennummer darf keine Sonderzeichen beinhalten!", "Bitte neue Klappennummer eingeben:",
                      "Achtung, eine Klappe mit dieser Nummer ist bereits vorhanden! Wollen Sie die Klappe überschreiben?", "Bitte neue Klappennummer eingeben:"}, m_Dialogs.Messages)
        Assert.Equal("D1", Db.Scalar("SELECT dosennr FROM t_telefon WHERE klappe = '23'"))
        Assert.Equal(5L, Db.Scalar("SELECT count(*) FROM t_telefon WHERE klappe IN ('23', '24', '25', '26', '27')"))
    End Sub

    <Fact>
    Public Sub DataAlignmentTakesTheInsertTypeOfInstallationTwo()
        ' Two installation-2 rows on distributor V9: 30 matches cable K9 from t_umnt_verteiler and
        ' 31 uses cable K8, which has no such row.
        Db.Execute("INSERT INTO t_umnt_verteiler (anlageid, vert_verteilernr, vert_kabel, vert_inserttyp, vert_insert) VALUES (2, 'V9', 'K9', 'TYPX', '2');" &
                   "INSERT INTO t_telefon (anlageid, hauptnummer, klappe, verteilernr, verteilerkabel1, inserttyp) VALUES (2, '200', '30', 'V9', 'K9', 'ALT'), (2, '200', '31', 'V9', 'K8', 'ALT')")
        m_Dialogs.Answer(DialogResult.OK)
        Dim button = Control(Of Button)("cmdDatenabgleich")
        ' Raising OnClick directly fires Click even where PerformClick would do nothing, since
        ' PerformClick needs the button to be selectable.
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
        Assert.Equal({"durch"}, m_Dialogs.Messages)
        ' Only the K9 row takes TYPX; the K8 row keeps ALT, and both rows end up with insert 2.
        Assert.Equal({"30 2 TYPX", "31 2 ALT"}, Db.Query("SELECT klappe || ' ' || tinsert || ' ' || inserttyp FROM t_telefon WHERE anlageid = 2 ORDER BY klappe").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub

    <Fact>
    Public Sub HelpReachesTheHostsHelp()
        Find(Of Button)(m_Form, "cmdHelp").PerformClick()
        Assert.Equal("ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelUeberschrift", PlugInManager.LastHelpTopic)
        Dim box = Control(Of TextBox)("tbKlappe")
        ' The help request is raised on tbKlappe itself, which reports its own topic instead of
        ' the form's.
        GetType(Control).GetMethod("OnHelpRequested", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New HelpEventArgs(Point.Empty)})
        Assert.Equal("telsuche", PlugInManager.LastHelpTopic)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Pump()
        ' Pending is checked before disposal, so any queued answer that no message box used up
        ' fails the test.
        Assert.Equal(0, m_Dialogs.Pending)
        m_Dialogs.Dispose()
        m_Form.Dispose()
    End Sub
End Class
