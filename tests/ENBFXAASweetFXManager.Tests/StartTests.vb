Imports ENB_FXAA_SweetFX_Manager

Public Class StartTests
    Inherits ManagerTest

    <Fact>
    Public Sub RememberedFallout4OpensTheManagerWhichMakesItsFoldersAndTheNextStartSkipsSelection()
        ' An empty choice stores the folders without preselecting a game, so selection still
        ' shows.
        StoreFolders("", "installed path FO4", "ConfigsPathValueFO4")
        Dim selection As Form2 = Forms.Form2
        selection.Show()
        selection.remember.Checked = True
        selection.Fallout4Button.PerformClick()

        ' Choosing a game closes and disposes the selection form once the manager is open.
        Assert.True(selection.IsDisposed)
        Assert.True(Forms.Form1.Visible)
        Assert.Equal("fallout4", Registry.GetValue(Key, "AutoSelectGame", ""))
        ' Opening the manager creates all 25 slot folders, three extra folders and files.txt.
        For i As Integer = 1 To 25
            Assert.True(Directory.Exists(Configs & "/Slot" & i))
        Next
        For Each folder As String In {"Slot Names", "Saved d3d9.dll's", "Saved d3d11.dll's"}
            Assert.True(Directory.Exists(Configs & "/" & folder))
        Next
        Assert.Contains("SweetFX_settings.txt", File.ReadAllLines(Configs & "/files.txt"))

        Forms.Form1.Close()
        ' My.Forms hands back a new Form2 because the old one is disposed. The stored
        ' AutoSelectGame makes it skip selection at once.
        Dim nextStart As Form2 = Forms.Form2
        nextStart.Show()
        Assert.True(nextStart.IsDisposed)
        Assert.True(Forms.Form1.Visible)
        Assert.Equal("Fallout4 directory:", Forms.Form1.Label1.Text)
    End Sub

    <Fact>
    Public Sub FirstStartAsksForTheGameFolderThenTheConfigsFolderAndStoresBoth()
        Forms.Form2.Show()
        ' In order: OK to the prompt, the game folder, OK to the next message, then the configs
        ' folder.
        Answer("OK", Game, "OK", Configs)
        Forms.Form2.Fallout4Button.PerformClick()

        AssertAllAnswered()
        Assert.Contains("Please select your 'Fallout 4' install directory", Shown(0))
        Assert.Equal(Game & "\", Registry.GetValue(Key, "installed path FO4", Nothing))
        Assert.Equal(Configs & "\", Registry.GetValue(Key, "ConfigsPathValueFO4", Nothing))
        Assert.Equal(Game & "\", Forms.Form1.GameDir.Text)
        Assert.True(Directory.Exists(Configs & "/Slot25"))
        ' Without remember checked, AutoSelectGame is stored as an empty string.
        Assert.Equal("", Registry.GetValue(Key, "AutoSelectGame", Nothing))
    End Sub
End Class
