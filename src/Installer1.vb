' Registers or unregisters the add-in assembly with ArcGIS Desktop during setup by running the
' ESRI registration tool found through the registry. Install and Uninstall each call
' PerformRegistryAction with a different switch; it first checks the version from
' GetArcGISVersion, then locates the tool with GetRegAsmPath and runs it on this assembly. Both
' helpers read the same local-machine registry key and throw when it or a needed value is missing.
' PerformRegistryAction catches every such exception and shows it in a message box without
' rethrowing, so setup carries on.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.IO

<RunInstaller(True)> Public Class Installer1
    Inherits System.Configuration.Install.Installer

    Dim components As IContainer

    Private Const m_sArcGISRegistryKey As String = "SOFTWARE\\Wow6432Node\\ESRI\\ArcGIS"
    Private Const m_sInstallDirKey As String = "InstallDir"
    Private Const m_sRealVersionKey As String = "RealVersion"
    ''' <summary>
    ''' Matched as a prefix of the registry's RealVersion value, so a value such as "10.1.2" passes
    ''' while "10.2" fails.
    ''' </summary>
    Private Const m_sRequiredArcGISVersion As String = "10.1"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Component Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub 'InitializeComponent

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)

        ' The switch is appended after a slash, giving arguments like "<assembly path>" /p:Desktop
        ' /s; Uninstall's "u /s" becomes /u /s.
        PerformRegistryAction("s", "Register")

    End Sub

    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.Uninstall(savedState)

        PerformRegistryAction("u /s", "Unregister")

    End Sub

    Private Sub PerformRegistryAction(ByVal sActionSwitch As String, ByVal sVerb As String)
        ' Declared outside the Try so the Catch block can add them to the error message; they stay
        ' empty if the failure happens before they are set.
        Dim sArguments As String = String.Empty
        Dim sRegAsmCmd As String = String.Empty

        Try

            Dim sArcGISVersion As String = GetArcGISVersion()
            If sArcGISVersion.StartsWith(m_sRequiredArcGISVersion) Then

                sRegAsmCmd = GetRegAsmPath()

                If Not String.IsNullOrEmpty(sRegAsmCmd) Then

                    If File.Exists(sRegAsmCmd) Then

                        ' The assembly path is wrapped in quotes so a path with spaces reaches the
                        ' tool as one argument.
                        sArguments = """" & Me.GetType().Assembly.Location & """ /p:Desktop /" & sActionSwitch

                        Dim regAsmProc As New System.Diagnostics.Process

                        regAsmProc.StartInfo.FileName = sRegAsmCmd
                        regAsmProc.StartInfo.Arguments = sArguments

                        regAsmProc.Start()

                        'time out after 15 seconds
                        If Not regAsmProc.WaitForExit(15000) Then
                            ' Kill does not wait for the process to end, so the second WaitForExit
                            ' ensures ExitCode can be read below.
                            regAsmProc.Kill()
                            regAsmProc.WaitForExit()
                        End If

                        'our process exited out improperly so throw an exception
                        If regAsmProc.ExitCode <> 0 Then
                            ' Thrown inside the Try, so the Catch below shows it together with the
                            ' tool path and arguments.
                            Throw New Exception("Could not " & sVerb & " assembly " & Me.GetType().Assembly.Location & " with ArcGIS." & vbNewLine & "Exit code: " & regAsmProc.ExitCode & vbNewLine & "Command: " & sRegAsmCmd & " " & sArguments)
                        End If

                        regAsmProc.Close()

                    End If

                End If

            Else

                ' Raised before any tool path is found, so the message box for this case shows
                ' only this text.
                Throw New Exception("This version of the " & My.Resources.ApplicationNameLong & " is only compatible with ArcGIS version " & m_sRequiredArcGISVersion & ".")

            End If

        Catch ex As Exception

            Dim sMessage As String = ex.Message
            If Not String.IsNullOrEmpty(sRegAsmCmd) Then sMessage = sMessage & vbNewLine & "ESRI RegASM Path: " & sRegAsmCmd
            If Not String.IsNullOrEmpty(sArguments) Then sMessage = sMessage & vbNewLine & "Arguments: " & sArguments
            MsgBox(sMessage, MsgBoxStyle.Information, My.Resources.ApplicationNameLong)

        End Try

    End Sub

    Private Function GetRegAsmPath() As String
        Dim sRegAsmPath As String = String.Empty

        Dim oESRIKey As RegistryKey
        oESRIKey = Registry.LocalMachine.OpenSubKey(m_sArcGISRegistryKey, False)

        If TypeOf oESRIKey Is RegistryKey Then

            ' Checked first so a missing value gets its own message instead of GetValue silently
            ' returning the empty default.
            If oESRIKey.GetValueNames().Contains(m_sInstallDirKey) Then

                Dim sArcGISInstallDir As String = oESRIKey.GetValue(m_sInstallDirKey, "")

                If Directory.Exists(sArcGISInstallDir) Then

                    ' The tool is expected in the bin subfolder of the install directory; a
                    ' missing file throws rather than returning the path.
                    sRegAsmPath = Path.Combine(sArcGISInstallDir, "bin\ESRIRegAsm.exe")

                    If Not File.Exists(sRegAsmPath) Then

                        Throw New Exception("The ESRI RegASM executable cannot be found at the location: " & sRegAsmPath & ".")

                    End If

                Else

                    Throw New Exception("The installation directory specified in the registry (" & sArcGISInstallDir & ") does not exist.")

                End If

            Else

                Throw New Exception("The registry key (" & m_sArcGISRegistryKey & ") does not contain a value for " & m_sInstallDirKey & ".")

            End If

        Else

            Throw New Exception("Unable to find the registry key " & m_sArcGISRegistryKey & " needed to find the ArcGIS installation folder.")

        End If

        ' Every failure above throws, so a returned path always names an existing file.
        Return sRegAsmPath

    End Function

    Private Function GetArcGISVersion() As String
        Dim sArcGISVersion As String = String.Empty

        Dim oESRIKey As RegistryKey
        oESRIKey = Registry.LocalMachine.OpenSubKey(m_sArcGISRegistryKey, False)

        If TypeOf oESRIKey Is RegistryKey Then

            If oESRIKey.GetValueNames().Contains(m_sRealVersionKey) Then

                ' Returned unchanged; the caller compares it only by prefix.
                sArcGISVersion = oESRIKey.GetValue(m_sRealVersionKey, "")

            Else

                Throw New Exception("The registry key (" & m_sArcGISRegistryKey & ") does not contain a value for " & m_sRealVersionKey & ".")

            End If

        Else

            Throw New Exception("Unable to find the registry key " & m_sArcGISRegistryKey & " needed to find the ArcGIS version number.")

        End If

        Return sArcGISVersion

    End Function

End Class
