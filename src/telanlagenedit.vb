' Maintains the rows of t_tel_anlagen through a grid: new names are inserted directly, while name
' edits and removals stay in the bound DataTable until cmdSave_Click writes them. Selecting a row
' reads that row's anlagenliegids list, puts it into the sqlTelAnlageZuweisung resource query, and
' binds the result to dgLiegenschaft. Saving then stores the assignment rows marked "selected"
' back into anlagenliegids of the currently selected row. m_LastSelected_Id and
' m_FirstVisibleRowIndex carry the clicked row and the scroll position across each reload done by
' load_Dg.
Imports TORTERIO.XMLStructure

Public Class telAnlagenEdit
    ''' <summary>
    ''' Every query and command goes through this source, and each handler closes its connection in
    ''' a Finally block, even after an error.
    ''' </summary>
    Private m_datasource As TORTERIODataSource
    ''' <summary>
    ''' Holds an id as a string; it starts as the constructor argument and each cell click on
    ''' dgAnlagen replaces it.
    ''' </summary>
    Private m_AnlagenID As Object
    ''' <summary>
    ''' The table bound to dgAnlagen. Its row states decide what cmdSave_Click writes, and
    ''' CellValidating scans it for duplicate names. Each call to load_Dg replaces it.
    ''' </summary>
    Private m_datatable As DataTable
    ''' <summary>
    ''' The assignment table bound to dgLiegenschaft for the current selection; cmdSave_Click reads
    ''' its "selected" and "liegid" columns. It stays Nothing until a row has been selected.
    ''' </summary>
    Private m_datatableZuweisung As DataTable
    ''' <summary>
    ''' The value -1 means no row is remembered; otherwise load_Dg selects the row with this id
    ''' again after it reloads.
    ''' </summary>
    Private m_LastSelected_Id As Integer = -1
    ''' <summary>
    ''' The value -1 means no scroll position is restored after a reload.
    ''' </summary>
    Private m_FirstVisibleRowIndex As Integer = -1

    Public Sub New(ByVal datasource As TORTERIODataSource, ByVal anlagenid As String)
        InitializeComponent()

        m_datasource = datasource
        m_AnlagenID = anlagenid

        ' With automatic generation off, only the grids' predefined columns (colAnlageId,
        ' colAnlageName, colDelAnlage and so on) show the bound fields.
        dgAnlagen.AutoGenerateColumns = False

        dgLiegenschaft.AutoGenerateColumns = False

    End Sub

    Private Sub Telanlage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_Dg()
    End Sub

    Private Sub cmdAddAnlagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAnlagen.Click
        'hinzufügen von neuen Anlagen
        Try
            ' A name made only of spaces counts as empty. The insert goes on only if
            ' TelMain.sonderzeichen returns True for the text.
            If Len(Trim(tbanlagename.Text)) > 0 Then
                If TelMain.sonderzeichen(tbanlagename.Text, "Anlagename") = True Then
                    m_datasource.OpenConnection()
                    Dim dt As DataTable
                    Dim AddCmd As System.Data.Common.DbCommand
                    Dim query As String

                    ' The insert runs only when this exact-name lookup returns no rows, so the
                    ' same name is not stored twice.
                    Dim SelCmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand
                    SelCmd.CommandText = "select anlagename from t_tel_anlagen where anlagename=@anlagename"
                    SelCmd.Parameters.Add(m_datasource.GetNewParameter("anlagename", tbanlagename.Text))
                    dt = New DataTable()
                    Using reader As System.Data.IDataReader = SelCmd.ExecuteReader()
                        dt.Load(reader)
                    End Using
                    If dt.Rows.Count = 0 Then
                        AddCmd = m_datasource.Connection.CreateCommand
                        query = "insert into t_tel_anlagen(anlagename) values(@anlagename)"
                        AddCmd.Parameters.Add(m_datasource.GetNewParameter("anlagename", tbanlagename.Text))
                        AddCmd.CommandText = query
                        AddCmd.ExecuteNonQuery()
                        ' Reloading rebinds the grid so the new row appears, and it restores the
                        ' saved selection and scroll position.
                        load_Dg()
                        tbanlagename.Text = ""
                    Else
                        MsgBox("Anlagename ist bereits vorhanden", MsgBoxStyle.Exclamation)
                    End If
                    m_datasource.CloseConnection()
                End If
            Else
                MsgBox("Anlagename muß ausgefüllt sein", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Fehler beim Anlegen der Anlage.", MsgBoxStyle.Exclamation)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub load_Dg()
        Dim dt As DataTable
        Try
            dt = m_datasource.RunQuery("select * from t_tel_anlagen order by t_tel_anlagen.AnlageName")
            dgAnlagen.DataSource = dt
            m_datatable = dt

            ' The id column value is compared with the stored integer, and the first matching row
            ' is selected.
            If m_LastSelected_Id <> -1 Then
                For Each row As DataGridViewRow In dgAnlagen.Rows
                    If row.Cells(colAnlageId.Name).Value = m_LastSelected_Id Then
                        row.Selected = True
                        Exit For
                    End If
                Next
            End If
            If m_FirstVisibleRowIndex <> -1 Then
                dgAnlagen.FirstDisplayedScrollingRowIndex = m_FirstVisibleRowIndex
            End If
            dgAnlagen.Focus()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Anlagenliste", MsgBoxStyle.Critical)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub load_TvZuweisungen()

    End Sub

    Private Sub dgAnlagen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgAnlagen.CellContentClick

        Try
            ' Clicks on header cells have index -1 and are ignored.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim tRow As DataGridViewRow = dgAnlagen.Rows(e.RowIndex)
                ' These two values are saved before anything else so that a later load_Dg can
                ' return to this row and scroll position.
                m_LastSelected_Id = tRow.Cells("colAnlageId").Value
                m_FirstVisibleRowIndex = dgAnlagen.FirstDisplayedScrollingRowIndex

                m_AnlagenID = tRow.Cells("colAnlageId").Value.ToString()
                Dim colname As String = dgAnlagen.Columns(e.ColumnIndex).Name
                Select Case colname
                    Case colAnlageName.Name

                    Case colDelAnlage.Name 'Löschen von Anlagen - wird direkt aus der Zeile entfernt

                        Try
                            m_AnlagenID = tRow.Cells(colAnlageId.Name).Value.ToString()

                            ' Removal is offered only when neither t_telefon nor ixtelefonbuch has
                            ' a row with this anlageid. t_telefon is checked first, so its message
                            ' is shown when both tables have references.
                            If m_datasource.RunQuery("select klappe from t_telefon where anlageid=" & m_AnlagenID).Rows.Count = 0 Then
                                If m_datasource.RunQuery("select klappe from ixtelefonbuch where anlageid=" & m_AnlagenID).Rows.Count = 0 Then
                                    If MsgBox("Wollen Sie die Anlage wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        ' Removing a bound grid row deletes its DataRow in
                                        ' m_datatable; the database row is deleted only when
                                        ' cmdSave_Click finds it in the Deleted state.
                                        dgAnlagen.Rows.Remove(tRow)
                                    End If
                                Else
                                    MsgBox("Der Anlage sind noch Klappen(ixTelefonbuch) zugeordnet!", MsgBoxStyle.Exclamation)
                                End If
                            Else
                                MsgBox("Der Anlage sind noch Klappen(t_telefon) zugeordnet!", MsgBoxStyle.Exclamation)
                            End If

                        Catch ex As Exception
                            MsgBox("Fehler beim Löschen der Anlage.", MsgBoxStyle.Exclamation)
                        Finally
                            If Not m_datasource Is Nothing Then
                                m_datasource.CloseConnection()
                            End If
                        End Try


                    Case Else

                End Select
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletes by id straight away and removes the grid row only after the command succeeds; if the
    ''' command fails, the row stays in the grid.
    ''' </summary>
    Private Sub delAnlage(ByVal anlageId As String, ByVal tRow As DataGridViewRow)
        Try
            Dim delCmd As System.Data.Common.DbCommand
            Dim query As String
            m_datasource.OpenConnection()

            delCmd = m_datasource.Connection.CreateCommand
            query = "delete from t_tel_anlagen where anlageid=" + anlageId
            delCmd.CommandText = query
            delCmd.ExecuteNonQuery()

            dgAnlagen.Rows.Remove(tRow)
            m_datasource.CloseConnection()
        Catch ex As Exception
            MsgBox("Fehler beim Löschen der Anlage.", MsgBoxStyle.Exclamation)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub dgAnlagen_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgAnlagen.CellValidating
        e.Cancel = False
        Dim datarow As DataRow

        ' Only the name column is checked. A value equal to the row's original name, ignoring
        ' case, skips the scan, so a change of case alone is accepted.
        If dgAnlagen.Columns(colAnlageName.Name).Index = e.ColumnIndex AndAlso e.RowIndex >= 0 Then
            datarow = CType(dgAnlagen.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView).Row
            ' Rows added since the last AcceptChanges have no Original version and are always
            ' scanned. Example: with rows "Nord" and "Süd", changing "Süd" to "nord" differs from
            ' "SÜD", the scan finds "Nord", and the edit is cancelled.
            If Not datarow.HasVersion(DataRowVersion.Original) OrElse e.FormattedValue.ToString.ToUpper <> datarow(colAnlageName.DataPropertyName, DataRowVersion.Original).ToString.ToUpper Then
                For i As Integer = 0 To m_datatable.Rows.Count - 1
                    ' The name is compared, ignoring case, with every other row in the loaded
                    ' table that is not deleted.
                    If m_datatable.Rows(i) IsNot datarow AndAlso m_datatable.Rows(i).RowState <> DataRowState.Deleted AndAlso m_datatable.Rows(i)(colAnlageName.DataPropertyName).ToString.ToUpper = e.FormattedValue.ToString.ToUpper Then
                        MsgBox("Name ist in der Liste bereits vorhanden!", MsgBoxStyle.Exclamation, "")
                        e.Cancel = True
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub dgAnlagen_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgAnlagen.SelectionChanged
        'Anzeige der Liegenschaft abhängig von Anlagen
        Dim dt As DataTable
        Dim datarow As DataRow
        Dim query As String

        If dgAnlagen.SelectedRows.Count > 0 Then
            ' The assignment list is read fresh from the database for each selection change, not
            ' from m_datatable.
            dt = m_datasource.RunQuery("select anlagenliegids from t_tel_anlagen where anlageid=" + dgAnlagen.SelectedRows(0).Cells("colAnlageId").Value.ToString)
            lbAnlagename.Text = dgAnlagen.SelectedRows(0).Cells("colAnlageName").Value.ToString
            datarow = dt.Rows(0)
            query = My.Resources.sqlTelAnlageZuweisung
            ' An empty list becomes "''". QuoteIdList turns this into one quoted empty item, so
            ' the text put into the query is never empty.
            If datarow("anlagenliegids").ToString = String.Empty Then
                datarow("anlagenliegids") = "''"
            End If
            dt = m_datasource.RunQuery(query.Replace("@aliegids", QuoteIdList(datarow("anlagenliegids").ToString)))

            dgLiegenschaft.DataSource = dt
            m_datatableZuweisung = dt
        End If
    End Sub

    ''' <summary>
    ''' Splits on commas, trims spaces and outer quotes from each item, doubles any quote left
    ''' inside, and re-quotes the item. Example: "'5', 7" gives "'5','7'".
    ''' </summary>
    Private Shared Function QuoteIdList(ByVal idList As String) As String
        Dim items As New System.Collections.Generic.List(Of String)
        For Each item As String In idList.Split(","c)
            items.Add("'" + item.Trim().Trim("'"c).Replace("'", "''") + "'")
        Next
        Return String.Join(",", items)
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim SaveCmd As System.Data.IDbCommand
            Dim query As String = ""

            Dim zuweisungList As String = ""
            Dim ok As Boolean = False
            Dim dr As DataRow

            m_datasource.OpenConnection()
            SaveCmd = m_datasource.Connection.CreateCommand
            Dim saveQuery As String = "update t_tel_anlagen set anlagename='@anln' where anlageID='@anAlt'"
            ' Only Deleted and Modified rows lead to commands. Deleted rows are read through their
            ' Original version because the current values of a deleted row cannot be read.
            For Each dr In m_datatable.Rows
                Select Case dr.RowState

                    Case DataRowState.Deleted
                        'Wird jetzt aus dem Remove direkt gelöscht - da sonst nicht mehr unterschiedbar ist ob die Anlage neu ist.
                        saveQuery = "delete from t_tel_anlagen where anlageID=@anlid"
                        SaveCmd.Parameters.Clear()
                        SaveCmd.Parameters.Add(m_datasource.GetNewParameter("anlid", dr("Anlageid", DataRowVersion.Original).ToString))
                        SaveCmd.CommandText = saveQuery
                        SaveCmd.ExecuteNonQuery()
                    Case DataRowState.Modified
                        SaveCmd.Parameters.Clear()
                        SaveCmd.Parameters.Add(m_datasource.GetNewParameter("anln", dr(colAnlageName.DataPropertyName).ToString))
                        SaveCmd.Parameters.Add(m_datasource.GetNewParameter("anlid", dr("AnlageId")))
                        SaveCmd.CommandText = "update t_tel_anlagen set anlagename=@anln WHERE anlageid=@anlid"
                        SaveCmd.ExecuteNonQuery()
                End Select
            Next

            '-------------------speicherungvon Anlagen - liegenschaft und Wirtschaftskörper zusammen
            zuweisungList = ""
            If Not m_datatableZuweisung Is Nothing Then
                ' Rows whose "selected" value is neither null nor 0 are collected as a quoted
                ' list. Example: liegid 3 and 8 give "'3','8'", the same form that QuoteIdList
                ' reads back.
                For Each dr In m_datatableZuweisung.Rows
                    If Not IsDBNull(dr("selected")) _
                        AndAlso dr("selected") <> 0 Then
                        zuweisungList = zuweisungList + "'" + dr("liegid").ToString + "',"
                    End If
                Next
            End If
            zuweisungList = zuweisungList.TrimEnd(","c)
            ' The list is stored on whichever row is selected when saving, and only if a row is
            ' selected.
            If dgAnlagen.SelectedRows.Count > 0 Then

                Dim anlagenid As String = CStr(dgAnlagen.SelectedRows(0).Cells(colAnlageId.Name).Value)
                query = "update t_tel_anlagen set anlagenliegids=@liegids where anlageId=@anlid"
                SaveCmd.Parameters.Clear()
                SaveCmd.Parameters.Add(m_datasource.GetNewParameter("liegids", zuweisungList))
                SaveCmd.Parameters.Add(m_datasource.GetNewParameter("anlid", anlagenid))
                SaveCmd.CommandText = query
                SaveCmd.ExecuteNonQuery()
            End If
            '-------------------------------------
            m_datatable.AcceptChanges()

            If Not ok Then
                MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)
            End If
            m_datasource.CloseConnection()

        Catch ex As Exception
            MsgBox("Fehler beim Speichern der Anlage.", MsgBoxStyle.Exclamation)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The OK result is set before closing so that the caller of the dialog receives it.
        cmdExit.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


End Class
