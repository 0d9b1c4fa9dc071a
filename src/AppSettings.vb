Imports System.IO

Partial Public NotInheritable Class AppSettings
    Private ConfigFile As String
    Private Entries As List(Of String) = New List(Of String)

    Enum Name
        Mode
        DefaultClickAction
        FindText
        ReplaceText

        AddFolder_LastFolder
        AddFolder_FilePattern
        AddFolder_IncludeSubFolders

        Update_SaveFile

        MatchCase
        FileExtensionsToIgnore
        IgnoreFileExtensions
    End Enum

#Region " Sub New "
    Public Sub New(Optional ByVal INIFile As String = Nothing, Optional ByVal frm As Form = Nothing)
        If INIFile = Nothing Then
            ConfigFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ResourceStrings.GetString(478750507) & My.Application.Info.CompanyName & ResourceStrings.GetString(478750507) & My.Application.Info.Title & ResourceStrings.GetString(478750499)
        Else
            ConfigFile = INIFile
        End If

        ' If file does not exists, create file
        If File.Exists(ConfigFile) = False Then
            Directory.CreateDirectory(My.Computer.FileSystem.GetParentPath(ConfigFile))
            File.WriteAllText(ConfigFile, String.Empty)
        End If

        ' Attach to exit event
        If IsNothing(frm) = False Then
            AddHandler frm.FormClosing, AddressOf Read
        End If

        Read()
    End Sub
#End Region
End Class
