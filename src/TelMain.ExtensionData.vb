' Loads the lookup data of a telephone extension editor into its labels and combo boxes, and
' writes the edited extension back to the database. Selection handlers chain the loaders: picking
' a distributor reloads inserts, cables, both room-book numbers and door-sign numbers, then
' compares the two room-book numbers. Control Tags remember what a combo or label was last loaded
' for, so repeated calls can skip the query. Every database step opens the shared data source and
' closes it again in Finally. Most loaders swallow errors and leave the controls as far as they
' got. Edit dialogs get the same data source and, on OK, trigger reloads of what they changed.
Imports Secure.Interface
Imports TORTERIO.PlugInLib
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Partial Public Class TelMain
   Inherits AbstractPlugInUC

   ''' <summary>
   ''' Clears the label first, so it ends up empty when no distributor is selected, no row matches
   ''' or the query fails; only the first matching row is shown.
   ''' </summary>
   Private Sub GetRBNRVerteiler()

      Try
         lbRaumbuchVerteiler.Text = ""
         ' Appending "" turns a missing selection (Nothing) into an empty string, so no selection
         ' skips the query.
         If cbVerteilerNr.SelectedValue & "" <> String.Empty Then
            m_datasource.OpenConnection()
            Dim dt As DataTable = m_datasource.RunQuery("select vert_rbnrverteiler  from t_umnt_verteiler where vert_verteilernr='" & Replace(cbVerteilerNr.SelectedValue & "", "'", "''") & "'   and anlageID=" & m_AnlageId & " and vert_rbnrverteiler is not null")
            If dt.Rows.Count > 0 Then
               lbRaumbuchVerteiler.Text = dt.Rows(0).Item("vert_rbnrverteiler").ToString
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
   ''' Reads the label filled by GetRBNRVerteiler, so it must run after it, as the distributor
   ''' handler does.
   ''' </summary>
   Private Sub GetTSNRVerteiler()
      lbTuerschildVerteiler.Text = GetTuerSNRFromRBNR(lbRaumbuchVerteiler.Text)
   End Sub
   ''' <summary>
   ''' Eigene versiuon von Tuersnr_RBNRmgt.GetTuernrForRBNr
   ''' um die TORTERIOImmo DLL nicht einbinden zu müssen!!!!
   ''' </summary>
   ''' <param name="rbnr"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Private Function GetTuerSNRFromRBNR(ByVal rbnr As String) As String
      ' The room-book to door-sign table is loaded once, on the first call, and reused by every
      ' later call. If the load fails partway, the dictionary keeps what it got and is not loaded
      ' again, because it is no longer Nothing.
      If m_TuerSNR_RBNR_List Is Nothing Then
         Try
            m_TuerSNR_RBNR_List = New Dictionary(Of String, String)
            m_datasource.OpenConnection()
            Dim dt As DataTable = m_datasource.RunQuery("select tuersnr,raumbuchnummer from qrr_raum where (tuersnr <> '' and raumbuchnummer <> '')")
            For Each dr As DataRow In dt.Rows
               ' Rows with an empty door-sign or room-book number are excluded by the query. When
               ' several rooms share a room-book number, the first row read wins and later ones
               ' are skipped.
               If Not m_TuerSNR_RBNR_List.ContainsKey(dr("raumbuchnummer")) Then
                  m_TuerSNR_RBNR_List.Add(dr("raumbuchnummer"), dr("tuersnr"))
               End If
            Next

            m_datasource.CloseConnection()
         Catch ex As Exception
         Finally
            If Not m_datasource Is Nothing Then
               m_datasource.CloseConnection()
            End If
         End Try

      End If
      ' An unknown or empty room-book number yields an empty string, since empty keys never enter
      ' the table.
      If m_TuerSNR_RBNR_List.ContainsKey(rbnr) Then
         Return m_TuerSNR_RBNR_List(rbnr)
      Else
         Return String.Empty

      End If


   End Function
   ''' <summary>
   ''' Order matters: group list first, then the full EQU list for the current group, then the row's
   ''' EQU is selected, and last the DA and type labels are read for that EQU.
   ''' </summary>
   Private Sub FillAnlagenDaten(dr As DataRow)
      Try
         FillEQUCombo()
         FillEQUGanzCombo()
         If dr.Item("EQU") & "" <> String.Empty Then

            ' The first five characters are the EQU group and match Left(an_equ,5) in
            ' FillEQUCombo. Setting cbEqu fires its change handler, which reloads cbEquGanz before
            ' the full EQU is selected on the next line. An EQU shorter than five characters is
            ' taken whole.
            cbEqu.SelectedValue = Mid(dr.Item("EQU").ToString, 1, 5)
            cbEquGanz.SelectedValue = dr.Item("EQU").ToString
         End If
         ' Also runs from the cbEquGanz change handler, and lbDA.Tag keeps it from querying twice
         ' for the same EQU.
         FillEQUDaTyp()
      Catch ex As Exception
      End Try

   End Sub
   Private Sub FillEQUCombo()
      Try

         m_datasource.OpenConnection()
         Dim dt As DataTable = Nothing
         ' The Tag holds the plant id the group list was loaded for, so the query runs only after
         ' a plant change. The Tag is set only after the body succeeds, so a failed load is
         ' retried on the next call.
         If cbEqu.Tag & "" <> m_AnlageId.ToString Then
            cbEqu.ValueMember = "equ"
            cbEqu.DisplayMember = "equ"
            ' Groups are the first five characters of each EQU, deduplicated; for example
            ' "1234501" and "1234502" both give the single group "12345".
            dt = m_datasource.RunQuery("select distinct Left(an_equ,5) as equ from t_telefon_anlage where anlageId=" & m_AnlageId & " order by equ")

            cbEqu.DataSource = dt
         End If
         m_datasource.CloseConnection()
         cbEqu.Tag = m_AnlageId.ToString

      Catch ex As Exception
      Finally
         If Not m_datasource Is Nothing Then
            m_datasource.CloseConnection()
         End If
      End Try
   End Sub
   Private Sub FillEQUGanzCombo()
      Try
         If cbEqu.SelectedValue & "" <> String.Empty Then
            ' The full list is reloaded unless the Tag already equals the selected group. With no
            ' group selected the list is left as it is.
            If cbEquGanz.Tag & "" <> cbEqu.SelectedValue Then
               m_datasource.OpenConnection()
               ' The value stays an_equ, but the shown text gets " (Defekt)" added when an_ad is
               ' 'defekt'; for example "1234501" is listed as "1234501 (Defekt)".
               Dim sqlquery As String = "select an_equ, an_equ + case when an_ad='defekt' then ' (Defekt)' ELSE '' END AS equ_lb from t_telefon_anlage where Left(an_equ,5) = '" & Replace(cbEqu.SelectedValue & "", "'", "''") & "' and anlageId=" & m_AnlageId & " order by an_equ"
               Dim dt As DataTable = m_datasource.RunQuery(sqlquery)

               cbEquGanz.ValueMember = "an_equ"
               cbEquGanz.DisplayMember = "equ_lb"
               cbEquGanz.DataSource = dt
               m_datasource.CloseConnection()
            End If
         End If

      Catch ex As Exception
      Finally
         If Not m_datasource Is Nothing Then
            m_datasource.CloseConnection()
         End If
      End Try
   End Sub
   Private Sub FillEQUDaTyp()
      Try
         ' lbDA.Tag holds the EQU whose DA and type are shown, so an unchanged selection runs no
         ' query. The LIKE with a trailing % also matches longer EQUs starting with the selected
         ' one; sorting by an_equ puts the exact one first. With no matching row, Rows(0) throws
         ' and the labels keep their old text.
         If lbDA.Tag & "" <> cbEquGanz.SelectedValue & "" Then
            m_datasource.OpenConnection()
            Dim dr As DataRow = m_datasource.RunQuery("select an_equ,an_da,an_type from t_telefon_anlage where an_equ like '" & Replace(cbEquGanz.SelectedValue & "", "'", "''") & "%' and anlageid=" & m_AnlageId & " order by an_equ").Rows(0)
            lbDA.Text = dr.Item("an_da").ToString
            lbTyp.Text = dr.Item("an_type").ToString
            m_datasource.CloseConnection()
            ' Set only after both labels are filled, so a failed lookup is tried again next time.
            lbDA.Tag = cbEquGanz.SelectedValue
         ElseIf cbEquGanz.SelectedValue & "" = String.Empty Then
            lbDA.Text = ""
            lbTyp.Text = ""
            lbDA.Tag = Nothing
         End If

      Catch ex As Exception
      Finally
         If Not m_datasource Is Nothing Then
            m_datasource.CloseConnection()
         End If
      End Try
   End Sub
   ''' <summary>
   ''' Shows the section header in red when the row has a PNR but no IDENT, otherwise in black.
   ''' </summary>
   Private Sub FillPerson(ByVal dr As DataRow)
      Try
         If dr.Item("PNR") & "" <> String.Empty AndAlso dr.Item("IDENT") & "" = String.Empty Then
            Label12.Text = "Angaben zur Person - IPA Daten nicht korrekt!"
            Label12.ForeColor = Drawing.Color.Red
         Else
            Label12.Text = "Angaben zur Person"
            Label12.ForeColor = Drawing.Color.Black
         End If
         ' A missing column throws, and the labels after it stay unfilled because the error is
         ' swallowed.
         lbPNR.Text = dr.Item("pnr").ToString
         lbVName.Text = dr.Item("vnam").ToString
         lbNName.Text = dr.Item("fnam").ToString
         lbAbtIpa.Text = dr.Item("dstnrzk").ToString
         tbHandyNr.Text = dr.Item("handy").ToString
         lbHauptanschluss.Text = dr.Item("hauptnummer").ToString
         llbklappe.Text = dr.Item("klappe").ToString


      Catch ex As Exception

      End Try
   End Sub
   Private Sub FillBelegungsdaten(PNR As String)
      Try
         m_datasource.OpenConnection()
         Dim strquery As String = "select anlagenliegids from t_tel_anlagen where anlageid=" & m_AnlageId
         Dim LieIDs As String = m_datasource.RunQuery(strquery).Rows(0).Item("anlagenliegids").ToString
         Dim strSQL As String = My.Resources.sqlBelegungsdaten.Replace("@pnr", "'" & Replace(PNR, "'", "''") & "'")
         strSQL = strSQL.Replace("@liegids", LieIDs)
         Dim dt As DataTable = m_datasource.RunQuery(strSQL)
         ' Only the first row is used. After it is shown, CheckEndstellen compares its room-book
         ' number with the endpoint one.
         If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            lbTuerschild.Text = dr.Item("Tuersnr").ToString 'TELEFON.TUERSCHILD
            lbRaumbuchnr.Text = dr.Item("Raumbuchnummer").ToString 'TELEFON.RAUMBUCHNR
            lbRkvId.Text = dr.Item("raum_id").ToString  'R.RKV_ID
            lbAbt.Text = dr.Item("abteilung").ToString  'TELEFON.ABTEILUNG

            m_datasource.CloseConnection()
            CheckEndstellen()
         Else
            lbTuerschild.Text = "" 'TELEFON.TUERSCHILD
            lbRaumbuchnr.Text = "" 'TELEFON.RAUMBUCHNR
            lbRkvId.Text = "" 'R.RKV_ID
            lbWarnung.Text = "Achtung keine Belegungsdaten zur PNR gefunden!"
         End If


      Catch ex As Exception

      Finally
         If Not m_datasource Is Nothing Then
            m_datasource.CloseConnection()
         End If
      End Try


   End Sub
   ''' <summary>
   ''' With ClearVTData False, the distributor and endpoint labels and lbRaumbuchnr keep their
   ''' values. The door sign, room id, department and warning are always cleared.
   ''' </summary>
   Private Sub ClearBelegungsdaten(ClearVTData As Boolean)
      lbTuerschild.Text = ""
      If ClearVTData Then
         lbTuerschildEnd.Text = ""
         lbTuerschildVerteiler.Text = ""
         lbRaumbuchnr.Text = ""
         lbRaumbuchEnd.Text = ""
      End If
      lbRkvId.Text = ""
      lbAbtIpa.Text = ""
      lbWarnung.Text = ""
   End Sub
   ''' <summary>
   ''' Plain, case-sensitive text comparison: two empty labels count as equal and clear the warning,
   ''' while "A1" against "a1" raises it.
   ''' </summary>
   Private Sub CheckEndstellen()
      If lbRaumbuchnr.Text <> lbRaumbuchEnd.Text Then
         lbWarnung.Text = "Achtung: Belegungsdaten stimmen nicht mit der Raumbuchnr. Endstelle überein"
      Else
         lbWarnung.Text = ""
      End If
   End Sub
   Private Sub cbApparateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbApparateType.SelectedIndexChanged
      GetHersteller(cbApparateType.SelectedValue)
   End Sub
   ''' <summary>
   ''' Order matters: inserts and cables are filled before the endpoint room-book number is read.
   ''' The distributor's room-book number is read before its door-sign number, and the comparison
   ''' comes last.
   ''' </summary>
   Private Sub cbVerteilerNr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVerteilerNr.SelectedIndexChanged
      FillInsertCombo()
      FillInsertTypeCombo()
      FillVerteilerKabelCombo()
      GetRBNRVerteiler()
      GetTSNRVerteiler()
      GetRBNREndstelle()
      GetTSNREndstelle()
      CheckEndstellen()

   End Sub
   ''' <summary>
   ''' Also fires when FillAnlagenDaten sets cbEqu, which is how the full EQU list follows the
   ''' group.
   ''' </summary>
   Private Sub cbEqu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEqu.SelectedIndexChanged
      FillEQUGanzCombo()
   End Sub
   ''' <summary>
   ''' SelectionChangeCommitted fires only on a user choice, not when code sets SelectedValue, so
   ''' code that changes the cable must call this handler itself.
   ''' </summary>
   Private Sub cbVerteilerkabel_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbVerteilerkabel.SelectionChangeCommitted
      FillInsertCombo()
      FillInsertTypeCombo()
      GetRBNREndstelle()
      GetTSNREndstelle()
      CheckEndstellen()

   End Sub
   Private Sub cbEquGanz_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEquGanz.SelectedIndexChanged
      FillEQUDaTyp()
   End Sub
   ''' <summary>
   ''' A non-Nothing Tag suppresses the handler while the list is being filled. Comparing with
   ''' m_AnlageId makes the work run once, even though this and the SelectedValueChanged handler
   ''' both fire for one change. The new plant is stored in the settings, and the search is repeated
   ''' only when a search field holds text.
   ''' </summary>
   Private Sub cbAnlagen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAnlagen.SelectedIndexChanged

      If cbAnlagen.Tag Is Nothing Then
         If m_AnlageId <> cbAnlagen.SelectedValue Then
            m_AnlageId = cbAnlagen.SelectedValue
            My.Settings.AnlagenID = m_AnlageId
            My.Settings.Save()
            If tbKlappe.Text <> String.Empty OrElse tbSuchText.Text <> String.Empty Then
               cmdSuchen_Click(Nothing, Nothing)
            End If
         End If


      End If
   End Sub

   ''' <summary>
   ''' Same body as the SelectedIndexChanged handler; whichever runs second finds m_AnlageId already
   ''' equal and does nothing.
   ''' </summary>
   Private Sub cbAnlagen_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbAnlagen.SelectedValueChanged
      If cbAnlagen.Tag Is Nothing Then
         If m_AnlageId <> cbAnlagen.SelectedValue Then
            m_AnlageId = cbAnlagen.SelectedValue
            My.Settings.AnlagenID = m_AnlageId
            My.Settings.Save()
            If tbKlappe.Text <> String.Empty OrElse tbSuchText.Text <> String.Empty Then
               cmdSuchen_Click(Nothing, Nothing)
            End If
         End If

      End If
   End Sub
   Private Sub pbApparateEdit_Click(sender As Object, e As EventArgs) Handles pbApparateEdit.Click
      Dim myForm As New TelApparateEdit(m_datasource)
      myForm.StartPosition = FormStartPosition.CenterParent
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = "Apparate bearbeiten..."

      ' The handset list is reloaded only when the dialog ends with OK: unbound first, so that
      ' FillApparateCombo loads it again, and the extension's type is selected again. Unbinding
      ' clears the display member, which the value member sets again only when it changes.
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         'korrekt eingegeben, Daten in DB eingetragen
         Dim apparateTyp As String = cbApparateType.SelectedValue & ""
         cbApparateType.DataSource = Nothing
         cbApparateType.ValueMember = ""
         FillApparateCombo()
         cbApparateType.SelectedValue = apparateTyp
      End If
      myForm.Dispose()

   End Sub

   ''' <summary>
   ''' The dialog result is not checked, and nothing on this form is reloaded afterwards.
   ''' </summary>
   Private Sub pbEquEdit_Click(sender As Object, e As EventArgs) Handles pbEquEdit.Click
      Dim myForm As New TelEquEdit(m_datasource, m_AnlageId, cbAnlagen.Text)
      myForm.StartPosition = FormStartPosition.CenterParent
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = "Anlage bearbeiten..."

      myForm.ShowDialog(ParentForm)
      myForm.Dispose()


   End Sub

   Private Sub pbKabelEdit_click(sender As Object, e As EventArgs) Handles pbKabelEdit.Click
      ' The dialog is opened for the currently selected distributor, cable, insert and plant.
      Dim myForm As New TelKabelEdit(m_datasource, cbVerteilerNr.SelectedValue, cbVerteilerkabel.SelectedValue, cbInsert.SelectedValue.ToString, m_AnlageId)
      myForm.StartPosition = FormStartPosition.CenterParent
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = " Kabel bearbeiten..."
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         ' The cable list's key is cleared, so that it is loaded again with the distributors; the
         ' reloaded distributors select their first one, so the extension's distributor, cable and
         ' inserts are selected again, and the room numbers follow the cable.
         Dim verteiler As String = cbVerteilerNr.SelectedValue & ""
         Dim kabel As String = cbVerteilerkabel.SelectedValue & ""
         Dim insert As String = cbInsert.SelectedValue & ""
         Dim insertTyp As String = cbInsertType.SelectedValue & ""
         cbVerteilerkabel.Tag = Nothing
         FillVerteilerCombo()
         cbVerteilerNr.SelectedValue = verteiler
         cbVerteilerkabel.SelectedValue = kabel
         ' Called directly because setting SelectedValue from code does not raise
         ' SelectionChangeCommitted. It refills inserts and the endpoint room numbers before the
         ' old insert values are selected again.
         cbVerteilerkabel_SelectionChangeCommitted(cbVerteilerkabel, EventArgs.Empty)
         cbInsert.SelectedValue = insert
         cbInsertType.SelectedValue = insertTyp
      End If
      myForm.Dispose()

   End Sub

   Private Sub pbAnlageEdit_Click(sender As Object, e As EventArgs) Handles pbAnlageEdit.Click
      Dim myForm As New telAnlagenEdit(m_datasource, cbAnlagen.SelectedValue)
      myForm.StartPosition = FormStartPosition.CenterParent
      myForm.Dock = DockStyle.Fill
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = "Anlagen bearbeiten..."
      ' On OK the plant list is reloaded, so renamed or added plants appear.
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         FillAnlagenCombo()
      End If
      myForm.Dispose()

   End Sub

   Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
      saveDaten()
   End Sub
   ''' <summary>
   ''' Takes over a matching row that has no Klappe, then validates the fields, then updates the
   ''' extension and, separately, the mobile number. The statements run on one connection without a
   ''' transaction, so any step already run stays done when a later one fails.
   ''' </summary>
   Private Sub saveDaten()
      Try
         m_datasource.OpenConnection()
         Dim conn As System.Data.Common.DbConnection = m_datasource.Connection
         Dim cmd As System.Data.Common.DbCommand = conn.CreateCommand
         'test Daten schon vorhanden?
         cmd.CommandText = "SELECT ID FROM T_TELEFON WHERE (KLAPPE IS NULL OR LEN(KLAPPE)=0) AND VERTEILERNR=@verteilernr AND VERTEILERKABEL1=@verteilerkabel1"
         AddParameter(cmd, "@verteilernr", cbVerteilerNr.Text & "")
         AddParameter(cmd, "@verteilerkabel1", cbVerteilerkabel.Text & "")
         Dim result As Object = cmd.ExecuteScalar()
         If result IsNot Nothing Then
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT PAAR1 FROM T_TELEFON WHERE ID=@id"
            AddParameter(cmd, "@id", result)
            Dim Paardrinn As String = cmd.ExecuteScalar() & ""
            ' PAAR1 is copied into tbPaar1 before the checks below, so a taken-over value is
            ' validated and saved with the update.
            If Paardrinn <> String.Empty AndAlso MsgBox("Wollen Sie bereits definierte PAAR1 (" & Paardrinn & ") übernehmen?", vbQuestion + vbYesNo, "Paar1 übernehmen...") = MsgBoxResult.Yes Then
               tbPaar1.Text = Paardrinn
            End If
            ' Reuses the @id parameter added for the PAAR1 query.
            cmd.CommandText = "DELETE FROM T_TELEFON WHERE ID=@id"
            cmd.ExecuteNonQuery()
         End If
         Dim strSQL As String = ""
         Dim IsSaved As Boolean = False
         ' AndAlso stops at the first check that returns False, and the update is then skipped.
         ' tbVerteilerkabel3 is checked as "Verteilerkabel 2" and saved to column verteilerkabel2,
         ' and tbVerteilerkabel2 to verteilerkabel3; keep these pairs together when changing them.
         If sonderzeichen(tbHauptkabel.Text, "Hauptkabel") AndAlso sonderzeichen(tbPaar1.Text, "Paar 1") AndAlso sonderzeichen(tbPost.Text, "Post Verrechnungsnummer") AndAlso _
         sonderzeichen(tbPaar2.Text, "Paar 2") AndAlso sonderzeichen(tbVerteilerkabel3.Text, "Verteilerkabel 2") AndAlso sonderzeichen(tbPaar3.Text, "Paar 3") AndAlso _
         sonderzeichen(tbKlappenbez.Text, "Klappenbezeichnung") AndAlso sonderzeichen(tbDosenNr.Text, "Dosennummer") AndAlso sonderzeichen(tbAnmerkung.Text, "Anmerkung") AndAlso _
         sonderzeichen(tbVerteilerkabel2.Text, "Verteilerkabel 3") Then


            ' The row is found by the current Klappe, main number and plant taken from
            ' GetAktuelleKlappe and GetAktuelleHauptNummer, not from the search fields.
            strSQL = "update t_telefon set klappenbezeichnung=@klappenbezeichnung,equ=@equ,da=@da,typ=@typ,"
            strSQL = strSQL & "apparatetyp=@apparatetyp,apparatehersteller=@apparatehersteller,dosennr=@dosennr,tinsert=@tinsert,inserttyp=@inserttyp,anmerkung=@anmerkung,"
            strSQL = strSQL & "hauptkabel=@hauptkabel,paar1=@paar1,postverrechnungsnr=@postverrechnungsnr,verteilerkabel1=@verteilerkabel1,"
            strSQL = strSQL & " paar2=@paar2,verteilerkabel2=@verteilerkabel2,paar3=@paar3,verteilernr=@verteilernr, " & _
              "raumbuchverteiler=@raumbuchverteiler,"
            strSQL = strSQL & " verteilerkabel3=@verteilerkabel3 where klappe=@klappe and hauptnummer=@hauptnummer and anlageid=@anlageid"
            cmd.Parameters.Clear()
            cmd.CommandText = strSQL
            AddParameter(cmd, "@klappenbezeichnung", tbKlappenbez.Text & "")
            AddParameter(cmd, "@equ", cbEquGanz.SelectedValue & "")
            AddParameter(cmd, "@da", lbDA.Text & "")
            AddParameter(cmd, "@typ", lbTyp.Text & "")
            AddParameter(cmd, "@apparatetyp", cbApparateType.SelectedValue & "")
            AddParameter(cmd, "@apparatehersteller", lbHersteller.Text & "")
            AddParameter(cmd, "@dosennr", tbDosenNr.Text & "")
            AddParameter(cmd, "@tinsert", cbInsert.SelectedValue & "")
            AddParameter(cmd, "@inserttyp", cbInsertType.SelectedValue & "")
            AddParameter(cmd, "@anmerkung", tbAnmerkung.Text & "")
            AddParameter(cmd, "@hauptkabel", tbHauptkabel.Text & "")
            AddParameter(cmd, "@paar1", tbPaar1.Text & "")
            AddParameter(cmd, "@postverrechnungsnr", tbPost.Text & "")
            AddParameter(cmd, "@verteilerkabel1", cbVerteilerkabel.SelectedValue & "")
            AddParameter(cmd, "@paar2", tbPaar2.Text & "")
            AddParameter(cmd, "@verteilerkabel2", tbVerteilerkabel3.Text & "")
            AddParameter(cmd, "@paar3", tbPaar3.Text & "")
            AddParameter(cmd, "@verteilernr", cbVerteilerNr.SelectedValue & "")
            AddParameter(cmd, "@raumbuchverteiler", lbRaumbuchVerteiler.Text & "")
            AddParameter(cmd, "@verteilerkabel3", tbVerteilerkabel2.Text & "")
            AddParameter(cmd, "@klappe", GetAktuelleKlappe() & "")
            AddParameter(cmd, "@hauptnummer", GetAktuelleHauptNummer() & "")
            AddParameter(cmd, "@anlageid", m_AnlageId)
            cmd.ExecuteNonQuery()
            IsSaved = True
         End If

         ' Runs whether or not the extension update ran; a mobile number of only blanks is not
         ' written.
         If Trim(tbHandyNr.Text) <> "" Then
            Dim strHandyUpdate As String = "update ixTelefonbuch set handy=@handy where pnr=@pnr"

            cmd.Parameters.Clear()
            cmd.CommandText = strHandyUpdate
            AddParameter(cmd, "@handy", tbHandyNr.Text & "")
            AddParameter(cmd, "@pnr", lbPNR.Text & "")
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cmd = Nothing

         End If

         m_datasource.CloseConnection()
         ' The success message refers only to the extension update, not to the mobile number.
         If IsSaved Then
            MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)
         End If


      Catch ex As Exception
         ' One generic message covers every step, including the delete and the PAAR1 takeover.
         MsgBox("Es ist ein Fehler beim Speichern aufgetreten!", MsgBoxStyle.Critical)
      Finally
         If Not m_datasource Is Nothing Then
            m_datasource.CloseConnection()
         End If

      End Try
   End Sub
   ''' <summary>
   ''' Builds a provider-neutral parameter. Nothing is stored as DBNull and other values keep their
   ''' own type, so the provider infers it. Callers that append "" pass an empty string rather than
   ''' Nothing.
   ''' </summary>
   Private Shared Sub AddParameter(ByVal cmd As System.Data.Common.DbCommand, ByVal name As String, ByVal value As Object)
      Dim p As System.Data.Common.DbParameter = cmd.CreateParameter()
      p.ParameterName = name
      p.Value = If(value Is Nothing, CObj(DBNull.Value), value)
      cmd.Parameters.Add(p)
   End Sub
   ''' <summary>
   ''' On OK the free-text search is cleared and the current Klappe and main number are placed in
   ''' the search fields before NeueSuche, so the new record is shown; the two person links below
   ''' follow the same pattern.
   ''' </summary>
   Private Sub llNeuanlage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbNeuanlage.LinkClicked
      Dim myForm As New TelNeuanlageKlappe(m_datasource, GetAktuelleKlappe, GetAktuelleHauptNummer, m_AnlageId, cbAnlagen.Text)
      myForm.Text = "Neue Klappe anlegen ..."
      myForm.StartPosition = FormStartPosition.CenterParent
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         tbSuchText.Text = ""
         tbKlappe.Text = GetAktuelleKlappe()
         tbHauptnummer.Text = GetAktuelleHauptNummer()
         NeueSuche()
      End If
      myForm.Dispose()
   End Sub

   Private Sub llbPerson_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbPerson.LinkClicked
      ' "vorhanden" is passed as given to the dialog together with the security policy.
      Dim myForm As New TelPersonKlappeZuordnen(m_datasource, GetAktuelleKlappe, GetAktuelleHauptNummer, "vorhanden", cbAnlagen.Text, m_AnlageId, m_SecPolicy)
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = " Person zu einer Klappe hinzufügen ..."
      myForm.StartPosition = FormStartPosition.CenterParent
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         tbSuchText.Text = ""
         tbKlappe.Text = GetAktuelleKlappe()
         tbHauptnummer.Text = GetAktuelleHauptNummer()
         NeueSuche()
      End If
      myForm.Dispose()
   End Sub

   Private Sub llbPersonAndKlappe_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbPersonAndKlappe.LinkClicked
      Dim myForm As New TelPersAndereKlappe(m_datasource, lbVName.Text, lbNName.Text, GetAktuellePNR, GetAktuelleHauptNummer, cbAnlagen.Text, m_AnlageId)
      myForm.Icon = Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
      myForm.Text = "Person einer Klappe zuordnen ..."
      myForm.StartPosition = FormStartPosition.CenterParent
      If myForm.ShowDialog(ParentForm) = DialogResult.OK Then
         tbSuchText.Text = ""
         tbKlappe.Text = GetAktuelleKlappe()
         tbHauptnummer.Text = GetAktuelleHauptNummer()
         NeueSuche()
      End If
      myForm.Dispose()
   End Sub

End Class
