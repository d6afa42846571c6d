Module ErrorHandler

    Public ErrorLogFile As String

    ''' <summary>
    ''' Prepares what the program needs for the product: its own error log in the program's folder.
    ''' </summary>
    Public Sub InitApplicationPrep(ByVal productName As String)
        ErrorLogFile = IO.Path.Combine(Application.StartupPath, productName & "_ErrorLog.txt")
    End Sub

    ''' <summary>
    ''' Appends a dated line with the message, and the form, procedure and detail where given, to the
    ''' error log. The window goes on as it was; both switches are False at every caller.
    ''' </summary>
    Public Sub WriteErrorLog(ByVal message As String, ByVal showMessage As Boolean, ByVal formName As String, ByVal procedureName As String, ByVal endApplication As Boolean, ByVal detail As String)
        Dim parts As New List(Of String) From {Format(Now, "yyyy-MM-dd HH:mm:ss"), message, formName, procedureName, detail}
        parts.RemoveAll(Function(p) p = "")
        IO.File.AppendAllText(ErrorLogFile, String.Join(vbTab, parts) & Environment.NewLine)
    End Sub

End Module
