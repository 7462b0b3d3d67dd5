' Offers a set of reports in a combo box and renders the chosen one in a ReportViewer, or exports
' a plant overview into a new Excel workbook. The constructor only stores the context values:
' plant id, main number, extension, personnel number, room and door numbers, an optional prepared
' DataTable and a status. The Load handler decides which reports are offered and can render one at
' once. cmdShow_Click is the single rendering path, also reached through RunReport. Each render
' opens the data source connection, builds data sources or parameters for the selected report,
' adds the logo parameters for ReportViewer reports, refreshes the viewer and closes the
' connection in Finally.
Imports Microsoft.Reporting.WinForms
Imports TORTERIO.XMLStructure
Imports TORTERIO
Imports TORTERIO.PlugInLib
Imports System.Windows
Imports System.IO

Public Class ReportUebersicht
    ''' <summary>
    ''' The connection is opened at the start of each render in cmdShow_Click and closed in its
    ''' Finally block, so it is not held open between renders.
    ''' </summary>
    Private m_DataSource As TORTERIODataSource
    Private m_AnlageId As Integer
    Private m_hauptnr As String
    Private m_klappe As String
    Private m_pnr As String
    Private m_raumbuchnrendstelle As String
    Private m_tuerschildnrendstelle As String
    Private m_raumbuchnrverteiler As String
    Private m_tuerschildverteiler As String
    Private m_belegraumbuch As String
    Private m_belegtuerschild As String
    Private m_belegrkvid As String
    Private m_abtipa As String
    ''' <summary>
    ''' When this table is set, Load offers only the Freier Leitungsweg report, and that report
    ''' binds this table as it is. When it is Nothing, the four other reports are offered instead.
    ''' </summary>
    Private m_datatable As DataTable
    ''' <summary>
    ''' The Datenblatt parameters are filled only when this differs from "leer". With "leer" the
    ''' Datenblatt is shown with just the two logo parameters.
    ''' </summary>
    Private m_status As String = ""
    ''' <summary>
    ''' Resource key to select and render as soon as the form loads. It has no effect unless Load
    ''' put the same key into the combo box.
    ''' </summary>
    Private m_InitialReport As String
    ''' <summary>
    ''' Only stores its arguments and runs no query, so the data source does not need to be open
    ''' yet. The names do not line up one to one: raumendstelle goes to m_raumbuchnrendstelle and
    ''' tuerendstelle to m_tuerschildnrendstelle.
    ''' </summary>
    Public Sub New(DataSource As TORTERIODataSource, Anlageid As Integer, hauptnr As String, klappe As String, pnr As String, raumendstelle As String, tuerendstelle As String, raumbuchnrverteiler As String, tuerschildverteiler As String, belegraumbuch As String, belegtuerschild As String, belegrkvid As String, abtipa As String, dt As DataTable, status As String, Optional InitialReport As String = "")
        InitializeComponent()
        m_DataSource = DataSource
        m_AnlageId = Anlageid
        m_hauptnr = hauptnr
        m_klappe = klappe
        m_pnr = pnr
        m_raumbuchnrendstelle = raumendstelle
        m_tuerschildnrendstelle = tuerendstelle
        m_raumbuchnrverteiler = raumbuchnrverteiler
        m_tuerschildverteiler = tuerschildverteiler
        m_abtipa = abtipa
        m_belegraumbuch = belegraumbuch
        m_belegtuerschild = belegtuerschild
        m_belegrkvid = belegrkvid
        m_datatable = dt
        m_status = status
        m_InitialReport = InitialReport
    End Sub

    Private Sub ReportUebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keys are embedded report resource names, or the .rdlx key that cmdShow_Click routes to
        ' ExcelBericht. Values are the texts shown in the combo box.
        Dim dict As New Dictionary(Of String, String)

        If Not IsNothing(m_datatable) Then
            dict.Add("GarlaRen.FreierLeitungsweg.rdlc", "Freier Leitungsweg")
        Else
            dict.Add("GarlaRen.Klappenvergleich.rdlc", "Klappenvergleich")
            dict.Add("GarlaRen.Raumdatenvergleich.rdlc", "Raumdatenvergleich")
            dict.Add("GarlaRen.Datenblatt.rdlc", "Datenblatt ausdrucken")
            dict.Add("GarlaRen.Anlagenuebersicht.rdlx", "Anlagenübersicht")
        End If

        ' DisplayMember and ValueMember map to the Value and Key of the dictionary's KeyValuePair
        ' entries, so SelectedValue yields the resource key that every comparison in this class
        ' tests.
        Me.cmbReports.DisplayMember = "Value"
        Me.cmbReports.ValueMember = "Key"
        Me.cmbReports.DataSource = New BindingSource(dict, Nothing)


        ' Example: with m_datatable Nothing and InitialReport "GarlaRen.Datenblatt.rdlc", the
        ' Datenblatt is selected and rendered at once. With the default "", ContainsKey is False
        ' and nothing renders until the user clicks.
        If dict.ContainsKey(m_InitialReport) = True Then
            cmbReports.SelectedValue = m_InitialReport
            cmdShow_Click(Me, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the resource key in cmbReports.SelectedValue. Each branch either binds a
    ''' DataTable under the dataset name the report expects, or collects ReportParameters that are
    ''' applied together after the branches.
    ''' </summary>
    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        Try
            ' Clearing the data sources and resetting the viewer keeps the previous report's data
            ' and parameters from carrying over into the newly selected one.
            Me.repView.LocalReport.DataSources.Clear()
            Me.repView.Reset()

            m_DataSource.OpenConnection()

            Dim paramlist As New List(Of ReportParameter)

            repView.LocalReport.EnableExternalImages = True

            ' Lists telephone-book entries whose pnr matches an employee id while the two
            ' extensions differ. The klappe1/pnr1/pnr2/klappe2 aliases are the fields the report
            ' reads from the dataset named Klappenvergleich_DataTable1.
            If cmbReports.SelectedValue = "GarlaRen.Klappenvergleich.rdlc" Then
                Dim sql As String

                sql = "select a.klappe as klappe1 ,a.pnr as pnr1, b.id as pnr2, b.klappe as klappe2,b.vorname,b.nachname from ixTelefonbuch  a,t_telvz_vwMitarbeiterErw b"
                sql += " where(a.pnr = b.id And a.klappe <> b.klappe And b.adresseID = 311)"

                Dim table As DataTable = m_DataSource.RunQuery(sql)

                Dim reportDataSource As New ReportDataSource("Klappenvergleich_DataTable1", table)
                repView.LocalReport.DataSources.Add(reportDataSource)

                repView.LocalReport.ReportEmbeddedResource = cmbReports.SelectedValue
            ElseIf cmbReports.SelectedValue = "GarlaRen.Raumdatenvergleich.rdlc" Then
                'Raumbuchnummer, Türschildnummer oder Verteiler muss befüllt sein
                If Trim(tbTuerschildnummer.Text) <> "" Or Trim(tbRaumbuchnummer.Text) <> "" Or Trim(tbTuerschildnrVerteiler.Text) <> "" Then
                    ' Only the door number and room number texts go through TelMain.sonderzeichen.
                    ' If either check returns False, this branch sets neither a data source nor a
                    ' report resource.
                    If TelMain.sonderzeichen(tbTuerschildnummer.Text, "Türschildnummer") AndAlso TelMain.sonderzeichen(tbRaumbuchnummer.Text, "Raumbuchnummer") Then

                        'Für die Betreffende Anlage eine RKVID suchen, um die Abfrage auf die Verteiler einzuschränken
                        Dim sqlLiegids As String = "select anlagenliegids from t_tel_anlagen where anlageid=" & m_AnlageId
                        Dim dtLiegids As DataTable = m_DataSource.RunQuery(sqlLiegids)
                        ' Takes the first row as given, so the plant id must have a row in
                        ' t_tel_anlagen.
                        Dim rkvids As String = dtLiegids.Rows(0).Item("anlagenliegids").ToString
                        rkvids = rkvids.Replace("'", "")
                        rkvids = "'" & rkvids & "%'"

                        ' Only one filter is used, in this order: end door number, then end room
                        ' number, then distributor door number. If several boxes are filled, the
                        ' later ones are ignored.
                        Dim sql As String = ""
                        If Trim(tbTuerschildnummer.Text) <> "" Then
                            sql += " select distinct VT.vert_rbnrverteiler,VT.vert_rbnr,VT.vert_kabel ,VT.bemerkung,VT.vert_insert,VT.vert_verteilernr,TEL.klappe,TEL.klappenbezeichnung,TEL.Paar1,c.raumbuchnummer, c.tuersnr as tuersnrEnd, d.tuersnr "
                            sql += " from t_umnt_verteiler as VT LEFT JOIN  t_telefon TEL "
                            sql += " on (VT.vert_kabel=TEL.verteilerkabel1 and  VT.vert_verteilernr = TEL.verteilernr and VT.anlageid=TEL.anlageid) "
                            ' d is the room on the distributor side (vert_rbnrverteiler) and c the
                            ' room on the end side (vert_rbnr). Both match on room number and on
                            ' the first 10 characters of rkv_id equalling Lieg_ID.
                            sql += " left join qrr_raum d on VT.vert_rbnrverteiler = d.raumbuchnummer AND VT.Lieg_ID=Left(d.rkv_id,10) LEFT  join qrr_raum as c on (VT.vert_rbnr = c.raumbuchnummer) AND VT.Lieg_ID=Left(c.rkv_id,10) "
                            ' The user text has its single quotes doubled before it goes into the
                            ' literal, so O'Neil is written as 'O''Neil'. The plant id is an
                            ' Integer and is concatenated directly.
                            sql += " where VT.vert_insert='1'  and VT.anlageid=" & m_AnlageId & " and d.rkv_id like (" & rkvids & ") and c.tuersnr='" & tbTuerschildnummer.Text.Replace("'", "''") & "'"
                            sql += " order by c.tuersnr,VT.vert_rbnr"

                        ElseIf Trim(tbRaumbuchnummer.Text) <> "" Then

                            sql += " select distinct VT.vert_rbnrverteiler,VT.vert_rbnr,VT.vert_kabel ,VT.bemerkung,VT.vert_insert,VT.vert_verteilernr,TEL.klappe,TEL.klappenbezeichnung,TEL.Paar1,c.raumbuchnummer, c.tuersnr as tuersnrEnd,  d.tuersnr "
                            sql += " from t_umnt_verteiler as VT LEFT JOIN  t_telefon TEL "
                            sql += " on (VT.vert_kabel=TEL.verteilerkabel1 and  VT.vert_verteilernr = TEL.verteilernr and VT.anlageid=TEL.anlageid) "
                            sql += " left join qrr_raum d on VT.vert_rbnrverteiler = d.raumbuchnummer  AND VT.Lieg_ID=Left(d.rkv_id,10) LEFT  join qrr_raum as c on (VT.vert_rbnr = c.raumbuchnummer)  AND VT.Lieg_ID=Left(c.rkv_id,10) "
                            sql += " where VT.vert_insert='1'  and VT.anlageid=" & m_AnlageId & " and d.rkv_id like (" & rkvids & ") and c.raumbuchnummer='" & tbRaumbuchnummer.Text.Replace("'", "''") & "'"
                            sql += " order by c.tuersnr,VT.vert_rbnr"
                        Else
                            'II. Verteiler

                            sql += " select distinct VT.vert_rbnrverteiler,VT.vert_rbnr,VT.vert_kabel ,VT.bemerkung,VT.vert_insert,VT.vert_verteilernr,TEL.klappe,TEL.klappenbezeichnung,TEL.Paar1,c.raumbuchnummer, c.tuersnr as tuersnrEnd,  d.tuersnr "
                            sql += " from t_umnt_verteiler as VT LEFT JOIN  t_telefon TEL "
                            sql += " on (VT.vert_kabel=TEL.verteilerkabel1 and  VT.vert_verteilernr = TEL.verteilernr and VT.anlageid=TEL.anlageid) "
                            ' Here the door-number test sits in the join condition of d, not in
                            ' WHERE. The WHERE clause still tests d.rkv_id, and that is NULL
                            ' wherever the join fails, so such rows are dropped and the test acts
                            ' as a filter.
                            sql += " left join qrr_raum d on VT.vert_rbnrverteiler = d.raumbuchnummer AND VT.Lieg_ID=Left(d.rkv_id,10) and d.tuersnr='" & tbTuerschildnrVerteiler.Text.Replace("'", "''") & "' LEFT  join qrr_raum as c on (VT.vert_rbnr = c.raumbuchnummer) AND VT.Lieg_ID=Left(c.rkv_id,10) "
                            sql += " where VT.vert_insert='1'  and VT.anlageid=" & m_AnlageId & " and d.rkv_id like (" & rkvids & ") "
                            sql += " order by c.tuersnr,VT.vert_rbnr"
                        End If

                        Dim table As DataTable = m_DataSource.RunQuery(sql)

                        ' The dataset name must match the one defined in the Raumdatenvergleich
                        ' report definition.
                        Dim reportDataSource As New ReportDataSource("Raumdatenvergleich_DataTable1", table)
                        repView.LocalReport.DataSources.Add(reportDataSource)

                        repView.LocalReport.ReportEmbeddedResource = cmbReports.SelectedValue
                    End If
                Else
                    ' Reached only when all three boxes are blank after trimming. No data source
                    ' or report resource is set in that case.
                    MsgBox("Türschildnummer, Raumbuchnummer oder Türschildnummer Verteiler müssen ausgefüllt sein!", MsgBoxStyle.Question + vbOKCancel + vbCritical)
                End If
            ElseIf cmbReports.SelectedValue = "GarlaRen.Datenblatt.rdlc" Then
                ' The resource is assigned before any lookup, so the shared SetParameters call
                ' below has a report definition even when the status is "leer".
                repView.LocalReport.ReportEmbeddedResource = cmbReports.SelectedValue
                If m_status <> "leer" Then
                    Dim sqluser As String = String.Empty
                    If m_hauptnr <> String.Empty AndAlso m_klappe <> String.Empty Then
                        ' Joins the exchange data (an_da, an_type) through equ and the device
                        ' maker through apparatetyp. Both keys are quote-doubled, and the query is
                        ' restricted to the current plant.
                        sqluser = "select t_telefon.*, t_telefon_anlage.an_da, t_telefon_anlage.an_type, t_telefon_apparate.apparatehersteller as aphersteller from t_telefon left join t_telefon_anlage on t_telefon.equ = t_telefon_anlage.an_equ left join t_telefon_apparate on t_telefon.apparatetyp = t_telefon_apparate.apparatetyp where t_telefon.hauptnummer='" & m_hauptnr.Replace("'", "''") & "' and t_telefon.klappe='" & m_klappe.Replace("'", "''") & "' and t_telefon.anlageid=" & m_AnlageId
                    End If

                    Dim dtuser = m_DataSource.RunQuery(sqluser)

                    ' Parameters are added only when the lookup returns rows, and only the first
                    ' row is used. Its column values are turned into strings with ToString.
                    If Not dtuser Is Nothing AndAlso dtuser.Rows.Count > 0 Then
                        Dim drv = dtuser.Rows(0)
                        paramlist.Add(New ReportParameter("hauptanschlussnummer", m_hauptnr))
                        paramlist.Add(New ReportParameter("klappennummer", m_klappe))
                        paramlist.Add(New ReportParameter("equ", drv("equ").ToString))
                        paramlist.Add(New ReportParameter("da", drv("an_da").ToString))
                        paramlist.Add(New ReportParameter("typ", drv("an_type").ToString))
                        paramlist.Add(New ReportParameter("hauptkabel", drv("Hauptkabel").ToString))
                        paramlist.Add(New ReportParameter("Paar1", drv("paar1").ToString))
                        paramlist.Add(New ReportParameter("postverrechnungsnr", drv("postverrechnungsnr").ToString))
                        paramlist.Add(New ReportParameter("Verteilerkabel1", drv("Verteilerkabel1").ToString))
                        paramlist.Add(New ReportParameter("Paar2", drv("Paar2").ToString))
                        paramlist.Add(New ReportParameter("verteilerkabel3", drv("verteilerkabel2").ToString))
                        paramlist.Add(New ReportParameter("paar3", drv("Paar3").ToString))
                        paramlist.Add(New ReportParameter("raumbuchnummerendstelle", m_raumbuchnrendstelle))
                        paramlist.Add(New ReportParameter("tuerschildnummerendstelle", m_tuerschildnrendstelle))
                        paramlist.Add(New ReportParameter("raumbuchnummerverteiler", m_raumbuchnrverteiler))
                        paramlist.Add(New ReportParameter("türschildnummerverteiler", m_tuerschildverteiler))
                        paramlist.Add(New ReportParameter("verteilernummer", drv("verteilernr").ToString))
                        paramlist.Add(New ReportParameter("klappenbezeichnung", drv("klappenbezeichnung").ToString))
                        paramlist.Add(New ReportParameter("apparatetype", drv("apparatetyp").ToString))
                        paramlist.Add(New ReportParameter("apparatehersteller", drv("aphersteller").ToString))
                        paramlist.Add(New ReportParameter("dosennummer", drv("dosennr").ToString))
                        paramlist.Add(New ReportParameter("insert", drv("tinsert").ToString))
                        paramlist.Add(New ReportParameter("inserttype", drv("inserttyp").ToString))
                        paramlist.Add(New ReportParameter("anmerkung", drv("anmerkung").ToString))
                        paramlist.Add(New ReportParameter("verteilerkabel2", drv("verteilerkabel3").ToString))
                    End If

                    ' The person block runs only when a personnel number was passed. It reads the
                    ' first row of t_fms_person and then the first row of the phone book for the
                    ' same number.
                    If m_pnr <> String.Empty Then
                        Dim sqlFmsuser As String
                        sqlFmsuser = "select fnam,vnam,dstnrk from t_fms_person where pnr='" & m_pnr.Replace("'", "''") & "'"

                        Dim fmsuser As DataRow = m_DataSource.RunQuery(sqlFmsuser).Rows(0)
                        paramlist.Add(New ReportParameter("pnr", m_pnr))

                        paramlist.Add(New ReportParameter("vorname", fmsuser("vnam").ToString))
                        paramlist.Add(New ReportParameter("nachname", fmsuser("fnam").ToString))
                        paramlist.Add(New ReportParameter("abteilung", fmsuser("dstnrk").ToString))
                        paramlist.Add(New ReportParameter("abteilungipa", m_abtipa))

                        Dim sqltelefonuser As String
                        ' The number is parsed as Long and written back in invariant culture, so
                        ' it goes into the query unquoted as a numeric literal. Example: "00123"
                        ' becomes 123. A non-numeric pnr raises a FormatException, which the outer
                        ' Catch reports.
                        sqltelefonuser = "select * from ixtelefonbuch where pnr=" & Long.Parse(m_pnr, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
                        Dim telefon As DataRow = m_DataSource.RunQuery(sqltelefonuser).Rows(0)

                        paramlist.Add(New ReportParameter("hauptanschlussnummer", telefon("hauptnummer").ToString))
                        paramlist.Add(New ReportParameter("klappennummer", telefon("klappe").ToString))
                        paramlist.Add(New ReportParameter("handynummer", telefon("handy").ToString))

                    End If

                    ' These three parameters are added whenever the status is not "leer", whether
                    ' or not the earlier lookups found anything.
                    paramlist.Add(New ReportParameter("BelegRaumbuchnummer", m_belegraumbuch))
                    paramlist.Add(New ReportParameter("BelegTuerschildnummer", m_belegtuerschild))
                    paramlist.Add(New ReportParameter("BelegRkvID", m_belegrkvid))


                End If

            ElseIf cmbReports.SelectedValue = "GarlaRen.FreierLeitungsweg.rdlc" Then

                ' Binds the table the caller passed in, with no query. The rows are exactly what
                ' the caller prepared.
                Dim reportDataSource As New ReportDataSource("FreierLeitungsweg_DataTable1", m_datatable)
                repView.LocalReport.DataSources.Add(reportDataSource)

                repView.LocalReport.ReportEmbeddedResource = cmbReports.SelectedValue
            ElseIf cmbReports.SelectedValue = "GarlaRen.Anlagenuebersicht.rdlx" Then
                ' The Excel export does not use the viewer, so the logo parameters below are
                ' skipped for this key.
                ExcelBericht()

            End If
            If cmbReports.SelectedValue <> "GarlaRen.Anlagenuebersicht.rdlx" Then
                paramlist.Add(New ReportParameter("LogoLeft", "file://" & Path.Combine(PlugInManager.ReportsPath, "Logos") & "\LogoLeft.png"))
                paramlist.Add(New ReportParameter("LogoRight", "file://" & Path.Combine(PlugInManager.ReportsPath, "Logos") & "\LogoRight.png"))
                repView.LocalReport.SetParameters(paramlist)
            End If

            Me.repView.RefreshReport()

            m_DataSource.CloseConnection()

            Me.repView.RefreshReport()
        Catch ex As Exception
            ' Any failure in a query, a row access or the viewer ends up here and is passed to
            ' LogHandler.ShowError together with the form type.
            LogHandler.ShowError(GetType(ReportUebersicht), "Fehler beim Laden des Berichts!", ex)
        Finally
            ' Runs on every path, including after an exception, so no render leaves the connection
            ' open.
            m_DataSource.CloseConnection()
        End Try
    End Sub

    Private Sub cmbReports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReports.SelectedIndexChanged
        ' The three input boxes and their labels are shown only for Raumdatenvergleich, the one
        ' branch of cmdShow_Click that reads them.
        If cmbReports.SelectedValue = "GarlaRen.Raumdatenvergleich.rdlc" Then
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True

            tbTuerschildnummer.Visible = True
            tbRaumbuchnummer.Visible = True
            tbTuerschildnrVerteiler.Visible = True
        Else
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False

            tbTuerschildnummer.Visible = False
            tbRaumbuchnummer.Visible = False
            tbTuerschildnrVerteiler.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Lets callers render the current selection exactly as a click on the Show button does,
    ''' including opening and closing the connection.
    ''' </summary>
    Public Sub RunReport()
        cmdShow_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' The setter selects a report by its resource key. The getter returns the selected key, or
    ''' String.Empty when nothing is selected.
    ''' </summary>
    Public Property SelectedReport As String
        Set(value As String)
            cmbReports.SelectedValue = value
        End Set
        Get
            If Not cmbReports.SelectedValue Is Nothing Then
                Return cmbReports.SelectedValue.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Drives Excel by late binding through CreateObject. It opens a visible instance with a new
    ''' workbook and reads a block of the first sheet into an array. It fills a header row and one
    ''' row per query result, then writes the array back with a single assignment.
    ''' </summary>
    Private Sub ExcelBericht()
        Try
            Dim xlapp As Object
            xlapp = CreateObject("Excel.Application")
            xlapp.Visible = True
            xlapp.Workbooks.Add

            Dim sheet As Object
            sheet = xlapp.Worksheets(1)

            ' Data rows start at sheet row 2 in column 1, because row 1 holds the headers written
            ' by ExcelUeberschrift.
            Dim excelRowoffset As Integer = 2

            Dim excelColOffset As Integer = 1

            Dim rowindex As Integer = excelRowoffset
            Dim colindex As Integer = excelColOffset

            Dim x As Array
            Dim sql As String
            ' Selects each exchange entry of the plant with its phone line, distributor cable and
            ' end room door number. The left joins keep entries that have no telephone or
            ' distributor data.
            sql = "SELECT distinct an_equ as equ,an_da as da,an_type as typ,klappe,hauptkabel,paar1,verteilerkabel1,t_umnt_verteiler.vert_rbnr, qrr_raum.tuersnr " & vbNewLine
            sql += " FROM t_telefon_anlage " & vbNewLine
            sql += "left join T_TELEFON on  t_telefon_anlage.an_equ =t_telefon.equ " & vbNewLine
            sql += "left join t_umnt_verteiler on t_umnt_verteiler.vert_verteilernr = t_telefon.verteilernr and t_umnt_verteiler.vert_kabel = t_telefon.verteilerkabel1 " & vbNewLine
            sql += "left join qrr_raum on qrr_raum.raumbuchnummer = t_umnt_verteiler.vert_rbnr " & vbNewLine
            sql += "WHERE t_telefon_anlage.AnlageID=" & m_AnlageId & " order by an_equ" & vbNewLine
            Dim dt As DataTable = m_DataSource.RunQuery(sql)

            x = sheet.UsedRange.Value2
            ' Value2 of a range returns a 1-based two-dimensional array of the range's size.
            ' Example: with 40 result rows, A1:AZ540 gives a 540 by 52 array, because A through AZ
            ' is 52 columns. The 500-row margin stays empty.
            x = sheet.Range("A1:AZ" & dt.Rows.Count + 500).Value2

            ' Writes the eight titles into row 1 from column 1, in the same order as the eight
            ' values written for each data row.
            x = ExcelUeberschrift(x, 1, colindex)

            For Each datarow As DataRow In dt.Rows


                ' colindex is reset for every row, so each record fills columns 1 to 8 of array
                ' row rowindex.
                colindex = excelColOffset
                x(rowindex, colindex) = datarow("equ")

                colindex = colindex + 1
                x(rowindex, colindex) = datarow("da")

                colindex = colindex + 1
                x(rowindex, colindex) = datarow("typ")
                colindex = colindex + 1
                x(rowindex, colindex) = datarow("klappe")
                colindex = colindex + 1
                x(rowindex, colindex) = datarow("Hauptkabel")
                colindex = colindex + 1
                x(rowindex, colindex) = datarow("Paar1")
                colindex = colindex + 1
                x(rowindex, colindex) = datarow("Verteilerkabel1")

                colindex = colindex + 1
                x(rowindex, colindex) = datarow("tuersnr")

                colindex = colindex + 1
                rowindex = rowindex + 1
            Next

            ' Column E holds Hauptkabel. Formatting it as text before the write keeps Excel from
            ' converting those values into numbers.
            sheet.Columns("E:E").NumberFormat = "@"
            ' Writing the whole array back in one call replaces cell-by-cell COM access. The range
            ' must match the one read above so the array dimensions fit.
            sheet.Range("A1:AZ" & dt.Rows.Count + 500).Value2 = x
            sheet.Columns("A:H").EntireColumn.AutoFit

            sheet.Name = "Anlagenübersicht"
            Me.TopMost = True

            MsgBox("Bericht fertig erstellt", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so the Catch in cmdShow_Click
            ' never sees failures from the Excel export.
            MsgBox("Fehler beim Report. " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Puts the eight column titles into row rowidx, starting at colidx and moving one column to
    ''' the right per title. It returns the same array it received, and its return type is Object
    ''' because the declaration has no As clause.
    ''' </summary>
    Private Function ExcelUeberschrift(x As Array, rowidx As Integer, colidx As Integer)
        Try
            x(rowidx, colidx) = "EQU"
            colidx = colidx + 1
            x(rowidx, colidx) = "DA"
            colidx = colidx + 1
            x(rowidx, colidx) = "Typ"
            colidx = colidx + 1
            x(rowidx, colidx) = "Klappe"
            colidx = colidx + 1
            x(rowidx, colidx) = "Hauptkabel"
            colidx = colidx + 1
            x(rowidx, colidx) = "Paar1"
            colidx = colidx + 1
            x(rowidx, colidx) = "Verteilerkabel1"
            colidx = colidx + 1
            x(rowidx, colidx) = "Türschildnummer Endstelle"
            colidx = colidx + 1

            Return x

        Catch ex As Exception

        End Try
    End Function
End Class
