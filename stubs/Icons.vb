' Stand-in for the program's image resources. Their art is not in the source, so each one is a
' blank 16x16 placeholder.
Namespace Global
    Friend NotInheritable Class Icons
        Public Shared ReadOnly iconFCR As Icon = Icon.FromHandle(New Bitmap(16, 16).GetHicon())
        Public Shared ReadOnly iconDirOpen As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconError As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconDetails As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconFile_Txt As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconFile_Rtb As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconDelete As Image = New Bitmap(16, 16)
        Public Shared ReadOnly iconAdd As Image = New Bitmap(16, 16)
        Public Shared ReadOnly OpenHS As Image = New Bitmap(16, 16)
        Public Shared ReadOnly delete As Image = New Bitmap(16, 16)
        Public Shared ReadOnly addImage As Image = New Bitmap(16, 16)
    End Class
End Namespace
