Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GameDirButton As System.Windows.Forms.Button
    Friend WithEvents GameDir As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents endorseimage As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxd3d9 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Slot1TB As System.Windows.Forms.TextBox
    Friend WithEvents Slot2TB As System.Windows.Forms.TextBox
    Friend WithEvents Slot3TB As System.Windows.Forms.TextBox
    Friend WithEvents Slot4TB As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonLoadGame As System.Windows.Forms.Button
    Friend WithEvents feedback As System.Windows.Forms.TextBox
    Friend WithEvents Slot5TB As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ini_checker_button As System.Windows.Forms.Button
    Friend WithEvents DLLButton As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents LoadThisConfigsd3d9dllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Set1button As System.Windows.Forms.Button
    Friend WithEvents Set2button As System.Windows.Forms.Button
    Friend WithEvents savebutton1 As System.Windows.Forms.Button
    Friend WithEvents loadbutton1 As System.Windows.Forms.Button
    Friend WithEvents Set3button As System.Windows.Forms.Button
    Friend WithEvents Set4button As System.Windows.Forms.Button
    Friend WithEvents Deletebutton1 As System.Windows.Forms.Button
    Friend WithEvents savebutton2 As System.Windows.Forms.Button
    Friend WithEvents loadbutton2 As System.Windows.Forms.Button
    Friend WithEvents Deletebutton2 As System.Windows.Forms.Button
    Friend WithEvents Deletebutton4 As System.Windows.Forms.Button
    Friend WithEvents loadbutton4 As System.Windows.Forms.Button

End Class
