Module Module1
    ''' <summary>
    ''' Keeps this value until some other code assigns it.
    ''' </summary>
    Public Risposta As String = "PREMUTOCHIUDI"
    Public Verifica As Long
    ''' <summary>
    ''' In VB.NET every name before "As String" in this list is typed String, not Object.
    ''' </summary>
    Public Pass, Pass1, DiscoInstallazione As String, SplitComandi As Object, ListaComandi, ArchivioDitte As String
    Public ArchivioParticelle As String
    Public Libretto, Iscrizione As String
    Public NomeLavoroGeolibretti As String
    Public Comando As String
    Public CodiceFiscale As String
End Module
