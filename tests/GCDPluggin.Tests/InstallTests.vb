''' <summary>
''' Checks that installing registers the plug-in's command classes in the ArcMap commands category
''' and the Help menu in the command bars category, and that Uninstall takes them out again. It also
''' checks that the host can create each registered class and that the command is enabled in ArcMap.
''' Each test calls TestHost.Install first, and Clsids braces the ClassId strings to match the
''' registered form. The second test also starts the extension through MxApplication. It checks that
''' startup empties the temporary workspace, drops a damaged last project, and that a command
''' created for an application other than ArcMap stays disabled.
''' </summary>
<TestFixture>
Public Class InstallTests

    Private Shared ReadOnly Commands As String() = {AboutCmd.ClassId, OptionsCmd.ClassId, OnlineHelpCmd.ClassId, GCDWebSiteCmd.ClassId, GCDForumCmd.ClassId, RequestDemoCmd.ClassId}

    ''' <summary>
    ''' Wraps each GUID in braces, the form that ArcMapHost.Registered lists and ArcMapHost.Create
    ''' accepts.
    ''' </summary>
    Private Shared Function Clsids(ByVal ParamArray ids As String()) As String()
        Return ids.Select(Function(id) "{" & id & "}").ToArray()
    End Function

    <Test>
    Public Sub InstallFilesEveryClassInItsCategoryAndUninstallRemovesIt()
        TestHost.Install()
        Assert.That(ArcMapHost.Registered(MxCommands.CATID), [Is].SupersetOf(Clsids(Commands)))
        Assert.That(ArcMapHost.Registered(MxCommandBars.CATID), Has.Member(Clsids(HelpMenu.ClassId)(0)))

        ' Mono's installutil runs Install for /u too, so the uninstall is called as .NET's installutil does.
        Dim installer As New Installer1()
        ' An empty Hashtable is passed as the saved installer state.
        installer.Uninstall(New Hashtable())
        Assert.That(ArcMapHost.Registered(MxCommands.CATID), Has.None.AnyOf(Clsids(Commands)))
        Assert.That(ArcMapHost.Registered(MxCommandBars.CATID), [Is].Empty)
    End Sub

    ''' <summary>An application that is not ArcMap.</summary>
    Private Class OtherApplication
        Implements ESRI.ArcGIS.Framework.IApplication
        ''' <summary>
        ''' Returns Nothing for every extension. The two read-only properties below are never set,
        ''' so they stay Nothing too.
        ''' </summary>
        Public Function FindExtensionByCLSID(ByVal uid As ESRI.ArcGIS.esriSystem.UID) As ESRI.ArcGIS.esriSystem.IExtension Implements ESRI.ArcGIS.Framework.IApplication.FindExtensionByCLSID
            Return Nothing
        End Function
        Public ReadOnly Property StatusBar As ESRI.ArcGIS.Framework.IStatusBar Implements ESRI.ArcGIS.Framework.IApplication.StatusBar
        Public ReadOnly Property Document As ESRI.ArcGIS.Framework.IDocument Implements ESRI.ArcGIS.Framework.IApplication.Document
    End Class

    <Test>
    Public Sub HostCreatesTheRegisteredCommandsAndMenuEnabledInArcMap()
        TestHost.Install()
        ' The extension empties the temporary workspace, and starts with no project when the last one is damaged.
        Dim sLeft As String = Path.Combine(GCDPluggin.GISCode.GP.WorkspaceManager.WorkspacePath, "left.txt")
        File.WriteAllText(sLeft, "")
        Dim sDamaged As String = Path.Combine(TestHost.NewFolder(), "damaged.gcd")
        ' The XML is cut off mid-element, so this project file cannot be read.
        File.WriteAllText(sDamaged, "<ProjectDS><Project><Name>p</Na")
        GCDPluggin.My.MySettings.Default.CurrentProjectName = sDamaged
        Dim app As MxApplication = Nothing
        ' The extension starts inside the MxApplication constructor, so the message about the
        ' damaged project is captured there.
        Assert.That(TestHost.CloseMessages(Sub() app = New MxApplication()), Has.Some.Contains("could not be opened"))
        Assert.IsFalse(File.Exists(sLeft))
        Assert.IsFalse(GCDExtension.GetGCDExtension(app).IsCurrentProject)
        Assert.That(GCDPluggin.My.MySettings.Default.CurrentProjectName, [Is].Null.Or.Empty)
        For Each sClsid As String In Clsids(Commands)
            Dim cmd As BaseCommand = ArcMapHost.Create(sClsid)
            cmd.OnCreate(app)
            Assert.IsTrue(cmd.Enabled, cmd.Caption)
        Next
        Dim menu As BaseMenu = ArcMapHost.Create(Clsids(HelpMenu.ClassId)(0))
        Assert.AreEqual("Help", menu.Caption)

        Dim notArcMap As BaseCommand = New AboutCmd()
        notArcMap.OnCreate(New OtherApplication())
        Assert.IsFalse(notArcMap.Enabled)
    End Sub

End Class
