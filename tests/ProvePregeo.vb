''' <summary>Module Pregeo through the main window's jobs, and the exchange with Pregeo's archive.</summary>
Public Class ProvePregeo

    Private Shared ReadOnly Documenti As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    ''' <summary>
    ''' Modulo is the tagged text that the PDF test puts inside the stream. Each block follows a
    ''' "[TAG name]" header, and the last is "[TAG FINE]". The "1|100|" row ends with vbCrLf and
    ''' every other line with vbLf. LibrettoDaPDF still expects every row to end with vbCrLf, so the
    ''' import must even out line ends. Owners are listed VERDI first, then BIANCHI.
    ''' </summary>
    Private Const Modulo As String = "[TAG LIBRETTO]" & vbLf & RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|101|50.0000|100.0000|25.000|1.500|SPIGOLO|" & vbLf &
        "[TAG CODICEFISCALE]" & vbLf & "RSSMRA70A01G224X" & vbLf & "[TAG ESTRATTO]" & vbLf & "T2021-123456" & vbLf &
        "[TAG POSSESSORI]" & vbLf & "VERDI ANNA" & vbLf & "BIANCHI LUIGI" & vbLf &
        "[TAG PROPOSTA]" & vbLf & "6|DITTA|1|BIANCHI|LUIGI|BNCLGU|" & vbLf & "[TAG FINE]" & vbLf

    ''' <summary>
    ''' Writes an extract file where the program looks up extracts. CreateDirectory does nothing if
    ''' the folder exists, and WriteAllText overwrites, so tests can call this again with the same
    ''' name.
    ''' </summary>
    Private Shared Sub Estratto(Nome As String, Testo As String)
        Directory.CreateDirectory(Documenti & "/OK_Geo/pregeo/estratti")
        File.WriteAllText(Documenti & "/OK_Geo/pregeo/estratti/" & Nome, Testo)
    End Sub

    ''' <summary>Salva - Elabora > Pregeo as a registered user: the test alone sets Logato, and puts it back.</summary>
    Private Shared Sub SalvaElaboraDaRegistrato(F As Form3)
        ' Logato is shared, so the Finally resets it even when the click throws, and no later test
        ' runs as a registered user.
        OK_Geo.Logato = 1
        Try
            F.ToolStripButton10.PerformClick()
        Finally
            OK_Geo.Logato = 0
        End Try
    End Sub

    ''' <summary>
    ''' The extract file and the queued file choice must both be in place before the PDF menu is
    ''' clicked. E123.EMP carries in its row 0 the same code as the PDF's [TAG ESTRATTO] block, and
    ''' that is the name LibrettoDaPDF expects in EstrattoNome.
    ''' </summary>
    Private Shared Function CaricaPDF(U As Utente) As Form3
        Dim F = Utente.ApriForm3(Corpo)
        Estratto("E123.EMP", "0|T2021-123456|D040|0220|" & vbCrLf & "6|DITTA|1|NERI|PAOLO|NRIPLA|" & vbCrLf)
        U.Azioni.Enqueue(Utente.ScegliFile(Utente.Dati("LIBRETTO.PDF", "%PDF-1.4" & vbLf & "1 0 obj" & vbLf & "stream" & vbLf & Modulo & "endstream" & vbLf & "%%EOF")))
        F.DaPDFToolStripMenuItem.PerformClick()
        Return F
    End Function

    <Fact>
    Sub LibrettoDaPDF()
        Utente.Esegui(Sub(U)
                          Dim F = CaricaPDF(U)
                          ' The textbox gets the rows 0/9, both LIBRETTO rows and, at the end, the
                          ' PROPOSTA row, all ending vbCrLf. The tag blocks do not appear in it.
                          Assert.Equal(RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|101|50.0000|100.0000|25.000|1.500|SPIGOLO|" & vbCrLf & "6|DITTA|1|BIANCHI|LUIGI|BNCLGU|" & vbCrLf, F.TextBox1.Text)
                          Assert.Equal("E123.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                          Assert.Equal("RSSMRA70A01G224X", Pregeo.LibrettoSplit.TecnicoCodiceFiscale)
                          ' The owners appear sorted, BIANCHI before VERDI, although the PDF lists
                          ' VERDI first.
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                      End Sub)
    End Sub

    <Fact>
    Sub LibrettoDaDAT()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(RigheZeroNove)
                          ' The DAT holds Corpo followed by the tag rows. Only Corpo reaches the
                          ' textbox, and the extract name is taken from the tags.
                          U.Azioni.Enqueue(Utente.ScegliFile(Utente.Dati("LIBRETTO.DAT", Corpo & Etichette)))
                          F.DaDATToolStripMenuItem.PerformClick()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          Assert.Equal("ESTRATTO1.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                      End Sub)
    End Sub

    <Fact>
    Sub LibrettoDaTXTWithTags()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo)
                          ' This is the same tagged module with CRLF line ends, read as a TXT.
                          ' Unlike the PDF import, no PROPOSTA row is added to the textbox.
                          U.Azioni.Enqueue(Utente.ScegliFile(Utente.Dati("LIBRETTO.TXT", Replace(Modulo, vbLf, vbCrLf))))
                          F.ToolStripButton19.PerformClick()
                          Assert.Equal(RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|101|50.0000|100.0000|25.000|1.500|SPIGOLO|" & vbCrLf, F.TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub DaClipBoardSplitsTagsOut()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(RigheZeroNove)
                          Clipboard.SetText(Corpo & Etichette)
                          F.DaClipBoardToolStripMenuItem.PerformClick()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          ' "1234" can come only from the tag rows in Etichette, since the textbox
                          ' kept just Corpo.
                          Assert.Equal("1234", Pregeo.LibrettoSplit.TecnicoNumeroIscrizione)
                          ' The toolbar's Incolla da Clipboard, with the tags of another booklet.
                          Clipboard.SetText(RigheZeroNove & "6|<ISC>5678|" & vbCrLf & "6|<TIT>NERI PAOLO|" & vbCrLf)
                          ' The second paste replaces the whole booklet. The tags of the new
                          ' booklet replace the old ones too: the number becomes 5678, and the
                          ' owners list holds only NERI PAOLO, dropping those from Etichette.
                          F.ToolStripButton20.PerformClick()
                          Assert.Equal(RigheZeroNove, F.TextBox1.Text)
                          Assert.Equal("5678", Pregeo.LibrettoSplit.TecnicoNumeroIscrizione)
                          Assert.Equal({"NERI PAOLO"}, F.ListBox2.Items.Cast(Of String).ToArray())
                      End Sub)
    End Sub

    <Fact>
    Sub SavedInPregeoOwnersAssociatedAndImportedBack()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          SalvaElaboraDaRegistrato(F)
                          Dim Archivio As String = Documenti & "/OK_Geo/pregeo/ARCHIVIO/"
                          ' The archive file is named 2112345, the same number the save message
                          ' shows. Only Corpo is written, so the tag rows are kept out of the
                          ' .DAT.
                          Assert.Equal(Corpo, File.ReadAllText(Archivio & "2112345.DAT", Text.Encoding.Default))
                          F.AssociaTitolariToolStripMenuItem.PerformClick()
                          Assert.Equal("BIANCHI LUIGI" & vbCrLf & "VERDI ANNA" & vbCrLf, File.ReadAllText(Archivio & "2112345.TIT"))
                          ' Both the split owners and the list box are cleared, so the names seen
                          ' after the import can only come from the .TIT file.
                          Pregeo.LibrettoSplit.Titolari = ""
                          F.ListBox2.Items.Clear()
                          F.DaPregeoToolStripMenuItem1.PerformClick()
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                          ' Messaggi holds exactly these two messages, in this order.
                          Assert.Equal({"Libretto 2112345 salvato in Pregeo.", "Fatto!"}, U.Messaggi)
                          ' IOPRE not started, as when the elevation is refused: the list stays as it was.
                          Utente.SenzaProgramma("IOPRE.exe", Sub() F.DaPregeoToolStripMenuItem1.PerformClick())
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each row gives a protocol or extract name and the only message the save must show. The cases
    ''' are a leading 0, a letter, 9 characters against a limit of 8, a 34-character name against a
    ''' limit of 29, and spaces. The name checks repeat the name after vbCrLf.
    ''' </summary>
    <Theory>
    <InlineData("0123", "E.EMP", "Il protocollo non può iniziare con 0")>
    <InlineData("12A45", "E.EMP", "Protocollo errato! Deve essere un numero!")>
    <InlineData("123456789", "E.EMP", "Protocollo max lunghezza 8 caratteri!")>
    <InlineData("12345", "ESTRATTO_CON_UN_NOME_DI_34_CARATTE", "Lunghezza nome estratto superiore a 29 caratteri!" & vbCrLf & "ESTRATTO_CON_UN_NOME_DI_34_CARATTE")>
    <InlineData("12345", "NOME CON SPAZI", "Sono presenti spazi nel nome dell'estratto!" & vbCrLf & "NOME CON SPAZI")>
    Sub RefusesBadProtocolOrExtractName(Protocollo As String, Nome As String, Messaggio As String)
        Utente.Esegui(Sub(U)
                          ' The protocol in Corpo's row 0 is swapped, and an <EMP> tag row names
                          ' the extract.
                          Dim F = Utente.ApriForm3(Replace(Corpo, "|12345|", "|" & Protocollo & "|") & "6|<EMP>" & Nome & "|" & vbCrLf)
                          SalvaElaboraDaRegistrato(F)
                          ' The error is the sole message, so the save stops before the "salvato"
                          ' message.
                          Assert.Equal({Messaggio}, U.Messaggi)
                      End Sub)
    End Sub

    <Fact>
    Sub ARowZeroTypedWithoutEnterIsSavedInPregeo()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          ' The text is cut to Corpo's first line with no trailing vbCrLf. The
                          ' save still reads the protocol and reports archive 2112345.
                          F.TextBox1.Text = Split(Corpo, vbCrLf)(0)
                          SalvaElaboraDaRegistrato(F)
                          Assert.Equal({"Libretto 2112345 salvato in Pregeo."}, U.Messaggi)
                      End Sub)
    End Sub

    <Fact>
    Sub SeparatorsInsertedThenRemoved()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo)
                          F.InserisciSeparatoreDiBloccoToolStripMenuItem.PerformClick()
                          ' The Replace turns the row 9 text into "9995". The assertion then
                          ' checks that row 3 follows row 9 directly, with no separator inserted
                          ' between them.
                          Assert.Contains("9995|" & vbCrLf & "3|", Replace(F.TextBox1.Text, "9999|PREGEO 10.00-G,APAG 2.12|TM|STAZIONE TOTALE", "9995"))
                          Assert.Contains("6|---|" & vbCrLf & "1|100|", F.TextBox1.Text)
                          Assert.Contains("6|---|" & vbCrLf & "7|3|", F.TextBox1.Text)
                          Assert.Contains("6|---|" & vbCrLf & Pregeo.IntestazioneRelazione, F.TextBox1.Text)
                          ' Removing the separators must give back Corpo exactly, so the insert
                          ' and the delete are a round trip.
                          F.EliminaSeparatoreDiBlocco6ToolStripMenuItem.PerformClick()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub VerificheWritesTheReportAndCorrectsTheBooklet()
        Utente.Esegui(Sub(U)
                          ' Three edits are made here. Row 2's description becomes CS, the version
                          ' becomes 9.10-G, and a "7|0|102|103|102|RC|" row is added after each
                          ' "RC|".
                          Dim F = Utente.ApriForm3(Replace(Replace(Replace(Corpo, "2|101|250.0000|100.0000|20.000|1.500|SPIGOLO|", "2|101|250.0000|100.0000|20.000|1.500|CS|"), "PREGEO 10.00-G", "PREGEO 9.10-G"), "RC|", "RC|" & vbCrLf & "7|0|102|103|102|RC|"))
                          F.ToolStripButton21.PerformClick()
                          Dim Report = File.ReadAllText(Utente.Temp("Report.TXT"))
                          Assert.Contains("Riga 8 Altimetrica senza quota!", Report)
                          ' The CS description is replaced by SPIGOLO, both in the report and in
                          ' the booklet.
                          Assert.Contains("Sostituito 'CS' su Descrizione = 2|101|250.0000|100.0000|20.000|1.500|SPIGOLO|", Report)
                          Assert.Contains("2|101|250.0000|100.0000|20.000|1.500|SPIGOLO|", F.TextBox1.Text)
                          ' The row 9 version is set back to 10.00-G.
                          Assert.Contains(vbCrLf & "9|10|10|20|9999|PREGEO 10.00-G,APAG 2.12|TM|STAZIONE TOTALE|" & vbCrLf, F.TextBox1.Text)
                          ' The 7|0 row starts and ends on 102, so it is reported as closed. The
                          ' 7|3 row, from 101 to 103, is not.
                          Assert.Contains("7|0|102|103|102|RC| Contorno chiuso!", Report)
                          Assert.DoesNotContain("7|3|101|102|103|RC| Contorno chiuso!", Report)
                          ' With only row 0 left, the first line of the report says that a generic
                          ' row 9 was added.
                          F.TextBox1.Text = Split(Corpo, vbCrLf)(0)
                          F.ToolStripButton21.PerformClick()
                          Assert.StartsWith("Aggiunta la riga 9 generica al Libretto!", File.ReadAllText(Utente.Temp("Report.TXT")))
                      End Sub)
    End Sub

    <Fact>
    Sub RelazioneTecnicaEditedInItsDialogAndPutBack()
        Utente.Esegui(Sub(U)
                          ' This edit makes the relazione row "stazione totale, più punti." The
                          ' dialog replaces only "stazione totale", so the text after it must
                          ' survive the return trip.
                          Dim F = Utente.ApriForm3(Replace(Corpo, "totale.|", "totale, più punti.|"))
                          U.Azioni.Enqueue(Sub(D)
                                               Dim R = DirectCast(D, Relazione_Tecnica)
                                               R.TextBox1.Text = Replace(R.TextBox1.Text, "stazione totale", "GPS")
                                               R.Button1.PerformClick()
                                           End Sub)
                          F.ToolStripButton25.PerformClick()
                          Assert.Equal(Replace(Corpo, "6|Rilievo eseguito con stazione totale.|", "6|Rilievo eseguito con GPS, più punti.|"), F.TextBox1.Text)
                          ' The edited row must also be found in Provviso once the form is closed.
                          F.Close()
                          Assert.Contains("6|Rilievo eseguito con GPS, più punti.|", Utente.Provviso())
                      End Sub)
    End Sub

    <Fact>
    Sub UniformaNomePF()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Replace(Corpo, "7|3|101|102|103|RC|", "7|3|101|PF02|103|RC|"))
                          ' Row 2's name is cut to PF01, and the 7| row refers to PF02. The
                          ' command gives both the suffix "/0220/D040", which holds the foglio and
                          ' the comune code from row 0.
                          F.TextBox1.Text = Replace(F.TextBox1.Text, "2|PF01/0220/D040|", "2|PF01|")
                          F.UniformaNomePFToolStripMenuItem.PerformClick()
                          Assert.Contains("2|PF01/0220/D040|12.3456|", F.TextBox1.Text)
                          Assert.Contains("7|3|101|PF02/0220/D040|103|RC|", F.TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub OwnersFromTheAssociatedExtract()
        Utente.Esegui(Sub(U)
                          ' This extract carries the same name, ESTRATTO1.EMP, that Etichette
                          ' gives as EstrattoNome. Its DITTA row NERI|PAOLO|NRIPLA is added as
                          ' "NERI PAOLO NRIPLA" to the owners from the tags, and the list is
                          ' sorted.
                          Estratto("ESTRATTO1.EMP", "0|X|" & vbCrLf & "6|DITTA|1|NERI|PAOLO|NRIPLA|" & vbCrLf)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          F.ImportaDaEstrattoToolStripMenuItem.PerformClick()
                          Assert.Equal({"BIANCHI LUIGI", "NERI PAOLO NRIPLA", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                      End Sub)
    End Sub

    <Fact>
    Sub ArchiviaDitteAfterAPDF()
        Utente.Esegui(Sub(U)
                          Dim F = CaricaPDF(U)
                          F.ToolStripMenuItem2.PerformClick()
                          ' The file name takes D040 and 0220, which appear both in row 0 and in
                          ' the extract. The content is the PDF's PROPOSTA row, not the extract's
                          ' NERI row.
                          Assert.Equal("6|DITTA|1|BIANCHI|LUIGI|BNCLGU|" & vbCrLf, File.ReadAllText(Documenti & "/OK_Geo/RISORSE/DITTE-D040-0220.txt"))
                      End Sub)
    End Sub

    <Fact>
    Sub EsplodiLibretto_JoinedBackGivesTheSameBooklet()
        Pregeo.LibrettoSplit.Libretto = Corpo & Etichette
        Pregeo.EsplodiLibretto()
        With Pregeo.LibrettoSplit
            ' Joining the blocks in this order must rebuild the input, so the split loses no line
            ' and keeps the booklet's order.
            Assert.Equal(Corpo & Etichette, .RigaZero & .RigaNove & .Poligonali & .Riga12 & .Riga45 & .Riga7 & .Relazione & .Riga8 & .PF & .Censuario & .Proposta)
            Assert.Equal("8|PF01/0220/D040|5000.000|6000.000|10.000|" & vbCrLf, .PF)
            Assert.Equal(Pregeo.IntestazioneRelazione & vbCrLf & "6|Rilievo eseguito con stazione totale.|" & vbCrLf, .Relazione)
            Assert.StartsWith("1|100|1.500|", .Riga12)
        End With
    End Sub

    <Fact>
    Sub SplitRigaZeroNove_ReadsTheFieldsOfRows0And9()
        Pregeo.LibrettoSplit.Libretto = Corpo
        Pregeo.EsplodiLibretto()
        ' This runs after EsplodiLibretto, since the test sets only Libretto.
        Pregeo.SplitRigaZeroNove()
        With Pregeo.LibrettoSplit
            Assert.Equal({"12345", "D040", "0220", "ROSSI", "MARIO", "GEOMETRA", "PADOVA", "TM"},
                         { .LibrettoProtocollo, .LibrettoCFComune, .LibrettoFoglio, .TecnicoCognome, .TecnicoNome, .TecnicoQualifica, .TecnicoProvincia, .LibrettoTipologiaPregeo})
        End With
    End Sub

    <Fact>
    Sub EsplodiPDF_AMissingBlockLeavesItsValueEmpty()
        ' Dropping the ESTRATTO block leaves PDF_CodiceEstratto empty while the other blocks are
        ' still read. The owners keep the module's order, joined by vbCrLf with no trailing line
        ' end.
        Pregeo.PDF_Modulistica = Replace(Modulo, "[TAG ESTRATTO]" & vbLf & "T2021-123456" & vbLf, "")
        Pregeo.EsplodiPDFPubblicoPregeo()
        Assert.Equal("", Pregeo.PDF_CodiceEstratto)
        Assert.Equal("RSSMRA70A01G224X", Pregeo.PDF_CodiceFiscale)
        Assert.Equal("VERDI ANNA" & vbCrLf & "BIANCHI LUIGI", Pregeo.PDF_Possessori)
    End Sub
End Class
