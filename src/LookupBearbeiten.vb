' Edits the wi_lookup entries of one type, given to the constructor, and shows them in the
' dgLookup grid. Loading fills the grid through load_lookup, which also keeps the loaded DataTable
' for cmdSave. Single rows are deleted with the grid's delete button and added from the two text
' boxes, while edited rows are written back together by the save button. Each database action
' opens the connection, runs its statement in its own transaction and closes the connection in
' Finally or Catch.
Imports TORTERIO.XMLStructure
Imports DRARALIOSecure

Public Class LookupBearbeiten

    Dim m_datasource As TORTERIODataSource
    Dim m_SecPolicy As DRARALIOSecurityPolicy
    ''' <summary>
    ''' Every query, insert, update and delete of the control is limited to this type value.
    ''' </summary>
    Dim m_WiType As String

    ''' <summary>
    ''' Replaced on each load_lookup call; cmdSave reads the row states from it, so it must be the
    ''' table bound to the grid.
    ''' </summary>
    Dim m_LookupDatatable As DataTable

    Public Sub New(ByVal Datasource As TORTERIODataSource, wiType As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_datasource = Datasource
        m_WiType = wiType

        ' Only the designer-defined columns appear, so the extra short_alt column from the query
        ' is not shown automatically.
        dgLookup.AutoGenerateColumns = False


    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil; Nothing becomes an empty literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

    Private Sub LookupBearbeiten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbLookupType.Text = m_WiType

        load_lookup()
    End Sub

    Public Sub load_lookup()

        Try

            m_datasource.OpenConnection()
            ' short_alt is a copy of short taken at load time and serves as the row key, because
            ' the user may edit short in the grid.
            Dim dt As DataTable = m_datasource.RunQuery("select type,short,long,short as short_alt from wi_lookup where type='" & SqlText(m_WiType) & "'")

            m_LookupDatatable = dt

            dgLookup.DataSource = dt

            m_datasource.CloseConnection()

        Catch ex As Exception

            MsgBox("Beim Laden der Liste ist ein Fehler aufgetreten", MsgBoxStyle.Critical)

        Finally
            If (Not m_datasource Is Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try

    End Sub

    Private Sub dgLookup_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLookup.CellContentClick

        ' A header click has index -1 and is ignored.
        If e.RowIndex >= 0 Then
            If e.ColumnIndex >= 0 Then
                Dim row As DataGridViewRow = dgLookup.Rows(e.RowIndex)
                ' Only a click in the delete button column does anything; clicks in other cells
                ' fall through.
                If dgLookup.Columns(e.ColumnIndex).Name = colDelLookup.Name Then
                    'Button
                    If MsgBox("Wollen Sie den Lookupwert wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Try
                            m_datasource.OpenConnection()
                            'TRANSAKTION BEGINN
                            Dim t As System.Data.Common.DbTransaction = m_datasource.Connection.BeginTransaction
                            ' Create a Command object bound to the open connection
                            Dim c As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                            ' Uses the short value as loaded (short_alt) as the key, so an unsaved
                            ' edit of the cell does not change which row is deleted.
                            Dim strSQL As String = "delete from wi_lookup where type='" & SqlText(m_WiType) & "' and short='" & SqlText(DirectCast(row.DataBoundItem, DataRowView)("short_alt").ToString) & "'"

                            c.CommandText = strSQL
                            c.Transaction = t
                            c.ExecuteNonQuery()
                            t.Commit()

                            ' The grid row is only removed after the commit, so if the delete
                            ' fails the row stays visible.
                            dgLookup.Rows.Remove(row)

                            c.Dispose()
                            c = Nothing

                            m_datasource.CloseConnection()
                        Catch ex As Exception
                            MsgBox("Fehler beim Löschen des Lookupwertes", MsgBoxStyle.Critical)
                        Finally
                            If (Not m_datasource Is Nothing) Then
                                m_datasource.CloseConnection()
                            End If
                        End Try
                    End If
                End If
            End If
        End If


    End Sub


    Private Sub cmdAddLookup_Click(sender As Object, e As EventArgs) Handles cmdAddLookup.Click
        Try
            ' Both text boxes must be filled; if either is empty nothing happens and no message is
            ' shown.
            If tbLookupLong.Text <> "" And tbLookupShort.Text <> "" Then


                m_datasource.OpenConnection()
                ' The insert only runs when no row of this type has the same short and long pair.
                If m_datasource.RunQuery("select count(short) as cnt from wi_lookup where type='" & SqlText(m_WiType) & "' and short='" & SqlText(tbLookupShort.Text) & "' and long='" & SqlText(tbLookupLong.Text) & "'").Rows(0).Item("cnt") = 0 Then
                    'TRANSAKTION BEGINN
                    Dim t As System.Data.Common.DbTransaction = m_datasource.Connection.BeginTransaction
                    ' Create a Command object bound to the open connection
                    Dim c As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                    ' short_alt is not inserted; load_lookup derives it from short when it reads
                    ' the table again.
                    Dim strSQL As String = "insert into wi_lookup(type,short,long) values('" & SqlText(m_WiType) & "','" & SqlText(tbLookupShort.Text) & "','" & SqlText(tbLookupLong.Text) & "')"

                    c.CommandText = strSQL
                    c.Transaction = t
                    c.ExecuteNonQuery()
                    t.Commit()

                    c.Dispose()
                    c = Nothing

                    m_datasource.CloseConnection()
                    MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)
                    ' Reloading replaces m_LookupDatatable and the grid source, so unsaved edits
                    ' in the grid are lost at this point.
                    load_lookup()
                    tbLookupLong.Text = ""
                    tbLookupShort.Text = ""
                Else
                    MsgBox("Eintrag schon vorhanden", MsgBoxStyle.Exclamation)
                End If

            End If

        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten", MsgBoxStyle.Critical)
        Finally
            If (Not m_datasource Is Nothing) Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Closes the form that hosts this control, not just the control.
        ParentForm.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try

            m_datasource.OpenConnection()

            Dim sqlCommand As String
            ' The @ markers are plain text inside quotes and are replaced by string substitution
            ' below, not bound as parameters.
            sqlCommand = "update wi_lookup set short='@short', long='@long' where short='@s_alt' and type='" & SqlText(m_WiType) & "'"

            Dim c As System.Data.Common.DbCommand

            ' Create a Command object bound to the open connection
            c = m_datasource.Connection.CreateCommand
            Dim SQL As String

            ' Only rows in the Modified state are written; other row states are skipped.
            For Each row As DataRow In m_LookupDatatable.Rows
                Select Case row.RowState
                    Case DataRowState.Modified
                        'Zeile geaendert
                        'Update der Daten
                        Dim t As System.Data.Common.DbTransaction = m_datasource.Connection.BeginTransaction

                        SQL = sqlCommand
                        SQL = SQL.Replace("@short", SqlText(row("short").ToString))
                        SQL = SQL.Replace("@long", SqlText(row("long").ToString))
                        ' Example: a row loaded with short A and edited to B gives set short='B'
                        ' where short='A'.
                        SQL = SQL.Replace("@s_alt", SqlText(row("short_alt").ToString))

                        c.Transaction = t
                        c.CommandText = SQL

                        c.ExecuteNonQuery()
                        t.Commit()
                        ' The saved short label is the key of the next update.
                        row("short_alt") = row("short")
                        ' Marks the row Unchanged, so a second save does not write it again.
                        row.AcceptChanges()
                End Select
            Next

            c.Dispose()
            m_datasource.CloseConnection()

        Catch ex As Exception
            ' On an error, rows already committed earlier in the loop stay saved and keep their
            ' accepted state.
            m_datasource.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!", MsgBoxStyle.Critical, "Fehler ...")

        End Try

    End Sub
End Class
