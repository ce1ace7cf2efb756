''' <summary>
''' HTTP upload. Reached only when Http_autorise is set, which no edition of this build does, and no
''' setting names an HTTP server, so there is nothing to send.
''' </summary>
Module http
    Public Sub SendFile()
    End Sub
End Module
