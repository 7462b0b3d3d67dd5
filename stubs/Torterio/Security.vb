' Stand-in for the host's sign-in and security service (DRARALIOSecure). The policy comes from the
' host settings: Access = write, read or none; NoReadAccess = ids (comma separated) that may not
' be read. Tests may set both properties.
Namespace Global.DRARALIOSecure

    Public Class DRARALIOSecurityPolicy
        Public ReadOnly Property AllowRead As Boolean
        Public ReadOnly Property AllowWrite As Boolean

        Public Sub New(ByVal allowRead As Boolean, ByVal allowWrite As Boolean)
            Me.AllowRead = allowRead
            Me.AllowWrite = allowWrite
        End Sub
    End Class

    Public Class DRARALIOSecurityProvider
        Public Shared Property Access As String = If(TORTERIO.HostSettings.Value("Access"), "write")
        Public Shared Property NoReadAccess As String = If(TORTERIO.HostSettings.Value("NoReadAccess"), "")

        Public Shared Function GetInheritedSecPolicy(ByVal name As String) As DRARALIOSecurityPolicy
            Return New DRARALIOSecurityPolicy(Access <> "none", Access = "write")
        End Function

        ''' <summary>The policy for one object of the project (a floor, a room).</summary>
        Public Shared Function GetInheritedSecPolicyProjectDependend(ByVal name As String, ByVal objectId As String) As DRARALIOSecurityPolicy
            If NoReadAccess.Split(","c).Select(Function(id) id.Trim()).Contains(objectId) Then Return New DRARALIOSecurityPolicy(False, False)
            Return GetInheritedSecPolicy(name)
        End Function
    End Class

End Namespace
