''' <summary>
''' Exposes one public parameterless procedure that can be called from anywhere in the project; its
''' body runs no statements.
''' </summary>
Module Module2
    Public Sub CaricaCodiceFiscaleDaClipboard()
    End Sub
End Module
