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

    ''' <summary>
    ''' Loads the settings file, one "Name=Value" line an entry.
    ''' </summary>
    Public Sub Read()
        Entries = New List(Of String)(File.ReadAllLines(ConfigFile))
    End Sub

    Private Function IndexOf(ByVal Name As Name) As Integer
        Return Entries.FindIndex(Function(entry) entry.StartsWith(Name.ToString() & "="))
    End Function

    ''' <summary>
    ''' The value stored under Name, or an empty string when there is none.
    ''' </summary>
    Public Function Opt(ByVal Name As Name) As String
        Dim i As Integer = IndexOf(Name)
        If i = -1 Then Return String.Empty
        Return Entries(i).Substring(Name.ToString().Length + 1)
    End Function

    ''' <summary>
    ''' Stores the value and writes the settings file at once.
    ''' </summary>
    Public Sub SaveOption(ByVal Name As Name, ByVal Value As String)
        Dim i As Integer = IndexOf(Name)
        Dim line As String = Name.ToString() & "=" & Value
        If i = -1 Then
            Entries.Add(line)
        Else
            Entries(i) = line
        End If
        File.WriteAllLines(ConfigFile, Entries)
    End Sub

    ''' <summary>
    ''' Stores the value only when the setting is not in the file yet.
    ''' </summary>
    Public Sub CreateDefaultOption(ByVal Name As Name, ByVal Value As String)
        If IndexOf(Name) = -1 Then SaveOption(Name, Value)
    End Sub
End Class
