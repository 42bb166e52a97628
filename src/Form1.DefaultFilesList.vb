' Writes a fixed catalogue of names into files.txt in the configuration folder held in
' ConfigsPath, as part of the main form's partial class. The catalogue mixes plain file names with
' extension-less names and one relative subpath. The single method joins them into one
' newline-separated string and hands it to the framework in a single write call. It depends only
' on ConfigsPath being set before it runs. It returns nothing, so a caller learns of a failed
' write only through the exception the framework raises.
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Form1
#Region "Sub Lists"

    ''' <summary>
    ''' Appends rather than replaces: the final argument to WriteAllText is True, so each call adds
    ''' another full copy of the list after whatever files.txt already holds, and running it twice
    ''' leaves every name listed twice. A caller that wants a single list needs files.txt to be
    ''' missing or empty before calling; if the file does not exist, WriteAllText creates it.
    ''' </summary>
    Public Sub defaultfileslist()
        ' ConfigsPath is joined to "files.txt" with no separator, so it must already end with a
        ' path separator; a value such as C:\cfg would give C:\cfgfiles.txt beside the folder
        ' instead of inside it. Every entry, the last included, is followed by vbNewLine, so the
        ' text ends on a line break and a later append starts on a fresh line instead of joining
        ' its first name onto "SweetFX". Data\Shaders contains a backslash, and the final seven
        ' entries have no extension. With no encoding argument, the text is written as UTF-8.
        My.Computer.FileSystem.WriteAllText(ConfigsPath & "files.txt", "common.fxh" & vbNewLine & _
                                            "d3d9.dll" & vbNewLine & _
                                            "d3d9.fx" & vbNewLine & _
                                            "d3d9injFX.dll" & vbNewLine & _
                                            "d3d9SFX.dll" & vbNewLine & _
                                            "d3d9_aa.dll" & vbNewLine & _
                                            "d3dcompiler_46e.dll" & vbNewLine & _
                                            "d3d9_fx.dll" & vbNewLine & _
                                            "d3d9_fxaa.dll" & vbNewLine & _
                                            "d3d9_SFX.dll" & vbNewLine & _
                                            "d3d9_SFX_FXAA.dll" & vbNewLine & _
                                            "d3d9_SFX_SMAA.dll" & vbNewLine & _
                                            "d3d9_Sharpen.dll" & vbNewLine & _
                                            "d3d9_smaa.dll" & vbNewLine & _
                                            "d3d9_SweetFX.dll" & vbNewLine & _
                                            "d3d11.dll" & vbNewLine & _
                                            "d3dx9.dll" & vbNewLine & _
                                            "dxgi.dll" & vbNewLine & _
                                            "dxgi.fx" & vbNewLine & _
                                            "eax.dll" & vbNewLine & _
                                            "EED_verasansmono.bmp" & vbNewLine & _
                                            "effect.txt" & vbNewLine & _
                                            "enb.dll" & vbNewLine & _
                                            "enbadaptation.fx" & vbNewLine & _
                                            "enbbloom.fx" & vbNewLine & _
                                            "enbdepthoffield.fx" & vbNewLine & _
                                            "enbeffect.fx" & vbNewLine & _
                                            "enbeffectpostpass.fx" & vbNewLine & _
                                            "enbeffectprepass.fx" & vbNewLine & _
                                            "enbhelper.dll" & vbNewLine & _
                                            "enbhost.exe" & vbNewLine & _
                                            "ENBInjector.exe" & vbNewLine & _
                                            "enbinjector.ini" & vbNewLine & _
                                            "enblens.fx" & vbNewLine & _
                                            "enblensmask.png" & vbNewLine & _
                                            "enblensmask.bmp" & vbNewLine & _
                                            "enblocal.ini" & vbNewLine & _
                                            "enbpalette.bmp" & vbNewLine & _
                                            "enbpatch.ini" & vbNewLine & _
                                            "enbraindrops.tga" & vbNewLine & _
                                            "enbraindrops_small.tga" & vbNewLine & _
                                            "enbseries.ini" & vbNewLine & _
                                            "enbseries.dll" & vbNewLine & _
                                            "enbspectrum.bmp" & vbNewLine & _
                                            "enbsunsprite.fx" & vbNewLine & _
                                            "enbsunsprite.tga" & vbNewLine & _
                                            "enbweather.bmp" & vbNewLine & _
                                            "EnhancedENBDiagnostics.fxh" & vbNewLine & _
                                            "FXAA.dll" & vbNewLine & _
                                            "FXAA_d3d9.dll" & vbNewLine & _
                                            "FXAA_Tool.exe" & vbNewLine & _
                                            "injector.ini" & vbNewLine & _
                                            "injFX_Settings.h" & vbNewLine & _
                                            "injFXAA.dll" & vbNewLine & _
                                            "lens.fx" & vbNewLine & _
                                            "license.txt" & vbNewLine & _
                                            "log.txt" & vbNewLine & _
                                            "log.log" & vbNewLine & _
                                            "ReShade.fx" & vbNewLine & _
                                            "shader.fx" & vbNewLine & _
                                            "SkyrimCustomShader_Config.h" & vbNewLine & _
                                            "SMAA.fx" & vbNewLine & _
                                            "SMAA.h" & vbNewLine & _
                                            "Sweet.fx" & vbNewLine & _
                                            "Sweetfx_d3d9.dll" & vbNewLine & _
                                            "SweetFX_preset.txt" & vbNewLine & _
                                            "SweetFX_settings.txt" & vbNewLine & _
                                            "technique.fxh" & vbNewLine & _
                                            "uninstall.exe" & vbNewLine & _
                                            "_weatherlist.ini" & vbNewLine & _
                                            "aaa.ini" & vbNewLine & _
                                            "bbb.ini" & vbNewLine & _
                                            "other_d3d9.dll" & vbNewLine & _
                                            "_sample_enbraindrops" & vbNewLine & _
                                            "enbseries" & vbNewLine & _
                                            "exes" & vbNewLine & _
                                            "ReShade" & vbNewLine & _
                                            "injFX_Shaders" & vbNewLine & _
                                            "Data\Shaders" & vbNewLine & _
                                            "SweetFX" & vbNewLine, True)
    End Sub

#End Region

End Class
