Imports ENB_FXAA_SweetFX_Manager

''' <summary>
''' Each test drives the Skyrim start-up check and the prefs editor against a SkyrimPrefs.ini under
''' the test's root, which the base class sets as USERPROFILE.
''' </summary>
Public Class SkyrimPrefsTests
    Inherits ManagerTest

    Private ReadOnly Prefs As String = Root & "/Documents/My Games/Skyrim/SkyrimPrefs.ini"

    ''' <summary>
    ''' Writes a 13-line prefs file. The comment line "; kept" and the [General] section let later
    ''' asserts check that lines the editor does not edit survive, and only bFloatPointRenderTarget
    ''' varies between tests.
    ''' </summary>
    Private Sub WritePrefs(ByVal floatPoint As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Prefs))
        File.WriteAllText(Prefs, "[General]" & vbCrLf & "sLanguage=ENGLISH" & vbCrLf & vbCrLf & "[Display]" & vbCrLf &
            "; kept" & vbCrLf & "bFloatPointRenderTarget=" & floatPoint & vbCrLf & "bTreesReceiveShadows=1" & vbCrLf &
            "bDrawLandShadows=0" & vbCrLf & "bShadowsOnGrass=1" & vbCrLf & "bDrawShadows=0" & vbCrLf &
            "iMultiSample=4" & vbCrLf & "iMaxAnisotropy=16" & vbCrLf & "bFXAAEnabled=0" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Single throws if the key is missing or written twice, so each read also checks that the
    ''' editor did not duplicate a line. For "iMultiSample=4", the Substring starts at index 12 + 1
    ''' = 13 and yields "4".
    ''' </summary>
    Private Function PrefsValue(ByVal key As String) As String
        Return File.ReadAllLines(Prefs).Single(Function(line) line.StartsWith(key & "=")).Substring(key.Length + 1)
    End Function

    <Fact>
    Public Sub SkyrimStartOffersToSetFloatPointRenderTarget()
        WritePrefs("0")
        ' The single Yes answers the float-point prompt, which appears because the file holds 0.
        Answer("Yes")
        OpenManager("skyrim")
        AssertAllAnswered()
        Assert.Contains("Set 'bFloatPointRenderTarget = 1'?", Shown(0))
        Assert.Equal("1", PrefsValue("bFloatPointRenderTarget"))
        ' The stored path uses backslashes, even though the test built it with slashes.
        Assert.Equal(Root & "\Documents\My Games\Skyrim\SkyrimPrefs.ini", Registry.GetValue(Key, "PrefsPathValue", ""))
    End Sub

    <Fact>
    Public Sub SkyrimStartAsksNothingWhenFloatPointRenderTargetIsSet()
        WritePrefs("1")
        ' With the value already at 1 nothing is asked, and any dialog would be closed as
        ' unexpected and fail the test in Dispose.
        OpenManager("skyrim").Close()
        Assert.Empty(Shown)
        Assert.Equal("1", PrefsValue("bFloatPointRenderTarget"))
    End Sub

    ''' <summary>Opens the editor from the manager's button, the file's float-point prompt declined.</summary>
    Private Function OpenEditor() As inichecker
        WritePrefs("0")
        ' No declines the start prompt, so the file keeps 0 and the editor opens on that value.
        Answer("No")
        OpenManager("skyrim").ini_checker_button.PerformClick()
        Return Forms.inichecker
    End Function

    <Fact>
    Public Sub EditorShowsTheValuesOfTheFile()
        Dim editor As inichecker = OpenEditor()
        Assert.True(editor.Visible)
        ' The order follows the listed controls, not the file, so FXAA (the file's last line, 0)
        ' comes before the multisample 4 and anisotropy 16 boxes.
        Assert.Equal({"0", "1", "0", "1", "0", "0", "4", "16"},
                     {editor.bFloatPointRenderTargetValue.Text, editor.treeshadowsvalue.Text, editor.LandShadowsValue.Text,
                      editor.grassshadowsvalue.Text, editor.drawshadowsvalue.Text, editor.FXAAvalue.Text, editor.AACB.Text, editor.AFCB.Text})
        ' A 0 for bFloatPointRenderTarget is expected in red.
        Assert.Equal(Drawing.Color.Red, editor.bFloatPointRenderTargetValue.ForeColor)
    End Sub

    <Fact>
    Public Sub EditorTogglesEachValueAndWritesTheListsKeepingTheOtherLines()
        Dim editor As inichecker = OpenEditor()
        ' Button5 belongs to FXAA and Button6 to bDrawShadows, so the tuples pair each button with
        ' its label and key rather than relying on the numbering.
        Dim toggles = {Tuple.Create(editor.Button1, editor.bFloatPointRenderTargetValue, "bFloatPointRenderTarget"),
                       Tuple.Create(editor.Button2, editor.treeshadowsvalue, "bTreesReceiveShadows"),
                       Tuple.Create(editor.Button3, editor.LandShadowsValue, "bDrawLandShadows"),
                       Tuple.Create(editor.Button4, editor.grassshadowsvalue, "bShadowsOnGrass"),
                       Tuple.Create(editor.Button6, editor.drawshadowsvalue, "bDrawShadows"),
                       Tuple.Create(editor.Button5, editor.FXAAvalue, "bFXAAEnabled")}
        For Each toggle In toggles
            Dim before As String = PrefsValue(toggle.Item3)
            toggle.Item1.PerformClick()
            ' For example, bTreesReceiveShadows starts at 1 and must read 0 both in the file and
            ' on the label after one click.
            Dim flipped As String = If(before = "0", "1", "0")
            Assert.Equal(flipped, PrefsValue(toggle.Item3))
            Assert.Equal(flipped, toggle.Item2.Text)
        Next
        ' The loop already turned bFloatPointRenderTarget from 0 to 1, so a second click must turn
        ' it back to 0.
        toggles(0).Item1.PerformClick()
        Assert.Equal("0", PrefsValue("bFloatPointRenderTarget"))

        ' Only the selection changes here, with no button click, yet the file is expected to be
        ' written at once.
        editor.AACB.SelectedItem = "8"
        editor.AFCB.SelectedItem = "2"
        Assert.Equal("8", PrefsValue("iMultiSample"))
        Assert.Equal("2", PrefsValue("iMaxAnisotropy"))
        Dim lines As String() = File.ReadAllLines(Prefs)
        Assert.Equal({"[General]", "sLanguage=ENGLISH", "", "[Display]", "; kept"}, lines.Take(5).ToArray())
        ' The first five lines are unchanged and the count stays at 13, so edits replace lines in
        ' place rather than append new ones.
        Assert.Equal(13, lines.Length)
    End Sub

    <Fact>
    Public Sub EditorAsksWhereTheIniIsWhenItIsMissingAndTheFolderButtonAsksAgain()
        Dim elsewhere As String = Root & "/SkyrimPrefs.ini"
        ' No file exists under Documents, so the editor cannot find one and has to ask.
        File.WriteAllText(elsewhere, "[Display]" & vbCrLf)
        ' In order: OK closes the not-found message, the path fills the file dialog, and OK
        ' answers the next dialog.
        Answer("OK", elsewhere, "OK")
        OpenManager("skyrim").ini_checker_button.PerformClick()
        AssertAllAnswered()
        Assert.Contains("Unable to locate 'SkyrimPrefs.ini'", Shown(0))
        Assert.Equal(elsewhere, Registry.GetValue(Key, "PrefsPathValue", ""))

        ' Clearing the stored path shows that the folder button alone stores it again.
        Registry.SetValue(Key, "PrefsPathValue", "")
        Answer(elsewhere)
        Forms.inichecker.IniDirButton.PerformClick()
        AssertAllAnswered()
        Assert.Equal(elsewhere, Registry.GetValue(Key, "PrefsPathValue", ""))
    End Sub

    <Theory>
    <InlineData("fallout4")>
    <InlineData("witcher3")>
    Public Sub OtherGamesKeepTheEditorButtonDisabled(ByVal game As String)
        ' Only the Skyrim manager enables the prefs editor button.
        Assert.False(OpenManager(game).ini_checker_button.Enabled)
    End Sub
End Class
