' Stand-in for the host's settings: appSettings of TORTERIO.dll.config beside this assembly.
Imports System.Configuration

Namespace Global.TORTERIO

    Public Module HostSettings
        Private ReadOnly m_Settings As KeyValueConfigurationCollection =
            ConfigurationManager.OpenExeConfiguration(GetType(HostSettings).Assembly.Location).AppSettings.Settings

        ''' <summary>The setting of that name, or Nothing.</summary>
        Public Function Value(ByVal name As String) As String
            Return m_Settings(name)?.Value
        End Function
    End Module

End Namespace
