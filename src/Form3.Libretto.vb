Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub EstraiDatiDaLibretto()

        'ESTRAE E COMPONE CORRETTAMENTE DA UN LIBRETTO: TITOLATI, RIGHE ESCLUSE DAL LIBRETTO MA NON VALIDE,  EMPKOK, PWKOK, TECNICO ...

        Dim L As String = TextBox1.Text ' CORRISPONDE AL LIBRETTO SENZA RIGA ZERO E RIGA NOVE

        With Pregeo.LibrettoSplit
            .Titolari = ""
            .TecnicoCodiceFiscale = ""
            .TecnicoEmail = ""
            .EstrattoNome = ""
            .TecnicoTelefono = ""
            .TecnicoNumeroIscrizione = ""

            Dim Righe
            Righe = Split(L, vbCrLf) ' CORRISPONDE AL LIBRETTO SENZA RIGA ZERO E RIGA NOVE ?????
            ' The last element is the text after the last vbCrLf: empty when the text ends with
            ' vbCrLf, else a last line with no trailing newline, which is read like the others.
            For K As Long = 0 To UBound(Righe)
                If InStr(Righe(K), "6|<TIT>") > 0 Then
                    .Titolari = .Titolari & Righe(K) & vbCrLf
                ElseIf InStr(Righe(K), "6|<EMP>") > 0 Then
                    ' Mid from 8 skips the 7 characters of the tag. For example "6|<EMP>AB12|"
                    ' gives "AB12" once the pipes are removed. If a tag appears more than once,
                    ' the last line wins, while <TIT> lines add up.
                    .EstrattoNome = Replace(Mid(Righe(K), 8), "|", "")
                ElseIf InStr(Righe(K), "6|<FIS>") > 0 Then
                    .TecnicoCodiceFiscale = Replace(Mid(Righe(K), 8), "|", "")
                ElseIf InStr(Righe(K), "6|<ISC>") > 0 Then
                    .TecnicoNumeroIscrizione = Replace(Mid(Righe(K), 8), "|", "")
                ElseIf InStr(Righe(K), "6|<TEL>") > 0 Then
                    .TecnicoTelefono = Replace(Mid(Righe(K), 8), "|", "")
                ElseIf InStr(Righe(K), "6|<MAI>") > 0 Then
                    .TecnicoEmail = Replace(Mid(Righe(K), 8), "|", "")
                End If
            Next
            .Titolari = Replace(.Titolari, "6|<TIT>", "")
            .Titolari = UCase(Replace(.Titolari, "|", ""))

            Dim StringaLibrettoSenzaTags As String = ""
            For K As Long = 0 To UBound(Righe)
                If Trim(Righe(K)) <> "" Then
                    ' Any line containing "6|<" is dropped, and so are blank lines. The text box
                    ' then holds only the book body, and the tag values live only in LibrettoSplit
                    ' until RicomponiLibretto writes them back.
                    If InStr(Righe(K), "6|<") <= 0 Then
                        StringaLibrettoSenzaTags = StringaLibrettoSenzaTags & Righe(K) & vbCrLf
                    End If
                End If
            Next
            TextBox1.Text = StringaLibrettoSenzaTags
            TextBox1.SelectionStart = Len(TextBox1.Text)
            MettiPossessoriInlist2()
        End With

    End Sub
    Private Sub SalvaElaboraConPregeoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ModificaDiretta()
    End Sub

    Private Sub DaPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaPDFToolStripMenuItem.Click
        CaricaPDF()
    End Sub

    Public Sub CaricaPDF()

        'MOLTO BELL'ALGORITMO !!!!!!

        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "PDF files (*.PDF)|*.PDF|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = False

        If openFileDialog1.ShowDialog() = DialogResult.OK Then Comando = UCase(openFileDialog1.FileName) Else Exit Sub

        'OBLIGO A LEGGERE IL PDF CON PUBBLICO PREGEO FINO A FINE FOGLIO (IMPORTARE E CORRETTO)
        Pregeo.PDF_Modulistica = My.Computer.FileSystem.ReadAllText(Comando)
        Pregeo.EsplodiPDFPubblicoPregeo()

        Libretto = Pregeo.PDF_TempLibretto

        ' Tag lines are appended after the book so that EstraiDatiDaLibretto can split them back
        ' out into LibrettoSplit.
        If Pregeo.PDF_CodiceFiscale <> "" Then Libretto = Libretto & "6|<FIS>" & Pregeo.PDF_CodiceFiscale & "|" & vbCrLf
        If Pregeo.PDF_CodiceEstratto <> "" Then
            'TROVA EstrattoNome da CodiceEstratto
            Pregeo.TrovaEstrattoDaCodiceEstratto()
            Libretto = Libretto & "6|<EMP>" & Pregeo.LibrettoSplit.EstrattoNome & "|" & vbCrLf
        End If

        If Trim(Pregeo.PDF_Possessori) <> "" Then
            Dim K As Long
            Dim PossSplit
            ' The extra vbCrLf makes the last owner fall inside the loop range, which stops one
            ' element short of the end.
            PossSplit = Split(Pregeo.PDF_Possessori & vbCrLf, vbCrLf)
            For K = 0 To UBound(PossSplit) - 1
                Libretto = Libretto & "6|<TIT>" & PossSplit(K) & "|" & vbCrLf
            Next
        End If

        Libretto = Libretto & Pregeo.PDF_Proposta

        ' The clipboard is replaced only when there is non-blank text to put there.
        If Trim(Libretto) <> "" Then
            Clipboard.Clear()
            Clipboard.SetText(Libretto)
        End If

        TextBox1.Text = Libretto

        EstraiDatiDaLibretto()
        TextBox1.SelectionStart = Len(TextBox1.Text)

    End Sub

    Private Sub DaDATToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaDATToolStripMenuItem.Click
        LibrettoDaFileDat()
    End Sub

    Private Sub DaTXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaTXTToolStripMenuItem.Click
        LibrettoDaFileTXT()
    End Sub

    Private Sub DaClipBoardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaClipBoardToolStripMenuItem.Click

        'MOLTO IMPORTANTE : ATTENZIONE!!!!!!
        'PICO CARICA PDF DI PREGEO
        'PER FLUSSI DI FOGLI PREGEO CONTENENTI PIU' LIBRETTI = ESPLODILIBRETTI AVVIENE AL MOMENTO DEL DOPPIO CLICK SU ESTRATTO IN PREGEO
        'VEDI TOOLSTRIP16_CLICK DEL FORM OK_PICO
        'PER IL MOMENTO MANDO TUTTO IL FLUSSO IN FORM3.libretto
        'form3.liibretto e form3.libretto diventano pregeo.libretto e pregeo.libretto


        If Clipboard.ContainsText = False Then
            MsgBox("Non sono presenti testi nella Clipboard.")
            Exit Sub
        Else
            TextBox1.Text = Clipboard.GetText
            EstraiDatiDaLibretto()
            TextBox1.SelectionStart = Len(TextBox1.Text)
        End If


    End Sub

    Private Sub Form3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'SALVA IN REGEDIT POSIZIONI FORM
        'SALVA IN FILE DAT EDITOR LIBRETTO - EVENTUALI MODIFICHE 

        Dim Chiave As String = UCase(System.IO.Path.GetFileName(Application.ExecutablePath))

        ' Form position and size are saved per executable name, then the book is rebuilt and saved
        ' to provviso.TXT.
        SaveSetting("OK_GeoMappa", Chiave, "TOP", Me.Top)
        SaveSetting("OK_GeoMappa", Chiave, "LEFT", Me.Left)
        SaveSetting("OK_GeoMappa", Chiave, "HEIGHT", Me.Height)
        SaveSetting("OK_GeoMappa", Chiave, "WIDTH", Me.Width)

        RicomponiLibretto()

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs)

        ' 6 6/2019

    End Sub
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub RicomponiLibretto()

        'ALLA RICOMPOSIZIONE: VIENE MANTENUTO EMPKOK DEL LIBRETTO ORIGINALE E MODIFICATO EVENTUALMENTE
        'EMPKOK NON POSSA ESSERE VUOTO PER FETCH PREGEO

        With Pregeo.LibrettoSplit
            Dim L As String = TextBox1.Text  ' USATO PER RICOMPOSIZIONE LIBRETTO
            ' A last line typed without Enter gets its vbCrLf, so the tag lines below start a line of their own.
            If L <> "" And Strings.Right(L, 2) <> vbCrLf Then L = L & vbCrLf
            .SoloLibretto = L ' FROM FORM3 - SENZA RIGA 0 E 9/ 18, 

            .EstrattoNome = Replace(.EstrattoNome, "6|<EMP>", "")
            ' Every tag line is written even when its value is empty, for example "6|<FIS>|".
            ' Removing the prefix above keeps "6|<EMP>" from being doubled.
            L = L & "6|<EMP>" & .EstrattoNome & "|" & vbCrLf
            L = L & "6|<FIS>" & .TecnicoCodiceFiscale & "|" & vbCrLf
            L = L & "6|<ISC>" & .TecnicoNumeroIscrizione & "|" & vbCrLf
            L = L & "6|<MAI>" & .TecnicoEmail & "|" & vbCrLf
            L = L & "6|<TEL>" & .TecnicoTelefono & "|" & vbCrLf

            Dim RigheTitolari As Object = Split(.Titolari, vbCrLf)
            .Titolari = Replace(.Titolari, "6|<TIT>", "")
            ' Every element except the last gets the tag. Titolari built by EstraiDatiDaLibretto
            ' ends with vbCrLf, so the last element is empty and the joined result still ends with
            ' a newline.
            For K As Long = 0 To UBound(RigheTitolari) - 1
                RigheTitolari(K) = "6|<TIT>" & RigheTitolari(K) & "|"
            Next
            .Libretto = L & Join(RigheTitolari, vbCrLf)


            My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\provviso.TXT", .Libretto, False, New System.Text.UTF8Encoding(False))

        End With
    End Sub

    Private Sub RinumeraStazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinumeraStazioneToolStripMenuItem.Click

        Form1.ShowDialog()

    End Sub

    Private Sub ImportaRighe8DaTAFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaRighe8DaTAFToolStripMenuItem.Click
        Form2.ShowDialog()

    End Sub

    Private Sub RiordinaPuntiStazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RiordinaPuntiStazioneToolStripMenuItem.Click
        Form5.ShowDialog()
    End Sub

    Private Sub Riga09ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Riga09ToolStripMenuItem.Click
        ToolStripButton13_Click(sender, e)
    End Sub


    Public Sub ModificaDiretta()


        Dim L As String

        L = TextBox1.Text

        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\Temp_Libretto.TXT", L, False, New System.Text.UTF8Encoding(False))

        Dim docName As String  ' DA CODICE ALLEGATO
        Dim sysFolder As String

        docName = CartellaOK_Geo & "\temp\Temp_Libretto.TXT"
        sysFolder = Environment.GetFolderPath(Environment.SpecialFolder.System)

        ' Notepad edits the file and WaitForExit blocks the form until Notepad closes. The edited
        ' text then replaces the box without re-splitting, so any tag lines typed in stay in the
        ' body.
        Dim myProcess As Process = Process.Start(sysFolder & "\NOTEPAD.EXE", docName)
        myProcess.WaitForExit()

        TextBox1.Text = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\temp\Temp_Libretto.TXT")

        TextBox1.SelectionStart = Len(TextBox1.Text)
        TextBox1.SelectionLength = 0

    End Sub

    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        ' DA MOD LIBRETTO    Modifica Diretta
        ModificaDiretta()
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        ' DA PUNTO STAZIONE Rinumera Stazione
        Form1.ShowDialog()

    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        'DA PUN STAZIONE Importa Righe 8
        Form2.ShowDialog()
    End Sub

    Public Sub SalvaElaboraConPregeo()

        'ATTENZIONE!!!!!!
        'PICO CARICA PDF DI PREGEO
        ' P come libretto deve essere in Pregeo.lIBRETTO
        'PER FLUSSI DI FOGLI PREGEO CONTENENTI PIU' LIBRETTI = ESPLODILIBRETTI AVVIENE AL MOMENTO DEL DOPPIO CLICK SU ESTRATTO IN PREGEO
        'VEDI TOOLSTRIP16_CLICK DEL FORM OK_PICO
        '20/09/2021
        'PER IL MOMENTO MANDO TUTTO IL FLUSSO IN PREGEO.LIBRETTO        FORM3.libretto = PREGEO.LIBRETTO

        Dim I As Long
        Dim L As String
        Dim ElencoRighe
        Dim ElencoVariabili

        Dim Esito As String = ""


        With Pregeo.LibrettoSplit
            ' .Libretto is filled by RicomponiLibretto. An empty value means no book has been
            ' rebuilt.
            If .Libretto = "" Then
                MsgBox("Svegliaaaaaaaa... Il Libretto è vuoto!!!")
                Exit Sub
            End If

            ElencoRighe = Split(.Libretto, vbCrLf)
            Dim LibrettoOK As String = ""
            For I = 0 To UBound(ElencoRighe) - 1
                If InStr(ElencoRighe(I), "6|<") < 1 Then
                    LibrettoOK = LibrettoOK & ElencoRighe(I) & vbCrLf
                End If
            Next

            Esito = LibrettoOK

            If .EstrattoNome = "" Then
                If Not Pregeo.LibrettoSplit.LibrettoTipologiaPregeo = "CM" Then        '12/07/2023 era cm
                    If MsgBox("Vuoi associare un Estratto al Libretto?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        'ASSOCIO ESTRATTO
                        If Dir(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt") <> "" Then Kill(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt")
                        Dim appPath As String
                        Dim docPath As String
                        appPath = Application.StartupPath & "\OK_Estratti.exe"
                        docPath = "ASSOCIA"
                        Dim myOKEstratti As Process = Process.Start(appPath, docPath)
                        myOKEstratti.WaitForExit()
                        If Dir(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt") <> "" Then
                            L = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt")
                            L = UCase(L)
                            ElencoVariabili = Split(L, "\")
                            ' Only the text after the last backslash is kept, upper-cased. If no
                            ' file was produced, the name becomes "N". If the user answers No, the
                            ' name stays empty.
                            L = ElencoVariabili(UBound(ElencoVariabili))
                        Else
                            L = "N" ' vuoto
                        End If
                        .EstrattoNome = L
                    End If
                End If
            Else
                If .LibrettoTipologiaPregeo = "CM" Then .EstrattoNome = ""
            End If

            ' This removes every .txt in TEMP, including ESTRATTOASSOCIATO.txt and
            ' Temp_Libretto.TXT. So it must run after the associated extract has been read above.
            If Dir(CartellaOK_Geo & "\TEMP\*.txt") <> "" Then Kill(CartellaOK_Geo & "\TEMP\*.txt") ' CANCELLA TUTTO

            ' This file uses the system ANSI code page (Encoding.Default), unlike the ASCII and UTF-8 files
            ' written elsewhere. It holds the body without tag lines.
            My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\TEMP\IMPORTA_LIBRETTO.TXT", .SoloLibretto, False, System.Text.Encoding.Default)
            ElencoRighe = Split(Esito, vbCrLf)
            ElencoVariabili = Split(ElencoRighe(0), "|")
            ' The output name is characters 7-8 of the second field of the first untagged line,
            ' followed by the whole third field. For example "0|ABCDEFGH|123|" gives "GH123". That
            ' line needs at least three "|" fields, or the indexing fails.
            Esito = Mid(ElencoVariabili(1), 7, 2) & ElencoVariabili(2)
            .NomeLibrettoDat = Esito
            Pregeo.SalvaLibrettoInPregeo()

            TextBox1.SelectionStart = Len(TextBox1.Text)
            TextBox1.SelectionLength = 0

        End With


    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' Saving and processing are only allowed when Logato is at least 1.
        If Logato < 1 Then
            MsgBox("Comando Attivo solo per Utenti Registrati!")
            Exit Sub
        End If

        'prima di salvare e elaborare con pregeo mi salvo il libretto
        RicomponiLibretto()

        'PER ASSOCIARE ESTRATTO AI NUOVI LIBRETTI UNITI SE ESISTE

        Pregeo.EsplodiLibretto()

        Pregeo.SplitRigaZeroNove()

        With Pregeo.LibrettoSplit

            Dim L As String
            Dim LettereNumeri As String
            L = .LibrettoProtocollo


            ' Accepted protocol: digits only, not starting with 0, at most 8 characters.
            ' "12345678" passes, while "012" and "12 3" are rejected. An all-space value counts as
            ' missing.
            If Mid(L, 1, 1) = "0" Then
                MsgBox("Il protocollo non può iniziare con 0")
                Exit Sub
            Else
                If Trim(L) = "" Then
                    MsgBox("Protocollo mancante!")
                    Exit Sub
                End If
            End If

            LettereNumeri = "1234567890"

            For I As Long = 1 To Len(L)
                If InStr(LettereNumeri, Mid(L, I, 1)) < 1 Then
                    MsgBox("Protocollo errato! Deve essere un numero!")
                    Exit Sub
                End If
            Next

            If Len(L) > 8 Then
                MsgBox("Protocollo max lunghezza 8 caratteri!")
                Exit Sub
            End If

            ' For CM books the extract name is cleared before the checks, so its length and spaces
            ' are never tested.
            If .LibrettoTipologiaPregeo = "CM" Then .EstrattoNome = "" '12/07/23

            ' The limit tested here is 33 characters.
            If Len(.EstrattoNome) > 33 Then 'comprende DN EN AMP MODULO_DN_
                MsgBox("Lunghezza nome estratto superiore a 29 caratteri!" & vbCrLf & .EstrattoNome)
                Exit Sub
            End If

            If InStr(.EstrattoNome, " ") > 0 Then
                MsgBox("Sono presenti spazi nel nome dell'estratto!" & vbCrLf & .EstrattoNome)
                Exit Sub
            End If

            SalvaElaboraConPregeo()

        End With


    End Sub


    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click

        RicomponiLibretto()

        Form6.ShowDialog()

        ' Form6 leaves the booklet with its tag lines however it closes; they are split out again.
        EstraiDatiDaLibretto()

    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click

        Form5.ShowDialog()

    End Sub

    Public Sub SalvaConNome()

        Dim Comando As String = TextBox1.Text
        If Trim(Comando) = "" Then
            MsgBox("Occio!" & vbCrLf & "Non è presente nessun Libretto!")
            Exit Sub
        End If

        RicomponiLibretto()


        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.Filter = "DAT files (*.DAT)|*.DAT|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = False

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then Comando = UCase(saveFileDialog1.FileName) Else Exit Sub

        ' This writes the rebuilt book with its tag lines, not the bare text box, so
        ' RicomponiLibretto must run before it.
        My.Computer.FileSystem.WriteAllText(Comando, Pregeo.LibrettoSplit.Libretto, False, System.Text.Encoding.ASCII)

        TextBox1.SelectionStart = Len(TextBox1.Text)
        TextBox1.SelectionLength = 0

    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        SalvaConNome()
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        CaricaPDF()
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        LibrettoDaFileDat()
    End Sub
    Public Sub LibrettoDaFileDat()


        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "DAT files (*.DAT)|*.DAT|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = False

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Comando = UCase(openFileDialog1.FileName)
            TextBox1.Text = My.Computer.FileSystem.ReadAllText(Comando)
        Else : Exit Sub
        End If

        EstraiDatiDaLibretto()
        TextBox1.SelectionStart = Len(TextBox1.Text)

    End Sub

    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        LibrettoDaFileTXT()
    End Sub
    Public Sub LibrettoDaFileTXT()

        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "TXT files (*.TXT)|*.TXT|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = False

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Comando = UCase(openFileDialog1.FileName)
            Dim L As String = My.Computer.FileSystem.ReadAllText(Comando)

            ' The check for "[TAG" is case-sensitive. Such files go through the PDF parser, but
            ' only PDF_TempLibretto is used, without the code, extract and owner tags that
            ' CaricaPDF adds.
            If InStr(L, "[TAG", CompareMethod.Binary) > 0 Then
                Pregeo.PDF_Modulistica = L
                Pregeo.EsplodiPDFPubblicoPregeo()
                TextBox1.Text = Pregeo.PDF_TempLibretto
            Else
                TextBox1.Text = L

            End If
        Else : Exit Sub
        End If

        EstraiDatiDaLibretto()
        TextBox1.SelectionStart = Len(TextBox1.Text)

    End Sub

    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        If Clipboard.ContainsText = False Then
            MsgBox("Non sono presenti testi nella Clipboard.")
            Exit Sub
        Else
            ' As the clipboard menu item does, the tag lines are split out of the pasted booklet.
            TextBox1.Text = Clipboard.GetText
            EstraiDatiDaLibretto()
            TextBox1.SelectionStart = Len(TextBox1.Text)
        End If
    End Sub

End Class
