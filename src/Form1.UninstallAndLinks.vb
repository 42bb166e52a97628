' Handles the main window's uninstall and link actions. Both uninstall handlers run the same
' sequence: confirm, delete the program's registry key under the current user, and then, only if
' the configuration directory exists, ask again before deleting folders and a file list from it.
' The form closes at the end. The other handlers either open web pages in the default browser or
' show the instructions window. Which project page opens depends on the gamemode value that Form2
' sets.
Partial Public Class Form1
    ''' <summary>
    ''' Uninstall removes the registry key first, then offers to remove folders only if the config
    ''' directory exists. Button4_Click runs the same steps, so keep the two in step.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Response is also used by the second prompt below; each answer is tested right after its
        ' prompt, so it can be overwritten.
        Response = MsgBox("Are you sure you want to Uninstall the Manager?" & vbCrLf & vbCrLf & "This will delete all files and registries associated with the Manager.", MsgBoxStyle.YesNo)
        If Response = vbYes Then
            ' The key goes with the per-game subkeys under it. A key that is already gone is no
            ' error, so the folder cleanup below still runs.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ENB Manager", False)
            ' Dir returns an empty string when nothing matches, so this is an existence test.
            ' Every path below is plain concatenation, so ConfigDir.Text must end in a path
            ' separator: Cfg\ gives Cfg\Slot Names.
            If Dir(ConfigDir.Text, vbDirectory) <> "" Then
                Response = MsgBox("Remove saved configuration folders too?", MsgBoxStyle.YesNo)
                If Response = vbYes Then
                    ' Each folder is tested first because DeleteDirectory throws on a missing
                    ' folder; DeleteAllContents also removes the files and subfolders inside.
                    If Dir(ConfigDir.Text & "Saved d3d9.dll's", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d9.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Saved d3d11.dll's", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d11.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Slot Names", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot Names", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ' Slot folders are named without padding, Slot1 through Slot25. A missing
                    ' number is skipped, and folders above 25 are left in place.
                    For i = 1 To 25
                        If Dir(ConfigDir.Text & "Slot" & i, vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot" & i, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Next
                    ' Kill raises an error when no file matches, hence the check.
                    If Dir(ConfigDir.Text & "files.txt", FileAttribute.Normal) <> "" Then Kill(ConfigDir.Text & "files.txt")
                End If
            End If
            ' The form closes whether or not folders were removed, also when the config directory
            ' is missing.
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the address through the shell in the default browser.
        Process.Start("http://author.example/profile")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Instructions is used through its default form instance.
        Instructions.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same sequence as LinkLabel5_LinkClicked, step for step.
        Response = MsgBox("Are you sure you want to Uninstall the Manager?" & vbCrLf & vbCrLf & "This will delete all files and registries associated with the Manager.", MsgBoxStyle.YesNo)
        If Response = vbYes Then
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ENB Manager", False)
            If Dir(ConfigDir.Text, vbDirectory) <> "" Then
                Response = MsgBox("Remove saved configuration folders too?", MsgBoxStyle.YesNo)
                If Response = vbYes Then
                    If Dir(ConfigDir.Text & "Saved d3d9.dll's", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d9.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Saved d3d11.dll's", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Saved d3d11.dll's", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    If Dir(ConfigDir.Text & "Slot Names", vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot Names", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    For i = 1 To 25
                        If Dir(ConfigDir.Text & "Slot" & i, vbDirectory) <> "" Then My.Computer.FileSystem.DeleteDirectory(ConfigDir.Text & "Slot" & i, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Next
                    If Dir(ConfigDir.Text & "files.txt", FileAttribute.Normal) <> "" Then Kill(ConfigDir.Text & "files.txt")
                End If
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Opens an external payment page in the default browser.
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Any value other than fallout4, including witcher3 or an unset gamemode, gets the same
        ' page as the skyrim branch.
        If gamemode = "skyrim" Then
            Process.Start("http://mods.example/skyrim/mods/manager")
        ElseIf gamemode = "fallout4" Then
            Process.Start("http://mods.example/fallout4/mods/manager")
        Else
            Process.Start("http://mods.example/skyrim/mods/manager")
        End If

    End Sub

End Class
