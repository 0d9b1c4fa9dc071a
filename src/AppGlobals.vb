Module AppGlobals
    Public Settings As AppSettings
    Public StartupArgs As String()
    Public Counter As Integer = 0
End Module
