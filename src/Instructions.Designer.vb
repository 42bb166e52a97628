<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Instructions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Instructions))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Deletebutton1 = New System.Windows.Forms.Button()
        Me.loadbutton1 = New System.Windows.Forms.Button()
        Me.savebutton1 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoadThisConfigsd3d9dllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Slot1TB = New System.Windows.Forms.TextBox()
        Me.Set5button = New System.Windows.Forms.Button()
        Me.Set4button = New System.Windows.Forms.Button()
        Me.Set3button = New System.Windows.Forms.Button()
        Me.Set2button = New System.Windows.Forms.Button()
        Me.Set1button = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ini_checker_button = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label6.Location = New System.Drawing.Point(7, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(223, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "-  Make sure your selected game isn't running."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(302, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "-  A list of file names will be displayed if any have been deleted."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "-  Click the 'Remove' button to delete an installed config."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(7, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "-  Make sure your game install directory is pointed to the right place."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(485, 26)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "-  To use the 'Config Slots', make sure an ENB/FXAA/SweetFX setup is active in yo" & _
            "ur game directory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Select one of the 'Sets', then choose o" & _
            "ne of the 'Slots' you want to save the config in." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(561, 39)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(564, 26)
        Me.Label8.TabIndex = 26
        Me.Label8.Tag = "1"
        Me.Label8.Text = "-  Once you have saved an ENB/FXAA/SweetFX config to a save slot, the checkbox wi" & _
            "ll be ticked to show that slot is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   being used."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(578, 26)
        Me.Label9.TabIndex = 27
        Me.Label9.Tag = "1"
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Tag = "1"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Deletebutton1)
        Me.Panel1.Controls.Add(Me.loadbutton1)
        Me.Panel1.Controls.Add(Me.savebutton1)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.Slot1TB)
        Me.Panel1.Controls.Add(Me.Set5button)
        Me.Panel1.Controls.Add(Me.Set4button)
        Me.Panel1.Controls.Add(Me.Set3button)
        Me.Panel1.Controls.Add(Me.Set2button)
        Me.Panel1.Controls.Add(Me.Set1button)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(7, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(589, 239)
        Me.Panel1.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 212)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(410, 13)
        Me.Label29.TabIndex = 75
        Me.Label29.Tag = "1"
        Me.Label29.Text = "-  Right clicking a 'Set' button allows you to delete ALL the configs in the sele" & _
            "cted set."
        '
        'Deletebutton1
        '
        Me.Deletebutton1.BackgroundImage = CType(resources.GetObject("Deletebutton1.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton1.Location = New System.Drawing.Point(409, 35)
        Me.Deletebutton1.Name = "Deletebutton1"
        Me.Deletebutton1.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton1.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.Deletebutton1, "Delete")
        Me.Deletebutton1.UseVisualStyleBackColor = True
        Me.Deletebutton1.Visible = False
        '
        'loadbutton1
        '
        Me.loadbutton1.BackgroundImage = CType(resources.GetObject("loadbutton1.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton1.Location = New System.Drawing.Point(386, 35)
        Me.loadbutton1.Name = "loadbutton1"
        Me.loadbutton1.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton1.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.loadbutton1, "Load")
        Me.loadbutton1.UseVisualStyleBackColor = True
        Me.loadbutton1.Visible = False
        '
        'savebutton1
        '
        Me.savebutton1.BackgroundImage = CType(resources.GetObject("savebutton1.BackgroundImage"), System.Drawing.Image)
        Me.savebutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton1.Location = New System.Drawing.Point(363, 35)
        Me.savebutton1.Name = "savebutton1"
        Me.savebutton1.Size = New System.Drawing.Size(22, 22)
        Me.savebutton1.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.savebutton1, "Save")
        Me.savebutton1.UseVisualStyleBackColor = True
        Me.savebutton1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Location = New System.Drawing.Point(98, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Config  1 Name:"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoCheck = False
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.Location = New System.Drawing.Point(434, 39)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 70
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadThisConfigsd3d9dllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 26)
        '
        'LoadThisConfigsd3d9dllToolStripMenuItem
        '
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Name = "LoadThisConfigsd3d9dllToolStripMenuItem"
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Text = "Load this configs 'd3d9.dll'?"
        '
        'Slot1TB
        '
        Me.Slot1TB.Location = New System.Drawing.Point(182, 36)
        Me.Slot1TB.Name = "Slot1TB"
        Me.Slot1TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot1TB.TabIndex = 69
        '
        'Set5button
        '
        Me.Set5button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set5button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set5button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set5button.Location = New System.Drawing.Point(380, 7)
        Me.Set5button.Name = "Set5button"
        Me.Set5button.Size = New System.Drawing.Size(69, 23)
        Me.Set5button.TabIndex = 68
        Me.Set5button.Text = "Set 5"
        Me.Set5button.UseVisualStyleBackColor = True
        '
        'Set4button
        '
        Me.Set4button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set4button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set4button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set4button.Location = New System.Drawing.Point(310, 7)
        Me.Set4button.Name = "Set4button"
        Me.Set4button.Size = New System.Drawing.Size(69, 23)
        Me.Set4button.TabIndex = 67
        Me.Set4button.Text = "Set 4"
        Me.Set4button.UseVisualStyleBackColor = True
        '
        'Set3button
        '
        Me.Set3button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set3button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set3button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set3button.Location = New System.Drawing.Point(240, 7)
        Me.Set3button.Name = "Set3button"
        Me.Set3button.Size = New System.Drawing.Size(69, 23)
        Me.Set3button.TabIndex = 66
        Me.Set3button.Text = "Set 3"
        Me.Set3button.UseVisualStyleBackColor = True
        '
        'Set2button
        '
        Me.Set2button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set2button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Set2button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set2button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set2button.Location = New System.Drawing.Point(169, 7)
        Me.Set2button.Name = "Set2button"
        Me.Set2button.Size = New System.Drawing.Size(70, 23)
        Me.Set2button.TabIndex = 65
        Me.Set2button.Text = "Set 2"
        Me.Set2button.UseVisualStyleBackColor = True
        '
        'Set1button
        '
        Me.Set1button.BackColor = System.Drawing.SystemColors.Control
        Me.Set1button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set1button.FlatAppearance.BorderSize = 2
        Me.Set1button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set1button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set1button.Location = New System.Drawing.Point(99, 7)
        Me.Set1button.Name = "Set1button"
        Me.Set1button.Size = New System.Drawing.Size(69, 23)
        Me.Set1button.TabIndex = 64
        Me.Set1button.Text = "Set 1"
        Me.Set1button.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 194)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(480, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Tag = "1"
        Me.Label18.Text = "-  There are 5 Sets to select, each having 5 different slots to choose from, givi" & _
            "ng you 25 slots in total."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Tag = "1"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.RemoveButton)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(7, 281)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(339, 154)
        Me.Panel2.TabIndex = 33
        '
        'RemoveButton
        '
        Me.RemoveButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveButton.ForeColor = System.Drawing.SystemColors.Desktop
        Me.RemoveButton.Image = CType(resources.GetObject("RemoveButton.Image"), System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(25, 89)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(284, 54)
        Me.RemoveButton.TabIndex = 23
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Config Sets and Slots"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 266)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Remove Button"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.ini_checker_button)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(352, 281)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(243, 154)
        Me.Panel3.TabIndex = 34
        '
        'ini_checker_button
        '
        Me.ini_checker_button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ini_checker_button.Image = CType(resources.GetObject("ini_checker_button.Image"), System.Drawing.Image)
        Me.ini_checker_button.Location = New System.Drawing.Point(92, 89)
        Me.ini_checker_button.Name = "ini_checker_button"
        Me.ini_checker_button.Size = New System.Drawing.Size(60, 54)
        Me.ini_checker_button.TabIndex = 43
        Me.ini_checker_button.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(235, 39)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "-  It will then check if you have the required .ini" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   settings and g" & _
            "ives you the options to change it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   right from this window."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(217, 26)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "-  Pressing this button opens a checklist from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   your 'SkyrimPrefs.ini' file."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(349, 266)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(209, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "SkyrimPrefs.ini Button (Skyrim Only)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(599, 266)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(137, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Game Launcher Button"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Location = New System.Drawing.Point(602, 281)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(243, 154)
        Me.Panel4.TabIndex = 38
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(91, 89)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 54)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "11"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(236, 39)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "-  For Skyrim, If you have SKSE installed, it will" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   check for that before launching" & _
            ", and will " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   launch 'skse_loader.exe' instead of 'TESV.exe'"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(232, 26)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "-  Pressing this button launches your game right " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    from the manager."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(599, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(245, 13)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Version Checking and Loading of d3dX.dll"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Location = New System.Drawing.Point(602, 22)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(243, 239)
        Me.Panel5.TabIndex = 40
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoCheck = False
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(115, 208)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(237, 26)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "   Clicking this checkbox will display what version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   d3dX.dll that config is holding." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(240, 39)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "   It will display the file version and tell you what" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   kind of config its used for. If not ho" & _
            "wever, this " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   will display what kind of config has been saved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(216, 26)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "   Clicking this will load the single d3d9.dll file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   from the config, t" & _
            "o your game directory."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 123)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(226, 39)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "-  Right-clicking the checkbox will bring up a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   context menu to load in the d3dX.dl" & _
            "l from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   corresponding config slot."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(227, 26)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "-  A checkbox will be ticked next to the naming" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   field of a config, if that config slot i" & _
            "s in use."
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'Instructions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 441)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Instructions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "How to use the ENB FXAA SweetFX Manager"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ini_checker_button As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoadThisConfigsd3d9dllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Set5button As System.Windows.Forms.Button
    Friend WithEvents Set4button As System.Windows.Forms.Button
    Friend WithEvents Set3button As System.Windows.Forms.Button
    Friend WithEvents Set2button As System.Windows.Forms.Button
    Friend WithEvents Set1button As System.Windows.Forms.Button
    Friend WithEvents Deletebutton1 As System.Windows.Forms.Button
    Friend WithEvents loadbutton1 As System.Windows.Forms.Button
    Friend WithEvents savebutton1 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Slot1TB As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
