' Lets the user find distributor cables of one plant that have no telephone flap ("klappe")
' assigned, and edit their pair, flap, main number and remark. On load the distributor combo is
' filled. Choosing a distributor refills the cable combo with free cables, and choosing a cable
' copies its stored pair into the pair filter box. The search builds one filtered query from the
' combos, text boxes and checkbox, binds the result to the grid and accepts changes, so later grid
' edits mark rows as Modified and enable saving. Saving writes every modified row back and then
' searches again; cancelling rejects the edits instead.
Imports TORTERIO.XMLStructure

Public Class TelFreierLeitungsweg
    Dim m_datasource As TORTERIODataSource
    Dim m_SecPolicy As DRARALIOSecurityPolicy
    Dim m_AnlageId As Int32

#Region "Formhandler"
    Public Sub New(ByVal DataSource As TORTERIODataSource, ByVal anlageid As Int32)

        InitializeComponent()
        m_datasource = DataSource
        m_AnlageId = anlageid
        ' The grid shows only the columns defined in the designer, not one per query column.
        dgKabel.AutoGenerateColumns = False
        ' Saving stays off until a grid cell changes, so there is nothing to save before the first
        ' search and edit.
        cmdSave.Enabled = False

        CType(hlp, TORTERIO.BLL.TORTERIOHelpProvider).InitializeHelpNamespaceFromType(GetType(TelMain))
    End Sub

    Private Sub freileitung_onload(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Call load_verteilernr()
    End Sub

#End Region

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling single quotes, e.g. O'Neil becomes
    ''' O''Neil. Nothing and DBNull become an empty string, so empty grid cells are written as ''
    ''' rather than NULL.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString().Replace("'", "''")
    End Function

#Region "Laden"

    Private Sub load_verteilernr()
        Try
            m_datasource.OpenConnection()
            cbVertnr.ValueMember = "verteilernr"

            Dim strsql As String

            strsql = "select distinct(VERT_VerteilerNr) as verteilernr from t_umnt_verteiler where anlageid=" & m_AnlageId & " order by verteilernr"

            Dim datatable As DataTable = m_datasource.RunQuery(strsql)

            Dim datarow As DataRow = datatable.NewRow
            ' The placeholder row sits at index 0. The cable query and the grid query compare the
            ' selected value with this exact text to mean "no filter", so the text must match in
            ' every comparison.
            datarow("verteilernr") = "Bitte wählen..."
            datatable.Rows.InsertAt(datarow, 0)
            Me.cbVertnr.DataSource = datatable
            m_datasource.CloseConnection()

        Catch ex As Exception
            MsgBox("Fehler beim Laden der Verteiler.", MsgBoxStyle.Critical)
        Finally
            If m_datasource IsNot Nothing Then
                ' The connection is closed here even when the query throws; the combo keeps its
                ' old items.
                m_datasource.CloseConnection()
            End If

        End Try
    End Sub


    Dim m_Vertnr As String

    Private Sub loadVerteilerKabel()

        Try
            m_datasource.OpenConnection()
            cbVertkabel.ValueMember = "verteilerkabel"

            Dim sqlstr As String
            sqlstr = "select distinct (VERT_KABEL) as verteilerkabel,klappe,paar1 from T_UMNT_VERTEILER a "
            sqlstr = sqlstr & " left join t_telefon b on a.vert_verteilernr = b.verteilernr and a.anlageid = b.anlageid and a.vert_kabel = b.verteilerkabel1 "
            ' The left join keeps cables that have no t_telefon row, as well as cables whose
            ' telephone row has an empty flap. Both count as free. DISTINCT covers cable, flap and
            ' pair together, so one cable can appear more than once if its telephone rows differ.
            sqlstr = sqlstr & " where a.anlageid =" & m_AnlageId & " and (b.klappe is null or len(b.klappe + '') = 0) "

            ' With the placeholder selected, the cables of all distributors of the plant are
            ' listed.
            If Me.cbVertnr.SelectedValue <> "Bitte wählen..." Then
                sqlstr = sqlstr & " and vert_verteilernr='" & SqlText(Me.cbVertnr.SelectedValue) & "'"

            End If

            sqlstr = sqlstr & " order by VERT_KABEL"

            Dim datatable As DataTable = m_datasource.RunQuery(sqlstr)

            Dim datarow As DataRow = datatable.NewRow
            datarow("verteilerkabel") = "Bitte wählen..."
            datatable.Rows.InsertAt(datarow, 0)
            Me.cbVertkabel.DataSource = datatable
            m_datasource.CloseConnection()

        Catch ex As Exception
            MsgBox("Fehler beim Laden der Kabel.", MsgBoxStyle.Critical)
        Finally
            If m_datasource IsNot Nothing Then
                m_datasource.CloseConnection()
            End If

        End Try
    End Sub

#End Region

#Region "Controlhandler"
    Private Sub cbVertnr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVertnr.SelectedIndexChanged

        loadVerteilerKabel()
    End Sub

    ''' <summary>
    ''' Copies the pair of the selected cable into the pair box, which the search then uses as a
    ''' filter. If only the placeholder is selected, its text goes into the query and matches
    ''' nothing, so the box is cleared.
    ''' </summary>
    Private Sub cbVertkabel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVertkabel.SelectedIndexChanged

        Try
            m_datasource.OpenConnection()
            Dim strsql As String = "select paar1 from t_telefon where verteilernr='" & SqlText(Me.cbVertnr.SelectedValue) & "' and verteilerkabel1='" & SqlText(Me.cbVertkabel.SelectedValue) & "' and anlageid=" & m_AnlageId
            Dim datatable As DataTable = m_datasource.RunQuery(strsql)
            If datatable.Rows.Count = 0 Then
                Me.tbPaar1.Text = ""
                m_status = "neu"
            Else
                ' Only the first matching telephone row is used if several exist.
                Dim datarow As DataRow = datatable.Rows(0)
                Me.tbPaar1.Text = datarow("paar1").ToString
                m_status = "bearbeiten"

            End If

            m_datasource.CloseConnection()

        Catch ex As Exception
            MsgBox("Fehler beim Laden von Paar1.", MsgBoxStyle.Critical)

        Finally
            If m_datasource IsNot Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Try
            m_datasource.OpenConnection()

            ' Only rows with the state Modified are written. dgbefuellen accepts changes after
            ' loading, so untouched rows stay Unchanged and are skipped. Added or deleted rows are
            ' ignored.
            For Each row As DataRow In m_datatable.Rows
                Select Case row.RowState
                    Case DataRowState.Modified
                        'Nun die Verteilerdaten Speichern
                        Dim sqlstr As String
                        ' The distributor row is matched by its distributor ID, distributor
                        ' number, cable and plant. Only the remark is written to it.
                        sqlstr = "update t_umnt_verteiler set bemerkung='" & SqlText(row("bemerkung")) & "' where vert_rbnrverteiler = '" & SqlText(row("vert_rbnrverteiler")) & "' and vert_verteilernr='" & SqlText(row("vert_verteilernr")) & "' and vert_kabel='" & SqlText(row("vert_kabel")) & "' and anlageid=" & m_AnlageId
                        Dim sqlcmd As Common.DbCommand = m_datasource.Connection.CreateCommand
                        sqlcmd.CommandText = sqlstr
                        sqlcmd.ExecuteNonQuery()

                        Dim datatable As DataTable
                        Dim SqlStr1 As String = "select paar1 from t_telefon where verteilernr='" & SqlText(row("vert_verteilernr")) & "' and verteilerkabel1='" & SqlText(row("vert_kabel")) & "' and anlageid=" & m_AnlageId
                        ' Whether a telephone row exists for this distributor and cable decides
                        ' between update and insert. For example, a first-time flap assignment
                        ' finds no row and inserts one.
                        datatable = m_datasource.RunQuery(SqlStr1)
                        'Nun die Telefondaten speichern
                        ' Wenn es diese bereits gibt dann
                        If Not datatable.Rows.Count = 0 Then
                            Dim sqlcmd1 As Common.DbCommand
                            Dim sqlstrUpdate As String

                            sqlcmd1 = m_datasource.Connection.CreateCommand

                            sqlstrUpdate = "update t_telefon set paar1='" & SqlText(row("paar1")) & "',klappe='" & SqlText(row("klappe")) & "',hauptnummer='" & SqlText(row("hauptnummer")) & "',inserttyp='" & SqlText(row("vert_inserttyp")) & "' where verteilernr = '" & SqlText(row("vert_verteilernr")) & "' and verteilerkabel1='" & SqlText(row("vert_kabel")) & "' and anlageid=" & m_AnlageId
                            sqlcmd1.CommandText = sqlstrUpdate
                            sqlcmd1.ExecuteNonQuery()
                        Else
                            ' sonst Insert
                            Dim SqlCmd2 As Common.DbCommand

                            SqlCmd2 = m_datasource.Connection.CreateCommand
                            Dim SqlStr2 As String

                            ' The plant ID is concatenated unquoted because it is an integer.
                            ' Every other value is quoted and escaped.
                            SqlStr2 = "insert into t_telefon(verteilernr,verteilerkabel1,paar1,klappe,hauptnummer,anlageid,inserttyp)values('" & SqlText(row("vert_verteilernr")) & "','" & SqlText(row("vert_kabel")) & "','" & SqlText(row("paar1")) & "','" & SqlText(row("klappe")) & "','" & SqlText(row("hauptnummer")) & "'," & m_AnlageId & ",'" & SqlText(row("vert_inserttyp")) & "')"
                            SqlCmd2.CommandText = SqlStr2
                            SqlCmd2.ExecuteNonQuery()
                        End If

                End Select
            Next

            MsgBox("Speicherung erfolgreich.", MsgBoxStyle.Information)

            ' Reloading also accepts changes and disables the save button, so saving the same rows
            ' twice needs new edits.
            Call dgbefuellen()

            m_datasource.CloseConnection()

        Catch ex As Exception
            ' An exception ends the loop at the failing row. The reload is skipped, so the grid
            ' keeps its edits and the save button stays enabled.
            MsgBox("Es ist ein Fehler beim Speichern aufgetreten.", MsgBoxStyle.Critical)
        Finally
            If m_datasource IsNot Nothing Then
                m_datasource.CloseConnection()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs the search with the current filters and rebinds the grid. It restores the previous
    ''' scroll position and selected row where they still fit.
    ''' </summary>
    Private Sub dgbefuellen()

        Try
            Dim iSaveFirstDisplayedScrollingRowIndex As Integer = dgKabel.FirstDisplayedScrollingRowIndex
            ' -100 marks "no row selected". It fails the > 0 test at the end, so no row is
            ' reselected.
            Dim iSaveSelectedIndex As Integer = -100

            If dgKabel.SelectedRows.Count > 0 Then
                iSaveSelectedIndex = dgKabel.SelectedRows(0).Index
            End If
            m_datasource.OpenConnection()

            Dim strsql As String = ""

            ' vtk_sort left-pads the cable name with '$' to seven characters so names of different
            ' lengths compare right-aligned. For example, '3' becomes '$$$$$$3' and '12' becomes
            ' '$$$$$12'. Longer names lose their leftmost characters.
            strsql = "select distinct VT.vert_rbnrverteiler,VT.vert_rbnr,VT.vert_kabel,Right('$$$$$$$' + VT.vert_kabel,7) as vtk_sort ,VT.vert_verteilernr,c.raumbuchnummer,vt.bemerkung,vt.vert_inserttyp, c.tuersnr , tel.klappe,tel.paar1,tel.hauptnummer,tel.id as telid "
            strsql = strsql & " from t_umnt_verteiler as VT LEFT JOIN  t_telefon TEL on (VT.vert_kabel=TEL.verteilerkabel1 and  VT.vert_verteilernr = TEL.verteilernr and VT.anlageid=TEL.anlageid)    "
            strsql = strsql & " LEFT  join qrr_raum as c on (VT.vert_rbnr = c.raumbuchnummer) "
            ' These conditions on the room columns, together with the length checks added later,
            ' drop every row that has no matching room. The room join therefore acts like an inner
            ' join.
            strsql = strsql & "where Left(VT.Lieg_Id,6)=Left(c.rkv_id,6) AND vt.anlageid =" & m_AnlageId

            ' Haupteilerkopf handling

            If Me.cbVertnr.SelectedValue <> "Bitte wählen..." Then
                strsql = strsql & " and  vt.vert_verteilernr='" & SqlText(Me.cbVertnr.SelectedValue) & "'"
            End If

            If Me.cbVertkabel.SelectedValue <> "Bitte wählen..." Then
                strsql = strsql & " and vt.vert_kabel='" & SqlText(Me.cbVertkabel.SelectedValue) & "'"
            End If

            If Trim(Me.tbPaar1.Text) <> "" Then
                ' '*' in a filter box becomes the SQL wildcard '%', e.g. 12* gives like '12%'.
                ' Text without '*' must match exactly. A pair filter also drops rows without a
                ' telephone row, because their pair is NULL.
                strsql = strsql & " and tel.Paar1 like '" & SqlText(Me.tbPaar1.Text.Replace("*", "%")) & "' "
            End If

            ' Unless "show all" is checked, only free lines are listed, meaning rows without a
            ' flap.
            If chkAlleAnzeigen.Checked = False Then
                strsql = strsql & " and (tel.klappe is null or len(tel.klappe + '') = 0) "
            End If

            strsql = strsql & " and  len (c.rkv_id + '') > 0 and len (c.tuersnr + '') > 0 "

            If Trim(Me.tbraumbnr.Text) <> "" Then
                strsql = strsql & " and c.raumbuchnummer like '" & SqlText(Me.tbraumbnr.Text.Replace("*", "%")) & "'"
            End If
            If Trim(Me.tbTuerschildnr.Text) <> "" Then
                strsql = strsql & " and c.tuersnr like '" & SqlText(Me.tbTuerschildnr.Text.Replace("*", "%")) & "' "
            End If

            If Trim(Me.tbBemerkung.Text) <> "" Then
                strsql = strsql & " and vt.bemerkung like '" & SqlText(Me.tbBemerkung.Text.Replace("*", "%")) & "' "
            End If

            If Trim(Me.tbKlappe.Text) <> "" Then
                strsql = strsql & " and tel.klappe like '" & SqlText(Me.tbKlappe.Text.Replace("*", "%")) & "' "
            End If

            If Trim(Me.tbHauptnummer.Text) <> "" Then
                strsql = strsql & " and tel.hauptnummer like '" & SqlText(Me.tbHauptnummer.Text.Replace("*", "%")) & "' "
            End If

            strsql = strsql & "   order by VT.vert_rbnrverteiler,VT.vert_verteilernr,Right('$$$$$$$' + VT.vert_kabel,7)"


            m_datatable = m_datasource.RunQuery(strsql)
            Me.dgKabel.DataSource = m_datatable
            ' Accepting changes right after binding makes every loaded row Unchanged. Only later
            ' grid edits become Modified and get picked up by cmdSave_Click.
            m_datatable.AcceptChanges()
            Me.cmdSave.Enabled = False
            m_datasource.CloseConnection()

            ' Both saved indices are applied only when positive and smaller than the new row
            ' count. For example, a selected row 5 is restored in a 10-row result but skipped in a
            ' 3-row result.
            If dgKabel.Rows.Count > iSaveFirstDisplayedScrollingRowIndex AndAlso iSaveFirstDisplayedScrollingRowIndex > 0 Then dgKabel.FirstDisplayedScrollingRowIndex = iSaveFirstDisplayedScrollingRowIndex
            If dgKabel.Rows.Count > iSaveSelectedIndex AndAlso iSaveSelectedIndex > 0 Then dgKabel.Rows(iSaveSelectedIndex).Selected = True

        Catch ex As Exception
            MsgBox("Fehler bei der Suche!", MsgBoxStyle.Exclamation)

        Finally
            If m_datasource IsNot Nothing Then
                m_datasource.CloseConnection()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Holds the result of the last search. Saving walks it, cancelling rejects its edits, and the
    ''' report receives it, unsaved edits included. It stays Nothing until the first search.
    ''' </summary>
    Dim m_datatable As DataTable
    Private Sub cmdSuche_Click(sender As Object, e As EventArgs) Handles cmdSuche.Click

        Call dgbefuellen()

    End Sub
    Dim m_ReportUe As ReportUebersicht
    Private Sub cmdBericht_Click(sender As Object, e As EventArgs) Handles cmdBericht.Click

        ' The report is given the current grid table and the plant, and is shown non-modally with
        ' this form as owner.
        m_ReportUe = New ReportUebersicht(m_datasource, m_AnlageId, "", "", "", "", "", "", "", "", "", "", "", m_datatable, "", "")
        m_ReportUe.Icon = System.Drawing.Icon.FromHandle(My.Resources.PlugInIcon.GetHicon())
        m_ReportUe.Show(Me)

    End Sub

    Dim m_status As String

    Private Sub dgKabel_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgKabel.CellValueChanged
        ' Any cell edit enables saving. A reload or a cancel disables it again.
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdAbbruch_Click(sender As Object, e As EventArgs) Handles cmdAbbruch.Click
        ' This reverts all unsaved grid edits to the state of the last load; before any search
        ' there is nothing to revert.
        If m_datatable IsNot Nothing Then m_datatable.RejectChanges()
        Me.cmdSave.Enabled = False

    End Sub
#End Region

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' Opens the topic for this form inside the compiled help file.
        TORTERIO.PlugInLib.PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelFrLtgweg")
    End Sub
End Class
