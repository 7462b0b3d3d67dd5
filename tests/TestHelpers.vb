Imports System.IO
Imports System.Reflection
Imports Npgsql
Imports TORTERIO.PlugInLib
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The test database: made anew from the schema files before each test.</summary>
Public Module Db
    Private ReadOnly Property Root As String
        Get
            Dim folder As String = Path.GetDirectoryName(GetType(Db).Assembly.Location)
            While Not File.Exists(Path.Combine(folder, "GarlaRen.slnx"))
                folder = Path.GetDirectoryName(folder)
            End While
            Return folder
        End Get
    End Property

    Private ReadOnly Property ConnectionString As String
        Get
            Return TORTERIO.HostSettings.Value("LROOE_SQLServer")
        End Get
    End Property

    Public Sub Reset()
        ' A connection that the last test left open would keep the old schema's types.
        TORTERIO.XMLStructure.XMLProject.ActiveProject.GetDataSource("").CloseConnection()
        Dim script As String = "DROP SCHEMA public CASCADE; CREATE SCHEMA public;" & vbLf &
            String.Join(vbLf, {"stubs/Database/sqlserver.sql", "src/Telefonwartung.sql", "stubs/Database/host.sql"}.Select(Function(f) File.ReadAllText(Path.Combine(Root, f))))
        Execute(script)
        ' The schema's types (citext) get new ids; Npgsql keeps the types it read per connection string.
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            connection.ReloadTypes()
        End Using
    End Sub

    Public Sub Execute(ByVal sql As String)
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(ByVal sql As String) As DataTable
        Using adapter As New NpgsqlDataAdapter(sql, ConnectionString)
            Dim table As New DataTable
            adapter.Fill(table)
            Return table
        End Using
    End Function

    Public Function Scalar(ByVal sql As String) As Object
        Dim table As DataTable = Query(sql)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function

    Public Function DataFile(ByVal name As String) As String
        Return Path.Combine(Path.GetDirectoryName(GetType(Db).Assembly.Location), "Data", name)
    End Function
End Module

''' <summary>
''' Answers the modal windows (message boxes, input boxes, dialogs) that a click opens, in order:
''' notes each message box's text and closes it with the answer the test queued.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly m_Answers As New List(Of Action(Of Form))
    Private ReadOnly m_Handled As New HashSet(Of Form)
    Private WithEvents m_Timer As New Timer With {.Interval = 40, .Enabled = True}

    ''' <summary>Only the newest instance answers; the older ones' timers idle.</summary>
    Private Shared s_Current As Dialogs

    Public Sub New()
        s_Current = Me
    End Sub

    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Public ReadOnly Property Messages As New List(Of String)

    ''' <summary>The next message box is closed with this answer.</summary>
    Public Function Answer(ByVal result As DialogResult) As Dialogs
        m_Answers.Add(Sub(f)
                              Messages.Add(MessageText(f))
                              f.DialogResult = result
                          End Sub)
        Return Me
    End Function

    ''' <summary>The next input box gets this text and OK (Nothing: Cancel).</summary>
    Public Function Input(ByVal text As String) As Dialogs
        m_Answers.Add(Sub(f)
                              Messages.Add(f.Controls.OfType(Of Label)().Select(Function(l) l.Text).FirstOrDefault())
                              If text Is Nothing Then
                                  f.CancelButton.PerformClick()
                              Else
                                  AllControls(f).OfType(Of TextBox)().First().Text = text
                                  f.AcceptButton.PerformClick()
                              End If
                          End Sub)
        Return Me
    End Function

    ''' <summary>The next dialog is handed to this action; it is closed afterwards if still open.</summary>
    Public Function Dialog(ByVal action As Action(Of Form), Optional ByVal first As Boolean = False) As Dialogs
        m_Answers.Insert(If(first, 0, m_Answers.Count), Sub(f)
                              Try
                                  action(f)
                              Catch ex As Exception
                                  Errors.Add(ex)
                              End Try
                              If f.Visible Then f.Close()
                          End Sub)
        Return Me
    End Function

    ''' <summary>What the dialog actions threw.</summary>
    Public ReadOnly Property Errors As New List(Of Exception)

    Public ReadOnly Property Pending As Integer
        Get
            Return m_Answers.Count
        End Get
    End Property

    Private Shared Function MessageText(ByVal form As Form) As String
        Dim field As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, form.Text, CStr(field.GetValue(form)))
    End Function

    Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
        If s_Current IsNot Me Then Return
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.Modal AndAlso form.Visible AndAlso Not m_Handled.Contains(form) Then
                m_Handled.Add(form)
                If m_Answers.Count = 0 Then
                    Messages.Add("Unerwartet: " & MessageText(form))
                    form.BeginInvoke(Sub() form.DialogResult = DialogResult.Cancel)
                Else
                    Dim action As Action(Of Form) = m_Answers(0)
                    m_Answers.RemoveAt(0)
                    form.BeginInvoke(Sub() action(form))
                End If
            End If
        Next
    End Sub

    ''' <summary>The timer stays: a window that opens later is closed as unexpected, so no test waits on it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_Answers.Clear()
    End Sub
End Class

''' <summary>Finds controls by name and runs the host's start program.</summary>
Public Module Ui
    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True).First(), T)
    End Function

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>TelMain as the host's start program shows it.</summary>
    Public Function StartTelMain(Optional ByVal manager As PlugInManager = Nothing) As Form
        Dim form As Form = TorterioHost.Program.CreatePlugInForm(If(manager, New PlugInManager))
        form.Show()
        Pump()
        Return form
    End Function

    ''' <summary>TelMain's search of an extension of main number 100.</summary>
    Public Sub SearchExtension(ByVal form As Form, ByVal klappe As String)
        Find(Of TextBox)(form, "tbHauptnummer").Text = "100"
        Find(Of TextBox)(form, "tbKlappe").Text = klappe
        Find(Of TextBox)(form, "tbSuchText").Text = ""
        Find(Of Button)(form, "cmdSuchen").PerformClick()
        Pump()
    End Sub

    ''' <summary>The lines of TelMain's result list.</summary>
    Public Function Results(ByVal form As Form) As String()
        Dim list = Find(Of ListBox)(form, "lbPersonen")
        Return list.Items.Cast(Of Object)().Select(Function(i) list.GetItemText(i)).ToArray()
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Pump()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>A click on a control that has no PerformClick (picture box, hidden button).</summary>
    Public Sub ClickControl(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
        Pump()
    End Sub

    Public Sub Click(ByVal link As LinkLabel)
        Dim method As MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Edits a cell of a bound grid and leaves the row, which commits the edit to its data row.</summary>
    Public Sub SetCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String, ByVal value As Object)
        grid.Rows(row).Cells(column).Value = value
        grid.EndEdit()
        grid.BindingContext(grid.DataSource, grid.DataMember).EndCurrentEdit()
    End Sub

    ''' <summary>Clicks the cell as the grid reports it (CellContentClick).</summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String)
        Dim method As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub
End Module
