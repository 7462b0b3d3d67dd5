Imports Xunit

''' <summary>The imports of TelImpExp as TelMain opens it, on small .xls files, read back from the database.</summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' TelMain form started fresh for each test; Dispose disposes it only after pending window
    ''' messages have been pumped.
    ''' </summary>
    Private ReadOnly m_Form As Form
    ''' <summary>
    ''' Handlers and answers queued here are used up in order as windows and message boxes open; its
    ''' Messages, Errors and Pending are what the tests and Dispose assert on.
    ''' </summary>
    Private ReadOnly m_Dialogs As New Dialogs

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts from the data Db.Reset
        ' gives.
        Db.Reset()
        m_Form = StartTelMain()
        ' Installation 1 is selected because the assertions read rows with anlageid = 1.
        Find(Of ComboBox)(m_Form, "cbAnlagen").SelectedValue = 1
    End Sub

    ''' <summary>Runs the action in the import dialog; each report window it opens is read and closed.</summary>
    Private Function Import(ByVal action As Action(Of Form), ByVal reports As Integer) As List(Of String)
        Dim texts As New List(Of String)
        ' The import dialog's handler is queued first, so it serves the dialog that cmdImpExp
        ' opens, and the report handlers queued after it serve windows that the action opens.
        m_Dialogs.Dialog(action)
        For i As Integer = 1 To reports
            ' Each pass queues an OK answer and a report handler, so reports = 1 expects exactly
            ' one of each.
            m_Dialogs.Answer(DialogResult.OK).Dialog(Sub(report)
                                                          ' The report text is read before cmdClose closes the
                                                          ' window.
                                                          texts.Add(Find(Of TextBox)(report, "txtRep").Text)
                                                          Find(Of Button)(report, "cmdClose").PerformClick()
                                                      End Sub)
        Next
        Find(Of Button)(m_Form, "cmdImpExp").PerformClick()
        ' Pump lets work the windows left queued finish before the texts are returned.
        Pump()
        Return texts
    End Function

    ''' <summary>Picks the file in the open-file dialog (its empty file name box), before the windows queued already.</summary>
    Private Sub ChooseFile(ByVal fileName As String)
        ' first:=True puts this handler ahead of the report handlers that Import has already
        ' queued, because the open-file dialog opens before any report.
        m_Dialogs.Dialog(Sub(dialog)
                             ' The exact type check skips controls derived from ComboBox, and of
                             ' the plain ones the empty box is taken as the file name box.
                             AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = fileName
                             dialog.AcceptButton.PerformClick()
                         End Sub, first:=True)
    End Sub

    <Fact>
    Public Sub DistributorCablingIsImportedUnlessPresent()
        Dim chosen As String = Nothing
        Dim reports = Import(Sub(f)
                                 ChooseFile(DataFile("Verteiler.xls"))
                                 ' This button opens the open-file dialog that ChooseFile handles,
                                 ' and the chosen path then appears in tbImportVerteiler.
                                 Find(Of Button)(f, "cmdImportVerteiler").PerformClick()
                                 chosen = Find(Of TextBox)(f, "tbImportVerteiler").Text
                                 Click(Find(Of LinkLabel)(f, "LinkLabel1"))
                             End Sub, 1)
        Assert.Equal(DataFile("Verteiler.xls"), chosen)
        Assert.Equal("Import erfolgreich.", m_Dialogs.Messages.Last())
        ' Line endings are normalised so either kind matches: "a" & vbLf becomes "a" & vbCrLf, and
        ' "a" & vbCrLf first becomes "a" & vbCr & vbCrLf and then "a" & vbCrLf again.
        Assert.Equal("Beginne Import..." & vbCrLf & "Eintrag bereits vorhanden! Zeile: 2" & vbCrLf & "Import erfolgreich." & vbCrLf, reports.Single().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        ' Both new V4 rows, ordered by cable K41 then K42.
        Assert.Equal({"1 000014-001 RB-201 V4 P4 K41 TYP1 1 RB-200", "1 000014-001 RB-201 V4 P4 K42 TYP1 1 RB-200"},
                     Db.Query("SELECT anlageid || ' ' || lieg_id || ' ' || vert_rbnrverteiler || ' ' || vert_verteilernr || ' ' || vert_panell || ' ' || vert_kabel || ' ' || vert_inserttyp || ' ' || vert_insert || ' ' || vert_rbnr FROM t_umnt_verteiler WHERE vert_verteilernr = 'V4' ORDER BY vert_kabel").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        ' K1 is still there exactly once, because the row the report calls present was skipped.
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM t_umnt_verteiler WHERE vert_kabel = 'K1'"))
    End Sub

    <Fact>
    Public Sub EqusAreImportedLowerCasedUnlessPresent()
        Dim reports = Import(Sub(f)
                                 ' The path is typed straight into the box rather than chosen
                                 ' through the file dialog.
                                 Find(Of TextBox)(f, "txtEQUImpExcel").Text = DataFile("Equ.xls")
                                 Click(Find(Of LinkLabel)(f, "LinkLabel2"))
                             End Sub, 1)
        Assert.Contains("EQU (a1b2c3d4) ist bereits vorhanden und wird nicht mehr importiert!", reports.Single())
        ' An EQU that the sheet holds twice is imported once.
        Assert.Contains("EQU (neu12345) ist bereits vorhanden und wird nicht mehr importiert!", reports.Single())
        ' All five EQU values come back lower case and sorted, and neu12345 appears only once.
        Assert.Equal({"a1b2c3d4 12 TLA", "a1b2c3d5 13 TLA", "neu12345 40 TLA", "neu67890 41 SLMA", "x9y8z7w6 20 SLMA"},
                     Db.Query("SELECT an_equ || ' ' || an_da || ' ' || an_type FROM t_telefon_anlage WHERE anlageid = 1 ORDER BY an_equ").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub

    <Fact>
    Public Sub MissingFileAndWrongHeadingsAreRefused()
        ' The number of Excel instances running before the test is compared with the number
        ' afterwards.
        Dim running As Integer = Global.Excel.Application.Running
        ' All three refused imports happen in a single visit to the dialog, and each of the three
        ' OK answers below serves one refusal message.
        m_Dialogs.Dialog(Sub(f)
                             Find(Of TextBox)(f, "tbImportVerteiler").Text = DataFile("Fehlt.xls")
                             Click(Find(Of LinkLabel)(f, "LinkLabel1"))
                             Find(Of TextBox)(f, "tbImportVerteiler").Text = DataFile("Falsch.xls")
                             Click(Find(Of LinkLabel)(f, "LinkLabel1"))
                             Find(Of TextBox)(f, "txtEQUImpExcel").Text = DataFile("Falsch.xls")
                             Click(Find(Of LinkLabel)(f, "LinkLabel2"))
                         End Sub).Answer(DialogResult.OK).Answer(DialogResult.OK).Answer(DialogResult.OK)
        Find(Of Button)(m_Form, "cmdImpExp").PerformClick()
        ' The messages follow the click order: first the missing file, then the wrong headings for
        ' each import.
        Assert.Equal({"Die angegebene Datei exsistiert nicht!", "Ungültiger Dateninhalt!", "Ungültiger Dateninhalt!"}, m_Dialogs.Messages)
        ' Each Excel that a refused import started is quit.
        Assert.Equal(running, Global.Excel.Application.Running)
        ' Neither table gains a row from the refused imports.
        Assert.Equal(4L, Db.Scalar("SELECT count(*) FROM t_umnt_verteiler"))
        Assert.Equal(3L, Db.Scalar("SELECT count(*) FROM t_telefon_anlage"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Pumping first lets windows that are still open run their handlers before Errors and
        ' Pending are checked.
        Pump()
        m_Dialogs.Dispose()
        m_Form.Dispose()
        ' Errors is checked after disposal, so a handler that failed anywhere in the test fails
        ' the test here.
        Assert.Empty(m_Dialogs.Errors)
        Assert.Equal(0, m_Dialogs.Pending)
    End Sub
End Class
