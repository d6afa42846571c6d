Module Module1

    Public gft_productName As String
    Public dbName As String
    Public conobj As classConnection = Nothing

    Sub main()
        Dim arguments() As String
        arguments = System.Environment.GetCommandLineArgs()
        ' GetCommandLineArgs puts the program path at index 0, so exactly two user arguments are
        ' needed: the product name, then the database name.
        If arguments.Count <> 3 Then
            MsgBox("Invalid command line arguments", vbInformation)
            End
        End If
        gft_productName = arguments(1)
        dbName = arguments(2)

        'Application Preperation
        InitApplicationPrep(gft_productName)
        initializeConnectionObject(gft_productName)
        ' conobj stays Nothing until this line runs.
        conobj = New classConnection(dbName)
    End Sub

End Module
