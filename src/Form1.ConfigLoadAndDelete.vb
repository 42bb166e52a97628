' Loads a saved config slot into the game folder, deletes slots, maps slot checkboxes and labels
' to slot folders, copies a single d3d9.dll or d3d11.dll from a slot, and restores saved slot
' names. The methods share form-level state: ConfigsPath, slotnumber, slottext, ConfigSet,
' gamemode, GameDir.Text and the Response field used for every Yes/No prompt. A slot must be
' chosen first, through a checkbox click or a NamingSet call, because loadset, deleteset and
' cbcontextmenu all act on whatever slotnumber holds at the time. Loading records the slot as the
' gamemode's Active Config under HKEY_CURRENT_USER, and deleting clears that value only when it
' names the deleted slot.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Security
Imports Microsoft.Win32

Partial Public Class Form1
    ''' <summary>
    ''' Copies the selected slot into the game folder after the user confirms. If the slot holds a
    ''' ReShade folder, the user can choose to copy only that folder. Otherwise every name listed in
    ''' files.txt is copied, and the CheckBoxd3d9 rule decides whether d3d9.dll, d3d11.dll and
    ''' enbhost.exe already in the game are kept. Any load that goes ahead records the slot as
    ''' active and refreshes the checkboxes.
    ''' </summary>
    Sub loadset()
        Dim gamedir1 As String = GameDir.Text
        RefreshDetection.Enabled = False
        Dim nextfile As String
        ' A slot counts as loadable when the wildcard Dir finds a file in it or the second Dir
        ' finds the slot path as a directory. nextfile is still unassigned here, so that path ends
        ' in a bare backslash. When neither test finds anything, only the empty message is shown
        ' and nothing is copied or recorded.
        If Dir(ConfigsPath & slotnumber & "\*.*") <> "" Or Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
            ' Any answer other than Yes skips all copying and the registry write, so control goes
            ' straight to the timer at the end.
            Response = MsgBox("Loading the config will replace any currently installed configurations." & ControlChars.NewLine & ControlChars.NewLine & "Are you sure you want to load Config '" & slottext & "'?", MsgBoxStyle.YesNo)
            If Response = vbYes Then
                If Dir(ConfigsPath & slotnumber & "\ReShade", vbDirectory) <> "" Then
                    ' This question is asked only when the slot has its own ReShade folder. Yes
                    ' copies just that folder and never reads files.txt. No runs the full list
                    ' copy below.
                    Response = MsgBox("        Load ONLY the 'ReShade' folder?", MsgBoxStyle.YesNo)
                    If Response = vbYes Then
                        ' The old folder, if any, goes to the recycle bin before the slot's
                        ' ReShade folder is copied in with overwrite on.
                        If Dir(gamedir1 & "\ReShade", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(gamedir1 & "\ReShade", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\ReShade", GameDir.Text & "\ReShade", True)
                        feedback.Text = "CONFIG '" & slottext & "' LOADED"
                    Else
                        ' This runs before files.txt is read, whichever load path is taken.
                        remover_fileslist()
                        Dim filepath2 As String
                        ' files.txt sits directly under ConfigsPath, not inside the slot. Each
                        ' line is one name, used relative to both the slot folder and the game
                        ' folder. If the list is missing, nothing is copied, but the slot is still
                        ' reported as loaded and recorded as active.
                        filepath2 = ConfigsPath & "files.txt"
                        If (File.Exists(filepath2)) Then
                            Dim readFiles As IO.StreamReader
                            readFiles = New IO.StreamReader(filepath2)
                            ' Worked case: files.txt lists "d3d9.dll" and "enbseries.ini", the box
                            ' is ticked and the game folder already has d3d9.dll. The d3d9.dll
                            ' line hits the empty keep branch and is skipped, while enbseries.ini
                            ' falls to the final Else and is copied from the slot.
                            Do While readFiles.Peek() <> -1
                                nextfile = readFiles.ReadLine()
                                If nextfile = "d3d11.dll" Then
                                    If CheckBoxd3d9.Checked = True Then
                                        ' The empty Then block is the keep case. With the box
                                        ' ticked, a d3d11.dll already in the game folder is left
                                        ' alone and the slot's copy is ignored. Only when the game
                                        ' has none is it copied, first as a file or, failing that,
                                        ' as a folder of that name.
                                        If File.Exists(GameDir.Text & "\" & nextfile) Then

                                        ElseIf File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                            File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                        Else
                                            If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                                My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                            End If
                                        End If
                                    Else
                                        ' With the box clear, the slot's entry is copied whatever
                                        ' the game folder holds. File.Copy is called without
                                        ' overwrite, so it expects no file of that name at the
                                        ' target and throws if one is there.
                                        If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                            File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                        Else
                                            If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                                My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                            End If
                                        End If
                                    End If

                                ElseIf nextfile = "d3d9.dll" Or nextfile = "enbhost.exe" Then

                                    If CheckBoxd3d9.Checked = True Then
                                        ' Same rule as for d3d11.dll. A ticked box keeps an
                                        ' existing d3d9.dll, and the enbhost.exe it needs, in the
                                        ' game folder.
                                        If File.Exists(GameDir.Text & "\" & nextfile) Then

                                        ElseIf File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                            File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                        Else
                                            If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                                My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                            End If
                                        End If
                                    Else
                                        If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                            File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                        Else
                                            If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                                My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Names other than the three DLL-related ones are always
                                    ' copied. A plain file is tried first, then a folder of that
                                    ' name with overwrite on. A name that is neither in the slot
                                    ' is skipped without any message.
                                    If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                        File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                    Else
                                        If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                            My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                        End If
                                    End If
                                End If

                            Loop
                            ' The reader is closed only after every line has been read.
                            readFiles.Close()
                        End If
                        feedback.Text = "CONFIG '" & slottext & "' LOADED"

                    End If
                Else
                    ' Reached when the slot has no ReShade folder. The same files.txt copy as the
                    ' No branch above runs without a second question, under the same keep and copy
                    ' rules for each listed name.
                    remover_fileslist()
                    Dim filepath2 As String
                    filepath2 = ConfigsPath & "files.txt"
                    If (File.Exists(filepath2)) Then
                        Dim readFiles As IO.StreamReader
                        readFiles = New IO.StreamReader(filepath2)
                        Do While readFiles.Peek() <> -1
                            nextfile = readFiles.ReadLine()

                            If nextfile = "d3d11.dll" Then
                                If CheckBoxd3d9.Checked = True Then
                                    ' As above, a ticked box with d3d11.dll already in the game
                                    ' folder leaves that file in place.
                                    If File.Exists(GameDir.Text & "\" & nextfile) Then
                                    ElseIf File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                        File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                    Else
                                        If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                            My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                        End If
                                    End If
                                Else
                                    If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                        File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                    Else
                                        If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                            My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                        End If
                                    End If
                                End If

                            ElseIf nextfile = "d3d9.dll" Or nextfile = "enbhost.exe" Then

                                If CheckBoxd3d9.Checked = True Then
                                    ' A ticked box keeps d3d9.dll or enbhost.exe when the game
                                    ' folder already has it.
                                    If File.Exists(GameDir.Text & "\" & nextfile) Then
                                    ElseIf File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                        File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                    Else
                                        If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                            My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                        End If
                                    End If
                                Else
                                    If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                        File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                    Else
                                        If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                            My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                        End If
                                    End If
                                End If
                            Else
                                ' Every other listed name is copied as a file if the slot has one,
                                ' else as a folder.
                                If File.Exists(ConfigsPath & slotnumber & "\" & nextfile) Then
                                    File.Copy(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile)
                                Else
                                    If Dir(ConfigsPath & slotnumber & "\" & nextfile, vbDirectory) <> "" Then
                                        My.Computer.FileSystem.CopyDirectory(ConfigsPath & slotnumber & "\" & nextfile, GameDir.Text & "\" & nextfile, True)
                                    End If
                                End If
                            End If

                        Loop
                        readFiles.Close()
                    End If
                    feedback.Text = "CONFIG '" & slottext & "' LOADED"
                End If
                ' The slot name is stored as the Active Config string under the gamemode's own
                ' key. A gamemode matching none of the three values records nothing, even though
                ' the files were already copied.
                If gamemode = "skyrim" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", slotnumber)
                End If
                If gamemode = "fallout4" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", slotnumber)
                End If
                If gamemode = "witcher3" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", slotnumber)
                End If
                ' The checkboxes are refreshed only after a confirmed load. A declined or empty
                ' slot skips this step.
                checkcheckbox()

            End If
        Else
            MsgBox("      Config '" & slottext & "' is empty")
        End If
        ' CheckerTimer is switched on at every exit, whether the load was declined, empty or done.
        ' RefreshDetection, switched off at the start, is not switched back on here.
        CheckerTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then deletes the selected slot. The two tests differ only in what
    ''' they probe: the slot directory first, then any file inside it. The empty message appears
    ''' only when both find nothing. checkcheckbox runs whatever the user answered.
    ''' </summary>
    Sub deleteset()
        If Dir(ConfigsPath & slotnumber & "\", vbDirectory) <> "" Then

            Response = MsgBox("Are you sure you want to delete Config " & slottext & "?", MsgBoxStyle.YesNo)
            If Response = vbYes Then
                ' The timer and the DELETED message are set before deleteconfig runs.
                CheckerTimer.Enabled = True
                feedback.Text = "CONFIG " & slottext & " DELETED"
                deleteconfig()
            End If
        ElseIf Dir(ConfigsPath & slotnumber & "\*.*", vbNormal) <> "" Then
            Response = MsgBox("Are you sure you want to delete Config " & slottext & "?", MsgBoxStyle.YesNo)
            If Response = vbYes Then
                CheckerTimer.Enabled = True
                feedback.Text = "CONFIG " & slottext & " DELETED"
                deleteconfig()
            End If
        Else
            MsgBox("      Config " & slottext & " is empty")
        End If
        checkcheckbox()
    End Sub
    ''' <summary>
    ''' Sends the slot folder to the recycle bin and shows only error dialogs. It then clears the
    ''' gamemode's Active Config value, but only when that value names this slot, so a different
    ''' active slot stays recorded. Last, it recreates the slot folder empty.
    ''' </summary>
    Sub deleteconfig()
        If (Dir(ConfigsPath & slotnumber, vbDirectory) <> "") Then
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & slotnumber, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        End If
        If gamemode = "skyrim" Then
            ' GetValue returns the "" default when the value name is absent, so an unrecorded slot
            ' never matches.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = slotnumber Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            End If
        End If
        If gamemode = "fallout4" Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = slotnumber Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            End If
        End If
        If gamemode = "witcher3" Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = slotnumber Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
            End If
        End If
        ' The slot path is recreated as an empty folder, so later Dir and Explorer calls on this
        ' slot still find a directory. CreateDirectory does nothing if the folder is already
        ' there.
        My.Computer.FileSystem.CreateDirectory(ConfigsPath & slotnumber)
    End Sub

    Private Sub ini_checker_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ini_checker_button.Click
        ' Shows the inichecker form through its default instance.
        inichecker.Show()
    End Sub

    ''' <summary>
    ''' The first box of each set of five maps to slot 1 + 5 × (ConfigSet − 1). For example,
    ''' ConfigSet 3 gives 1 + 10 = Slot11. A ConfigSet outside 1 to 5 leaves slotnumber unchanged.
    ''' </summary>
    Private Sub CheckBox1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If ConfigSet = 1 Then
            slotnumber = "Slot1"
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot6"
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot11"
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot16"
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot21"
        End If
        ' GetProductVersion runs after the slot choice. It also runs when no ConfigSet matched,
        ' and then it sees the previous slotnumber.
        GetProductVersion()

    End Sub

    ''' <summary>
    ''' Second box: slot 2 + 5 × (ConfigSet − 1). For example, ConfigSet 5 gives 2 + 20 = Slot22.
    ''' </summary>
    Private Sub CheckBox2_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If ConfigSet = 1 Then
            slotnumber = "Slot2"
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot7"
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot12"
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot17"
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot22"
        End If
        GetProductVersion()
    End Sub

    ''' <summary>
    ''' Third box: slot 3 + 5 × (ConfigSet − 1). For example, ConfigSet 2 gives Slot8.
    ''' </summary>
    Private Sub CheckBox3_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If ConfigSet = 1 Then
            slotnumber = "Slot3"
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot8"
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot13"
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot18"
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot23"
        End If
        GetProductVersion()
    End Sub

    ''' <summary>
    ''' Fourth box: slot 4 + 5 × (ConfigSet − 1). For example, ConfigSet 4 gives 4 + 15 = Slot19.
    ''' </summary>
    Private Sub CheckBox4_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        If ConfigSet = 1 Then
            slotnumber = "Slot4"
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot9"
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot14"
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot19"
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot24"
        End If
        GetProductVersion()
    End Sub

    ''' <summary>
    ''' Fifth box: slot 5 + 5 × (ConfigSet − 1). With ConfigSet 5 it reaches Slot25, the last of the
    ''' 25 slots.
    ''' </summary>
    Private Sub CheckBox5_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        If ConfigSet = 1 Then
            slotnumber = "Slot5"
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot10"
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot15"
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot20"
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot25"
        End If
        GetProductVersion()
    End Sub

    ''' <summary>
    ''' Opens Explorer on the first slot of the current set. Label2 to Label6 pair with the five
    ''' boxes in order. slotnumber is not changed, so opening a folder does not select that slot.
    ''' The path is wrapped in double quotes so Explorer receives it as one argument.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If ConfigSet = 1 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot1""")
        End If
        If ConfigSet = 2 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot6""")
        End If
        If ConfigSet = 3 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot11""")
        End If
        If ConfigSet = 4 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot16""")
        End If
        If ConfigSet = 5 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot21""")
        End If
    End Sub

    ''' <summary>
    ''' Second slot of the set. For example, ConfigSet 3 opens Slot12.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        If ConfigSet = 1 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot2""")
        End If
        If ConfigSet = 2 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot7""")
        End If
        If ConfigSet = 3 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot12""")
        End If
        If ConfigSet = 4 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot17""")
        End If
        If ConfigSet = 5 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot22""")
        End If
    End Sub

    ''' <summary>
    ''' Third slot of the set. For example, ConfigSet 4 opens Slot18.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If ConfigSet = 1 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot3""")
        End If
        If ConfigSet = 2 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot8""")
        End If
        If ConfigSet = 3 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot13""")
        End If
        If ConfigSet = 4 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot18""")
        End If
        If ConfigSet = 5 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot23""")
        End If
    End Sub

    ''' <summary>
    ''' Fourth slot of the set. For example, ConfigSet 2 opens Slot9.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        If ConfigSet = 1 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot4""")
        End If
        If ConfigSet = 2 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot9""")
        End If
        If ConfigSet = 3 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot14""")
        End If
        If ConfigSet = 4 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot19""")
        End If
        If ConfigSet = 5 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot24""")
        End If
    End Sub
    ''' <summary>
    ''' Fifth slot of the set. For example, ConfigSet 1 opens Slot5.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        If ConfigSet = 1 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot5""")
        End If
        If ConfigSet = 2 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot10""")
        End If
        If ConfigSet = 3 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot15""")
        End If
        If ConfigSet = 4 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot20""")
        End If
        If ConfigSet = 5 Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Slot25""")
        End If
    End Sub

    Private Sub DLLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DLLButton.Click
        ' Witcher 3 and Fallout 4 share the d3d11 folder. Any other gamemode, including an unset
        ' one, opens the d3d9 folder. The folder name holds a space and a quote, so it is passed
        ' in double quotes as one argument, as the ini editor passes its path.
        If gamemode = "witcher3" Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Saved d3d11.dll's""")

        ElseIf gamemode = "fallout4" Then
            Process.Start("explorer.exe", """" & ConfigsPath & "Saved d3d11.dll's""")
        Else
            Process.Start("explorer.exe", """" & ConfigsPath & "Saved d3d9.dll's""")

        End If

    End Sub

    ''' <summary>
    ''' Copies one renderer DLL from the selected slot into the game folder. d3d9.dll is tried
    ''' first, and d3d11.dll is used only when the slot has no d3d9.dll. A file already in the game
    ''' is replaced only after the user says Yes. The LOADED message and the timer are set even when
    ''' the user says No.
    ''' </summary>
    Sub cbcontextmenu()
        If Dir(ConfigsPath & slotnumber & "\d3d9.dll", vbNormal) <> "" Then
            ' The version is read from the slot's copy before anything is copied, so the message
            ' reports the slot's DLL rather than the one the game had.
            Dim FileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(ConfigsPath & slotnumber & "\d3d9.dll")
            If Dir(GameDir.Text & "\d3d9.dll", vbNormal) <> "" Then
                Response = MsgBox("There already is a 'd3d9.dll' in '" & GameDir.Text & "'. Replace it with this one?", MsgBoxStyle.YesNo)
                If Response = vbYes Then
                    If File.Exists(ConfigsPath & slotnumber & "\d3d9.dll") Then
                        ' Kill comes before File.Copy because the copy is made without overwrite
                        ' and would throw if the old file were still there.
                        Kill(GameDir.Text & "\d3d9.dll")
                        File.Copy(ConfigsPath & slotnumber & "\d3d9.dll", GameDir.Text & "\d3d9.dll")
                    End If
                End If
            Else
                If File.Exists(ConfigsPath & slotnumber & "\d3d9.dll") Then
                    File.Copy(ConfigsPath & slotnumber & "\d3d9.dll", GameDir.Text & "\d3d9.dll")
                End If
            End If
            ' A DLL with no version resource yields Nothing. VB's = treats Nothing as equal to "",
            ' so the message without a version number is shown.
            If FileVersion.ProductVersion = "" Then
                feedback.Text = "d3d9.dll LOADED"
            Else
                feedback.Text = "d3d9.dll v" & FileVersion.ProductVersion & " LOADED"
            End If
            CheckerTimer.Enabled = True
        ElseIf Dir(ConfigsPath & slotnumber & "\d3d11.dll", vbNormal) <> "" Then
            Dim FileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(ConfigsPath & slotnumber & "\d3d11.dll")
            If Dir(GameDir.Text & "\d3d11.dll", vbNormal) <> "" Then
                Response = MsgBox("There already is a 'd3d11.dll' in '" & GameDir.Text & "'. Replace it with this one?", MsgBoxStyle.YesNo)
                If Response = vbYes Then
                    If File.Exists(ConfigsPath & slotnumber & "\d3d11.dll") Then
                        Kill(GameDir.Text & "\d3d11.dll")
                        File.Copy(ConfigsPath & slotnumber & "\d3d11.dll", GameDir.Text & "\d3d11.dll")
                    End If
                End If
            Else
                If File.Exists(ConfigsPath & slotnumber & "\d3d11.dll") Then
                    File.Copy(ConfigsPath & slotnumber & "\d3d11.dll", GameDir.Text & "\d3d11.dll")
                End If
            End If
            If FileVersion.FileVersion = "" Then
                feedback.Text = "d3d11.dll LOADED"
            Else
                feedback.Text = "d3d11.dll v" & FileVersion.FileVersion & " LOADED"
            End If
            CheckerTimer.Enabled = True
        Else
            ' Neither DLL was found in the slot, so nothing is copied and the timer is left as it
            ' was.
            MessageBox.Show("        " & slotnumber & " doesn't contain a 'd3dX.dll' file")
        End If

    End Sub

    ''' <summary>
    ''' NamingSet1 must run before cbcontextmenu, because cbcontextmenu copies from whatever slot
    ''' the shared state names once NamingSet1 returns. The other four menu handlers follow the same
    ''' order with their own NamingSet.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Click
        NamingSet1()
        cbcontextmenu()
    End Sub

    Private Sub ContextMenuStrip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip2.Click
        NamingSet2()
        cbcontextmenu()
    End Sub

    Private Sub ContextMenuStrip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip3.Click
        NamingSet3()
        cbcontextmenu()
    End Sub

    Private Sub ContextMenuStrip4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip4.Click
        NamingSet4()
        cbcontextmenu()
    End Sub

    Private Sub ContextMenuStrip5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip5.Click
        NamingSet5()
        cbcontextmenu()
    End Sub

    ''' <summary>
    ''' For each of slots 1 to 25, a RECALL name file, if present, replaces the current name file
    ''' and is then deleted. A slot without a RECALL file keeps its name file as it is.
    ''' </summary>
    Sub namerecall()
        For i As Integer = 1 To 25
            If Dir(ConfigsPath & "Slot Names\slot" & i & "nameRECALL.txt", vbNormal) <> "" Then
                If Dir(ConfigsPath & "Slot Names\slot" & i & "name.txt", vbNormal) <> "" Then
                    ' The current name file is removed first because File.Copy below does not
                    ' overwrite and would throw if the target existed.
                    Kill(ConfigsPath & "Slot Names\slot" & i & "name.txt")
                End If
                File.Copy(ConfigsPath & "Slot Names\slot" & i & "nameRECALL.txt", ConfigsPath & "Slot Names\slot" & i & "name.txt")
                Kill(ConfigsPath & "Slot Names\slot" & i & "nameRECALL.txt")
            End If
        Next i
    End Sub

End Class
