' Event handlers for the main form's timers, menu items and buttons, all working through the
' shared ConfigsPath, gamemode and ConfigSet fields and the per-user registry key. ConfigsPath is
' the root of the config store and is expected to end in a backslash, because every path here is
' built by plain concatenation such as ConfigsPath & "Slot" & A. The store holds files.txt, a
' "Slot Names" folder, two saved-DLL folders and 25 slot folders split into five sets of five. The
' registry keeps one configs path per gamemode, and each gamemode's subkey has an "Active Config"
' value naming the loaded slot.
Imports System.IO
Imports System.Security.Principal
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography
Imports System.IO.MemoryMappedFiles
Imports Microsoft.Win32
Partial Public Class Form1
    Private Sub CheckerTimer_Tick(sender As Object, e As EventArgs) Handles CheckerTimer.Tick
        ' The timer turns itself off before calling ConfigChecker, so each enable gives exactly
        ' one check rather than a repeating one.
        CheckerTimer.Enabled = False
        ConfigChecker()
    End Sub

    ''' <summary>
    ''' Hovering over any of row 1's save, load or delete buttons disables Timer1, and it stays off
    ''' until other code enables it again; the four handlers below do the same for rows 2 to 5 and
    ''' their own timers.
    ''' </summary>
    Private Sub savebutton1_MouseEnter(sender As Object, e As EventArgs) Handles savebutton1.MouseEnter, loadbutton1.MouseEnter, Deletebutton1.MouseEnter
        Timer1.Enabled = False
    End Sub

    Private Sub savebutton2_MouseEnter(sender As Object, e As EventArgs) Handles savebutton2.MouseEnter, loadbutton2.MouseEnter, Deletebutton2.MouseEnter
        Timer2.Enabled = False
    End Sub

    Private Sub savebutton3_MouseEnter(sender As Object, e As EventArgs) Handles Deletebutton3.MouseEnter, loadbutton3.MouseEnter, savebutton3.MouseEnter
        Timer3.Enabled = False
    End Sub

    Private Sub savebutton4_MouseEnter(sender As Object, e As EventArgs) Handles Deletebutton4.MouseEnter, loadbutton4.MouseEnter, savebutton4.MouseEnter
        Timer4.Enabled = False
    End Sub

    Private Sub savebutton5_MouseEnter(sender As Object, e As EventArgs) Handles Deletebutton5.MouseEnter, loadbutton5.MouseEnter, savebutton5.MouseEnter
        Timer5.Enabled = False
    End Sub
    Private Sub RefreshDetection_Tick(sender As Object, e As EventArgs) Handles RefreshDetection.Tick
        ' This is the same one-shot pattern as CheckerTimer: disable first, then run ConfigChecker
        ' once.
        RefreshDetection.Enabled = False
        ConfigChecker()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The warning returns OK or Cancel in the shared Response field, and only OK goes on to
        ' open the list.
        Response = MessageBox.Show("USE AT YOUR OWN RISK!" & vbCrLf & vbCrLf & "When manualy entering files or folders to this list, make sure they are not critical game installation files." & vbCrLf & "Any file or folder name in this list will get handled by the manager. This includes removal by use of the 'Remove' button, as well as Saving and Loading to and from configuration slots.", "Files List", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        If Response = DialogResult.OK Then
            ' The path is wrapped in literal quote characters so that a ConfigsPath containing
            ' spaces reaches explorer.exe as a single argument.
            System.Diagnostics.Process.Start("explorer.exe", """" & ConfigsPath & "files.txt""")
        End If
    End Sub

    Private Sub ResetFilestxtToTheDefaultListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetFilestxtToTheDefaultListToolStripMenuItem.Click
        ' ConfigsPath is re-read from the gamemode's own registry value before the reset; if
        ' gamemode matches none of the three strings, the current ConfigsPath is kept.
        If gamemode = "skyrim" Then ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
        If gamemode = "fallout4" Then ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
        If gamemode = "witcher3" Then ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
        ' Both branches end in defaultfileslist, and the only difference is that an existing
        ' files.txt is deleted first.
        If Dir(ConfigsPath & "files.txt") <> "" Then
            Kill(ConfigsPath & "files.txt")
            defaultfileslist()
        Else
            defaultfileslist()
        End If
    End Sub

    Private Sub DeleteSet1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSet1ToolStripMenuItem.Click
        ' Set 1 covers Slot1 to Slot5, and the next four handlers repeat this body for sets 2 to
        ' 5. Set n spans Slot(5n-4) to Slot(5n), so set 3 is Slot11 to Slot15. None of these
        ' handlers asks for confirmation.
        Dim A As Integer
        For A = 1 To 5
            ' DeleteDirectory raises an exception if the slot folder is missing, which stops the
            ' loop partway through the set.
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
            ' The slot folder is recreated empty right away, so the slot still exists on disk as a
            ' usable, blank slot.
            My.Computer.FileSystem.CreateDirectory(ConfigsPath & "Slot" & A)
            ' If the gamemode's Active Config names the slot just wiped, it is cleared to an empty
            ' string. For example, with "Slot3" stored, the pass where A = 3 resets it, and passes
            ' for other slots leave it alone.
            If gamemode = "skyrim" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            If gamemode = "fallout4" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            If gamemode = "witcher3" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
        Next
    End Sub

    Private Sub DeleteAllConfigsFromSet2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllConfigsFromSet2ToolStripMenuItem.Click
        Dim A As Integer
        ' This covers set 2, Slot6 to Slot10, with the same wipe, recreate and Active Config rule
        ' as set 1.
        For A = 6 To 10
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(ConfigsPath & "Slot" & A)
            If gamemode = "skyrim" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            If gamemode = "fallout4" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            If gamemode = "witcher3" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
        Next
    End Sub

    Private Sub DeleteAllConfigsFromSet3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllConfigsFromSet3ToolStripMenuItem.Click
        Dim A As Integer
        ' This covers set 3, Slot11 to Slot15.
        For A = 11 To 15
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(ConfigsPath & "Slot" & A)
            If gamemode = "skyrim" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            If gamemode = "fallout4" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            If gamemode = "witcher3" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
        Next
    End Sub

    Private Sub DeleteAllConfigsFromSet4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllConfigsFromSet4ToolStripMenuItem.Click
        Dim A As Integer
        ' This covers set 4, Slot16 to Slot20.
        For A = 16 To 20
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(ConfigsPath & "Slot" & A)
            If gamemode = "skyrim" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            If gamemode = "fallout4" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            If gamemode = "witcher3" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
        Next
    End Sub

    Private Sub DeleteAllConfigsFromSet5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllConfigsFromSet5ToolStripMenuItem.Click
        Dim A As Integer
        ' This covers set 5, Slot21 to Slot25.
        For A = 21 To 25
            My.Computer.FileSystem.DeleteDirectory(ConfigsPath & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(ConfigsPath & "Slot" & A)
            If gamemode = "skyrim" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\Skyrim", "Active Config", "")
            If gamemode = "fallout4" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\FO4", "Active Config", "")
            If gamemode = "witcher3" Then If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "") = "Slot" & A Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager\W3", "Active Config", "")
        Next
    End Sub

    Private Sub ConfigDirButton_Click(sender As Object, e As EventArgs) Handles ConfigDirButton.Click
        ' The folder browser opens at the folder currently shown in ConfigDir.
        FolderBrowserDialog1.SelectedPath = ConfigDir.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If gamemode = "skyrim" Then
                ' A trailing backslash is appended because the rest of the code concatenates file
                ' and folder names straight onto ConfigsPath.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", FolderBrowserDialog1.SelectedPath & "\")
                ' ConfigsPath is read back from the registry instead of being taken from the
                ' dialog, so the field and the stored value stay identical.
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValue", "")
                ConfigDir.Text = ConfigsPath
                RegPathKey.Close()
            End If
            If gamemode = "fallout4" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", FolderBrowserDialog1.SelectedPath & "\")
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueFO4", "")
                ConfigDir.Text = ConfigsPath
                RegPathKey.Close()
            End If
            If gamemode = "witcher3" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", FolderBrowserDialog1.SelectedPath & "\")
                ConfigsPath = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "ConfigsPathValueW3", "")
                ConfigDir.Text = ConfigsPath
                RegPathKey.Close()
            End If
            ' After a new root is picked, the view resets to set 1. Its button becomes bold and
            ' the others regular, ConfigSet becomes 1, and the name labels show configs 1 to 5.
            Set1button.Font = New Font(Set1button.Font, FontStyle.Bold)
            Set2button.Font = New Font(Set2button.Font, FontStyle.Regular)
            Set3button.Font = New Font(Set3button.Font, FontStyle.Regular)
            Set4button.Font = New Font(Set4button.Font, FontStyle.Regular)
            Set5button.Font = New Font(Set5button.Font, FontStyle.Regular)
            ConfigSet = 1
            namerecall()
            Label2.Text = "Config   1 Name:"
            Label3.Text = "Config   2 Name:"
            Label4.Text = "Config   3 Name:"
            Label5.Text = "Config   4 Name:"
            Label6.Text = "Config   5 Name:"
            ' Each slot name is loaded only if its file exists under the new root. When the file
            ' is absent, the text box keeps whatever it showed before.
            If Dir(ConfigsPath & "Slot Names\slot1name.txt") <> "" Then
                Dim reader As StreamReader = File.OpenText(ConfigsPath & "Slot Names\slot1name.txt")
                Slot1TB.Text = reader.ReadToEnd
                reader.Close()
            End If
            If Dir(ConfigsPath & "Slot Names\slot2name.txt") <> "" Then
                Dim reader As StreamReader = File.OpenText(ConfigsPath & "Slot Names\slot2name.txt")
                Slot2TB.Text = reader.ReadToEnd
                reader.Close()
            End If
            If Dir(ConfigsPath & "Slot Names\slot3name.txt") <> "" Then
                Dim reader As StreamReader = File.OpenText(ConfigsPath & "Slot Names\slot3name.txt")
                Slot3TB.Text = reader.ReadToEnd
                reader.Close()
            End If
            If Dir(ConfigsPath & "Slot Names\slot4name.txt") <> "" Then
                Dim reader As StreamReader = File.OpenText(ConfigsPath & "Slot Names\slot4name.txt")
                Slot4TB.Text = reader.ReadToEnd
                reader.Close()
            End If
            If Dir(ConfigsPath & "Slot Names\slot5name.txt") <> "" Then
                Dim reader As StreamReader = File.OpenText(ConfigsPath & "Slot Names\slot5name.txt")
                Slot5TB.Text = reader.ReadToEnd
                reader.Close()
            End If
            ' This runs after the names are loaded, so the folder structure exists under the newly
            ' chosen root.
            createconfigfolders()
        End If
        ' These two calls run whether the dialog was accepted or cancelled.
        checkcheckbox()
        ConfigChecker()
    End Sub

    Private Sub UninstallManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UninstallManagerToolStripMenuItem.Click
        Response = MsgBox("Are you sure you want to Uninstall the Manager?" & vbCrLf & vbCrLf & "This will remove all files and folders associated with the Manager.", MsgBoxStyle.YesNo)
        If Response = vbYes Then
            ' Passing False means the call raises no error when the key is already gone. The
            ' registry settings are removed before the folder question, so answering No below
            ' still deletes them.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ENB Manager", False)
            ' This uses ConfigDir.Text rather than ConfigsPath, and Dir with the Directory
            ' attribute returns an empty string when the folder does not exist.
            If Dir(ConfigDir.Text, FileAttribute.Directory) <> "" Then
                Response = MsgBox("Remove configuration folders too?" & vbCrLf & vbCrLf & "This includes any saved configs.", MsgBoxStyle.YesNo)
                If Response = vbYes Then
                    ' Only the items this program creates are removed: the two saved-DLL folders,
                    ' Slot Names, Slot1 to Slot25 and files.txt. Any other content, and the root
                    ' folder itself, is left in place.
                    If Dir(ConfigDir.Text & "Saved d3d9.dll's", FileAttribute.Directory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d9.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Saved d3d11.dll's", FileAttribute.Directory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d11.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Slot Names", FileAttribute.Directory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot Names", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Dim A As Integer
                    For A = 1 To 25
                        ' Each slot is checked before deletion, so missing slots are skipped
                        ' rather than raising an exception.
                        If Dir(ConfigDir.Text & "Slot" & A, FileAttribute.Directory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot" & A, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Next
                    If Dir(ConfigDir.Text & "files.txt") <> "" Then Kill(ConfigDir.Text & "files.txt")
                End If
            End If
            ' The form closes whether or not the configuration folders were removed.
            Close()
        End If
    End Sub

    Private Sub ReselectGameButton_Click(sender As Object, e As EventArgs) Handles ReselectGameButton.Click
        ' "---" matches none of the gamemode strings, so every gamemode-specific branch in the
        ' form does nothing from here on.
        gamemode = "---"
        ' AutoSelectGame is cleared so that the stored value no longer holds a game choice.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "")
        ' Form2's default instance is shown before this form closes.
        Form2.Show()
        Close()
    End Sub

    Private Sub Donate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Donate.LinkClicked
        ' The URL is passed to Process.Start, which hands it to the shell to open in the default
        ' browser.
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub
End Class
