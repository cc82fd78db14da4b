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

    ''' <summary>
    ''' A path in the folder for a file that does not exist yet: the name made safe, with a number
    ''' added when a file of that name is there, and the extension.
    ''' </summary>
    Public Shared Function GetNewSafeFileName(ByVal sFolder As String, ByVal sName As String, ByVal sExtension As String) As String
        Dim sSafe As String = RemoveDangerousCharacters(sName)
        Dim sPath As String = IO.Path.Combine(sFolder, sSafe & "." & sExtension)
        Dim n As Integer = 0
        Do While IO.File.Exists(sPath)
            n += 1
            sPath = IO.Path.Combine(sFolder, sSafe & n.ToString & "." & sExtension)
        Loop
        Return sPath
    End Function

    ''' <summary>
    ''' A path shortened to at most nLength characters for a message: the start and the file name
    ''' with "..." between them.
    ''' </summary>
    Public Shared Function TrimFilename(ByVal sPath As String, ByVal nLength As Integer) As String
        If sPath.Length <= nLength Then Return sPath
        Dim sName As String = IO.Path.GetFileName(sPath)
        Dim nStart As Integer = Math.Max(0, nLength - sName.Length - 3)
        Return (sPath.Substring(0, nStart) & "..." & sName).Substring(0, Math.Min(nLength, nStart + 3 + sName.Length))
    End Function

End Class
End Namespace
