Imports System.Reflection
Imports ENB_FXAA_SweetFX_Manager

''' <summary>
''' Each test puts files in Game, opens Form1 for one game through OpenManager, then checks the
''' entries in TextBox1, the count in feedback and what is left on disk.
''' </summary>
Public Class DetectionTests
    Inherits ManagerTest

    ''' <summary>Puts files and folders in the game folder, a .dll as a copy of the versioned file.</summary>
    Private Sub PutInGame(ByVal ParamArray names() As String)
        For Each name As String In names
            If name.EndsWith(".dll") Then
                ' Both .dll files get the same Versioned bytes, yet the first test expects d3d9 to
                ' show ProductVersion and d3d11 FileVersion, so the manager reads a different
                ' version field for each.
                File.Copy(Versioned, Game & "/" & name)
            Else
                Put(Game, name)
            End If
        Next
    End Sub

    Private Function Listed(ByVal manager As Form1) As String()
        ' Empty lines are dropped, so a trailing line break in TextBox1 adds no entry.
        Return manager.TextBox1.Lines.Where(Function(line) line <> "").ToArray()
    End Function

    <Fact>
    Public Sub DetectsListedFilesAndFoldersAndKeepsOneCopyOfEachDll()
        PutInGame("d3d9.dll", "d3d11.dll", "enbhost.exe", "enbseries.ini", "enbseries", "TESV.exe")
        Dim manager As Form1 = OpenManager("fallout4")

        ' Files show by name, a .dll with its version and a folder with " folder" after it;
        ' TESV.exe is placed but never listed.
        Assert.Equal({"d3d9.dll (v" & Version.ProductVersion & ")", "d3d11.dll (v" & Version.FileVersion & ")",
                      "enbhost.exe", "enbseries.ini", "enbseries folder"}, Listed(manager))
        Assert.Equal("5* FILES DETECTED", manager.feedback.Text)
        ' Detection also saves a copy of each .dll named by its version, and enbhost.exe into both
        ' saved folders.
        Assert.True(File.Exists(Configs & "/Saved d3d9.dll's/d3d9 v" & Version.ProductVersion & ".dll"))
        Assert.True(File.Exists(Configs & "/Saved d3d11.dll's/d3d11 v" & Version.FileVersion & ".dll"))
        Assert.True(File.Exists(Configs & "/Saved d3d9.dll's/enbhost.exe"))
        Assert.True(File.Exists(Configs & "/Saved d3d11.dll's/enbhost.exe"))

        ' A second check must not list or save anything twice: five entries again, and two files
        ' in the d3d9 folder once one more entry is taken off the count.
        manager.ConfigChecker()
        Assert.Equal(5, Listed(manager).Length)
        Assert.Equal(2, Directory.GetFiles(Configs & "/Saved d3d9.dll's").Length - 1)
    End Sub

    <Fact>
    Public Sub CountsOneFileAndNone()
        PutInGame("enbseries.ini")
        Dim manager As Form1 = OpenManager("skyrim")
        Assert.Equal("1* FILE DETECTED", manager.feedback.Text)
        File.Delete(Game & "/enbseries.ini")
        manager.ConfigChecker()
        Assert.Equal("NO FILES DETECTED", manager.feedback.Text)
        Assert.Equal("", manager.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub RemoveTakesOutEveryListedFileAndFolderAndLogsThem()
        PutInGame("d3d9.dll", "enbhost.exe", "enbseries.ini", "enbseries", "TESV.exe")
        Dim manager As Form1 = OpenManager("skyrim")
        ' The active slot is set first, to show that removal resets it to "0".
        Registry.SetValue(Key & "\Skyrim", "Active Config", "Slot3")
        manager.RemoveButton.PerformClick()

        ' Each removed item is logged as Deleted plus the name it was listed under, and TESV.exe
        ' is left alone.
        Assert.Equal({"Deleted d3d9.dll (v" & Version.ProductVersion & ")", "Deleted enbhost.exe", "Deleted enbseries.ini",
                      "Deleted enbseries folder"}, Listed(manager))
        Assert.Equal("4* FILES DELETED", manager.feedback.Text)
        Assert.Equal({Game & "/TESV.exe"}, Directory.GetFileSystemEntries(Game))
        Assert.Equal("0", Registry.GetValue(Key & "\Skyrim", "Active Config", Nothing))
        Assert.True(File.Exists(Configs & "/Saved d3d9.dll's/d3d9 v" & Version.ProductVersion & ".dll"))

        manager.RemoveButton.PerformClick()
        Assert.Equal("NO FILES TO DELETE", manager.feedback.Text)
        Assert.Equal("", manager.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub RemoveKeepsTheDllsWhenAskedAndAnUnversionedD3d9()
        PutInGame("d3d11.dll", "enbhost.exe", "enbseries.ini")
        Dim manager As Form1 = OpenManager("fallout4")
        ' With CheckBoxd3d9 checked, removal in fallout4 keeps d3d11.dll and enbhost.exe and
        ' deletes only enbseries.ini.
        manager.CheckBoxd3d9.Checked = True
        manager.RemoveButton.PerformClick()
        Assert.Equal({"Deleted enbseries.ini"}, Listed(manager))
        Assert.Equal("1* FILE DELETED", manager.feedback.Text)
        Assert.True(File.Exists(Game & "/d3d11.dll"))
        Assert.True(File.Exists(Game & "/enbhost.exe"))

        ' Written as plain text, this d3d9.dll has no version, and removal keeps it even with the
        ' box unchecked while d3d11.dll goes.
        File.WriteAllText(Game & "/d3d9.dll", "no version")
        manager.CheckBoxd3d9.Checked = False
        manager.RemoveButton.PerformClick()
        Assert.True(File.Exists(Game & "/d3d9.dll"))
        Assert.False(File.Exists(Game & "/d3d11.dll"))
    End Sub

    Private Sub Drop(ByVal manager As Form1, ByVal item As String)
        ' One path is dropped as FileDrop data, and Form's protected OnDragDrop is called by
        ' reflection so the form handles it as a real drop.
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, {item}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Form).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(manager, {args})
    End Sub

    <Fact>
    Public Sub DroppedFilesAndFoldersJoinTheListAndTheResetMenuWritesTheDefaultListAfresh()
        Dim manager As Form1 = OpenManager("skyrim")
        ' The list written when the manager opened, read before any drop.
        Dim defaults As String() = File.ReadAllLines(Configs & "/files.txt")
        Drop(manager, Root & "/elsewhere/custom_shader.fx")
        Drop(manager, Root & "/elsewhere/MyPresets")
        Drop(manager, Root & "/elsewhere/enbeffect")
        ' Two OK replies for the two message boxes the next drops raise.
        Answer("OK", "OK")
        ' A name already in the list is refused with a message, even from another folder.
        Drop(manager, Root & "/elsewhere/enbseries.ini")
        Drop(manager, Game & "/Data")
        AssertAllAnswered()
        Assert.Equal({"enbseries.ini already exists in the files list", "Removal of this folder WILL mess up your game."}, Shown)
        ' Only the three new names, without their paths, are appended in drop order.
        Assert.Equal(defaults.Concat({"custom_shader.fx", "MyPresets", "enbeffect"}), File.ReadAllLines(Configs & "/files.txt"))

        manager.ResetFilestxtToTheDefaultListToolStripMenuItem.PerformClick()
        Assert.Equal(defaults, File.ReadAllLines(Configs & "/files.txt"))
    End Sub

    <Fact>
    Public Sub ChangingTheGameFolderStoresItAndDetectsAgain()
        Dim manager As Form1 = OpenManager("fallout4")
        Dim other As String = Root & "/other"
        Directory.CreateDirectory(other & "/ReShade")
        ' The folder the dialog returns; the manager stores it with a trailing backslash under
        ' installed path FO4 and lists what it detects there.
        Answer(other)
        manager.GameDirButton.PerformClick()
        AssertAllAnswered()
        Assert.Equal(other & "\", Registry.GetValue(Key, "installed path FO4", Nothing))
        Assert.Equal(other & "\", manager.GameDir.Text)
        Assert.Equal({"ReShade folder"}, Listed(manager))
    End Sub

    ''' <summary>
    ''' Each row gives the game, its install key under HKEY_LOCAL_MACHINE, the value holding the
    ''' folder, the game's exe and the value name the folder is stored under.
    ''' </summary>
    <Theory>
    <InlineData("fallout4", "SOFTWARE\Wow6432Node\bethesda softworks\Fallout4", "installed path", "Fallout4.exe", "installed path FO4")>
    <InlineData("witcher3", "SOFTWARE\Wow6432Node\GOG.com\Games\1207664643", "WORKINGDIR", "witcher3.exe", "installed path W3")>
    Public Sub FolderFromTheInstallKeyIsShownAndStoredWithItsBackslash(ByVal choice As String, ByVal installKey As String,
                                                                       ByVal installValue As String, ByVal exe As String, ByVal stored As String)
        File.WriteAllText(Game & "/" & exe, "")
        PutInGame("enbseries.ini")
        ' The install key holds Game without a trailing backslash; the stored value and GameDir
        ' get one added.
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & installKey, installValue, Game)
        ' The install key lies outside Key, so Finally removes it whatever the outcome.
        Try
            Registry.SetValue(Key, "ConfigsPathValue" & If(choice = "fallout4", "FO4", "W3"), Configs & "\")
            File.WriteAllText(Configs & "/notes.txt", "")
            Answer("OK")
            ' Form1 is shown directly, not through OpenManager, so loading must find the game
            ' folder from the install key, answering one message box.
            gamemode = choice
            Dim manager As Form1 = Forms.Form1
            manager.Show()
            AssertAllAnswered()
            Assert.Equal(Game & "\", Registry.GetValue(Key, stored, Nothing))
            Assert.Equal(Game & "\", manager.GameDir.Text)
            manager.RemoveButton.PerformClick()
            Assert.False(File.Exists(Game & "/enbseries.ini"))
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(installKey)
        End Try
    End Sub
End Class
