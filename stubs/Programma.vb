Imports System.IO

' Stand-in dei programmi che IxmeTra avvia e che qui mancano, copiato accanto a IxmeTra.exe con
' il nome di ognuno (e in pregeo\ come PREGEO.EXE); fa il lavoro del programma di cui porta il nome:
' - IOPRE.exe, lo scambio con l'archivio di Pregeo: tiene l'archivio in DrivePregeoProg\pregeo\ARCHIVIO,
'   le cartelle lette da IOPRE.INI che ConfiguraIOPRE scrive accanto a lui.
' - OK_Estratti.exe ASSOCIA: associa l'estratto più recente di DrivePregeoProg\pregeo\estratti.
' - gli altri programmi della suite e Pregeo: scrivono con quali argomenti sono stati avviati.
Module Programma
    Private CartellaOK_Geo, DrivePregeoProg, Archivio As String

    Function Main(Argomenti As String()) As Integer
        ' Avviato con un percorso che ha barre rovesciate: il nome e la cartella vengono da quello.
        Dim Programma As String = Percorso(Reflection.Assembly.GetEntryAssembly().Location)
        Dim Nome As String = Path.GetFileName(Programma).ToUpperInvariant()
        Console.WriteLine(Path.GetFileName(Programma) & " avviato con: " & String.Join(" ", Argomenti))
        If Nome <> "IOPRE.EXE" And Nome <> "OK_ESTRATTI.EXE" Then Return 0
        Dim Ini As String() = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(Programma), "IOPRE.INI"))
        CartellaOK_Geo = Impostazione(Ini, "CartellaOK_Geo")
        DrivePregeoProg = Impostazione(Ini, "DrivePregeoProg")
        Archivio = Percorso(DrivePregeoProg & "\pregeo\ARCHIVIO\")
        Directory.CreateDirectory(Archivio)
        Dim Comando As String = If(Argomenti.Length > 0, Argomenti(0), "")
        Dim Libretti As String() = Directory.GetFiles(Archivio, "*.DAT")
        Array.Sort(Libretti, StringComparer.Ordinal)
        Select Case Nome & " " & Comando
            Case "OK_ESTRATTI.EXE ASSOCIA"
                Dim Estratti As String = Percorso(DrivePregeoProg & "\pregeo\estratti")
                If Not Directory.Exists(Estratti) OrElse Directory.GetFiles(Estratti).Length = 0 Then Return 0
                Dim Ultimo As String = Directory.GetFiles(Estratti).OrderBy(Function(F) File.GetLastWriteTime(F)).Last()
                File.WriteAllText(Percorso(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt"), DrivePregeoProg & "\pregeo\estratti\" & Path.GetFileName(Ultimo))
            Case "IOPRE.EXE IMPORTA_LIBRETTO"
                File.Copy(Percorso(CartellaOK_Geo & "\TEMP\IMPORTA_LIBRETTO.TXT"), Archivio & Argomenti(1) & ".DAT", True)
                File.WriteAllText(Archivio & Argomenti(1) & ".EST", If(Argomenti.Length > 2, Argomenti(2), ""))
            Case "IOPRE.EXE ASSOCIA_TITOLARI"
                If Not File.Exists(Archivio & Argomenti(1) & ".DAT") Then Return 1
                File.Copy(Percorso(CartellaOK_Geo & "\TEMP\ASSOCIA_TITOLARI.TXT"), Archivio & Argomenti(1) & ".TIT", True)
            Case "IOPRE.EXE ELENCO_LIBRETTI"
                ' Una riga per libretto: nome|data aaaammgg|protocollo|comune|foglio|id|
                Dim Elenco As String = ""
                For I As Integer = 0 To Libretti.Length - 1
                    Dim Zero = (File.ReadAllLines(Libretti(I)).FirstOrDefault() & "|||||").Split("|"c)
                    Dim Data As String = If(Zero(1).Length = 8, Zero(1).Substring(4) & Zero(1).Substring(2, 2) & Zero(1).Substring(0, 2), Zero(1))
                    Elenco &= Path.GetFileNameWithoutExtension(Libretti(I)) & "|" & Data & "|" & Zero(2) & "|" & Zero(3) & "|" & Zero(4) & "|" & (I + 1) & "|" & vbCrLf
                Next
                File.WriteAllText(Percorso(CartellaOK_Geo & "\TEMP\ELENCO_LIBRETTI.TXT"), Elenco)
            Case "IOPRE.EXE ELENCO_POSSESSORI"
                Dim Titolari As String = Path.ChangeExtension(Libretti(CInt(Argomenti(1)) - 1), ".TIT")
                Dim Righe As String() = If(File.Exists(Titolari), File.ReadAllLines(Titolari), New String() {})
                File.WriteAllText(Percorso(CartellaOK_Geo & "\temp\titolari.TXT"), String.Concat(Righe.Where(Function(R) R.Trim() <> "").Select(Function(R) R & vbCrLf)))
            Case Else
                Console.WriteLine("Comando sconosciuto")
                Return 2
        End Select
        Return 0
    End Function

    Private Function Percorso(Testo As String) As String
        Return Testo.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Private Function Impostazione(Ini As String(), Nome As String) As String
        For Each Riga As String In Ini
            If Riga.StartsWith(Nome & "=") Then Return Riga.Substring(Nome.Length + 1)
        Next
        Return ""
    End Function
End Module
