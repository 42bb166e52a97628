' Lists which entries of the shared files.txt exist in the game folder, shows which of five slot
' folders hold a saved config, and saves the listed entries into a slot. ConfigChecker calls
' checkcheckbox, which ticks the slot checkboxes and reads the game's "Active Config" registry
' value. It then calls displayactivepanel to highlight that slot, which relies on the form fields
' A to E that checkcheckbox sets. saveset confirms with the user, clears an occupied slot through
' deleteconfig and then calls saveconfig, which copies the entries and writes the slot back to the
' registry. Along the way, d3d9.dll, d3d11.dll and enbhost.exe are backed up by version.
Imports System.IO
Partial Public Class Form1
    'inserted variables for smaller code
    ''' <summary>
    ''' Reads files.txt under ConfigsPath, one name per line, relative to the game folder. It lists
    ''' the entries present in TextBox1 and backs up d3d9.dll, d3d11.dll and enbhost.exe along the
    ''' way.
    ''' </summary>
    Sub ConfigChecker()
        ' Starts False and is set on the same branches that raise filenumber, so the two always
        ' agree.
        Dim detected As Boolean

        'refresh VISUAL feedback
        feedback.Text = ""
        'check so that Config can be LOADED or DELETED
        checkcheckbox()

        'declare variables
        Dim GameFolder As String 'Dir to Game folder
        Dim filenumber As Integer 'Counts number of files in files.txt
        Dim filelist As String 'ConfigsPath + files.txt
        Dim filelistdetection As String 'ConfigsPath + checkedfiles.txt
        Dim d3d9version As FileVersionInfo 'version info of d3d9.dll
        Dim d3d11version As FileVersionInfo 'version info of d3d11.dll

        'declare directory for game folder
        GameFolder = GameDir.Text & "\"

        'refresh numberdetection
        filenumber = 0

        'declare filelist
        filelist = ConfigsPath & "files.txt"

        'declare filelistdetection
        filelistdetection = ConfigsPath & "checkedfiles.txt"

        ' When files.txt is missing the loop is skipped, detected stays False and the form reports
        ' no files.
        If File.Exists(filelist) Then
            Dim reader As New StreamReader(filelist)

            While reader.Peek <> -1
                Dim GivenFile As String
                GivenFile = reader.ReadLine
                ' Dir without attributes matches only normal files and returns "" on no match, so
                ' folders fall through to the directory test below.
                If Not Dir(GameFolder & GivenFile) = "" Then
                    If GivenFile = "d3d9.dll" Then
                        d3d9version = FileVersionInfo.GetVersionInfo(GameFolder & "\d3d9.dll")
                        ' With an empty ProductVersion no backup is made, but the file is still
                        ' counted and listed as "d3d9.dll (v)".
                        If d3d9version.ProductVersion = "" Then

                        Else
                            ' Each distinct version is backed up once: version 1.2 goes to "Saved
                            ' d3d9.dll's\d3d9 v1.2.dll" and is skipped on later runs, because
                            ' File.Copy without overwrite would throw on an existing target.
                            If Not Dir(ConfigsPath & "Saved d3d9.dll's\d3d9 v" & d3d9version.ProductVersion & ".dll") = "" Then

                            Else
                                File.Copy(GameFolder & "\d3d9.dll", ConfigsPath & "Saved d3d9.dll's\d3d9 v" & d3d9version.ProductVersion & ".dll")
                            End If
                        End If
                        detected = True
                        filenumber = filenumber + 1
                        ' AppendText creates checkedfiles.txt on the first match, and the Using
                        ' block closes it before the next entry is appended.
                        Using writer As StreamWriter = File.AppendText(filelistdetection)
                            writer.WriteLine(GivenFile & " (v" & d3d9version.ProductVersion & ")")
                        End Using
                        ' enbhost.exe is copied only while no copy exists in this backup folder,
                        ' so a newer enbhost.exe never replaces the first one saved.
                        If Not Dir(ConfigsPath & "Saved d3d9.dll's\enbhost.exe") = "" Then

                        Else
                            If Not Dir(GameFolder & "\enbhost.exe") = "" Then
                                File.Copy(GameFolder & "\enbhost.exe", ConfigsPath & "Saved d3d9.dll's\enbhost.exe")
                            End If
                        End If
                    ElseIf GivenFile = "d3d11.dll" Then
                        ' d3d11.dll is keyed by FileVersion, while d3d9.dll uses ProductVersion,
                        ' so the two backup folders name their files from different version
                        ' fields.
                        d3d11version = FileVersionInfo.GetVersionInfo(GameFolder & "\d3d11.dll")
                        If d3d11version.FileVersion = "" Then

                        Else
                            If Not Dir(ConfigsPath & "Saved d3d11.dll's\d3d11 v" & d3d11version.FileVersion & ".dll") = "" Then

                            Else
                                File.Copy(GameFolder & "\d3d11.dll", ConfigsPath & "Saved d3d11.dll's\d3d11 v" & d3d11version.FileVersion & ".dll")
                            End If
                        End If
                        detected = True
                        filenumber = filenumber + 1
                        Using writer As StreamWriter = File.AppendText(filelistdetection)
                            writer.WriteLine(GivenFile & " (v" & d3d11version.FileVersion & ")")
                        End Using
                        ' The d3d11 backup folder keeps its own enbhost.exe, independent of the
                        ' one in the d3d9 folder.
                        If Not Dir(ConfigsPath & "Saved d3d11.dll's\enbhost.exe") = "" Then

                        Else
                            If Not Dir(GameFolder & "\enbhost.exe") = "" Then
                                File.Copy(GameFolder & "\enbhost.exe", ConfigsPath & "Saved d3d11.dll's\enbhost.exe")
                            End If
                        End If
                    Else
                        ' Any other file is listed by its bare name, with no version.
                        detected = True
                        filenumber = filenumber + 1
                        Using writer As StreamWriter = File.AppendText(filelistdetection)
                            writer.WriteLine(GivenFile)
                        End Using
                    End If
                ElseIf Not Dir(GameFolder & GivenFile, FileAttribute.Directory) = "" Then
                    ' This branch is reached only for a name that Dir finds with the directory
                    ' attribute and not as a normal file.
                    detected = True
                    filenumber = filenumber + 1
                    Using writer As StreamWriter = File.AppendText(filelistdetection)
                        writer.WriteLine(GivenFile & " folder")
                    End Using
                End If
            End While
            reader.Close()

            ' The list file exists only if something matched. Deleting it after reading means the
            ' next run starts empty instead of appending to old lines.
            If Not Dir(filelistdetection) = "" Then
                Dim listreader As StreamReader = File.OpenText(filelistdetection)
                ' Lines appear in files.txt order, because entries are appended as they are read.
                TextBox1.Text = listreader.ReadToEnd
                listreader.Close()
                Kill(filelistdetection)
            End If
        End If

        ' detected is set exactly when filenumber grows, so a false flag means a count of zero. A
        ' missing or empty files.txt also ends up here.
        If Not detected Then
            TextBox1.Text = ""
            feedback.Text = "NO FILES DETECTED"
        ElseIf filenumber > 1 Then
            ' For example, three matched entries give "3* FILES DETECTED".
            feedback.Text = filenumber & "* FILES DETECTED"
        ElseIf filenumber = 1 Then
            feedback.Text = filenumber & "* FILE DETECTED"
        End If

        ' saveconfig turns this timer off again, so detection refreshes only after a check has
        ' run.
        RefreshDetection.Enabled = True

    End Sub
    ''' <summary>
    ''' Ticks and unlocks the five slot controls for the page chosen by ConfigSet, and clears the
    ''' ones whose folder is absent.
    ''' </summary>
    Sub checkcheckbox()
        ' X is the page and A to E its slot numbers; each pass adds 5. With ConfigSet = 2 the
        ' matching pass tests Slot6 to Slot10, and after the loop A is 26.
        X = 1 'for for slot loop
        A = 1 'Slot1
        B = 2 'Slot2
        C = 3 'Slot3
        D = 4 'Slot4
        E = 5 'Slot5

        ' loop checkbox changer until X is larger than the 5
        While X <= 5
            'my favorite line
            If ConfigSet = (X) Then
                'if Slot(X) is found then check the checkbox for slot(X)
                If Not Dir(ConfigsPath + "Slot" & (A) & "\*.*") = "" Or _
                 Not Dir(ConfigsPath + "Slot" & (A) & "\", FileAttribute.Directory) = "" Then
                    'Slot1 found
                    CheckBox1.CheckState = CheckState.Checked
                    ' A present slot gets an editable name box.
                    Slot1TB.ReadOnly = False
                Else
                    'Slot1 reset
                    CheckBox1.CheckState = CheckState.Unchecked
                    Slot1TB.ReadOnly = True
                    ' An absent slot's name is wiped, so no stale label remains for a slot that no
                    ' longer exists.
                    Slot1TB.Text = ""
                End If


                If Not Dir(ConfigsPath + "Slot" & (B) & "\*.*") = "" Or _
                    Not Dir(ConfigsPath + "Slot" & (B) & "\", FileAttribute.Directory) = "" Then
                    'Slot2 found
                    CheckBox2.CheckState = CheckState.Checked
                    Slot2TB.ReadOnly = False
                Else
                    'Slot2 reset
                    CheckBox2.CheckState = CheckState.Unchecked
                    Slot2TB.ReadOnly = True
                    Slot2TB.Text = ""
                End If

                If Not Dir(ConfigsPath + "Slot" & (C) & "\*.*") = "" Or _
                    Not Dir(ConfigsPath + "Slot" & (C) & "\", FileAttribute.Directory) = "" Then
                    'Slot3 found
                    CheckBox3.CheckState = CheckState.Checked
                    Slot3TB.ReadOnly = False
                Else
                    'Slot3 reset
                    CheckBox3.CheckState = CheckState.Unchecked
                    Slot3TB.ReadOnly = True
                    Slot3TB.Text = ""
                End If

                If Not Dir(ConfigsPath + "Slot" & (D) & "\*.*") = "" Or _
                    Not Dir(ConfigsPath + "Slot" & (D) & "\", FileAttribute.Directory) = "" Then
                    'Slot4 found
                    CheckBox4.CheckState = CheckState.Checked
                    Slot4TB.ReadOnly = False
                Else
                    'Slot4 reset
                    CheckBox4.CheckState = CheckState.Unchecked
                    Slot4TB.ReadOnly = True
                    Slot4TB.Text = ""
                End If

                If Not Dir(ConfigsPath + "Slot" & (E) & "\*.*") = "" Or _
                   Not Dir(ConfigsPath + "Slot" & (E) & "\", FileAttribute.Directory) = "" Then
                    'Slot5 found
                    CheckBox5.CheckState = CheckState.Checked
                    Slot5TB.ReadOnly = False
                Else
                    'Slot5 reset
                    CheckBox5.CheckState = CheckState.Unchecked
                    Slot5TB.ReadOnly = True
                    Slot5TB.Text = ""
                End If

                'active slot selection
                If gamemode = "skyrim" Then
                    ' Passing Nothing as the default turns a missing key or value into Nothing, so
                    ' no panel is highlighted for a game that has never saved.
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", Nothing) Is Nothing Then
                    Else
                        ' displayactivepanel is called here, while A to E still hold this page's
                        ' slot numbers, and its comparison depends on that.
                        activepanel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", slotnumber)
                        displayactivepanel()
                    End If
                End If

                If gamemode = "fallout4" Then
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", Nothing) Is Nothing Then
                    Else
                        activepanel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", slotnumber)
                        displayactivepanel()
                    End If
                End If

                If gamemode = "witcher3" Then
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", Nothing) Is Nothing Then
                    Else
                        activepanel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", slotnumber)
                        displayactivepanel()
                    End If
                End If
            End If
            ' All six counters advance every pass, even on pages that do not match ConfigSet.
            X = X + 1
            A = A + 5
            B = B + 5
            C = C + 5
            D = D + 5
            E = E + 5
        End While
    End Sub

    ''' <summary>
    ''' Highlights at most one of the five slot panels, the one whose "Slot" name equals
    ''' activepanel.
    ''' </summary>
    Sub displayactivepanel()


        ' Everything is reset first so a highlight from an earlier page or slot does not linger.
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False

        Label2.BackColor = SystemColors.Control
        Label3.BackColor = SystemColors.Control
        Label4.BackColor = SystemColors.Control
        Label5.BackColor = SystemColors.Control
        Label6.BackColor = SystemColors.Control

        Label2.ForeColor = SystemColors.ControlText
        Label3.ForeColor = SystemColors.ControlText
        Label4.ForeColor = SystemColors.ControlText
        Label5.ForeColor = SystemColors.ControlText
        Label6.ForeColor = SystemColors.ControlText


        ' On page 2 an activepanel of "Slot7" matches B and lights Panel2 and Label3. An active
        ' slot on another page lights nothing.
        If activepanel = ("Slot" & (A)) Then
            Panel1.Visible = True
            Label2.BackColor = SystemColors.Highlight
            Label2.ForeColor = Color.White
        End If
        If activepanel = ("Slot" & (B)) Then
            Panel2.Visible = True
            Label3.BackColor = SystemColors.Highlight
            Label3.ForeColor = Color.White
        End If
        If activepanel = ("Slot" & (C)) Then
            Panel3.Visible = True
            Label4.BackColor = SystemColors.Highlight
            Label4.ForeColor = Color.White
        End If
        If activepanel = ("Slot" & (D)) Then
            Panel4.Visible = True
            Label5.BackColor = SystemColors.Highlight
            Label5.ForeColor = Color.White
        End If
        If activepanel = ("Slot" & (E)) Then
            Panel5.Visible = True
            Label6.BackColor = SystemColors.Highlight
            Label6.ForeColor = Color.White
        End If

    End Sub

#Region "save/load/delete functions"
    ''' <summary>
    ''' Confirms a save into the slot folder named by slotnumber, asking before an overwrite, then
    ''' refreshes the slot display.
    ''' </summary>
    Sub saveset()
        'INPUT save
        My.Computer.FileSystem.CreateDirectory(ConfigsPath & slotnumber)
        ' Either test succeeding treats the slot as in use and triggers the overwrite prompt.
        If Not Dir(ConfigsPath + slotnumber & "\*.*") = "" Or _
         Not Dir(ConfigsPath + slotnumber & "\", FileAttribute.Directory) = "" Then
            Response = MsgBox("Config " + slottext + " is already in use. Do you wish to overwite it?", MsgBoxStyle.YesNo)
            If Response = vbYes Then
                'Config found vbyes using ∆
                deleteconfig()
                saveconfig()
            Else
                'Config found vbno using ∆
            End If
        Else
            'Config NOT found vbyes using ∆
            Response = MsgBox("Are you sure you want to save to Config " + slottext + "?", MsgBoxStyle.YesNo)
            If Response = vbYes Then
                saveconfig()
            End If
        End If

        ' Runs whatever the user answered, so the checkboxes and active highlight match the
        ' folders on disk.
        checkcheckbox()

        'END save

    End Sub

    ''' <summary>
    ''' Copies every files.txt entry found under GameDir into the slot folder. When files.txt is
    ''' missing, nothing is saved and no feedback is shown.
    ''' </summary>
    Sub saveconfig()
        'varriables
        Dim gamedirectory As String
        Dim filelist As String
        ' Set only by copied files, so a slot saved from folders alone reports "NO DETECTED FILES
        ' TO SAVE" and leaves the registry unchanged.
        Dim filesdetected As Boolean

        gamedirectory = GameDir.Text & "\"
        filelist = ConfigsPath & "files.txt"
        If File.Exists(filelist) Then
            Dim reader As New StreamReader(filelist)

            While reader.Peek <> -1
                Dim GivenFileDirectory As String
                GivenFileDirectory = reader.ReadLine
                'file to be saved
                If File.Exists(gamedirectory & GivenFileDirectory) Then
                    filesdetected = True
                    ' The entry's relative path is reused under the slot folder, so "x.ini" lands
                    ' at ConfigsPath & slotnumber & "\x.ini".
                    File.Copy(gamedirectory & GivenFileDirectory, ConfigsPath & slotnumber & "\" & GivenFileDirectory)
                Else
                    If Not Dir(gamedirectory & GivenFileDirectory, FileAttribute.Directory) = "" Then
                        ' The overwrite flag True lets folder contents replace what is already in
                        ' the slot.
                        My.Computer.FileSystem.CopyDirectory(gamedirectory & GivenFileDirectory, ConfigsPath & slotnumber & "\" & GivenFileDirectory, True)
                    End If
                End If
            End While
            ' This registry value is what checkcheckbox reads back to choose the highlighted slot.
            If filesdetected Then
                If gamemode = "skyrim" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", slotnumber)
                End If
                If gamemode = "fallout4" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", slotnumber)
                End If
                If gamemode = "witcher3" Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", slotnumber)
                End If
                feedback.Text = "CONFIG " & slottext & " SAVED"
                ' The timer is started on both outcomes, so the feedback text is handled the same
                ' way either way.
                CheckerTimer.Enabled = True
            Else
                feedback.Text = "NO DETECTED FILES TO SAVE"
                CheckerTimer.Enabled = True
            End If

            reader.Close()
        End If

        ' This runs even when files.txt is missing, so detection refreshing stops after any save
        ' attempt.
        RefreshDetection.Enabled = False

        Dim d3d9version As String

        ' Repeats ConfigChecker's d3d9 backup rule regardless of files.txt: one copy per
        ' ProductVersion, and none when the version is empty.
        If File.Exists(GameDir.Text + "\d3d9.dll") Then
            d3d9version = FileVersionInfo.GetVersionInfo(GameDir.Text + "\d3d9.dll").ProductVersion

            If d3d9version = "" Then

            Else
                If Not Dir(ConfigsPath + "Saved d3d9.dll's\d3d9 v" + d3d9version + ".dll") = "" Then

                Else
                    File.Copy(GameDir.Text + "\d3d9.dll", ConfigsPath + "Saved d3d9.dll's\d3d9 v" + d3d9version + ".dll")
                End If
            End If
        End If

        ' Here enbhost.exe is always backed up into the d3d9 folder, and only when no copy is
        ' already there.
        If File.Exists(GameDir.Text + "\enbhost.exe") Then
            If Not Dir(ConfigsPath + "Saved d3d9.dll's\enbhost.exe") = "" Then

            Else
                File.Copy(GameDir.Text + "\enbhost.exe", ConfigsPath + "Saved d3d9.dll's\enbhost.exe")
            End If
        End If

    End Sub

#End Region


End Class
