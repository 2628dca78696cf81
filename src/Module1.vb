''' <summary>
''' Declares program-wide public fields that any code can read or change; each starts at its type's
''' default except Risposta, which starts with fixed text.
''' </summary>
Module Module1
    Public Risposta As String = "PREMUTOCHIUDI"
    Public Verifica As Long
    Public Pass, Pass1, DiscoInstallazione As String, SplitComandi As Object, ListaComandi, ArchivioDitte As String
    Public ArchivioParticelle As String
    Public Libretto, Iscrizione As String
    Public NomeLavoroGeolibretti As String
    Public Comando As String
    Public CodiceFiscale As String
End Module
