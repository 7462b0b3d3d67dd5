' Stand-in for the host framework's plug-in library (TORTERIO.PlugInLib): the base control of a
' plug-in, its manager and attributes, and the shared header. It does the host's part and no more.
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument

Namespace Global.TORTERIO.PlugInLib

    ''' <summary>Base of a plug-in's main control. The host sets PlugInManager before showing it.</summary>
    Public MustInherit Class AbstractPlugInUC
        Inherits UserControl

        Public Property PlugInManager As PlugInManager

        ''' <summary>Called by the host when the current room document changes.</summary>
        Public Overridable Sub XMLDocChanged(ByVal CurrXMLDoc As XMLDoc)
        End Sub

        ''' <summary>
        ''' Keeps the plug-in's designed sizes. They fit its font as .NET measures it (AutoScaleDimensions),
        ''' so .NET does not scale it at 96 dpi; Mono measures a substitute font that differs from machine
        ''' to machine and would scale by that.
        ''' </summary>
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        End Sub

        Protected Overrides ReadOnly Property ScaleChildren As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    ''' <summary>One call of PublishInformation, as the manager received it.</summary>
    Public Class PublishedInformation
        Public Property Collector As String
        Public Property Manager As String
        Public Property Key As String
        Public Property Values As Dictionary(Of String, PropertyValue)
    End Class

    Public Class PlugInManager
        Public ReadOnly Property ElementsDataProviders As New Dictionary(Of String, IElementsDataProvider)

        ''' <summary>Everything PublishInformation was given, in order.</summary>
        Public ReadOnly Property Published As New List(Of PublishedInformation)

        ''' <summary>The last help topic asked for, also printed.</summary>
        Public Shared Property LastHelpTopic As String

        ''' <summary>Folder of the host's reports (setting ReportsPath).</summary>
        Public Shared Property ReportsPath As String = HostSettings.Value("ReportsPath")

        ''' <summary>Prints and keeps what a data provider publishes for an object; values Nothing clears it.</summary>
        Public Sub PublishInformation(ByVal collector As String, ByVal manager As String, ByVal key As String, ByVal values As Dictionary(Of String, PropertyValue))
            Published.Add(New PublishedInformation With {.Collector = collector, .Manager = manager, .Key = key, .Values = values})
            Dim text As String = ""
            If values IsNot Nothing Then
                text = String.Join("; ", values.Values.Select(Function(v) v.Name & "=" & v.Value))
            End If
            Console.WriteLine("PublishInformation {0}/{1} {2}: {3}", collector, manager, key, If(values Is Nothing, "(leer)", text))
        End Sub

        Public Shared Sub ShowHelp(ByVal parent As Control, ByVal topic As String)
            LastHelpTopic = topic
            Console.WriteLine("Hilfe: " & topic)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class PlugInInfoAttribute
        Inherits Attribute

        Public ReadOnly Property Caption As String

        Public Sub New(ByVal name As String, ByVal visible As Boolean, ByVal caption As String, ByVal multiple As Boolean)
            Me.Caption = caption
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class SecurityInfoAttribute
        Inherits Attribute

        Public Sub New(ByVal names As String())
        End Sub
    End Class

    ''' <summary>The host's header bar: a title with a help and a report button.</summary>
    Public Class ucHeader
        Inherits UserControl

        Private ReadOnly lbTitle As New Label With {.Dock = DockStyle.Fill, .Font = New Font("Arial", 12, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleLeft}
        Private WithEvents cmdHelp As New Button With {.Name = "cmdHelp", .Text = "?", .Dock = DockStyle.Right, .Width = 30}
        Private WithEvents cmdReport As New Button With {.Name = "cmdReport", .Text = "Berichte", .Dock = DockStyle.Right, .Width = 80}

        Public Event HelpClicked As EventHandler
        Public Event ReportClicked As EventHandler

        Public Sub New()
            Controls.Add(lbTitle)
            Controls.Add(cmdReport)
            Controls.Add(cmdHelp)
        End Sub

        Public Property Title As String
            Get
                Return lbTitle.Text
            End Get
            Set(value As String)
                lbTitle.Text = value
            End Set
        End Property

        Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
            RaiseEvent HelpClicked(Me, e)
        End Sub

        Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
            RaiseEvent ReportClicked(Me, e)
        End Sub
    End Class

End Namespace
