' Event handlers for a WinForms plug-in control that maintains phone extensions ("Klappe") per
' main number and installation (m_AnlageId), and the people assigned to them. They remove a person
' from an extension, flip the room flag, rename or delete an extension, open dialogs and reports,
' and run a bulk sync between t_telefon and t_umnt_verteiler. Most database handlers follow one
' order: open the shared m_datasource connection, create a command from it, and build SQL text
' from GetAktuelleHauptNummer, GetAktuelleKlappe and m_AnlageId, with quotes doubled by
' SqlLiteral. They then execute, report in a message box and close the connection again in
' Finally. After a change they write the extension and main number into tbKlappe and tbHauptnummer
' and call NeueSuche, so the view is rebuilt for the same extension.
Imports System.Windows.Forms
Imports TORTERIO.PlugInLib
Imports TORTERIO.PlugInLib.SecurityInfoAttribute
Imports TORTERIO.XMLStructure
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.SqlClient


Partial Public Class TelMain
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Eventhandler"

    Private Sub llbPersonEntfernen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbPersonEntfernen.LinkClicked
        ' Nothing is touched unless the user answers Yes. The prompt shows the trimmed first and
        ' last name labels and the current extension so the user can check the target.
        If MsgBox("Wolle Sie die Person(" & Trim(lbVName.Text) & " - " & Trim(lbNName.Text) & ") wirklich von der Klappe(" & GetAktuelleKlappe() & ") entfernen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                'Verbindumg öffnen
                m_datasource.OpenConnection()
                ' The command comes from m_datasource.Connection, so OpenConnection must run
                ' first. The same order is kept in the other database handlers here.
                Dim ocmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                'Person aus Klappentabelle löschen
                Dim klappenquery As String = "delete from ixtelefonbuch where pnr='" & SqlLiteral(GetAktuellePNR()) & "' and anlageid=" & m_AnlageId & " and hauptnummer='" & SqlLiteral(GetAktuelleHauptNummer()) & "' and klappe='" & SqlLiteral(GetAktuelleKlappe()) & "'"
                ' The delete filters on PNR, installation, main number and extension, so the person
                ' is removed only from the extension shown.
                ocmd.CommandText = klappenquery
                'Ausführen
                ocmd.ExecuteNonQuery()

                'Info ausgeben
                MsgBox("Person wurde erfolgreich entfernt.", MsgBoxStyle.Information)
                'Connection schließen
                m_datasource.CloseConnection()

                'Suchfeld leeren
                tbSuchText.Text = ""

                'PlugIn neu starten um Änderungen zu übernehmen
                tbKlappe.Text = GetAktuelleKlappe()
                ' The search boxes are filled from the current extension and main number before
                ' NeueSuche, so the search that follows the change targets the same extension
                ' again.
                tbHauptnummer.Text = GetAktuelleHauptNummer()
                NeueSuche()

            Catch ex As Exception
                ' On failure the exception text is shown. The search is not rerun, so the view
                ' keeps its previous state.
                MsgBox("Fehler beim Entfernen der Person!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Finally

                ' Finally closes the connection, also after the close already done on success.
                If Not m_datasource Is Nothing Then m_datasource.CloseConnection()

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Methode wird aufgerufen, wenn auf den Link "als Besprechungsraum definiert" bzw. "als Raum" geklickt.
    ''' Der Übersicht halber stehen auf der Oberfläche die Bezeichnungen "Klappe für Raum allgemein definieren" bzw.
    ''' "Klappe keinem Raum zuordnen" zur Verfügung. Klickt der Nutzer entsprechend, wird die Einstellung verdrahtet 
    ''' Hintergrund umgekehrt. Daher wird die Checkbox rückwärts gesetzt.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub llbKlappeBesprRaum_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbKlappeAllgRaum.LinkClicked
        Try
            'Verbindumg öffnen
            m_datasource.OpenConnection()
            Dim ocmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

            'BesprRaum-Checkbox in Klappentabelle schreiben zum setzen/entfernen
            Dim klappenquery As String = "update t_telefon set RaumOhnePerson='" & (Not ckBesprraum.Checked).ToString & "' where klappe='" & SqlLiteral(GetAktuelleKlappe()) & "' and hauptnummer='" & SqlLiteral(GetAktuelleHauptNummer()) & "' and anlageid=" & m_AnlageId
            ' Boolean.ToString writes the text "True" or "False" into RaumOhnePerson. Because the
            ' value is negated, a checked ckBesprraum stores 'False' and an unchecked one stores
            ' 'True'.
            ocmd.CommandText = klappenquery
            'Ausführen
            ocmd.ExecuteNonQuery()

            'Info ausgeben
            MsgBox("Zuweisung war erfolgreich!", MsgBoxStyle.Information)
            'Connection schließen
            m_datasource.CloseConnection()

            'Suchfeld leeren
            tbSuchText.Text = ""

            'PlugIn neu starten um Änderungen zu übernehmen
            tbKlappe.Text = GetAktuelleKlappe()
            tbHauptnummer.Text = GetAktuelleHauptNummer()
            NeueSuche()

        Catch ex As Exception
            ' A failed update skips the refresh, and the Finally block below still closes the
            ' connection.
            MsgBox("Fehler bei der Zuweisung!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally

            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()

        End Try


    End Sub

    ''' <summary>
    ''' This handler uses the link's own text as the extension to search, not GetAktuelleKlappe. It
    ''' keeps the current main number, so clicking the link jumps to that extension within the same
    ''' main number.
    ''' </summary>
    Private Sub llbklappe_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbklappe.LinkClicked
        'Suchfeld leeren
        tbSuchText.Text = ""

        'PlugIn neu starten um Änderungen zu übernehmen
        tbKlappe.Text = llbklappe.Text
        tbHauptnummer.Text = GetAktuelleHauptNummer()
        NeueSuche()

    End Sub

    Private Sub llbFreierLeitungsweg_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbFreierLeitungsweg.LinkClicked
        ' The dialog receives the same data source and installation id, so it works on the same
        ' connection object as this control.
        Dim freierLeitungsweg As New TelFreierLeitungsweg(Me.m_datasource, Me.m_AnlageId)
        freierLeitungsweg.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
        freierLeitungsweg.Text = "freier Leitungsweg ..."
        freierLeitungsweg.StartPosition = FormStartPosition.CenterParent
        freierLeitungsweg.ShowDialog(ParentForm)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly once the modal call returns.
        freierLeitungsweg.Dispose()

    End Sub

    ''' <summary>
    ''' An extension is deleted only if no person is assigned to it in ixtelefonbuch. Otherwise the
    ''' user is warned and nothing changes.
    ''' </summary>
    Private Sub llbKlappeEntfernen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbKlappeEntfernen.LinkClicked

        Try
            'Verbindung öffnen
            m_datasource.OpenConnection()

            'Feststellen ob der Klappe schon eine Person zugewiesen ist
            Dim sql As String = "select pnr from ixtelefonbuch where hauptnummer='" & SqlLiteral(GetAktuelleHauptNummer()) & "' and klappe='" & SqlLiteral(GetAktuelleKlappe()) & "' and anlageid=" & m_AnlageId
            ' RunQuery is used for the check on the connection opened just above. Zero rows means
            ' the extension is free and may be removed.
            Dim dtEntfernKlappe As DataTable = m_datasource.RunQuery(sql)

            'wenn keine Person zugewiesen ist Klappe entfernen
            If dtEntfernKlappe.Rows.Count = 0 Then
                'kommando holen
                Dim ocmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                'Klappe entfernen
                Dim klappenquery As String = "delete from t_telefon where hauptnummer='" & SqlLiteral(GetAktuelleHauptNummer()) & "' and klappe='" & SqlLiteral(GetAktuelleKlappe()) & "' and anlageid=" & m_AnlageId
                ocmd.CommandText = klappenquery

                'Ausführen
                ocmd.ExecuteNonQuery()

                'Info ausgeben
                MsgBox("Klappe wurde entfernt!", MsgBoxStyle.Information)

                'Anzeigefelder leeren
                Me.EinAusblenden(False, False, False, False, False)
                ' DataSource is cleared before Items.Clear, because a ListBox refuses changes to
                ' Items while a DataSource is bound.
                Me.lbPersonen.DataSource = Nothing
                Me.lbPersonen.Items.Clear()
                Me.lbPersonen.Tag = Nothing
                Me.llbNeuanlage.Visible = False
                Me.llbPerson.Visible = False
                Me.llbPersonAndKlappe.Visible = False
                Me.llbPersonEntfernen.Visible = False
                Me.llbKlappeAllgRaum.Visible = False
                Me.llbKlappeEntfernen.Visible = False
            Else
                'Meldung ausgeben
                MsgBox("Der Klappe ist noch eine Person zugeordnet!", MsgBoxStyle.Exclamation)
            End If

            'Connection schließen
            m_datasource.CloseConnection()

        Catch ex As Exception
            ' This message omits the exception text, unlike the other handlers.
            MsgBox("Fehler beim entfernen der Klappe!", MsgBoxStyle.Critical)
        Finally
            'Connection schließen
            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Renames the current extension. If the new number is already taken within the same main
    ''' number and installation, the user may overwrite it. The old holder of that number and its
    ''' phonebook assignments are then deleted first.
    ''' </summary>
    Private Sub llbChangeKlappe_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbChangeKlappe.LinkClicked
        'abfrage Popup --> neue Klappennummer eingeben lassen
        Dim sNewKLAPPE As String = InputBox("Bitte neue Klappennummer eingeben:", "Klappennummer ändern...")
        Dim bNewKLAPPE As Boolean = False

        ' InputBox returns an empty string on Cancel as well as on empty input, so both cases
        ' leave without any database access.
        If sNewKLAPPE <> String.Empty Then
            Try
                Me.m_datasource.OpenConnection()
                Dim cmd As System.Data.Common.DbCommand = Me.m_datasource.Connection.CreateCommand()
                Dim IDNEU As Object

                cmd.CommandText = "SELECT ID FROM T_TELEFON WHERE KLAPPE='" & sNewKLAPPE.Replace("'", "''") & "' AND HAUPTNUMMER='" & SqlLiteral(GetAktuelleHauptNummer()) & "'"
                ' The KLAPPE<> condition keeps the current extension out of the conflict check, so
                ' entering the unchanged number does not count as a conflict.
                cmd.CommandText &= " AND ANLAGEID=" & m_AnlageId & " AND KLAPPE<>'" & SqlLiteral(GetAktuelleKlappe()) & "'"
                ' ExecuteScalar gives Nothing when no other row matches the new number within this
                ' main number and installation; the current number itself is kept, not overwritten.
                IDNEU = cmd.ExecuteScalar

                ' OrElse shows the overwrite prompt only when a conflicting ID was found. Any
                ' answer other than No proceeds, and No skips the whole rename.
                If IDNEU Is Nothing OrElse _
                    MsgBox("Achtung, eine Klappe mit dieser Nummer ist bereits vorhanden! Wollen Sie die Klappe überschreiben?", _
                           MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Klappennummer ändern...") <> MsgBoxResult.No Then

                    If IDNEU IsNot Nothing Then
                        ' The ID came from a query already limited to this main number and
                        ' installation, so deleting by ID alone removes exactly that conflicting
                        ' row.
                        cmd.CommandText = "DELETE FROM T_TELEFON WHERE ID=" & IDNEU
                        cmd.ExecuteNonQuery()
                        ' The conflicting number's phonebook rows are removed as well. Otherwise
                        ' the renamed extension would inherit the assignments left on that number.
                        cmd.CommandText = "DELETE FROM ixTelefonbuch WHERE Hauptnummer='" & SqlLiteral(GetAktuelleHauptNummer()) & "' AND Klappe='" & sNewKLAPPE.Replace("'", "''") & "' AND ANLAGEID=" & m_AnlageId
                        cmd.ExecuteNonQuery()

                    End If

                    ' Both tables are renamed with the same filter, so the phonebook assignments
                    ' follow the extension. Example: current 12, input 15, no row with 15 yet:
                    ' every row with 12 becomes 15 in t_telefon and ixTelefonbuch, and tbKlappe is
                    ' then set to "15".
                    cmd.CommandText = "UPDATE T_TELEFON SET KLAPPE='" & sNewKLAPPE.Replace("'", "''") & "' WHERE KLAPPE='" & SqlLiteral(GetAktuelleKlappe()) & "' AND HAUPTNUMMER='" & SqlLiteral(GetAktuelleHauptNummer()) & "'"
                    cmd.CommandText &= " AND ANLAGEID=" & m_AnlageId
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE ixTelefonbuch set KLAPPE='" & sNewKLAPPE.Replace("'", "''") & "' WHERE KLAPPE='" & SqlLiteral(GetAktuelleKlappe()) & "' AND HAUPTNUMMER='" & SqlLiteral(GetAktuelleHauptNummer()) & "'"
                    cmd.CommandText &= " AND ANLAGEID=" & m_AnlageId
                    cmd.ExecuteNonQuery()
                    ' The flag records that the rename ran to the end. Only then is the view
                    ' refreshed below.
                    bNewKLAPPE = True

                    MsgBox("Klappe wurde erfolgreich geändert!", MsgBoxStyle.Information, "Klappenummer ändern...")
                End If

                cmd.Dispose()

            Catch ex As Exception
                MsgBox("Fehler beim Ändern der Klappennummer!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Klappenummer ändern...")

            End Try
            ' The close sits after Try, so it runs after success, after a No answer and after a
            ' caught error.
            Me.m_datasource.CloseConnection()

            ' The new number goes into tbKlappe before NeueSuche, because the old number no longer
            ' exists after the rename.
            If bNewKLAPPE = True Then
                Me.tbKlappe.Text = sNewKLAPPE
                Me.tbSuchText.Text = ""
                NeueSuche()

            End If

        End If
    End Sub

    ''' <summary>
    ''' No Handles clause attaches this handler in this class. It builds the overview report with
    ''' "leer" and an empty report name, where cmdPrintDb passes a report file name.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Instanzieren
        Me.m_ReportUe = New ReportUebersicht(m_datasource, m_AnlageId, GetAktuelleHauptNummer, _
                                                GetAktuelleKlappe, GetAktuellePNR, lbRaumbuchEnd.Text, lbTuerschildEnd.Text, _
                                                lbRaumbuchVerteiler.Text, lbTuerschildVerteiler.Text, lbRaumbuchnr.Text, lbTuerschild.Text, _
                                                lbRkvId.Text, lbAbtIpa.Text, Nothing, "leer", "")
        Me.m_ReportUe.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
        Me.m_ReportUe.StartPosition = FormStartPosition.CenterParent
        ' Show is non-modal and the form is kept in m_ReportUe. ParentForm becomes its owner, and
        ' the form is not disposed here.
        Me.m_ReportUe.Show(ParentForm)

    End Sub

    Private Sub cmdPrintDb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintDb.Click
        'Instanzieren mit Übergabe der benötigten Daten
        Me.m_ReportUe = New ReportUebersicht(m_datasource, m_AnlageId, GetAktuelleHauptNummer, _
                                                GetAktuelleKlappe, GetAktuellePNR, lbRaumbuchEnd.Text, lbTuerschildEnd.Text, _
                                                lbRaumbuchVerteiler.Text, lbTuerschildVerteiler.Text, lbRaumbuchnr.Text, lbTuerschild.Text, _
                                                lbRkvId.Text, lbAbtIpa.Text, Nothing, "", "GarlaRen.Datenblatt.rdlc")
        Me.m_ReportUe.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
        ' The report is sized 40 pixels smaller than this control in each direction. Example: a
        ' control of 800 by 600 gives a report window of 760 by 560.
        Me.m_ReportUe.Height = Me.Height - 40
        Me.m_ReportUe.Width = Me.Width - 40
        Me.m_ReportUe.StartPosition = FormStartPosition.CenterParent
        Me.m_ReportUe.Show(ParentForm)

    End Sub

    ''' <summary>
    ''' Opens the import/export dialog modally with the same data source and installation id, then
    ''' disposes it.
    ''' </summary>
    Private Sub cmdImpExp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImpExp.Click
        'Instanzieren 
        Dim importexport As New TelImpExp(Me.m_datasource, Me.m_AnlageId)
        'Startposition und Icon festlegen
        importexport.StartPosition = FormStartPosition.CenterParent
        importexport.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)

        importexport.ShowDialog(ParentForm)
        importexport.Dispose()

    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string. Doubling single quotes keeps
    ''' a value inside a quoted SQL literal, so ab'c becomes ab''c.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns True when the text is acceptable and False after warning about the named field.
    ''' Nothing counts as acceptable. Example: "12#" shows the warning and returns False.
    ''' </summary>
    Public Shared Function sonderzeichen(ByVal el As String, ByVal tbFeld As String) As Boolean
        If el Is Nothing Then Return True
        If el.Contains("'") Or el.Contains("#") Then
            MsgBox(tbFeld & " darf keine Sonderzeichen beinhalten!", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Opens the extension-maintenance topic of the compiled help file through the plug-in manager.
    ''' No Handles clause attaches it in this class.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TORTERIO.PlugInLib.PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelUeberschrift")
    End Sub

#End Region

#Region "904.... Datenabgleich in T_Telefon, T_Umnt_Verteiler"

    ''' <summary>
    ''' First marks every t_telefon row with anlageid 2 as tinsert '2'. Then, for each of those
    ''' rows, it looks up the distributor entry with the same distributor number and first cable,
    ''' where vert_insert is '2', and copies its vert_inserttyp into inserttyp.
    ''' </summary>
    Private Sub cmdDatenabgleich_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDatenabgleich.Click

        Try
            Dim sql As String
            sql = "update t_telefon set tinsert='2' where anlageid=2"
            m_datasource.ExcecuteNonQuery(sql)

            sql = "select * from t_telefon where anlageID = 2"
            Dim dt As DataTable = m_datasource.RunQuery(sql)
            For Each dr As DataRow In dt.Rows
                sql = "select vert_inserttyp from t_umnt_verteiler" & _
                      " where vert_verteilernr='" & SqlLiteral(dr("verteilernr")) & _
                      "' and vert_kabel='" & SqlLiteral(dr("verteilerkabel1")) & _
                      "' and anlageid=2 and vert_insert='2'"
                Dim dt2 As DataTable = m_datasource.RunQuery(sql)
                ' Only the first matching distributor row is used. Rows without a match keep their
                ' inserttyp, and each update is written on its own, so an error partway leaves the
                ' earlier updates in place.
                If dt2.Rows.Count > 0 Then
                    sql = "update t_telefon set inserttyp='" & SqlLiteral(dt2.Rows(0)("vert_inserttyp")) & "' where id=" & dr("id")
                    m_datasource.ExcecuteNonQuery(sql)
                End If

            Next

            ' The short message only signals that the loop finished without an exception.
            MsgBox("durch")
        Catch ex As Exception
            MsgBox("Fehler beim Datenabgleich!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

#End Region

    Private Sub panTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTop.Paint

    End Sub

    ''' <summary>
    ''' Disposes the components container only on an explicit Dispose call, when disposing is True,
    ''' and then lets the base control release its own resources. DebuggerNonUserCode makes the
    ''' debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
