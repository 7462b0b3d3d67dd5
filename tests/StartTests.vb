Imports DRARALIOSecure
Imports Xunit

''' <summary>The start: TelMain in the host's window, its installations and the read-only layout.</summary>
Public Class StartTests
    Implements IDisposable

    Public Sub New()
        Db.Reset()
        ' Write access is set before every test; only the read-only test lowers it, after this
        ' constructor has run.
        DRARALIOSecurityProvider.Access = "write"
    End Sub

    <Fact>
    Public Sub LoadFillsInstallationsAndAnotherOneIsSearchedAndKeptForTheNextStart()
        Using form As Form = StartTelMain()
            Dim anlagen = Find(Of ComboBox)(form, "cbAnlagen")
            ' The installations come from the combo box's DataTable, in the order "Außenstelle",
            ' "Zentrale".
            Assert.Equal({"Außenstelle", "Zentrale"}, DirectCast(anlagen.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("anlagename").ToString()))
            anlagen.SelectedValue = 1
            Find(Of TextBox)(form, "tbHauptnummer").Text = "100"
            Find(Of TextBox)(form, "tbKlappe").Text = "23"
            Find(Of Button)(form, "cmdSuchen").PerformClick()
            ' Another installation repeats the search there.
            anlagen.SelectedValue = 2
            Pump()
            Assert.Equal("kein Ergebnis für Klappe: 23", Find(Of ListBox)(form, "lbPersonen").Items(0).ToString())
        End Using
        Using form As Form = StartTelMain()
            ' The second start selects "Außenstelle", the installation (value 2) chosen last in
            ' the first form.
            Assert.Equal("Außenstelle", Find(Of ComboBox)(form, "cbAnlagen").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LastCablingRowLiesInsideItsPanelAndTheCableEditorIconTakesAClick()
        Using form As Form = StartTelMain()
            Find(Of ComboBox)(form, "cbAnlagen").SelectedValue = 1
            SearchExtension(form, "23")
            Dim panel = Find(Of TableLayoutPanel)(form, "tlpVerkabelung")
            Dim icon = Find(Of Control)(form, "pbKabelEdit")
            For Each control As Control In {Find(Of Control)(form, "cbVerteilerNr"), icon}
                ' The failure message gives the control's name and both rectangles, so a control
                ' that moved out of the panel is easy to see.
                Assert.True(panel.ClientRectangle.Contains(control.Bounds), control.Name & " " & control.Bounds.ToString() & " outside " & panel.ClientRectangle.ToString())
            Next
            ' What a click on the icon's middle hits: the icon, not a panel lying over it.
            Dim point As Point = icon.PointToScreen(New Point(icon.Width \ 2, icon.Height \ 2))
            Dim hit As Control = form
            ' The walk descends through GetChildAtPoint until no child lies under the point, which
            ' ends at the topmost control there; a panel lying over the icon would be found
            ' instead of the icon.
            While hit.GetChildAtPoint(hit.PointToClient(point)) IsNot Nothing
                hit = hit.GetChildAtPoint(hit.PointToClient(point))
            End While
            Assert.Same(icon, hit)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlyPolicyHidesEditing()
        ' Read access is set before StartTelMain, because the checks read the editing controls of
        ' the form as it starts.
        DRARALIOSecurityProvider.Access = "read"
        Using form As Form = StartTelMain()
            For Each name As String In {"pbAnlageEdit", "pbEquEdit", "pbKabelEdit", "pbApparateEdit", "cmdSave", "cmdImpExp"}
                Assert.False(Find(Of Control)(form, name).Visible, name)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Write access is restored after each test, so the read-only setting never reaches the
        ' next one.
        DRARALIOSecurityProvider.Access = "write"
    End Sub
End Class
