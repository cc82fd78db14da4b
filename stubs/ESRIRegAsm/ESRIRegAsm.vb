' Stand-in for ArcGIS's ESRIRegAsm.exe: registers an assembly's COM-visible classes the way regasm does
' (HKEY_CLASSES_ROOT\CLSID\{guid}\InprocServer32 with CodeBase and Class) and calls each class's
' ComRegisterFunction, which files it in its ArcGIS component category. Not the real tool.
'   ESRIRegAsm.exe "<assembly>" /p:Desktop /s      register
'   ESRIRegAsm.exe "<assembly>" /p:Desktop /u /s   call each ComUnregisterFunction and remove the keys
Imports System.Reflection
Imports System.Runtime.InteropServices

Module ESRIRegAsm

    Function Main(ByVal args As String()) As Integer
        Dim bUnregister As Boolean = args.Contains("/u")
        Try
            If args.Length = 0 Then Throw New ArgumentException("No assembly given.")
            Dim asm As Assembly = Assembly.LoadFrom(IO.Path.GetFullPath(args(0)))
            For Each t As Type In asm.GetExportedTypes().Where(AddressOf IsComClass)
                Dim sKey As String = "CLSID\{" & t.GUID.ToString() & "}"
                If bUnregister Then
                    CallFunction(t, GetType(ComUnregisterFunctionAttribute))
                    Registry.ClassesRoot.DeleteSubKeyTree(sKey, False)
                Else
                    Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(sKey & "\InprocServer32")
                        key.SetValue("Class", t.FullName)
                        key.SetValue("CodeBase", New Uri(asm.Location).AbsoluteUri)
                    End Using
                    CallFunction(t, GetType(ComRegisterFunctionAttribute))
                End If
            Next
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("ESRIRegAsm: " & ex.ToString())
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' A public, creatable class that COM can see (ComVisible on the class, else on the assembly). Mono
    ''' gives no GUID to a class without a Guid attribute (ComClass gives one), so such classes are left out.
    ''' </summary>
    Private Function IsComClass(ByVal t As Type) As Boolean
        If Not t.IsClass OrElse t.IsAbstract OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing OrElse t.GUID = Guid.Empty Then Return False
        Dim vis As ComVisibleAttribute = If(t.GetCustomAttribute(Of ComVisibleAttribute)(False), t.Assembly.GetCustomAttribute(Of ComVisibleAttribute)())
        Return vis Is Nothing OrElse vis.Value
    End Function

    Private Sub CallFunction(ByVal t As Type, ByVal attribute As Type)
        For Each m As MethodInfo In t.GetMethods(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If m.IsDefined(attribute, False) Then m.Invoke(Nothing, New Object() {t})
        Next
    End Sub

End Module
