' Stand-in for the ArcMap host program (ArcGIS Desktop): a window with the add-in's toolbar and menus,
' a map that is a list of layer names, and a status bar. It is not the real program and draws no map.
'   ArcMap.exe           starts the window with the classes registered in the ArcMap categories
'   ArcMap.exe --setup   plays the ArcGIS installer: writes the ArcGIS version and install folder
Public Module ArcMapHost

    Public Const ArcGISKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\ESRI\ArcGIS"

    Sub Main(ByVal args As String())
        If args.Contains("--setup") Then
            ' This program lives in <install folder>\bin beside ESRIRegAsm.exe.
            Dim sBin As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
            Registry.SetValue(ArcGISKey, "RealVersion", "10.1")
            Registry.SetValue(ArcGISKey, "InstallDir", IO.Path.GetDirectoryName(sBin))
            Console.WriteLine("ArcGIS 10.1 set up in " & IO.Path.GetDirectoryName(sBin))
            Return
        End If
        Application.EnableVisualStyles()
        Dim app As New MxApplication()
        Application.Run(New MainForm(app))
        app.Shutdown()
    End Sub

    ''' <summary>The CLSIDs ("{guid}") of the classes filed under a component category.</summary>
    Public Function Registered(ByVal catid As String) As List(Of String)
        Dim lClasses As New List(Of String)
        Using clsids As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID")
            If clsids Is Nothing Then Return lClasses
            For Each sClsid As String In clsids.GetSubKeyNames()
                Using cat As RegistryKey = clsids.OpenSubKey(sClsid & "\Implemented Categories\" & catid)
                    If cat IsNot Nothing Then lClasses.Add(sClsid)
                End Using
            Next
        End Using
        Return lClasses
    End Function

    ''' <summary>Creates a registered class from its InprocServer32 CodeBase and Class, as COM would.</summary>
    Public Function Create(ByVal clsid As String) As Object
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & clsid & "\InprocServer32")
            If key Is Nothing Then Throw New ArgumentException("Class not registered: " & clsid)
            Dim asm = Reflection.Assembly.LoadFrom(New Uri(key.GetValue("CodeBase")).LocalPath)
            Return Activator.CreateInstance(asm.GetType(key.GetValue("Class"), True))
        End Using
    End Function

End Module

''' <summary>
''' The application object handed to the add-in's commands. Creating it starts the extensions
''' registered in MxExtension, as ArcMap does when it starts.
''' </summary>
Public Class MxApplication
    Implements ESRI.ArcGIS.Framework.IApplication, ESRI.ArcGIS.ArcMapUI.IMxApplication

    Private ReadOnly m_extensions As New Dictionary(Of String, IExtension)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        For Each sClsid As String In ArcMapHost.Registered(MxExtension.CATID)
            Dim ext As IExtension = ArcMapHost.Create(sClsid)
            m_extensions(sClsid) = ext
            ext.Startup(Me)
        Next
    End Sub

    Public Function FindExtensionByCLSID(ByVal uid As UID) As IExtension Implements ESRI.ArcGIS.Framework.IApplication.FindExtensionByCLSID
        Dim ext As IExtension = Nothing
        m_extensions.TryGetValue(uid.Value, ext)
        Return ext
    End Function

    Public Sub Shutdown()
        For Each ext As IExtension In m_extensions.Values
            ext.Shutdown()
        Next
    End Sub

End Class
