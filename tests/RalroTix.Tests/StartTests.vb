Imports RalroTix

''' <summary>
''' Checks the main form's state at start, the secondary forms, the menus that open or close them,
''' and the preferences round trip through the stored settings.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartShowsVersionTitleAndStatus()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   ' The title is the product name followed by the assembly version.
                   Assert.Equal("RalroTix " & RalroTix.My.MyProject.Application.Info.Version.ToString(), main.Text)
                   Assert.Equal("Ctrl+A to open a new file", main.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub EveryFormOpensWithItsViewAndComboListsTheGridColumns()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   ' The grid's column headers and the ComboBox items must both equal the shared
                   ' Labels list, in the same order.
                   Dim headers = main.DataGridView1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)
                   Assert.Equal(Labels, headers)
                   Assert.Equal(Labels, main.ComboBox1.Items.Cast(Of String))
                   Assert.False(main.DataGridView2.Visible)
                   ' Each form shown modelessly must have a non-empty title and be disposed when
                   ' closed.
                   For Each view As Form In {New Form2, New Form3, New Form4, New Form5, New Form6}
                       view.Show()
                       Assert.NotEqual("", view.Text)
                       view.Close()
                       Assert.True(view.IsDisposed)
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub AboutCreditsAndCloseMenus()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   ' This menu item shows the default Form2 instance, so the test reads it back
                   ' through My.Forms.
                   main.TelreTorToolStripMenuItem.PerformClick()
                   Dim about As Form2 = RalroTix.My.MyProject.Forms.Form2
                   Assert.Equal("Version: " & RalroTix.My.MyProject.Application.Info.Version.ToString(), about.VersionInfo.Text)
                   ' The website link is launched through xdg-open, which Opened records.
                   Assert.Equal("http://www.example-maker.example", Opened(Sub() Invoke(about, "WebsiteLink_LinkClicked", about.WebsiteLink, Nothing)))
                   about.Close()
                   main.CreditsToolStripMenuItem.PerformClick()
                   ' The credits form's text must mention Icons8.
                   Assert.Contains("Icons8", RalroTix.My.MyProject.Forms.Form4.RichTextBox1.Text)
                   RalroTix.My.MyProject.Forms.Form4.Close()
                   main.CloseToolStripMenuItem.PerformClick()
                   ' The close menu item closes and disposes the main form.
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub UpdateSaysNotNetworkDeployed()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Using dialogs As New Dialogs()
                       ' The test process is not network deployed, so the update command only
                       ' shows this message.
                       main.UpdateApplicationToolStripMenuItem.PerformClick()
                       Assert.Equal({"Application is not network deployed."}, dialogs.Messages)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub PreferencesShowEnableAndSaveTheSettings()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   ' Auto-hide and warnings are switched on and smart save is left off, so the
                   ' checkboxes below can be checked against these stored values.
                   Settings(autoHide:=True, warn:=True)
                   RalroTix.My.MySettings.Default.DefaultLocation = "/tmp/reports"
                   main.PreferencesToolStripMenuItem.PerformClick()
                   Dim prefs As Form3 = RalroTix.My.MyProject.Forms.Form3
                   Assert.Equal({False, True, True, False, True}, {prefs.CheckBox1.Checked, prefs.AutoHideP_S.Checked, prefs.WarnMeP_S.Checked, prefs.FixFileErrors.Checked, prefs.TimeFormat.Checked})
                   Assert.Equal("/tmp/reports", prefs.TextBox1.Text)
                   ' While the smart save box (CheckBox1) is unchecked, its two options, the
                   ' location box and the browse button are all disabled.
                   Assert.False(prefs.CheckBox2.Enabled Or prefs.CheckBox3.Enabled Or prefs.TextBox1.Enabled Or prefs.Button1.Enabled)
                   prefs.CheckBox1.Checked = True
                   Assert.True(prefs.CheckBox2.Enabled And prefs.CheckBox3.Enabled And prefs.TextBox1.Enabled And prefs.Button1.Enabled)
                   prefs.AutoHideP_S.Checked = False
                   ' Unchecking auto-hide disables the warning checkbox without clearing it, and
                   ' the saved ReceiveWarningsP_S below is still True.
                   Assert.False(prefs.WarnMeP_S.Enabled)
                   prefs.CheckBox3.Checked = True
                   ' The browse button's folder dialog is answered with /tmp, which must then
                   ' appear in the text box.
                   Using dialogs As New Dialogs("/tmp")
                       prefs.Button1.PerformClick()
                   End Using
                   Assert.Equal("/tmp", prefs.TextBox1.Text)
                   ' An empty location is saved as the default C:\ path, as the assertion after
                   ' saving shows.
                   prefs.TextBox1.Text = ""
                   Using dialogs As New Dialogs()
                       prefs.SaveExit.PerformClick()
                       Assert.Equal({"Preferences Saved"}, dialogs.Messages)
                   End Using
                   With RalroTix.My.MySettings.Default
                       Assert.Equal({True, False, True, False, True}, {.EnableSmartSave, .AutoHideP_S, .CopySourceFile, .CreateSmartFolder, .ReceiveWarningsP_S})
                       Assert.Equal("C:\", .DefaultLocation)
                       .Reset()
                   End With
                   ' SaveExit saves, shows its message, and closes and disposes the preferences
                   ' form.
                   Assert.True(prefs.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub ErrorDescriptionListsTheKnownCodes()
        Ui.Run(Sub()
                   Fresh().ErrorDescriptionToolStripMenuItem.PerformClick()
                   Dim rows = RalroTix.My.MyProject.Forms.Form6.DataGridView1.Rows.Cast(Of DataGridViewRow)
                   Dim shown = rows.Where(Function(r) r.Visible).Select(Function(r) CInt(r.Cells(0).Value))
                   ' Range(0, 53) is codes 0 to 52; only visible rows count, so these 62 codes are
                   ' the only visible ones.
                   Assert.Equal(Enumerable.Range(0, 53).Concat({73, 74, 75, 81, 82, 83, 99, 112, 127}), shown)
                   Assert.Equal("Ambient temperature less than minimum", rows(7).Cells(1).Value)
                   RalroTix.My.MyProject.Forms.Form6.Close()
               End Sub)
    End Sub

    <Fact>
    Sub ViewSourceFileDecodesFindsAndExports()
        Ui.Run(Sub()
                   Dim source As String = ThreeWelds()
                   ' The source is created first so the viewer's open dialog can be answered with
                   ' its path.
                   Fresh().ViewSourceFileToolStripMenuItem.PerformClick()
                   Dim viewer As Form5 = RalroTix.My.MyProject.Forms.Form5
                   Using dialogs As New Dialogs(source)
                       viewer.OpenToolStripMenuItem.PerformClick()
                   End Using
                   Dim text As String = viewer.RichTextBox1.Text
                   ' The viewer shows tabs and carriage returns as the literal markers <TAB> and
                   ' <CR>.
                   Assert.StartsWith("Weld Number<TAB>Serial Number<TAB>", text)
                   Assert.Contains("<TAB>Traceability 3<TAB><CR>1<TAB>SN77<TAB>", text)
                   Assert.Equal("File Name: " & source, viewer.FileName.Text)
                   Assert.Equal("File Size in Bytes: " & New FileInfo(source).Length, viewer.FileSize.Text)

                   viewer.txtSearch.Text = "SN77"
                   ' The first Find selects the first SN77 and relabels the button Find Next; the
                   ' second click moves to the next occurrence.
                   viewer.btnFind.PerformClick()
                   Assert.Equal(text.IndexOf("SN77"), viewer.RichTextBox1.SelectionStart)
                   Assert.Equal("Find Next", viewer.btnFind.Text)
                   viewer.btnFind.PerformClick()
                   Assert.Equal(text.IndexOf("SN77", text.IndexOf("SN77") + 1), viewer.RichTextBox1.SelectionStart)

                   viewer.ModifyTABToCommaCharToolStripMenuItem.PerformClick()
                   Assert.StartsWith("Weld Number,Serial Number,", viewer.RichTextBox1.Text)
                   ' After the tabs are turned into commas, Find again selects the first SN77 of
                   ' the new text.
                   viewer.btnFind.PerformClick()
                   Assert.Equal(viewer.RichTextBox1.Text.IndexOf("SN77"), viewer.RichTextBox1.SelectionStart)
                   Dim export As String = Path.GetTempFileName() & ".csv"
                   Using dialogs As New Dialogs(export)
                       Assert.Equal(export, Opened(Sub() viewer.ExportToExcelToolStripMenuItem.PerformClick()))
                   End Using
                   ' The export is split on carriage returns; its header line ends with a trailing
                   ' comma.
                   Dim lines As String() = File.ReadAllText(export).Split(CChar(vbCr))
                   Assert.Equal(String.Join(",", Labels) & ",", lines(0))
                   Assert.StartsWith("1,SN77,01/03/2024,14:05,0,", lines(1))
                   viewer.Close()
               End Sub)
    End Sub
End Class
