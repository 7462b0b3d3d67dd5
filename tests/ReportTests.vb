Imports GarlaRen
Imports Xunit

''' <summary>The report window as TelMain opens it, its reports in the viewer and the overview in Excel.</summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly m_Form As Form
    ''' <summary>
    ''' A new Dialogs is made for each test; Dispose checks its Errors and Pending after the test.
    ''' </summary>
    Private ReadOnly m_Dialogs As New Dialogs

    Public Sub New()
        Db.Reset()
        m_Form = StartTelMain()
        ' Installation 1 is selected up front because the extensions, persons and rooms that the
        ' reports expect are filed under it.
        Find(Of ComboBox)(m_Form, "cbAnlagen").SelectedValue = 1
    End Sub

    Private Function OpenReports() As ReportUebersicht
        Find(Of Button)(m_Form, "cmdReport").PerformClick()
        ' The report window is not returned by the click, so OpenForm fetches the ReportUebersicht
        ' that cmdReport opened.
        Return OpenForm(Of ReportUebersicht)()
    End Function

    ''' <summary>Selects a report, shows it and returns what the viewer shows.</summary>
    Private Shared Function Show(ByVal window As Form, ByVal report As String, ByVal ParamArray filter As String()) As String
        ' Reports are chosen by their resource name as the value, such as
        ' "GarlaRen.Klappenvergleich.rdlc", while the list displays names such as
        ' "Klappenvergleich".
        Find(Of ComboBox)(window, "cmbReports").SelectedValue = report
        ' filter holds pairs of a text box name and its text, so ("tbTuerschildnummer", "T-1.01")
        ' fills one box; an odd count throws at filter(i + 1).
        For i As Integer = 0 To filter.Length - 1 Step 2
            Find(Of TextBox)(window, filter(i)).Text = filter(i + 1)
        Next
        Find(Of Button)(window, "cmdShow").PerformClick()
        ' The viewer's text is read only after Pump, so the asserts see what the click produced.
        Pump()
        Return Find(Of TextBox)(window, "txtReport").Text
    End Function

    <Fact>
    Public Sub ReportWindowOffersFourReportsAndRoomFiltersOnlyForTheRoomComparison()
        Using window As ReportUebersicht = OpenReports()
            Dim reports = Find(Of ComboBox)(window, "cmbReports")
            ' Both the order and the display text of the four reports are checked, through
            ' GetItemText.
            Assert.Equal({"Klappenvergleich", "Raumdatenvergleich", "Datenblatt ausdrucken", "Anlagenübersicht"}, reports.Items.Cast(Of Object)().Select(Function(i) reports.GetItemText(i)))
            reports.SelectedValue = "GarlaRen.Raumdatenvergleich.rdlc"
            ' The door sign box follows the selection: it is visible for the room comparison and
            ' hidden again for the extension comparison.
            Assert.True(Find(Of TextBox)(window, "tbTuerschildnummer").Visible)
            reports.SelectedValue = "GarlaRen.Klappenvergleich.rdlc"
            Assert.False(Find(Of TextBox)(window, "tbTuerschildnummer").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExtensionComparisonListsPersonsWhoseDirectoryExtensionDiffers()
        Using window As ReportUebersicht = OpenReports()
            Dim text As String = Show(window, "GarlaRen.Klappenvergleich.rdlc")
            Assert.Contains("Bericht: GarlaRen.Klappenvergleich.rdlc", text)
            Assert.Contains("LogoLeft = file://Reports/Logos\LogoLeft.png", text)
            ' The viewer writes each table as a line with its row count, a line of column names,
            ' and then rows joined by " | ".
            Assert.Contains("Klappenvergleich_DataTable1: 1 Zeilen" & vbCrLf & "klappe1 | pnr1 | pnr2 | klappe2 | vorname | nachname" & vbCrLf & "26 | 43 | 43 | 99 | Erika | Mustermann", text)
        End Using
    End Sub

    <Fact>
    Public Sub RoomComparisonFiltersByDoorSignRoomBookNumberOrDistributor()
        Using window As ReportUebersicht = OpenReports()
            ' rows skips the lines up to the table header, then that header and the column line,
            ' and keeps fields 2 and 6 of each row, so a row holding K1 and 23 in those fields
            ' becomes "K1/23".
            Dim rows = Function(text As String) text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).SkipWhile(Function(l) Not l.StartsWith("Raumdatenvergleich_DataTable1")).Skip(2).Select(Function(l) l.Split("|"c)(2).Trim() & "/" & l.Split("|"c)(6).Trim()).ToArray()
            Assert.Equal({"K1/23"}, rows(Show(window, "GarlaRen.Raumdatenvergleich.rdlc", "tbTuerschildnummer", "T-1.01")))
            ' The text boxes keep their text between calls, so each Show first empties the filter
            ' set by the call before it.
            Assert.Equal({"K2/24"}, rows(Show(window, "GarlaRen.Raumdatenvergleich.rdlc", "tbTuerschildnummer", "", "tbRaumbuchnummer", "RB-101")))
            Assert.Equal({"K10/26"}, rows(Show(window, "GarlaRen.Raumdatenvergleich.rdlc", "tbRaumbuchnummer", "", "tbTuerschildnrVerteiler", "T-2.02")))
            ' Two OK answers are queued in order: one for the missing-filter message and one for
            ' the load error that follows it.
            m_Dialogs.Answer(DialogResult.OK).Answer(DialogResult.OK)
            ' Emptying the distributor box leaves all three room filters empty, which the window
            ' refuses.
            Dim refused As String = Show(window, "GarlaRen.Raumdatenvergleich.rdlc", "tbTuerschildnrVerteiler", "")
            Assert.Equal("Türschildnummer, Raumbuchnummer oder Türschildnummer Verteiler müssen ausgefüllt sein!", m_Dialogs.Messages(0))
            Assert.StartsWith("Fehler beim Laden des Berichts!", m_Dialogs.Messages(1))
            Assert.DoesNotContain("Raumdatenvergleich_DataTable1", refused)
        End Using
    End Sub

    <Fact>
    Public Sub DataSheetShowsTheSelectedExtensionAndItsPerson()
        ' Extension 23 is searched first so that cmdPrintDb opens the data sheet filled from it.
        SearchExtension(m_Form, "23")
        Find(Of Button)(m_Form, "cmdPrintDb").PerformClick()
        Using window As ReportUebersicht = OpenForm(Of ReportUebersicht)()
            Dim text As String = Find(Of TextBox)(window, "txtReport").Text
            For Each shown As String In {"hauptanschlussnummer = 100", "klappennummer = 23", "equ = a1b2c3d4", "da = 12", "typ = TLA", "Paar1 = 5", "verteilernummer = V1",
                                         "Verteilerkabel1 = K1", "apparatehersteller = Unify", "raumbuchnummerendstelle = RB-100", "türschildnummerverteiler = T-1.03",
                                         "pnr = 42", "vorname = Hans", "nachname = Meier", "abteilung = IT", "handynummer = 0170-1", "BelegRkvID = 000014-001-106-0001"}
                ' Each "name = value" must be followed by a line break, so a longer value that
                ' only starts with the expected one does not pass.
                Assert.Contains(shown & vbCrLf, text)
            Next
        End Using
        ' From the report window the sheet is empty.
        Using window As ReportUebersicht = OpenReports()
            Dim text As String = Show(window, "GarlaRen.Datenblatt.rdlc")
            Assert.Contains("Bericht: GarlaRen.Datenblatt.rdlc" & vbCrLf, text)
            ' Opened from the report window instead, the sheet has no extension, and "equ = " is
            ' followed directly by the line break.
            Assert.Contains("equ = " & vbCrLf, text)
        End Using
    End Sub

    <Fact>
    Public Sub FreeLinePathReportShowsTheRowsOfTheLastSearch()
        Dim text As String = Nothing
        ' The dialog callback gets the free line path form as f, runs the search and the report
        ' from inside it, and hands the viewer text out through the captured variable.
        m_Dialogs.Dialog(Sub(f)
                             Find(Of CheckBox)(f, "chkAlleAnzeigen").Checked = True
                             Find(Of TextBox)(f, "tbraumbnr").Text = "RB-101"
                             Find(Of Button)(f, "cmdSuche").PerformClick()
                             Find(Of Button)(f, "cmdBericht").PerformClick()
                             Using window As ReportUebersicht = OpenForm(Of ReportUebersicht)()
                                 text = Show(window, "GarlaRen.FreierLeitungsweg.rdlc")
                             End Using
                         End Sub)
        Click(Find(Of LinkLabel)(m_Form, "llbFreierLeitungsweg"))
        Assert.Contains("FreierLeitungsweg_DataTable1: 1 Zeilen" & vbCrLf, text)
        ' An empty column shows as two spaces between its pipes.
        Assert.Contains("RB-102 | V1 | K2 |  | TYP1 | RB-101 | T-1.02 |  | 100 | 24", text)
    End Sub

    <Fact>
    Public Sub InstallationOverviewIsWrittenToExcel()
        Using window As ReportUebersicht = OpenReports()
            ' One OK answer is queued for the completion message, and it is the only message
            ' expected.
            m_Dialogs.Answer(DialogResult.OK)
            Show(window, "GarlaRen.Anlagenuebersicht.rdlx")
            Assert.Equal({"Bericht fertig erstellt"}, m_Dialogs.Messages)
        End Using
        ' The Excel window is found by its name among the application's open forms; First throws
        ' if none is open.
        Using excel As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.Name = "Excel")
            Assert.Equal("Excel - Anlagenübersicht", excel.Text)
            Dim grid = Find(Of DataGridView)(excel, "dgCells")
            ' Each grid row is joined with "|", and empty cells add nothing, so the second
            ' extension reads "a1b2c3d5|13|TLA|||||".
            Dim rows = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
            Assert.Equal({"EQU|DA|Typ|Klappe|Hauptkabel|Paar1|Verteilerkabel1|Türschildnummer Endstelle", "a1b2c3d4|12|TLA|23|HK1|5|K1|T-1.01",
                          "a1b2c3d5|13|TLA|||||", "x9y8z7w6|20|SLMA|26|HK2|7|K10|T-2.01"}, rows)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Pending UI work is pumped before disposal so that it runs while the form still exists.
        Pump()
        m_Dialogs.Dispose()
        m_Form.Dispose()
        ' These checks run after every test, so an Errors entry or a nonzero Pending count in
        ' m_Dialogs fails the test that caused it.
        Assert.Empty(m_Dialogs.Errors)
        Assert.Equal(0, m_Dialogs.Pending)
    End Sub
End Class
