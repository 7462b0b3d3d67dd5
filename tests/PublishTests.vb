Imports DRARALIOSecure
Imports GarlaRen.Telefondatenwartung
Imports TORTERIO.PlugInLib
Imports Xunit

''' <summary>TELDataProvider as TelMain registers it and the host's start program calls it.</summary>
Public Class PublishTests
    Implements IDisposable

    ''' <summary>
    ''' The test's own manager is handed to StartTelMain, so the registrations and publications the
    ''' tests read are exactly the ones this form made.
    ''' </summary>
    Private ReadOnly m_Manager As New PlugInManager
    Private ReadOnly m_Form As Form

    Public Sub New()
        Db.Reset()
        m_Form = StartTelMain(m_Manager)
    End Sub

    Private Function PlugIn() As AbstractPlugInUC
        ' PlugIn takes the form's first control as the plug-in; DirectCast throws
        ' InvalidCastException if that control is not an AbstractPlugInUC.
        Return DirectCast(m_Form.Controls(0), AbstractPlugInUC)
    End Function

    ''' <summary>Each publication as "key: name=value,..." ("key: -" when cleared).</summary>
    Private Function Published() As String()
        ' Only publications with Manager "TELMan" are kept, in the order the manager recorded
        ' them; a publication whose Values is Nothing reads as "key: -", so a cleared room appears
        ' as "000014-001-106-0001: -".
        Return m_Manager.Published.Where(Function(p) p.Manager = "TELMan").Select(Function(p) p.Key & ": " &
            If(p.Values Is Nothing, "-", String.Join(",", p.Values.Values.Select(Function(v) v.Name & "=" & v.Value)))).ToArray()
    End Function

    <Fact>
    Public Sub LoadRegistersTheProviderOnceUnderItsName()
        Dim first = m_Manager.ElementsDataProviders("Telefonwartung")
        Assert.IsType(Of TELDataProvider)(first)
        ' A second TelMain on the same manager leaves the count at 1 but puts a different object
        ' under "Telefonwartung", so a later load replaces the registration instead of adding one.
        Using second As Form = StartTelMain(m_Manager)
            Assert.Equal(1, m_Manager.ElementsDataProviders.Count)
            Assert.NotSame(first, m_Manager.ElementsDataProviders("Telefonwartung"))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentChangePublishesTheReadableFloorsRooms()
        ' Floor "000014-001-107" is made unreadable before the document change, so only the two
        ' rooms on floor 106 are published with values.
        DRARALIOSecurityProvider.NoReadAccess = "000014-001-107"
        TorterioHost.Program.ChangeDocument(PlugIn(), DataFile("Raeume.xml"))
        Assert.Equal({"000014-001-106-0001: TELVertKabel2=K3,TELVertKabel1=K1,TELVertNr=V1,TELVertNUTZUNG=Technik,TELVertTSNR=T-1.03,TELVertRBNR=RB-102",
                      "000014-001-106-0002: TELVertKabel1=K2,TELVertNr=V1,TELVertNUTZUNG=Technik,TELVertTSNR=T-1.03,TELVertRBNR=RB-102"}, Published())
        ' The last publication is checked on its own because its manager is "FLMan", which
        ' Published() filters out.
        Assert.Equal("Eigenschaftenfärbung/FLMan", m_Manager.Published.Last().Collector & "/" & m_Manager.Published.Last().Manager)
    End Sub

    <Fact>
    Public Sub SecondPublishClearsTheRoomsOfTheFirst()
        TorterioHost.Program.ChangeDocument(PlugIn(), DataFile("Raeume.xml"))
        ' Without a restriction the first change publishes 3 rooms, so first is 3 and Skip(first)
        ' keeps only what the second change added.
        Dim first As Integer = Published().Length
        DRARALIOSecurityProvider.NoReadAccess = "000014-001-106"
        TorterioHost.Program.ChangeDocument(PlugIn(), DataFile("Raeume.xml"))
        Assert.Equal(3, first)
        ' The clearings of the earlier rooms come before the one room still readable on floor 107
        ' is published again with its values.
        Assert.Equal({"000014-001-106-0001: -", "000014-001-106-0001: -", "000014-001-106-0002: -", "000014-001-107-0001: -",
                      "000014-001-107-0001: TELVertKabel1=K10,TELVertNr=V2,TELVertNUTZUNG=Technik,TELVertTSNR=T-2.02,TELVertRBNR=RB-201"}, Published().Skip(first))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' NoReadAccess is a shared setting, so it is reset after each test instead of keeping the
        ' floor that the test set.
        DRARALIOSecurityProvider.NoReadAccess = ""
        m_Form.Dispose()
    End Sub
End Class
