' Lets the user view, filter, add, delete and edit rows of t_umnt_verteiler for one anlageid,
' shown in a grid joined with their matching t_telefon entries. On load, LoadFilter fills the
' distributor and cable combos, each headed by a "Bitte wählen..." entry, and restores the
' preselection; the combo handlers turn the selections into the m_VerteilerNr and m_VerteilerKabel
' filter fields and reload the grid through LoadKabel. Grid edits land in m_KabelDatatable and are
' written back by cmdSave, while add and delete go straight to the database and then reload or
' trim the grid. Each database step opens the shared connection of m_datasource, runs commands
' built with AddParameter and RunCommandQuery, and closes it again.
Imports System.Data.Common
Imports TORTERIO.XMLStructure

Public Class TelKabelEdit
    Dim m_datasource As TORTERIODataSource
    Dim m_SecPolicy As DRARALIOSecurityPolicy
    ''' <summary>
    ''' Table last loaded by LoadKabel and bound to the grid, so cell edits change its rows and
    ''' cmdSave can pick them out by RowState.
    ''' </summary>
    Dim m_KabelDatatable As DataTable
    ''' <summary>
    ''' Current filter values; Nothing means no filter on that column. Set by the constructor and
    ''' then by the combo handlers.
    ''' </summary>
    Dim m_VerteilerNr As String
    Dim m_VerteilerKabel As String
    Dim m_Insert As String

    ''' <summary>
    ''' Concatenated into each statement on t_umnt_verteiler, so reads, counts, updates and deletes
    ''' only touch rows with this anlageid and inserts carry it.
    ''' </summary>
    Dim m_AnlageID As Integer

    ''' <summary>
    ''' Only stores the arguments; no query runs until the Load event.
    ''' </summary>
    Sub New(ByVal Datasource As TORTERIODataSource, ByVal VerteilerNr As String, ByVal Verteilerkabel As String, ByVal Insert As String, ByVal anlageid As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_datasource = Datasource
        m_VerteilerNr = VerteilerNr
        m_VerteilerKabel = Verteilerkabel
        m_Insert = Insert

        ' With this off, the grid shows only its predefined columns rather than one per query
        ' column.
        dgKabel.AutoGenerateColumns = False
        m_AnlageID = anlageid
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub TelKabel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combos are filled first because LoadKabel takes its parameter values from their
        ' SelectedValue.
        LoadFilter()
        LoadKabel()
    End Sub
    Private Sub LoadKabel()
        Try
            m_datasource.OpenConnection()

            Dim filter As String = ""
            Dim command As DbCommand = m_datasource.Connection.CreateCommand

            If (m_VerteilerNr IsNot Nothing) Then
                filter = filter & " and VERT_VERTEILERNR = @verteilernr"
                ' The field only decides whether the clause is added; the bound value comes from
                ' the combo. Example: distributor "V1" selected and cable on the placeholder gives
                ' only " and VERT_VERTEILERNR = @verteilernr" with @verteilernr = "V1".
                AddParameter(command, "@verteilernr", cbVerteilerNr.SelectedValue)
            End If

            If (m_VerteilerKabel IsNot Nothing) Then
                filter = filter & " and VERT_KABEL = @kabel"
                AddParameter(command, "@kabel", cbKabel.SelectedValue)
            End If

            ' The four key columns are selected a second time under *_alt names; grid edits change
            ' the VERT_ columns but not these copies, so cmdSave can still find the row by its old
            ' key.
            Dim sqlString As String = " select T_TELEFON.klappe, T_TELEFON.hauptnummer, T_UMNT_VERTeiler.VERT_Kabel, T_UMNT_VERTeiler.VERT_VerteilerNr, T_UMNT_VERTeiler.VERT_InsertTyp, T_UMNT_VERTeiler.VERT_Insert, T_UMNT_VERTeiler.VERT_RBNrVerteiler, T_UMNT_VERTeiler.VERT_RBNr, T_UMNT_VERTeiler.VERT_Panell,"
            sqlString = sqlString & " vert_kabel as kabel_alt,vert_verteilernr as verteiler_alt,vert_inserttyp as inserttyp_alt,vert_insert as insert_alt "
            ' The right join keeps every distributor row even without a telephone match, leaving
            ' klappe and hauptnummer empty; a row matched by several telephone rows appears once
            ' per match.
            sqlString = sqlString & " FROM T_TELEFON RIGHT JOIN T_UMNT_VERTeiler ON (T_TELEFON.tinsert = T_UMNT_VERTeiler.VERT_Insert)  AND (T_TELEFON.verteilerkabel1 = T_UMNT_VERTeiler.VERT_Kabel) AND (T_TELEFON.verteilernr = T_UMNT_VERTeiler.VERT_VerteilerNr) and t_telefon.anlageid= t_umnt_verteiler.anlageid "
            ' The comparison with an empty string drops rows whose distributor number is empty or
            ' NULL, and gives the appended " and ..." clauses something to follow.
            sqlString = sqlString & " where VERT_VERTEILERNR >'' " & filter
            ' Sorted by the same four columns that key the row in delete and update.
            sqlString = sqlString & " and t_umnt_verteiler.anlageid=" & m_AnlageID & " ORDER BY T_UMNT_VERTeiler.VERT_VerteilerNr, T_UMNT_VERTeiler.VERT_Kabel, T_UMNT_VERTeiler.VERT_InsertTyp, T_UMNT_VERTeiler.VERT_Insert "

            command.CommandText = sqlString
            Dim dataTable As DataTable = RunCommandQuery(command)
            command.Dispose()

            ' Replacing the table discards any unsaved edits in the previous one.
            m_KabelDatatable = dataTable
            dgKabel.DataSource = dataTable

            m_datasource.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Laden der Liste ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (m_datasource IsNot Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub
    Private Sub LoadFilter()
        Try
            ' Filling the combos raises their handlers, which overwrite both fields, so the values
            ' passed in are kept first.
            Dim verteilerNr As String = m_VerteilerNr
            Dim verteilerKabel As String = m_VerteilerKabel
            m_datasource.OpenConnection()

            loadVerteilerKabel()
            loadVerteilerNr()

            ' Changing the selection raises the combo's SelectedIndexChanged handler, which reads
            ' both combos again and reloads data. The distributor comes first, because its handler
            ' refills the cable list.
            If (verteilerNr IsNot Nothing) Then
                cbVerteilerNr.SelectedValue = verteilerNr
            End If

            If (verteilerKabel IsNot Nothing) Then
                cbKabel.SelectedValue = verteilerKabel
            End If

            m_datasource.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Laden der Filter ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (m_datasource IsNot Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reacts only to clicks on the delete column; clicks elsewhere do nothing.
    ''' </summary>
    Private Sub dgKabel_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgKabel.CellContentClick
        ' A header click has index -1 and is ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            'Klick in die htelstelle
            Dim row As DataGridViewRow = Me.dgKabel.Rows(e.RowIndex)


            If Me.dgKabel.Columns(e.ColumnIndex).Name = Me.colDelKabel.Name Then
                m_datasource.OpenConnection()
                Dim testCommand As DbCommand = m_datasource.Connection.CreateCommand
                testCommand.CommandText = "select hauptkabel from t_telefon where hauptkabel=@hauptkabel"
                ' The t_telefon lookup is keyed by the row's distributor number cell, compared
                ' with hauptkabel.
                AddParameter(testCommand, "@hauptkabel", row.Cells("colVerteilerNr").Value.ToString())
                Dim table As DataTable = RunCommandQuery(testCommand)
                testCommand.Dispose()
                m_datasource.CloseConnection()
                ' Deletion is offered only when no t_telefon row matched; otherwise the warning
                ' below is shown and nothing is removed.
                If table.Rows.Count = 0 Then
                    If MsgBox("Wollen Sie das Kabel wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Try
                            m_datasource.OpenConnection()
                            Dim command As DbCommand = m_datasource.Connection.CreateCommand

                            Dim sqltext As String = " delete from  T_UMNT_Verteiler where VERT_VERTEILERNR=@verteilernr"
                            ' Distributor, cable, insert type and insert together with anlageid
                            ' identify the row, matching the update key in cmdSave.
                            sqltext = sqltext & " and VERT_KABEL=@kabel and VERT_INSERTTYP=@inserttyp and VERT_INSERT=@insert and anlageid=" & m_AnlageID

                            AddParameter(command, "@verteilernr", row.Cells("colVerteilerNr").Value.ToString())
                            AddParameter(command, "@kabel", row.Cells("colVerteilerKabel").Value.ToString())
                            AddParameter(command, "@inserttyp", row.Cells("colInsertTyp").Value.ToString())
                            AddParameter(command, "@insert", row.Cells("colInsert").Value.ToString())

                            command.CommandText = sqltext
                            command.ExecuteNonQuery()

                            ' Removing the grid row takes it out of the bound view; cmdSave writes
                            ' only Modified rows, so the deleted row is not sent again.
                            dgKabel.Rows.Remove(row)

                            command.Dispose()
                            command = Nothing

                            m_datasource.CloseConnection()
                        Catch ex As Exception
                            MsgBox("Fehler beim Löschen des Kabel", MsgBoxStyle.Critical)
                        Finally
                            If (m_datasource IsNot Nothing) Then
                                m_datasource.CloseConnection()
                            End If
                        End Try

                    End If
                Else
                    MsgBox("Es sind noch Klappen zugeordnet!", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub

    Private Sub cmdAddKabel_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddKabel.Click
        Try
            ' Each text box is checked with TelMain.sonderzeichen in turn; the first False result
            ' falls into an empty branch and the handler ends without saving.
            If TelMain.sonderzeichen(tbKabel.Text, "Kabel") = False Then
            ElseIf TelMain.sonderzeichen(tbVerteilerNr.Text, "VerteilerNr") = False Then
            ElseIf TelMain.sonderzeichen(tbInsertTyp.Text, "InsertTyp") = False Then
            ElseIf TelMain.sonderzeichen(tbInsert.Text, "Insert") = False Then
            ElseIf TelMain.sonderzeichen(tbPanell.Text, "Panell") = False Then
            ElseIf TelMain.sonderzeichen(tbRbnr.Text, "RBNr.") = False Then
            ElseIf TelMain.sonderzeichen(tbRbnrVert.Text, "RBNr-Verteiler") = False Then

            Else
                ' All seven fields must be filled, otherwise only the hint below is shown.
                If tbKabel.Text <> "" And tbVerteilerNr.Text <> "" And tbInsertTyp.Text <> "" And tbInsert.Text <> "" And tbPanell.Text <> "" And tbRbnr.Text <> "" And tbRbnrVert.Text <> "" Then

                    m_datasource.OpenConnection()
                    ' Counts rows that match all seven values plus anlageid; any match means the
                    ' entry already exists.
                    Dim sqlstring As String = "select count(vert_kabel) as cnt from t_umnt_verteiler where vert_kabel=@kabel and vert_verteilerNr=@verteilernr and vert_inserttyp=@inserttyp and vert_insert=@insert and vert_panell=@panell and vert_rbnr=@rbnr and vert_rbnrverteiler=@rbnrverteiler and anlageid=" & m_AnlageID
                    Dim countCommand As DbCommand = Me.m_datasource.Connection.CreateCommand
                    countCommand.CommandText = sqlstring
                    AddParameter(countCommand, "@kabel", tbKabel.Text)
                    AddParameter(countCommand, "@verteilernr", tbVerteilerNr.Text)
                    AddParameter(countCommand, "@inserttyp", tbInsertTyp.Text)
                    AddParameter(countCommand, "@insert", tbInsert.Text)
                    AddParameter(countCommand, "@panell", tbPanell.Text)
                    AddParameter(countCommand, "@rbnr", tbRbnr.Text)
                    AddParameter(countCommand, "@rbnrverteiler", tbRbnrVert.Text)
                    Dim table As DataTable = RunCommandQuery(countCommand)
                    countCommand.Dispose()

                    ' A count query always returns exactly one row, so Rows(0) is present even
                    ' when nothing matches.
                    If table.Rows(0)("cnt") = 0 Then
                        Dim command As DbCommand = Me.m_datasource.Connection.CreateCommand

                        Dim sqltext As String = "insert into t_umnt_Verteiler(vert_verteilernr,vert_Kabel,vert_inserttyp,vert_insert,vert_panell,vert_rbnr,vert_rbnrverteiler,anlageid) values(@verteilernr,@kabel,@inserttyp,@insert,@panell,@rbnr,@rbnrverteiler," & m_AnlageID & ")"
                        AddParameter(command, "@verteilernr", tbVerteilerNr.Text)
                        AddParameter(command, "@kabel", tbKabel.Text)
                        AddParameter(command, "@inserttyp", tbInsertTyp.Text)
                        AddParameter(command, "@insert", tbInsert.Text)
                        AddParameter(command, "@panell", tbPanell.Text)
                        AddParameter(command, "@rbnr", tbRbnr.Text)
                        AddParameter(command, "@rbnrverteiler", tbRbnrVert.Text)
                        command.CommandText = sqltext
                        command.ExecuteNonQuery()

                        command.Dispose()
                        command = Nothing

                        ' Closed before LoadKabel, which opens and closes the connection itself.
                        m_datasource.CloseConnection()

                        MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)
                        LoadKabel()

                        ' Only four fields are cleared; Panell, RBNr and RBNr-Verteiler keep their
                        ' text for the next entry.
                        tbInsertTyp.Text = ""
                        tbVerteilerNr.Text = ""
                        tbKabel.Text = ""
                        tbInsert.Text = ""
                    Else
                        MsgBox("Eintrag schon vorhanden", MsgBoxStyle.Exclamation)
                    End If

                Else
                    MsgBox("Zum Anlegen müssen alle Felder ausgefüllt werden", MsgBoxStyle.Information)
                End If
            End If

        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (m_datasource IsNot Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            m_datasource.OpenConnection()
            Dim sql As String = "update t_umnt_verteiler set vert_kabel=@kabel, "
            sql = sql & " vert_verteilernr=@verteilernr,vert_rbnrverteiler=@rbnrVerteiler,vert_panell=@panell, vert_inserttyp=@inserttyp, vert_insert=@insert,vert_rbnr=@rbnr"
            ' The new values come from the VERT_ columns, the WHERE from the *_alt copies, so a
            ' row whose key columns were edited is still found under its old key.
            sql = sql & " where vert_kabel=@saveK_alt and vert_verteilernr=@saveV_alt and vert_inserttyp=@saveIT_alt and vert_insert=@saveI_alt and anlageid=" & m_AnlageID
            Dim cmd As IDbCommand = m_datasource.Connection.CreateCommand()

            'jede Datenzeile der DataTable durchsuchen
            For Each row As DataRow In m_KabelDatatable.Rows
                Select Case row.RowState
                    Case DataRowState.Modified
                        ' One command object is reused for every modified row, so the previous
                        ' row's parameters must be cleared first.
                        cmd.Parameters.Clear()
                        AddParameter(cmd, "@kabel", row("vert_kabel"))
                        AddParameter(cmd, "@verteilernr", row("vert_verteilernr"))
                        AddParameter(cmd, "@rbnrVerteiler", row("vert_rbnrverteiler"))
                        AddParameter(cmd, "@panell", row("vert_panell"))
                        AddParameter(cmd, "@inserttyp", row("vert_inserttyp"))
                        AddParameter(cmd, "@insert", row("vert_insert"))
                        AddParameter(cmd, "@rbnr", row("vert_rbnr"))

                        AddParameter(cmd, "@saveK_alt", row("kabel_alt"))
                        AddParameter(cmd, "@saveV_alt", row("verteiler_alt"))
                        AddParameter(cmd, "@saveIT_alt", row("inserttyp_alt"))
                        AddParameter(cmd, "@saveI_alt", row("insert_alt"))
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()
                End Select
            Next

            cmd.Dispose()

            m_datasource.CloseConnection()
            MsgBox("Liste der Kabel wurde aktualliesiert", MsgBoxStyle.Information)
            ' When the form is shown modally, setting DialogResult closes it with OK.
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            m_datasource.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!", MsgBoxStyle.Critical, "Fehler ...")
        End Try

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub loadVerteilerNr()
        Try
            m_datasource.OpenConnection()

            cbVerteilerNr.ValueMember = "verteilernr"
            ' One entry per distinct distributor number of this anlageid, sorted; the alias
            ' becomes the ValueMember.
            Dim table As DataTable = m_datasource.RunQuery("select distinct(VERT_VerteilerNr) as verteilernr from t_umnt_verteiler where anlageid=" & m_AnlageID & " order by verteilernr")
            Dim row As DataRow = table.NewRow
            row("verteilernr") = "Bitte wählen..."

            ' The placeholder at index 0 is what the handlers map back to Nothing, meaning no
            ' distributor filter.
            table.Rows.InsertAt(row, 0)

            ' Binding selects the first entry, the placeholder.
            cbVerteilerNr.DataSource = table

            m_datasource.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Laden der Verteiler ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (m_datasource IsNot Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try

    End Sub
    Private Sub loadVerteilerKabel()
        Try
            m_datasource.OpenConnection()

            cbKabel.ValueMember = "verteilerkabel"
            Dim command As DbCommand = m_datasource.Connection.CreateCommand
            ' The cable list is limited to the current anlageid and, when m_VerteilerNr is set, to
            ' that distributor's cables; otherwise all cables of the anlageid are listed.
            Dim sqlString As String = "select distinct (VERT_KABEL) as verteilerkabel from T_UMNT_VERTEILER where anlageid=" & m_AnlageID
            If m_VerteilerNr IsNot Nothing Then
                sqlString = sqlString & " and vert_verteilernr=@verteilernr"
                AddParameter(command, "@verteilernr", m_VerteilerNr)
            End If
            sqlString = sqlString & " order by VERT_KABEL"

            command.CommandText = sqlString
            Dim table As DataTable = RunCommandQuery(command)
            command.Dispose()

            Dim row As DataRow = table.NewRow
            row("verteilerkabel") = "Bitte wählen..."
            ' Same placeholder scheme as the distributor list, so index 0 means no cable filter.
            table.Rows.InsertAt(row, 0)

            cbKabel.DataSource = table

            m_datasource.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Laden der Kabel ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (m_datasource IsNot Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Serves both the cbFilter check box and cable selection changes; it re-reads both combos but
    ''' reloads only the grid, not the cable list.
    ''' </summary>
    Private Sub cbFilter_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbFilter.CheckedChanged, cbKabel.SelectedIndexChanged
        m_VerteilerNr = cbVerteilerNr.SelectedValue
        m_VerteilerKabel = cbKabel.SelectedValue
        ' The placeholder text is compared as a value, so selecting it clears the filter field.
        If (m_VerteilerNr = "Bitte wählen...") Then
            m_VerteilerNr = Nothing
        End If
        If (m_VerteilerKabel = "Bitte wählen...") Then
            m_VerteilerKabel = Nothing
        End If
        LoadKabel()
    End Sub

    ''' <summary>
    ''' A new distributor selection first refreshes the cable list to that distributor's cables,
    ''' then the grid.
    ''' </summary>
    Private Sub cbverteiler_indexchanged(sender As Object, e As EventArgs) Handles cbVerteilerNr.SelectedIndexChanged
        m_VerteilerNr = cbVerteilerNr.SelectedValue
        m_VerteilerKabel = cbKabel.SelectedValue
        If (m_VerteilerNr = "Bitte wählen...") Then
            m_VerteilerNr = Nothing
        End If
        If (m_VerteilerKabel = "Bitte wählen...") Then
            m_VerteilerKabel = Nothing
        End If
        loadVerteilerKabel()
        LoadKabel()
    End Sub

    ''' <summary>
    ''' Every parameter is sent as a string, whatever the column or value type.
    ''' </summary>
    Private Sub AddParameter(ByVal command As IDbCommand, ByVal name As String, ByVal value As Object)
        Dim parameter As IDbDataParameter = command.CreateParameter()
        parameter.ParameterName = name
        parameter.DbType = DbType.String
        ' Convert.ToString turns Nothing and DBNull into an empty string, so an empty cell is
        ' written as an empty string, not NULL.
        parameter.Value = Convert.ToString(value)
        command.Parameters.Add(parameter)
    End Sub

    ''' <summary>
    ''' Reads the whole result into a new DataTable; the caller must have opened the connection and
    ''' disposes the command, while the reader is closed by the Using block.
    ''' </summary>
    Private Function RunCommandQuery(ByVal command As IDbCommand) As DataTable
        Dim table As New DataTable()
        Using reader As IDataReader = command.ExecuteReader()
            table.Load(reader)
        End Using
        Return table
    End Function
End Class
