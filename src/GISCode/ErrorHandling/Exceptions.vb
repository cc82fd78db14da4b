Namespace GISCode.ErrorHandling
''' <summary>
''' Reporting of errors and progress, and of geoprocessing tools' messages.
''' </summary>
Public Module Exceptions

    ''' <summary>
    ''' Shows an exception to the user: the message for the user (the exception's "UIMessage" when
    ''' it has one), then each message and data entry of the exception and its inner exceptions.
    ''' </summary>
    Public Sub HandleExceptionUI(ByVal ex As Exception, Optional ByVal sUIMessage As String = "")
        Dim sb As New Text.StringBuilder
        If ex.Data.Contains("UIMessage") Then sUIMessage = ex.Data("UIMessage")
        If Not String.IsNullOrEmpty(sUIMessage) Then sb.AppendLine(sUIMessage).AppendLine()
        Dim e As Exception = ex
        Do While e IsNot Nothing
            sb.AppendLine(e.Message)
            For Each key As Object In e.Data.Keys
                If Not "UIMessage".Equals(key) Then sb.AppendLine(key & ": " & Convert.ToString(e.Data(key)))
            Next
            e = e.InnerException
        Loop
        MsgBox(sb.ToString(), MsgBoxStyle.Exclamation, My.Resources.ApplicationNameLong)
    End Sub

    ''' <summary>
    ''' Reports progress: on the console when bConsole is set, indented by nIndent levels, and as a
    ''' message element in the log when one is given.
    ''' </summary>
    Public Sub UpdateStatus(ByVal sMessage As String, ByVal bConsole As Boolean, Optional ByVal nIndent As Integer = 0, Optional ByVal xmlLog As Xml.XmlTextWriter = Nothing)
        If bConsole Then Console.WriteLine(New String(" "c, 2 * nIndent) & sMessage)
        If xmlLog IsNot Nothing Then xmlLog.WriteElementString("message", sMessage)
    End Sub

    ''' <summary>
    ''' Throws when the last tool that the geoprocessor ran reported an error (severity 2).
    ''' </summary>
    Public Sub ProcessGPExceptions(ByVal pGP As ESRI.ArcGIS.Geoprocessor.Geoprocessor)
        If pGP.MaxSeverity = 2 Then
            Dim sError As String = "The geoprocessing tool failed."
            For i As Integer = pGP.MessageCount - 1 To 0 Step -1
                If pGP.GetMessage(i).StartsWith("ERROR") Then sError = pGP.GetMessage(i)
            Next
            Throw New Exception(sError)
        End If
    End Sub

    ''' <summary>
    ''' Adds the geoprocessor's messages to the exception's data, as "GP Message 0", "GP Message 1"...
    ''' </summary>
    Public Sub AddGPMessagesToException(ByVal ex As Exception, ByVal pGP As ESRI.ArcGIS.Geoprocessor.Geoprocessor)
        For i As Integer = 0 To pGP.MessageCount - 1
            ex.Data("GP Message " & i) = pGP.GetMessage(i)
        Next
    End Sub

End Module
End Namespace
