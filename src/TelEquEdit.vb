Imports System.Data.Common
Imports TORTERIO.XMLStructure

''' <summary>
''' Maintenance dialog for the EQUs (t_telefon_anlage) of one installation: an_equ, an_da, an_type and
''' an_ad, where 'defekt' marks a defect.
''' </summary>
Public Class TelEquEdit
    ''' <summary>
    ''' Shared data source. Each handler opens and closes the connection around its own statements.
    ''' </summary>
    Private m_datasource As TORTERIODataSource
    ''' <summary>
    ''' CreateCommand binds this value as anlid on every statement, so the select, insert, delete
    ''' and update here only reach rows of this installation.
    ''' </summary>
    Private m_AnlageId As Integer
    ''' <summary>
    ''' This holds the table from the last LoadEqu. Each reload replaces it, so grid edits not yet
    ''' written by cmdSave are dropped when an add reloads the list.
    ''' </summary>
    Private m_EquDatatable As DataTable

    Public Sub New(ByVal Datasource As TORTERIODataSource, ByVal anlageid As Integer, ByVal anlagename As String)
        InitializeComponent()
        m_datasource = Datasource
        m_AnlageId = anlageid
        ' anlagename is used only for this caption.
        Label10.Text = "EQU bearbeiten - " & anlagename
        ' Only the designer columns are shown; they bind by DataPropertyName.
        dgEqu.AutoGenerateColumns = False
    End Sub

    Private Sub TelEquEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadEqu()
    End Sub

    ''' <summary>
    ''' Every command starts with the anlid parameter. Callers append their own parameters and may
    ''' change CommandText while keeping it, as cmdAddEqu does.
    ''' </summary>
    Private Function CreateCommand(ByVal sql As String) As DbCommand
        Dim cmd As DbCommand = m_datasource.Connection.CreateCommand
        cmd.CommandText = sql
        cmd.Parameters.Add(m_datasource.GetNewParameter("anlid", m_AnlageId))
        Return cmd
    End Function

    Private Sub LoadEqu()
        Try
            m_datasource.OpenConnection()
            Dim dt As New DataTable
            Using cmd As DbCommand = CreateCommand("select id, an_equ, an_da, an_type, an_ad from t_telefon_anlage where anlageid=@anlid order by an_equ")
                Using reader As IDataReader = cmd.ExecuteReader()
                    dt.Load(reader)
                End Using
            End Using
            ' cmdSave walks this table for modified rows, so it is the instance the grid is bound to.
            m_EquDatatable = dt
            dgEqu.DataSource = dt
            m_datasource.CloseConnection()
        Catch ex As Exception
            ' The error comes before the assignments, so the grid and m_EquDatatable keep the
            ' previous table.
            MsgBox("Beim Laden der Liste ist ein Fehler aufgetreten", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            ' The Finally also closes on the error path. On success the connection is closed a
            ' second time.
            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
        End Try
    End Sub

    Private Sub cmdAddEqu_Click(sender As Object, e As EventArgs) Handles cmdAddEqu.Click
        Try
            ' sonderzeichen shows its own message and returns False for a quote or #, so this If
            ' needs no Else. The checks stop at the first bad field.
            If TelMain.sonderzeichen(tbEqu.Text, "EQU") AndAlso TelMain.sonderzeichen(tbDa.Text, "DA") AndAlso TelMain.sonderzeichen(tbTyp.Text, "Typ") AndAlso TelMain.sonderzeichen(tbAd.Text, "AD") Then
                ' AD may stay empty. EQU, DA and Typ need non-blank text, but the values are
                ' stored as typed, untrimmed.
                If Trim(tbEqu.Text) <> "" AndAlso Trim(tbDa.Text) <> "" AndAlso Trim(tbTyp.Text) <> "" Then
                    m_datasource.OpenConnection()
                    ' The duplicate check uses the EQU text as typed, and only within this
                    ' installation through anlid.
                    Dim cmd As DbCommand = CreateCommand("select count(an_equ) as cnt from t_telefon_anlage where an_equ=@equ and anlageid=@anlid")
                    cmd.Parameters.Add(m_datasource.GetNewParameter("equ", tbEqu.Text))
                    ' The EQU is the key of an installation's entry, so a second row with it is refused.
                    If CInt(cmd.ExecuteScalar()) = 0 Then
                        ' The same command is reused, so anlid and equ stay attached and the next
                        ' three parameters complete the insert. The id column is left to the
                        ' database.
                        cmd.CommandText = "insert into t_telefon_anlage(an_equ, an_da, an_type, an_ad, anlageid) values(@equ, @da, @typ, @ad, @anlid)"
                        cmd.Parameters.Add(m_datasource.GetNewParameter("da", tbDa.Text))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("typ", tbTyp.Text))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("ad", tbAd.Text))
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                        ' The connection is closed before LoadEqu, which opens it again itself.
                        m_datasource.CloseConnection()

                        MsgBox("Speicherung erfolgreich", MsgBoxStyle.Information)
                        LoadEqu()
                        ' The inputs are cleared only after a successful insert. After a duplicate
                        ' or an error they keep the text for correction.
                        tbEqu.Text = ""
                        tbDa.Text = ""
                        tbTyp.Text = ""
                        tbAd.Text = ""
                    Else
                        MsgBox("Eintrag(EQU) schon vorhanden", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                    End If
                Else
                    MsgBox("EQU, DA und Typ müssen ausgefüllt sein!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                End If
            End If
        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
        End Try
    End Sub

    Private Sub dgEqu_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEqu.CellContentClick
        ' A RowIndex of -1 is the header row. Only clicks on cells of the delete column act.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgEqu.Columns(e.ColumnIndex).Name = colDelEqu.Name Then
            Dim row As DataGridViewRow = dgEqu.Rows(e.RowIndex)
            If MsgBox("Wollen Sie die EQU (" & row.Cells(colEqu.Name).Value.ToString & ") wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Try
                    m_datasource.OpenConnection()
                    ' Filtering on anlageid as well keeps the delete inside this installation even
                    ' if the id came from elsewhere.
                    Using cmd As DbCommand = CreateCommand("delete from t_telefon_anlage where id=@id and anlageid=@anlid")
                        cmd.Parameters.Add(m_datasource.GetNewParameter("id", row.Cells(colEquID.Name).Value))
                        cmd.ExecuteNonQuery()
                    End Using
                    ' The row leaves the grid only after the database delete succeeded. Removing a
                    ' bound row deletes its DataRow, so cmdSave, which writes only Modified rows,
                    ' skips it.
                    dgEqu.Rows.Remove(row)
                    m_datasource.CloseConnection()
                Catch ex As Exception
                    MsgBox("Fehler beim Löschen der EQU", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Finally
                    If Not m_datasource Is Nothing Then m_datasource.CloseConnection()
                End Try
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            m_datasource.OpenConnection()
            Dim bEingabeOK As Boolean = True
            ' Only rows changed in the grid are written; adds and deletes are already in the database.
            For Each row As DataRow In m_EquDatatable.Rows
                ' Unchanged, added and deleted rows are skipped, so only cells edited since the
                ' last load are written.
                If row.RowState = DataRowState.Modified Then
                    If Trim(row("an_equ").ToString) = "" Then
                        MsgBox("EQU muß ausgefüllt werden", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        ' An invalid row does not stop the loop. Valid rows before and after it
                        ' are still written, and each invalid row shows its own message.
                        bEingabeOK = False
                    ElseIf TelMain.sonderzeichen(row("an_equ").ToString, "EQU") AndAlso TelMain.sonderzeichen(row("an_da").ToString, "DA") AndAlso
                           TelMain.sonderzeichen(row("an_type").ToString, "Typ") AndAlso TelMain.sonderzeichen(row("an_ad").ToString, "AD") Then
                        ' Every column of the row is written, not only the changed ones. The row
                        ' is matched on id and installation.
                        Using cmd As DbCommand = CreateCommand("update t_telefon_anlage set an_equ=@equ, an_da=@da, an_type=@typ, an_ad=@ad where id=@id and anlageid=@anlid")
                            cmd.Parameters.Add(m_datasource.GetNewParameter("equ", row("an_equ")))
                            cmd.Parameters.Add(m_datasource.GetNewParameter("da", row("an_da")))
                            cmd.Parameters.Add(m_datasource.GetNewParameter("typ", row("an_type")))
                            cmd.Parameters.Add(m_datasource.GetNewParameter("ad", row("an_ad")))
                            cmd.Parameters.Add(m_datasource.GetNewParameter("id", row("id")))
                            cmd.ExecuteNonQuery()
                        End Using
                    Else
                        bEingabeOK = False
                    End If
                End If
            Next
            m_datasource.CloseConnection()
            ' Setting DialogResult closes the modal dialog. With any invalid row it stays open.
            ' Rows are never accepted, so they remain Modified and a second save writes them
            ' again.
            If bEingabeOK Then
                MsgBox("Liste der EQUs wurde aktualisiert.", MsgBoxStyle.Information)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("Ein Fehler ist beim Speichern aufgetreten!", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' There is no Finally here, so the Catch closes the connection on the error path.
            m_datasource.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!", MsgBoxStyle.Critical, "Fehler ...")
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Grid edits not yet written by cmdSave are discarded on close.
        Me.Close()
    End Sub
End Class
