' Stand-in for the SharpConfig library (not served by the NuGet registry here): only the members
' the manager calls. It reads an INI file into sections and settings and writes it back, keeping
' every other section, setting, comment and blank line in its order.
Imports System.IO

Public Class Configuration
    Private ReadOnly sections As New List(Of Section)

    Public Shared Function Load(ByVal filename As String) As Configuration
        Dim config As New Configuration()
        ' Lines before the first header belong to a section with no name, which is written
        ' back without a header.
        Dim current As New Section("")
        config.sections.Add(current)
        For Each line As String In File.ReadAllLines(filename)
            Dim trimmed As String = line.Trim()
            If trimmed.StartsWith("[") AndAlso trimmed.EndsWith("]") Then
                current = New Section(trimmed.Substring(1, trimmed.Length - 2).Trim())
                config.sections.Add(current)
            ElseIf trimmed.Contains("=") AndAlso Not trimmed.StartsWith(";") AndAlso Not trimmed.StartsWith("#") Then
                Dim equals As Integer = trimmed.IndexOf("=")
                current.Lines.Add(New Setting(trimmed.Substring(0, equals).Trim(), trimmed.Substring(equals + 1).Trim()))
            Else
                current.Lines.Add(line)
            End If
        Next
        Return config
    End Function

    ''' <summary>
    ''' A section that is not there is added empty, so reading it gives empty settings and setting
    ''' a value in it is saved.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal name As String) As Section
        Get
            For Each existing As Section In sections
                If String.Equals(existing.Name, name, StringComparison.OrdinalIgnoreCase) Then Return existing
            Next
            Dim added As New Section(name)
            sections.Add(added)
            Return added
        End Get
    End Property

    Public Sub Save(ByVal filename As String)
        Using writer As New StreamWriter(filename)
            For Each section As Section In sections
                If section.Name <> "" Then writer.WriteLine("[" & section.Name & "]")
                For Each line As Object In section.Lines
                    Dim setting As Setting = TryCast(line, Setting)
                    If setting Is Nothing Then
                        writer.WriteLine(line)
                    Else
                        writer.WriteLine(setting.Name & "=" & setting.Value)
                    End If
                Next
            Next
        End Using
    End Sub
End Class

Public Class Section
    Public ReadOnly Name As String
    ''' <summary>The section's settings, comments and blank lines, in file order.</summary>
    Friend ReadOnly Lines As New List(Of Object)

    Friend Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    ''' <summary>
    ''' A setting that is not there is added with an empty value.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal name As String) As Setting
        Get
            For Each line As Object In Lines
                Dim setting As Setting = TryCast(line, Setting)
                If setting IsNot Nothing AndAlso String.Equals(setting.Name, name, StringComparison.OrdinalIgnoreCase) Then Return setting
            Next
            Dim added As New Setting(name, "")
            Lines.Add(added)
            Return added
        End Get
    End Property
End Class

Public Class Setting
    Public ReadOnly Name As String
    Public Property Value As String

    Friend Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Me.Value = value
    End Sub
End Class
