Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The plug-in's resources: its icon and the SQL of the search, occupancy and assignment queries.</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GarlaRen.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The plug-in's icon.</summary>
        Friend ReadOnly Property PlugInIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlugInIcon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheTemplate() As String
            Get
                Return ResourceManager.GetString("sqlSucheTemplate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheParam_Klappe() As String
            Get
                Return ResourceManager.GetString("sqlSucheParam_Klappe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheParam_PNR() As String
            Get
                Return ResourceManager.GetString("sqlSucheParam_PNR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheParam_Person() As String
            Get
                Return ResourceManager.GetString("sqlSucheParam_Person", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheParam_KlappeBez() As String
            Get
                Return ResourceManager.GetString("sqlSucheParam_KlappeBez", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlSucheParam_AnlID() As String
            Get
                Return ResourceManager.GetString("sqlSucheParam_AnlID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlBelegungsdaten() As String
            Get
                Return ResourceManager.GetString("sqlBelegungsdaten", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlTelAnlageZuweisung() As String
            Get
                Return ResourceManager.GetString("sqlTelAnlageZuweisung", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlVerkTelefonAnlage() As String
            Get
                Return ResourceManager.GetString("sqlVerkTelefonAnlage", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
