' Stand-in for the ReportViewer control (Microsoft.Reporting.WinForms). It reads the embedded .rdlc
' report, refuses what the real viewer refuses (a data set without a data source of its name, a
' parameter the report does not declare or leaves without a value) and shows plainly what it was
' given: the report's parameters with their values and each data set's rows.
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Xml.Linq

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New List(Of String)

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    Public Class LocalReport
        Private m_Resource As String
        Private m_Assembly As Assembly
        Private ReadOnly m_Values As New Dictionary(Of String, String)

        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
        Public Property EnableExternalImages As Boolean

        ''' <summary>The report's resource name, read from the assembly that sets it.</summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return m_Resource
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(value As String)
                m_Resource = value
                m_Assembly = Assembly.GetCallingAssembly()
            End Set
        End Property

        Private Function Definition() As XElement
            If m_Resource Is Nothing Then Throw New InvalidOperationException("The report definition for report '' has not been specified.")
            Using stream = m_Assembly.GetManifestResourceStream(m_Resource)
                If stream Is Nothing Then Throw New InvalidOperationException("The report definition for report '" & m_Resource & "' has not been specified.")
                Return XElement.Load(stream)
            End Using
        End Function

        Private Shared Function Children(ByVal parent As XElement, ByVal name As String) As IEnumerable(Of XElement)
            Return parent.Descendants().Where(Function(e) e.Name.LocalName = name)
        End Function

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Dim declared = Children(Definition(), "ReportParameter").Select(Function(p) p.Attribute("Name").Value).ToList()
            For Each parameter As ReportParameter In parameters
                If Not declared.Contains(parameter.Name) Then Throw New ArgumentException("An attempt was made to set a report parameter '" & parameter.Name & "' that is not defined in this report.")
                ' Only the first value of each parameter is kept, so a multi-value parameter shows
                ' one value, unlike the real viewer, which keeps them all.
                m_Values(parameter.Name) = parameter.Values.FirstOrDefault()
            Next
        End Sub

        ''' <summary>The report as plain text: its parameters, then each data set with its rows.</summary>
        Friend Function Render() As String
            Dim report As XElement = Definition()
            Dim text As New StringBuilder("Bericht: " & m_Resource & vbCrLf)
            For Each parameter As XElement In Children(report, "ReportParameter")
                Dim name As String = parameter.Attribute("Name").Value
                Dim defaultValue As XElement = Children(parameter, "Value").FirstOrDefault()
                If Not m_Values.ContainsKey(name) AndAlso defaultValue Is Nothing Then Throw New InvalidOperationException("The '" & name & "' parameter is missing a value.")
                text.Append(name & " = " & If(m_Values.ContainsKey(name), m_Values(name), defaultValue.Value) & vbCrLf)
            Next
            For Each dataSet As XElement In Children(report, "DataSet")
                Dim name As String = dataSet.Attribute("Name").Value
                Dim source As ReportDataSource = DataSources.FirstOrDefault(Function(s) s.Name = name)
                If source Is Nothing Then Throw New InvalidOperationException("A data source instance has not been supplied for the data source '" & name & "'.")
                Dim fields = Children(dataSet, "Field").Select(Function(f) Children(f, "DataField").First().Value).ToList()
                ' Any value other than a DataTable is shown as an empty table with zero rows,
                ' unlike the real viewer, which also reads lists and other enumerable data
                ' sources.
                Dim rows As DataTable = If(TryCast(source.Value, DataTable), New DataTable)
                text.Append(name & ": " & rows.Rows.Count & " Zeilen" & vbCrLf)
                text.Append(String.Join(" | ", fields) & vbCrLf)
                For Each row As DataRow In rows.Rows
                    text.Append(String.Join(" | ", fields.Select(Function(f) If(rows.Columns.Contains(f), row(f).ToString(), "#Error"))) & vbCrLf)
                Next
            Next
            Return text.ToString()
        End Function
    End Class

    Public Class ReportViewer
        Inherits Control

        Private ReadOnly m_Output As New TextBox With {.Name = "txtReport", .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .WordWrap = False}

        Public Property LocalReport As New LocalReport
        Public Property BorderStyle As BorderStyle

        Public Sub New()
            Controls.Add(m_Output)
        End Sub

        Public Sub Reset()
            LocalReport = New LocalReport
            m_Output.Text = ""
        End Sub

        ''' <summary>Shows the report, or the reason it cannot be shown, as the real viewer does.</summary>
        Public Sub RefreshReport()
            Try
                m_Output.Text = LocalReport.Render()
            Catch ex As Exception
                m_Output.Text = ex.Message
            End Try
        End Sub
    End Class

End Namespace
