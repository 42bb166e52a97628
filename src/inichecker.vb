' Reads a game's prefs INI file, whose path comes from the HKCU "ENB Manager" PrefsPathValue
' registry value, and lets the user view and flip several [Display] settings. On load the form
' checks that the path exists, shows it and calls inistats to fill labels and combo boxes from the
' file; otherwise it asks for a new location and stores it in the registry. Each toggle button and
' combo box handler reloads the file with SharpConfig, changes one key and saves the whole file
' back. The nested IniFile class wraps the Win32 profile functions and is used only in the load
' handler. The path is read once when the form is created, so a changed path applies only to a new
' instance.
Imports System.IO
Imports Microsoft.Win32
Imports System.Text
''' <summary>
''' Form whose handlers all work on the file named by myIniFile, and which branches on the gamemode
''' value between a Skyrim set of keys and a Fallout 4 set that lacks bFloatPointRenderTarget.
''' </summary>
Public Class inichecker

    ''' <summary>
    ''' Evaluated once at construction with "" as the fallback when the value is absent; nothing in
    ''' this form reassigns it, so registry writes below do not redirect this instance.
    ''' </summary>
    Dim myIniFile As String = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", "")
    '   unused registries
    Dim RegPathKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
    Dim Response As Integer
    '   Sub that reads and displays the ini's values in textboxes
    Public Sub inistats()
        ' Loads a fresh copy of the whole file on each call and only reads from it; nothing here
        ' saves.
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        '   Displays Skyrim's values
        If gamemode = "skyrim" Then

            ' Only this key also recolours Label1, green for "1" and red otherwise; any text other
            ' than "1" shows as "0".
            If config("Display")("bFloatPointRenderTarget").Value = "1" Then
                bFloatPointRenderTargetValue.Text = "1"
                bFloatPointRenderTargetValue.ForeColor = Color.Green
                Label1.ForeColor = Color.Green
            Else
                bFloatPointRenderTargetValue.Text = "0"
                bFloatPointRenderTargetValue.ForeColor = Color.Red
                Label1.ForeColor = Color.Red
            End If

            If config("Display")("bTreesReceiveShadows").Value = "1" Then
                treeshadowsvalue.Text = "1"
            Else
                treeshadowsvalue.Text = "0"
            End If

            If config("Display")("bDrawLandShadows").Value = "1" Then
                LandShadowsValue.Text = "1"
            Else
                LandShadowsValue.Text = "0"
            End If

            If config("Display")("bShadowsOnGrass").Value = "1" Then
                grassshadowsvalue.Text = "1"
            Else
                grassshadowsvalue.Text = "0"
            End If

            If config("Display")("bDrawShadows").Value = "1" Then
                drawshadowsvalue.Text = "1"
            Else
                drawshadowsvalue.Text = "0"
            End If

            ' This is a string comparison, not a numeric one: "8" > "1" is true, so the combo box
            ' shows "8", while "1" or "0" is not greater and the box shows "0".
            If config("Display")("iMultiSample").Value > "1" Then
                AACB.Text = config("Display")("iMultiSample").Value
            Else
                AACB.Text = "0"
            End If


            If config("Display")("iMaxAnisotropy").Value > "1" Then
                AFCB.Text = config("Display")("iMaxAnisotropy").Value
            Else
                AFCB.Text = "0"
            End If


            If config("Display")("bFXAAEnabled").Value = "1" Then
                FXAAvalue.Text = "1"
            Else
                FXAAvalue.Text = "0"
            End If
        End If

        '   Displays Fallout 4's values
        If gamemode = "fallout4" Then

            ' Same keys as the Skyrim branch minus bFloatPointRenderTarget, so its label and
            ' colours stay untouched in this mode.
            If config("Display")("bTreesReceiveShadows").Value = "1" Then
                treeshadowsvalue.Text = "1"
            Else
                treeshadowsvalue.Text = "0"
            End If

            If config("Display")("bDrawLandShadows").Value = "1" Then
                LandShadowsValue.Text = "1"
            Else
                LandShadowsValue.Text = "0"
            End If

            If config("Display")("bShadowsOnGrass").Value = "1" Then
                grassshadowsvalue.Text = "1"
            Else
                grassshadowsvalue.Text = "0"
            End If

            If config("Display")("bDrawShadows").Value = "1" Then
                drawshadowsvalue.Text = "1"
            Else
                drawshadowsvalue.Text = "0"
            End If

            If config("Display")("iMultiSample").Value > "1" Then
                AACB.Text = config("Display")("iMultiSample").Value
            Else
                AACB.Text = "0"
            End If


            If config("Display")("iMaxAnisotropy").Value > "1" Then
                AFCB.Text = config("Display")("iMaxAnisotropy").Value
            Else
                AFCB.Text = "0"
            End If


            If config("Display")("bFXAAEnabled").Value = "1" Then
                FXAAvalue.Text = "1"
            Else
                FXAAvalue.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the bShadowsOnGrass check, then either shows the stored INI path and fills the
    ''' controls, or asks the user for the file and stores the choice in the registry.
    ''' </summary>
    Private Sub inichecker_Load(sender As Object, e As EventArgs) Handles Me.Load

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '  Accesses  Prefs.ini values for initialisation of the editor's variables
        Dim iniChangeSettings As New IniFile(myIniFile)


        ' Skyrim checkbox definitions to set values into the INI file for Shadow On Grass to be on and others at their default values
        If gamemode = "skyrim" Then

            ' The literal "0" default is converted to an Integer; the key is rewritten only when
            ' it already reads as 1, so an absent or zero key is left as it is.
            If iniChangeSettings.GetInteger("Display", "bShadowsOnGrass", "0") = 1 Then
                iniChangeSettings.WriteString("Display", "bShadowsOnGrass", "1")
            End If

            '  Checks to see if the SkyrimPrefs.ini is located by use of the registry key
            If Dir$(myIniFile) <> "" Then
                ' The text box keeps the path so that clicking it hands the same path to
                ' explorer.exe in initb_click.
                INItb.Text = myIniFile
                inistats()
            Else
                MessageBox.Show("Unable to locate 'SkyrimPrefs.ini'" & vbNewLine & vbNewLine & "Please select the location for 'SkyrimPrefs.ini'")
                ' Only the registry is updated here, and only for a chosen file; myIniFile keeps
                ' the old path for this instance, which is why the user is asked to reopen the
                ' editor.
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", OpenFileDialog1.FileName)
                ' Shown whether or not a file was chosen in the dialog above.
                MsgBox("For first time setups for non-default .ini locations, please close and reopen the .ini editor to initialise new values.")
            End If
        End If




        ' Fallout 4 checkbox definitions to set values into the INI file for Shadow On Grass to be on and others at their default values
        If gamemode = "fallout4" Then

            ' Same rewrite rule as the Skyrim branch: only a value that already reads as 1 is
            ' written back.
            If iniChangeSettings.GetInteger("Display", "bShadowsOnGrass", "0") = 1 Then
                iniChangeSettings.WriteString("Display", "bShadowsOnGrass", "1")
            End If

            '  Checks to see if the Fallout4Prefs.ini is located by use of the registry key
            If Dir$(myIniFile) <> "" Then
                INItb.Text = myIniFile
                inistats()
            Else
                MessageBox.Show("Unable to locate 'SkyrimPrefs.ini'" & vbNewLine & vbNewLine & "Please select the location for 'SkyrimPrefs.ini'")
                ' As in the Skyrim branch, only the registry changes; this instance keeps the old
                ' path until the editor is reopened.
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", OpenFileDialog1.FileName)
                MsgBox("For first time setups for non-default .ini locations, please close and reopen the .ini editor to initialise new values.")
            End If
        End If


        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    '  Buttons for enable/disabled  functions 
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '  bFloatPointRenderTarget
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Each toggle reloads from disk first, so changes made by other handlers or programs since
        ' load are kept when the file is saved.
        Dim config = SharpConfig.Configuration.Load(myIniFile)
        ' Flips between "0" and "1": a stored "0" becomes "1" with green labels, a stored "1"
        ' becomes "0" with red. Any other text matches neither branch and the file is saved
        ' unchanged.
        If config("Display")("bFloatPointRenderTarget").Value = "0" Then
            bFloatPointRenderTargetValue.Text = "1"
            bFloatPointRenderTargetValue.ForeColor = Color.Green
            Label1.ForeColor = Color.Green
            config("Display")("bFloatPointRenderTarget").Value = "1"
        ElseIf config("Display")("bFloatPointRenderTarget").Value = "1" Then
            bFloatPointRenderTargetValue.Text = "0"
            bFloatPointRenderTargetValue.ForeColor = Color.Red
            Label1.ForeColor = Color.Red
            config("Display")("bFloatPointRenderTarget").Value = "0"
        End If
        ' Writes the whole configuration back through SharpConfig, not just the changed key.
        config.Save(myIniFile)
    End Sub

    '  bTreesReceiveShadows    
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Same reload, flip and save pattern as Button1, without the colour changes.
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        If config("Display")("bTreesReceiveShadows").Value = "0" Then
            treeshadowsvalue.Text = "1"
            config("Display")("bTreesReceiveShadows").Value = "1"
        ElseIf config("Display")("bTreesReceiveShadows").Value = "1" Then
            treeshadowsvalue.Text = "0"
            config("Display")("bTreesReceiveShadows").Value = "0"
        End If
        config.Save(myIniFile)

    End Sub

    ''' <summary>
    ''' Toggles bDrawLandShadows the same way: "0" becomes "1", "1" becomes "0", other values stay.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        If config("Display")("bDrawLandShadows").Value = "0" Then
            LandShadowsValue.Text = "1"
            config("Display")("bDrawLandShadows").Value = "1"
        ElseIf config("Display")("bDrawLandShadows").Value = "1" Then
            LandShadowsValue.Text = "0"
            config("Display")("bDrawLandShadows").Value = "0"
        End If
        config.Save(myIniFile)
    End Sub

    ''' <summary>
    ''' Toggles bShadowsOnGrass, the key the load handler also checks through IniFile.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        If config("Display")("bShadowsOnGrass").Value = "0" Then
            grassshadowsvalue.Text = "1"
            config("Display")("bShadowsOnGrass").Value = "1"
        ElseIf config("Display")("bShadowsOnGrass").Value = "1" Then
            grassshadowsvalue.Text = "0"
            config("Display")("bShadowsOnGrass").Value = "0"
        End If
        config.Save(myIniFile)
    End Sub

    ''' <summary>
    ''' Toggles bFXAAEnabled with the same "0"/"1" rule.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        If config("Display")("bFXAAEnabled").Value = "0" Then
            FXAAvalue.Text = "1"
            config("Display")("bFXAAEnabled").Value = "1"
        ElseIf config("Display")("bFXAAEnabled").Value = "1" Then
            FXAAvalue.Text = "0"
            config("Display")("bFXAAEnabled").Value = "0"
        End If
        config.Save(myIniFile)

    End Sub

    ''' <summary>
    ''' Toggles bDrawShadows with the same "0"/"1" rule.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim config = SharpConfig.Configuration.Load(myIniFile)

        If config("Display")("bDrawShadows").Value = "0" Then
            drawshadowsvalue.Text = "1"
            config("Display")("bDrawShadows").Value = "1"
        ElseIf config("Display")("bDrawShadows").Value = "1" Then
            drawshadowsvalue.Text = "0"
            config("Display")("bDrawShadows").Value = "0"
        End If
        config.Save(myIniFile)

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub initb_click(sender As Object, e As EventArgs) Handles INItb.Click
        ' The path is wrapped in double quotes so that a path with spaces reaches explorer.exe as
        ' one argument.
        System.Diagnostics.Process.Start("explorer.exe", """" & INItb.Text & """") ' Runs explorer at desired location

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub AACB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AACB.SelectedIndexChanged
        ' Writes the combo box text as-is to iMultiSample and saves; no range or number check is
        ' made here.
        Dim config = SharpConfig.Configuration.Load(myIniFile)
        config("Display")("iMultiSample").Value = AACB.Text
        config.Save(myIniFile)
    End Sub

    ''' <summary>
    ''' Writes the combo box text as-is to iMaxAnisotropy and saves, with no validation.
    ''' </summary>
    Private Sub AFCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AFCB.SelectedIndexChanged
        Dim config = SharpConfig.Configuration.Load(myIniFile)
        config("Display")("iMaxAnisotropy").Value = AFCB.Text
        config.Save(myIniFile)
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '  Click button to set the  SkyrimPrefs.ini file to set the directory
    Private Sub IniDirButton_Click(sender As Object, e As EventArgs) Handles IniDirButton.Click
        ' The form is closed before the dialog opens, so the chosen path is only stored in the
        ' registry and is read by the next instance of the form.
        Me.Close()

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\ENB Manager", "PrefsPathValue", OpenFileDialog1.FileName)
        End If

    End Sub

    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '  Class for changing and accessing values in .ini files
    Public Class IniFile
        ''' <summary>
        ''' Path passed unchanged to every Win32 call in this class; set once by the constructor.
        ''' </summary>
        Private strFilename As String

        ' Constructor that takes a filename
        Public Sub New(ByVal Filename As String)
            strFilename = Filename
        End Sub

        ' Retrieves a string from the INI file, returning Default if not found.
        Public Function GetString(ByVal Section As String, _
          ByVal Key As String, ByVal [Default] As String) As String

            ' Always returns at most 255 characters from the INI file.
            Dim objResult As New System.Text.StringBuilder(256)
            ' Capacity is passed as the buffer size, so the API fills the builder in place; when
            ' the key is absent it copies Default instead.
            GetPrivateProfileString( _
              Section, Key, [Default], objResult, objResult.Capacity, _
              strFilename)
            Return objResult.ToString()
        End Function

        ' Retrieves an integer from the INI file, returning Default if not found
        ' or not an integer.
        Public Function GetInteger(ByVal Section As String, _
          ByVal Key As String, ByVal [Default] As Integer) As Integer
            ' The API parses the stored text itself and returns Default when the key is absent.
            Return GetPrivateProfileInt(Section, Key, [Default], strFilename)
        End Function

        ' Retrieves a boolean from the INI file, returning Default if not
        ' found or not a boolean.
        Public Function GetBoolean(ByVal Section As String, _
          ByVal Key As String, ByVal [Default] As Boolean) As Boolean
            ' The default is passed through CInt, so True becomes -1. Any stored value other
            ' than 0 returns True.
            Return (GetPrivateProfileInt(Section, Key, CInt([Default]), _
              strFilename) <> 0)
        End Function

        ' Writes a string to the INI file.
        Public Sub WriteString(ByVal Section As String, _
          ByVal Key As String, ByVal Value As String)

            ' The API creates the section and key when they are absent.
            WritePrivateProfileString(Section, Key, Value, strFilename)
            ' Flush the cache to be sure.
            Flush()

        End Sub

        ' Writes an integer to the INI file.
        Public Sub WriteInteger(ByVal Section As String, _
          ByVal Key As String, ByVal Value As Integer)

            ' WriteString already flushes, so this Flush is a second flush of the same file.
            WriteString(Section, Key, CStr(Value))
            ' Flush the cache to be sure.
            Flush()

        End Sub

        ' Writes a boolean to the INI file.
        Public Sub WriteBoolean(ByVal Section As String, _
          ByVal Key As String, ByVal Value As Boolean)

            ' CInt turns True into -1 and False into 0, so True is stored as "-1"; GetBoolean
            ' reads any non-zero value back as True.
            WriteString(Section, Key, CStr(CInt(Value)))
            ' Flush the cache to be sure.
            Flush()

        End Sub

        ' Win32 declarations
        Private Declare Ansi Function GetPrivateProfileString Lib _
          "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal _
          lpApplicationName As String, ByVal lpKeyName As String, ByVal _
          lpDefault As String, ByVal lpReturnedString As _
          System.Text.StringBuilder, ByVal nSize As Integer, ByVal _
          lpFileName As String) As Integer

        ''' <summary>
        ''' Ansi declarations, so strings are marshalled as ANSI text rather than Unicode.
        ''' </summary>
        Private Declare Ansi Function WritePrivateProfileString Lib _
          "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal _
          lpApplicationName As String, ByVal lpKeyName As String, ByVal _
          lpString As String, ByVal lpFileName As String) As Integer

        ''' <summary>
        ''' Returns the stored value as an Integer, or nDefault when the key is not found.
        ''' </summary>
        Private Declare Ansi Function GetPrivateProfileInt Lib _
          "kernel32.dll" Alias "GetPrivateProfileIntA" (ByVal _
          lpApplicationName As String, ByVal lpKeyName As String, ByVal _
          nDefault As Integer, ByVal lpFileName As String) As Integer

        ''' <summary>
        ''' A second binding to WritePrivateProfileStringA with Integer parameters, so 0 can be
        ''' passed as a null section, key and value; with all three null, Windows flushes its cached
        ''' copy of the named file.
        ''' </summary>
        Private Declare Function FlushPrivateProfileString Lib _
          "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal _
          lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal _
          lpString As Integer, ByVal lpFileName As String) As Integer

        ''' <summary>
        ''' Called after every write so the change reaches the file on disk before other readers,
        ''' such as SharpConfig in the handlers above, load it.
        ''' </summary>
        Private Sub Flush()

            ' Flush WritePrivateProfileString cache
            FlushPrivateProfileString(0, 0, 0, strFilename)

        End Sub

        ' Returns the filename of the INI file this object is pointed to.
        Public ReadOnly Property FileName() As String
            Get
                ' Returns the path given to the constructor.
                Return Me.strFilename
            End Get
        End Property

    End Class
    '   End class
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------

End Class
