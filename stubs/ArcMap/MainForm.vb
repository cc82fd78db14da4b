' Stand-in for the ArcMap window (see ArcMapHost.vb): the add-in's commands on a toolbar, its menus
' in the menu bar, the map's layer names, a status bar.
Public Class MainForm
    Inherits Form

    Private ReadOnly m_application As MxApplication
    Private ReadOnly m_buttons As New Dictionary(Of ToolStripItem, BaseCommand)
    Private WithEvents m_timer As New Timer With {.Interval = 250}
    Private ReadOnly Layers As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
    Private ReadOnly Status As New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}

    Public Sub New(ByVal app As MxApplication)
        m_application = app
        Text = "ArcMap"
        Size = New Size(900, 600)
        Dim menus As New MenuStrip()
        Dim toolbar As New ToolStrip()
        Dim statusBar As New StatusStrip()
        statusBar.Items.Add(Status)
        Layers.DataSource = app.Layers
        AddHandler app.StatusChanged, Sub(sMessage)
                                          Status.Text = sMessage
                                          statusBar.Refresh()
                                      End Sub
        Controls.Add(Layers)
        For Each window As Control In app.DockableControls
            Controls.Add(window)
        Next
        Controls.Add(New Label With {.Text = "Layers", .Dock = DockStyle.Top})
        Controls.Add(toolbar)
        Controls.Add(menus)
        Controls.Add(statusBar)

        Dim lInMenus As New List(Of String)
        For Each sClsid As String In ArcMapHost.Registered(MxCommandBars.CATID)
            Dim menuDef As BaseMenu = TryCreate(sClsid)
            If menuDef Is Nothing Then Continue For
            Dim menu As New ToolStripMenuItem(menuDef.Caption)
            For Each sItem As String In menuDef.Items
                lInMenus.Add(sItem.ToLower())
                AddCommand(menu.DropDownItems, New ToolStripMenuItem(), sItem)
            Next
            menus.Items.Add(menu)
        Next
        ' This stub puts every registered command that no menu lists on a single toolbar, whereas
        ' ArcMap places a command on a toolbar only where a toolbar definition or the user's
        ' customization puts it.
        For Each sClsid As String In ArcMapHost.Registered(MxCommands.CATID)
            If Not lInMenus.Contains(sClsid.ToLower()) Then AddCommand(toolbar.Items, New ToolStripButton(), sClsid)
        Next
        m_timer.Start()
    End Sub

    Private Function TryCreate(ByVal sClsid As String) As Object
        Try
            Return ArcMapHost.Create(sClsid)
        Catch ex As Exception
            Status.Text = "Could not create " & sClsid & ": " & ex.Message
            Return Nothing
        End Try
    End Function

    Private Sub AddCommand(ByVal items As ToolStripItemCollection, ByVal item As ToolStripItem, ByVal sClsid As String)
        Dim cmd As BaseCommand = TryCreate(sClsid)
        If cmd Is Nothing Then Return
        cmd.OnCreate(m_application)
        m_buttons(item) = cmd
        AddHandler item.Click, AddressOf Command_Click
        items.Add(item)
        RefreshItem(item)
    End Sub

    ''' <summary>ArcMap shows an error that a command raises and goes on.</summary>
    Private Sub Command_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            m_buttons(sender).OnClick()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, m_buttons(sender).Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub RefreshItem(ByVal item As ToolStripItem)
        Dim cmd As BaseCommand = m_buttons(item)
        item.Text = cmd.Caption
        item.Enabled = cmd.Enabled
        If TypeOf item Is ToolStripButton Then DirectCast(item, ToolStripButton).Checked = cmd.Checked
        If TypeOf item Is ToolStripMenuItem Then DirectCast(item, ToolStripMenuItem).Checked = cmd.Checked
    End Sub

    Private Sub m_timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_timer.Tick
        For Each item As ToolStripItem In m_buttons.Keys
            RefreshItem(item)
        Next
    End Sub

End Class
