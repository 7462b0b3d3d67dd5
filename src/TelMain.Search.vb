' Searches the telephone extensions of the current exchange and loads the chosen one into the
' form. Pressing Enter in the extension box or the search text box runs NeueSuche. It builds SQL
' from resource templates and the chosen criterion, runs it through m_datasource and wraps the
' table in a SearchResult, which EvaluateSearch turns into either a "no result" line or a
' captioned list in lbPersonen. That SearchResult stays in lbPersonen.Tag, so selecting an entry
' maps the list value back to its row, and LoadKlappe spreads the row over the cabling, exchange,
' workplace and person panels and the action links. Several combo loaders keep their last query
' key in the control's Tag and skip the query while it is unchanged, and most loaders close the
' connection again in Finally.
Imports System.Data.SqlClient
Imports TORTERIO.Persistence
Imports TORTERIO.PlugInLib.Interfaces
Imports TORTERIO.PlugInLib
Imports TORTERIO.Persistence.PersistenceInterface

Partial Public Class TelMain
    Inherits AbstractPlugInUC


    ''' <summary>
    ''' Enter in the extension box swallows the key and starts a new search straight away.
    ''' </summary>
    Private Sub tbKlappe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbKlappe.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            NeueSuche()
        End If
    End Sub

    ''' <summary>
    ''' Only swallows the carriage-return character; the search for this box is started by the
    ''' KeyDown handler below, so one Enter press runs one search.
    ''' </summary>
    Private Sub tbSuchText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSuchText.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbSuchText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSuchText.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            NeueSuche()
        End If
    End Sub

    ''' <summary>
    ''' Needs a non-blank main number. An extension search wins over the free-text search, but only
    ''' when the main number and the extension both pass sonderzeichen. Otherwise non-empty search
    ''' text that passes sonderzeichen uses the criterion combo. If neither applies, a message is
    ''' shown and the list is emptied.
    ''' </summary>
    Private Sub NeueSuche()
        Dim TAKind As Integer
        'Local def. der Suchfunktionen
        ClearBelegungsdaten(True)
        'Hauptnummer muß ausgefüllt sein!
        If Trim(Me.tbHauptnummer.Text) <> String.Empty Then
            'hide neuanlage
            llbNeuanlage.Visible = False
            ' The action links and save stay hidden until LoadKlappe shows a row and
            ' SetButtonStates sets them again.
            llbPerson.Visible = False
            llbPersonAndKlappe.Visible = False
            llbPersonEntfernen.Visible = False
            llbKlappeAllgRaum.Visible = False
            llbKlappeEntfernen.Visible = False
            cmdSave.Visible = False

            ' -1 marks "no search"; only values above it reach the query below.
            TAKind = -1
            If Trim(Me.tbKlappe.Text) <> String.Empty AndAlso sonderzeichen(tbHauptnummer.Text, "Hauptnummer") AndAlso sonderzeichen(tbKlappe.Text, "Klappe") Then
                TAKind = SuchKriterium.Normal
            ElseIf Me.tbSuchText.Text <> String.Empty AndAlso sonderzeichen(tbSuchText.Text, "Sonderzeichen") Then
                ' The list index is shifted by one onto the search kind: 0 gives PNR (personnel
                ' number), 1 gives Person, 2 gives Klappenbezchnung (extension label). Any other
                ' index leaves -1, and then neither a search nor a message follows.
                Select Case cmbSuchKriterium.SelectedIndex
                    Case 0
                        TAKind = SuchKriterium.PNR
                    Case 1
                        TAKind = SuchKriterium.Person
                    Case 2
                        TAKind = SuchKriterium.Klappenbezchnung
                End Select
            Else
                ' Clearing DataSource, Items and Tag together leaves nothing selectable from the
                ' previous search, and the GetAktuelle functions then return empty strings.
                MsgBox("Ein Suchkriterium muß ausgefüllt werden!", MsgBoxStyle.Exclamation)
                EinAusblenden(False, False, False, False, False)
                Me.lbPersonen.DataSource = Nothing
                Me.lbPersonen.Items.Clear()
                Me.lbPersonen.Tag = Nothing
            End If

            ' The connection opened here is closed in Finally, whether the query succeeds or
            ' throws.
            If TAKind > -1 Then

                Try
                    m_datasource.OpenConnection()
                    Dim sql As String = My.Resources.sqlSucheTemplate
                    '@param,pnr,name,klappenBez
                    Dim RepStr As String = ""
                    ' The criterion picks one clause that is appended to the template. For person
                    ' and label searches "*" becomes the SQL wildcard "%", e.g. "Mei*" gives
                    ' "Mei%"; PNR and extension text go in as typed. Every "@param" in the
                    ' combined text is then replaced with this value, with single quotes doubled,
                    ' e.g. O'Neil becomes O''Neil.
                    Select Case TAKind
                        Case SuchKriterium.Normal
                            RepStr = Me.tbKlappe.Text
                            sql = sql & vbNewLine & My.Resources.sqlSucheParam_Klappe
                        Case SuchKriterium.Person
                            RepStr = Me.tbSuchText.Text.Replace("*", "%")
                            sql = sql & vbNewLine & My.Resources.sqlSucheParam_Person
                        Case SuchKriterium.PNR
                            RepStr = Me.tbSuchText.Text
                            sql = sql & vbNewLine & My.Resources.sqlSucheParam_PNR
                        Case SuchKriterium.Klappenbezchnung
                            RepStr = Me.tbSuchText.Text.Replace("*", "%")
                            sql = sql & vbNewLine & My.Resources.sqlSucheParam_KlappeBez
                    End Select
                    'Replace params
                    sql = sql.Replace("@param", Replace(RepStr, "'", "''"))
                    ' The exchange clause is added after @param is replaced, with @anlid set to
                    ' m_AnlageId. The contract filter on DVERNR (1, 0 or NULL) follows and is
                    ' joined with AND if "WHERE" already occurs anywhere in the text, ignoring
                    ' case, and with WHERE otherwise.
                    sql = sql & vbNewLine & My.Resources.sqlSucheParam_AnlID.Replace("@anlid", m_AnlageId)
                    'VertragsArt einbauen
                    If sql.ToUpper.Contains("WHERE") Then
                        sql &= " AND (T_FMS_Person.DVERNR=1 OR T_FMS_Person.DVERNR=0 OR T_FMS_PERSON.DVERNR IS NULL)"
                    Else
                        sql &= " WHERE (T_FMS_Person.DVERNR=1 OR T_FMS_Person.DVERNR=0 OR T_FMS_PERSON.DVERNR IS NULL)"
                    End If

                    'RunSearch
                    Dim dt As DataTable = m_datasource.RunQuery(sql)
                    ' RepStr is passed with its "%" wildcards, so SR.Param holds the searched
                    ' value as it was used in the query.
                    Dim SR As SearchResult = New SearchResult(dt, CType(TAKind, SuchKriterium), RepStr, tbHauptnummer.Text)
                    EvaluateSearch(SR)
                Catch ex As Exception
                    ' Any failure while opening, querying or evaluating ends here as one message,
                    ' and the list keeps whatever it showed before.
                    MsgBox("Fehler beim Suchen!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "")
                Finally
                    If Not m_datasource Is Nothing Then
                        m_datasource.CloseConnection()
                    End If
                End Try
            End If


        Else
            MsgBox("Hauptnummer muß ausgefüllt sein!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Only an empty extension search (Normal) offers to create that extension; an empty search of
    ''' any other kind just reports no result. All four result kinds that have rows take the same
    ''' FillResultBox path.
    ''' </summary>
    Private Sub EvaluateSearch(ByVal SR As SearchResult)
        ' Normal is the extension search; only an empty extension search offers creating a new
        ' extension.
        If SR.Result = SuchErgebnis.KeinDatensatz AndAlso SR.Criteria = SuchKriterium.Normal Then
            'Kein Ergebnis
            SearchWithoutResult(True, SR)
            Exit Sub
        ElseIf SR.Result = SuchErgebnis.KeinDatensatz Then
            SearchWithoutResult(False, SR)
            Exit Sub
        End If

        If SR.Result = SuchErgebnis.KlappeOnly Or SR.Result = SuchErgebnis.AllgRaum Then
            'Füllen Liste
            FillResultBox(SR)
        ElseIf SR.Result = SuchErgebnis.Personen Then
            'Liste mit Personen füllen!
            FillResultBox(SR)
        ElseIf SR.Result = SuchErgebnis.PersonenKlappen Then
            FillResultBox(SR)
        End If


    End Sub

    ''' <summary>
    ''' Shows a single unbound line, e.g. "kein Ergebnis für Klappe: 123" for an extension search on
    ''' 123, or just "kein Ergebnis" for other searches.
    ''' </summary>
    Private Sub SearchWithoutResult(ByVal EnableNewFlap As Boolean, ByVal SR As SearchResult)
        EinAusblenden(False, False, False, False, False)
        Me.cmdSave.Visible = False
        Me.lbPersonen.DataSource = Nothing
        Me.lbPersonen.Items.Clear()
        Me.lbPersonen.Items.Add("kein Ergebnis" & IIf(EnableNewFlap = True, " für Klappe: " & SR.Param, ""))
        ' Because the placeholder line has no SelectedValue, GetAktuelleHauptNummer and
        ' GetAktuelleKlappe fall back to this SearchResult. Keeping it only when creation is
        ' allowed makes them return the values for a new extension, and empty strings otherwise.
        Me.lbPersonen.Tag = IIf(EnableNewFlap = True, SR, Nothing)
        Me.llbNeuanlage.Visible = EnableNewFlap
    End Sub


    ''' <summary>
    ''' Adds writable Caption and RID columns to the result table and fills them row by row. For
    ''' example, main number 0711, extension 123, label "Büro", PNR 42 and IDENT "Meier" give
    ''' "0711123 - Büro - 42 - Meier". A row without IDENT ends in " - Neue Klappe" when
    ''' RaumOhnePerson is False, and in " - Allg. Raum" otherwise.
    ''' </summary>
    Private Sub FillResultBox(ByVal SR As SearchResult)
        Dim dt As DataTable
        dt = SR.Data
        dt.Columns.Add("Caption", GetType(String), "")
        dt.Columns.Add("RID", GetType(String), "")
        For Each dr As DataRow In dt.Rows
            Dim Cap As String = dr("hauptnummer") & dr("klappe")
            ' RID is ID and PNR joined by "-", e.g. ID 17 with PNR 42 gives "17-42", and with no
            ' PNR "17-". GetDRFromID is called with this value.
            dr("RID") = dr("ID") & "-" & dr("PNR")
            ' Concatenating "" turns a DBNull field into an empty string, so null and empty labels
            ' are treated alike.
            If dr("klappenbezeichnung") & "" <> String.Empty Then
                Cap &= " - " & dr("klappenbezeichnung")
            End If
            If dr("IDENT") & "" <> String.Empty Then
                Cap = Cap & " - " & dr("PNR") & " - " & dr("IDENT")
            ElseIf dr("RaumOhnePerson") = False Then
                Cap = Cap & " - Neue Klappe"
            Else
                Cap = Cap & " - Allg. Raum"
            End If
            dr("Caption") = Cap
        Next
        ' Unbinding first, then setting the members, the Tag and finally the new DataSource
        ' matters. Binding raises SelectedIndexChanged, whose handler reads Tag as this
        ' SearchResult and looks rows up by the RID value.
        Me.lbPersonen.DataSource = Nothing
        Me.lbPersonen.DisplayMember = "Caption"
        Me.lbPersonen.ValueMember = "RID"
        'tag auswertungsObj
        Me.lbPersonen.Tag = SR
        ' Person results are sorted by IDENT; the other kinds are sorted by label and then by
        ' IDENT.
        If SR.Result = SuchErgebnis.Personen Then
            Me.lbPersonen.DataSource = New DataView(dt, "", "IDENT", DataViewRowState.CurrentRows)
        Else
            Me.lbPersonen.DataSource = New DataView(dt, "", "KLAPPENBEZEICHNUNG,IDENT", DataViewRowState.CurrentRows)
        End If
    End Sub


    ''' <summary>
    ''' Turns the selected RID back into its DataRow through the SearchResult in Tag and loads it.
    ''' The placeholder line has no value and is skipped, and errors here are ignored without a
    ''' message.
    ''' </summary>
    Private Sub lbPersonen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbPersonen.SelectedIndexChanged
        Try
            If Not lbPersonen.SelectedValue Is Nothing Then
                Dim SR As SearchResult = DirectCast(Me.lbPersonen.Tag, SearchResult)
                Dim CurrentDR As DataRow
                CurrentDR = SR.GetDRFromID(Me.lbPersonen.SelectedValue)
                LoadKlappe(CurrentDR, SR)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub LoadKlappe(ByVal dr As DataRow, ByVal SR As SearchResult)
        'laden aller werte aus dr, enablen/disablen button ...
        Try
            Static LastKlappe As String = String.Empty

            Dim thisPNR As String = dr("PNR").ToString

            If dr("klappe") <> LastKlappe Then
                FillVerkabelungDaten(dr)
                FillAnlagenDaten(dr)
                FillArbeitsplatzdaten(dr)
            End If
            ' With a PNR, the person and occupancy data are filled and all five panels are shown.
            ' Without one, an extension that is not a general room hides every panel, while a
            ' general room clears the occupancy data and shows only the exchange, workplace and
            ' cabling panels.
            If thisPNR <> String.Empty Then
                'Personendaten füllen
                FillPerson(dr)
                FillBelegungsdaten(dr("PNR").ToString)
                EinAusblenden(True, True, True, True, True)
            Else
                ' Nur Klapendaten -> 
                If dr("RaumOhnePerson") = False Then
                    EinAusblenden(False, False, False, False, False)
                Else
                    ClearBelegungsdaten(False)
                    EinAusblenden(True, True, True, False, False)
                End If

            End If

            ' Save is shown only after the whole row has loaded; the Catch hides it again, so a
            ' failed load leaves nothing to save.
            Me.ckBesprraum.Checked = dr("RaumOhnePerson")
            Me.cmdSave.Visible = True

            'button enable/disable
            SetButtonStates(dr)
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Klappe!" & ex.ToString, MsgBoxStyle.Critical, "")
            Me.cmdSave.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Three cases: a selected row gives its own main number. No selection but a SearchResult in
    ''' Tag gives that result's Tag (the new-extension case, but also a list with nothing selected).
    ''' No Tag gives an empty string.
    ''' </summary>
    Private Function GetAktuelleHauptNummer() As String
        If Not lbPersonen.SelectedValue Is Nothing Then
            Return (DirectCast(Me.lbPersonen.Tag, SearchResult)).GetDRFromID(Me.lbPersonen.SelectedValue)("hauptnummer").ToString
        ElseIf Not Me.lbPersonen.Tag Is Nothing Then
            Return (DirectCast(Me.lbPersonen.Tag, SearchResult)).Tag
            'bedeutet neuanlage
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' Without a selected row, the extension is the searched text kept in SR.Param, which is the
    ''' number a new extension would get.
    ''' </summary>
    Private Function GetAktuelleKlappe() As String
        If Not lbPersonen.SelectedValue Is Nothing Then
            Return (DirectCast(Me.lbPersonen.Tag, SearchResult)).GetDRFromID(Me.lbPersonen.SelectedValue)("klappe").ToString
        ElseIf Not Me.lbPersonen.Tag Is Nothing Then
            Return (DirectCast(Me.lbPersonen.Tag, SearchResult)).Param
            'bedeutet neuanlage
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' A PNR exists only for a selected row; the new-extension case has none and returns an empty
    ''' string.
    ''' </summary>
    Private Function GetAktuellePNR() As String
        If Not lbPersonen.SelectedValue Is Nothing Then
            Return (DirectCast(Me.lbPersonen.Tag, SearchResult)).GetDRFromID(Me.lbPersonen.SelectedValue)("pnr").ToString

        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Hides every link and then shows only those that fit the row. With a person: the person
    ''' links, remove person, remove extension and change extension. A general room can be turned
    ''' back and removed. Any other extension can become a general room, be removed or get a person.
    ''' </summary>
    Private Sub SetButtonStates(ByVal dr As DataRow)
        llbNeuanlage.Visible = False
        llbPerson.Visible = False
        llbPersonAndKlappe.Visible = False
        llbPersonEntfernen.Visible = False
        llbKlappeAllgRaum.Visible = False
        llbKlappeEntfernen.Visible = False
        llbChangeKlappe.Visible = False

        If dr("PNR").ToString <> String.Empty Then

            llbPerson.Visible = True
            llbPersonAndKlappe.Visible = True
            llbPersonEntfernen.Visible = True
            llbKlappeEntfernen.Visible = True
            llbChangeKlappe.Visible = True
        Else
            If dr("RaumOhnePerson") <> 0 Then
                llbKlappeAllgRaum.Visible = True
                llbKlappeEntfernen.Visible = True
                llbKlappeAllgRaum.Text = "Allg. Raum --> entfernen"
            Else
                llbKlappeAllgRaum.Visible = True
                llbKlappeAllgRaum.Text = "Aktuelle Klappe --> Allg. Raum"
                llbKlappeEntfernen.Visible = True
                llbPerson.Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' The flags map in order to the exchange, workplace, cabling, person and occupancy panels.
    ''' </summary>
    Private Sub EinAusblenden(ByVal Anlagedaten As Boolean, ByVal Arbeitsplatz As Boolean, ByVal Verkabelung As Boolean, ByVal Person As Boolean, ByVal Belegungsdaten As Boolean)
        Me.tlpAnlagedaten.Visible = Anlagedaten
        Me.tlpArbeitsplatz.Visible = Arbeitsplatz
        Me.tlpVerkabelung.Visible = Verkabelung
        Me.tlpPerson.Visible = Person
        Me.tlpBelegungsdaten.Visible = Belegungsdaten
    End Sub

    ''' <summary>
    ''' Tag is "NN" only while the list is bound and preselected, and is cleared afterwards. The
    ''' preselection is m_AnlageId when it is positive, else the saved AnlagenID when that is
    ''' positive, else whatever binding selects.
    ''' </summary>
    Private Sub FillAnlagenCombo()
        'Überprüfen ob verfügbar!
        Me.cbAnlagen.Tag = "NN"
        Me.cbAnlagen.ValueMember = "anlageid"
        Me.cbAnlagen.DisplayMember = "anlagename"
        Me.cbAnlagen.DataSource = m_datasource.RunQuery("select anlagename,anlageid from t_tel_anlagen order by anlagename")
        If m_AnlageId > 0 Then
            Me.cbAnlagen.SelectedValue = m_AnlageId
        ElseIf My.Settings.AnlagenID > 0 Then
            Me.cbAnlagen.SelectedValue = My.Settings.AnlagenID
        End If
        Me.cbAnlagen.Tag = Nothing
    End Sub

    ''' <summary>
    ''' The three combos are loaded before any SelectedValue is assigned, so the row's values can
    ''' find their items. Any error stops here silently, and fields after the failing step keep
    ''' their earlier values.
    ''' </summary>
    Private Sub FillArbeitsplatzdaten(ByVal dr As DataRow)
        Try

            FillApparateCombo()
            FillInsertCombo()
            FillInsertTypeCombo()
            GetHersteller(dr("apparatetyp").ToString)
            Me.tbKlappenbez.Text = dr("klappenbezeichnung").ToString
            Me.tbDosenNr.Text = dr("dosennr").ToString
            Me.tbAnmerkung.Text = dr("anmerkung").ToString
            Me.cbApparateType.SelectedValue = dr("apparatetyp").ToString
            ' A type that is not in the list selects none (under Mono the list would move to its
            ' first type when another one was selected).
            If Me.cbApparateType.SelectedValue & "" <> dr("apparatetyp").ToString Then Me.cbApparateType.SelectedIndex = -1
            ' Insert and insert type can only be matched if FillInsertCombo and
            ' FillInsertTypeCombo found a selected distributor, which FillVerkabelungDaten sets
            ' before this method runs.
            Me.cbInsert.SelectedValue = dr("tinsert").ToString
            Me.cbInsertType.SelectedValue = dr("inserttyp").ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' lbHersteller.Tag caches the last handset type, so the same type skips the query. The
    ''' manufacturer comes from the first matching row, or stays blank if there is none. Tag is only
    ''' updated after a successful query, so a failed lookup is retried on the next call.
    ''' </summary>
    Private Sub GetHersteller(ByVal ATyp As String)

        If Me.lbHersteller.Tag & "" <> ATyp Then
            Try
                m_datasource.OpenConnection()
                Dim dt As DataTable = m_datasource.RunQuery("select apparatehersteller from t_telefon_apparate where apparatetyp='" & Replace(ATyp, "'", "''") & "'")
                Me.lbHersteller.Text = ""
                If dt.Rows.Count > 0 Then
                    Me.lbHersteller.Text = dt.Rows(0)("apparatehersteller")
                End If
                m_datasource.CloseConnection()
                Me.lbHersteller.Tag = ATyp
            Catch ex As Exception
            Finally
                If Not m_datasource Is Nothing Then
                    m_datasource.CloseConnection()
                End If
            End Try
        End If
    End Sub

    Private Sub FillApparateCombo()
        ' Loaded while unbound; later calls reuse the bound list.
        If Me.cbApparateType.DataSource Is Nothing Then
            ' If loading fails, DataSource stays Nothing and the next call tries again.
            Try
                m_datasource.OpenConnection()

                Dim dt As DataTable = m_datasource.RunQuery("select distinct(apparatetyp) as aTyp  from t_telefon_apparate")
                Me.cbApparateType.ValueMember = "aTyp"
                Me.cbApparateType.DataSource = dt
                m_datasource.CloseConnection()
            Catch ex As Exception
            Finally
                If Not m_datasource Is Nothing Then
                    m_datasource.CloseConnection()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The cache key is the selected distributor and the exchange joined by "--", e.g. "V1--3". A
    ''' leading "(leer)" row with the value "" lets an empty insert be selected. With no distributor
    ''' selected, no query runs and Tag is left unchanged.
    ''' </summary>
    Private Sub FillInsertCombo()
        Dim tag As String = Me.cbVerteilerNr.SelectedValue & "" & "--" & Me.m_AnlageId.ToString
        If Me.cbInsert.Tag & "" <> tag Then
            Try
                If Not Me.cbVerteilerNr.SelectedValue Is Nothing Then
                    m_datasource.OpenConnection()
                    Dim sql As String = "select distinct VERT_INSERT, vert_insert as vert_insert_val from T_UMNT_VERTEILER where VERT_VERTEILERNR ='" & Replace(CStr(cbVerteilerNr.SelectedValue), "'", "''") & "' and anlageId='" & m_AnlageId & "' order by VERT_INSERT"
                    Dim dt As DataTable = m_datasource.RunQuery(sql)
                    Dim drnew As DataRow = dt.NewRow
                    drnew("VERT_INSERT") = ""
                    drnew("VERT_INSERT_VAL") = "(leer)"
                    dt.Rows.InsertAt(drnew, 0)
                    Me.cbInsert.ValueMember = "vert_insert"
                    Me.cbInsert.DisplayMember = "vert_insert_val"
                    Me.cbInsert.DataSource = dt
                    m_datasource.CloseConnection()
                    cbInsert.Tag = tag
                End If
            Catch ex As Exception
            Finally
                If Not m_datasource Is Nothing Then
                    m_datasource.CloseConnection()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Follows the same key, "(leer)" row and no-distributor rule as FillInsertCombo, here for the
    ''' insert type.
    ''' </summary>
    Private Sub FillInsertTypeCombo()
        Dim tag As String = Me.cbVerteilerNr.SelectedValue & "" & "--" & Me.m_AnlageId.ToString
        If Me.cbInsertType.Tag & "" <> tag Then
            Try
                If Not Me.cbVerteilerNr.SelectedValue Is Nothing Then
                    m_datasource.OpenConnection()
                    Dim sql As String = "select distinct VERT_INSERTTYP, VERT_INSERTTYP as VERT_INSERTTYP_VAL from T_UMNT_VERTEILER where VERT_VERTEILERNR = '" & Replace(CStr(cbVerteilerNr.SelectedValue), "'", "''") & "' and anlageID='" & m_AnlageId & "' order by VERT_INSERTTYP"
                    Dim dt As DataTable = m_datasource.RunQuery(sql)
                    Dim drnew As DataRow = dt.NewRow
                    drnew("VERT_INSERTTYP") = ""
                    drnew("VERT_INSERTTYP_VAL") = "(leer)"
                    dt.Rows.InsertAt(drnew, 0)
                    Me.cbInsertType.ValueMember = "vert_inserttyp"
                    Me.cbInsertType.DisplayMember = "VERT_INSERTTYP_VAL"
                    Me.cbInsertType.DataSource = dt
                    m_datasource.CloseConnection()
                    cbInsertType.Tag = tag
                End If
            Catch ex As Exception
            Finally
                If Not m_datasource Is Nothing Then
                    m_datasource.CloseConnection()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the distributor list is filled and selected first, because the cable list
    ''' and both room lookups are keyed on that selection. The cable must be selected before
    ''' GetRBNREndstelle queries with it.
    ''' </summary>
    Private Sub FillVerkabelungDaten(ByVal dr As DataRow)
        'hauptkabel, paar, post, verteilernr, verteilerkabel
        Me.FillVerteilerCombo()
        Me.tbHauptkabel.Text = dr("hauptkabel").ToString
        Me.tbPaar1.Text = dr("paar1").ToString
        Me.tbPost.Text = dr("postverrechnungsnr").ToString
        Me.cbVerteilerNr.SelectedValue = dr("verteilerNr").ToString
        FillVerteilerKabelCombo()
        Me.cbVerteilerkabel.SelectedValue = dr("verteilerkabel1").ToString
        ' A cable that is not in the list selects none, as for the handset type.
        If Me.cbVerteilerkabel.SelectedValue & "" <> dr("verteilerkabel1").ToString Then Me.cbVerteilerkabel.SelectedIndex = -1
        Me.tbPaar2.Text = dr("paar2").ToString
        Me.tbVerteilerkabel3.Text = dr("verteilerkabel2").ToString
        Me.tbPaar3.Text = dr("paar3").ToString
        Me.tbVerteilerkabel2.Text = dr("verteilerkabel3").ToString
        ' The room-book number must be set first, because GetTSNREndstelle reads it from
        ' lbRaumbuchEnd.
        GetRBNREndstelle()
        GetTSNREndstelle()
        GetRBNRVerteiler()
        GetTSNRVerteiler()
    End Sub

    ''' <summary>
    ''' Unlike the other combos, this list is queried again on every call. Its Tag records the
    ''' exchange it was loaded for, and failures are reported by message.
    ''' </summary>
    Private Sub FillVerteilerCombo()
        Try
            m_datasource.OpenConnection()
            Me.cbVerteilerNr.ValueMember = "verteilernr"
            Me.cbVerteilerNr.DataSource = m_datasource.RunQuery("select distinct(VERT_VerteilerNr) as verteilernr from t_umnt_verteiler where anlageid=" & Me.m_AnlageId & " order by verteilernr")
            m_datasource.CloseConnection()
            Me.cbVerteilerNr.Tag = m_AnlageId.ToString
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Verteiler!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "")
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same key as the insert combos but has no check for a selected distributor. With
    ''' none selected, the key is "--" plus the exchange, and the query asks for an empty
    ''' distributor number.
    ''' </summary>
    Private Sub FillVerteilerKabelCombo()
        Dim tag As String = Me.cbVerteilerNr.SelectedValue & "" & "--" & Me.m_AnlageId.ToString
        If Me.cbVerteilerkabel.Tag & "" <> tag Then

            Try
                m_datasource.OpenConnection()
                Me.cbVerteilerkabel.ValueMember = "verteilerkabel"
                Dim sql As String = "select distinct VERT_KABEL as verteilerkabel from T_UMNT_VERTEILER where vert_verteilernr='" & Replace(CStr(cbVerteilerNr.SelectedValue), "'", "''") & "'  and anlageID='" & Me.m_AnlageId & "'"
                sql = sql & " order by VERT_KABEL"
                Me.cbVerteilerkabel.DataSource = m_datasource.RunQuery(sql)
                m_datasource.CloseConnection()
                Me.cbVerteilerkabel.Tag = tag
            Catch ex As Exception
            Finally
                If Not m_datasource Is Nothing Then
                    m_datasource.CloseConnection()
                End If
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The label is cleared first, so a lookup that finds nothing or fails never shows the previous
    ''' room number. The query needs both a distributor and a cable, skips empty VERT_RBNR values
    ''' and takes the first row.
    ''' </summary>
    Private Sub GetRBNREndstelle()
        Try
            lbRaumbuchEnd.Text = ""
            If Me.cbVerteilerNr.SelectedValue & "" <> String.Empty AndAlso cbVerteilerkabel.SelectedValue & "" <> String.Empty Then
                m_datasource.OpenConnection()
                Dim sql As String = "SELECT VERT_RBNR FROM T_UMNT_VERTEILER WHERE Len(VERT_RBNR + '')>0 and VERT_VERTEILERNR='@vtnr' AND VERT_KABEL='@vtk' AND anlageID=@anlid"
                sql = sql.Replace("@vtnr", Replace(CStr(Me.cbVerteilerNr.SelectedValue), "'", "''"))
                sql = sql.Replace("@vtk", Replace(CStr(Me.cbVerteilerkabel.SelectedValue), "'", "''"))
                sql = sql.Replace("@anlid", Me.m_AnlageId)
                Dim dt As DataTable = m_datasource.RunQuery(sql)
                If dt.Rows.Count > 0 Then
                    lbRaumbuchEnd.Text = dt.Rows(0)("vert_rbnr").ToString
                End If
                m_datasource.CloseConnection()
            End If
        Catch ex As Exception
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' The door-sign number is derived from the room-book number shown above, which is an empty
    ''' string when none was found.
    ''' </summary>
    Private Sub GetTSNREndstelle()
        lbTuerschildEnd.Text = GetTuerSNRFromRBNR(lbRaumbuchEnd.Text)
    End Sub


End Class
