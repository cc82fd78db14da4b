' Stand-in for ArcGIS Desktop's ADF (ESRI.ArcGIS.ADF): the base classes of commands and menus and the
' component categories that ArcMap reads from the registry. Not the real library.
Namespace ADF.BaseClasses

    ''' <summary>A command: ArcMap creates it, calls OnCreate with the application, and OnClick on a click.</summary>
    Public MustInherit Class BaseCommand
        ''' <summary>
        ''' Category, message, tooltip and bitmap are only stored in this stub, which has no
        ''' property for them, whereas the real BaseCommand reports them to ArcMap through ICommand.
        ''' </summary>
        Protected m_category As String
        Protected m_caption As String
        Protected m_message As String
        Protected m_toolTip As String
        Protected m_name As String
        Protected m_bitmap As System.Drawing.Bitmap
        Protected m_enabled As Boolean = True
        Protected m_checked As Boolean

        Public MustOverride Sub OnCreate(ByVal hook As Object)

        Public Overridable Sub OnClick()
        End Sub

        Public Overridable ReadOnly Property Enabled() As Boolean
            Get
                Return m_enabled
            End Get
        End Property

        Public Overridable ReadOnly Property Checked() As Boolean
            Get
                Return m_checked
            End Get
        End Property

        Public Overridable ReadOnly Property Caption() As String
            Get
                Return m_caption
            End Get
        End Property

        Public Overridable ReadOnly Property Name() As String
            Get
                Return m_name
            End Get
        End Property
    End Class

    ''' <summary>A menu: a caption and the CLSIDs ("{guid}") of its commands, in the order added.</summary>
    Public MustInherit Class BaseMenu
        Private ReadOnly m_items As New List(Of String)

        Public Sub AddItem(ByVal id As String)
            m_items.Add(id)
        End Sub

        Public ReadOnly Property Items() As IList(Of String)
            Get
                Return m_items.AsReadOnly()
            End Get
        End Property

        Public MustOverride ReadOnly Property Caption() As String

        Public MustOverride ReadOnly Property Name() As String
    End Class

End Namespace

Namespace ADF.CATIDs

    ''' <summary>
    ''' Files a class key ("HKEY_CLASSES_ROOT\CLSID\{guid}") under a component category, as the key
    ''' "Implemented Categories\{catid}" below it.
    ''' </summary>
    Friend Module CategoryRegistry
        Private Const ClassesRoot As String = "HKEY_CLASSES_ROOT\"

        Sub Register(ByVal regKey As String, ByVal catid As String)
            Registry.SetValue(regKey & "\Implemented Categories\" & catid, "", "")
        End Sub

        Sub Unregister(ByVal regKey As String, ByVal catid As String)
            Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(regKey.Substring(ClassesRoot.Length) & "\Implemented Categories", True)
                If key IsNot Nothing Then key.DeleteSubKeyTree(catid, False)
            End Using
        End Sub
    End Module

    Public NotInheritable Class MxCommands
        Public Const CATID As String = "{0e9811fc-2df9-4de4-96c0-70ac811c9d81}"

        Public Shared Sub Register(ByVal regKey As String)
            CategoryRegistry.Register(regKey, CATID)
        End Sub

        Public Shared Sub Unregister(ByVal regKey As String)
            CategoryRegistry.Unregister(regKey, CATID)
        End Sub
    End Class

    Public NotInheritable Class MxCommandBars
        Public Const CATID As String = "{5a5fcc29-6c25-49c1-ab91-e355fa7ea20e}"

        Public Shared Sub Register(ByVal regKey As String)
            CategoryRegistry.Register(regKey, CATID)
        End Sub

        Public Shared Sub Unregister(ByVal regKey As String)
            CategoryRegistry.Unregister(regKey, CATID)
        End Sub
    End Class

    Public NotInheritable Class MxExtension
        Public Const CATID As String = "{e6f1dd7f-3a19-4dee-9544-5b58cb51593c}"

        Public Shared Sub Register(ByVal regKey As String)
            CategoryRegistry.Register(regKey, CATID)
        End Sub

        Public Shared Sub Unregister(ByVal regKey As String)
            CategoryRegistry.Unregister(regKey, CATID)
        End Sub
    End Class

    Public NotInheritable Class MxDockableWindows
        Public Const CATID As String = "{b167e505-82f7-417f-816a-42849e6b70c9}"

        Public Shared Sub Register(ByVal regKey As String)
            CategoryRegistry.Register(regKey, CATID)
        End Sub

        Public Shared Sub Unregister(ByVal regKey As String)
            CategoryRegistry.Unregister(regKey, CATID)
        End Sub
    End Class

End Namespace
