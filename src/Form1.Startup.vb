Imports System.IO
Imports System.Environment
Imports ENB_FXAA_SweetFX_Manager.inichecker
Imports Microsoft.Win32

Partial Public Class Form1
    ''' <summary>
    ''' Each game block below fills GameDir, then ConfigsPath, then creates the config folders. The
    ''' slot names are read afterwards from ConfigsPath. If gamemode matches none of the three
    ''' values, ConfigsPath is still Nothing at that point, so the slot file paths become relative
    ''' to the current directory.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AllowDrop = True
        'toolchain - set to 1 on first load regardless of game
        ConfigSet = 1

        'skyrim related
        If gamemode = "skyrim" Then
            Label1.Text = "Skyrim directory:"
            ButtonLoadGame.Image = My.Resources.Resources.Skyrim_Icon4
            ' Lookup order when the install key is missing: the path already saved under the user
            ' key, then the default library folder if TESV.exe is there, then asking the user. A
            ' saved user path always wins over the default folder.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\skyrim", "installed path", Nothing) Is Nothing Then 'checks if the skyrim registry key is present in registry or not
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", Nothing) Is Nothing Then
                    'used to populate the 'Skyrim Directory' textbox with the path to Skyrim from the ENB Manager section in registry on start up of the manager
                    If Dir("C:\Program Files (x86)\Steam\steamapps\common\skyrim\TESV.exe", FileAttribute.Normal) <> "" Then
                        GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\skyrim\"
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", "C:\Program Files (x86)\Steam\steamapps\common\skyrim\") 'saves the path
                        ' The value just written is read back so the textbox shows what the
                        ' registry holds. The empty check below falls back to the literal path.
                        GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", "")
                        GameDir.Text = GamePathUser
                        If GameDir.Text = "" Then
                            GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\skyrim\"
                        End If
                    Else
                        MsgBox("Please select your 'Skyrim' install directory")
                        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' Saved paths end with a backslash so file names can be appended
                            ' directly. For example, ConfigsPath "D:\Presets\" & "Slot
                            ' Names\slot1name.txt" gives "D:\Presets\Slot Names\slot1name.txt".
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", FolderBrowserDialog1.SelectedPath + "\")
                            GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", "")
                            GameDir.Text = GamePathUser
                            If GameDir.Text = "" Then
                                GameDir.Text = FolderBrowserDialog1.SelectedPath & "\"
                            End If
                        End If
                    End If
                Else
                    GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", "")
                    GameDir.Text = GamePathUser
                End If
                RegPathKey.Close()
            Else
                '  Else section for load directory section
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", Nothing) Is Nothing Then
                    'used to populate the 'Skyrim Directory' textbox with the path to Skyrim from the registry on start up of the manager
                    GamePath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\skyrim", "installed path", "")
                    ' The install key value has no trailing backslash, so one is added before the
                    ' exe name and before showing or saving the path.
                    If Dir(GamePath & "\TESV.exe", FileAttribute.Normal) <> "" Then
                        GameDir.Text = GamePath & "\"
                        ' The path is saved only when the user key has no value yet, so later
                        ' starts take the user-key branch and skip this lookup.
                        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", Nothing) Is Nothing Then
                            MsgBox("            TESV.exe found!")
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", GamePath & "\") 'saves the path
                        End If
                    Else
                        ' Nothing is saved when the exe is missing, so the next start runs this
                        ' lookup again.
                        MessageBox.Show("       TESV.exe not found", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                    RegPathKey.Close()
                Else
                    GamePath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path", "")
                    GameDir.Text = GamePath
                End If
            End If
            '  End if of existing registry path

            '  Create New Path Per app for configurations (saved in registry)
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", Nothing) Is Nothing Then
                MsgBox("Please select where you want this application to save your 'Skyrim' configurations" & vbNewLine & vbNewLine & "It's recommended you create a new folder for this")
                ' This opens the dialog in the game install folder. If the install key is missing,
                ' the value is empty.
                FolderBrowserDialog1.SelectedPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\skyrim", "installed path", "") 'used to open folder browse dialog in skyrim folder

                ' If the user cancels, ConfigsPathValue stays unset and ConfigsPath stays Nothing.
                ' The prompt then comes back on the next start, and the slot files below are
                ' looked up without a base folder.
                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", FolderBrowserDialog1.SelectedPath + "\")
                    ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
                    ConfigDir.Text = ConfigsPath
                    RegPathKey.Close()
                End If
                '  End if of existing registry path
            Else
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
                ' If the saved configurations folder no longer exists, the user is asked for a new
                ' one instead of reusing the stale path.
                If Dir(ConfigsPath, FileAttribute.Directory) <> "" Then
                    ConfigDir.Text = ConfigsPath
                Else
                    ' If this dialog is cancelled, ConfigDir stays empty and ConfigsPath keeps the
                    ' old path that was not found, so the slot lookups below use that path.
                    MsgBox("Unable to locate previous Configurations directory" & vbNewLine & "Please select where you want this application to save your 'Skyrim' configurations")
                    If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", FolderBrowserDialog1.SelectedPath + "\")
                        ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
                        ConfigDir.Text = ConfigsPath
                    End If
                End If
                RegPathKey.Close()
            End If
            '  End of Load Directory section

            'End if of Create New Path Per app for configurations

            createconfigfolders()


            ' Both branches write the same value, so PrefsPathValue is reset to the profile's
            ' default SkyrimPrefs.ini on every Skyrim start and any other stored value is
            ' overwritten.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", Environ("USERPROFILE") & "\Documents\My Games\Skyrim\SkyrimPrefs.ini")
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", Environ("USERPROFILE") & "\Documents\My Games\Skyrim\SkyrimPrefs.ini")
            End If
            Dim MyIni2 As New IniFile(Environ("USERPROFILE") & "\Documents\My Games\Skyrim\SkyrimPrefs.ini")
            ' The prompt appears only when the value is exactly "0". Any other value, including
            ' "1", leaves the file alone.
            If MyIni2.GetString("Display", "bFloatPointRenderTarget", "") = "0" Then
                Response = MsgBox("'bFloatPointRenderTarget = 0' in your 'SkyrimPrefs.ini'. For ENB to work correctly, it is recommended that this value is set to '1'." & vbNewLine & vbNewLine & "Set 'bFloatPointRenderTarget = 1'?", vbYesNo)
                If Response = vbYes Then
                    MyIni2.WriteString("Display", "bFloatPointRenderTarget", "1")
                End If
            End If
        End If
        'end of skyrim related

        'fallout related
        If gamemode = "fallout4" Then
            ' Fallout 4 and The Witcher 3 use d3d11.dll rather than d3d9.dll, so the button and
            ' checkbox labels are renamed. The control names still say d3d9.
            DLLButton.Text = "d3d11.dll's" 'due to a change in the name of the file for fallout4
            CheckBoxd3d9.Text = "Keep d3d11.dll?" 'due to a change in the name of the file for fallout4
            Label1.Text = "Fallout4 directory:"
            ButtonLoadGame.Image = My.Resources.Resources.FO4_ICON
            RemoveButton.Image = My.Resources.Resources.REMOVE_FO4
            ' Fallout 4 follows the same lookup order as Skyrim, but uses separate value names
            ' ("installed path FO4", "ConfigsPathValueFO4"), so each game keeps its own saved
            ' folders.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\Fallout4", "installed path", Nothing) Is Nothing Then 'checks if the fallout 4 registry key is present in registry or not
                'used to populate the 'Fallout 4 Directory' textbox with the path to Fallout 4 on start up of the manager
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", Nothing) Is Nothing Then
                    If Dir("C:\Program Files (x86)\Steam\steamapps\common\Fallout 4\Fallout4.exe", FileAttribute.Normal) <> "" Then
                        GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\Fallout 4\"
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", "C:\Program Files (x86)\Steam\steamapps\common\Fallout 4\") 'saves the path
                        GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", "")
                        GameDir.Text = GamePathUser
                        If GameDir.Text = "" Then
                            GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\Fallout 4\"
                        End If
                    Else
                        MsgBox("Please select your 'Fallout 4' install directory")
                        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", FolderBrowserDialog1.SelectedPath + "\")
                            GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", "")
                            GameDir.Text = GamePathUser
                            If GameDir.Text = "" Then
                                GameDir.Text = FolderBrowserDialog1.SelectedPath & "\"
                            End If
                        End If
                    End If
                Else
                    GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", "")
                    GameDir.Text = GamePathUser
                End If
                RegPathKey.Close()
            Else
                'used to populate the 'Fallout 4 Directory' textbox with the path to Fallout 4 from the registry on start up of the manager
                GamePath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\Fallout4", "installed path", "")
                If Dir(GamePath & "\Fallout4.exe", FileAttribute.Normal) <> "" Then
                    GameDir.Text = GamePath & "\"
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", Nothing) Is Nothing Then
                        MsgBox("         Fallout4.exe found!")
                        ' Saved with the trailing backslash that GameDir.Text gets above, as in the
                        ' Skyrim branch.
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path FO4", GamePath & "\") 'saves the path
                    End If
                Else
                    MessageBox.Show("        Fallout4.exe not found", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                RegPathKey.Close()
            End If

            'End if of existing registry path

            '  Create New Path Per app for configurations (saved in registry)

            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", Nothing) Is Nothing Then

                MsgBox("Please select where you want this application to save your 'Fallout 4' configurations" & vbNewLine & vbNewLine & "It's recommended you create a new folder for this")
                FolderBrowserDialog1.SelectedPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\bethesda softworks\Fallout4", "installed path", "") 'used to open folder browse dialog in fallout 4 folder

                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", FolderBrowserDialog1.SelectedPath + "\")
                    ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
                    ConfigDir.Text = ConfigsPath
                    RegPathKey.Close()
                End If
                'End if of existing registry path
            Else
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
                If Dir(ConfigsPath, FileAttribute.Directory) <> "" Then
                    ConfigDir.Text = ConfigsPath
                Else
                    MsgBox("Unable to locate previous Configurations directory" & vbNewLine & "Please select where you want this application to save your 'Fallout 4' configurations")
                    If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", FolderBrowserDialog1.SelectedPath + "\")
                        ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
                        ConfigDir.Text = ConfigsPath
                    End If
                End If
                RegPathKey.Close()
            End If
            '  End of Load Directory section

            'End if of Create New Path Per app for configurations

            createconfigfolders()

            ' The ini check applies only to SkyrimPrefs.ini, so it is disabled for this game.
            ini_checker_button.Enabled = False
            RemoveButton.Size = New System.Drawing.Size(298, 50)
        End If
        'fallout related

        'witcher3 related
        If gamemode = "witcher3" Then
            DLLButton.Text = "d3d11.dll's"
            CheckBoxd3d9.Text = "Keep d3d11.dll?"
            Label1.Text = "The Witcher 3 directory:"
            ButtonLoadGame.Image = My.Resources.Resources.W3_ICON
            RemoveButton.Image = My.Resources.Resources.REMOVE_W3

            ' The Witcher 3 lookup uses the WORKINGDIR value of this games key, not an "installed
            ' path" value.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\GOG.com\Games\1207664643", "WORKINGDIR", Nothing) Is Nothing Then 'checks if the witcher 3 registry key is present in registry or not
                'used to populate the 'The Witcher 3 Directory' textbox on start up of the manager
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", Nothing) Is Nothing Then
                    ' The default folder includes bin\x64 because the exe lives there, so GameDir
                    ' points at the exe's folder, not the game root.
                    If Dir("C:\Program Files (x86)\Steam\steamapps\common\The Witcher 3 Wild Hunt\bin\x64\witcher3.exe", FileAttribute.Normal) <> "" Then
                        GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\The Witcher 3 Wild Hunt\bin\x64\"
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", GameDir.Text) 'saves the path
                        GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", "")
                        GameDir.Text = GamePathUser
                        If GameDir.Text = "" Then
                            GameDir.Text = "C:\Program Files (x86)\Steam\steamapps\common\The Witcher 3 Wild Hunt\bin\x64\"
                        End If
                    Else
                        MsgBox("Please select your 'The Witcher 3' install directory")
                        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", FolderBrowserDialog1.SelectedPath + "\")
                            GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", "")
                            GameDir.Text = GamePathUser
                            If GameDir.Text = "" Then
                                GameDir.Text = FolderBrowserDialog1.SelectedPath & "\"
                            End If
                        End If
                    End If
                Else
                    GamePathUser = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", "")
                    GameDir.Text = GamePathUser
                End If
                RegPathKey.Close()
            Else
                'used to populate the 'The Witcher 3 Directory' textbox with the path from the registry on start up of the manager
                GamePath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\GOG.com\Games\1207664643", "WORKINGDIR", "")
                If Dir(GamePath & "\witcher3.exe", FileAttribute.Normal) <> "" Then
                    ' WORKINGDIR has no trailing backslash, so one is added before showing or
                    ' saving the path, as in the Skyrim branch.
                    GameDir.Text = GamePath & "\"
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", Nothing) Is Nothing Then
                        MsgBox("          Witcher3.exe found!")
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path W3", GamePath & "\") 'saves the path
                    End If
                Else
                    MessageBox.Show("        Witcher3.exe not found", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                RegPathKey.Close()
            End If

            'End if of existing registry path

            '  Create New Path Per app for configurations (saved in registry)

            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", Nothing) Is Nothing Then

                MsgBox("Please select where you want this application to save your 'The Witcher 3' configurations" & vbNewLine & vbNewLine & "It's recommended you create a new folder for this")
                ' The dialog starts in the PATH value of the same key, which can differ from the
                ' WORKINGDIR value used above.
                FolderBrowserDialog1.SelectedPath = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\GOG.com\Games\1207664643", "PATH", "") 'used to open folder browse dialog in the witcher 3 folder

                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", FolderBrowserDialog1.SelectedPath + "\")
                    ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
                    ConfigDir.Text = ConfigsPath
                    RegPathKey.Close()
                End If
                'End if of existing registry path
            Else
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
                If Dir(ConfigsPath, FileAttribute.Directory) <> "" Then
                    ConfigDir.Text = ConfigsPath
                Else
                    MsgBox("Unable to locate previous Configurations directory" & vbNewLine & "Please select where you want this application to save your 'The Witcher 3' configurations")
                    If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", FolderBrowserDialog1.SelectedPath + "\")
                        ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
                        ConfigDir.Text = ConfigsPath
                    End If
                End If
                RegPathKey.Close()
            End If
            '  End of Load Directory section

            'End if of Create New Path Per app for configurations

            createconfigfolders()

            ini_checker_button.Enabled = False
            RemoveButton.Size = New System.Drawing.Size(298, 50)
        End If
        'witcher3 related

        If Dir(ConfigsPath & "Slot Names\slot1name.txt", FileAttribute.Normal) <> "" Then 'checks for file
            Dim MyFile1 As StreamReader
            MyFile1 = File.OpenText(ConfigsPath & "Slot Names\slot1name.txt")
            Slot1TB.Text = MyFile1.ReadToEnd 'reads to end of text file
            MyFile1.Close()
        End If
        If Dir(ConfigsPath & "Slot Names\slot2name.txt", FileAttribute.Normal) <> "" Then 'checks for file
            Dim MyFile2 As StreamReader
            MyFile2 = File.OpenText(ConfigsPath & "Slot Names\slot2name.txt")
            Slot2TB.Text = MyFile2.ReadToEnd
            MyFile2.Close()
        End If
        If Dir(ConfigsPath & "Slot Names\slot3name.txt", FileAttribute.Normal) <> "" Then 'checks for file
            Dim MyFile3 As StreamReader
            MyFile3 = File.OpenText(ConfigsPath & "Slot Names\slot3name.txt")
            Slot3TB.Text = MyFile3.ReadToEnd
            MyFile3.Close()
        End If
        If Dir(ConfigsPath & "Slot Names\slot4name.txt", FileAttribute.Normal) <> "" Then 'checks for file
            Dim MyFile4 As StreamReader
            MyFile4 = File.OpenText(ConfigsPath & "Slot Names\slot4name.txt")
            Slot4TB.Text = MyFile4.ReadToEnd
            MyFile4.Close()
        End If
        If Dir(ConfigsPath & "Slot Names\slot5name.txt", FileAttribute.Normal) <> "" Then 'checks for file
            Dim MyFile5 As StreamReader
            MyFile5 = File.OpenText(ConfigsPath & "Slot Names\slot5name.txt")
            Slot5TB.Text = MyFile5.ReadToEnd
            MyFile5.Close()
        End If


        ' These run last, after GameDir, ConfigDir and the slot names have been filled.
        checkcheckbox()
        ConfigChecker()
    End Sub

    ''' <summary>
    ''' Any mode other than skyrim and fallout4, including witcher3, opens the Skyrim page.
    ''' </summary>
    Private Sub endorseimage_Click(sender As System.Object, e As System.EventArgs) Handles endorseimage.Click
        If gamemode = "skyrim" Then
            Process.Start("http://www.nexusmods.com/skyrim/mods/7804/?")
        ElseIf gamemode = "fallout4" Then
            Process.Start("http://www.nexusmods.com/fallout4/mods/9838/?")
        Else
            Process.Start("http://www.nexusmods.com/skyrim/mods/7804/?")
        End If
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://www.nexusmods.com/skyrim/mods/7804")
    End Sub
    ''' <summary>
    ''' Double-clicking opens the shown folder in Explorer, quoted and without a last backslash,
    ''' which would escape the closing quote.
    ''' </summary>
    Private Sub GameDir_click(sender As System.Object, e As System.EventArgs) Handles GameDir.DoubleClick
        Process.Start("explorer.exe", """" & GameDir.Text.TrimEnd("\"c) & """")
    End Sub
    Private Sub ConfigDir_click(sender As Object, e As EventArgs) Handles ConfigDir.DoubleClick
        Process.Start("explorer.exe", """" & ConfigDir.Text.TrimEnd("\"c) & """")
    End Sub
End Class
