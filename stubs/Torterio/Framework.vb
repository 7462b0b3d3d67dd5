' Stand-in for the smaller parts of the host framework that the plug-in uses: property values,
' object keys, help, the themed grid and colours, error log and the person selector.
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument

Namespace Global.TORTERIO

    ''' <summary>A named value that a data provider publishes for an object.</summary>
    Public Class PropertyValue
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String, ByVal displayName As String, ByVal category As String, ByVal description As String, ByVal typeName As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    ''' <summary>The host's grid. Removing a bound row deletes its data row, as on .NET (Mono only drops a grid row).</summary>
    Public Class TORTERIO_DataGridView
        Inherits DataGridView

        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New BoundRowCollection(Me)
        End Function

        ''' <summary>
        ''' When the focus leaves the grid, .NET's grid ends the current row's edit in its data source;
        ''' Mono's leaves it pending until another row is entered.
        ''' </summary>
        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            If Not e.Cancel AndAlso EndEdit() AndAlso DataSource IsNot Nothing Then BindingContext(DataSource, DataMember).EndCurrentEdit()
        End Sub

        ''' <summary>
        ''' While a bound row is removed, Mono's grid selects rows whose data has already moved up, the removed
        ''' one among them: SelectionChanged is raised once the row is gone.
        ''' </summary>
        Private m_RemovingRow As Boolean

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            If Not m_RemovingRow Then MyBase.OnSelectionChanged(e)
        End Sub

        Private Class BoundRowCollection
            Inherits DataGridViewRowCollection

            Public Sub New(ByVal grid As DataGridView)
                MyBase.New(grid)
            End Sub

            Public Overrides Sub Remove(ByVal row As DataGridViewRow)
                Dim item As DataRowView = TryCast(row.DataBoundItem, DataRowView)
                If item Is Nothing Then
                    MyBase.Remove(row)
                Else
                    Dim grid As TORTERIO_DataGridView = DirectCast(DataGridView, TORTERIO_DataGridView)
                    grid.m_RemovingRow = True
                    item.Delete()
                    grid.m_RemovingRow = False
                    grid.OnSelectionChanged(EventArgs.Empty)
                End If
            End Sub
        End Class
    End Class

    Public Class LogHandler
        Public Shared Sub ShowError(ByVal source As Type, ByVal message As String, ByVal ex As Exception)
            Console.Error.WriteLine(source.Name & ": " & message & " " & ex.ToString())
            MsgBox(message & vbNewLine & ex.Message, MsgBoxStyle.Critical, source.Name)
        End Sub
    End Class

End Namespace

Namespace Global.TORTERIO.TORTERIO_Theming

    Public Class Theme
        Public Property AccentColor As Color = Color.SteelBlue
        Public Property InfoColor As Color = Color.LightYellow
    End Class

    Public Class Theming
        Public Shared ReadOnly Property CurrentTheme As New Theme
    End Class

End Namespace

Namespace Global.TORTERIO.BLL.Common

    Public Class ObjectKeyProvider
        ''' <summary>The distinct floors of the document's rooms, or Nothing without a document.</summary>
        Public Shared Function GetFloorIds_FromROOMs_Arr(ByVal doc As XMLDoc) As String()
            If doc Is Nothing Then Return Nothing
            Return doc.Rooms.Values.Distinct().ToArray()
        End Function
    End Class

End Namespace

Namespace Global.TORTERIO.BLL

    ''' <summary>F1 on a control with a help keyword goes to the host's help.</summary>
    Public Class TORTERIOHelpProvider
        Inherits HelpProvider

        Public Sub InitializeHelpNamespaceFromType(ByVal type As Type)
        End Sub

        Public Overrides Sub SetHelpKeyword(ByVal ctl As Control, ByVal keyword As String)
            MyBase.SetHelpKeyword(ctl, keyword)
            AddHandler ctl.HelpRequested, Sub(sender As Object, e As HelpEventArgs)
                                              PlugInManager.ShowHelp(ctl, GetHelpKeyword(ctl))
                                              e.Handled = True
                                          End Sub
        End Sub
    End Class

End Namespace

Namespace Global.TORTERIO.BLL.Persons

    ''' <summary>A plain dialog listing t_fms_person to pick a person.</summary>
    Public Class PersonSelector
        Public Enum FormContent
            All
        End Enum
        Public Enum FormInitialState
            Collapsed
        End Enum
        Public Enum ExternalActions
            None
            addnewPerson
        End Enum

        Private ReadOnly m_DataSource As TORTERIODataSource
        Private ReadOnly m_Actions As ExternalActions

        ''' <summary>The chosen personnel numbers, each followed by ";".</summary>
        Public Property PNRs As String
        Public Property Names As String

        Public Sub New(ByVal selected As Object, ByVal count As Integer, ByVal dataSource As TORTERIODataSource, ByVal content As FormContent, ByVal state As FormInitialState, ByVal actions As ExternalActions, ByVal filter As Object)
            m_DataSource = dataSource
            m_Actions = actions
        End Sub

        Public Function ShowSelector(ByVal owner As IWin32Window) As DialogResult
            Using form As New Form With {.Name = "PersonSelector", .Text = "Person auswählen", .Width = 400, .Height = 400}
                Dim list As New ListBox With {.Name = "lbPersonen", .Dock = DockStyle.Fill, .DisplayMember = "name", .ValueMember = "pnr"}
                Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 35}
                Dim ok As New Button With {.Name = "cmdOK", .Text = "OK", .DialogResult = DialogResult.OK}
                Dim add As New Button With {.Name = "cmdNeu", .Text = "Neue Person", .Visible = m_Actions = ExternalActions.addnewPerson}
                buttons.Controls.AddRange({ok, New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel}, add})
                form.Controls.Add(list)
                form.Controls.Add(buttons)
                Dim load As Action = Sub() list.DataSource = m_DataSource.RunQuery("select pnr, fnam || ', ' || vnam as name from t_fms_person order by fnam, vnam")
                AddHandler add.Click, Sub()
                                          Dim familyName As String = InputBox("Familienname der neuen Person:", "Neue Person")
                                          If familyName = "" Then Return
                                          m_DataSource.OpenConnection()
                                          Using command As System.Data.Common.DbCommand = m_DataSource.Connection.CreateCommand()
                                              command.CommandText = "insert into t_fms_person (pnr, fnam, vnam) select coalesce(max(pnr), 0) + 1, @fnam, '' from t_fms_person"
                                              command.Parameters.Add(m_DataSource.GetNewParameter("fnam", familyName))
                                              command.ExecuteNonQuery()
                                          End Using
                                          m_DataSource.CloseConnection()
                                          load()
                                      End Sub
                load()
                Dim result As DialogResult = form.ShowDialog(owner)
                If result = DialogResult.OK AndAlso list.SelectedItem IsNot Nothing Then
                    PNRs = list.SelectedValue.ToString() & ";"
                    Names = list.Text
                End If
                Return If(PNRs Is Nothing, DialogResult.Cancel, result)
            End Using
        End Function
    End Class

End Namespace
