''' <summary>
''' The form bolds whichever of its five set buttons was clicked last, and shows save, load and
''' delete buttons beside the first slot box while the pointer is over that box. On hover the box
''' narrows and the buttons appear. Leaving the box or any of its three buttons starts Timer1 rather
''' than hiding them at once. Entering any of the four stops the timer, so the pointer can move from
''' the box to a button without the buttons collapsing. When Timer1 ticks, it hides the buttons and
''' restores the box's width.
''' </summary>
Public Class Instructions

    Private Sub Instructions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub CheckBox1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        ' Shows the same fixed message on every click, whether the click checks or unchecks the
        ' box.
        MessageBox.Show("                ENB Series" & vbCrLf & vbCrLf & "         d3d9.dll  v0, 0, 0, 0")
    End Sub

    ''' <summary>
    ''' Each set handler bolds only its own button and sets the other four to regular, so exactly
    ''' one button is bold after any click.
    ''' </summary>
    Private Sub Set1button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set1button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Bold)
        ' Every new font is built from Set1button's current font, so all five buttons share its
        ' family and size and differ only in style.
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set1button.Font, FontStyle.Regular)
    End Sub

    Private Sub Set2button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set2button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set1button.Font, FontStyle.Regular)
    End Sub

    Private Sub Set3button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set3button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set1button.Font, FontStyle.Regular)
    End Sub

    Private Sub Set4button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set4button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Bold)
        Set5button.Font = New Font(Set1button.Font, FontStyle.Regular)
    End Sub

    Private Sub Set5button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set5button.Click
        Set1button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set2button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set3button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set4button.Font = New Font(Set1button.Font, FontStyle.Regular)
        Set5button.Font = New Font(Set1button.Font, FontStyle.Bold)
    End Sub

    Private Sub Slot1TB_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1TB.MouseEnter
        Timer1.Enabled = False
        savebutton1.Visible = True
        loadbutton1.Visible = True
        Deletebutton1.Visible = True

        ' This is 70 pixels narrower than the 248 width that Timer1_Tick restores.
        Slot1TB.Size = New Size(178, 20)
    End Sub

    ''' <summary>
    ''' Leaving only starts the delay, so a move onto a button can stop the timer before it hides
    ''' anything.
    ''' </summary>
    Private Sub Slot1TB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1TB.MouseLeave, Deletebutton1.MouseLeave, loadbutton1.MouseLeave, savebutton1.MouseLeave
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        savebutton1.Visible = False
        loadbutton1.Visible = False
        Deletebutton1.Visible = False
        Slot1TB.Size = New Size(248, 20)
        ' Disabling the timer here makes it fire once; the next MouseLeave starts it again.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Stops a pending hide but leaves the visibility and size already set by Slot1TB_MouseEnter
    ''' unchanged.
    ''' </summary>
    Private Sub Deletebutton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Deletebutton1.MouseEnter, loadbutton1.MouseEnter, savebutton1.MouseEnter
        Timer1.Enabled = False
    End Sub
End Class
