' Partial Windows Forms class that holds the form's controls (save, load and delete buttons,
' timers, context menus, link labels and five panels) and the form-level state shared by its
' handlers. The constructor builds the controls through InitializeComponent, and Dispose releases
' the components container before the base form cleans up.
Imports System.IO
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses instead of
    ''' explicit AddHandler calls.
    ''' </summary>
    Friend WithEvents savebutton4 As System.Windows.Forms.Button
    Friend WithEvents Deletebutton3 As System.Windows.Forms.Button
    Friend WithEvents loadbutton3 As System.Windows.Forms.Button
    Friend WithEvents savebutton3 As System.Windows.Forms.Button
    Friend WithEvents Deletebutton5 As System.Windows.Forms.Button
    Friend WithEvents loadbutton5 As System.Windows.Forms.Button
    Friend WithEvents savebutton5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents CheckerTimer As System.Windows.Forms.Timer
    Friend WithEvents Set5button As System.Windows.Forms.Button
    Friend WithEvents RefreshDetection As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip6 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetFilestxtToTheDefaultListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELset1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSet1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELset2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAllConfigsFromSet2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELset3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAllConfigsFromSet3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELset4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAllConfigsFromSet4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELset5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAllConfigsFromSet5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ConfigDir As System.Windows.Forms.TextBox
    Friend WithEvents ConfigDirButton As System.Windows.Forms.Button
    Friend WithEvents ContextUninstall As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UninstallManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReselectGameButton As System.Windows.Forms.Button
    Friend WithEvents Donate As System.Windows.Forms.LinkLabel
    Friend WithEvents ContextRunHigh As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RunGameInHighCpuPriorityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    ''' <summary>
    ''' These path strings stay Nothing until code assigns them.
    ''' </summary>
    Dim GamePath As String
    Dim GamePathUser As String
    Dim ConfigsPath As String
    ''' <summary>
    ''' Opens HKEY_CURRENT_USER\Software with write access when the form object is created, and the
    ''' key is held for the form's lifetime.
    ''' </summary>
    Dim RegPathKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
    ''' <summary>
    ''' Field initializers run in declaration order before anything assigns ConfigsPath, and VB's
    ''' &amp; treats Nothing as empty, so this is just "files.txt". Later changes to ConfigsPath do
    ''' not update it.
    ''' </summary>
    Dim fileslisttxt As String = ConfigsPath & "files.txt"
    Dim directory As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Element 0 of the command-line arguments is the executable path as it was launched.
    ''' </summary>
    Dim applocation As String = System.Environment.GetCommandLineArgs(0)
    ''' <summary>
    ''' Keeps only the file name, so a path ending in \App.exe yields "App.exe".
    ''' </summary>
    Dim appName As String = IO.Path.GetFileName(applocation)
    Dim occupied As Boolean

    Dim slotnumber As String
    Dim slottext As String
    Dim slotname As String
    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Dim ConfigSet As Integer
    Dim Response As Integer
    ''' <summary>
    ''' VB array bounds are upper bounds, so this holds three entries, indices 0 to 2.
    ''' </summary>
    Dim MainFiles(2) As String
    Dim gamename As String

    Dim activepanel As String
    Dim X As Integer
    Dim A As Integer
    Dim B As Integer
    Dim C As Integer
    Dim D As Integer
    Dim E As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' components throws.
        Try
            ' components is Nothing when the form has no container-owned components. When
            ' disposing is False the call comes from finalization, and managed objects are left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
