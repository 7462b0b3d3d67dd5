' Stand-in for the host's start program. It does the host's part and no more: opens the data
' source, makes a PlugInManager, finds the plug-in class in GarlaRen.dll, puts it into a window
' and shows it. Options: --doc FILE loads a room document and hands it to the plug-in;
' --lookup TYPE shows the lookup values of that type instead.
Imports System.IO
Imports System.Reflection
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument

Public Module Program

    Private ReadOnly Property PlugInAssembly As Assembly
        Get
            Return Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(GetType(Program).Assembly.Location), "GarlaRen.dll"))
        End Get
    End Property

    ''' <summary>The host's data source, named by the host setting DataSource.</summary>
    Public Function OpenDataSource() As TORTERIODataSource
        Dim source As TORTERIODataSource = XMLProject.ActiveProject.GetDataSource(TORTERIO.HostSettings.Value("DataSource"))
        source.OpenConnection()
        source.CloseConnection()
        Return source
    End Function

    ''' <summary>The plug-in's main control (the class with PlugInInfoAttribute), in a window.</summary>
    Public Function CreatePlugInForm(ByVal manager As PlugInManager) As Form
        Dim type As Type = PlugInAssembly.GetTypes().First(Function(t) t.GetCustomAttributes(GetType(PlugInInfoAttribute), False).Any())
        Dim info = DirectCast(type.GetCustomAttributes(GetType(PlugInInfoAttribute), False)(0), PlugInInfoAttribute)
        Dim plugIn = DirectCast(Activator.CreateInstance(type), AbstractPlugInUC)
        plugIn.PlugInManager = manager
        plugIn.Dock = DockStyle.Fill
        Dim form As New Form With {.Text = info.Caption}
        form.Controls.Add(plugIn)
        ' The window gets its size once shown, as the host restores it; the plug-in lays itself out
        ' on that resize.
        AddHandler form.Shown, Sub() form.Size = New Size(1150, 930)
        Return form
    End Function

    ''' <summary>Makes the room document the current one and tells the plug-in.</summary>
    Public Sub ChangeDocument(ByVal plugIn As AbstractPlugInUC, ByVal path As String)
        XMLDoc.CurrentXMLDoc = XMLDoc.Load(path)
        plugIn.XMLDocChanged(XMLDoc.CurrentXMLDoc)
    End Sub

    ''' <summary>The plug-in's lookup editor for one type, in the window the plug-in builds for it.</summary>
    Public Function CreateLookupForm(ByVal lookupType As String) As Form
        Dim editor = DirectCast(Activator.CreateInstance(PlugInAssembly.GetType("GarlaRen.LookupBearbeiten"), OpenDataSource(), lookupType), UserControl)
        Dim create As MethodInfo = PlugInAssembly.GetType("GarlaRen.TelMain").GetMethod("CreateForm4UserControl")
        Return DirectCast(create.Invoke(Nothing, {"Lookup bearbeiten", Nothing, editor, FormBorderStyle.Sizable}), Form)
    End Function

    <STAThread>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        OpenDataSource()
        Dim options As New Dictionary(Of String, String)
        For i As Integer = 0 To args.Length - 2 Step 2
            options(args(i)) = args(i + 1)
        Next
        If options.ContainsKey("--lookup") Then
            Application.Run(CreateLookupForm(options("--lookup")))
            Return
        End If
        Dim form As Form = CreatePlugInForm(New PlugInManager)
        If options.ContainsKey("--doc") Then
            AddHandler form.Shown, Sub() ChangeDocument(DirectCast(form.Controls(0), AbstractPlugInUC), options("--doc"))
        End If
        Application.Run(form)
    End Sub

End Module
