Imports System.IO.Directory
Imports System.IO.Path
Imports System.IO.DriveInfo
Imports System.Environment
Imports Microsoft.Win32
Imports System.IO
Imports System.Security.AccessControl
Imports System.Threading
Partial Public Class Form1

    ''' <summary>
    ''' Shows a message naming the setup saved in the slot folder, which is ConfigsPath followed by
    ''' slotnumber. d3d9.dll is checked before d3d11.dll, so a slot holding both is reported as
    ''' d3d9. Within each branch the marker files are tested in a fixed order, so a slot with both
    ''' enbseries.ini and SweetFX_settings.txt reports ENB Series. When neither DLL is present, no
    ''' message appears.
    ''' </summary>
    Public Sub GetProductVersion() 'displays .dll version when clicking ? button next to slot name

        ' Dir returns an empty string when nothing matches, so each comparison with "" is an
        ' existence test for a normal file.
        If Dir(ConfigsPath + slotnumber + "\d3d9.dll") <> "" Then
            Dim fileLoc As String = ConfigsPath + slotnumber + "\d3d9.dll"
            ' The d3d9 branch reports ProductVersion, while the d3d11 branch below reports
            ' FileVersion.
            Dim myFileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(fileLoc)

            If Dir(ConfigsPath + slotnumber + "\enbseries.ini") <> "" Then
                ' In Visual Basic, Nothing compares equal to "", so a DLL with no description also
                ' takes this fixed-label path.
                If myFileVersion.FileDescription = "" Then
                    MessageBox.Show("                " & "ENB Series" & vbNewLine & vbNewLine & "         d3d9.dll" & "  v" & myFileVersion.ProductVersion)
                Else

                    MessageBox.Show("                " + myFileVersion.FileDescription & vbNewLine & vbNewLine & "         d3d9.dll" & "  v" & myFileVersion.ProductVersion)

                End If

            ElseIf Dir(ConfigsPath + slotnumber + "\injFX_Settings.h") <> "" Then
                ' The FXAA and SweetFX labels carry no version, although the DLL version was read
                ' above.
                MessageBox.Show("          FXAA Injector")
            ElseIf Dir(ConfigsPath + slotnumber + "\SweetFX_settings.txt") <> "" Then
                MessageBox.Show("            SweetFX")
            Else

                ' An empty ProductVersion is shown as v0, 0, 0, 0 under an Unknown Source heading,
                ' instead of as a blank version.
                If myFileVersion.ProductVersion = "" Then
                    MessageBox.Show("          Unknown Source" + vbNewLine + vbNewLine + "         d3d9.dll" + "  v0, 0, 0, 0")
                Else

                    MessageBox.Show("                " + myFileVersion.FileDescription & vbNewLine + vbNewLine + "         d3d9.dll" & "  v" & myFileVersion.ProductVersion)

                End If
            End If

        ElseIf Dir(ConfigsPath + slotnumber + "\d3d11.dll") <> "" Then
            Dim fileLoc As String = ConfigsPath + slotnumber + "\d3d11.dll"
            Dim myFileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(fileLoc)

            If Dir(ConfigsPath + slotnumber + "\enbseries.ini") <> "" Then
                ' Unlike the d3d9 ENB case, this message always uses the fixed label and ignores
                ' FileDescription.
                MessageBox.Show("                " & "ENB Series" & vbNewLine & vbNewLine & "         d3d11.dll" & "  v" & myFileVersion.FileVersion)
            ElseIf Dir(ConfigsPath + slotnumber + "\injFX_Settings.h") <> "" Then
                MessageBox.Show("          FXAA Injector")
            ElseIf Dir(ConfigsPath + slotnumber + "\SweetFX_settings.txt") <> "" Then
                MessageBox.Show("            SweetFX")
            ElseIf Dir(ConfigsPath + slotnumber + "\ReShade.fx") <> "" Then
                ' ReShade.fx is reached only after the other three markers fail, so a slot that
                ' also holds enbseries.ini is reported as ENB Series.
                If myFileVersion.FileDescription = "" Then
                    MessageBox.Show("         crosire's ReShade" & vbNewLine & vbNewLine & "         d3d11.dll" & "  v" & myFileVersion.FileVersion)
                Else
                    MessageBox.Show(myFileVersion.FileDescription & vbNewLine & vbNewLine & "                          d3d11.dll" & "  v" & myFileVersion.FileVersion)
                End If
            Else

                ' Same fallback as the d3d9 branch, keyed on FileVersion here.
                If myFileVersion.FileVersion = "" Then
                    MessageBox.Show("          Unknown Source" + vbNewLine + vbNewLine + "         d3d11.dll" + "  v0, 0, 0, 0")
                Else

                    MessageBox.Show(myFileVersion.FileDescription & vbNewLine + vbNewLine + "         d3d11.dll" & "  v" & myFileVersion.FileVersion)
                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' Reads every line of files.txt up to the end of the stream, where Peek returns -1, and then
    ''' closes the reader. When the file is missing, nothing happens.
    ''' </summary>
    Public Sub looptest()
        Dim filename As String = ConfigsPath + "files.txt"
        If IO.File.Exists(filename) Then
            Dim objReader As New System.IO.StreamReader(filename)

            Do While objReader.Peek() <> -1
                Dim readfiles As String = objReader.ReadLine()

            Loop
            objReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Points ConfigsPath at the stored folder for the current gamemode, shows it in ConfigDir, and
    ''' builds the folder tree there. The counter becomes nonzero only when a registry value was
    ''' found. With no stored path, ConfigsPath keeps its previous value and no folders or readmes
    ''' are created.
    ''' </summary>
    Public Sub createconfigfolders() 'creates undo folder for the new stuff

        Dim create_config_folders_bool As Integer = 0

        If gamemode = "skyrim" Then
            ' With a Nothing default, GetValue returns Nothing whether the key or only the value
            ' is absent, so either case leaves ConfigsPath unchanged.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", Nothing) Is Nothing Then
                'do nothing
            Else
                ' The stored value is used as a prefix that folder names are appended to directly.
                ' For example, C:\Configs\ gives C:\Configs\Slot1.
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
                create_config_folders_bool = create_config_folders_bool + 1
            End If
        End If

        ' The three gamemode tests are separate Ifs, but any one gamemode value can match at most
        ' one of them.
        If gamemode = "fallout4" Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", Nothing) Is Nothing Then
                'do nothing
            Else
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
                create_config_folders_bool = create_config_folders_bool + 1

            End If
        End If

        If gamemode = "witcher3" Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", Nothing) Is Nothing Then
                'do nothing
            Else
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
                create_config_folders_bool = create_config_folders_bool + 1


            End If

        End If

        ' This runs even when no stored path was found, so the box then shows whatever ConfigsPath
        ' already held.
        ConfigDir.Text = ConfigsPath

        If create_config_folders_bool > 0 Then
            ' Besides the two DLL archive folders and Slot Names, twenty-five slot folders, Slot1
            ' to Slot25, are created.
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Saved d3d11.dll's")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Saved d3d9.dll's")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot Names")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot1")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot2")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot3")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot4")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot5")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot6")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot7")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot8")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot9")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot10")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot11")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot12")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot13")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot14")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot15")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot16")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot17")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot18")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot19")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot20")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot21")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot22")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot23")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot24")
            My.Computer.FileSystem.CreateDirectory(ConfigsPath + "Slot25")
            ' SetAttr replaces the folder's attributes with Hidden alone.
            SetAttr(ConfigsPath + "Slot Names", vbHidden)


            ' The default list is written only when no list exists, which keeps entries the user
            ' added.
            If Dir(ConfigsPath + "files.txt") <> "" Then

            Else
                defaultfileslist()
            End If

            ' Each readme is written only when it is missing, so an edited readme is never
            ' overwritten and the append flag only ever creates the file.
            If Dir(ConfigsPath + "Saved d3d9.dll's\readme.txt") <> "" Then

            Else

                My.Computer.FileSystem.WriteAllText(ConfigsPath + "Saved d3d9.dll's\readme.txt", "Once a config is saved to a config slot, a copy of the 'd3d9.dll' file from the saved setup is saved here." & vbCrLf & "The 'd3d9.dll' files are stored here in case you need them again." & vbCrLf & vbCrLf & "To reuse one of the 'd3d9.dll' files, you must first find the one that matches the version number you require." & vbCrLf & "Once you have the right one, copy it to your game root directory and rename the file back to 'd3d9.dll'." & vbCrLf & vbCrLf & "For 'd3d9.dll' versions 0.200 and above, copy over the 'enbhost.exe' file aswell" & vbCrLf & vbCrLf & "EXAMPLE: copy 'd3d9 v0, 1, 1, 8.dll' to your game root directory and rename it to 'd3d9.dll'.", True)
            End If
            If Dir(ConfigsPath + "Saved d3d11.dll's\readme.txt") <> "" Then
            Else

                My.Computer.FileSystem.WriteAllText(ConfigsPath + "Saved d3d11.dll's\readme.txt", "Once a config is saved to a config slot, a copy of the 'd3d11.dll' file from the saved setup is saved here." & vbCrLf & "The 'd3d11.dll' files are stored here in case you need them again." & vbCrLf & vbCrLf & "To reuse one of the 'd3d11.dll' files, you must first find the one that matches the version number you require." & vbCrLf & "Once you have the right one, copy it to your game root directory and rename the file back to 'd3d11.dll'." & vbCrLf & vbCrLf & "EXAMPLE: copy 'd3d11 v1.1.0.963.dll' to your game root directory and rename it to 'd3d11.dll'.", True)
            End If

        End If

    End Sub


    Private Sub RemoveButton_BackColorChanged(sender As Object, e As EventArgs) Handles RemoveButton.BackColorChanged

    End Sub

    ''' <summary>
    ''' Walks files.txt and, for each entry present in the game folder, may archive a versioned DLL,
    ''' sends the item to the Recycle Bin, counts it and logs it to filesusedR.txt. Afterwards it
    ''' shows the log and the count, resets the current game's Active Config value and enables
    ''' CheckerTimer. These last steps run even when files.txt is missing.
    ''' </summary>
    Private Sub RemoveButton_Click(sender As Object, e As EventArgs) Handles RemoveButton.Click


        feedback.Text = ""
        Dim myroot As String = GameDir.Text & "\"
        Dim nbrdeleted As Integer = 0
        RefreshDetection.Enabled = False

        Dim filesfilename As String = ConfigsPath + "files.txt"
        Dim deletedfilename As String = ConfigsPath + "filesusedR.txt"
        ' isbackupraised starts False and is set at the same five points where nbrdeleted is
        ' incremented, so True always means at least one item was removed.
        Dim isbackupraised As Boolean
        If IO.File.Exists(filesfilename) Then
            Dim objReader0 As New System.IO.StreamReader(filesfilename) 'reading the file list

            Do While objReader0.Peek() <> -1 'if empty = -1

                Dim readfiles As String = objReader0.ReadLine()
                ' myroot ends with a backslash even when GameDir.Text was typed without one, so
                ' list entries are bare names relative to the game folder.
                If Dir(myroot + readfiles) <> "" Then 'if the file exists
                    ' d3d9.dll is kept when CheckBoxd3d9 is checked or indeterminate. Otherwise,
                    ' when its ProductVersion is not empty, it is archived under that version:
                    ' ProductVersion 0, 1, 1, 8 gives Saved d3d9.dll's\d3d9 v0, 1, 1, 8.dll. A
                    ' d3d9.dll with no ProductVersion is neither archived, deleted nor counted.
                    If readfiles = "d3d9.dll" Then 'd3d9.dll file gets special treatment
                        Dim myFileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(myroot + "\d3d9.dll")

                        If CheckBoxd3d9.CheckState <> CheckState.Unchecked Then

                        Else
                            If myFileVersion.ProductVersion = "" Then

                            Else
                                ' An archive of the same version is never overwritten. The
                                ' existing copy stays, and the game copy is still deleted.
                                If Dir(ConfigsPath + "Saved d3d9.dll's\" + "d3d9 " + "v" + myFileVersion.ProductVersion + ".dll") <> "" Then

                                Else
                                    System.IO.File.Copy(myroot + "\d3d9.dll", ConfigsPath + "Saved d3d9.dll's\" + "d3d9 " + "v" + myFileVersion.ProductVersion + ".dll")
                                End If
                                FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                                isbackupraised = True
                                nbrdeleted = nbrdeleted + 1

                                ' AppendText creates the log on first use, and the Using block
                                ' closes it after each line, so every entry is written out before
                                ' the next item is handled.
                                Using sw2 As StreamWriter = System.IO.File.AppendText(deletedfilename)

                                    sw2.WriteLine("Deleted " + readfiles + " (v" + myFileVersion.ProductVersion + ")")


                                End Using
                            End If
                        End If
                    ElseIf readfiles = "d3d11.dll" Then 'd3d11.dll file gets special treatment
                        Dim myFileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(myroot + "\d3d11.dll")

                        If CheckBoxd3d9.CheckState <> CheckState.Unchecked Then

                        Else
                            If myFileVersion.FileVersion = "" Then

                            Else
                                If Dir(ConfigsPath + "Saved d3d11.dll's\" + "d3d11 " + "v" + myFileVersion.FileVersion + ".dll") <> "" Then

                                Else
                                    System.IO.File.Copy(myroot + "\d3d11.dll", ConfigsPath + "Saved d3d11.dll's\" + "d3d11 " + "v" + myFileVersion.FileVersion + ".dll")
                                End If
                                FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                                isbackupraised = True

                                nbrdeleted = nbrdeleted + 1
                                Using sw3 As StreamWriter = System.IO.File.AppendText(deletedfilename)
                                    sw3.WriteLine("Deleted " + readfiles + " (v" + myFileVersion.FileVersion + ")")
                                End Using

                            End If
                        End If

                    ElseIf readfiles = "enbhost.exe" Then 'if enbhost.exe (d3d9.dll v 0.200+) exists

                        ' enbhost.exe is archived under a fixed name before the checkbox is
                        ' consulted, so a copy is made even when the file is kept. Once a copy
                        ' exists, no later enbhost.exe is archived.
                        If Dir(ConfigsPath + "Saved d3d9.dll's\enbhost.exe") <> "" Then

                        Else
                            System.IO.File.Copy(myroot + "\enbhost.exe", ConfigsPath + "Saved d3d9.dll's\enbhost.exe") 'if there is no enbhost.exe in saved d3d9.dll's folder then save a copy
                        End If
                        If CheckBoxd3d9.CheckState <> CheckState.Unchecked Then

                        Else

                            FileIO.FileSystem.DeleteFile(myroot + "\enbhost.exe", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                            isbackupraised = True

                            nbrdeleted = nbrdeleted + 1
                            Using sw4 As StreamWriter = System.IO.File.AppendText(deletedfilename)
                                sw4.WriteLine("Deleted " + readfiles)
                            End Using


                        End If

                    Else 'if file is not d3d9.dll, d3d11.dll or enbhost.exe then just delete it.
                        ' Any other listed file is recycled without a backup.
                        FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        isbackupraised = True

                        nbrdeleted = nbrdeleted + 1
                        Using sw6 As StreamWriter = System.IO.File.AppendText(deletedfilename)

                            sw6.WriteLine("Deleted " + readfiles)
                        End Using


                    End If
                Else  'if file doesn't exist

                    ' This is reached when no normal file matched. Dir with the Directory
                    ' attribute also matches folders, so a listed folder is recycled together with
                    ' its contents.
                    If Dir(myroot + readfiles, FileAttribute.Directory) <> "" Then 'if the folder exists
                        My.Computer.FileSystem.DeleteDirectory(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        isbackupraised = True

                        nbrdeleted = nbrdeleted + 1
                        Using sw7 As StreamWriter = System.IO.File.AppendText(deletedfilename)

                            sw7.WriteLine("Deleted " + readfiles + " folder")
                        End Using

                    End If
                End If

            Loop
            objReader0.Close()
            ' The log is read into TextBox1 and then deleted, so the next click starts with a new
            ' log.
            If Dir(deletedfilename) <> "" Then

                TextBox1.Text = ""


                Dim objReader1 As System.IO.StreamReader
                objReader1 = System.IO.File.OpenText(deletedfilename)
                TextBox1.Text = objReader1.ReadToEnd
                objReader1.Close()
                Kill(deletedfilename) 'deletes the log file once it has been shown

            End If

        End If

        ' With three removals, feedback reads 3* FILES DELETED; with one, 1* FILE DELETED. When
        ' nothing was removed, or files.txt is missing, the log box is cleared and NO FILES TO
        ' DELETE is shown.
        If isbackupraised = False Then
            TextBox1.Text = ""
            feedback.Text = "NO FILES TO DELETE"
        ElseIf nbrdeleted > 1 Then
            feedback.Text = nbrdeleted & "* FILES DELETED"
        ElseIf nbrdeleted = 1 Then
            feedback.Text = nbrdeleted & "* FILE DELETED"
        End If


        ' The current game's Active Config is set to 0 on every click, whether or not anything was
        ' removed.
        If gamemode = "skyrim" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "0")
        End If

        If gamemode = "fallout4" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "0")
        End If

        If gamemode = "witcher3" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "0")
        End If

        ' RefreshDetection, disabled at the start, is left disabled here; only CheckerTimer is
        ' switched on.
        CheckerTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Removes the listed items the same way but keeps no copies, no log and no count. enbhost.exe
    ''' is kept with the DLLs, as the kept d3d9.dll needs it.
    ''' </summary>
    Public Sub remover_fileslist()
        ' Every branch tests the entry first as a normal file and then as a folder. The three
        ' DLL-related names are skipped while CheckBoxd3d9.Checked is True, which also holds when
        ' the box is indeterminate.
        Dim myroot As String = GameDir.Text & "\"
        Dim filesfilename As String = ConfigsPath + "files.txt"
        If IO.File.Exists(filesfilename) Then
            Dim objReader0 As New System.IO.StreamReader(filesfilename)

            Do While objReader0.Peek() <> -1

                Dim readfiles As String = objReader0.ReadLine()
                ' d3d11.dll and the d3d9.dll and enbhost.exe pair take separate branches but
                ' follow the same rule.
                If readfiles = "d3d11.dll" Then
                    If CheckBoxd3d9.Checked = True Then
                    Else

                        If Dir(myroot + readfiles) <> "" Then 'if the file exists
                            FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                        ElseIf Dir(myroot + readfiles, FileAttribute.Directory) <> "" Then 'if the folder exists
                            My.Computer.FileSystem.DeleteDirectory(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        End If
                    End If
                ElseIf readfiles = "d3d9.dll" Or readfiles = "enbhost.exe" Then
                    If CheckBoxd3d9.Checked = True Then
                    Else

                        If Dir(myroot + readfiles) <> "" Then 'if the file exists
                            FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                        ElseIf Dir(myroot + readfiles, FileAttribute.Directory) <> "" Then 'if the folder exists
                            My.Computer.FileSystem.DeleteDirectory(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        End If
                    End If
                Else
                    If Dir(myroot + readfiles) <> "" Then 'if the file exists
                        FileIO.FileSystem.DeleteFile(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                    ElseIf Dir(myroot + readfiles, FileAttribute.Directory) <> "" Then 'if the folder exists
                        My.Computer.FileSystem.DeleteDirectory(myroot + readfiles, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If

                End If
            Loop
            objReader0.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens the link target with the system's default handler for web addresses.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.modauthor.example/users/profile")
    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current game folder. Cancel leaves the registry value and
    ''' GameDir unchanged.
    ''' </summary>
    Private Sub GameDirButton_Click(sender As Object, e As EventArgs) Handles GameDirButton.Click
        FolderBrowserDialog1.SelectedPath = GameDir.Text

        If (FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then

            ' The path is stored, under the current game's value name, with a trailing backslash
            ' because list entries are appended to it directly.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "installed path" & If(gamemode = "fallout4", " FO4", If(gamemode = "witcher3", " W3", "")), FolderBrowserDialog1.SelectedPath + "\")
            GameDir.Text = FolderBrowserDialog1.SelectedPath + "\"

            ' checkcheckbox and ConfigChecker are called only after GameDir.Text holds the new
            ' path.
            checkcheckbox()
            ConfigChecker()

        End If
    End Sub

    ''' <summary>
    ''' Appends the name, without its path, of each dropped file or folder to files.txt as a new
    ''' line. Nothing is added while files.txt does not exist. A name already on the list is
    ''' reported instead of being added, and an item named Data is refused with a warning.
    ''' </summary>
    Private Sub Form1_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim FileList As String() = e.Data.GetData(DataFormats.FileDrop)

            Dim thefilesandfoldersnames As String = System.IO.Path.GetFileName(FileList(0))
            ' Each dropped path is handled on its own, so one drop can add several names and raise
            ' several messages.
            For Each thefilesandfoldersnames In FileList

                If Dir(ConfigsPath + "files.txt") <> "" Then

                    ' The list is read again for each dropped item, so a name appended earlier in
                    ' the same drop is caught as a duplicate.
                    Dim filesread As String() = System.IO.File.ReadAllLines(ConfigsPath + "files.txt")
                    ' This is a case-sensitive search for a whole line of the list, so a name that
                    ' appears inside a longer listed name, such as "enb" within "enbseries.ini",
                    ' is still added.
                    Dim fileindex As Integer = Array.IndexOf(filesread, System.IO.Path.GetFileName(thefilesandfoldersnames))

                    ' Only the last path segment is compared, so a folder named Data is refused
                    ' wherever it was dragged from.
                    If System.IO.Path.GetFileName(thefilesandfoldersnames) = "Data" Then
                        MsgBox("Removal of this folder WILL mess up your game.")
                    ElseIf fileindex >= 0 Then
                        MsgBox(System.IO.Path.GetFileName(thefilesandfoldersnames) + " already exists in the files list")
                    Else

                        Using sw15 As StreamWriter = System.IO.File.AppendText(ConfigsPath + "files.txt")
                            sw15.WriteLine(System.IO.Path.GetFileName(thefilesandfoldersnames))
                        End Using
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect. Other data leaves the effect at None, so the drop is
    ''' refused and DragDrop is not raised for it.
    ''' </summary>
    Private Sub Form1_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' namerecall runs once the form has closed.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        namerecall()

    End Sub
End Class
