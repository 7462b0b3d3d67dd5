' A dialog that reassigns one person, identified by pnr, to an existing extension (Klappe) under a
' chosen main number and installation. The constructor keeps the person's current data. Load fills
' the main-number list for the current installation and the installation list, preselecting the
' current values. On confirm, the extension and main number are checked, the extension is looked
' up in t_telefon, and only if it exists are it and the person's ixtelefonbuch row updated before
' the dialog returns OK.
Imports System.Data.SqlClient
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.Struct
Imports DRARALIOSecure
Public Class TelPersAndereKlappe
    Private m_datasource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_SecPolicy As DRARALIOSecurityPolicy
    ''' <summary>
    ''' Trimmed first and last name joined by one space, e.g. " A " and "B " give "A B".
    ''' </summary>
    Private m_aktuellePer As String = ""
    Private m_aktuellePnr As String = ""
    Private m_aktuelleHauptnummer As String = ""
    Private m_AnlageName As String = ""
    ''' <summary>
    ''' The person's installation before the move; it filters the main-number list and locates the
    ''' person's row in the final update.
    ''' </summary>
    Private m_AnlageId As Integer

    Sub New(ByVal Datasource As TORTERIO.XMLStructure.TORTERIODataSource, ByVal VName As String, ByVal NName As String, _
             ByVal pnr As String, ByVal hauptnr As String, ByVal anlagename As String, anlageid As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_datasource = Datasource
        m_aktuellePer = Trim(VName) & " " & Trim(NName)
        m_aktuellePnr = pnr
        m_aktuelleHauptnummer = hauptnr
        m_AnlageName = anlagename
        m_AnlageId = anlageid

        ' Help topics are resolved in the namespace of TelMain, so this dialog shares the main
        ' form's help.
        CType(hlp, TORTERIO.BLL.TORTERIOHelpProvider).InitializeHelpNamespaceFromType(GetType(TelMain))

    End Sub

    Private Sub TelPersAndereKlappe_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' No space before the parenthesis, e.g. "A B(123)".
        lbPerson.Text = m_aktuellePer & "(" & m_aktuellePnr & ")"
        cbHauptnummer.ValueMember = "hauptnummer"
        ' The list is bound to the constructor's installation, not to cbAnlagename, and is not
        ' reloaded when the installation changes; the len check drops empty strings as well as
        ' nulls.
        cbHauptnummer.DataSource = m_datasource.RunQuery("select distinct(hauptnummer) from ixtelefonbuch where hauptnummer is not null and len(hauptnummer + '') >0 and anlageid=" & m_AnlageId & " order by hauptnummer")
        cbHauptnummer.SelectedValue = m_aktuelleHauptnummer
        loadAnlagen()
    End Sub


    Private Sub cmdAddPers_Click(sender As Object, e As EventArgs) Handles cmdAddPers.Click
        Try
            ' Blank or whitespace-only input falls through to the message at the end.
            If Trim(tbKlappe.Text) <> "" Then
                ' AndAlso checks the main number only if the extension passes; if either check
                ' returns False, nothing is written and the dialog stays open.
                If TelMain.sonderzeichen(tbKlappe.Text, "Klappe") AndAlso TelMain.sonderzeichen(cbHauptnummer.SelectedValue, "Hauptnummer") Then
                    m_datasource.OpenConnection()
                    Dim sqlabfrage As String
                    sqlabfrage = "select klappe,raumohneperson from t_telefon where klappe='" & Replace(tbKlappe.Text, "'", "''") & "' and hauptnummer='" & Replace(CStr(cbHauptnummer.SelectedValue), "'", "''") & "' and anlageid=" & cbAnlagename.SelectedValue
                    Dim dt As DataTable = m_datasource.RunQuery(sqlabfrage)
                    ' Only extensions that already exist for this main number and installation can
                    ' be assigned.
                    If dt.Rows.Count = 0 Then
                        MsgBox("Die Klappe(" & tbKlappe.Text & ") ist in dieser Anlage(" & cbAnlagename.Text & ")nicht vorhanden!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    Else


                        Dim myCMD As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                        ' This update and the next run in one transaction, so a failure of the
                        ' second one leaves the extension as it was.
                        myCMD.Transaction = m_datasource.Connection.BeginTransaction
                        ' Marks the extension as occupied by a person.
                        sqlabfrage = "update t_telefon set raumohneperson='False' where klappe='" & Replace(tbKlappe.Text, "'", "''") & "' and hauptnummer='" & Replace(CStr(cbHauptnummer.SelectedValue), "'", "''") & "' and anlageid=" & cbAnlagename.SelectedValue
                        myCMD.CommandText = sqlabfrage
                        myCMD.ExecuteNonQuery()

                        ' The row is found by pnr and the old installation but receives the new
                        ' installation, so a person can move between installations.
                        sqlabfrage = "update ixtelefonbuch set klappe='" & Replace(tbKlappe.Text, "'", "''") & "', hauptnummer='" & Replace(CStr(cbHauptnummer.SelectedValue), "'", "''") & "', anlageid=" & cbAnlagename.SelectedValue & " where pnr='" & Replace(m_aktuellePnr, "'", "''") & "' and anlageid=" & m_AnlageId
                        myCMD.CommandText = sqlabfrage
                        myCMD.ExecuteNonQuery()
                        myCMD.Transaction.Commit()
                        m_datasource.CloseConnection()
                        MsgBox("Zuweisung war efolgreich", MsgBoxStyle.Information)
                        ' Setting DialogResult on a modal form closes it and hands OK to the
                        ' caller.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                End If
            Else
                MsgBox("Klappe muß ausgefüllt werden!", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Zuweisung fehlgeschlagen", MsgBoxStyle.Critical)
            ' None keeps the dialog open so the user can retry.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Finally
            ' Runs on every path, including the early Exit Sub when the extension is missing.
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub loadAnlagen()
        'Abfrage aller Anlagen
        Try
            cbAnlagename.DisplayMember = "anlagename"
            cbAnlagename.ValueMember = "anlageid"
            cbAnlagename.DataSource = m_datasource.RunQuery("select * from t_tel_anlagen order by anlagename")
            ' Set after binding so the person's current installation is preselected.
            cbAnlagename.SelectedValue = m_AnlageId

        Catch ex As Exception

        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        TORTERIO.PlugInLib.PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Telefonwartung.chm::/Telefonwartung.htm#TelZuweisung")
    End Sub

End Class
