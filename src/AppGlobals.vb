Module AppGlobals
    Public Settings As AppSettings
    Public IgnoredExtensions As String()
    Public Counter As Integer = 0

    ''' <summary>
    ''' The extensions to ignore, split from the FileExtensionsToIgnore setting ("*.exe;*.dll" or
    ''' ".txt,.log") and without their leading "*" and ".", so "*.exe" gives "exe".
    ''' </summary>
    Public Function FileExtensionsArray() As String()
        Dim entries() As String = Settings.Opt(AppSettings.Name.FileExtensionsToIgnore).Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To entries.Length - 1
            entries(i) = entries(i).TrimStart("*"c, "."c)
        Next
        Return entries
    End Function
End Module
