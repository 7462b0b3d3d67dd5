''' <summary>
''' Imports two Excel sheets for the installation given by m_AnlageId: wiring records into
''' t_umnt_verteiler and EQU records into T_TELEFON_ANLAGE. Rows that already exist are skipped and
''' listed in a report.
''' </summary>
Public Class TelImpExp
    Private m_datasource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_SecPolicy As DRARALIOSecurityPolicy
    Private m_AnlageId As Int32
    ''' <summary>
    ''' Late-bound Excel object shared by both imports. It is a field so both imports can quit
    ''' Excel after their Try block.
    ''' </summary>
    Private Exl = Nothing
    ''' <summary>
    ''' anlageid scopes every duplicate check and every insert on this form.
    ''' </summary>
    Public Sub New(ByVal Datasource As TORTERIO.XMLStructure.TORTERIODataSource, ByVal anlageid As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_datasource = Datasource
        m_AnlageId = anlageid
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can be placed inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return CStr(value).Replace("'", "''")
    End Function

    Private Sub cmdImportVerteiler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportVerteiler.Click
        Dim fd As New OpenFileDialog
        fd.Filter = "Excel|*.xls"
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbImportVerteiler.Text = fd.FileName
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim sb As New System.Text.StringBuilder
        Try
            If System.IO.File.Exists(tbImportVerteiler.Text) Then


                ' An empty path makes GetObject start a new Excel instance rather than attach to a
                ' running one.
                Exl = GetObject("", "Excel.Application")
                If Not Exl Is Nothing Then
                    Exl.Workbooks.Open(tbImportVerteiler.Text)
                    Exl.ActiveWorkbook.Sheets(1).Select()
                    Dim buffer As String
                    Dim buffer2 As String
                    Dim buffer3 As String
                    Dim buffer4 As String
                    Dim buffer5 As String
                    Dim buffer6 As String
                    Dim buffer7 As String
                    Dim buffer8 As String
                    Dim buffer9 As String


                    ' Header cells are trimmed and lowered before comparing, so case and
                    ' surrounding blanks in the header row do not matter.
                    buffer = Exl.ActiveSheet.Cells(1, 1).value
                    buffer = Trim(buffer).ToLower
                    buffer2 = Exl.ActiveSheet.Cells(1, 2).value
                    buffer2 = Trim(buffer2).ToLower
                    buffer3 = Exl.ActiveSheet.Cells(1, 3).value
                    buffer3 = Trim(buffer3).ToLower
                    buffer4 = Exl.ActiveSheet.Cells(1, 4).value
                    buffer4 = Trim(buffer4).ToLower
                    buffer5 = Exl.ActiveSheet.Cells(1, 5).value
                    buffer5 = Trim(buffer5).ToLower
                    buffer6 = Exl.ActiveSheet.Cells(1, 6).value
                    buffer6 = Trim(buffer6).ToLower
                    buffer7 = Exl.ActiveSheet.Cells(1, 7).value
                    buffer7 = Trim(buffer7).ToLower
                    buffer8 = Exl.ActiveSheet.Cells(1, 8).value
                    buffer8 = Trim(buffer8).ToLower
                    buffer9 = Exl.ActiveSheet.Cells(1, 9).value
                    buffer9 = Trim(buffer9).ToLower

                    ' All nine headers must match in this order. Column 8 is checked but never
                    ' imported.
                    If buffer = "vert_rbnrverteiler" AndAlso _
                    buffer2 = "vert_verteilernr" AndAlso _
                    buffer3 = "vert_panell" AndAlso _
                    buffer4 = "vert_kabel" AndAlso _
                    buffer5 = "vert_inserttyp" AndAlso _
                    buffer6 = "vert_insert" AndAlso _
                    buffer7 = "endstelle_raum_rbnr" AndAlso _
                    buffer8 = "betriebsart" AndAlso _
                    buffer9 = "lieg-objekt-id" Then

                        Dim query As String = ""
                        Dim insert As String = ""
                        m_datasource.OpenConnection()
                        Dim dbcmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                        sb.AppendLine("Beginne Import...")

                        Dim i As Integer = 2
                        ' Data starts in row 2. The loop stops at the first row whose column 1
                        ' shows empty text, or after row 32767.
                        Do While i <= 32767
                            If (Exl.ActiveSheet.Cells(i, 1)).Text.ToString = "" Then Exit Do
                            ' Cells(...).Text is the displayed text, so cell formatting decides
                            ' the stored value.
                            query = "select vert_rbnrverteiler from t_umnt_verteiler where vert_rbnrverteiler='" & SqlText((Exl.ActiveSheet.Cells(i, 1)).Text) _
                            & "' and vert_verteilernr='" & SqlText((Exl.ActiveSheet.Cells(i, 2)).Text) & "'"
                            query = query & " and vert_panell='" & SqlText((Exl.ActiveSheet.Cells(i, 3)).Text) _
                            & "' and vert_kabel='" & SqlText((Exl.ActiveSheet.Cells(i, 4)).Text.ToString) _
                            & "' and vert_inserttyp='" & SqlText((Exl.ActiveSheet.Cells(i, 5)).Text) & "' "

                            ' A row counts as existing when columns 1–7 match for this
                            ' installation. Column 9 (lieg_id) is not compared, so a row that
                            ' differs only there is skipped.
                            query = query & " and vert_insert='" & SqlText((Exl.ActiveSheet.Cells(i, 6)).Text) _
                            & "' and vert_rbnr='" & SqlText((Exl.ActiveSheet.Cells(i, 7)).Text) & "' and anlageid=" & m_AnlageId
                            If m_datasource.RunQuery(query).Rows.Count = 0 Then
                                insert = "insert into t_umnt_verteiler(vert_rbnrverteiler,vert_verteilernr,vert_panell,vert_kabel,vert_inserttyp,vert_insert,vert_rbnr,lieg_id,anlageId) values"
                                insert = insert & "('" & SqlText((Exl.ActiveSheet.Cells(i, 1)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 2)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 3)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 4)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 5)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 6)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 7)).Text) _
                                & "','" & SqlText((Exl.ActiveSheet.Cells(i, 9)).Text) _
                                & "'," & m_AnlageId & ")"

                                dbcmd.CommandText = insert
                                dbcmd.ExecuteNonQuery()

                            Else
                                ' i is the Excel row number, so the report points straight at the
                                ' sheet.
                                sb.AppendLine("Eintrag bereits vorhanden! Zeile: " & CStr(i))
                            End If
                            i += 1
                        Loop

                        ' The workbook is saved when it is closed.
                        Exl.ActiveWorkbook.Close(SaveChanges:=True)
                        Exl.Quit()
                        Exl = Nothing
                        ' The Finally block closes the connection again, so CloseConnection is
                        ' reached twice on this path.
                        m_datasource.CloseConnection()
                        sb.AppendLine("Import erfolgreich.")
                        MsgBox("Import erfolgreich.", MsgBoxStyle.Information)
                    Else
                        MsgBox("Ungültiger Dateninhalt!", MsgBoxStyle.Exclamation, "Excelimport...")
                    End If

                Else
                    MsgBox("Microsoft Excel konnte nicht gestartet werden!", MsgBoxStyle.Critical, "Excelimport...")
                End If
            Else
                MsgBox("Die angegebene Datei exsistiert nicht!", MsgBoxStyle.Exclamation, "Excelimport...")
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Importieren!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Excelimport...")
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
            ' Excel is quit also after wrong headings or an error.
            If Not Exl Is Nothing Then
                Exl.Quit()
                Exl = Nothing
            End If
        End Try
        Dim frm As New FImpReport
        frm.txtRep.Text = sb.ToString
        ' The report opens only if something was written. Once the header matches, it always holds
        ' at least the start line.
        If frm.txtRep.Text.Length > 0 Then
            frm.ShowDialog(ParentForm)
        End If
    End Sub

    Private Sub cmdImportEQU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportEQU.Click
        Dim fd As New OpenFileDialog
        fd.Filter = "Excel|*.xls"
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtEQUImpExcel.Text = fd.FileName
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim sb As New System.Text.StringBuilder
        Try
            If System.IO.File.Exists(txtEQUImpExcel.Text) Then


                Exl = GetObject("", "Excel.Application")
                If Not Exl Is Nothing Then
                    Exl.Workbooks.Open(txtEQUImpExcel.Text)
                    Exl.ActiveWorkbook.Sheets(1).Select()
                    Dim buffer As String
                    Dim buffer2 As String
                    Dim buffer3 As String


                    buffer = Exl.ActiveSheet.Cells(1, 1).value
                    buffer = Trim(buffer).ToLower
                    buffer2 = Exl.ActiveSheet.Cells(1, 2).value
                    buffer2 = Trim(buffer2).ToLower
                    buffer3 = Exl.ActiveSheet.Cells(1, 3).value
                    buffer3 = Trim(buffer3).ToLower


                    If buffer = "equ" AndAlso _
                    buffer2 = "e-da" AndAlso _
                    buffer3 = "type" Then

                        ' The header row must read equ, e-da, type after trimming and lowering.
                        m_datasource.OpenConnection()
                        Dim dbcmd As System.Data.Common.DbCommand = m_datasource.Connection.CreateCommand

                        'Check ob bestehende EQU Einträge doppelt sind
                        Dim dt As DataTable = m_datasource.RunQuery("SELECT an_equ from T_TELEFON_ANLAGE Where AnlageId=" & m_AnlageId)
                        ' Holds the EQU values already stored for this installation. Stored
                        ' duplicates are only reported, never removed.
                        Dim ht As New Hashtable
                        sb.AppendLine("Beginne Import...")
                        For Each dr As DataRow In dt.Rows
                            ' Hashtable lookups are case-sensitive, and imported EQUs are lowered,
                            ' so stored values are lowered too.
                            If Not ht.ContainsKey(dr("an_equ").ToString.ToLower) Then
                                ht.Add(dr("an_equ").ToString.ToLower, Nothing)
                            Else
                                sb.AppendLine("Inkonsistenz in der Tabelle T_TELEFON_ANLAGE --> mehrfacher EQU (" & dr("an_equ") & ") AnlageId=" & m_AnlageId)
                            End If
                        Next
                        Dim notnew As Integer = 0
                        Dim i As Integer = 2
                        Do While i <= 32767
                            ' Only column 1 is trimmed and lowered. Columns 2 and 3 are passed on
                            ' as raw cell values.
                            Dim buf As String = Exl.ActiveSheet.Cells(i, 1).value
                            'Leerspalten entfernen!
                            buf = Trim(buf).ToLower
                            If buf <> String.Empty Then
                                ' ht takes each inserted EQU, so one that appears twice in the
                                ' sheet is inserted once.
                                If Not ht.ContainsKey(buf) Then
                                    dbcmd.CommandText = "INSERT INTO T_TELEFON_ANLAGE (an_equ,an_da,an_type,anlageid) VALUES (@equ,@da,@typ,@anlid)"
                                    ' The command is reused for every row. Without Clear the
                                    ' parameter names would be added again.
                                    dbcmd.Parameters.Clear()
                                    dbcmd.Parameters.Add(m_datasource.GetNewParameter("equ", buf))
                                    dbcmd.Parameters.Add(m_datasource.GetNewParameter("da", Exl.ActiveSheet.Cells(i, 2).value))
                                    dbcmd.Parameters.Add(m_datasource.GetNewParameter("typ", Exl.ActiveSheet.Cells(i, 3).value))
                                    dbcmd.Parameters.Add(m_datasource.GetNewParameter("anlid", m_AnlageId))
                                    dbcmd.ExecuteNonQuery()
                                    ht.Add(buf, Nothing)
                                Else
                                    sb.AppendLine("EQU (" & buf & ") ist bereits vorhanden und wird nicht mehr importiert!")
                                End If
                                ' Counts consecutive rows with an empty EQU. Any non-empty row
                                ' resets the count.
                                notnew = 0
                            Else
                                notnew += 1
                            End If
                            ' Blank rows inside the data are skipped until 41 of them occur in a
                            ' row. For example, if rows 10–50 are empty, the import stops at row
                            ' 50.
                            If notnew > 40 Then Exit Do
                            i += 1
                        Loop
                        dbcmd.Dispose()
                        m_datasource.CloseConnection()

                        MsgBox("Import erfolgreich.", MsgBoxStyle.Information)
                    Else
                        MsgBox("Ungültiger Dateninhalt!", MsgBoxStyle.Exclamation, "Excelimport...")
                    End If

                Else
                    MsgBox("Microsoft Excel konnte nicht gestartet werden!", MsgBoxStyle.Critical, "Excelimport...")
                End If
            Else
                MsgBox("Die angegebene Datei exsistiert nicht!", MsgBoxStyle.Exclamation, "Excelimport...")
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Importieren!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Excelimport...")
        Finally
            If Not m_datasource Is Nothing Then
                m_datasource.CloseConnection()
            End If
        End Try
        Dim frm As New FImpReport
        frm.txtRep.Text = sb.ToString
        If frm.txtRep.Text.Length > 0 Then
            frm.ShowDialog(ParentForm)
        End If
        ' Excel is quit after the report closes, and also after an error, because Exl is still
        ' set.
        If Not Exl Is Nothing Then
            Exl.Quit()
            Exl = Nothing
        End If
        ' Runs pending finalizers so the released COM references let the Excel process end.
        GC.Collect()
        GC.WaitForPendingFinalizers()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
