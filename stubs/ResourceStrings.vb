' Stand-in for the string table that the program's own strings were hidden in. Its data is not
' in the source, so each id gives a placeholder made from the id alone, such as "[478756620]".
Friend NotInheritable Class ResourceStrings
    Public Shared Function GetString(ByVal id As Integer) As String
        Return "[" & CStr(id) & "]"
    End Function
End Class
