Imports ENB_FXAA_SweetFX_Manager

''' <summary>
''' Slots are the folders Configs/SlotN, and each game's Active Config lives under its own subkey
''' (Skyrim, FO4 or W3), as these asserts read it.
''' </summary>
Public Class SlotTests
    Inherits ManagerTest

    ''' <summary>Shows a row's save, load and delete buttons, as the pointer on its name box does.</summary>
    Private Sub Hover(ByVal box As TextBox)
        ' The row's save, load and delete buttons are meant to be shown only after this, so each
        ' test hovers before clicking them.
        Raise(box, "OnMouseEnter")
    End Sub

    Private Function Entries(ByVal folder As String) As String()
        ' Ordinal order puts uppercase first, so TESV.exe sorts before d3d9.dll.
        Return Directory.GetFileSystemEntries(folder).Select(Function(entry) Path.GetFileName(entry)).OrderBy(Function(name) name, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub SaveAsksThenCopiesTheListedFilesAndFoldersAndMarksTheSlotActive()
        ' TESV.exe does not reach the slot, so only known config files and folders are saved.
        Put(Game, "enbseries.ini", "d3d9.dll", "enbseries", "TESV.exe")
        Dim manager As Form1 = OpenManager("skyrim")
        Hover(manager.Slot2TB)
        ' One Yes answers the save confirmation.
        Answer("Yes")
        manager.savebutton2.PerformClick()

        AssertAllAnswered()
        Assert.Equal("Are you sure you want to save to Config Slot 2?", Shown(0))
        Assert.Equal({"d3d9.dll", "enbseries", "enbseries.ini"}, Entries(Configs & "/Slot2"))
        ' The folder is copied with its contents, not just created.
        Assert.True(File.Exists(Configs & "/Slot2/enbseries/shader.fx"))
        Assert.Equal("CONFIG Slot 2 SAVED", manager.feedback.Text)
        Assert.Equal("Slot2", Registry.GetValue(Key & "\Skyrim", "Active Config", Nothing))
        Assert.True(manager.CheckBox2.Checked)
        Assert.True(manager.Panel2.Visible)
        Assert.Equal(Drawing.SystemColors.Highlight, manager.Label3.BackColor)

        ' Changing the game's file lets the second save prove that the overwrite replaces the
        ' slot's old copy.
        File.WriteAllText(Game & "/enbseries.ini", "changed")
        manager.GameDir.Text = Game
        Answer("Yes")
        manager.savebutton2.PerformClick()
        ' A slot that already holds files gets the overwrite prompt instead, and one Yes is still
        ' enough.
        Assert.Equal("Config Slot 2 is already in use. Do you wish to overwite it?", Shown(1))
        Assert.Equal("changed", File.ReadAllText(Configs & "/Slot2/enbseries.ini"))
    End Sub

    <Fact>
    Public Sub SaveWithNothingDetectedSaysSoAndNoLeavesTheSlotAlone()
        ' The game folder is empty, so there is nothing to detect.
        Dim manager As Form1 = OpenManager("fallout4")
        Hover(manager.Slot1TB)
        Answer("Yes")
        manager.savebutton1.PerformClick()
        ' AssertAllAnswered later passes only if this Yes was used here, so the confirmation comes
        ' before the search for files.
        Assert.Equal("NO DETECTED FILES TO SAVE", manager.feedback.Text)

        Put(Game, "enbseries.ini")
        ' Declining leaves the slot empty and unchecked, even though a file is now present.
        Answer("No")
        manager.savebutton1.PerformClick()
        AssertAllAnswered()
        Assert.Empty(Entries(Configs & "/Slot1"))
        Assert.False(manager.CheckBox1.Checked)
    End Sub

    <Fact>
    Public Sub LoadReplacesTheGamesFilesWithTheSlotsAndMarksItActive()
        ' SweetFX and enbseries.ini disappear from the game while TESV.exe stays, so loading
        ' removes the game's config items before copying the slot's.
        Put(Game, "enbseries.ini", "SweetFX", "TESV.exe")
        Put(Configs & "/Slot3", "enblocal.ini", "d3d9.dll", "injFX_Shaders")
        Dim manager As Form1 = OpenManager("skyrim")
        Hover(manager.Slot3TB)
        Answer("Yes")
        manager.loadbutton3.PerformClick()

        AssertAllAnswered()
        Assert.Contains("Are you sure you want to load Config 'Slot 3'?", Shown(0))
        Assert.Equal({"TESV.exe", "d3d9.dll", "enblocal.ini", "injFX_Shaders"}, Entries(Game))
        Assert.True(File.Exists(Game & "/injFX_Shaders/shader.fx"))
        Assert.Equal("CONFIG 'Slot 3' LOADED", manager.feedback.Text)
        Assert.Equal("Slot3", Registry.GetValue(Key & "\Skyrim", "Active Config", Nothing))
        Assert.True(manager.Panel3.Visible)
    End Sub

    <Fact>
    Public Sub LoadKeepsTheGamesOwnDllWhenAsked()
        ' The game's d3d11.dll holds only its own name as text, which tells it apart from the
        ' slot's real executable copy.
        Put(Game, "d3d11.dll")
        Put(Configs & "/Slot1", "enbseries.ini", "enbhost.exe")
        File.WriteAllText(Game & "/enbhost.exe", "the game's")
        File.Copy(Versioned, Configs & "/Slot1/d3d11.dll")
        Dim manager As Form1 = OpenManager("fallout4")
        ' With this box checked, the load keeps the game's d3d11.dll and enbhost.exe and copies
        ' only enbseries.ini.
        manager.CheckBoxd3d9.Checked = True
        Hover(manager.Slot1TB)
        Answer("Yes")
        manager.loadbutton1.PerformClick()
        Assert.Equal("d3d11.dll", File.ReadAllText(Game & "/d3d11.dll"))
        Assert.Equal("the game's", File.ReadAllText(Game & "/enbhost.exe"))
        Assert.True(File.Exists(Game & "/enbseries.ini"))
    End Sub

    <Fact>
    Public Sub LoadOffersOnlyTheReShadeFolderAndAnEmptySlotSaysSo()
        ' The game already has a ReShade folder, which leads to the ReShade-only offer.
        Put(Game, "ReShade", "dxgi.dll")
        Put(Configs & "/Slot1", "ReShade", "ReShade.fx")
        File.WriteAllText(Configs & "/Slot1/ReShade/preset.ini", "slot")
        Dim manager As Form1 = OpenManager("witcher3")
        Hover(manager.Slot1TB)
        ' The first Yes confirms the load and the second accepts the offer seen in Shown(1).
        Answer("Yes", "Yes")
        manager.loadbutton1.PerformClick()
        Assert.Equal("        Load ONLY the 'ReShade' folder?", Shown(1))
        ' Only the folder is replaced: the slot's ReShade.fx is not copied, and dxgi.dll stays.
        Assert.Equal({"ReShade", "dxgi.dll"}, Entries(Game))
        Assert.Equal("slot", File.ReadAllText(Game & "/ReShade/preset.ini"))
        Directory.Delete(Game & "/ReShade", True)
        ' Shown(4) below shows that this second load also raises two message boxes, even though
        ' the game no longer has the folder.
        Answer("Yes", "Yes")
        manager.loadbutton1.PerformClick()
        Assert.Equal("slot", File.ReadAllText(Game & "/ReShade/preset.ini"))

        Hover(manager.Slot2TB)
        ' Slot 2 was never filled, so a single OK closes the empty-slot notice.
        Answer("OK")
        manager.loadbutton2.PerformClick()
        AssertAllAnswered()
        Assert.Equal("      Config 'Slot 2' is empty", Shown(4))
    End Sub

    <Fact>
    Public Sub DeleteAsksThenEmptiesTheSlotAndClearsTheActiveMark()
        Put(Configs & "/Slot4", "enbseries.ini")
        ' The slot being deleted is marked active first, so the delete has a mark to clear.
        Registry.SetValue(Key & "\FO4", "Active Config", "Slot4")
        Dim manager As Form1 = OpenManager("fallout4")
        Hover(manager.Slot4TB)
        Answer("Yes")
        manager.Deletebutton4.PerformClick()
        Assert.Equal("Are you sure you want to delete Config Slot 4?", Shown(0))
        Assert.Empty(Entries(Configs & "/Slot4"))
        ' The mark becomes an empty string rather than a removed value.
        Assert.Equal("", Registry.GetValue(Key & "\FO4", "Active Config", Nothing))
        Assert.False(manager.CheckBox4.Checked)

        ' A second delete on the now-empty slot shows a notice instead of asking.
        Answer("OK")
        manager.Deletebutton4.PerformClick()
        AssertAllAnswered()
        Assert.Equal("      Config Slot 4 is empty", Shown(1))
    End Sub

    <Fact>
    Public Sub EachSetsMenuDeletesAllItsConfigs()
        ' With five slots per set, slots 1 and 5 are in set 1, 6 in set 2, 12 in set 3 (slots 11
        ' to 15) and 25 in set 5.
        For Each slot As Integer In {1, 5, 6, 12, 25}
            Put(Configs & "/Slot" & slot, "enbseries.ini")
        Next
        Registry.SetValue(Key & "\W3", "Active Config", "Slot12")
        Dim manager As Form1 = OpenManager("witcher3")
        ' No answers are queued, so these set deletes must run without any dialog.
        manager.DeleteSet1ToolStripMenuItem.PerformClick()
        Assert.Empty(Entries(Configs & "/Slot1"))
        Assert.Empty(Entries(Configs & "/Slot5"))
        Assert.NotEmpty(Entries(Configs & "/Slot6"))
        ' The active slot 12 is outside set 1, so its mark stays.
        Assert.Equal("Slot12", Registry.GetValue(Key & "\W3", "Active Config", Nothing))

        manager.DeleteAllConfigsFromSet3ToolStripMenuItem.PerformClick()
        manager.DeleteAllConfigsFromSet5ToolStripMenuItem.PerformClick()
        Assert.Empty(Entries(Configs & "/Slot12"))
        Assert.Empty(Entries(Configs & "/Slot25"))
        Assert.NotEmpty(Entries(Configs & "/Slot6"))
        ' Deleting set 3, which holds slot 12, clears the mark.
        Assert.Equal("", Registry.GetValue(Key & "\W3", "Active Config", Nothing))
    End Sub

    <Fact>
    Public Sub SetsShowTheirSlotsAndTypedNamesAreKeptAcrossSetsAndStarts()
        Put(Configs & "/Slot1", "enbseries.ini")
        Put(Configs & "/Slot7", "enbseries.ini")
        Dim manager As Form1 = OpenManager("skyrim")
        manager.Slot1TB.Text = "Winter"
        manager.Set2button.PerformClick()
        ' Set 2 shows slots 6 to 10, and single-digit numbers are padded with extra spaces.
        Assert.Equal("Config   6 Name:", manager.Label2.Text)
        Assert.Equal("Config 10 Name:", manager.Label6.Text)
        Assert.False(manager.CheckBox1.Checked)
        ' The second row of set 2 is slot 7, which holds a file.
        Assert.True(manager.CheckBox2.Checked)
        manager.Slot2TB.Text = "Summer"
        manager.Set5button.PerformClick()
        Assert.Equal("Config 25 Name:", manager.Label6.Text)
        ' The second row of set 5 is slot 22, which is empty.
        Assert.False(manager.CheckBox2.Checked)

        manager.Set1button.PerformClick()
        Assert.Equal("Winter", manager.Slot1TB.Text)
        Assert.True(manager.CheckBox1.Checked)
        manager.Close()
        Dim restarted As Form1 = OpenManager("skyrim")
        ' The name typed before switching sets comes back after a restart, so it is stored outside
        ' the form. Summer in set 2 is also kept.
        Assert.Equal("Winter", restarted.Slot1TB.Text)
        restarted.Set2button.PerformClick()
        Assert.Equal("Summer", restarted.Slot2TB.Text)
    End Sub

    <Fact>
    Public Sub ClickingACheckboxTellsWhatTheSlotHolds()
        Put(Configs & "/Slot1", "enbseries.ini")
        ' The manager's own executable gives Slot1 a dll with real version info. Slot5's text dll
        ' has none and reports v0, 0, 0, 0.
        File.Copy(Versioned, Configs & "/Slot1/d3d11.dll")
        Put(Configs & "/Slot2", "d3d9.dll", "injFX_Settings.h")
        Put(Configs & "/Slot3", "d3d9.dll", "SweetFX_settings.txt")
        Put(Configs & "/Slot4", "d3d11.dll", "ReShade.fx")
        Put(Configs & "/Slot5", "d3d9.dll")
        Dim manager As Form1 = OpenManager("fallout4")
        ' There is one OK for each of the five checkbox messages.
        Answer("OK", "OK", "OK", "OK", "OK")
        For Each box As CheckBox In {manager.CheckBox1, manager.CheckBox2, manager.CheckBox3, manager.CheckBox4, manager.CheckBox5}
            ' OnClick is raised directly, so each box reports what its slot holds.
            Raise(box, "OnClick")
        Next
        AssertAllAnswered()
        Assert.Equal("                ENB Series" & vbCrLf & vbCrLf & "         d3d11.dll  v" & Version.FileVersion, Shown(0))
        Assert.Equal({"FXAA Injector", "SweetFX"}, {Shown(1).Trim(), Shown(2).Trim()})
        Assert.StartsWith("         crosire's ReShade", Shown(3))
        Assert.StartsWith("          Unknown Source", Shown(4))
        Assert.EndsWith("d3d9.dll  v0, 0, 0, 0", Shown(4))
    End Sub

    <Fact>
    Public Sub CheckboxMenuLoadsOnlyTheSlotsDllAskingBeforeItReplacesOne()
        Put(Configs & "/Slot1", "enbseries.ini")
        File.Copy(Versioned, Configs & "/Slot1/d3d9.dll")
        Put(Configs & "/Slot2", "enbseries.ini")
        Dim manager As Form1 = OpenManager("skyrim")
        ' With no dll in the game folder, the slot's d3d9.dll is copied without a prompt.
        Raise(manager.CheckBox1.ContextMenuStrip, "OnClick")
        Assert.Equal({"d3d9.dll"}, Entries(Game))
        Assert.Equal("d3d9.dll v" & Version.ProductVersion & " LOADED", manager.feedback.Text)

        File.WriteAllText(Game & "/d3d9.dll", "the game's")
        ' Yes lets Slot1's dll replace the game's text file, and OK closes the notice that Slot2
        ' has no dll.
        Answer("Yes", "OK")
        Raise(manager.CheckBox1.ContextMenuStrip, "OnClick")
        Raise(manager.CheckBox2.ContextMenuStrip, "OnClick")
        AssertAllAnswered()
        Assert.StartsWith("There already is a 'd3d9.dll' in ", Shown(0))
        ' A length equal to the executable's shows that the copy replaced the text.
        Assert.Equal(New FileInfo(Versioned).Length, New FileInfo(Game & "/d3d9.dll").Length)
        Assert.Equal("        Slot2 doesn't contain a 'd3dX.dll' file", Shown(1))
        Assert.Equal({"d3d9.dll"}, Entries(Game))
    End Sub
End Class
