' Game picker shown before the main window. Each button stores its game in the shared gamemode
' value, opens Form1 and closes itself. If remember is checked, it also saves that name as
' AutoSelectGame in the current user's registry; otherwise it saves an empty string. On load, a
' stored name skips the picker without user input. Form1's uninstall deletes this key, so the
' picker returns on the next start.
Imports Microsoft.Win32

Public Class Form2
    Private Sub SkyrimButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkyrimButton.Click
        ' gamemode is set before Form1.Show so Form1 already has the chosen game when it opens.
        gamemode = "skyrim"
        Form1.Show()
        If remember.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "skyrim") 'Write the save state to registry
        Else
            ' An empty string clears an earlier remembered choice, since it matches no branch in
            ' Form2_Load.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") 'Write the save state to registry
        End If
        Close()
    End Sub

    Private Sub Fallout4Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fallout4Button.Click
        gamemode = "fallout4"
        Form1.Show()
        If remember.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "fallout4") 'Write the save state to registry
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") 'Write the save state to registry
        End If
        Close()

    End Sub

    Private Sub Witcher3Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Witcher3Button.Click
        gamemode = "witcher3"
        Form1.Show()
        If remember.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "witcher3") 'Write the save state to registry
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") 'Write the save state to registry
        End If
        Close()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the value was never written or holds any other text, no branch matches and the picker
        ' stays open for a manual choice.
        If Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") = "skyrim" Then
            gamemode = "skyrim"
            Form1.Show()
            Close()
        End If
        If Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") = "fallout4" Then
            gamemode = "fallout4"
            Form1.Show()
            Close()
        End If
        If Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "AutoSelectGame", "") = "witcher3" Then
            gamemode = "witcher3"
            Form1.Show()
            Close()
        End If

    End Sub
End Class
