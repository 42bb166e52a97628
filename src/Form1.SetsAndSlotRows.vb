' Switches which block of five configuration slots the form shows, and sends each row's save, load
' and delete buttons to the matching slot number. A set button stores its block in ConfigSet,
' renumbers the row labels and fills the five name boxes from per-slot text files in the "Slot
' Names" folder under ConfigsPath. Each row's NamingSet method turns ConfigSet and the row
' position into slotnumber and slottext. These are shared fields that the save, load and delete
' handlers set just before calling saveset, loadset or deleteset. Hovering over a name box narrows
' it, reveals its three buttons and hides every other row's buttons; a per-row timer hides them
' again after the mouse leaves.
Imports System.IO
Imports System.Security.AccessControl

Partial Public Class Form1
    ''' <summary>
    ''' Selects block 1, which covers slots 1 to 5. Row k of the form shows slot k, so Slot1TB to
    ''' Slot5TB read slot1name.txt to slot5name.txt.
    ''' </summary>
    Private Sub Set1button_Click(sender As Object, e As EventArgs) Handles Set1button.Click
        ' The chosen set button is drawn bold and the other four regular, so the active block can
        ' be seen at a glance.
        Set1button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set2button.Font = New Font(Set2button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set3button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set4button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set5button.Font, FontStyle.Regular)
        ' ConfigSet is set before namerecall and before any row button can be pressed, because
        ' every NamingSet method branches on it to pick the slot number.
        ConfigSet = 1
        namerecall()
        ' The labels are renumbered to the block's absolute slot numbers; the row controls are
        ' reused for every block.
        Label2.Text = "Config   1 Name:"
        Label3.Text = "Config   2 Name:"
        Label4.Text = "Config   3 Name:"
        Label5.Text = "Config   4 Name:"
        Label6.Text = "Config   5 Name:"
        ' Dir returns an empty string when no file matches, so a slot without a saved name is
        ' skipped. Its text box then keeps whatever text it already held, because this handler
        ' never clears it. ConfigsPath is joined directly to "Slot Names", so it must already end
        ' with a path separator.
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot1name.txt") <> "" Then
            ' ReadToEnd returns the whole file, including any trailing line break, and that text
            ' becomes the box's text exactly as stored.
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot1name.txt")
            Slot1TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot2name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot2name.txt")
            Slot2TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot3name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot3name.txt")
            Slot3TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot4name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot4name.txt")
            Slot4TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot5name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot5name.txt")
            Slot5TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        ' checkcheckbox runs only after all five name boxes have been refreshed for the new block.
        checkcheckbox()
    End Sub
    ''' <summary>
    ''' Selects block 2. Row k shows slot 5 + k, so the rows map to slots 6 to 10 and read
    ''' slot6name.txt to slot10name.txt.
    ''' </summary>
    Private Sub Set2button_Click(sender As Object, e As EventArgs) Handles Set2button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set5button.Font, FontStyle.Regular)
        ' Any row button pressed after this resolves through the ConfigSet = 2 branch of its
        ' NamingSet method.
        ConfigSet = 2
        namerecall()
        Label2.Text = "Config   6 Name:"
        Label3.Text = "Config   7 Name:"
        Label4.Text = "Config   8 Name:"
        Label5.Text = "Config   9 Name:"
        Label6.Text = "Config 10 Name:"
        ' Example: row 1 of block 2 is slot 6, so Slot1TB is filled from slot6name.txt.
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot6name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot6name.txt")
            Slot1TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot7name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot7name.txt")
            Slot2TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot8name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot8name.txt")
            Slot3TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot9name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot9name.txt")
            Slot4TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot10name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot10name.txt")
            Slot5TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        ' Runs after the block 2 names are loaded, in the same order as the other set handlers.
        checkcheckbox()
    End Sub
    ''' <summary>
    ''' Selects block 3. Row k shows slot 10 + k, which covers slots 11 to 15.
    ''' </summary>
    Private Sub Set3button_Click(sender As Object, e As EventArgs) Handles Set3button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set5button.Font, FontStyle.Regular)
        ConfigSet = 3
        namerecall()
        Label2.Text = "Config 11 Name:"
        Label3.Text = "Config 12 Name:"
        Label4.Text = "Config 13 Name:"
        Label5.Text = "Config 14 Name:"
        Label6.Text = "Config 15 Name:"
        ' Example: row 1 is 5 × (3 − 1) + 1 = 11, so Slot1TB is filled from slot11name.txt.
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot11name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot11name.txt")
            Slot1TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot12name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot12name.txt")
            Slot2TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot13name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot13name.txt")
            Slot3TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot14name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot14name.txt")
            Slot4TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot15name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot15name.txt")
            Slot5TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        checkcheckbox()
    End Sub
    ''' <summary>
    ''' Selects block 4. Row k shows slot 15 + k, which covers slots 16 to 20.
    ''' </summary>
    Private Sub Set4button_Click(sender As Object, e As EventArgs) Handles Set4button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set5button.Font = New Font(Set5button.Font, FontStyle.Regular)
        ConfigSet = 4
        namerecall()
        Label2.Text = "Config 16 Name:"
        Label3.Text = "Config 17 Name:"
        Label4.Text = "Config 18 Name:"
        Label5.Text = "Config 19 Name:"
        Label6.Text = "Config 20 Name:"
        ' Example: row 1 is 5 × (4 − 1) + 1 = 16, so Slot1TB is filled from slot16name.txt.
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot16name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot16name.txt")
            Slot1TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot17name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot17name.txt")
            Slot2TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot18name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot18name.txt")
            Slot3TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot19name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot19name.txt")
            Slot4TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot20name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot20name.txt")
            Slot5TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        checkcheckbox()
    End Sub
    ''' <summary>
    ''' Selects block 5. Row k shows slot 20 + k, which covers slots 21 to 25, the highest slots
    ''' these handlers reach.
    ''' </summary>
    Private Sub Set5button_Click(sender As Object, e As EventArgs) Handles Set5button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set5button.Font, FontStyle.Bold)
        ConfigSet = 5
        namerecall()
        Label2.Text = "Config 21 Name:"
        Label3.Text = "Config 22 Name:"
        Label4.Text = "Config 23 Name:"
        Label5.Text = "Config 24 Name:"
        Label6.Text = "Config 25 Name:"
        ' Example: row 1 is 5 × (5 − 1) + 1 = 21, so Slot1TB is filled from slot21name.txt.
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot21name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot21name.txt")
            Slot1TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot22name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot22name.txt")
            Slot2TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot23name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot23name.txt")
            Slot3TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot24name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot24name.txt")
            Slot4TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        If Dir(ConfigsPath & "Slot Names" & "\" & "slot25name.txt") <> "" Then
            Dim objreader As New System.IO.StreamReader(ConfigsPath & "Slot Names" & "\" & "slot25name.txt")
            Slot5TB.Text = objreader.ReadToEnd
            objreader.Close()
        End If
        checkcheckbox()
    End Sub

    ' ****************************************** SAVE LOAD DELETE SELECTION SYSTEM *************************************************************
    Public Sub NamingSet1()
        ' NamingSet1 resolves row 1 for the current block. It sets slotnumber to "Slot" followed
        ' by 5 × (ConfigSet − 1) + 1, and slottext to the row's name box or, when that box is
        ' empty, a default label. If ConfigSet is outside 1 to 5, no branch matches and both
        ' fields keep their previous values.
        If ConfigSet = 1 Then
            slotnumber = "Slot1"
            ' An empty name box falls back to "Slot " plus the number, with a space, while
            ' slotnumber has no space. Example: block 1 with an empty Slot1TB gives slotnumber
            ' "Slot1" and slottext "Slot 1".
            If Slot1TB.Text = "" Then
                slottext = "Slot 1"
            Else
                slottext = Slot1TB.Text
            End If
        End If
        ' Example: block 2, row 1 gives slotnumber "Slot6". If Slot1TB reads "Race", slottext is
        ' "Race"; otherwise it is "Slot 6".
        If ConfigSet = 2 Then
            slotnumber = "Slot6"
            If Slot1TB.Text = "" Then
                slottext = "Slot 6"
            Else
                slottext = Slot1TB.Text
            End If
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot11"
            If Slot1TB.Text = "" Then
                slottext = "Slot 11"
            Else
                slottext = Slot1TB.Text
            End If
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot16"
            If Slot1TB.Text = "" Then
                slottext = "Slot 16"
            Else
                slottext = Slot1TB.Text
            End If
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot21"
            If Slot1TB.Text = "" Then
                slottext = "Slot 21"
            Else
                slottext = Slot1TB.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' NamingSet2 does the same for row 2, reading Slot2TB, so its slot number is 5 × (ConfigSet −
    ''' 1) + 2. That gives 2, 7, 12, 17 or 22.
    ''' </summary>
    Public Sub NamingSet2()
        If ConfigSet = 1 Then
            slotnumber = "Slot2"
            If Slot2TB.Text = "" Then
                slottext = "Slot 2"
            Else
                slottext = Slot2TB.Text
            End If
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot7"
            If Slot2TB.Text = "" Then
                slottext = "Slot 7"
            Else
                slottext = Slot2TB.Text
            End If
        End If
        ' Example: block 3, row 2 gives 5 × 2 + 2 = 12, so slotnumber is "Slot12" and the fallback
        ' text is "Slot 12".
        If ConfigSet = 3 Then
            slotnumber = "Slot12"
            If Slot2TB.Text = "" Then
                slottext = "Slot 12"
            Else
                slottext = Slot2TB.Text
            End If
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot17"
            If Slot2TB.Text = "" Then
                slottext = "Slot 17"
            Else
                slottext = Slot2TB.Text
            End If
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot22"
            If Slot2TB.Text = "" Then
                slottext = "Slot 22"
            Else
                slottext = Slot2TB.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' NamingSet3 handles row 3 and Slot3TB with slot number 5 × (ConfigSet − 1) + 3, which gives
    ''' 3, 8, 13, 18 or 23.
    ''' </summary>
    Public Sub NamingSet3()
        If ConfigSet = 1 Then
            slotnumber = "Slot3"
            If Slot3TB.Text = "" Then
                slottext = "Slot 3"
            Else
                slottext = Slot3TB.Text
            End If
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot8"
            If Slot3TB.Text = "" Then
                slottext = "Slot 8"
            Else
                slottext = Slot3TB.Text
            End If
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot13"
            If Slot3TB.Text = "" Then
                slottext = "Slot 13"
            Else
                slottext = Slot3TB.Text
            End If
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot18"
            If Slot3TB.Text = "" Then
                slottext = "Slot 18"
            Else
                slottext = Slot3TB.Text
            End If
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot23"
            If Slot3TB.Text = "" Then
                slottext = "Slot 23"
            Else
                slottext = Slot3TB.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' NamingSet4 handles row 4 and Slot4TB with slot number 5 × (ConfigSet − 1) + 4, which gives
    ''' 4, 9, 14, 19 or 24.
    ''' </summary>
    Public Sub NamingSet4()
        If ConfigSet = 1 Then
            slotnumber = "Slot4"
            If Slot4TB.Text = "" Then
                slottext = "Slot 4"
            Else
                slottext = Slot4TB.Text
            End If
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot9"
            If Slot4TB.Text = "" Then
                slottext = "Slot 9"
            Else
                slottext = Slot4TB.Text
            End If
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot14"
            If Slot4TB.Text = "" Then
                slottext = "Slot 14"
            Else
                slottext = Slot4TB.Text
            End If
        End If
        ' Example: block 4, row 4 gives 5 × 3 + 4 = 19, so slotnumber is "Slot19".
        If ConfigSet = 4 Then
            slotnumber = "Slot19"
            If Slot4TB.Text = "" Then
                slottext = "Slot 19"
            Else
                slottext = Slot4TB.Text
            End If
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot24"
            If Slot4TB.Text = "" Then
                slottext = "Slot 24"
            Else
                slottext = Slot4TB.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' NamingSet5 handles row 5 and Slot5TB with slot number 5 × ConfigSet, which gives 5, 10, 15,
    ''' 20 or 25.
    ''' </summary>
    Public Sub NamingSet5()
        If ConfigSet = 1 Then
            slotnumber = "Slot5"
            If Slot5TB.Text = "" Then
                slottext = "Slot 5"
            Else
                slottext = Slot5TB.Text
            End If
        End If
        If ConfigSet = 2 Then
            slotnumber = "Slot10"
            If Slot5TB.Text = "" Then
                slottext = "Slot 10"
            Else
                slottext = Slot5TB.Text
            End If
        End If
        If ConfigSet = 3 Then
            slotnumber = "Slot15"
            If Slot5TB.Text = "" Then
                slottext = "Slot 15"
            Else
                slottext = Slot5TB.Text
            End If
        End If
        If ConfigSet = 4 Then
            slotnumber = "Slot20"
            If Slot5TB.Text = "" Then
                slottext = "Slot 20"
            Else
                slottext = Slot5TB.Text
            End If
        End If
        If ConfigSet = 5 Then
            slotnumber = "Slot25"
            If Slot5TB.Text = "" Then
                slottext = "Slot 25"
            Else
                slottext = Slot5TB.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each save, load and delete handler calls its row's NamingSet first, so slotnumber and
    ''' slottext hold that row's values when the shared routine runs. Calling them in the other
    ''' order would use whichever row was resolved last.
    ''' </summary>
    Private Sub savebutton1_Click(sender As Object, e As EventArgs) Handles savebutton1.Click
        ' slottext is taken from the box's text at click time, so a name typed but not yet saved
        ' elsewhere is what this row passes on.
        NamingSet1()
        saveset()
    End Sub
    Private Sub savebutton2_Click(sender As Object, e As EventArgs) Handles savebutton2.Click
        NamingSet2()
        saveset()
    End Sub
    Private Sub savebutton3_Click(sender As Object, e As EventArgs) Handles savebutton3.Click
        NamingSet3()
        saveset()
    End Sub
    Private Sub savebutton4_Click(sender As Object, e As EventArgs) Handles savebutton4.Click
        NamingSet4()
        saveset()
    End Sub
    Private Sub savebutton5_Click(sender As Object, e As EventArgs) Handles savebutton5.Click
        NamingSet5()
        saveset()
    End Sub
    ''' <summary>
    ''' The load handlers resolve the row the same way, then call loadset with the shared fields
    ''' already set for this row.
    ''' </summary>
    Private Sub loadbutton1_Click(sender As Object, e As EventArgs) Handles loadbutton1.Click
        NamingSet1()
        loadset()
    End Sub
    Private Sub loadbutton2_Click(sender As Object, e As EventArgs) Handles loadbutton2.Click
        NamingSet2()
        loadset()
    End Sub
    Private Sub loadbutton3_Click(sender As Object, e As EventArgs) Handles loadbutton3.Click
        NamingSet3()
        loadset()
    End Sub
    Private Sub loadbutton4_Click(sender As Object, e As EventArgs) Handles loadbutton4.Click
        NamingSet4()
        loadset()
    End Sub
    Private Sub loadbutton5_Click(sender As Object, e As EventArgs) Handles loadbutton5.Click
        NamingSet5()
        loadset()
    End Sub
    ''' <summary>
    ''' The delete handlers also resolve the row first, so deleteset acts on the slot shown in this
    ''' row of the current block.
    ''' </summary>
    Private Sub Deletebutton1_Click(sender As Object, e As EventArgs) Handles Deletebutton1.Click
        NamingSet1()
        deleteset()
    End Sub
    Private Sub Deletebutton2_Click(sender As Object, e As EventArgs) Handles Deletebutton2.Click
        NamingSet2()
        deleteset()
    End Sub
    Private Sub Deletebutton3_Click(sender As Object, e As EventArgs) Handles Deletebutton3.Click
        NamingSet3()
        deleteset()
    End Sub
    Private Sub Deletebutton4_Click(sender As Object, e As EventArgs) Handles Deletebutton4.Click
        NamingSet4()
        deleteset()
    End Sub
    Private Sub Deletebutton5_Click(sender As Object, e As EventArgs) Handles Deletebutton5.Click
        NamingSet5()
        deleteset()
    End Sub
    ''' <summary>
    ''' Set1Reset returns row 1 to its idle look. It hides the row's three action buttons, restores
    ''' the name box to its full width and stops Timer1, so the timer fires at most once per
    ''' mouse-leave.
    ''' </summary>
    Sub Set1Reset()
        savebutton1.Visible = False
        loadbutton1.Visible = False
        Deletebutton1.Visible = False
        ' The idle width of 248 pixels is 70 pixels wider than the hover width of 178 set on mouse
        ' enter. Those 70 pixels are where the three buttons appear.
        Slot1TB.Size = New Size(248, 20)
        ' Turning the timer off here makes its tick one-shot; otherwise it would keep calling this
        ' reset on every interval.
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Same reset for row 2, its buttons and Timer2.
    ''' </summary>
    Sub Set2Reset()
        savebutton2.Visible = False
        loadbutton2.Visible = False
        Deletebutton2.Visible = False
        Slot2TB.Size = New Size(248, 20)
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Same reset for row 3, its buttons and Timer3.
    ''' </summary>
    Sub Set3Reset()
        savebutton3.Visible = False
        loadbutton3.Visible = False
        Deletebutton3.Visible = False
        Slot3TB.Size = New Size(248, 20)
        Timer3.Enabled = False
    End Sub
    ''' <summary>
    ''' Same reset for row 4, its buttons and Timer4.
    ''' </summary>
    Sub Set4Reset()
        savebutton4.Visible = False
        loadbutton4.Visible = False
        Deletebutton4.Visible = False
        Slot4TB.Size = New Size(248, 20)
        Timer4.Enabled = False
    End Sub
    ''' <summary>
    ''' Same reset for row 5, its buttons and Timer5.
    ''' </summary>
    Sub Set5Reset()
        savebutton5.Visible = False
        loadbutton5.Visible = False
        Deletebutton5.Visible = False
        Slot5TB.Size = New Size(248, 20)
        Timer5.Enabled = False
    End Sub
    ''' <summary>
    ''' The delayed hide for row 1. The delay is Timer1's interval, counted from the moment the
    ''' mouse leaves the row's box or one of its buttons.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Set1Reset()
    End Sub
    ''' <summary>
    ''' Each row has its own timer, so one row's pending hide does not affect the others.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Set2Reset()
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Set3Reset()
    End Sub
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Set4Reset()
    End Sub
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Set5Reset()
    End Sub
    ''' <summary>
    ''' Hovering over row 1's box stops any pending hide, shows its buttons, narrows the box to make
    ''' room, and resets every other row. Only one row shows its buttons at a time.
    ''' </summary>
    Private Sub Slot1TB_MouseEnter(sender As Object, e As EventArgs) Handles Slot1TB.MouseEnter
        ' Stopping the timer first cancels a hide that was started by an earlier mouse-leave, so
        ' moving back onto the box keeps the buttons visible.
        Timer1.Enabled = False
        savebutton1.Visible = True
        loadbutton1.Visible = True
        Deletebutton1.Visible = True
        Slot1TB.Size = New Size(178, 20)
        ' The other rows are reset straight away rather than waiting for their timers, and their
        ' timers are stopped as well.
        Set2Reset()
        Set3Reset()
        Set4Reset()
        Set5Reset()
    End Sub
    ''' <summary>
    ''' One handler covers the box and all three of its buttons. Leaving any of these four controls
    ''' starts Timer1, and only the box's MouseEnter stops it again.
    ''' </summary>
    Private Sub Slot1TB_MouseLeave(sender As Object, e As EventArgs) Handles Slot1TB.MouseLeave, savebutton1.MouseLeave, loadbutton1.MouseLeave, Deletebutton1.MouseLeave
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Same hover behaviour for row 2: show its buttons, narrow Slot2TB and reset rows 1, 3, 4 and
    ''' 5.
    ''' </summary>
    Private Sub Slot2TB_MouseEnter(sender As Object, e As EventArgs) Handles Slot2TB.MouseEnter
        Timer2.Enabled = False
        savebutton2.Visible = True
        loadbutton2.Visible = True
        Deletebutton2.Visible = True
        Slot2TB.Size = New Size(178, 20)
        Set1Reset()
        Set3Reset()
        Set4Reset()
        Set5Reset()
    End Sub
    ''' <summary>
    ''' Leaving Slot2TB or any of row 2's buttons starts Timer2's delayed hide.
    ''' </summary>
    Private Sub Slot2TB_MouseLeave(sender As Object, e As EventArgs) Handles Slot2TB.MouseLeave, savebutton2.MouseLeave, loadbutton2.MouseLeave, Deletebutton2.MouseLeave
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Same hover behaviour for row 3, resetting rows 1, 2, 4 and 5.
    ''' </summary>
    Private Sub Slot3TB_MouseEnter(sender As Object, e As EventArgs) Handles Slot3TB.MouseEnter
        Timer3.Enabled = False
        savebutton3.Visible = True
        loadbutton3.Visible = True
        Deletebutton3.Visible = True
        Slot3TB.Size = New Size(178, 20)
        Set1Reset()
        Set2Reset()
        Set4Reset()
        Set5Reset()
    End Sub
    ''' <summary>
    ''' The same four-control leave handler for row 3; the controls are listed in a different order,
    ''' which does not change the result.
    ''' </summary>
    Private Sub Slot3TB_MouseLeave(sender As Object, e As EventArgs) Handles Slot3TB.MouseLeave, Deletebutton3.MouseLeave, loadbutton3.MouseLeave, savebutton3.MouseLeave
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Same hover behaviour for row 4, resetting rows 1, 2, 3 and 5.
    ''' </summary>
    Private Sub Slot4TB_MouseEnter(sender As Object, e As EventArgs) Handles Slot4TB.MouseEnter
        Timer4.Enabled = False
        savebutton4.Visible = True
        loadbutton4.Visible = True
        Deletebutton4.Visible = True
        Slot4TB.Size = New Size(178, 20)
        Set1Reset()
        Set2Reset()
        Set3Reset()
        Set5Reset()
    End Sub
    ''' <summary>
    ''' Leaving Slot4TB or any of row 4's buttons starts Timer4.
    ''' </summary>
    Private Sub Slot4TB_MouseLeave(sender As Object, e As EventArgs) Handles Slot4TB.MouseLeave, Deletebutton4.MouseLeave, loadbutton4.MouseLeave, savebutton4.MouseLeave
        Timer4.Enabled = True
    End Sub
    ''' <summary>
    ''' Same hover behaviour for row 5, resetting rows 1 to 4.
    ''' </summary>
    Private Sub Slot5TB_MouseEnter(sender As Object, e As EventArgs) Handles Slot5TB.MouseEnter
        Timer5.Enabled = False
        savebutton5.Visible = True
        loadbutton5.Visible = True
        Deletebutton5.Visible = True
        Slot5TB.Size = New Size(178, 20)
        Set1Reset()
        Set2Reset()
        Set3Reset()
        Set4Reset()
    End Sub
    ''' <summary>
    ''' Leaving Slot5TB or any of row 5's buttons starts Timer5, which hides them when it ticks.
    ''' </summary>
    Private Sub Slot5TB_MouseLeave(sender As Object, e As EventArgs) Handles Slot5TB.MouseLeave, Deletebutton5.MouseLeave, loadbutton5.MouseLeave, savebutton5.MouseLeave
        Timer5.Enabled = True
    End Sub
    Private Sub CheckerTimer_Disposed(sender As Object, e As EventArgs) Handles CheckerTimer.Disposed
    End Sub

End Class
