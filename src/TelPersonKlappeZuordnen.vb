' Assigns a selected person to the Klappe and main number passed to the constructor, within the
' installation given by its id, and stores the link in ixTelefonbuch. The constructor must supply
' every field before Load runs, because Load and the add handler read them. Load shows the passed
' values and reads any pnr already linked to that pair. The person button fills tbPerson from a
' PersonSelector: Tag holds the PNRs and Text holds the names. The add button then inserts the
' link, or updates or replaces it depending on m_status and on whether the person already has
' rows.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Imports TORTERIO.BLL.Persons
Imports TORTERIO.PlugInLib
Imports Secure
Imports System.Data.Common
Imports torterio.secured

Public Class TelPersonKlappeZuordnen
    Private m_datasource As TORTERIODataSource
    Private m_SecPolicy As DRARALIOSecurityPolicy
    Private m_ApparateDatatable As DataTable
    Private m_aktuelleKlappe As String
    Private m_aktuelleHauptNr As String
    ''' <summary>
    ''' Only the exact text "vorhanden" selects the update branch in cmdAddPers_Click; any other
    ''' value, including Nothing, selects the delete-then-insert branch.
    ''' </summary>
    Private m_status As String
    ''' <summary>
    ''' Set in Load from the first row found for the current Klappe and main number; it stays
    ''' Nothing when no row matches.
    ''' </summary>
    Private m_pnrAlt As String
    Private m_AnlageName As String
    Private m_AnlageId As Integer


    Sub New(Datasource As TORTERIODataSource, AktuelleKlappe As String, AktuelleHauptNr As String, status As String, anlagename As String, anlageId As Integer, SecPolicy As DRARALIOSecurityPolicy)
        InitializeComponent()
        m_datasource = Datasource
        m_aktuelleHauptNr = AktuelleHauptNr
        m_aktuelleKlappe = AktuelleKlappe
        m_status = status
        m_AnlageName = anlagename
        m_AnlageId = anlageId
        m_SecPolicy = SecPolicy
        DirectCast(hlp, TORTERIO.BLL.TORTERIOHelpProvider).InitializeHelpNamespaceFromType(GetType(TelMain))
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value stays inside a quoted SQL literal; for example,
    ''' O'Brien becomes O''Brien.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Telpersklappe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbAnlagename.Text = m_AnlageName
        lbHauptnummer.Text = m_aktuelleHauptNr
        lbKlappe.Text = m_aktuelleKlappe

        ' When several rows match the pair, only the first one is read.
        Dim DT As DataTable = m_datasource.RunQuery("select pnr from ixtelefonbuch where klappe='" & SqlText(m_aktuelleKlappe) & "' and hauptnummer='" & SqlText(m_aktuelleHauptNr) & "'")
        If DT.Rows.Count > 0 Then
            Dim DR As DataRow = DT.Rows(0)
            m_pnrAlt = DR("pnr").ToString
        End If
    End Sub

    Private Sub cmdObjManInt_Click(sender As Object, e As EventArgs) Handles cmdObjManInt.Click
        Dim cpsel As PersonSelector
        ' With write permission, the selector also offers adding a new person; otherwise it offers
        ' no external action. The current Tag is passed in each case.
        If m_SecPolicy.AllowWrite Then
            cpsel = New PersonSelector(tbPerson.Tag, 1, m_datasource, PersonSelector.FormContent.All, PersonSelector.FormInitialState.Collapsed, PersonSelector.ExternalActions.addnewPerson, Nothing)
        Else
            cpsel = New PersonSelector(tbPerson.Tag, 1, m_datasource, PersonSelector.FormContent.All, PersonSelector.FormInitialState.Collapsed, PersonSelector.ExternalActions.None, Nothing)
        End If

        If cpsel.ShowSelector(Me) = DialogResult.OK Then
            ' The add handler later removes every ";" from this Tag to get a single pnr; for
            ' example, "123;" becomes "123".
            tbPerson.Tag = cpsel.PNRs
            tbPerson.Text = cpsel.Names
        End If
    End Sub

    Private Sub cmdAddPers_Click(sender As Object, e As EventArgs) Handles cmdAddPers.Click
        Try
            ' Text that is blank or only spaces skips all database work and shows a prompt
            ' instead.
            If Trim(tbPerson.Text) <> "" Then
                m_datasource.OpenConnection()

                Dim DC As DbCommand
                ' This count of the person's existing rows decides whether the handler inserts
                ' only, or asks the user and then changes the existing rows.
                Dim sql = "select count(klappe) as cnt from ixtelefonbuch" & " where pnr='" & SqlText(Replace(tbPerson.Tag, ";", "")) & "'"
                Dim DR As DataRow = m_datasource.RunQuery(sql).Rows(0)

                If m_status = "vorhanden" Then
                    If DR("cnt") > 0 Then
                        If MsgBox("Person ist bereits einer Klappe zugewiesen? Wollen Sie die Alte Zuweisung löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                            DC = m_datasource.Connection.CreateCommand
                            ' The update rewrites all of the person's rows with this Klappe, main
                            ' number and installation id, so no new row is added.
                            Dim sqlupdate As String = "update ixTelefonbuch set klappe='" & SqlText(m_aktuelleKlappe) & "', hauptnummer='" & SqlText(m_aktuelleHauptNr) & "',anlageid=" & m_AnlageId & " where pnr='" & SqlText(Replace(tbPerson.Tag, ";", "")) & "'"
                            DC.CommandText = sqlupdate
                            DC.ExecuteNonQuery()
                            MsgBox("Neue Zuordnung gespeichert", MsgBoxStyle.Information)
                            ' Setting DialogResult closes the modal form and reports OK. If the
                            ' user answers No, the form stays open and nothing is written.
                            DialogResult = DialogResult.OK
                        End If
                    Else
                        DC = m_datasource.Connection.CreateCommand
                        Dim sqlinsert As String = "insert into ixTelefonbuch (klappe,hauptnummer,pnr,anlageid) values('" & SqlText(m_aktuelleKlappe) & "','" & SqlText(m_aktuelleHauptNr) & "','" & SqlText(Replace(tbPerson.Tag, ";", "")) & "'," & m_AnlageId & ")"
                        DC.CommandText = sqlinsert
                        DC.ExecuteNonQuery()
                        DialogResult = DialogResult.OK
                    End If
                    m_datasource.CloseConnection()

                Else
                    ' Any status other than "vorhanden" removes the person's old rows instead of
                    ' updating them.
                    If DR("cnt") > 0 Then
                        If MsgBox("Person ist bereits einer Klappe zugewiesen? Wollen Sie die Alte Zuweisung löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                            DC = m_datasource.Connection.CreateCommand
                            ' Deleting every row for the person before the insert leaves exactly
                            ' one entry, at this extension; both in one transaction.
                            DC.Transaction = m_datasource.Connection.BeginTransaction
                            Dim sqldel As String = "delete from ixTelefonbuch where pnr='" & SqlText(Replace(tbPerson.Tag, ";", "")) & "'"
                            DC.CommandText = sqldel
                            DC.ExecuteNonQuery()
                            Dim sqlinsert As String = "insert into ixTelefonbuch (pnr,klappe,hauptnummer,anlageid) values('" & SqlText(Replace(tbPerson.Tag, ";", "")) & "','" & SqlText(m_aktuelleKlappe) & "','" & SqlText(m_aktuelleHauptNr) & "'," & m_AnlageId & ")"
                            DC.CommandText = sqlinsert
                            DC.ExecuteNonQuery()
                            ' The commit runs only after both statements succeed; an exception
                            ' thrown earlier jumps to Catch without reaching it.
                            DC.Transaction.Commit()
                            MsgBox("Neue Zuordnung gespeichert", MsgBoxStyle.Information)
                            DialogResult = DialogResult.OK
                        End If
                    Else
                        ' The person has no rows yet, so a single insert is enough.
                        DC = m_datasource.Connection.CreateCommand
                        Dim sqlinsert As String = "insert into ixTelefonbuch (pnr,klappe,hauptnummer,anlageid) values('" & SqlText(Replace(tbPerson.Tag, ";", "")) & "','" & SqlText(m_aktuelleKlappe) & "','" & SqlText(m_aktuelleHauptNr) & "'," & m_AnlageId & ")"
                        DC.CommandText = sqlinsert
                        DC.ExecuteNonQuery()
                        MsgBox("Neue Zuordnung gespeichert", MsgBoxStyle.Information)
                        DialogResult = DialogResult.OK
                    End If
                End If
            Else
                MsgBox("Bitte wählen Sie zuerst eine Person aus", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' Every failure, including database errors, ends here with the message text shown.
            ' DialogResult is not set, so the form stays open.
            MsgBox("Zuordnung fehlgeschlagen!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' This runs on every path, including the blank-input path, which never opened a
            ' connection.
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Closes the form without setting DialogResult, so the caller of a modal ShowDialog
        ' receives Cancel.
        Close()
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' Opens the help topic for this assignment dialog.
        PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelZuweisung")
    End Sub
End Class
