Imports ENB_FXAA_SweetFX_Manager

''' <summary>
''' Each test opens Form1 through OpenManager, drives buttons, menus and events, and checks what
''' reaches the explorer log, rungame.bat, the registry or message boxes.
''' </summary>
Public Class ManagerJobsTests
    Inherits ManagerTest

    ''' <summary>Waits for the explorer stand-in, a process of its own, to report what it opened.</summary>
    Private Sub AssertExplorerOpened(ByVal target As String)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' The log is written by another process, so it is polled every 50 ms for up to ten
        ' seconds; the assert after the loop fails if the line never came.
        While Not ExplorerLog().Contains("explorer: " & target & vbLf) AndAlso waited.ElapsedMilliseconds < 10000
            Threading.Thread.Sleep(50)
        End While
        Assert.Contains("explorer: " & target & vbLf, ExplorerLog())
    End Sub

    <Fact>
    Public Sub FoldersAndFilesOpenInExplorer()
        Dim manager As Form1 = OpenManager("fallout4")
        Raise(manager.GameDir, "OnDoubleClick")
        AssertExplorerOpened(Game)
        Raise(manager.ConfigDir, "OnDoubleClick")
        AssertExplorerOpened(Configs)
        manager.Set2button.PerformClick()
        ' With set 2 chosen, Label4 opens Slot8 in the configs folder.
        Raise(manager.Label4, "OnClick")
        AssertExplorerOpened(Configs & "/Slot8")
        manager.DLLButton.PerformClick()
        ' For fallout4 the button opens the d3d11 folder, with readme.txt on the next line of the
        ' same log entry.
        AssertExplorerOpened(Configs & "/Saved d3d11.dll's" & vbLf & "readme.txt")
        Answer("OK")
        manager.Button3.PerformClick()
        AssertExplorerOpened(Configs & "/files.txt")

        ' A SkyrimPrefs.ini under Root is given for the ini checker to open later.
        Dim prefs As String = Root & "/Documents/My Games/Skyrim/SkyrimPrefs.ini"
        Directory.CreateDirectory(Path.GetDirectoryName(prefs))
        File.WriteAllText(prefs, "[Display]" & vbCrLf)
        ' Reselecting disposes this manager; the Skyrim choice opens a new default Form1, which
        ' the following steps reach through Forms.Form1.
        manager.ReselectGameButton.PerformClick()
        StoreFolders("", "installed path", "ConfigsPathValue")
        Forms.Form2.SkyrimButton.PerformClick()
        Forms.Form1.DLLButton.PerformClick()
        AssertExplorerOpened(Configs & "/Saved d3d9.dll's" & vbLf & "readme.txt")
        Forms.Form1.ini_checker_button.PerformClick()
        Raise(Forms.inichecker.INItb, "OnClick")
        AssertExplorerOpened(Root & "/Documents/My Games/Skyrim/SkyrimPrefs.ini")
    End Sub

    ''' <summary>Writes rungame.bat through the launcher button or its menu; starting the batch file
    ''' throws under Mono, which leaves the file to read.</summary>
    Private Function Launch(ByVal manager As Form1, ByVal high As Boolean) As String
        ' Both ways of launching must throw Win32Exception, and the batch file written before that
        ' is returned.
        Assert.Throws(Of ComponentModel.Win32Exception)(
            Sub()
                If high Then
                    ' The first item of the button's context menu is the high-priority run.
                    manager.ButtonLoadGame.ContextMenuStrip.Items(0).PerformClick()
                Else
                    manager.ButtonLoadGame.PerformClick()
                End If
            End Sub)
        Return File.ReadAllText(Game & "/rungame.bat")
    End Function

    <Fact>
    Public Sub LauncherRunsTheFirstLauncherFoundAndTheMenuRunsItAtHighPriority()
        File.WriteAllText(Game & "/skse_loader.exe", "")
        File.WriteAllText(Game & "/TESV.exe", "")
        Dim manager As Form1 = OpenManager("skyrim")
        Assert.Same(manager.ContextRunHigh, manager.ButtonLoadGame.ContextMenuStrip)
        ' skse_loader.exe is chosen over TESV.exe, and the folder is quoted with its trailing
        ' backslash.
        Assert.Equal("@echo" & Environment.NewLine & "start /d """ & Game & "\"" skse_loader.exe" & Environment.NewLine, Launch(manager, False))
        ' Once SBW.exe exists it is run instead of skse_loader.exe.
        File.WriteAllText(Game & "/SBW.exe", "")
        Assert.Contains("start /high /d """ & Game & "\"" SBW.exe" & Environment.NewLine, Launch(manager, True))
    End Sub

    <Fact>
    Public Sub LauncherFindsFallout4sLoaderAndSaysWhenThereIsNone()
        Dim manager As Form1 = OpenManager("fallout4")
        Answer("OK")
        ' With no launcher in the folder the button shows Game launchers not found.
        manager.ButtonLoadGame.PerformClick()
        AssertAllAnswered()
        Assert.Equal("Game launchers not found", Shown(0))
        File.WriteAllText(Game & "/fose_loader.exe", "")
        File.WriteAllText(Game & "/Fallout4.exe", "")
        Assert.Contains("start /high /d """ & Game & "\"" fose_loader.exe" & Environment.NewLine, Launch(manager, True))
    End Sub

    <Fact>
    Public Sub ChangingTheConfigsFolderStoresItCreatesItsFoldersAndShowsSetOne()
        Dim other As String = Root & "/other"
        ' The new folder already holds a Slot1 with an enbseries.ini and the saved name Night for
        ' slot 1.
        Directory.CreateDirectory(other & "/Slot Names")
        Directory.CreateDirectory(other & "/Slot1")
        File.WriteAllText(other & "/Slot1/enbseries.ini", "")
        File.WriteAllText(other & "/Slot Names/slot1name.txt", "Night")
        Dim manager As Form1 = OpenManager("witcher3")
        ' Set 3 is chosen first, to show that changing the folder goes back to set 1.
        manager.Set3button.PerformClick()
        Answer(other)
        manager.ConfigDirButton.PerformClick()
        AssertAllAnswered()
        Assert.Equal(other & "\", Registry.GetValue(Key, "ConfigsPathValueW3", Nothing))
        Assert.Equal(other & "\", manager.ConfigDir.Text)
        ' The manager fills the new folder, up to Slot25 and files.txt.
        Assert.True(Directory.Exists(other & "/Slot25"))
        Assert.True(File.Exists(other & "/files.txt"))
        Assert.Equal("Config   1 Name:", manager.Label2.Text)
        Assert.Equal("Night", manager.Slot1TB.Text)
        ' CheckBox1 ends checked, with Slot1 holding an enbseries.ini.
        Assert.True(manager.CheckBox1.Checked)
    End Sub

    ''' <summary>
    ''' Six rows: each of the three uninstall entries, with the settings key present and with it
    ''' already deleted.
    ''' </summary>
    <Theory>
    <InlineData("link", True)>
    <InlineData("button", True)>
    <InlineData("menu", True)>
    <InlineData("link", False)>
    <InlineData("button", False)>
    <InlineData("menu", False)>
    Public Sub UninstallRemovesTheSettingsAndTheManagersFolders(ByVal entry As String, ByVal settingsStored As Boolean)
        Dim manager As Form1 = OpenManager("fallout4")
        Registry.SetValue(Key & "\FO4", "Active Config", "Slot1")
        ' Uninstall must go on when the key is already gone, as DeleteSubKeyTree is called with
        ' throwOnMissingSubKey False.
        If Not settingsStored Then Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\ENB Manager")
        ' One Yes confirms the uninstall and the other the removal of the configs folders.
        Answer("Yes", "Yes")
        Select Case entry
            Case "link" : Raise(manager.LinkLabel5, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(manager.LinkLabel5.Links(0)))
            Case "button" : manager.Button4.PerformClick()
            Case Else : manager.UninstallManagerToolStripMenuItem.PerformClick()
        End Select
        AssertAllAnswered()
        Assert.Null(Registry.CurrentUser.OpenSubKey("SOFTWARE\ENB Manager"))
        ' Only notes.txt, which is none of the names uninstall deletes, is left in Configs.
        Assert.Equal({Configs & "/notes.txt"}, Directory.GetFileSystemEntries(Configs))
        Assert.True(manager.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReselectingTheGameShowsGameSelectionAndOpensTheManagerForTheNewChoice()
        Dim manager As Form1 = OpenManager("fallout4")
        manager.ReselectGameButton.PerformClick()
        ' Reselecting clears AutoSelectGame to an empty string and closes the manager for Form2.
        Assert.Equal("", Registry.GetValue(Key, "AutoSelectGame", Nothing))
        Assert.True(manager.IsDisposed)
        Assert.True(Forms.Form2.Visible)
        ' With the witcher3 values stored, the new manager opens on Game.
        StoreFolders("", "installed path W3", "ConfigsPathValueW3")
        Forms.Form2.Witcher3Button.PerformClick()
        Assert.Equal("The Witcher 3 directory:", Forms.Form1.Label1.Text)
        Assert.Equal(Game & "\", Forms.Form1.GameDir.Text)
    End Sub

    <Fact>
    Public Sub InstructionsOpenFromTheButtonAndTheLinkAndDemoTheSlotAndSetControls()
        Dim manager As Form1 = OpenManager("skyrim")
        manager.Button2.PerformClick()
        Dim help As Instructions = Forms.Instructions
        Assert.True(help.Visible)
        help.Close()
        Raise(manager.LinkLabel3, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(manager.LinkLabel3.Links(0)))
        ' The closed form is read again through Forms.Instructions, which gives a new instance.
        help = Forms.Instructions
        Assert.True(help.Visible)

        help.Set3button.PerformClick()
        Assert.Equal({False, False, True, False, False},
                     {help.Set1button, help.Set2button, help.Set3button, help.Set4button, help.Set5button}.Select(Function(b) b.Font.Bold))
        Raise(help.Slot1TB, "OnMouseEnter")
        Assert.True(help.savebutton1.Visible)
        ' Hovering shows the save button and narrows the box to 178.
        Assert.Equal(178, help.Slot1TB.Width)
        Raise(help.Slot1TB, "OnMouseLeave")
        ' The buttons hide some time after the mouse leaves, so messages are pumped for up to five
        ' seconds until savebutton1 is hidden.
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While help.savebutton1.Visible AndAlso waited.ElapsedMilliseconds < 5000
            Application.DoEvents()
        End While
        Assert.False(help.Deletebutton1.Visible)
        Assert.Equal(248, help.Slot1TB.Width)

        Answer("OK")
        Raise(help.CheckBox1, "OnClick")
        AssertAllAnswered()
        ' The demo's d3d9.dll version shows as v0, 0, 0, 0.
        Assert.Equal("                ENB Series" & vbCrLf & vbCrLf & "         d3d9.dll  v0, 0, 0, 0", Shown(0))
    End Sub
End Class
