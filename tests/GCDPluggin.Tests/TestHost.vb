''' <summary>Runs the stand-in ArcGIS setup and installs the add-in as a user does (README).</summary>
Module TestHost

    Public ReadOnly Property RepoRoot() As String
        Get
            Dim dir As New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
            Do Until Directory.Exists(Path.Combine(dir.FullName, "stubs"))
                dir = dir.Parent
            Loop
            Return dir.FullName
        End Get
    End Property

    Public ReadOnly Property AddInPath() As String
        Get
            Return GetType(AboutCmd).Assembly.Location
        End Get
    End Property

    Public Function Run(ByVal sExe As String, ByVal sArgs As String, Optional ByVal sFolder As String = "") As Integer
        Dim info As New Diagnostics.ProcessStartInfo("mono", """" & sExe & """ " & sArgs) With {.UseShellExecute = False, .WorkingDirectory = sFolder}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    Public Sub Install()
        Assert.AreEqual(0, Run(Path.Combine(RepoRoot, "stubs", "bin", "ArcMap.exe"), "--setup"))
        ' Mono's installutil takes a path that starts with "/" for an option: give it the file name.
        Assert.AreEqual(0, Run("/usr/lib/mono/4.5/installutil.exe", Path.GetFileName(AddInPath), Path.GetDirectoryName(AddInPath)))
    End Sub

    ''' <summary>
    ''' Runs an action that shows message boxes (or other modal forms), closing each as it opens;
    ''' returns their texts.
    ''' </summary>
    Public Function CloseMessages(ByVal act As Action) As List(Of String)
        Dim lMessages As New List(Of String)
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If frm.Modal Then
                                             ' Mono's message box draws its text, held in a private field.
                                             Dim text = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                             lMessages.Add(If(text Is Nothing, frm.Text, text.GetValue(frm)))
                                             frm.Close()
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
        End Using
        Return lMessages
    End Function

    ''' <summary>A new empty folder for one test.</summary>
    Public Function NewFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "gcdtest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    ''' <summary>
    ''' Writes a raster as an ASCII grid: rows from the top, NoData -9999.
    ''' </summary>
    Public Function WriteGrid(ByVal sPath As String, ByVal fLeft As Double, ByVal fBottom As Double, ByVal fCellSize As Double, ByVal rows As Double()()) As String
        Dim sb As New Text.StringBuilder
        sb.AppendLine("ncols " & rows(0).Length).AppendLine("nrows " & rows.Length)
        sb.AppendLine("xllcorner " & fLeft).AppendLine("yllcorner " & fBottom).AppendLine("cellsize " & fCellSize).AppendLine("NODATA_value -9999")
        For Each row As Double() In rows
            sb.AppendLine(String.Join(" ", row))
        Next
        File.WriteAllText(sPath, sb.ToString())
        Return sPath
    End Function

    ''' <summary>The path of a file shipped in the tests' Data folder.</summary>
    Public Function DataFile(ByVal sName As String) As String
        Return Path.Combine(TestContext.CurrentContext.TestDirectory, "Data", sName)
    End Function

End Module
