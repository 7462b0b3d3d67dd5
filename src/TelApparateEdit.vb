' Maintains the list of telephone models in t_telefon_apparate through a grid: loading lists them,
' a delete column removes models no t_telefon entry uses, two text boxes add a model, and Save
' writes edited rows back. LoadApparate fills one DataTable that is both the grid's data source
' and the table cmdSave walks, so edits made in the grid show up there as Modified rows. The
' handlers that change data open the connection from m_datasource and close it again in a Finally
' block or error handler. The apparatetyp_alt column carries each row's last saved type, so a
' renamed type can still be found by its old key.
Imports System.Data.Common
Imports TORTERIO.XMLStructure

Public Class TelApparateEdit
    Private m_datasource As TORTERIODataSource
    Private m_SecPolicy As DRARALIOSecurityPolicy
    ''' <summary>
    ''' Same table object as the grid's DataSource; LoadApparate replaces it on every call, so edits
    ''' not yet saved are lost on a reload.
    ''' </summary>
    Private m_ApparateDatatable As DataTable

    Public Sub New(ByVal Datasource As TORTERIODataSource)
        InitializeComponent()
        m_datasource = Datasource
        ' No columns are generated from the loaded table, so the grid shows only the columns
        ' defined for it.
        dgApparate.AutoGenerateColumns = False
    End Sub

    Private Sub TelApparate_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        LoadApparate()
    End Sub

    Private Sub LoadApparate()
        Try
            m_datasource.OpenConnection()

            ' apparatetyp is selected twice: once as the editable value and once as
            ' apparatetyp_alt, which keeps the stored value as the key for cmdSave's update. For
            ' example, editing T1 to T2 still updates the row where apparatetyp='T1'.
            Dim dtQuery As String = "select apparatetyp,apparatehersteller, apparatetyp as apparatetyp_alt" & _
                                    " from t_telefon_apparate order by apparatetyp"
            Dim dt As DataTable = m_datasource.RunQuery(dtQuery)
            m_ApparateDatatable = dt
            dgApparate.DataSource = dt

            m_datasource.CloseConnection()
        Catch ex As Exception
            ' On failure the grid keeps whatever table it was bound to before.
            MsgBox("Beim Laden der Liste ist ein Fehler aufgetreten", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
        End Try
    End Sub

    Private Sub dgApparat_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgApparate.CellContentClick
        ' Header clicks report index -1 and are ignored.
        If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then
            Dim row As DataGridViewRow = Me.dgApparate.Rows(e.RowIndex)
            ' The usage count runs only for the delete column, so a model still used in t_telefon
            ' is never deleted. Single quotes are doubled so the value stays one SQL literal.
            Dim apparattypcheck As String = "select count(apparatetyp) as cntA from t_telefon where apparatetyp='" & row.Cells("colATypID").Value.ToString.Replace("'", "''") & "'"
            If Me.dgApparate.Columns(e.ColumnIndex).Name = colDelApparat.Name AndAlso CDbl(m_datasource.RunQuery(apparattypcheck).Rows(0)("cntA").ToString) > 0 Then
                MsgBox("Der Apparat ist noch einer Klappe zugeordnet!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Else
                If Me.dgApparate.Columns(e.ColumnIndex).Name = colDelApparat.Name Then
                    If MsgBox("Wollen Sie den Apparat wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Try
                            m_datasource.OpenConnection()
                            Dim cmd As DbCommand = _
                                          m_datasource.Connection.CreateCommand
                            Dim deletecmd As String = "delete from t_telefon_apparate where apparatetyp='" + _
                                                      row.Cells("colATypID").Value.ToString.Replace("'", "''") + "'"
                            cmd.CommandText = deletecmd
                            cmd.ExecuteNonQuery()

                            ' Removing the row from the bound grid also deletes its DataRow in
                            ' m_ApparateDatatable; cmdSave skips Deleted rows, so the delete is
                            ' not sent a second time.
                            Me.dgApparate.Rows.Remove(row)

                            cmd.Dispose()
                            m_datasource.CloseConnection()

                        Catch ex As Exception
                            MsgBox("Fehler beim Löschen des Apparates", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        Finally
                            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
                        End Try
                    End If
                End If
            End If
        End If
    End Sub
   
    Private Sub cmdAddApparat_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddApparat.Click
        Try
            ' Both sonderzeichen checks must return True; when either returns False, this handler
            ' shows no message of its own and does nothing more.
            If TelMain.sonderzeichen(tbHersteller.Text, "Hersteller") AndAlso TelMain.sonderzeichen(tbTyp.Text, "Typ") Then
                If Trim(tbHersteller.Text) <> "" AndAlso Trim(tbTyp.Text) <> "" Then
                    m_datasource.OpenConnection()
                    ' Types are unique, so the count of stored rows with the typed type must be 0.
                    ' Typing an existing T1 gives a count of 1 and the duplicate message.
                    If m_datasource.RunQuery("select count(apparatetyp) as cnt from t_telefon_apparate where apparatetyp='" _
                                             + tbTyp.Text.Replace("'", "''") + "' ").Rows(0)("cnt") = 0 Then
                        Dim cmd As DbCommand = _
                                      m_datasource.Connection.CreateCommand
                        Dim insertcmd As String = "insert into t_telefon_apparate(apparatetyp,apparatehersteller) values('" + tbTyp.Text.Replace("'", "''") + "','" + tbHersteller.Text.Replace("'", "''") + "')"
                        cmd.CommandText = insertcmd
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                        cmd = Nothing

                        m_datasource.CloseConnection()

                        MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)

                        ' The reload replaces m_ApparateDatatable, so grid edits not yet saved
                        ' with cmdSave are discarded.
                        LoadApparate()

                        tbHersteller.Text = ""
                        tbTyp.Text = ""
                    Else
                        MsgBox("Eintrag(Typ) schon vorhanden", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                    End If
                Else
                    MsgBox("Felder müssen ausgefüllt sein!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                End If
            End If

        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            ' Runs on every exit path, including the validation branches that never opened the
            ' connection.
            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Try
            m_datasource.OpenConnection()
            ' Stays True only if every Modified row passes its checks and is written. A refused
            ' row does not stop the loop, so later rows are still saved.
            Dim bEingabeOK As Boolean = True

            'Gekannte/geändert Apparatetyp speichern
            Dim cmdString As String = "update t_telefon_apparate set apparatetyp='@apparatetyp'" & _
                    ", apparatehersteller='@apparatehersteller' where apparatetyp='@save_alt'"
            Dim cmd As IDbCommand = _
                                    m_datasource.Connection.CreateCommand

            'durchlaufen der Datentabelle
            For Each index_row As DataRow In m_ApparateDatatable.Rows
                ' Only Modified rows are written; Added and Deleted rows pass through unchanged.
                Select Case index_row.RowState
                    Case DataRowState.Added
                        'nichts checken
                    Case DataRowState.Modified
                        'own sql copy
                        Dim cmdUpdateString As String = cmdString
                       
                        ' A blank type or maker refuses the row before any query runs for it.
                        If Trim(index_row("apparatetyp").ToString) = "" OrElse Trim(index_row("apparatehersteller").ToString) = "" Then
                            MsgBox("Typ/Hersteller muß ausgefüllt werden", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                            bEingabeOK = False
                        Else
                            If TelMain.sonderzeichen(CStr(index_row("apparatetyp")), "Typ") Then
                                If TelMain.sonderzeichen(CStr(index_row("apparatehersteller")), "Apparatehersteller") Then
                                    If Trim(index_row("apparatetyp").ToString) <> "" Then
                                        If Trim(index_row("apparatehersteller").ToString) <> "" Then
                                            'daten ersetzen @apparatetyp/@apparatehersteller
                                            cmdUpdateString = cmdUpdateString.Replace("@apparatetyp", index_row("apparatetyp").ToString.Replace("'", "''"))
                                            cmdUpdateString = cmdUpdateString.Replace("@apparatehersteller", index_row("apparatehersteller").ToString.Replace("'", "''"))
                                            ' The placeholders are plain text replaced inside the
                                            ' quoted literals, with single quotes doubled, rather
                                            ' than command parameters.
                                            cmdUpdateString = cmdUpdateString.Replace("@save_alt", index_row("apparatetyp_alt").ToString.Replace("'", "''"))
                                            ' A new type that another row already has is refused.
                                            If m_datasource.RunQuery("select count(apparatetyp) as cnt from t_telefon_apparate where apparatetyp='" & index_row("apparatetyp").ToString.Replace("'", "''") & "' and apparatetyp<>'" & index_row("apparatetyp_alt").ToString.Replace("'", "''") & "'").Rows(0)("cnt") > 0 Then
                                                MsgBox("Eintrag(Typ) schon vorhanden", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                                                bEingabeOK = False
                                            Else
                                                cmd.CommandText = cmdUpdateString
                                                cmd.ExecuteNonQuery()
                                                ' The saved type is the key of the next update.
                                                index_row("apparatetyp_alt") = index_row("apparatetyp")
                                                ' AcceptChanges makes the row Unchanged, so a later
                                                ' Save skips it, while rows refused above stay
                                                ' Modified and are tried again on the next Save.
                                                index_row.AcceptChanges()
                                            End If
                                        Else
                                            MsgBox("Apparatehersteller muß ausgefüllt sein!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                        End If
                                    Else
                                        MsgBox("Apparatetyp muß ausgefüllt werden!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                    End If
                                Else
                                    'nichts weiter
                                    bEingabeOK = False
                                End If
                            Else
                                bEingabeOK = False
                            End If
                        End If
                    Case DataRowState.Deleted
                        'löschen nicht vorgesehen
                End Select
            Next

            cmd.Dispose()

            m_datasource.CloseConnection()
            ' DialogResult becomes OK only when no edited row was refused; otherwise only the
            ' summary error is shown.
            If bEingabeOK Then
                MsgBox("Liste der Apparate wurde aktuallisiert.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("Ein Fehler ist beim Speichern aufgetreten!", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            ' Updates already executed before the exception are not rolled back here.
            m_datasource.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!", MsgBoxStyle.Critical, "Fehler ...")
        End Try

    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As EventArgs) Handles cmdExit.Click
        ' Closes without saving; pending edits in m_ApparateDatatable are not written.
        Me.Close()
    End Sub
End Class
