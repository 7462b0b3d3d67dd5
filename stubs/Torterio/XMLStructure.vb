' Stand-in for the host framework's project and data layer (TORTERIO.XMLStructure): the active
' project, its data sources and the room document. The host's SQL Server is replaced by
' PostgreSQL through Npgsql; the connection string is the host setting named like the data source.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports NpgsqlTypes

Namespace Global.TORTERIO.XMLStructure

    Public Class XMLProject
        Private ReadOnly m_Sources As New Dictionary(Of String, TORTERIODataSource)

        Public Shared Property ActiveProject As New XMLProject

        ''' <summary>
        ''' The data source of that name; its connection string is the host setting of the same name.
        ''' An empty name (as Mono's settings store a default string) is the host's DataSource.
        ''' </summary>
        Public Function GetDataSource(ByVal name As String) As TORTERIODataSource
            If String.IsNullOrWhiteSpace(name) Then name = HostSettings.Value("DataSource")
            If Not m_Sources.ContainsKey(name) Then
                Dim connection As String = HostSettings.Value(name)
                If connection Is Nothing Then Throw New ArgumentException("Keine Datenquelle: " & name)
                m_Sources(name) = New TORTERIODataSource(connection)
            End If
            Return m_Sources(name)
        End Function
    End Class

    Public Class TORTERIODataSource
        Private ReadOnly m_Connection As NpgsqlConnection

        Public Sub New(ByVal connectionString As String)
            m_Connection = New NpgsqlConnection(connectionString)
        End Sub

        Public ReadOnly Property Connection As DbConnection
            Get
                Return m_Connection
            End Get
        End Property

        Public Sub OpenConnection()
            If m_Connection.State <> ConnectionState.Open Then m_Connection.Open()
        End Sub

        Public Sub CloseConnection()
            If m_Connection.State <> ConnectionState.Closed Then m_Connection.Close()
        End Sub

        ''' <summary>Runs a query and returns its (last) result; the connection is left as it was found.</summary>
        Public Function RunQuery(ByVal sql As String) As DataTable
            Dim wasOpen As Boolean = m_Connection.State = ConnectionState.Open
            OpenConnection()
            Try
                Dim statements As List(Of String) = SplitBatch(sql)
                Dim table As New DataTable
                Using transaction As NpgsqlTransaction = If(statements.Count > 1, m_Connection.BeginTransaction(), Nothing)
                    For Each statement As String In statements
                        table = New DataTable
                        Using adapter As New NpgsqlDataAdapter(New NpgsqlCommand(statement, m_Connection, transaction))
                            adapter.Fill(table)
                        End Using
                    Next
                    If transaction IsNot Nothing Then transaction.Commit()
                End Using
                Return table
            Finally
                If Not wasOpen Then CloseConnection()
            End Try
        End Function

        Public Function ExcecuteNonQuery(ByVal sql As String) As Integer
            Dim wasOpen As Boolean = m_Connection.State = ConnectionState.Open
            OpenConnection()
            Try
                Using command As New NpgsqlCommand(sql, m_Connection)
                    Return command.ExecuteNonQuery()
                End Using
            Finally
                If Not wasOpen Then CloseConnection()
            End Try
        End Function

        ''' <summary>A parameter whose type the server infers, as SQL Server converts a text value.</summary>
        Public Function GetNewParameter(ByVal name As String, ByVal value As Object) As DbParameter
            Dim parameter As New NpgsqlParameter(name, NpgsqlDbType.Unknown)
            parameter.Value = If(value Is Nothing OrElse IsDBNull(value), CObj(DBNull.Value), Convert.ToString(value))
            Return parameter
        End Function

        ''' <summary>
        ''' A T-SQL batch with a table variable becomes a temporary table and one statement each; a
        ''' statement starts at a line beginning with DECLARE, INSERT, UPDATE, DELETE or SELECT, but
        ''' the SELECT of an INSERT ... SELECT stays with it.
        ''' </summary>
        Private Shared Function SplitBatch(ByVal sql As String) As List(Of String)
            Dim declaration As Match = Regex.Match(sql, "declare\s+@(\w+)\s+table\s*\((.*)\)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            If Not declaration.Success Then Return New List(Of String) From {sql}
            Dim temp As String = declaration.Groups(1).Value
            sql = sql.Replace(declaration.Value, "CREATE TEMP TABLE " & temp & " (" & Regex.Replace(declaration.Groups(2).Value, "nvarchar\s*\(\s*\d+\s*\)", "citext", RegexOptions.IgnoreCase) & ") ON COMMIT DROP")
            sql = sql.Replace("@" & temp, temp)
            Dim statements As New List(Of String)
            For Each line As String In sql.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim keyword As String = Regex.Match(line, "^\s*(\w+)").Groups(1).Value.ToUpperInvariant()
                Dim current As String = If(statements.Count = 0, "", statements(statements.Count - 1))
                Dim startsNew As Boolean = {"CREATE", "DECLARE", "INSERT", "UPDATE", "DELETE"}.Contains(keyword) OrElse
                    (keyword = "SELECT" AndAlso Not (current.TrimStart().StartsWith("insert", StringComparison.OrdinalIgnoreCase) AndAlso Not Regex.IsMatch(current, "\bfrom\b", RegexOptions.IgnoreCase)))
                If startsNew OrElse statements.Count = 0 Then
                    statements.Add(line)
                Else
                    statements(statements.Count - 1) = current & vbLf & line
                End If
            Next
            Return statements
        End Function
    End Class

    Public Interface IElementsDataProvider
        ReadOnly Property Name As String
        ReadOnly Property ProvidedName As String
        ReadOnly Property ProvidedName2 As String
        ReadOnly Property ProvidedName3 As String
        ReadOnly Property SupportsPublishDataByData As Boolean
        ReadOnly Property SupportsPublishDataByDoc As Boolean
        ReadOnly Property SupportsPulishAll As Boolean
        ReadOnly Property SupportsQuery As Boolean
        Function PublishAll(ByVal Doc As XMLDocument.XMLDoc) As Integer
        Function PublishData(ByVal Doc As XMLDocument.XMLDoc) As Integer
        Function PublishData(ByVal data As IList) As Integer
        Function QueryData(ByVal Doc As XMLDocument.XMLDoc) As Object
    End Interface

End Namespace

Namespace Global.TORTERIO.XMLStructure.XMLDocument

    ''' <summary>
    ''' A room document: &lt;rooms&gt;&lt;floor id="..."&gt;&lt;room id="RKV-ID"/&gt;...&lt;/floor&gt;...&lt;/rooms&gt;.
    ''' </summary>
    Public Class XMLDoc
        Public Shared Property CurrentXMLDoc As XMLDoc

        ''' <summary>Each room's RKV-ID with the id of its floor.</summary>
        Public ReadOnly Property Rooms As New Dictionary(Of String, String)

        Public Shared Function Load(ByVal path As String) As XMLDoc
            Dim doc As New XMLDoc
            For Each room As XElement In XDocument.Load(path).Descendants("room")
                doc.Rooms(room.Attribute("id").Value) = room.Parent.Attribute("id").Value
            Next
            Return doc
        End Function
    End Class

End Namespace
