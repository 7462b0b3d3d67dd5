Imports GarlaRen
Imports Xunit

''' <summary>TelMain's search and the panels of an extension, from the host's start.</summary>
Public Class SearchTests
    Implements IDisposable

    Private ReadOnly m_Form As Form
    Private ReadOnly m_Dialogs As New Dialogs

    Public Sub New()
        Db.Reset()
        m_Form = StartTelMain()
        ' Installation 1 holds the extensions searched below under main number 100.
        Find(Of ComboBox)(m_Form, "cbAnlagen").SelectedValue = 1
    End Sub

    Private Function Text(ByVal name As String) As String
        ' Text looks the control up by name as any Control, so labels, boxes and combo boxes are
        ' read alike.
        Return Find(Of Control)(m_Form, name).Text
    End Function

    Private Function Results() As String()
        Return Ui.Results(m_Form)
    End Function

    ''' <summary>
    ''' All four inputs are set on every call, so the field values and criterion of the previous
    ''' search never carry over into the next.
    ''' </summary>
    Private Sub Search(ByVal hauptnummer As String, ByVal klappe As String, Optional ByVal criterion As Integer = 0, Optional ByVal term As String = "")
        Find(Of TextBox)(m_Form, "tbHauptnummer").Text = hauptnummer
        Find(Of TextBox)(m_Form, "tbKlappe").Text = klappe
        Find(Of ComboBox)(m_Form, "cmbSuchKriterium").SelectedIndex = criterion
        Find(Of TextBox)(m_Form, "tbSuchText").Text = term
        Find(Of Button)(m_Form, "cmdSuchen").PerformClick()
        ' Results and panels are read only after Pump, once the search has finished.
        Pump()
    End Sub

    <Fact>
    Public Sub ExtensionSearchShowsTheExtensionWithPersonCablingEquipmentAndOccupancy()
        Search("100", "23")
        ' A result line joins main number and extension ("100" + "23" = "10023"), the label, the
        ' personnel number and "HM" for Hans Meier.
        Assert.Equal({"10023 - Empfang - 42 - HM"}, Results())
        Assert.Equal({"42", "Hans", "Meier", "IT-1", "0170-1", "100", "23"},
                     {"lbPNR", "lbVName", "lbNName", "lbAbtIpa", "tbHandyNr", "lbHauptanschluss", "llbklappe"}.Select(AddressOf Text))
        Assert.Equal({"V1", "K1", "HK1", "5", "RB-100", "T-1.01", "RB-102", "T-1.03"},
                     {"cbVerteilerNr", "cbVerteilerkabel", "tbHauptkabel", "tbPaar1", "lbRaumbuchEnd", "lbTuerschildEnd", "lbRaumbuchVerteiler", "lbTuerschildVerteiler"}.Select(AddressOf Text))
        ' cbEqu shows the first five characters of the full EQU: "a1b2c" of "a1b2c3d4".
        Assert.Equal({"a1b2c", "a1b2c3d4", "12", "TLA"}, {"cbEqu", "cbEquGanz", "lbDA", "lbTyp"}.Select(AddressOf Text))
        Assert.Equal({"OpenStage 40", "Unify", "D1", "Tresen"}, {"cbApparateType", "lbHersteller", "tbDosenNr", "tbAnmerkung"}.Select(AddressOf Text))
        Assert.Equal({"T-1.01", "RB-100", "000014-001-106-0001", "Informationstechnik", ""},
                     {"lbTuerschild", "lbRaumbuchnr", "lbRkvId", "lbAbt", "lbWarnung"}.Select(AddressOf Text))
        Assert.Equal("Angaben zur Person", Text("Label12"))
        Assert.True({"tlpAnlagedaten", "tlpArbeitsplatz", "tlpVerkabelung", "tlpPerson", "tlpBelegungsdaten", "llbPersonEntfernen", "llbChangeKlappe", "cmdSave"}.All(Function(n) Find(Of Control)(m_Form, n).Visible))
        ' The defect EQU of the group is marked in the list.
        Dim equs = Find(Of ComboBox)(m_Form, "cbEquGanz")
        ' A defect EQU of the group still appears in the full list, with " (Defekt)" after it.
        Assert.Contains("a1b2c3d5 (Defekt)", equs.Items.Cast(Of Object)().Select(Function(i) equs.GetItemText(i)))
    End Sub

    <Fact>
    Public Sub ExtensionWithoutRowOffersANewOne()
        Search("100", "99")
        ' With no row for extension 99 a single message line is listed, and the link to create the
        ' extension appears.
        Assert.Equal({"kein Ergebnis für Klappe: 99"}, Results())
        Assert.True(Find(Of LinkLabel)(m_Form, "llbNeuanlage").Visible)
    End Sub

    <Fact>
    Public Sub FreeTextSearchesPersonPersonnelNumberAndLabelOfTheInstallation()
        ' Persons with another contract type (DVERNR 3) and other installations are left out.
        Db.Execute("INSERT INTO ixtelefonbuch (pnr, hauptnummer, klappe, anlageid) VALUES (45, '100', '25', 1);" &
                   "INSERT INTO t_telefon (anlageid, hauptnummer, klappe, klappenbezeichnung) VALUES (2, '200', '23', 'Empfang Süd');" &
                   "INSERT INTO ixtelefonbuch (pnr, hauptnummer, klappe, anlageid) VALUES (46, '200', '23', 2)")
        Search("100", "", 1, "M*")
        ' The results are sorted first because the test does not rely on the order the list gives
        ' for a person search.
        Assert.Equal({"10023 - Empfang - 42 - HM", "10026 - Büro Mustermann - 43 - EM"}, Results().OrderBy(Function(r) r))
        Search("100", "", 0, "43")
        Assert.Equal({"10026 - Büro Mustermann - 43 - EM"}, Results())
        ' Criterion 2 searches the extension label; "büro*" in lower case still finds "Büro", and
        ' this order is asserted as given.
        Search("100", "", 2, "büro*")
        Assert.Equal({"10027 - Büro Klein - Neue Klappe", "10026 - Büro Mustermann - 43 - EM"}, Results())
        ' Each row loads its own data, also where ID and PNR run together: 23 (ID 1, PNR 42) and ID 142.
        Db.Execute("INSERT INTO t_telefon (id, anlageid, hauptnummer, klappe, klappenbezeichnung, raumohneperson) VALUES (142, 1, '100', '29', 'Empfang 2', false)")
        Search("100", "", 2, "Empf*")
        Dim list = Find(Of ListBox)(m_Form, "lbPersonen")
        Dim loaded As New List(Of String)
        For i As Integer = 0 To list.Items.Count - 1
            ' Each row is selected and pumped in turn, so tbKlappenbez shows the label loaded for
            ' that row.
            list.SelectedIndex = i
            Pump()
            loaded.Add(list.GetItemText(list.SelectedItem) & ": " & Text("tbKlappenbez"))
        Next
        Assert.Equal({"10023 - Empfang - 42 - HM: Empfang", "10029 - Empfang 2 - Neue Klappe: Empfang 2"}, loaded)
    End Sub

    <Fact>
    Public Sub GeneralRoomAndFreeExtensionShowOnlyTheirPanels()
        Search("100", "24")
        Assert.Equal({"10024 - Besprechung - Allg. Raum"}, Results())
        ' A general room shows only its installation, workplace and cabling panels, and no person
        ' or occupancy panels.
        Assert.Equal({True, True, True, False, False}, {"tlpAnlagedaten", "tlpArbeitsplatz", "tlpVerkabelung", "tlpPerson", "tlpBelegungsdaten"}.Select(Function(n) Find(Of Control)(m_Form, n).Visible))
        Assert.Equal("Allg. Raum --> entfernen", Text("llbKlappeAllgRaum"))
        Assert.True(Find(Of CheckBox)(m_Form, "ckBesprraum").Checked)
        Search("100", "25")
        Assert.Equal({"10025 - Lager - Neue Klappe"}, Results())
        ' A free extension shows none of the five panels and offers the link to add a person.
        Assert.False({"tlpAnlagedaten", "tlpArbeitsplatz", "tlpVerkabelung", "tlpPerson", "tlpBelegungsdaten"}.Any(Function(n) Find(Of Control)(m_Form, n).Visible))
        Assert.Equal("Aktuelle Klappe --> Allg. Raum", Text("llbKlappeAllgRaum"))
        Assert.True(Find(Of LinkLabel)(m_Form, "llbPerson").Visible)
    End Sub

    <Fact>
    Public Sub PersonWithoutIdentAndOccupancyElsewhereAreMarked()
        ' Karl Klein has no IDENT; Erika Mustermann sits in another room than her extension's end point.
        Db.Execute("UPDATE t_fms_belegung SET rkv_id = '000014-001-106-0002' WHERE pnr = 43")
        Search("100", "27")
        ' Extension 27 shows two warnings: the person heading marks the missing IDENT, and
        ' lbWarnung reports missing occupancy.
        Assert.Equal("Angaben zur Person - IPA Daten nicht korrekt!", Text("Label12"))
        Assert.Equal("Achtung keine Belegungsdaten zur PNR gefunden!", Text("lbWarnung"))
        Search("100", "26")
        ' The room book number shown is the one of the occupancy, while the warning reports that
        ' it differs from the end point.
        Assert.Equal("RB-101", Text("lbRaumbuchnr"))
        Assert.Equal("Achtung: Belegungsdaten stimmen nicht mit der Raumbuchnr. Endstelle überein", Text("lbWarnung"))
    End Sub

    <Fact>
    Public Sub ChangingDistributorAndEquGroupUpdatesTheDependentLists()
        Search("100", "23")
        Find(Of ComboBox)(m_Form, "cbVerteilerNr").SelectedValue = "V2"
        Pump()
        ' Selecting distributor V2 reloads its cable and the room book and door sign numbers of
        ' the distributor.
        Assert.Equal({"K10", "RB-201", "T-2.02"}, {"cbVerteilerkabel", "lbRaumbuchVerteiler", "lbTuerschildVerteiler"}.Select(AddressOf Text))
        Find(Of ComboBox)(m_Form, "cbEqu").SelectedValue = "x9y8z"
        Pump()
        ' Selecting EQU group "x9y8z" fills the full EQU, DA and type of that group.
        Assert.Equal({"x9y8z7w6", "20", "SLMA"}, {"cbEquGanz", "lbDA", "lbTyp"}.Select(AddressOf Text))
        Find(Of ComboBox)(m_Form, "cbApparateType").SelectedValue = "OpenStage 60"
        ' The manufacturer is read without Pump after the device type changes.
        Assert.Equal("Unify", Text("lbHersteller"))
    End Sub

    <Fact>
    Public Sub PersonsExtensionLinkSearchesIt()
        Search("100", "", 0, "43")
        ' After a search by personnel number 43, the extension link of the person runs a search
        ' for extension 26.
        Click(Find(Of LinkLabel)(m_Form, "llbklappe"))
        Pump()
        Assert.Equal("26", Text("tbKlappe"))
        Assert.Equal({"10026 - Büro Mustermann - 43 - EM"}, Results())
    End Sub

    <Fact>
    Public Sub SearchChecksItsFields()
        ' Each Answer is queued before the search that raises its messages: one for each of the
        ' first two searches and two for each of the last two, which gives the six messages
        ' expected.
        m_Dialogs.Answer(DialogResult.OK)
        Search("", "23")
        m_Dialogs.Answer(DialogResult.OK)
        Search("100", "")
        m_Dialogs.Answer(DialogResult.OK).Answer(DialogResult.OK)
        ' The apostrophe in "2'3" is rejected as a special character, and the message for the
        ' missing criterion follows it.
        Search("100", "2'3")
        m_Dialogs.Answer(DialogResult.OK).Answer(DialogResult.OK)
        Search("100", "", 1, "Me#")
        Assert.Equal({"Hauptnummer muß ausgefüllt sein!", "Ein Suchkriterium muß ausgefüllt werden!",
                      "Klappe darf keine Sonderzeichen beinhalten!", "Ein Suchkriterium muß ausgefüllt werden!",
                      "Sonderzeichen darf keine Sonderzeichen beinhalten!", "Ein Suchkriterium muß ausgefüllt werden!"}, m_Dialogs.Messages)
        ' None of the four searches produced a result line.
        Assert.Empty(Results())
    End Sub

    <Fact>
    Public Sub SearchResultClassifiesByCriterionAndFirstRow()
        ' rows builds a one-row table with just the PNR and RaumOhnePerson columns that
        ' SearchResult classifies by.
        Dim rows = Function(pnr As Object, room As Object)
                       Dim table As New DataTable
                       table.Columns.Add("PNR", GetType(Integer))
                       table.Columns.Add("RaumOhnePerson", GetType(Boolean))
                       table.Rows.Add(pnr, room)
                       Return table
                   End Function
        ' With the normal criterion, a row with no person but the room flag is a general room,
        ' while a row with a person lists persons.
        Assert.Equal(SuchErgebnis.AllgRaum, New SearchResult(rows(DBNull.Value, True), SuchKriterium.Normal, "24", "100").Result)
        Assert.Equal(SuchErgebnis.Personen, New SearchResult(rows(42, False), SuchKriterium.Normal, "23", "100").Result)
        ' An extension without a person and without the flag is an extension only.
        Dim free As New SearchResult(rows(DBNull.Value, DBNull.Value), SuchKriterium.Normal, "25", "100")
        Assert.Equal(SuchErgebnis.KlappeOnly, free.Result)
        ' SearchResult also writes False into a RaumOhnePerson value that was DBNull.
        Assert.Equal(False, free.Data.Rows(0)("RaumOhnePerson"))
        ' The person criterion lists persons even when the first row has no PNR.
        Assert.Equal(SuchErgebnis.Personen, New SearchResult(rows(DBNull.Value, False), SuchKriterium.Person, "M%", "100").Result)
        ' The extension label criterion lists persons and extensions together.
        Assert.Equal(SuchErgebnis.PersonenKlappen, New SearchResult(rows(42, False), SuchKriterium.Klappenbezchnung, "B%", "100").Result)
        ' A table without any rows classifies as no record.
        Assert.Equal(SuchErgebnis.KeinDatensatz, New SearchResult(New DataTable, SuchKriterium.Normal, "99", "100").Result)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Dialogs.Dispose()
        m_Form.Dispose()
    End Sub
End Class
