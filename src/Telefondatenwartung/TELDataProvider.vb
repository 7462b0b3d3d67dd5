' Publishes telephone distribution data for the rooms of the floors in a document to a plug-in
' manager. PublishAll keeps only the floor IDs the current user may read and runs one SQL batch
' that pairs each room with its distributor room and cables. It then hands the rows to
' PublishData, which groups them by room key and publishes one property dictionary per room. Rows
' from the previous run are kept in m_oldData so the next run can first clear what was published
' before.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.PlugInLib


Namespace Telefondatenwartung
Public Class TELDataProvider
    Implements TORTERIO.XMLStructure.IElementsDataProvider

    ''' <summary>
    ''' Receives every publication; it must be set through the two-argument constructor before
    ''' PublishData runs.
    ''' </summary>
    Private m_PManager As PlugInManager
    ''' <summary>
    ''' Runs the SQL in PublishAll; it is Nothing after the parameterless constructor.
    ''' </summary>
    Private m_ds As XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Category given to every published property so that they appear together.
    ''' </summary>
    Private Const Category As String = "Telefondaten"

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Both fields are assigned only here, so providers built with the parameterless constructor
    ''' cannot query or publish.
    ''' </summary>
    Public Sub New(ByVal PManager As PlugInManager, ds As XMLStructure.TORTERIODataSource)
        Me.New
        m_PManager = PManager
        m_ds = ds
    End Sub

    Public ReadOnly Property Name() As String Implements XMLStructure.IElementsDataProvider.Name
        Get
            Return "Telefonwartung"
        End Get
    End Property

    ''' <summary>
    ''' Also passed as the security context name when PublishAll checks read rights per floor.
    ''' </summary>
    Public ReadOnly Property ProvidedName() As String Implements TORTERIO.XMLStructure.IElementsDataProvider.ProvidedName
        Get
            Return "Telefonwartung"
        End Get
    End Property

    Public ReadOnly Property ProvidedName2() As String Implements XMLStructure.IElementsDataProvider.ProvidedName2
        Get
            Return String.Empty
        End Get
    End Property


    Public ReadOnly Property ProvidedName3() As String Implements XMLStructure.IElementsDataProvider.ProvidedName3
        Get
            Return String.Empty
        End Get
    End Property

    Public Function PublishAll(ByVal Doc As XMLDocument.XMLDoc) As Integer Implements IElementsDataProvider.PublishAll

        Try
            ' The returned IDs are compared below with the first 14 characters of a room's RKV_ID.
            Dim objectIds() As String = TORTERIO.BLL.Common.ObjectKeyProvider.GetFloorIds_FromROOMs_Arr(Doc)
            If objectIds Is Nothing Then
                Return Nothing
            End If
            ' Builds a SQL IN list of quoted IDs, e.g. A and B give 'A','B', after the trailing
            ' comma (Chr(44)) is trimmed.
            Dim allowedIds As String = ""
            For Each id As String In objectIds
                If DRARALIOSecurityProvider.GetInheritedSecPolicyProjectDependend(Me.ProvidedName, id).AllowRead() Then
                    allowedIds = allowedIds & "'" & id & "',"
                End If
            Next
            allowedIds = allowedIds.TrimEnd(Chr(44))
            ' When no floor is readable, no query runs and nothing is published or cleared.
            If allowedIds = String.Empty Then
                Exit Try
            End If
            ' Table variable holding the permitted rooms; both joins below read from it.
            Dim statement As String = " declare @tabRBNR_to_RKV_ID table (RAUMBUCHNUMMER nvarchar(300),RKV_ID  nvarchar(300),TUERSNR  nvarchar(300), NUTZUNG nvarchar(400))" & vbNewLine
            statement = statement & "insert into @tabRBNR_to_RKV_ID (RAUMBUCHNUMMER,RKV_ID,TUERSNR,NUTZUNG)" & vbNewLine
            statement = statement & "select RAUMBUCHNUMMER, RKV_ID, TUERSNR, NUTZUNG" & vbNewLine
            statement = statement & "from QRR_RAUM" & vbNewLine
            statement = statement & "where left(rkv_id,14) in (" & allowedIds & ")" & vbNewLine

            statement = statement & "Select distinct" & vbNewLine
            statement = statement & "vert.VERT_VerteilerNr, vert.VERT_Kabel, qrr_vert.RAUMBUCHNUMMER As RBNR_VERT, qrr_vert.TUERSNR As TSNR_VERT, qrr_vert.NUTZUNG As NU_VERT," & vbNewLine
            statement = statement & "qrr.RKV_ID, qrr_vert.RKV_ID As rkv_id_vert" & vbNewLine
            statement = statement & "from t_umnt_verteiler As vert" & vbNewLine
            ' Distributor room: same property (first 10 characters of its RKV_ID) and a room book
            ' number equal to the distributor's VERT_RBNrVerteiler.
            statement = statement & "inner join @tabRBNR_to_RKV_ID As qrr_vert On vert.Lieg_ID = LEFT(qrr_vert.rkv_id,10) And vert.VERT_RBNrVerteiler = qrr_vert.RAUMBUCHNUMMER" & vbNewLine
            ' Served room: its RKV_ID starts with the property ID and its room book number matches
            ' VERT_RBNr.
            statement = statement & "inner join @tabRBNR_to_RKV_ID As qrr On qrr.rkv_id Like vert.Lieg_ID + '%' and vert.VERT_RBNr = qrr.RAUMBUCHNUMMER" & vbNewLine
            ' Sorting by room key first is required, because PublishData starts a new room only
            ' when the key changes between consecutive rows.
            statement = statement & "order by qrr.rkv_id, vert.VERT_VerteilerNr , vert.VERT_Kabel"
            Dim dt As DataTable = m_ds.RunQuery(statement)
            PublishData(dt.Select())

        Catch ex As Exception
            LogHandler.ShowError(GetType(TELDataProvider), "Fehler beim Veröffentlichen der Telefondaten!", ex)
        End Try


    End Function

    Public Function PublishData(ByVal Doc As XMLDocument.XMLDoc) As Integer Implements IElementsDataProvider.PublishData

    End Function

    ''' <summary>
    ''' Expects DataRows sorted by RKV_ID. Each run of equal keys becomes one dictionary: four
    ''' distributor properties taken from the run's first row, plus TELVertKabel1..n for the cables
    ''' in row order.
    ''' </summary>
    Public Function PublishData(data As IList) As Integer Implements TORTERIO.XMLStructure.IElementsDataProvider.PublishData
        Dim oldObjectKey As String
        Dim ObjectKey As String
        Dim vals As New Dictionary(Of String, TORTERIO.PropertyValue)
        Dim prop As PropertyValue
        Dim count As Integer = 0
        ' Publishes Nothing for every room of the previous run so that stale values are removed
        ' before new ones arrive.
        If m_oldData IsNot Nothing Then
            For Each row As DataRow In m_oldData
                m_PManager.PublishInformation("GarlaRen.LROOEDataCollector", "TELMan", row.Item("RKV_ID"), Nothing)
            Next
        End If
        m_oldData = data
        If data IsNot Nothing AndAlso data.Count > 0 Then
            ' Seeds the first room's distributor properties. The loop's first row matches this
            ' key, so it only adds TELVertKabel1.
            oldObjectKey = data(0)("RKV_ID")
            prop = New PropertyValue("TELVertRBNR", data(0)("RBNR_Vert").ToString, "Verteiler Raumbuchnummer", Category, "", GetType(String).FullName)
            vals.Add(prop.Name, prop)
            prop = New PropertyValue("TELVertTSNR", data(0)("TSNR_Vert").ToString, "Verteiler Türschildnummer", Category, "", GetType(String).FullName)
            vals.Add(prop.Name, prop)
            prop = New PropertyValue("TELVertNUTZUNG", data(0)("NU_Vert").ToString, "Verteiler Nutzung", Category, "", GetType(String).FullName)
            vals.Add(prop.Name, prop)
            prop = New PropertyValue("TELVertNr", data(0)("VERT_VerteilerNr").ToString, "Verteilernummer", Category, "", GetType(String).FullName)
            vals.Add(prop.Name, prop)
            ' Example: rows (A,k1), (A,k2), (B,k3) publish A with cables 1=k1 and 2=k2, then B
            ' with cable 1=k3. Distributor fields in later rows of the same room are ignored.
            For Each R As DataRow In data
                ObjectKey = R.Item("RKV_ID")
                count += 1
                ' Key change: flush the finished room, then restart the dictionary and the cable
                ' counter from this row.
                If oldObjectKey <> ObjectKey Then
                    PublishReverse(vals, oldObjectKey)
                    vals = New Dictionary(Of String, TORTERIO.PropertyValue)
                    count = 1
                    prop = New PropertyValue("TELVertRBNR", R.Item("RBNR_Vert").ToString, "Verteiler Raumbuchnummer", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)
                    prop = New PropertyValue("TELVertTSNR", R.Item("TSNR_Vert").ToString, "Verteiler Türschildnummer", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)
                    prop = New PropertyValue("TELVertNUTZUNG", R.Item("NU_Vert").ToString, "Verteiler Nutzung", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)
                    prop = New PropertyValue("TELVertNr", R.Item("VERT_VerteilerNr").ToString, "Verteilernummer", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)
                    prop = New PropertyValue("TELVertKabel" + count.ToString, R.Item("VERT_Kabel").ToString, "Verteilerkabel", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)

                Else
                    prop = New PropertyValue("TELVertKabel" + count.ToString, R.Item("VERT_Kabel").ToString, "Verteilerkabel", Category, "", GetType(String).FullName)
                    vals.Add(prop.Name, prop)
                End If
                oldObjectKey = ObjectKey

            Next
            ' Publishes the last room, which the loop never flushes.
            PublishReverse(vals, ObjectKey)
            ' Sent once after all rooms are published.
            m_PManager.PublishInformation("Eigenschaftenfärbung", "FLMan", Nothing, Nothing)
        End If
    End Function

    Public Function QueryData(ByVal Doc As XMLDocument.XMLDoc) As Object Implements IElementsDataProvider.QueryData

    End Function

    ''' <summary>
    ''' Copies the values into a new dictionary filled in reverse order, so the last cable is added
    ''' first and the distributor properties last.
    ''' </summary>
    Private Sub PublishReverse(vals As Dictionary(Of String, TORTERIO.PropertyValue), Key As String)
        Dim lst As New List(Of PropertyValue)
        For Each val As PropertyValue In vals.Values
            lst.Add(val)
        Next
        lst.Reverse()
        Dim dict As New Dictionary(Of String, PropertyValue)
        For Each val As PropertyValue In lst
            dict.Add(val.Name, val)
        Next
        m_PManager.PublishInformation("GarlaRen.LROOEDataCollector", "TELMan", Key, dict)
    End Sub

    ''' <summary>
    ''' Rows of the last PublishData call; read at the next call to clear those rooms.
    ''' </summary>
    Private m_oldData As IList

    ''' <summary>
    ''' Capability flags that report which of the interface's entry points this provider offers.
    ''' </summary>
    ReadOnly Property SupportsPublishDataByData() As Boolean Implements IElementsDataProvider.SupportsPublishDataByData
        Get
            Return False
        End Get
    End Property

    ReadOnly Property SupportsPublishDataByDoc As Boolean Implements IElementsDataProvider.SupportsPublishDataByDoc
        Get
            Return True
        End Get
    End Property

    ReadOnly Property SupportsPulishAll As Boolean Implements TORTERIO.XMLStructure.IElementsDataProvider.SupportsPulishAll
        Get
            Return True
        End Get
    End Property

    ReadOnly Property SupportsQuery As Boolean Implements TORTERIO.XMLStructure.IElementsDataProvider.SupportsQuery
        Get
            Return False
        End Get
    End Property
End Class
End Namespace
