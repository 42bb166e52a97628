Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ContextUninstall = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UninstallManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GameDirButton = New System.Windows.Forms.Button()
        Me.GameDir = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxd3d9 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Slot1TB = New System.Windows.Forms.TextBox()
        Me.Slot2TB = New System.Windows.Forms.TextBox()
        Me.Slot3TB = New System.Windows.Forms.TextBox()
        Me.Slot4TB = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoadThisConfigsd3d9dllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.feedback = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DLLButton = New System.Windows.Forms.Button()
        Me.ConfigDir = New System.Windows.Forms.TextBox()
        Me.ConfigDirButton = New System.Windows.Forms.Button()
        Me.Donate = New System.Windows.Forms.LinkLabel()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.ReselectGameButton = New System.Windows.Forms.Button()
        Me.Deletebutton1 = New System.Windows.Forms.Button()
        Me.loadbutton1 = New System.Windows.Forms.Button()
        Me.savebutton1 = New System.Windows.Forms.Button()
        Me.Deletebutton5 = New System.Windows.Forms.Button()
        Me.loadbutton5 = New System.Windows.Forms.Button()
        Me.savebutton5 = New System.Windows.Forms.Button()
        Me.Deletebutton4 = New System.Windows.Forms.Button()
        Me.loadbutton4 = New System.Windows.Forms.Button()
        Me.savebutton4 = New System.Windows.Forms.Button()
        Me.Deletebutton3 = New System.Windows.Forms.Button()
        Me.loadbutton3 = New System.Windows.Forms.Button()
        Me.savebutton3 = New System.Windows.Forms.Button()
        Me.Deletebutton2 = New System.Windows.Forms.Button()
        Me.loadbutton2 = New System.Windows.Forms.Button()
        Me.savebutton2 = New System.Windows.Forms.Button()
        Me.ini_checker_button = New System.Windows.Forms.Button()
        Me.ButtonLoadGame = New System.Windows.Forms.Button()
        Me.endorseimage = New System.Windows.Forms.PictureBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip6 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetFilestxtToTheDefaultListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ContextRunHigh = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunGameInHighCpuPriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Slot5TB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Set1button = New System.Windows.Forms.Button()
        Me.DELset1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSet1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Set2button = New System.Windows.Forms.Button()
        Me.DELset2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllConfigsFromSet2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Set3button = New System.Windows.Forms.Button()
        Me.DELset3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllConfigsFromSet3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Set4button = New System.Windows.Forms.Button()
        Me.DELset4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllConfigsFromSet4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Set5button = New System.Windows.Forms.Button()
        Me.DELset5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllConfigsFromSet5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshDetection = New System.Windows.Forms.Timer(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ContextUninstall.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.ContextMenuStrip5.SuspendLayout()
        CType(Me.endorseimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip6.SuspendLayout()
        Me.ContextRunHigh.SuspendLayout()
        Me.DELset1.SuspendLayout()
        Me.DELset2.SuspendLayout()
        Me.DELset3.SuspendLayout()
        Me.DELset4.SuspendLayout()
        Me.DELset5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextUninstall
        '
        Me.ContextUninstall.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UninstallManagerToolStripMenuItem})
        Me.ContextUninstall.Name = "ContextUninstall"
        Me.ContextUninstall.Size = New System.Drawing.Size(176, 26)
        '
        'UninstallManagerToolStripMenuItem
        '
        Me.UninstallManagerToolStripMenuItem.Name = "UninstallManagerToolStripMenuItem"
        Me.UninstallManagerToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.UninstallManagerToolStripMenuItem.Text = "Uninstall Manager?"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Location = New System.Drawing.Point(356, 110)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(248, 315)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(4, 434)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(107, 15)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Created by peltevik"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Loads to mod authors NexusMods page")
        '
        'GameDirButton
        '
        Me.GameDirButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GameDirButton.Location = New System.Drawing.Point(581, 18)
        Me.GameDirButton.Name = "GameDirButton"
        Me.GameDirButton.Size = New System.Drawing.Size(24, 20)
        Me.GameDirButton.TabIndex = 7
        Me.GameDirButton.Text = "..."
        Me.ToolTip1.SetToolTip(Me.GameDirButton, "Select your Skyrim directory using this button")
        Me.GameDirButton.UseVisualStyleBackColor = True
        '
        'GameDir
        '
        Me.GameDir.AcceptsReturn = True
        Me.GameDir.AcceptsTab = True
        Me.GameDir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GameDir.Location = New System.Drawing.Point(356, 18)
        Me.GameDir.Name = "GameDir"
        Me.GameDir.Size = New System.Drawing.Size(222, 20)
        Me.GameDir.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.GameDir, "Double click to open the displayed directory")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(353, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Game directory:"
        '
        'CheckBoxd3d9
        '
        Me.CheckBoxd3d9.AutoSize = True
        Me.CheckBoxd3d9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxd3d9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxd3d9.Location = New System.Drawing.Point(359, 86)
        Me.CheckBoxd3d9.Name = "CheckBoxd3d9"
        Me.CheckBoxd3d9.Size = New System.Drawing.Size(111, 17)
        Me.CheckBoxd3d9.TabIndex = 15
        Me.CheckBoxd3d9.Text = "Keep d3d9.dll?"
        Me.ToolTip1.SetToolTip(Me.CheckBoxd3d9, "Check this to stop the main 'd3dX.dll' file and 'enbhost.exe' from being deleted")
        Me.CheckBoxd3d9.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.MediumBlue
        Me.LinkLabel2.Location = New System.Drawing.Point(267, 434)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(86, 15)
        Me.LinkLabel2.TabIndex = 20
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = ""
        Me.LinkLabel2.Text = "Go to Mod page"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Loads to this applications NexusMods page")
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel3.Location = New System.Drawing.Point(111, 434)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(63, 15)
        Me.LinkLabel3.TabIndex = 22
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Instructions"
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, "Opens Help page")
        '
        'Slot1TB
        '
        Me.Slot1TB.Location = New System.Drawing.Point(87, 226)
        Me.Slot1TB.Name = "Slot1TB"
        Me.Slot1TB.ReadOnly = True
        Me.Slot1TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot1TB.TabIndex = 23
        '
        'Slot2TB
        '
        Me.Slot2TB.Location = New System.Drawing.Point(87, 253)
        Me.Slot2TB.Name = "Slot2TB"
        Me.Slot2TB.ReadOnly = True
        Me.Slot2TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot2TB.TabIndex = 24
        '
        'Slot3TB
        '
        Me.Slot3TB.Location = New System.Drawing.Point(87, 280)
        Me.Slot3TB.Name = "Slot3TB"
        Me.Slot3TB.ReadOnly = True
        Me.Slot3TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot3TB.TabIndex = 25
        '
        'Slot4TB
        '
        Me.Slot4TB.Location = New System.Drawing.Point(87, 307)
        Me.Slot4TB.Name = "Slot4TB"
        Me.Slot4TB.ReadOnly = True
        Me.Slot4TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot4TB.TabIndex = 26
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoCheck = False
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(339, 229)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadThisConfigsd3d9dllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(222, 26)
        '
        'LoadThisConfigsd3d9dllToolStripMenuItem
        '
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Name = "LoadThisConfigsd3d9dllToolStripMenuItem"
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.LoadThisConfigsd3d9dllToolStripMenuItem.Text = "Load this configs 'd3dX.dll'?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Location = New System.Drawing.Point(2, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Config   1 Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Location = New System.Drawing.Point(2, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Config   2 Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Config   3 Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Location = New System.Drawing.Point(2, 310)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Config   4 Name:"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoCheck = False
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.Location = New System.Drawing.Point(339, 256)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.CheckBox2, resources.GetString("CheckBox2.ToolTip"))
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(222, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem1.Text = "Load this configs 'd3dX.dll'?"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoCheck = False
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox3.Location = New System.Drawing.Point(339, 283)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.CheckBox3, resources.GetString("CheckBox3.ToolTip"))
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(222, 26)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem2.Text = "Load this configs 'd3dX.dll'?"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoCheck = False
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ContextMenuStrip = Me.ContextMenuStrip4
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox4.Location = New System.Drawing.Point(339, 310)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.CheckBox4, resources.GetString("CheckBox4.ToolTip"))
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(222, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem3.Text = "Load this configs 'd3dX.dll'?"
        '
        'feedback
        '
        Me.feedback.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.feedback.BackColor = System.Drawing.SystemColors.Control
        Me.feedback.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.feedback.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.feedback.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feedback.ForeColor = System.Drawing.Color.Black
        Me.feedback.Location = New System.Drawing.Point(360, 408)
        Me.feedback.Name = "feedback"
        Me.feedback.ReadOnly = True
        Me.feedback.Size = New System.Drawing.Size(223, 13)
        Me.feedback.TabIndex = 36
        Me.feedback.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoCheck = False
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.ContextMenuStrip = Me.ContextMenuStrip5
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox5.Location = New System.Drawing.Point(339, 337)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.CheckBox5, resources.GetString("CheckBox5.ToolTip"))
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(222, 26)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem4.Text = "Load this configs 'd3dX.dll'?"
        '
        'DLLButton
        '
        Me.DLLButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DLLButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DLLButton.Location = New System.Drawing.Point(539, 2)
        Me.DLLButton.Name = "DLLButton"
        Me.DLLButton.Size = New System.Drawing.Size(66, 15)
        Me.DLLButton.TabIndex = 43
        Me.DLLButton.Text = "d3d9.dll's"
        Me.ToolTip1.SetToolTip(Me.DLLButton, "Opens the directory where you can find your saved 'd3d9.dll's")
        Me.DLLButton.UseVisualStyleBackColor = True
        '
        'ConfigDir
        '
        Me.ConfigDir.AcceptsReturn = True
        Me.ConfigDir.AcceptsTab = True
        Me.ConfigDir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfigDir.Location = New System.Drawing.Point(356, 57)
        Me.ConfigDir.Name = "ConfigDir"
        Me.ConfigDir.ReadOnly = True
        Me.ConfigDir.Size = New System.Drawing.Size(222, 20)
        Me.ConfigDir.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.ConfigDir, "Double click to open the displayed directory")
        '
        'ConfigDirButton
        '
        Me.ConfigDirButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfigDirButton.Location = New System.Drawing.Point(581, 57)
        Me.ConfigDirButton.Name = "ConfigDirButton"
        Me.ConfigDirButton.Size = New System.Drawing.Size(24, 20)
        Me.ConfigDirButton.TabIndex = 65
        Me.ConfigDirButton.Text = "..."
        Me.ToolTip1.SetToolTip(Me.ConfigDirButton, "Select your Skyrim directory using this button")
        Me.ConfigDirButton.UseVisualStyleBackColor = True
        '
        'Donate
        '
        Me.Donate.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.Donate.AutoSize = True
        Me.Donate.BackColor = System.Drawing.SystemColors.Control
        Me.Donate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Donate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Donate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Donate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Donate.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Donate.LinkColor = System.Drawing.Color.Black
        Me.Donate.Location = New System.Drawing.Point(223, 434)
        Me.Donate.Name = "Donate"
        Me.Donate.Size = New System.Drawing.Size(44, 15)
        Me.Donate.TabIndex = 69
        Me.Donate.TabStop = True
        Me.Donate.Tag = ""
        Me.Donate.Text = "Donate"
        Me.ToolTip1.SetToolTip(Me.Donate, "Donate to peltevik")
        '
        'RemoveButton
        '
        Me.RemoveButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveButton.ForeColor = System.Drawing.SystemColors.Desktop
        Me.RemoveButton.Image = CType(resources.GetObject("RemoveButton.Image"), System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(3, 357)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(246, 50)
        Me.RemoveButton.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.RemoveButton, "Removes ALL instances of ENB, FXAA and SweetFX from the chosen directory")
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'ReselectGameButton
        '
        Me.ReselectGameButton.BackColor = System.Drawing.Color.Transparent
        Me.ReselectGameButton.BackgroundImage = My.Resources.Resources.Reset_ICON
        Me.ReselectGameButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ReselectGameButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReselectGameButton.Location = New System.Drawing.Point(7, 7)
        Me.ReselectGameButton.Margin = New System.Windows.Forms.Padding(1)
        Me.ReselectGameButton.Name = "ReselectGameButton"
        Me.ReselectGameButton.Size = New System.Drawing.Size(22, 22)
        Me.ReselectGameButton.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.ReselectGameButton, "Select another game to manage")
        Me.ReselectGameButton.UseVisualStyleBackColor = False
        '
        'Deletebutton1
        '
        Me.Deletebutton1.BackgroundImage = CType(resources.GetObject("Deletebutton1.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton1.Location = New System.Drawing.Point(314, 225)
        Me.Deletebutton1.Name = "Deletebutton1"
        Me.Deletebutton1.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton1.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.Deletebutton1, "Delete")
        Me.Deletebutton1.UseVisualStyleBackColor = True
        Me.Deletebutton1.Visible = False
        '
        'loadbutton1
        '
        Me.loadbutton1.BackgroundImage = CType(resources.GetObject("loadbutton1.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton1.Location = New System.Drawing.Point(291, 225)
        Me.loadbutton1.Name = "loadbutton1"
        Me.loadbutton1.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton1.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.loadbutton1, "Load")
        Me.loadbutton1.UseVisualStyleBackColor = True
        Me.loadbutton1.Visible = False
        '
        'savebutton1
        '
        Me.savebutton1.BackgroundImage = CType(resources.GetObject("savebutton1.BackgroundImage"), System.Drawing.Image)
        Me.savebutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton1.Location = New System.Drawing.Point(268, 225)
        Me.savebutton1.Name = "savebutton1"
        Me.savebutton1.Size = New System.Drawing.Size(22, 22)
        Me.savebutton1.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.savebutton1, "Save")
        Me.savebutton1.UseVisualStyleBackColor = True
        Me.savebutton1.Visible = False
        '
        'Deletebutton5
        '
        Me.Deletebutton5.BackgroundImage = CType(resources.GetObject("Deletebutton5.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton5.Location = New System.Drawing.Point(314, 333)
        Me.Deletebutton5.Name = "Deletebutton5"
        Me.Deletebutton5.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton5.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.Deletebutton5, "Delete")
        Me.Deletebutton5.UseVisualStyleBackColor = True
        Me.Deletebutton5.Visible = False
        '
        'loadbutton5
        '
        Me.loadbutton5.BackgroundImage = CType(resources.GetObject("loadbutton5.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton5.Location = New System.Drawing.Point(291, 333)
        Me.loadbutton5.Name = "loadbutton5"
        Me.loadbutton5.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton5.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.loadbutton5, "Load")
        Me.loadbutton5.UseVisualStyleBackColor = True
        Me.loadbutton5.Visible = False
        '
        'savebutton5
        '
        Me.savebutton5.BackgroundImage = CType(resources.GetObject("savebutton5.BackgroundImage"), System.Drawing.Image)
        Me.savebutton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton5.Location = New System.Drawing.Point(268, 333)
        Me.savebutton5.Name = "savebutton5"
        Me.savebutton5.Size = New System.Drawing.Size(22, 22)
        Me.savebutton5.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.savebutton5, "Save")
        Me.savebutton5.UseVisualStyleBackColor = True
        Me.savebutton5.Visible = False
        '
        'Deletebutton4
        '
        Me.Deletebutton4.BackgroundImage = CType(resources.GetObject("Deletebutton4.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton4.Location = New System.Drawing.Point(314, 306)
        Me.Deletebutton4.Name = "Deletebutton4"
        Me.Deletebutton4.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton4.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.Deletebutton4, "Delete")
        Me.Deletebutton4.UseVisualStyleBackColor = True
        Me.Deletebutton4.Visible = False
        '
        'loadbutton4
        '
        Me.loadbutton4.BackgroundImage = CType(resources.GetObject("loadbutton4.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton4.Location = New System.Drawing.Point(291, 306)
        Me.loadbutton4.Name = "loadbutton4"
        Me.loadbutton4.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton4.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.loadbutton4, "Load")
        Me.loadbutton4.UseVisualStyleBackColor = True
        Me.loadbutton4.Visible = False
        '
        'savebutton4
        '
        Me.savebutton4.BackgroundImage = CType(resources.GetObject("savebutton4.BackgroundImage"), System.Drawing.Image)
        Me.savebutton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton4.Location = New System.Drawing.Point(268, 306)
        Me.savebutton4.Name = "savebutton4"
        Me.savebutton4.Size = New System.Drawing.Size(22, 22)
        Me.savebutton4.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.savebutton4, "Save")
        Me.savebutton4.UseVisualStyleBackColor = True
        Me.savebutton4.Visible = False
        '
        'Deletebutton3
        '
        Me.Deletebutton3.BackgroundImage = CType(resources.GetObject("Deletebutton3.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton3.Location = New System.Drawing.Point(314, 279)
        Me.Deletebutton3.Name = "Deletebutton3"
        Me.Deletebutton3.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton3.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.Deletebutton3, "Delete")
        Me.Deletebutton3.UseVisualStyleBackColor = True
        Me.Deletebutton3.Visible = False
        '
        'loadbutton3
        '
        Me.loadbutton3.BackgroundImage = CType(resources.GetObject("loadbutton3.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton3.Location = New System.Drawing.Point(291, 279)
        Me.loadbutton3.Name = "loadbutton3"
        Me.loadbutton3.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton3.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.loadbutton3, "Load")
        Me.loadbutton3.UseVisualStyleBackColor = True
        Me.loadbutton3.Visible = False
        '
        'savebutton3
        '
        Me.savebutton3.BackgroundImage = CType(resources.GetObject("savebutton3.BackgroundImage"), System.Drawing.Image)
        Me.savebutton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton3.Location = New System.Drawing.Point(268, 279)
        Me.savebutton3.Name = "savebutton3"
        Me.savebutton3.Size = New System.Drawing.Size(22, 22)
        Me.savebutton3.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.savebutton3, "Save")
        Me.savebutton3.UseVisualStyleBackColor = True
        Me.savebutton3.Visible = False
        '
        'Deletebutton2
        '
        Me.Deletebutton2.BackgroundImage = CType(resources.GetObject("Deletebutton2.BackgroundImage"), System.Drawing.Image)
        Me.Deletebutton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Deletebutton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Deletebutton2.Location = New System.Drawing.Point(314, 252)
        Me.Deletebutton2.Name = "Deletebutton2"
        Me.Deletebutton2.Size = New System.Drawing.Size(22, 22)
        Me.Deletebutton2.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.Deletebutton2, "Delete")
        Me.Deletebutton2.UseVisualStyleBackColor = True
        Me.Deletebutton2.Visible = False
        '
        'loadbutton2
        '
        Me.loadbutton2.BackgroundImage = CType(resources.GetObject("loadbutton2.BackgroundImage"), System.Drawing.Image)
        Me.loadbutton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.loadbutton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loadbutton2.Location = New System.Drawing.Point(291, 252)
        Me.loadbutton2.Name = "loadbutton2"
        Me.loadbutton2.Size = New System.Drawing.Size(22, 22)
        Me.loadbutton2.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.loadbutton2, "Load")
        Me.loadbutton2.UseVisualStyleBackColor = True
        Me.loadbutton2.Visible = False
        '
        'savebutton2
        '
        Me.savebutton2.BackgroundImage = CType(resources.GetObject("savebutton2.BackgroundImage"), System.Drawing.Image)
        Me.savebutton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.savebutton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.savebutton2.Location = New System.Drawing.Point(268, 252)
        Me.savebutton2.Name = "savebutton2"
        Me.savebutton2.Size = New System.Drawing.Size(22, 22)
        Me.savebutton2.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.savebutton2, "Save")
        Me.savebutton2.UseVisualStyleBackColor = True
        Me.savebutton2.Visible = False
        '
        'ini_checker_button
        '
        Me.ini_checker_button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ini_checker_button.Image = CType(resources.GetObject("ini_checker_button.Image"), System.Drawing.Image)
        Me.ini_checker_button.Location = New System.Drawing.Point(251, 357)
        Me.ini_checker_button.Name = "ini_checker_button"
        Me.ini_checker_button.Size = New System.Drawing.Size(50, 50)
        Me.ini_checker_button.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.ini_checker_button, "Make small and quick edits to your 'SkyrimPrefs.ini'")
        Me.ini_checker_button.UseVisualStyleBackColor = True
        '
        'ButtonLoadGame
        '
        Me.ButtonLoadGame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonLoadGame.ContextMenuStrip = Me.ContextRunHigh
        Me.ButtonLoadGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadGame.Location = New System.Drawing.Point(303, 357)
        Me.ButtonLoadGame.Name = "ButtonLoadGame"
        Me.ButtonLoadGame.Size = New System.Drawing.Size(50, 50)
        Me.ButtonLoadGame.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.ButtonLoadGame, "Loads Game")
        Me.ButtonLoadGame.UseVisualStyleBackColor = True
        '
        'endorseimage
        '
        Me.endorseimage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.endorseimage.Image = CType(resources.GetObject("endorseimage.Image"), System.Drawing.Image)
        Me.endorseimage.Location = New System.Drawing.Point(474, 79)
        Me.endorseimage.Name = "endorseimage"
        Me.endorseimage.Size = New System.Drawing.Size(130, 29)
        Me.endorseimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.endorseimage.TabIndex = 14
        Me.endorseimage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.endorseimage, "A friendly reminder to Endorse the mod if you are finding this at all usefull" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(also opens the main mod page so you can Endorse if you haven't already)")
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel5.Location = New System.Drawing.Point(174, 434)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(49, 15)
        Me.LinkLabel5.TabIndex = 70
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Tag = ""
        Me.LinkLabel5.Text = "Uninstall"
        Me.ToolTip1.SetToolTip(Me.LinkLabel5, "Uninstall Manager")
        '
        'Button3
        '
        Me.Button3.ContextMenuStrip = Me.ContextMenuStrip6
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(502, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 15)
        Me.Button3.TabIndex = 64
        Me.Button3.Text = "files"
        Me.ToolTip1.SetToolTip(Me.Button3, "Opens the files list for manual edits")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetFilestxtToTheDefaultListToolStripMenuItem})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip6"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(240, 26)
        '
        'ResetFilestxtToTheDefaultListToolStripMenuItem
        '
        Me.ResetFilestxtToTheDefaultListToolStripMenuItem.Name = "ResetFilestxtToTheDefaultListToolStripMenuItem"
        Me.ResetFilestxtToTheDefaultListToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ResetFilestxtToTheDefaultListToolStripMenuItem.Text = "Reset files.txt to the default list?"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(3, 409)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 17)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Created by peltevik"
        Me.ToolTip1.SetToolTip(Me.Button1, "Loads to mod authors NexusMods page")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(110, 409)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(63, 17)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Instructions"
        Me.ToolTip1.SetToolTip(Me.Button2, "Opens help page")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Location = New System.Drawing.Point(173, 409)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 17)
        Me.Button4.TabIndex = 73
        Me.Button4.Text = "Uninstall"
        Me.ToolTip1.SetToolTip(Me.Button4, "Uninstall Manager")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Location = New System.Drawing.Point(222, 409)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(45, 17)
        Me.Button5.TabIndex = 74
        Me.Button5.Text = "Donate"
        Me.ToolTip1.SetToolTip(Me.Button5, "Donate to peltevik")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button6.Location = New System.Drawing.Point(267, 409)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(86, 17)
        Me.Button6.TabIndex = 75
        Me.Button6.Text = "Go to mod page"
        Me.ToolTip1.SetToolTip(Me.Button6, "Loads to this applications NexusMods page")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ContextRunHigh
        '
        Me.ContextRunHigh.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunGameInHighCpuPriorityToolStripMenuItem})
        Me.ContextRunHigh.Name = "ContextRunHigh"
        Me.ContextRunHigh.Size = New System.Drawing.Size(218, 26)
        '
        'RunGameInHighCpuPriorityToolStripMenuItem
        '
        Me.RunGameInHighCpuPriorityToolStripMenuItem.Name = "RunGameInHighCpuPriorityToolStripMenuItem"
        Me.RunGameInHighCpuPriorityToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.RunGameInHighCpuPriorityToolStripMenuItem.Text = "Run game in 'High Priority'"
        '
        'Slot5TB
        '
        Me.Slot5TB.Location = New System.Drawing.Point(87, 334)
        Me.Slot5TB.Name = "Slot5TB"
        Me.Slot5TB.ReadOnly = True
        Me.Slot5TB.Size = New System.Drawing.Size(248, 20)
        Me.Slot5TB.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Location = New System.Drawing.Point(2, 337)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Config   5 Name:"
        '
        'Set1button
        '
        Me.Set1button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set1button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Set1button.ContextMenuStrip = Me.DELset1
        Me.Set1button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set1button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set1button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set1button.Location = New System.Drawing.Point(3, 200)
        Me.Set1button.Name = "Set1button"
        Me.Set1button.Size = New System.Drawing.Size(69, 23)
        Me.Set1button.TabIndex = 44
        Me.Set1button.Text = "Set 1"
        Me.Set1button.UseVisualStyleBackColor = True
        '
        'DELset1
        '
        Me.DELset1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteSet1ToolStripMenuItem})
        Me.DELset1.Name = "DELset1"
        Me.DELset1.Size = New System.Drawing.Size(227, 26)
        '
        'DeleteSet1ToolStripMenuItem
        '
        Me.DeleteSet1ToolStripMenuItem.Name = "DeleteSet1ToolStripMenuItem"
        Me.DeleteSet1ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteSet1ToolStripMenuItem.Text = "Delete all configs from Set 1?"
        '
        'Set2button
        '
        Me.Set2button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set2button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Set2button.ContextMenuStrip = Me.DELset2
        Me.Set2button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set2button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set2button.Location = New System.Drawing.Point(73, 200)
        Me.Set2button.Name = "Set2button"
        Me.Set2button.Size = New System.Drawing.Size(70, 23)
        Me.Set2button.TabIndex = 45
        Me.Set2button.Text = "Set 2"
        Me.Set2button.UseVisualStyleBackColor = True
        '
        'DELset2
        '
        Me.DELset2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllConfigsFromSet2ToolStripMenuItem})
        Me.DELset2.Name = "DELset2"
        Me.DELset2.Size = New System.Drawing.Size(227, 26)
        '
        'DeleteAllConfigsFromSet2ToolStripMenuItem
        '
        Me.DeleteAllConfigsFromSet2ToolStripMenuItem.Name = "DeleteAllConfigsFromSet2ToolStripMenuItem"
        Me.DeleteAllConfigsFromSet2ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteAllConfigsFromSet2ToolStripMenuItem.Text = "Delete all configs from Set 2?"
        '
        'Set3button
        '
        Me.Set3button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set3button.ContextMenuStrip = Me.DELset3
        Me.Set3button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set3button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set3button.Location = New System.Drawing.Point(144, 200)
        Me.Set3button.Name = "Set3button"
        Me.Set3button.Size = New System.Drawing.Size(69, 23)
        Me.Set3button.TabIndex = 48
        Me.Set3button.Text = "Set 3"
        Me.Set3button.UseVisualStyleBackColor = True
        '
        'DELset3
        '
        Me.DELset3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllConfigsFromSet3ToolStripMenuItem})
        Me.DELset3.Name = "DELset2"
        Me.DELset3.Size = New System.Drawing.Size(227, 26)
        '
        'DeleteAllConfigsFromSet3ToolStripMenuItem
        '
        Me.DeleteAllConfigsFromSet3ToolStripMenuItem.Name = "DeleteAllConfigsFromSet3ToolStripMenuItem"
        Me.DeleteAllConfigsFromSet3ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteAllConfigsFromSet3ToolStripMenuItem.Text = "Delete all configs from Set 3?"
        '
        'Set4button
        '
        Me.Set4button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set4button.ContextMenuStrip = Me.DELset4
        Me.Set4button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set4button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set4button.Location = New System.Drawing.Point(214, 200)
        Me.Set4button.Name = "Set4button"
        Me.Set4button.Size = New System.Drawing.Size(69, 23)
        Me.Set4button.TabIndex = 49
        Me.Set4button.Text = "Set 4"
        Me.Set4button.UseVisualStyleBackColor = True
        '
        'DELset4
        '
        Me.DELset4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllConfigsFromSet4ToolStripMenuItem})
        Me.DELset4.Name = "DELset2"
        Me.DELset4.Size = New System.Drawing.Size(227, 26)
        '
        'DeleteAllConfigsFromSet4ToolStripMenuItem
        '
        Me.DeleteAllConfigsFromSet4ToolStripMenuItem.Name = "DeleteAllConfigsFromSet4ToolStripMenuItem"
        Me.DeleteAllConfigsFromSet4ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteAllConfigsFromSet4ToolStripMenuItem.Text = "Delete all configs from Set 4?"
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'Timer2
        '
        Me.Timer2.Interval = 250
        '
        'Timer3
        '
        Me.Timer3.Interval = 250
        '
        'Timer4
        '
        Me.Timer4.Interval = 250
        '
        'Timer5
        '
        Me.Timer5.Interval = 250
        '
        'CheckerTimer
        '
        Me.CheckerTimer.Interval = 1400
        '
        'Set5button
        '
        Me.Set5button.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Set5button.ContextMenuStrip = Me.DELset5
        Me.Set5button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Set5button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set5button.Location = New System.Drawing.Point(284, 200)
        Me.Set5button.Name = "Set5button"
        Me.Set5button.Size = New System.Drawing.Size(69, 23)
        Me.Set5button.TabIndex = 63
        Me.Set5button.Text = "Set 5"
        Me.Set5button.UseVisualStyleBackColor = True
        '
        'DELset5
        '
        Me.DELset5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllConfigsFromSet5ToolStripMenuItem})
        Me.DELset5.Name = "DELset2"
        Me.DELset5.Size = New System.Drawing.Size(227, 26)
        '
        'DeleteAllConfigsFromSet5ToolStripMenuItem
        '
        Me.DeleteAllConfigsFromSet5ToolStripMenuItem.Name = "DeleteAllConfigsFromSet5ToolStripMenuItem"
        Me.DeleteAllConfigsFromSet5ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteAllConfigsFromSet5ToolStripMenuItem.Text = "Delete all configs from Set 5?"
        '
        'RefreshDetection
        '
        Me.RefreshDetection.Interval = 1500
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(353, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Configs directory:"
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ContextUninstall
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(348, 193)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel1.Location = New System.Drawing.Point(-2, 223)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(363, 26)
        Me.Panel1.TabIndex = 76
        Me.Panel1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel2.Location = New System.Drawing.Point(-2, 250)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(364, 26)
        Me.Panel2.TabIndex = 77
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel3.Location = New System.Drawing.Point(-2, 277)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(364, 26)
        Me.Panel3.TabIndex = 78
        Me.Panel3.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel4.Location = New System.Drawing.Point(-2, 304)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(364, 26)
        Me.Panel4.TabIndex = 79
        Me.Panel4.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel5.Location = New System.Drawing.Point(-2, 331)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(364, 26)
        Me.Panel5.TabIndex = 80
        Me.Panel5.Visible = False
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 429)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GameDir)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.Donate)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ConfigDir)
        Me.Controls.Add(Me.ConfigDirButton)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Set5button)
        Me.Controls.Add(Me.Deletebutton1)
        Me.Controls.Add(Me.loadbutton1)
        Me.Controls.Add(Me.savebutton1)
        Me.Controls.Add(Me.Deletebutton5)
        Me.Controls.Add(Me.loadbutton5)
        Me.Controls.Add(Me.savebutton5)
        Me.Controls.Add(Me.Deletebutton4)
        Me.Controls.Add(Me.loadbutton4)
        Me.Controls.Add(Me.savebutton4)
        Me.Controls.Add(Me.Deletebutton3)
        Me.Controls.Add(Me.loadbutton3)
        Me.Controls.Add(Me.savebutton3)
        Me.Controls.Add(Me.Deletebutton2)
        Me.Controls.Add(Me.loadbutton2)
        Me.Controls.Add(Me.savebutton2)
        Me.Controls.Add(Me.Set4button)
        Me.Controls.Add(Me.Set3button)
        Me.Controls.Add(Me.Set2button)
        Me.Controls.Add(Me.Set1button)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DLLButton)
        Me.Controls.Add(Me.ini_checker_button)
        Me.Controls.Add(Me.Slot5TB)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.ButtonLoadGame)
        Me.Controls.Add(Me.Slot4TB)
        Me.Controls.Add(Me.Slot3TB)
        Me.Controls.Add(Me.Slot2TB)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.endorseimage)
        Me.Controls.Add(Me.CheckBoxd3d9)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GameDirButton)
        Me.Controls.Add(Me.feedback)
        Me.Controls.Add(Me.Slot1TB)
        Me.Controls.Add(Me.ReselectGameButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ENB FXAA SweetFX Manager v4.1.2"
        Me.ContextUninstall.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.ContextMenuStrip5.ResumeLayout(False)
        CType(Me.endorseimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextRunHigh.ResumeLayout(False)
        Me.DELset1.ResumeLayout(False)
        Me.DELset2.ResumeLayout(False)
        Me.DELset3.ResumeLayout(False)
        Me.DELset4.ResumeLayout(False)
        Me.DELset5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
