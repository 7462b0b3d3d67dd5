Imports TORTERIO.PlugInLib
Imports Xunit

''' <summary>The dialogs, opened the way TelMain (or the host) opens them, read back from the database.</summary>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' The main form for one fact. It is started in the constructor and disposed in Dispose, and
    ''' Search, Open and Results all act on it.
    ''' </summary>
    Private ReadOnly m_Form As Form
    ''' <summary>
    ''' Handlers and answers for the dialogs and message boxes that a click opens. The facts queue
    ''' them before the click, read the texts back from Messages, and leave Errors and Pending to
    ''' Dispose.
    ''' </summary>
    Private ReadOnly m_Dialogs As New Dialogs

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so every fact starts from a reset database and a
    ''' fresh main form with installation 1 chosen in cbAnlagen. The editors then work on that
    ''' installation, whose name reads as Zentrale in the EQU title and in the refusal of extension
    ''' 77.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        m_Form = StartTelMain()
        Find(Of ComboBox)(m_Form, "cbAnlagen").SelectedValue = 1
    End Sub

    ''' <summary>
    ''' Looks up an extension by its number on the main form. For example, once "99" has been
    ''' created, Results reads "10099 - Neu - Neue Klappe".
    ''' </summary>
    Private Sub Search(ByVal klappe As String)
        SearchExtension(m_Form, klappe)
    End Sub

    Private Function Results() As String()
        Return Ui.Results(m_Form)
    End Function

    ''' <summary>
    ''' A LinkLabel goes through the link click helper and any other opener through the control
    ''' click. The handlers and answers for the dialogs it opens must already be queued on
    ''' m_Dialogs, as every fact does before calling this.
    ''' </summary>
    Private Sub Open(ByVal name As String)
        Dim opener As Control = Find(Of Control)(m_Form, name)
        If TypeOf opener Is LinkLabel Then Click(DirectCast(opener, LinkLabel)) Else ClickControl(opener)
        Pump()
    End Sub

    ''' <summary>
    ''' Takes control names and texts in pairs, so values needs an even length: an odd count reads
    ''' past the end and throws, and an empty list sets nothing.
    ''' </summary>
    Private Shared Sub Fill(ByVal form As Form, ByVal ParamArray values As String())
        For i As Integer = 0 To values.Length - 1 Step 2
            Find(Of Control)(form, values(i)).Text = values(i + 1)
        Next
    End Sub

    ''' <summary>
    ''' PerformClick runs the button's Click handler just as a user's click would, including a
    ''' DialogResult that closes a modal form.
    ''' </summary>
    Private Shared Sub Press(ByVal form As Form, ByVal name As String)
        Find(Of Button)(form, name).PerformClick()
    End Sub

    ''' <summary>
    ''' Returns the first column of each row as text, in the query's order. A boolean reads as
    ''' "True" or "False", and no rows give an empty array, which the cable deletion check relies
    ''' on.
    ''' </summary>
    Private Shared Function Column(ByVal sql As String) As String()
        Return Db.Query(sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Returns the index of the first row whose cell text equals value; First throws when no row
    ''' matches, which ends the fact. Indexes shift when rows are added or deleted, so callers look
    ''' a row up again after each change instead of keeping its index.
    ''' </summary>
    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal columnName As String, ByVal value As String) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(columnName).Value.ToString() = value).Index
    End Function

    ''' <summary>
    ''' Creates extension 99 from its search. One OK answers the success message, and the search
    ''' result then lists the new extension.
    ''' </summary>
    <Fact>
    Public Sub NewExtensionIsInsertedAndSearched()
        Search("99")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbKlappenbez", "Neu")
                             Press(f, "cmdAddPers")
                         End Sub).Answer(DialogResult.OK)
        Open("llbNeuanlage")
        Assert.Equal({"Neuanlage der Klappe war erfolgreich"}, m_Dialogs.Messages)
        Assert.Equal({"10099 - Neu - Neue Klappe"}, Results())
    End Sub

    ''' <summary>
    ''' Each press of cmdAddPers hits one refusal, and the queued answers line up with the asserted
    ''' messages. The fourth answer, No, declines creating 99 under the existing label "Empfang".
    ''' Only the first line of each message is compared, because the database errors carry their
    ''' details on further lines.
    ''' </summary>
    <Fact>
    Public Sub NewExtensionRefusals()
        Search("99")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbKlappenbez", "Ne'u")
                             Press(f, "cmdAddPers")
                             Fill(f, "tbKlappenbez", "Neu", "tbKlappe", "x")
                             Press(f, "cmdAddPers")
                             Fill(f, "tbKlappe", "23")
                             Press(f, "cmdAddPers")
                             Fill(f, "tbKlappe", "99", "tbKlappenbez", "Empfang")
                             Press(f, "cmdAddPers")
                             ' Database errors of the insert and of the checks are reported.
                             Db.Execute("ALTER TABLE t_telefon ADD CHECK (klappenbezeichnung <> 'Fehler')")
                             Fill(f, "tbKlappenbez", "Fehler")
                             Press(f, "cmdAddPers")
                             ' With the table renamed, the failure comes from the checks rather
                             ' than the insert, which gives the second error text. Renaming it
                             ' back lets the count below query t_telefon.
                             Db.Execute("ALTER TABLE t_telefon RENAME TO t_telefon_weg")
                             Press(f, "cmdAddPers")
                             Db.Execute("ALTER TABLE t_telefon_weg RENAME TO t_telefon")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.No).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("llbNeuanlage")
        Assert.Equal({"Klappenbezeichnung darf keine Sonderzeichen beinhalten!", "Klappe muß eine Zahl, und größer 0 sein",
                      "Klappe ist schon vorhanden(T_Telefon)", "Klappenbezeichnung ist bereits vorhanden wollen Sie die Klappe trotzdem erstellen",
                      "Die Klappe wurde nicht angelegt!", "Fehler bei der Neuanlage der Klappe!"}, m_Dialogs.Messages.Select(Function(m) m.Split({vbCrLf}, StringSplitOptions.None)(0)))
        ' None of the refusals, including the declined question and both database failures, may
        ' leave a row for extension 99.
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM t_telefon WHERE klappe = '99'"))
    End Sub

    ''' <summary>
    ''' The second handler serves PersonSelector, recognised by lbPersonen and cmdNeu. cmdNeu is
    ''' visible only when the selector was built with ExternalActions.addnewPerson, so
    ''' offersNewPerson shows that the dialog asks for it. Choosing pnr 46 and OK sets its PNRs to
    ''' "46;", and the extension then lists person 46.
    ''' </summary>
    <Fact>
    Public Sub PersonIsPickedAndAssigned()
        Dim offersNewPerson As Boolean
        Search("25")
        m_Dialogs.Dialog(Sub(f)
                             Press(f, "cmdObjManInt")
                             Press(f, "cmdAddPers")
                         End Sub).Dialog(Sub(selector)
                                             offersNewPerson = Find(Of Button)(selector, "cmdNeu").Visible
                                             Find(Of ListBox)(selector, "lbPersonen").SelectedValue = 46
                                             Press(selector, "cmdOK")
                                         End Sub)
        Open("llbPerson")
        Assert.True(offersNewPerson)
        Assert.Equal({"10025 - Lager - 46 - MM"}, Results())
    End Sub

    ''' <summary>
    ''' Answers in order: OK to the missing person, the selector picking pnr 42, Yes to moving, OK
    ''' to the failure caused by the constraint, then Yes and OK to the success. The dialog stays
    ''' open between both attempts, and in the end pnr 42 has only extension 25.
    ''' </summary>
    <Fact>
    Public Sub AssignedPersonIsMovedAfterTheQuestionAndNoPersonIsRefused()
        Search("25")
        m_Dialogs.Dialog(Sub(f)
                             Press(f, "cmdAddPers")
                             Press(f, "cmdObjManInt")
                             ' A database error is reported and the dialog stays.
                             Db.Execute("ALTER TABLE ixtelefonbuch ADD CONSTRAINT gesperrt CHECK (klappe <> '25')")
                             Press(f, "cmdAddPers")
                             ' Dropping the constraint lets the repeated press succeed from the
                             ' same dialog state.
                             Db.Execute("ALTER TABLE ixtelefonbuch DROP CONSTRAINT gesperrt")
                             Press(f, "cmdAddPers")
                         End Sub).Answer(DialogResult.OK).Dialog(Sub(selector)
                                                                     Find(Of ListBox)(selector, "lbPersonen").SelectedValue = 42
                                                                     Press(selector, "cmdOK")
                                                                 End Sub).Answer(DialogResult.Yes).Answer(DialogResult.OK).Answer(DialogResult.Yes).Answer(DialogResult.OK)
        Open("llbPerson")
        Assert.Equal({"Bitte wählen Sie zuerst eine Person aus", "Person ist bereits einer Klappe zugewiesen? Wollen Sie die Alte Zuweisung löschen?", "Zuordnung fehlgeschlagen!",
                      "Person ist bereits einer Klappe zugewiesen? Wollen Sie die Alte Zuweisung löschen?", "Neue Zuordnung gespeichert"}, m_Dialogs.Messages.Select(Function(m) m.Split({vbCrLf}, StringSplitOptions.None)(0)))
        Assert.Equal({"25"}, Column("SELECT klappe FROM ixtelefonbuch WHERE pnr = 42"))
    End Sub

    ''' <summary>
    ''' Extension 77 is not in installation 1 and is refused with that installation's name.
    ''' Extension 24 then takes the person, and its raumohneperson flag reads "False" afterwards.
    ''' </summary>
    <Fact>
    Public Sub PersonMovesToAnotherExtensionOfTheInstallation()
        Search("23")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbKlappe", "77")
                             Press(f, "cmdAddPers")
                             Fill(f, "tbKlappe", "24")
                             Press(f, "cmdAddPers")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("llbPersonAndKlappe")
        Assert.Equal({"Die Klappe(77) ist in dieser Anlage(Zentrale)nicht vorhanden!", "Zuweisung war efolgreich"}, m_Dialogs.Messages)
        Assert.Equal({"24"}, Column("SELECT klappe FROM ixtelefonbuch WHERE pnr = 42"))
        Assert.Equal({"False"}, Column("SELECT raumohneperson FROM t_telefon WHERE klappe = '24'"))
    End Sub

    ''' <summary>
    ''' In the first dialog the installation is added, selected, given an estate, renamed and saved.
    ''' The second dialog deletes it from the middle of the grid and saves another name edited by
    ''' typing.
    ''' </summary>
    <Fact>
    Public Sub InstallationIsAddedRenamedAssignedAndRemoved()
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbanlagename", "Neue Anlage")
                             Press(f, "cmdAddAnlagen")
                             Dim grid = Find(Of DataGridView)(f, "dgAnlagen")
                             ' Selecting the new row ties the estate grid to it, so the tick on
                             ' 000014-002 is saved for this installation under its new name.
                             grid.Rows(RowOf(grid, "colAnlageName", "Neue Anlage")).Selected = True
                             Dim estates = Find(Of DataGridView)(f, "dgLiegenschaft")
                             estates.Rows(RowOf(estates, "DataGridViewTextBoxColumn3", "000014-002")).Cells("colCkbox").Value = True
                             SetCell(grid, RowOf(grid, "colAnlageName", "Neue Anlage"), "colAnlageName", "Nebenstelle Ost")
                             Press(f, "cmdSave")
                             Press(f, "cmdExit")
                         End Sub).Answer(DialogResult.OK)
        Open("pbAnlageEdit")
        Assert.Equal({"Speicherung erfolgreich"}, m_Dialogs.Messages)
        ' Estate ids are stored quoted, here "'000014-002'".
        Assert.Equal({"'000014-002'"}, Column("SELECT anlagenliegids FROM t_tel_anlagen WHERE anlagename = 'Nebenstelle Ost'"))
        Dim anlagen = Find(Of ComboBox)(m_Form, "cbAnlagen")
        ' cbAnlagen on the main form is refilled after the dialog, so the renamed installation is
        ' offered there.
        Assert.Contains("Nebenstelle Ost", anlagen.Items.Cast(Of Object)().Select(Function(i) anlagen.GetItemText(i)))

        Dim remaining As String() = Nothing
        Dim shown As String = Nothing
        m_Dialogs.Dialog(Sub(f)
                             Dim grid = Find(Of DataGridView)(f, "dgAnlagen")
                             ' The middle row, made current by the user's click on its delete button.
                             Dim middle As Integer = RowOf(grid, "colAnlageName", "Nebenstelle Ost")
                             ' The renamed row sits between the other two. Deleting a middle row
                             ' is the case where the grid's selection has to land on data that
                             ' moved up.
                             Assert.Equal(1, middle)
                             grid.CurrentCell = grid.Rows(middle).Cells("colDelAnlage")
                             ClickCell(grid, middle, "colDelAnlage")
                             ' Captured straight after the deletion and before any save, to show
                             ' that the grid itself dropped the row.
                             remaining = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("colAnlageName").Value.ToString()).ToArray()
                             ' The label and the ticked estates must belong to the row now
                             ' selected, giving "Zentrale: 000014-001", and not to the deleted
                             ' installation.
                             shown = Find(Of Label)(f, "lbAnlagename").Text & ": " & String.Join(",", Find(Of DataGridView)(f, "dgLiegenschaft").Rows.Cast(Of DataGridViewRow)() _
                                 .Where(Function(r) CBool(r.Cells("colCkbox").Value)).Select(Function(r) r.Cells("DataGridViewTextBoxColumn3").Value))
                             ' Another name edited after the removal, as the user types it.
                             grid.CurrentCell = grid.Rows(RowOf(grid, "colAnlageName", "Zentrale")).Cells("colAnlageName")
                             grid.BeginEdit(True)
                             grid.EditingControl.Text = "Zentrale Nord"
                             ' Moving the current cell to another row commits the typed "Zentrale
                             ' Nord" to its data row before the save.
                             grid.CurrentCell = grid.Rows(RowOf(grid, "colAnlageName", "Außenstelle")).Cells("colAnlageName")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.Yes).Answer(DialogResult.OK)
        Open("pbAnlageEdit")
        ' Messages accumulates over both dialogs, so the first dialog's "Speicherung erfolgreich"
        ' is skipped.
        Assert.Equal({"Wollen Sie die Anlage wirklich löschen?", "Speicherung erfolgreich"}, m_Dialogs.Messages.Skip(1))
        Assert.Equal({"Außenstelle", "Zentrale"}, remaining)
        Assert.Equal("Zentrale: 000014-001", shown)
        Assert.Equal({"Außenstelle", "Zentrale Nord"}, Column("SELECT anlagename FROM t_tel_anlagen ORDER BY 1"))
    End Sub

    ''' <summary>
    ''' Five refusals: an empty name, the special character of "Ost#", and "zentrale" against the
    ''' existing "Zentrale", so names compare without case. Deleting Zentrale is refused while
    ''' extensions use it, and the question for Außenstelle gets No, so both installations stay.
    ''' </summary>
    <Fact>
    Public Sub InstallationRefusals()
        m_Dialogs.Dialog(Sub(f)
                             Press(f, "cmdAddAnlagen")
                             Fill(f, "tbanlagename", "Ost#")
                             Press(f, "cmdAddAnlagen")
                             Fill(f, "tbanlagename", "zentrale")
                             Press(f, "cmdAddAnlagen")
                             Dim grid = Find(Of DataGridView)(f, "dgAnlagen")
                             ClickCell(grid, RowOf(grid, "colAnlageName", "Zentrale"), "colDelAnlage")
                             ClickCell(grid, RowOf(grid, "colAnlageName", "Außenstelle"), "colDelAnlage")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.No)
        Open("pbAnlageEdit")
        Assert.Equal({"Anlagename muß ausgefüllt sein", "Anlagename darf keine Sonderzeichen beinhalten!", "Anlagename ist bereits vorhanden",
                      "Der Anlage sind noch Klappen(t_telefon) zugeordnet!", "Wollen Sie die Anlage wirklich löschen?"}, m_Dialogs.Messages)
        Assert.Equal(2L, Db.Scalar("SELECT count(*) FROM t_tel_anlagen"))
    End Sub

    ''' <summary>
    ''' The editor lists installation 1's three EQUs. Adding b1b2b3b4, deleting x9y8z7w6 after Yes
    ''' and editing a1b2c3d4's remark leaves 3 - 1 + 1 = 3 rows.
    ''' </summary>
    <Fact>
    Public Sub EqusOfTheInstallationAreListedAddedChangedAndDeleted()
        Dim title As String = Nothing
        Dim listed As Integer
        m_Dialogs.Dialog(Sub(f)
                             title = Find(Of Label)(f, "Label10").Text
                             Dim grid = Find(Of DataGridView)(f, "dgEqu")
                             listed = grid.Rows.Count
                             Fill(f, "tbEqu", "b1b2b3b4", "tbDa", "30", "tbTyp", "TLA")
                             Press(f, "cmdAddEqu")
                             ClickCell(grid, RowOf(grid, "colEqu", "x9y8z7w6"), "colDelEqu")
                             SetCell(grid, RowOf(grid, "colEqu", "a1b2c3d4"), "colAd", "defekt")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.Yes).Answer(DialogResult.OK)
        Open("pbEquEdit")
        Assert.Equal("EQU bearbeiten - Zentrale", title)
        Assert.Equal(3, listed)
        Assert.Equal({"Speicherung erfolgreich", "Wollen Sie die EQU (x9y8z7w6) wirklich löschen?", "Liste der EQUs wurde aktualisiert."}, m_Dialogs.Messages)
        ' The trailing space of b1b2b3b4 shows its an_ad is stored as empty text, because
        ' PostgreSQL's || with a NULL operand would give NULL.
        Assert.Equal({"a1b2c3d4 12 TLA defekt", "a1b2c3d5 13 TLA defekt", "b1b2b3b4 30 TLA "},
                     Column("SELECT an_equ || ' ' || an_da || ' ' || an_type || ' ' || an_ad FROM t_telefon_anlage WHERE anlageid = 1 ORDER BY an_equ"))
    End Sub

    ''' <summary>
    ''' "A1B2C3D4" clashes with the stored a1b2c3d4, so the EQU duplicate check ignores case. The
    ''' empty DA and the "#" are refused next, and no row is added.
    ''' </summary>
    <Fact>
    Public Sub EquRefusals()
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbEqu", "A1B2C3D4", "tbDa", "1", "tbTyp", "T")
                             Press(f, "cmdAddEqu")
                             Fill(f, "tbEqu", "neu", "tbDa", "")
                             Press(f, "cmdAddEqu")
                             Fill(f, "tbEqu", "n#u", "tbDa", "1")
                             Press(f, "cmdAddEqu")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbEquEdit")
        Assert.Equal({"Eintrag(EQU) schon vorhanden", "EQU, DA und Typ müssen ausgefüllt sein!", "EQU darf keine Sonderzeichen beinhalten!"}, m_Dialogs.Messages)
        Assert.Equal(3L, Db.Scalar("SELECT count(*) FROM t_telefon_anlage"))
    End Sub

    ''' <summary>
    ''' After searching 23 only that extension's entry is listed. A new entry K30 is added, and K1's
    ''' panel is changed in the data table; a second dialog then deletes K1 after Yes.
    ''' </summary>
    <Fact>
    Public Sub CablesAreFilteredAddedChangedAndDeleted()
        Dim listed As String() = Nothing
        Search("23")
        m_Dialogs.Dialog(Sub(f)
                             Dim grid = Find(Of DataGridView)(f, "dgKabel")
                             listed = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("/", {"colVerteilerNr", "colVerteilerKabel", "colKlappe"}.Select(Function(c) r.Cells(c).Value.ToString()))).ToArray()
                             Fill(f, "tbVerteilerNr", "V3", "tbKabel", "K30", "tbPanell", "P3", "tbInsertTyp", "TYP3", "tbInsert", "1", "tbRbnr", "RB-300", "tbRbnrVert", "RB-301")
                             Press(f, "cmdAddKabel")
                             ' Writes to the bound DataTable directly rather than through a cell,
                             ' so the save must also pick up a row changed without grid editing.
                             DirectCast(grid.DataSource, DataTable).Rows(0)("vert_panell") = "P9"
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbKabelEdit")
        Assert.Equal({"V1/K1/23"}, listed)
        Assert.Equal({"Speicherung erfolgreich", "Liste der Kabel wurde aktualliesiert"}, m_Dialogs.Messages)
        ' The added entry gets anlageid 1, the installation chosen on the main form.
        Assert.Equal({"1 P3 RB-300 RB-301"}, Column("SELECT anlageid || ' ' || vert_panell || ' ' || vert_rbnr || ' ' || vert_rbnrverteiler FROM t_umnt_verteiler WHERE vert_kabel = 'K30'"))
        Assert.Equal({"P9"}, Column("SELECT vert_panell FROM t_umnt_verteiler WHERE vert_kabel = 'K1'"))

        m_Dialogs.Dialog(Sub(f)
                             Dim grid = Find(Of DataGridView)(f, "dgKabel")
                             ' Row 0 is K1, the entry of extension 23, which the check below finds
                             ' gone.
                             ClickCell(grid, 0, "colDelKabel")
                         End Sub).Answer(DialogResult.Yes)
        Open("pbKabelEdit")
        Assert.Empty(Column("SELECT id FROM t_umnt_verteiler WHERE vert_kabel = 'K1'"))
    End Sub

    ''' <summary>
    ''' After K30 is added under V1 and saved, the main form's cable list offers it, while extension
    ''' 24 still shows its cable K2 and its room book number RB-101.
    ''' </summary>
    <Fact>
    Public Sub AddedCableIsOfferedAfterSaveAndTheExtensionKeepsItsCable()
        Search("24")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbVerteilerNr", "V1", "tbKabel", "K30", "tbPanell", "P3", "tbInsertTyp", "TYP3", "tbInsert", "1", "tbRbnr", "RB-300", "tbRbnrVert", "RB-301")
                             Press(f, "cmdAddKabel")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbKabelEdit")
        Dim combo = Find(Of ComboBox)(m_Form, "cbVerteilerkabel")
        Assert.Equal({"K1", "K2", "K3", "K30"}, combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)))
        Assert.Equal("K2", combo.Text)
        Assert.Equal("RB-101", Find(Of Label)(m_Form, "lbRaumbuchEnd").Text)
    End Sub

    ''' <summary>
    ''' Saving the cable editor unchanged must not clear extension 26's distributor, cable, insert
    ''' and type on the main form. The main form's save then writes those same values back.
    ''' </summary>
    <Fact>
    Public Sub ExtensionKeepsItsDistributorAndCableAfterTheCableEditor()
        Search("26")
        m_Dialogs.Dialog(Sub(f) Press(f, "cmdSave")).Answer(DialogResult.OK)
        Open("pbKabelEdit")
        Assert.Equal({"V2", "K10", "1", "TYP1", "RB-200"}, {"cbVerteilerNr", "cbVerteilerkabel", "cbInsert", "cbInsertType", "lbRaumbuchEnd"}.Select(Function(n) Find(Of Control)(m_Form, n).Text))
        ' The main form's own save shows a message too, so its answer is queued before the press.
        m_Dialogs.Answer(DialogResult.OK)
        Press(m_Form, "cmdSave")
        Assert.Equal("V2 K10 1 TYP1", Db.Scalar("SELECT verteilernr || ' ' || verteilerkabel1 || ' ' || tinsert || ' ' || inserttyp FROM t_telefon WHERE klappe = '26'"))
    End Sub

    ''' <summary>
    ''' The refusals are: a missing room book number, an existing V1/K1 entry, a quote in the cable
    ''' name, and deleting the entry while extensions use its distributor. The entry count stays 4.
    ''' </summary>
    <Fact>
    Public Sub CableRefusals()
        ' An entry whose distributor an extension names as its main cable is in use.
        Db.Execute("UPDATE t_telefon SET hauptkabel = 'V1' WHERE klappe = '24'")
        Search("23")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbVerteilerNr", "V1", "tbKabel", "K1", "tbPanell", "P1", "tbInsertTyp", "TYP1", "tbInsert", "1", "tbRbnr", "RB-100")
                             Press(f, "cmdAddKabel")
                             Fill(f, "tbRbnrVert", "RB-102")
                             Press(f, "cmdAddKabel")
                             Fill(f, "tbKabel", "K'1")
                             Press(f, "cmdAddKabel")
                             ClickCell(Find(Of DataGridView)(f, "dgKabel"), 0, "colDelKabel")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbKabelEdit")
        Assert.Equal({"Zum Anlegen müssen alle Felder ausgefüllt werden", "Eintrag schon vorhanden", "Kabel darf keine Sonderzeichen beinhalten!", "Es sind noch Klappen zugeordnet!"}, m_Dialogs.Messages)
        Assert.Equal(4L, Db.Scalar("SELECT count(*) FROM t_umnt_verteiler"))
    End Sub

    ''' <summary>
    ''' The type is added and saved, then deleted after Yes. A save with an empty maker fails with
    ''' two messages, and the grid edits survive into the second save.
    ''' </summary>
    <Fact>
    Public Sub HandsetTypesAreAddedChangedAndDeleted()
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbTyp", "OpenScape", "tbHersteller", "Atos")
                             Press(f, "cmdAddApparat")
                             Dim grid = Find(Of DataGridView)(f, "dgApparate")
                             ClickCell(grid, RowOf(grid, "colATypID", "OpenScape"), "colDelApparat")
                             ' A renamed type stays renamed when another row first fails and is then mended.
                             SetCell(grid, RowOf(grid, "colATypID", "OpenStage 60"), "colATyp", "OpenStage 61")
                             SetCell(grid, RowOf(grid, "colATypID", "OpenStage 40"), "colAHersteller", "")
                             Press(f, "cmdSave")
                             ' After the failed save the edits are still in the grid: the renamed
                             ' row is now found as "OpenStage 61".
                             SetCell(grid, RowOf(grid, "colATypID", "OpenStage 40"), "colAHersteller", "Unify")
                             SetCell(grid, RowOf(grid, "colATypID", "OpenStage 61"), "colAHersteller", "Siemens")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.Yes).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbApparateEdit")
        Assert.Equal({"Speicherung erfolgreich", "Wollen Sie den Apparat wirklich löschen?", "Typ/Hersteller muß ausgefüllt werden", "Ein Fehler ist beim Speichern aufgetreten!", "Liste der Apparate wurde aktuallisiert."}, m_Dialogs.Messages)
        Assert.Equal({"OpenStage 40 Unify", "OpenStage 61 Siemens"}, Column("SELECT apparatetyp || ' ' || apparatehersteller FROM t_telefon_apparate ORDER BY 1"))
    End Sub

    ''' <summary>
    ''' After saving, the main form's type list offers the new type, while extension 23 keeps its
    ''' "OpenStage 40".
    ''' </summary>
    <Fact>
    Public Sub AddedHandsetTypeIsOfferedAfterOkAndTheExtensionKeepsItsType()
        Search("23")
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbTyp", "Gigaset C430", "tbHersteller", "Gigaset AG")
                             Press(f, "cmdAddApparat")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbApparateEdit")
        Dim combo = Find(Of ComboBox)(m_Form, "cbApparateType")
        Assert.Contains("Gigaset C430", combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)))
        Assert.Equal("OpenStage 40", combo.Text)
    End Sub

    ''' <summary>
    ''' Setting ActiveControl moves the focus off the grid, so the grid validates.
    ''' TORTERIO_DataGridView.OnValidating then ends the pending row edit in its data source; moving
    ''' to another cell of the same row alone leaves "Siemens" uncommitted.
    ''' </summary>
    <Fact>
    Public Sub EditOfTheCurrentGridRowIsSavedWhenTheFocusMovesToSave()
        m_Dialogs.Dialog(Sub(f)
                             Dim grid = Find(Of DataGridView)(f, "dgApparate")
                             f.ActiveControl = grid
                             grid.CurrentCell = grid.Rows(0).Cells("colAHersteller")
                             grid.BeginEdit(True)
                             grid.EditingControl.Text = "Siemens"
                             ' Tab, then the click on Speichern moves the focus to the button.
                             grid.CurrentCell = grid.Rows(0).Cells("colATypID")
                             f.ActiveControl = Find(Of Button)(f, "cmdSave")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK)
        Open("pbApparateEdit")
        Assert.Equal({"OpenStage 40 Siemens", "OpenStage 60 Unify"}, Column("SELECT apparatetyp || ' ' || apparatehersteller FROM t_telefon_apparate ORDER BY 1"))
    End Sub

    ''' <summary>
    ''' Six refusals, one answer each. The maker is missing, "A'B" has a quote, "openstage 40"
    ''' clashes with "OpenStage 40" regardless of case, and that type is still in use. Renaming 60
    ''' to 40 gives a duplicate and a save error, and both types stay.
    ''' </summary>
    <Fact>
    Public Sub HandsetTypeRefusals()
        m_Dialogs.Dialog(Sub(f)
                             Fill(f, "tbTyp", "Neu")
                             Press(f, "cmdAddApparat")
                             Fill(f, "tbHersteller", "A'B")
                             Press(f, "cmdAddApparat")
                             Fill(f, "tbTyp", "openstage 40", "tbHersteller", "X")
                             Press(f, "cmdAddApparat")
                             Dim grid = Find(Of DataGridView)(f, "dgApparate")
                             ' A click on a plain cell raises no message; it only makes that row
                             ' current before its delete button is clicked.
                             ClickCell(grid, RowOf(grid, "colATypID", "OpenStage 40"), "colAHersteller")
                             ClickCell(grid, RowOf(grid, "colATypID", "OpenStage 40"), "colDelApparat")
                             SetCell(grid, RowOf(grid, "colATypID", "OpenStage 60"), "colATyp", "OpenStage 40")
                             Press(f, "cmdSave")
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Open("pbApparateEdit")
        Assert.Equal({"Felder müssen ausgefüllt sein!", "Hersteller darf keine Sonderzeichen beinhalten!", "Eintrag(Typ) schon vorhanden", "Der Apparat ist noch einer Klappe zugeordnet!",
                      "Eintrag(Typ) schon vorhanden", "Ein Fehler ist beim Speichern aufgetreten!"}, m_Dialogs.Messages)
        Assert.Equal(2L, Db.Scalar("SELECT count(*) FROM t_telefon_apparate"))
    End Sub

    <Fact>
    Public Sub FreeLinePathFindsFreeCablesAndSavesTheGrid()
        Dim cables As String() = Nothing
        Dim found As Integer
        Dim reverted As String = Nothing
        ' Another installation's entry with the same keys keeps its remark.
        Db.Execute("INSERT INTO t_umnt_verteiler (anlageid, lieg_id, vert_verteilernr, vert_kabel, vert_rbnrverteiler, bemerkung) VALUES (2, '000014-002', 'V1', 'K3', 'RB-102', 'Süd')")
        m_Dialogs.Dialog(Sub(f)
                             ' Cancel before any search changes nothing.
                             Press(f, "cmdAbbruch")
                             Find(Of ComboBox)(f, "cbVertnr").SelectedValue = "V1"
                             Dim combo = Find(Of ComboBox)(f, "cbVertkabel")
                             ' After distributor V1 is chosen, only the placeholder and K3 are
                             ' offered, so only free cables are listed.
                             cables = combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)).ToArray()
                             combo.SelectedValue = "K3"
                             Press(f, "cmdSuche")
                             Dim grid = Find(Of DataGridView)(f, "dgKabel")
                             found = grid.Rows.Count
                             SetCell(grid, 0, "colBemerkung", "weg")
                             ' Cancel after a search reverts the unsaved remark, which reads back
                             ' as empty.
                             Press(f, "cmdAbbruch")
                             reverted = grid.Rows(0).Cells("colBemerkung").Value.ToString()
                             SetCell(grid, 0, "colBemerkung", "frei")
                             SetCell(grid, 0, "colpaar1", "11")
                             SetCell(grid, 0, "colKlappe", "40")
                             SetCell(grid, 0, "colHauptnummer", "100")
                             Press(f, "cmdSave")
                             ' Help reaches PlugInManager.ShowHelp, which stores the topic in the
                             ' shared LastHelpTopic checked below.
                             Press(f, "cmdHelp")
                         End Sub).Answer(DialogResult.OK)
        Open("llbFreierLeitungsweg")
        Assert.Equal({"Bitte wählen...", "K3"}, cables)
        Assert.Equal(1, found)
        Assert.Equal("", reverted)
        Assert.Equal({"Speicherung erfolgreich."}, m_Dialogs.Messages)
        ' Ordered by anlageid: installation 1's entry took "frei" while installation 2's entry
        ' with the same distributor, cable and room book number kept "Süd". So the save does not
        ' match rows by those keys alone.
        Assert.Equal({"frei", "Süd"}, Column("SELECT bemerkung FROM t_umnt_verteiler WHERE vert_kabel = 'K3' ORDER BY anlageid"))
        ' Saving the grid also fills pair, extension and main number on the t_telefon row using
        ' cable K3.
        Assert.Equal({"11 40 100 TYP2"}, Column("SELECT paar1 || ' ' || klappe || ' ' || hauptnummer || ' ' || inserttyp FROM t_telefon WHERE verteilerkabel1 = 'K3'"))
        Assert.EndsWith("#TelFrLtgweg", PlugInManager.LastHelpTopic)
    End Sub

    <Fact>
    Public Sub FreeLinePathFilters()
        Dim found As New List(Of String)
        m_Dialogs.Dialog(Sub(f)
                             Dim grid = Find(Of DataGridView)(f, "dgKabel")
                             ' Clears all six filter boxes before filling, so each search uses
                             ' only its own values. Filled boxes combine, and "*" matches any
                             ' rest, as "RB-10*" finds three cables.
                             Dim search = Sub(values As String())
                                              Fill(f, "tbraumbnr", "", "tbTuerschildnr", "", "tbBemerkung", "", "tbKlappe", "", "tbHauptnummer", "", "tbPaar1", "")
                                              Fill(f, values)
                                              Press(f, "cmdSuche")
                                              found.Add(String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("colVertKabel").Value)))
                                          End Sub
                             ' With no filter and chkAlleAnzeigen unchecked only the free K3 is
                             ' found. The box then stays checked for every later search.
                             search({})
                             Find(Of CheckBox)(f, "chkAlleAnzeigen").Checked = True
                             search({"tbraumbnr", "RB-10*"})
                             search({"tbTuerschildnr", "T-1.02"})
                             search({"tbBemerkung", "Bemerk*"})
                             search({"tbKlappe", "2*", "tbHauptnummer", "10*"})
                             search({"tbPaar1", "5"})
                         End Sub)
        Open("llbFreierLeitungsweg")
        Assert.Equal({"K3", "K1,K2,K3", "K2", "K1", "K1,K2,K10", "K1"}, found)
    End Sub

    <Fact>
    Public Sub LookupValuesAreAddedChangedAndDeleted()
        ' Rows of another lookup type keep their own labels.
        Db.Execute("INSERT INTO wi_lookup VALUES ('Schloss', 'Z1', 'Schloss 1'), ('Schloss', 'S1', 'Schloss S1')")
        ' The lookup editor for type "Zylinder" is opened directly and not modally, so answers are
        ' queued before each press rather than before an Open.
        Using form As Form = TorterioHost.Program.CreateLookupForm("Zylinder")
            form.Show()
            Pump()
            Fill(form, "tbLookupShort", "Z3", "tbLookupLong", "Zylinder 3")
            ' Two answers: one for the success of Z3 and one for the duplicate Z1.
            m_Dialogs.Answer(DialogResult.OK).Answer(DialogResult.OK)
            Press(form, "cmdAddLookup")
            Fill(form, "tbLookupShort", "Z1", "tbLookupLong", "Zylinder 1")
            Press(form, "cmdAddLookup")
            ' S1 exists only under type Schloss, so it is added for Zylinder; duplicates are
            ' checked within a type.
            m_Dialogs.Answer(DialogResult.OK)
            Fill(form, "tbLookupShort", "S1", "tbLookupLong", "Schloss S1")
            Press(form, "cmdAddLookup")
            Dim grid = Find(Of DataGridView)(form, "dgLookup")
            SetCell(grid, RowOf(grid, "colWiShort", "Z1"), "colWiShort", "Z8")
            SetCell(grid, RowOf(grid, "colWiShort", "Z8"), "colWiLong", "Zylinder acht")
            ' Saving raises no message in this form, as the asserted list shows.
            Press(form, "cmdSave")
            SetCell(grid, RowOf(grid, "colWiShort", "Z8"), "colWiShort", "Z9")
            ' The second rename must find the row under "Z8", its key after the first save, and
            ' leaves it as Z9.
            Press(form, "cmdSave")
            ' An unsaved edit of the label does not change which row is deleted.
            SetCell(grid, RowOf(grid, "colWiShort", "Z2"), "colWiShort", "Z5")
            m_Dialogs.Answer(DialogResult.Yes)
            ' The row is deleted by its stored key Z2 despite the unsaved "Z5", so neither
            ' remains.
            ClickCell(grid, RowOf(grid, "colWiShort", "Z5"), "colDelLookup")
            Press(form, "cmdExit")
            Pump()
            Assert.False(form.Visible)
        End Using
        Assert.Equal({"Speicherung erfolgreich", "Eintrag schon vorhanden", "Speicherung erfolgreich", "Wollen Sie den Lookupwert wirklich löschen?"}, m_Dialogs.Messages)
        ' Schloss Z1 keeps "Schloss 1", so renaming Zylinder's Z1 touched only its own type.
        Assert.Equal({"Schloss S1 Schloss S1", "Schloss Z1 Schloss 1", "Zylinder S1 Schloss S1", "Zylinder Z3 Zylinder 3", "Zylinder Z9 Zylinder acht"},
                     Column("SELECT type || ' ' || short || ' ' || long FROM wi_lookup ORDER BY type, short"))
    End Sub

    ''' <summary>
    ''' Runs after every fact, even a failed one. The fact passes only if m_Dialogs reports no
    ''' Errors and zero Pending once the forms are disposed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Pump()
        m_Dialogs.Dispose()
        m_Form.Dispose()
        Assert.Empty(m_Dialogs.Errors)
        Assert.Equal(0, m_Dialogs.Pending)
    End Sub
End Class
