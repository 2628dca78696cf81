Imports System.IO

''' <summary>
''' I campi di un libretto delle misure, letti e scritti dalle finestre del programma.
''' </summary>
Public Class DatiLibretto
    ''' <summary>
    ''' Libretto holds the whole booklet text; EsplodiLibretto and SplitRigaZeroNove derive most of
    ''' the other fields from it, while EstrattoNome, Titolari and NomeLibrettoDat are set by the
    ''' forms and by the routines below.
    ''' </summary>
    Public Libretto, SoloLibretto, NomeLibrettoDat, EstrattoNome, Titolari As String
    Public TecnicoCodiceFiscale, TecnicoNumeroIscrizione, TecnicoEmail, TecnicoTelefono As String
    Public TecnicoCognome, TecnicoNome, TecnicoQualifica, TecnicoProvincia As String
    Public LibrettoProtocollo, LibrettoFoglio, LibrettoCFComune, LibrettoTipologiaPregeo As String
    ''' <summary>
    ''' Each field holds the lines of one section, each ending in vbCrLf, exactly as EsplodiLibretto
    ''' collects them; a section the booklet lacks is an empty string.
    ''' </summary>
    Public RigaZero, RigaNove, Poligonali, Riga12, Riga45, Riga7, Relazione, Riga8, PF, Censuario, Proposta As String
End Class

