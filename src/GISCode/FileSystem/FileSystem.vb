Namespace GISCode.FileSystem
''' <summary>
''' File and folder name helpers.
''' </summary>
Public Class FileSystem

    ''' <summary>
    ''' The text with every character other than a letter, digit or underscore removed, so it can
    ''' name a file, a raster or a field.
    ''' </summary>
    Public Shared Function RemoveDangerousCharacters(ByVal sText As String) As String
        Return New String(sText.Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c).ToArray())
    End Function

End Class
End Namespace
