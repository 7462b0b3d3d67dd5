Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports System.Windows.Forms
Imports GarlaRen.TelMain
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL

''' <summary>
''' A dialog that adds a new extension (Klappe) row to t_telefon for a given main number and
''' facility id. The constructor stores the data source and preset values, and Load copies them into
''' the text boxes. The add button checks the input, opens the connection and runs two lookup
''' queries before saveInto_t_telefon inserts the row. On success the dialog returns DialogResult.OK
''' and closes. Both methods close the connection in their Finally blocks, so the insert must run
''' while the click handler's connection is still open.
''' </summary>
Public Class TelNeuanlageKlappe

    Dim m_datasource As TORTERIODataSource
    Dim m_SecPolicy As DRARALIOSecurityPolicy
    Dim m_ApparateDatatable As DataTable
    Dim m_aktuelleKlappe As String
    Dim m_aktuelleHauptNr As String

    ''' <summary>
    ''' Facility id as text, concatenated into SQL without quotes, so it must hold a numeric
    ''' literal.
    ''' </summary>
    Dim m_AnlageId As String = ""
    Dim m_AnlageName As String = ""

    Public Sub New(ByVal Datasource As TORTERIODataSource, ByVal klappe As String, ByVal hauptnr As String, ByVal anlageid As String, ByVal anlageName As String)
        InitializeComponent()
        m_datasource = Datasource
        m_aktuelleKlappe = klappe
        m_aktuelleHauptNr = hauptnr
        m_AnlageId = anlageid
        m_AnlageName = anlageName
        ' The DirectCast throws if hlp is not a TORTERIOHelpProvider; the help namespace is taken
        ' from the TelMain type.
        DirectCast(hlp, TORTERIOHelpProvider).InitializeHelpNamespaceFromType(GetType(TelMain))
    End Sub

    Private Sub TelNeuanlageKlappe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbKlappe.Text = m_aktuelleKlappe
        tbHauptnr.Text = m_aktuelleHauptNr
        lbLiegName.Text = m_AnlageName

    End Sub

    Private Sub cmdAddPers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPers.Click
        Try
            ' All three fields must be non-blank after trimming, otherwise only the message at the
            ' end of this block is shown.
            If Trim(tbKlappe.Text) <> "" And Trim(tbHauptnr.Text) <> "" And Trim(tbKlappenbez.Text) <> "" Then
                ' Main number, extension and label pass sonderzeichen in that order; a False
                ' result ends the click, and this handler shows no message of its own.
                If (sonderzeichen(tbHauptnr.Text, "Hauptnummer")) Then
                    If (sonderzeichen(tbKlappe.Text, "Klappe")) Then
                        If (sonderzeichen(tbKlappenbez.Text, "Klappenbezeichnung")) Then
                            ' AndAlso keeps CDbl from seeing non-numeric text; for example "12"
                            ' passes, while "0" or "abc" leads to the exclamation message.
                            If IsNumeric(tbKlappe.Text) AndAlso CDbl(tbKlappe.Text) > 0 Then
                                Dim command As String
                                m_datasource.OpenConnection()
                                ' Single quotes are doubled so the values stay inside the SQL
                                ' string literals; the appended resource text may carry an
                                ' @AnlageId placeholder that is substituted before the query runs.
                                command = "select count(klappe) as cnt from t_telefon where klappe='" _
                                      & tbKlappe.Text.Replace("'", "''") & "' and hauptnummer='" & tbHauptnr.Text.Replace("'", "''") & "'" _
                                      & My.Resources.sqlVerkTelefonAnlage

                                ' Any existing row with the same extension and main number blocks
                                ' creation, and nothing is saved.
                                If m_datasource.RunQuery(command.Replace("@AnlageId", Me.m_AnlageId)).Rows(0).Item("cnt") > 0 Then
                                    MsgBox("Klappe ist schon vorhanden(T_Telefon)", MsgBoxStyle.Information)
                                Else
                                    ' A duplicate label within the same main number and facility
                                    ' only warns; the user can still insert the row by answering
                                    ' Yes.
                                    command = "select klappenbezeichnung from t_telefon where klappenbezeichnung='" _
                                        & tbKlappenbez.Text.Replace("'", "''") & "' and hauptnummer='" & tbHauptnr.Text.Replace("'", "''") & "' and anlageid=" & Me.m_AnlageId
                                    If m_datasource.RunQuery(command).Rows.Count > 0 Then
                                        If MsgBox("Klappenbezeichnung ist bereits vorhanden wollen Sie die Klappe trotzdem erstellen", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                            saveInto_t_telefon()

                                        End If
                                    Else
                                        saveInto_t_telefon()
                                    End If


                                End If
                                ' The connection is closed here, and again in Finally, also after
                                ' an exception.
                                m_datasource.CloseConnection()

                            Else
                                MsgBox("Klappe muß eine Zahl, und größer 0 sein", MsgBoxStyle.Exclamation)
                            End If
                        End If
                    End If
                End If
            Else
                MsgBox("Für eine Neuanlage müssen alle Felder ausgefüllt werden", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Fehler bei der Neuanlage der Klappe!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try


    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Inserts the row on the connection the caller opened. On success the form closes with
    ''' DialogResult.OK so the caller can see the result; on failure a message is shown and the form
    ''' stays open.
    ''' </summary>
    Private Sub saveInto_t_telefon()
        Try
            'neu Updatet zu insert
            Dim command As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand
            command.CommandText = "insert into t_telefon(hauptnummer,klappe,klappenbezeichnung,anlageId) values('" _
                & tbHauptnr.Text.Replace("'", "''") & "','" & tbKlappe.Text.Replace("'", "''") & "','" _
                & tbKlappenbez.Text.Replace("'", "''") _
                & "'," & Me.m_AnlageId & ")"

            ' The insert text uses the same quote doubling as the lookups, and the facility id
            ' again goes in unquoted.
            command.ExecuteNonQuery()
            command.Dispose()
            command = Nothing

            MsgBox("Neuanlage der Klappe war erfolgreich", MsgBoxStyle.Information)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox("Die Klappe wurde nicht angelegt!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Opens the Telefonwartung help topic inside the compiled hilfesystem help file.
        TORTERIO.PlugInLib.PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelZuweisung")
    End Sub
End Class