''' <summary>
''' Il libretto diviso nelle sue sezioni, l'importazione da PDF/TXT e lo scambio con l'archivio
''' di Pregeo attraverso IOPRE.exe.
''' </summary>
Module Pregeo
    ''' <summary>
    ''' One shared instance that the forms and this module's routines read and write, so values set
    ''' in one dialog are still there in the next.
    ''' </summary>
    Public LibrettoSplit As New DatiLibretto
    Public DrivePregeoProg As String
    Public ElencoLibretti As String
    Public PDF_Modulistica, PDF_TempLibretto, PDF_CodiceFiscale, PDF_CodiceEstratto, PDF_Possessori, PDF_Proposta As String

    ''' <summary>
    ''' These must match the booklet lines character for character, spaces included, because both
    ''' Form3 and EsplodiLibretto find them with a plain InStr.
    ''' </summary>
    Public Const IntestazioneRelazione As String = "6|                     ***** Relazione  Tecnica *****                    |"
    Public Const IntestazioneCensuario As String = "6|Dati per aggiornare il D.B. Censuario dell'Ufficio Tecnico Erariale|"

    ''' <summary>
    ''' Divide LibrettoSplit.Libretto nelle sezioni che ToolStripButton25_Click_1 riunisce. Le righe 6
    ''' che non aprono una sezione restano con la sezione delle righe che seguono.
    ''' </summary>
    Sub EsplodiLibretto()
        ' Every key starts empty, so the final assignments never miss a key even when the booklet
        ' has no line of that section.
        Dim Sezioni As New Dictionary(Of String, String)
        For Each Nome As String In {"RigaZero", "RigaNove", "Poligonali", "Riga12", "Riga45", "Riga7", "Relazione", "Riga8", "PF", "Censuario", "Proposta"}
            Sezioni(Nome) = ""
        Next
        Dim Righe = Split(LibrettoSplit.Libretto, vbCrLf)
        Dim Ultima As Long = UBound(Righe)
        ' Text ending in vbCrLf splits with one trailing empty element; dropping it keeps a stray
        ' blank line out of the last section.
        If Righe(Ultima) = "" Then Ultima = Ultima - 1
        ' The current section carries over, so a line whose type matches no Case joins the section
        ' of the line before it.
        Dim Sezione As String = "RigaZero"
        For I As Long = 0 To Ultima
            Dim Riga As String = Righe(I)
            ' The padding guarantees that Campi(1) exists even for a line with no "|".
            Dim Campi = Split(Riga & "||", "|")
            ' A non-numeric first field maps to -1, which no Case takes, so such a line stays in
            ' the current section.
            Select Case If(IsNumeric(Campi(0)), Val(Campi(0)), -1)
                Case 0 : Sezione = "RigaZero"
                Case 9 : Sezione = "RigaNove"
                Case 3 : Sezione = "Poligonali"
                Case 1, 2 : Sezione = "Riga12"
                Case 4, 5 : Sezione = "Riga45"
                Case 7 : Sezione = "Riga7"
                ' "8|PF01|..." goes to PF in any letter case; every other row 8 goes to Riga8.
                Case 8 : Sezione = If(UCase(Left(Campi(1), 2)) = "PF", "PF", "Riga8")
                Case 6
                    If InStr(Riga, IntestazioneRelazione) > 0 Then
                        Sezione = "Relazione"
                    ElseIf InStr(Riga, IntestazioneCensuario) > 0 Then
                        Sezione = "Censuario"
                    ElseIf Left(Riga, 8) = "6|DITTA|" Or Left(Riga, 13) = "6|PARTICELLA|" Then
                        Sezione = "Proposta"
                    End If
            End Select
            Sezioni(Sezione) = Sezioni(Sezione) & Riga & vbCrLf
        Next
        With LibrettoSplit
            .RigaZero = Sezioni("RigaZero") : .RigaNove = Sezioni("RigaNove") : .Poligonali = Sezioni("Poligonali")
            .Riga12 = Sezioni("Riga12") : .Riga45 = Sezioni("Riga45") : .Riga7 = Sezioni("Riga7")
            .Relazione = Sezioni("Relazione") : .Riga8 = Sezioni("Riga8") : .PF = Sezioni("PF")
            .Censuario = Sezioni("Censuario") : .Proposta = Sezioni("Proposta")
        End With
    End Sub

    Sub SplitRigaZeroNove()
        With LibrettoSplit
            ' Only the first line of RigaZero is read; the nine extra pipes keep indexes up to 8
            ' valid, and the & "" turns a Nothing section into an empty string.
            Dim Zero = Split(Split(.RigaZero & "", vbCrLf)(0) & "|||||||||", "|")
            .LibrettoProtocollo = Zero(2)
            .LibrettoCFComune = Zero(3)
            .LibrettoFoglio = Zero(4)
            ' The technician field is split at the first space: "DE LUCA MARIO" gives surname "DE"
            ' and name "LUCA MARIO"; with no space the name is empty.
            Dim Tecnico As String = Trim(Zero(6))
            Dim Spazio As Integer = InStr(Tecnico, " ")
            .TecnicoCognome = If(Spazio > 0, Left(Tecnico, Spazio - 1), Tecnico)
            .TecnicoNome = If(Spazio > 0, Mid(Tecnico, Spazio + 1), "")
            .TecnicoQualifica = Zero(7)
            .TecnicoProvincia = Zero(8)
            ' Field 6 of row 9, for example "FM" in "9|2|10|20|9995|PREGEO 10.00-G,APAG
            ' 2.12|FM|STAZIONE TOTALE|".
            .LibrettoTipologiaPregeo = Split(Split(.RigaNove & "", vbCrLf)(0) & "|||||||", "|")(6)
        End With
    End Sub

    ''' <summary>
    ''' Legge PDF_Modulistica, il testo di un PDF o di un TXT diviso in blocchi: ogni blocco si apre
    ''' con una riga "[TAG nome]" e ha per valore le righe fino al blocco seguente; [TAG FINE]
    ''' chiude l'ultimo. Un blocco che manca lascia vuoto il suo valore.
    ''' </summary>
    Sub EsplodiPDFPubblicoPregeo()
        Dim Blocchi As New Dictionary(Of String, String)
        Dim Blocco As String = ""
        ' Converting CRLF and lone CR to LF first makes text from either source split into the
        ' same lines.
        For Each Riga As String In Split(Replace(Replace(PDF_Modulistica, vbCrLf, vbLf), vbCr, vbLf), vbLf)
            If Left(Riga, 4) = "[TAG" Then
                ' "[TAG Libretto]" gives "LIBRETTO": Mid starts after "[TAG" and stops before the
                ' first "]"; the appended "]" keeps the length valid when the bracket is absent,
                ' and "[TAG]" yields an empty name, so following lines are skipped.
                Blocco = UCase(Trim(Mid(Riga, 5, InStr(Riga & "]", "]") - 5)))
            ElseIf Blocco <> "" And Trim(Riga) <> "" Then
                If Blocchi.ContainsKey(Blocco) Then Blocchi(Blocco) = Blocchi(Blocco) & Riga & vbCrLf Else Blocchi(Blocco) = Riga & vbCrLf
            End If
        Next
        Dim Valore = Function(Nome As String) If(Blocchi.ContainsKey(Nome), Blocchi(Nome), "")
        PDF_TempLibretto = Valore("LIBRETTO")
        PDF_CodiceFiscale = Trim(Replace(Valore("CODICEFISCALE"), vbCrLf, ""))
        PDF_CodiceEstratto = Trim(Replace(Valore("ESTRATTO"), vbCrLf, ""))
        PDF_Possessori = Valore("POSSESSORI")
        ' Drops the vbCrLf that ends the last collected line.
        If PDF_Possessori <> "" Then PDF_Possessori = Left(PDF_Possessori, Len(PDF_Possessori) - 2)
        PDF_Proposta = Valore("PROPOSTA")
    End Sub

    Sub TrovaEstrattoDaCodiceEstratto()
        ' Cleared first so a failed search leaves no earlier extract name behind.
        LibrettoSplit.EstrattoNome = ""
        Dim Cartella As String = DrivePregeoProg & "\pregeo\estratti\"
        If Not Directory.Exists(Cartella) Then Exit Sub
        For Each Estratto As String In Directory.GetFiles(Cartella)
            ' The first file in GetFiles order whose text contains the code is taken.
            If InStr(File.ReadAllText(Estratto), PDF_CodiceEstratto) > 0 Then
                LibrettoSplit.EstrattoNome = Path.GetFileName(Estratto)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' IOPRE.exe salva in Pregeo il libretto scritto in TEMP\IMPORTA_LIBRETTO.TXT.
    ''' </summary>
    Sub SalvaLibrettoInPregeo()
        With LibrettoSplit
            ' Exit code 0 means saved; any other value, including a Win32 error code when IOPRE
            ' cannot start, is reported as a failure.
            If EseguiIOPRE("IMPORTA_LIBRETTO " & .NomeLibrettoDat & " " & .EstrattoNome) = 0 Then
                MsgBox("Libretto " & .NomeLibrettoDat & " salvato in Pregeo.")
            Else
                MsgBox("Libretto " & .NomeLibrettoDat & " non salvato in Pregeo!")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Associa in Pregeo i titolari di LibrettoSplit.Titolari al libretto che la riga 0 nomina.
    ''' </summary>
    Sub ASSOCIAINTESTATI()
        Dim RigaZero = Split(Split(Form3.TextBox1.Text, vbCrLf)(0) & "|||", "|")
        ' The name is characters 7 to 8 of the date plus the protocol: date "10122010" and
        ' protocol "1" give "101".
        LibrettoSplit.NomeLibrettoDat = Mid(RigaZero(1), 7, 2) & RigaZero(2)
        ' The file must exist before IOPRE starts, because IOPRE reads it during the call.
        File.WriteAllText(CartellaOK_Geo & "\TEMP\ASSOCIA_TITOLARI.TXT", LibrettoSplit.Titolari, System.Text.Encoding.Default)
        If EseguiIOPRE("ASSOCIA_TITOLARI " & LibrettoSplit.NomeLibrettoDat) <> 0 Then MsgBox("Titolari non associati: libretto " & LibrettoSplit.NomeLibrettoDat & " assente in Pregeo!")
    End Sub

    Private Function EseguiIOPRE(Argomenti As String) As Integer
        Dim MIAInfo As New ProcessStartInfo
        MIAInfo.FileName = Application.StartupPath & "\IOPRE.exe"
        ' The "runas" verb asks Windows for elevation and works only with UseShellExecute set to
        ' True.
        MIAInfo.Verb = "runas"
        MIAInfo.Arguments = Argomenti
        MIAInfo.WindowStyle = ProcessWindowStyle.Normal
        MIAInfo.UseShellExecute = True
        Dim MioProcesso As Process
        Try
            MioProcesso = Process.Start(MIAInfo)
        Catch Ex As System.ComponentModel.Win32Exception
            Return Ex.NativeErrorCode ' IOPRE non avviato, come quando l'elevazione è rifiutata
        End Try
        ' This blocks the caller until IOPRE exits, so any file it writes is complete when the
        ' caller goes on.
        MioProcesso.WaitForExit()
        Return MioProcesso.ExitCode
    End Function
End Module
