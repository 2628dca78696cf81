Module Module2
    ''' <summary>
    ''' The body is empty, so a call has no effect.
    ''' </summary>
    Public Sub CaricaCodiceFiscaleDaClipboard()
    End Sub
End Module
