Module Module1

    ''' <summary>
    ''' The game being managed: "skyrim", "fallout4" or "witcher3", set by Game Selection (Form2).
    ''' </summary>
    Public gamemode As String

End Module
