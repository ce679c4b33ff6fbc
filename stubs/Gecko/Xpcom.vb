' Replaces the GeckoFx browser engine (Gecko.dll, XPCOM start-up side): PLAIN STAND-IN.
' There is no engine: Xpcom keeps the start-up settings the program gives it (profile folder, engine
' folder, registered chrome manifests), GeckoPreferences keeps the preferences set, and nsIFile is a
' path. Only the members the program calls are here.

Imports System.Collections.Generic
Imports System.IO

Namespace Gecko

    ''' <summary>Start-up and shut-down of the (absent) engine.</summary>
    Public NotInheritable Class Xpcom

        Private Sub New()
        End Sub

        Private Shared ReadOnly oRegistrar As New nsIComponentRegistrar()
        Private Shared ReadOnly oManager As New nsIComponentManager()

        ''' <summary>Folder of the browser profile; set before Initialize.</summary>
        Public Shared Property ProfileDirectory As String

        ''' <summary>Folder the engine would be loaded from (as given to Initialize, made absolute).</summary>
        Friend Shared Property BinDirectory As String

        Friend Shared Property IsInitialized As Boolean

        ''' <summary>Chrome manifests and manifest folders registered through ComponentRegistrar and
        ''' ComponentManager.</summary>
        Friend Shared ReadOnly Property ManifestLocations As New List(Of String)

        Public Shared Sub Initialize(ByVal binDirectory As String)
            If String.IsNullOrEmpty(binDirectory) Then binDirectory = AppDomain.CurrentDomain.BaseDirectory
            If Not Path.IsPathRooted(binDirectory) Then binDirectory = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, binDirectory)
            Xpcom.BinDirectory = binDirectory
            If Not String.IsNullOrEmpty(ProfileDirectory) AndAlso Not Directory.Exists(ProfileDirectory) Then
                Directory.CreateDirectory(ProfileDirectory)
            End If
            IsInitialized = True
        End Sub

        Public Shared Sub Shutdown()
            IsInitialized = False
            ManifestLocations.Clear()
        End Sub

        Public Shared Function NewNativeLocalFile(ByVal filename As String) As nsIFile
            Return New nsIFile(filename)
        End Function

        Public Shared ReadOnly Property ComponentRegistrar As nsIComponentRegistrar
            Get
                Return oRegistrar
            End Get
        End Property

        Public Shared ReadOnly Property ComponentManager As nsIComponentManager
            Get
                Return oManager
            End Get
        End Property

    End Class

    ''' <summary>A file or folder path, as the engine's nsIFile.</summary>
    Public Class nsIFile

        Friend Property Path As String

        Friend Sub New(ByVal sPath As String)
            Path = If(sPath, "")
        End Sub

        Public Function Clone() As nsIFile
            Return New nsIFile(Path)
        End Function

        ''' <summary>Adds one name to the end of the path.</summary>
        Public Sub Append(ByVal node As nsAString)
            Dim sNode As String = If(node Is Nothing, "", node.ToString())
            If sNode = "" Then Exit Sub
            If Path = "" Then
                Path = sNode
            ElseIf Path.EndsWith("\") OrElse Path.EndsWith("/") Then
                Path &= sNode
            Else
                ' The program writes Windows paths ("...\chrome"), so its separator is kept.
                Path &= If(Path.Contains("\"), "\", IO.Path.DirectorySeparatorChar.ToString()) & sNode
            End If
        End Sub

        Public Overrides Function ToString() As String
            Return Path
        End Function

    End Class

    ''' <summary>A string handed to the engine.</summary>
    Public Class nsAString

        Private ReadOnly sValue As String

        Public Sub New(ByVal value As String)
            sValue = If(value, "")
        End Sub

        Public Overrides Function ToString() As String
            Return sValue
        End Function

    End Class

    ''' <summary>Registers chrome manifests.</summary>
    Public Class nsIComponentRegistrar

        Friend Sub New()
        End Sub

        Public Sub AutoRegister(ByVal aSpec As nsIFile)
            If aSpec Is Nothing Then Exit Sub
            If Not Xpcom.ManifestLocations.Contains(aSpec.Path) Then Xpcom.ManifestLocations.Add(aSpec.Path)
        End Sub

    End Class

    ''' <summary>Adds manifest locations.</summary>
    Public Class nsIComponentManager

        Friend Sub New()
        End Sub

        Public Sub AddBootstrappedManifestLocation(ByVal aLocation As nsIFile)
            If aLocation Is Nothing Then Exit Sub
            If Not Xpcom.ManifestLocations.Contains(aLocation.Path) Then Xpcom.ManifestLocations.Add(aLocation.Path)
        End Sub

    End Class

    ''' <summary>Engine preferences. User("name") = value sets a user preference.</summary>
    Public Class GeckoPreferences

        Private Shared ReadOnly oUser As New GeckoPreferences()
        Private ReadOnly dValues As New Dictionary(Of String, Object)(StringComparer.Ordinal)

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property User As GeckoPreferences
            Get
                Return oUser
            End Get
        End Property

        Default Public Property Item(ByVal prefName As String) As Object
            Get
                Dim oValue As Object = Nothing
                If prefName IsNot Nothing AndAlso dValues.TryGetValue(prefName, oValue) Then Return oValue
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If prefName Is Nothing Then Exit Property
                dValues(prefName) = value
            End Set
        End Property

    End Class

End Namespace
