Imports System.Reflection
Imports ENB_FXAA_SweetFX_Manager

''' <summary>
''' Each test gets its own game and configs folders, an empty HKCU\SOFTWARE\ENB Manager and answers
''' for the dialogs it expects. The program's forms are its own default instances (My.Forms).
''' </summary>
Public MustInherit Class ManagerTest
    Implements IDisposable

    Protected Const Key As String = "HKEY_CURRENT_USER\SOFTWARE\ENB Manager"
    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "enb-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Game As String = Root & "/game"
    Protected ReadOnly Configs As String = Root & "/configs"
    ''' <summary>The text of every message box answered, in order.</summary>
    Protected ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly unexpected As New List(Of String)
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Protected Sub New()
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\ENB Manager", False)
        Directory.CreateDirectory(Game)
        Directory.CreateDirectory(Configs)
        Environment.SetEnvironmentVariable("USERPROFILE", Root)
        Environment.SetEnvironmentVariable("EXPLORER_LOG", Root & "/explorer.log")
        answerer.Start()
    End Sub

    Friend ReadOnly Property Forms As Global.ENB_FXAA_SweetFX_Manager.My.MyProject.MyForms
        Get
            Return Global.ENB_FXAA_SweetFX_Manager.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Stores the game and configs folders as the folder dialogs do, ending in a backslash, so the
    ''' manager opens for that game without asking.
    ''' </summary>
    Protected Sub StoreFolders(ByVal choice As String, ByVal gameValue As String, ByVal configsValue As String)
        Registry.SetValue(Key, gameValue, Game & "\")
        Registry.SetValue(Key, configsValue, Configs & "\")
        ' Mono's Dir finds an empty folder as missing, so the configs folder holds a file.
        File.WriteAllText(Configs & "/notes.txt", "")
        gamemode = choice
    End Sub

    ''' <summary>Opens the manager for the stored game, as Game Selection does.</summary>
    Friend Function OpenManager(ByVal choice As String) As Form1
        Dim values() As String = If(choice = "skyrim", {"installed path", "ConfigsPathValue"},
                                 If(choice = "fallout4", {"installed path FO4", "ConfigsPathValueFO4"}, {"installed path W3", "ConfigsPathValueW3"}))
        StoreFolders(choice, values(0), values(1))
        Registry.SetValue(Key, "AutoSelectGame", choice)
        Forms.Form2.Show()
        Return Forms.Form1
    End Function

    ''' <summary>
    ''' Answers the dialogs that open next, in order: a message box with the button of that text,
    ''' a folder or file dialog with that path.
    ''' </summary>
    Protected Sub Answer(ByVal ParamArray replies() As String)
        For Each reply As String In replies
            answers.Enqueue(reply)
        Next
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim kind As String = form.GetType().Name
            If kind <> "MessageBoxForm" AndAlso kind <> "DialogForm" Then Continue For
            Dim fields As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            Dim text As String = If(kind = "MessageBoxForm", CStr(form.GetType().GetField("msgbox_text", fields).GetValue(form)), form.Text)
            If answers.Count = 0 Then
                ' A dialog the test did not expect is closed, so the test goes on to fail.
                unexpected.Add(text)
                form.Close()
                Return
            End If
            Dim reply As String = answers.Dequeue()
            If kind = "MessageBoxForm" Then
                Shown.Add(text)
                form.Controls.OfType(Of Button)().First(Function(b) b.Text = reply).PerformClick()
            Else
                Dim dialog As Object = form.GetType().GetField("owner", fields).GetValue(form)
                If TypeOf dialog Is FolderBrowserDialog Then
                    CType(dialog, FolderBrowserDialog).SelectedPath = reply
                    form.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                Else
                    GetType(FileDialog).GetField("fileNameComboBox", fields).GetValue(dialog).Text = reply
                    CType(GetType(FileDialog).GetField("openSaveButton", fields).GetValue(dialog), Button).PerformClick()
                End If
            End If
            Return
        Next
    End Sub

    ''' <summary>A PE file that carries version info: the manager's own executable.</summary>
    Protected ReadOnly Versioned As String = GetType(Form1).Assembly.Location
    Protected ReadOnly Version As FileVersionInfo = FileVersionInfo.GetVersionInfo(Versioned)

    ''' <summary>Makes each named file (a name with a dot) or folder, holding a shader, in folder.</summary>
    Protected Shared Sub Put(ByVal folder As String, ByVal ParamArray names() As String)
        Directory.CreateDirectory(folder)
        For Each name As String In names
            If name.Contains(".") Then
                File.WriteAllText(folder & "/" & name, name)
            Else
                Directory.CreateDirectory(folder & "/" & name)
                File.WriteAllText(folder & "/" & name & "/shader.fx", name)
            End If
        Next
    End Sub

    ''' <summary>Raises a protected On... event method of a control, as a user's action would.</summary>
    Protected Shared Sub Raise(ByVal control As Object, ByVal method As String, Optional ByVal args As EventArgs = Nothing)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    ''' <summary>Fails when a dialog that was meant to be answered never opened.</summary>
    Protected Sub AssertAllAnswered()
        Assert.Empty(answers)
    End Sub

    Protected Function ExplorerLog() As String
        Return If(File.Exists(Root & "/explorer.log"), File.ReadAllText(Root & "/explorer.log"), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Stop()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Directory.Delete(Root, True)
        Assert.Empty(unexpected)
    End Sub
End Class
