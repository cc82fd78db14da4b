''' <summary>
''' Checks three pieces of the add-in's interface: the About form's name and version labels, the
''' Options form, and the order of the Help menu's commands. The Options test edits ChartHeight
''' through the form's property grid as a user would, then closes with OK or Cancel. It checks that
''' OK saves the value and that Cancel leaves the saved value alone. A Finally block puts the
''' original ChartHeight back and saves it, so the user's settings outlive the test.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FormsTests

    <Test>
    Public Sub AboutShowsNameAndVersion()
        Using frm As New AboutForm()
            frm.Show()
            Assert.AreEqual("Geomorphic Change Detection", frm.lblName.Text)
            Assert.AreEqual("Version " & GetType(AboutForm).Assembly.GetName().Version.ToString(), frm.lblVersion.Text)
        End Using
    End Sub

    <Test>
    Public Sub OptionsSavesOnOKAndCancelKeepsTheSavedValue()
        Dim settings As GCDPluggin.My.MySettings = GCDPluggin.My.MySettings.Default
        Dim nOld As Integer = settings.ChartHeight
        Try
            SetInForm(Sub(frm) frm.btnOK.PerformClick(), nOld + 1)
            ' Reload reads the stored settings back, so the check sees what OK saved rather than
            ' the value held in memory.
            settings.Reload()
            Assert.AreEqual(nOld + 1, settings.ChartHeight)
            Assert.AreEqual("ESRI GeoTIFF", settings.DefaultRasterFormat, "a setting left at its default keeps its value")

            SetInForm(Sub(frm) frm.btnCancel.PerformClick(), nOld + 2)
            ' Cancel leaves the value that OK saved in the previous step.
            Assert.AreEqual(nOld + 1, settings.ChartHeight)
        Finally
            settings.ChartHeight = nOld
            settings.Save()
        End Try
    End Sub

    ''' <summary>Edits ChartHeight in the form's grid, as a user does, then closes the form.</summary>
    Private Shared Sub SetInForm(ByVal close As Action(Of OptionsForm), ByVal nValue As Integer)
        Using frm As New OptionsForm(New MxApplication())
            frm.Show()
            Dim obj As Object = frm.grdSettings.SelectedObject
            ' Setting the value through its property descriptor goes the way the grid's own edits
            ' go.
            ComponentModel.TypeDescriptor.GetProperties(obj)("ChartHeight").SetValue(obj, nValue)
            close(frm)
        End Using
    End Sub

    <Test>
    Public Sub HelpMenuListsTheFourHelpCommandsInOrder()
        Dim ids As String() = {OnlineHelpCmd.ClassId, GCDWebSiteCmd.ClassId, GCDForumCmd.ClassId, RequestDemoCmd.ClassId}
        ' Each class id is wrapped in braces to match the menu's entries, and the order counts.
        Assert.That(New HelpMenu().Items, [Is].EqualTo(ids.Select(Function(id) "{" & id & "}")))
    End Sub

End Class
