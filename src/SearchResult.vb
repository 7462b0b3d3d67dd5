Public Class SearchResult
    ''' <summary>
    ''' Held as passed in, and the constructor rewrites its null RaumOhnePerson cells, so callers
    ''' share the changed rows.
    ''' </summary>
    Dim m_dt As DataTable
    Dim m_Criteria As SuchKriterium
    Dim m_Result As SuchErgebnis
    Dim m_Param As String
    Dim m_Tag As String

    ReadOnly Property Data As DataTable
        Get
            Return m_dt
        End Get
    End Property
    ReadOnly Property Criteria As SuchKriterium
        Get
            Return m_Criteria
        End Get
    End Property
    ReadOnly Property Result As SuchErgebnis
        Get
            Return m_Result
        End Get
    End Property
    ReadOnly Property Param As String
        Get
            Return m_Param
        End Get
    End Property
    ReadOnly Property Tag As String
        Get
            Return m_Tag
        End Get
    End Property

    Sub New(dt As DataTable, Criteria As SuchKriterium, Param As String, TagValue As String)
        m_Param = Param
        m_Tag = TagValue
        m_dt = dt
        m_Criteria = Criteria

        ' A missing or empty table becomes KeinDatensatz at once, before any column is read.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            m_Result = SuchErgebnis.KeinDatensatz
            Exit Sub
        End If

        ' Null RaumOhnePerson cells become False, so the comparisons with 0 below always get a
        ' value to compare.
        For Each dtRow As DataRow In dt.Rows
            If IsDBNull(dtRow("RaumOhnePerson")) Then dtRow("RaumOhnePerson") = False
        Next

        ' Any other Criteria value leaves m_Result at its enum default.
        Select Case Criteria
            Case SuchKriterium.Normal
                ' Only the first row decides. An empty PNR with RaumOhnePerson True (which is not
                ' 0) gives AllgRaum, an empty PNR with False gives KlappeOnly, and any non-empty
                ' PNR gives Personen.
                If dt.Rows(0)("PNR").ToString = String.Empty AndAlso dt.Rows(0)("RaumOhnePerson") <> 0 Then
                    m_Result = SuchErgebnis.AllgRaum
                    Exit Sub
                ElseIf dt.Rows(0)("PNR").ToString = String.Empty AndAlso dt.Rows(0)("RaumOhnePerson") = 0 Then
                    m_Result = SuchErgebnis.KlappeOnly
                    Exit Sub
                Else
                    m_Result = SuchErgebnis.Personen
                    Exit Sub
                End If
            ' For these criteria the rows are not inspected; the result follows from the criterion
            ' alone.
            Case SuchKriterium.Person, SuchKriterium.PNR
                m_Result = SuchErgebnis.Personen
                Exit Sub
            Case SuchKriterium.Klappenbezchnung
                m_Result = SuchErgebnis.PersonenKlappen
                Exit Sub
        End Select

    End Sub

    Public Function GetDRFromID(ID As String) As DataRow
        ' Linear scan that returns the first row whose RID matches, or Nothing when none does or
        ' there is no table.
        If m_dt Is Nothing Then Return Nothing
        For Each dr As DataRow In m_dt.Rows
            If dr("RID") = ID Then Return dr
        Next
        Return Nothing
    End Function
End Class
