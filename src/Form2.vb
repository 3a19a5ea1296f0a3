Imports System.IO

Public Class Form2
    Inherits System.Windows.Forms.Form

    'True when the path-and-name can be a folder on this system
    Public Function IsValidFileName(ByVal PathName As String) As Boolean
        If PathName.Trim.Length < 1 OrElse PathName.IndexOfAny(Path.GetInvalidPathChars()) >= 0 Then Return False
        Dim Name As String = PathName.Substring(PathName.LastIndexOfAny({"\"c, "/"c}) + 1)
        Return Name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso Name.IndexOfAny(":*?""<>|".ToCharArray) < 0
    End Function
End Class
