Imports System.IO
Imports WindowsApplication1

''' <summary>
''' Each test works in a new temporary folder, so dock.db does not exist until the first Run creates
''' it.
''' </summary>
Public Class DockTests
    ''' <summary>
    ''' Drives the New Tab dialog as a user would: open it from the menu, type a name, then save.
    ''' </summary>
    Private Sub AddTab(ByVal main As Main, ByVal forms As WindowsApplication1.My.MyProject.MyForms, ByVal name As String)
        main.NewTabItem.PerformClick()
        forms.NewTab.TabName.Text = name
        forms.NewTab.Save.PerformClick()
    End Sub

    <Fact>
    Public Sub StartCreatesTheTablesAndShowsWhatDockDbHolds()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms) Assert.Equal(0, main.Launcher.TabPages.Count))
        ' The seeded row gives a REAL 1, which Scalar returns as the Double 1.0.
        Assert.Equal(1.0, Scalar(folder, "SELECT transparency FROM conf"))

        Scalar(folder, "UPDATE conf SET transparency = ?", 0.5)
        For Each tab As String In {"Games", "Tools"}
            ' Games is inserted first with index 1 and Tools second with 0; SQLite's INTEGER
            ' affinity turns the text to numbers, so the sort puts Tools first.
            Scalar(folder, "INSERT INTO tabs VALUES (?, ?)", tab, If(tab = "Tools", "0", "1"))
            For id As Integer = 1 To 9
                ' Nine rows per tab with empty name and path, which Main_Load skips.
                Scalar(folder, "INSERT INTO buttons VALUES (?, ?, ?, ?)", CStr(id), "", "", tab)
            Next
        Next
        Scalar(folder, "UPDATE buttons SET name = ?, path = ? WHERE id = ? AND tab = ?", "Shell", "/bin/sh", "2", "Games")
        ' This path lies in the test folder but is never created, so button 3 gets a tooltip and
        ' menu but no image.
        Scalar(folder, "UPDATE buttons SET name = ?, path = ? WHERE id = ? AND tab = ?", "Gone", Path.Combine(folder, "gone"), "3", "Games")

        Run(folder, Sub(main, forms)
                        Assert.Equal(0.5, main.Opacity)
                        Assert.Equal({"Tools", "Games"}, From page As TabPage In main.Launcher.TabPages Select page.Text)
                        Assert.Equal(9, main.Launcher.TabPages(0).Controls.Count)
                        Assert.Equal(9, main.Launcher.TabPages(1).Controls.Count)
                        ' Controls(1) is button 2, following the id - 1 mapping.
                        Dim button As Control = main.Launcher.TabPages(1).Controls(1)
                        Assert.Equal("Shell", main.ToolTip1.GetToolTip(button))
                        Assert.Same(main.ContextMenuStrip2, button.ContextMenuStrip)
                        Assert.NotNull(CType(button, Button).Image)
                        Assert.Null(main.Launcher.TabPages(0).Controls(1).ContextMenuStrip)

                        ' LoadEntry searches the selected tab, so Games must be selected before
                        ' its button is clicked.
                        main.Launcher.SelectedIndex = 1
                        CType(main.Launcher.TabPages(1).Controls(2), Button).PerformClick()
                        ' The missing file sends the click to EditEntry, which shows the row's
                        ' stored name.
                        Assert.Equal("Gone", forms.EditEntry.NameBox.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub NewTabAddsAPageOfNineButtonsAndItsRows()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms)
                        AddTab(main, forms, "Tools")
                        AddTab(main, forms, "Games")
                        Assert.Equal("Games", main.Launcher.TabPages(1).Text)
                        Assert.Equal(9, main.Launcher.TabPages(1).Controls.Count)
                    End Sub)
        ' The second tab gets index 1; SQLite integers come back as Long, hence 1L.
        Assert.Equal(1L, Scalar(folder, "SELECT [index] FROM tabs WHERE title = ?", "Games"))
        Assert.Equal(9L, Scalar(folder, "SELECT COUNT(*) FROM buttons WHERE tab = ?", "Games"))
    End Sub

    <Fact>
    Public Sub RenameTabRenamesThePageAndItsRows()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms)
                        AddTab(main, forms, "Tools")
                        main.RenameTabItem.PerformClick()
                        ' Saving with no tab chosen in CurrentTabs leaves the page unchanged; only
                        ' after selecting index 0 does Save rename it.
                        forms.RenameTab.TabName.Text = "Work"
                        forms.RenameTab.Save.PerformClick()
                        Assert.Equal("Tools", main.Launcher.TabPages(0).Text)
                        forms.RenameTab.CurrentTabs.SelectedIndex = 0
                        forms.RenameTab.Save.PerformClick()
                        Assert.Equal("Work", main.Launcher.TabPages(0).Text)
                    End Sub)
        Assert.Equal(1L, Scalar(folder, "SELECT COUNT(*) FROM tabs WHERE title = ?", "Work"))
        Assert.Equal(9L, Scalar(folder, "SELECT COUNT(*) FROM buttons WHERE tab = ?", "Work"))
        ' The button rows move to the new title, so none remain under Tools.
        Assert.Equal(0L, Scalar(folder, "SELECT COUNT(*) FROM buttons WHERE tab = ?", "Tools"))
    End Sub

    <Fact>
    Public Sub DeleteTabRemovesThePageAndItsRows()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms)
                        AddTab(main, forms, "Tools")
                        AddTab(main, forms, "Games")
                        main.DeleteTabItem.PerformClick()
                        ' Deleting with no tab chosen removes nothing, and both pages stay.
                        forms.DeleteTab.Delete.PerformClick()
                        Assert.Equal(2, main.Launcher.TabPages.Count)
                        forms.DeleteTab.CurrentTabs.SelectedIndex = 0
                        forms.DeleteTab.Delete.PerformClick()
                        Assert.Equal("Games", main.Launcher.TabPages(0).Text)
                        Assert.Equal(1, main.Launcher.TabPages.Count)
                    End Sub)
        Assert.Equal(0L, Scalar(folder, "SELECT COUNT(*) FROM tabs WHERE title = ?", "Tools"))
        Assert.Equal(0L, Scalar(folder, "SELECT COUNT(*) FROM buttons WHERE tab = ?", "Tools"))
        Assert.Equal(9L, Scalar(folder, "SELECT COUNT(*) FROM buttons WHERE tab = ?", "Games"))
    End Sub

    <Fact>
    Public Sub EditEntrySetsAnEmptyButtonAndEditsASetOne()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms)
                        AddTab(main, forms, "Tools")
                        ' Controls(2) is button 3, whose text "3" becomes btnId.
                        Dim button As Button = main.Launcher.TabPages(0).Controls(2)
                        button.PerformClick()
                        Assert.Same(button, main.btnCtrl)
                        Assert.Equal("3", main.btnId)

                        forms.EditEntry.PathBox.Text = "/bin/sh"
                        ' With the name still blank, Save shows this message and writes nothing,
                        ' so the path stays empty.
                        Assert.Equal("Either a field is blank or file does not exist.", MessageOf(AddressOf forms.EditEntry.Save.PerformClick))
                        Assert.Equal("", Scalar(folder, "SELECT path FROM buttons WHERE id = ?", 3))

                        forms.EditEntry.NameBox.Text = "Shell"
                        forms.EditEntry.Save.PerformClick()
                        Assert.Equal("Shell", Scalar(folder, "SELECT name FROM buttons WHERE id = ?", 3))
                        Assert.Equal("/bin/sh", Scalar(folder, "SELECT path FROM buttons WHERE id = ?", 3))
                        ' After Save the button gets its icon, tooltip and menu at once, with no
                        ' restart.
                        Assert.NotNull(button.Image)
                        Assert.Equal("Shell", main.ToolTip1.GetToolTip(button))
                        Assert.Same(main.ContextMenuStrip2, button.ContextMenuStrip)

                        ' The simulated right click sets the menu's SourceControl, so Edit Entry
                        ' loads this button.
                        RightClick(button)
                        main.EditEntryItem.PerformClick()
                        Assert.Equal("Shell", forms.EditEntry.NameBox.Text)
                        Assert.Equal("/bin/sh", forms.EditEntry.PathBox.Text)
                        forms.EditEntry.Cancel.PerformClick()
                        ' After Cancel, btnName reads empty again.
                        Assert.Equal("", main.btnName)
                    End Sub)
        ' A second Run on the same folder is a restart, and it shows the tooltip from the saved
        ' row.
        Run(folder, Sub(main, forms) Assert.Equal("Shell", main.ToolTip1.GetToolTip(main.Launcher.TabPages(0).Controls(2))))
    End Sub

    <Fact>
    Public Sub ClickingASetButtonStartsItsProgram()
        Dim folder As String = NewFolder()
        Dim script As String = Path.Combine(folder, "launch.sh")
        ' The script only creates a marker file, so the test can see that it ran; chmod makes it
        ' executable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch " & folder & "/launched" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Run(folder, Sub(main, forms)
                        AddTab(main, forms, "Tools")
                        Dim button As Button = main.Launcher.TabPages(0).Controls(0)
                        button.PerformClick()
                        forms.EditEntry.NameBox.Text = "Launch"
                        forms.EditEntry.PathBox.Text = script
                        forms.EditEntry.Save.PerformClick()
                        ' The path now exists, so this second click starts the script instead of
                        ' opening EditEntry.
                        button.PerformClick()
                    End Sub)
        Dim waited As Integer = 0
        ' The started process runs on its own, so the marker is polled every 100 ms for about five
        ' seconds.
        Do Until File.Exists(Path.Combine(folder, "launched")) Or waited > 5000
            Threading.Thread.Sleep(100)
            waited += 100
        Loop
        Assert.True(File.Exists(Path.Combine(folder, "launched")))
    End Sub

    <Fact>
    Public Sub TransparencySetsStoresAndCancelsTheOpacity()
        Dim folder As String = NewFolder()
        Run(folder, Sub(main, forms)
                        main.TransparencyItem.PerformClick()
                        ' A slider value of 40 gives an opacity of 0.4, checked to two decimal
                        ' places.
                        Scroll(forms.Transparency.TransparencyValue, 40)
                        Assert.Equal(0.4, main.Opacity, 2)
                        ' Ok stores the value, which the next Run reads back at start.
                        forms.Transparency.Ok.PerformClick()
                    End Sub)
        Assert.Equal(0.4, Scalar(folder, "SELECT transparency FROM conf"))
        Run(folder, Sub(main, forms)
                        Assert.Equal(0.4, main.Opacity, 2)
                        main.TransparencyItem.PerformClick()
                        Scroll(forms.Transparency.TransparencyValue, 70)
                        ' Cancel puts back the opacity from before the slider moved and stores
                        ' nothing.
                        forms.Transparency.Cancel.PerformClick()
                        Assert.Equal(0.4, main.Opacity, 2)
                    End Sub)
        Assert.Equal(0.4, Scalar(folder, "SELECT transparency FROM conf"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysVersionDescriptionAndLogo()
        Run(NewFolder(), Sub(main, forms)
                             main.AboutItem.PerformClick()
                             ' My.Application.Info describes the program that runs: here, the test runner.
                             Dim info As New ApplicationServices.AssemblyInfo(Reflection.Assembly.GetEntryAssembly())
                             Assert.Equal("Version " & info.Version.ToString, forms.AboutBox.LabelVersion.Text)
                             Assert.Equal(info.Description, forms.AboutBox.TextBoxDescription.Text)
                             Assert.NotNull(forms.AboutBox.LogoPictureBox.Image)
                         End Sub)
    End Sub
End Class
