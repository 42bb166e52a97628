' Saves the five slot-name text boxes to per-slot text files, and launches the selected game
' through a temporary batch file. The slot handlers use the shared ConfigSet page number to map
' each visible box to one of 25 stored names, so the same five boxes edit slots 1–5, 6–10 and so
' on up to 21–25. The launch handlers pick an executable for the current gamemode and store it in
' the shared gamename field. They then call loadgame or loadgamehigh, which read that field, and
' close the form once the launcher has been called.
Imports System.Text

Partial Public Class Form1
    ''' <summary>
    ''' Opens the Instructions window when the link is clicked.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Instructions.Show()
    End Sub

    ''' <summary>
    ''' Saves the first box as slot (ConfigSet − 1) × 5 + 1, so page 1 writes slot1 and page 4
    ''' writes slot16. The file is rewritten on every text change, and a ConfigSet outside 1 to 5
    ''' writes nothing.
    ''' </summary>
    Private Sub Slot1TB_TextChanged(sender As Object, e As EventArgs) Handles Slot1TB.TextChanged
        If ConfigSet = 1 Then
            ' The delete is needed because WriteAllText is called with append True. Without the
            ' Kill, each change would be added to the old text instead of replacing it; typing "A"
            ' then "b" would leave "AAb" in the file.
            If Dir(ConfigsPath & "Slot Names\slot1nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot1nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot1nameRECALL.txt", Slot1TB.Text, True)
        End If

        If ConfigSet = 2 Then
            If Dir(ConfigsPath & "Slot Names\slot6nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot6nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot6nameRECALL.txt", Slot1TB.Text, True)
        End If

        If ConfigSet = 3 Then
            If Dir(ConfigsPath & "Slot Names\slot11nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot11nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot11nameRECALL.txt", Slot1TB.Text, True)
        End If

        If ConfigSet = 4 Then
            If Dir(ConfigsPath & "Slot Names\slot16nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot16nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot16nameRECALL.txt", Slot1TB.Text, True)
        End If

        If ConfigSet = 5 Then
            If Dir(ConfigsPath & "Slot Names\slot21nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot21nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot21nameRECALL.txt", Slot1TB.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the second box, using slot (ConfigSet − 1) × 5 + 2, so page 3 stores to
    ''' slot12.
    ''' </summary>
    Private Sub Slot2TB_TextChanged(sender As Object, e As EventArgs) Handles Slot2TB.TextChanged
        If ConfigSet = 1 Then
            If Dir(ConfigsPath & "Slot Names\slot2nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot2nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot2nameRECALL.txt", Slot2TB.Text, True)
        End If

        If ConfigSet = 2 Then
            If Dir(ConfigsPath & "Slot Names\slot7nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot7nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot7nameRECALL.txt", Slot2TB.Text, True)
        End If

        If ConfigSet = 3 Then
            If Dir(ConfigsPath & "Slot Names\slot12nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot12nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot12nameRECALL.txt", Slot2TB.Text, True)
        End If

        If ConfigSet = 4 Then
            If Dir(ConfigsPath & "Slot Names\slot17nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot17nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot17nameRECALL.txt", Slot2TB.Text, True)
        End If

        If ConfigSet = 5 Then
            If Dir(ConfigsPath & "Slot Names\slot22nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot22nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot22nameRECALL.txt", Slot2TB.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Third box maps to slot (ConfigSet − 1) × 5 + 3, so page 5 stores to slot23.
    ''' </summary>
    Private Sub Slot3TB_TextChanged(sender As Object, e As EventArgs) Handles Slot3TB.TextChanged
        If ConfigSet = 1 Then
            If Dir(ConfigsPath & "Slot Names\slot3nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot3nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot3nameRECALL.txt", Slot3TB.Text, True)
        End If

        If ConfigSet = 2 Then
            If Dir(ConfigsPath & "Slot Names\slot8nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot8nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot8nameRECALL.txt", Slot3TB.Text, True)
        End If

        If ConfigSet = 3 Then
            If Dir(ConfigsPath & "Slot Names\slot13nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot13nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot13nameRECALL.txt", Slot3TB.Text, True)
        End If

        If ConfigSet = 4 Then
            If Dir(ConfigsPath & "Slot Names\slot18nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot18nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot18nameRECALL.txt", Slot3TB.Text, True)
        End If

        If ConfigSet = 5 Then
            If Dir(ConfigsPath & "Slot Names\slot23nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot23nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot23nameRECALL.txt", Slot3TB.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Fourth box maps to slot (ConfigSet − 1) × 5 + 4, so page 2 stores to slot9.
    ''' </summary>
    Private Sub Slot4TB_TextChanged(sender As Object, e As EventArgs) Handles Slot4TB.TextChanged
        If ConfigSet = 1 Then
            If Dir(ConfigsPath & "Slot Names\slot4nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot4nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot4nameRECALL.txt", Slot4TB.Text, True)
        End If

        If ConfigSet = 2 Then
            If Dir(ConfigsPath & "Slot Names\slot9nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot9nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot9nameRECALL.txt", Slot4TB.Text, True)
        End If

        If ConfigSet = 3 Then
            If Dir(ConfigsPath & "Slot Names\slot14nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot14nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot14nameRECALL.txt", Slot4TB.Text, True)
        End If

        If ConfigSet = 4 Then
            If Dir(ConfigsPath & "Slot Names\slot19nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot19nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot19nameRECALL.txt", Slot4TB.Text, True)
        End If

        If ConfigSet = 5 Then
            If Dir(ConfigsPath & "Slot Names\slot24nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot24nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot24nameRECALL.txt", Slot4TB.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Fifth box is the last one on each page and maps to slot ConfigSet × 5, so page 4 stores to
    ''' slot20 and page 5 to slot25.
    ''' </summary>
    Private Sub Slot5TB_TextChanged(sender As Object, e As EventArgs) Handles Slot5TB.TextChanged
        If ConfigSet = 1 Then
            If Dir(ConfigsPath & "Slot Names\slot5nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot5nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot5nameRECALL.txt", Slot5TB.Text, True)
        End If

        If ConfigSet = 2 Then
            If Dir(ConfigsPath & "Slot Names\slot10nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot10nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot10nameRECALL.txt", Slot5TB.Text, True)
        End If

        If ConfigSet = 3 Then
            If Dir(ConfigsPath & "Slot Names\slot15nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot15nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot15nameRECALL.txt", Slot5TB.Text, True)
        End If

        If ConfigSet = 4 Then
            If Dir(ConfigsPath & "Slot Names\slot20nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot20nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot20nameRECALL.txt", Slot5TB.Text, True)
        End If

        If ConfigSet = 5 Then
            If Dir(ConfigsPath & "Slot Names\slot25nameRECALL.txt") <> "" Then Kill(ConfigsPath & "Slot Names\slot25nameRECALL.txt")
            My.Computer.FileSystem.WriteAllText(ConfigsPath & "Slot Names\slot25nameRECALL.txt", Slot5TB.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Launches gamename from GameDir at high priority by writing a batch file into the game folder
    ''' and running it. The caller must set gamename first, because it is read from the field rather
    ''' than passed. GameDir.Text is joined directly to "rungame.bat", so it needs a trailing path
    ''' separator for the batch to be created inside the game folder.
    ''' </summary>
    Sub loadgamehigh()
        Dim sb As New StringBuilder
        sb.AppendLine("@echo")
        ' /high sets the priority class of the started process, and /d sets its working directory.
        ' The directory is quoted so folder names with spaces survive, while gamename is appended
        ' unquoted.
        sb.AppendLine("start /high /d """ & GameDir.Text & """ " & gamename)
        ' WriteAllText replaces any existing rungame.bat, so a batch left over from an earlier run
        ' does not affect this launch.
        System.IO.File.WriteAllText(GameDir.Text & "rungame.bat", sb.ToString)
        System.Diagnostics.Process.Start(GameDir.Text & "rungame.bat")
        ' The one-second pause gives the command interpreter time to open and run the batch before
        ' it is deleted; deleting it sooner could stop the launch. The UI thread is blocked during
        ' the wait.
        System.Threading.Thread.Sleep(1000)
        Kill(GameDir.Text & "rungame.bat")
    End Sub

    ''' <summary>
    ''' Same as loadgamehigh except that the start command has no /high, so the game runs at the
    ''' default priority. Any change to the batch handling has to be made in both methods.
    ''' </summary>
    Sub loadgame()
        Dim sb As New StringBuilder
        sb.AppendLine("@echo")
        sb.AppendLine("start /d """ & GameDir.Text & """ " & gamename)
        System.IO.File.WriteAllText(GameDir.Text & "rungame.bat", sb.ToString)
        System.Diagnostics.Process.Start(GameDir.Text & "rungame.bat")
        System.Threading.Thread.Sleep(1000)
        Kill(GameDir.Text & "rungame.bat")
    End Sub

    ''' <summary>
    ''' Runs the game at high priority. For skyrim and fallout4 the candidates are checked in a
    ''' fixed order and the first file found wins: SBW.exe, then the loader, then the base
    ''' executable. If none is present a message is shown and the form stays open; a gamemode other
    ''' than the three handled names does nothing.
    ''' </summary>
    Private Sub RunGameInHighCpuPriorityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RunGameInHighCpuPriorityToolStripMenuItem.Click
        If gamemode = "skyrim" Then
            ' Dir returns an empty string when no file matches, so a non-empty result means that
            ' executable exists in the game folder.
            If Dir(GameDir.Text & "\SBW.exe") <> "" Then
                ' gamename is assigned before the call because loadgamehigh reads the field and
                ' takes no parameter.
                gamename = "SBW.exe"
                loadgamehigh()
                ' The form closes right after launching. The later gamemode checks in this handler
                ' still run but cannot match, since gamemode holds a single value.
                Me.Close()
            ElseIf Dir(GameDir.Text & "\skse_loader.exe") <> "" Then
                gamename = "skse_loader.exe"
                loadgamehigh()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\TESV.exe") <> "" Then
                gamename = "TESV.exe"
                loadgamehigh()
                Me.Close()
            Else
                MsgBox("Game launchers not found")
            End If
        End If

        ' Fallout 4 follows the same three-step order, with fose_loader.exe in the loader position
        ' and Fallout4.exe as the last resort.
        If gamemode = "fallout4" Then
            If Dir(GameDir.Text & "\SBW.exe") <> "" Then
                gamename = "SBW.exe"
                loadgamehigh()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\fose_loader.exe") <> "" Then
                gamename = "fose_loader.exe"
                loadgamehigh()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\Fallout4.exe") <> "" Then
                gamename = "Fallout4.exe"
                loadgamehigh()
                Me.Close()
            Else
                MsgBox("Game launchers not found")
            End If
        End If

        ' witcher3 has a single candidate, so there is no fallback, and a missing witcher3.exe
        ' goes straight to the message.
        If gamemode = "witcher3" Then
            If Dir(GameDir.Text & "witcher3.exe") <> "" Then
                gamename = "witcher3.exe"
                loadgamehigh()
                Me.Close()
            Else
                MsgBox("Game launchers not found")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection order and fallbacks as the high-priority menu item, but launches
    ''' through loadgame at normal priority. The two handlers must be kept in step when a game or
    ''' launcher is added.
    ''' </summary>
    Private Sub ButtonLoad_Click(sender As Object, e As EventArgs) Handles ButtonLoadGame.Click
        If gamemode = "skyrim" Then
            If Dir(GameDir.Text & "\SBW.exe") <> "" Then
                gamename = "SBW.exe"
                loadgame()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\skse_loader.exe") <> "" Then
                gamename = "skse_loader.exe"
                loadgame()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\TESV.exe") <> "" Then
                gamename = "TESV.exe"
                loadgame()
                Me.Close()
            Else
                MsgBox("Game launchers not found")
            End If
        End If

        If gamemode = "fallout4" Then
            If Dir(GameDir.Text & "\SBW.exe") <> "" Then
                gamename = "SBW.exe"
                loadgame()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\fose_loader.exe") <> "" Then
                gamename = "fose_loader.exe"
                loadgame()
                Me.Close()
            ElseIf Dir(GameDir.Text & "\Fallout4.exe") <> "" Then
                gamename = "Fallout4.exe"
                loadgame()
                Me.Close()
            Else
                ' Reached only when none of the three Fallout 4 candidates exists; the form stays
                ' open so the game folder can be corrected and the launch tried again.
                MsgBox("Game launchers not found")
            End If
        End If

        If gamemode = "witcher3" Then
            If Dir(GameDir.Text & "witcher3.exe") <> "" Then
                gamename = "witcher3.exe"
                loadgame()
                Me.Close()
            Else
                MsgBox("Game launchers not found")
            End If
        End If
    End Sub

End Class
