''' <summary>The main window: start, close and the jobs that stand behind the registration check.</summary>
Public Class ProveForm3

    <Fact>
    Sub AvvioSplitsTagsAndOwnersOutOfTheBooklet()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          ' On load, TextBox1 holds Corpo alone, the tag values sit in
                          ' Pregeo.LibrettoSplit and the TIT names in ListBox2.
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          Assert.Equal("ESTRATTO1.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                          Assert.Equal("RSSMRA70A01G224X", Pregeo.LibrettoSplit.TecnicoCodiceFiscale)
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                          Assert.Empty(U.Messaggi)
                          F.Close()
                          ' A booklet of row 0 alone, with no line break after it.
                          Dim RigaZero = Split(Corpo, vbCrLf)(0)
                          ' After Close, ApriForm3 gets a fresh default instance. The lone row 0
                          ' is expected back with a line break added, together with a single
                          ' warning about the missing row 9.
                          Assert.Equal(RigaZero & vbCrLf, Utente.ApriForm3(RigaZero).TextBox1.Text)
                          Assert.Equal({"Il Libretto non contiene la riga 9 dopo la riga 0 !" & vbCrLf & "Utilizzare il comando ''Edita riga 0/9!"}, U.Messaggi)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Runs the real program in its own process, passing the booklet's quoted path, which has
    ''' spaces. Still running after 8 seconds counts as staying open; the process is then killed so
    ''' that it does not outlive the test.
    ''' </summary>
    <Fact>
    Sub AvvioWithABookletWhosePathHasSpacesStaysOpen()
        Dim Libretto = Utente.Dati("UN LIBRETTO.DAT", Corpo)
        Using Programma = Process.Start(New ProcessStartInfo("mono", Application.StartupPath & "/IxmeTra.exe """ & Libretto & """") With {.UseShellExecute = False})
            Dim Finito = Programma.WaitForExit(8000)
            If Not Finito Then Programma.Kill()
            Assert.False(Finito)
        End Using
    End Sub

    <Fact>
    Sub ChiusuraWritesTheBookletWithItsTagsAndATypedRowBack()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          ' Typed at the end of the box: Enter goes through the box's own key handling.
                          F.TextBox1.SelectionStart = Len(F.TextBox1.Text)
                          ' The last row is left without Enter.
                          Utente.Digita(F.TextBox1, "2|104|1.0|2.0|3.0|" & vbCr & "2|105|4.0|5.0|6.0|")
                          ' Close is expected to keep both typed rows, giving the second its
                          ' missing CRLF, to put them after Corpo and before the tags, and to
                          ' write every tag back.
                          F.Close()
                          Dim Righe = "2|104|1.0|2.0|3.0|" & vbCrLf & "2|105|4.0|5.0|6.0|" & vbCrLf
                          Dim Salvato = Utente.Provviso()
                          Assert.StartsWith(Corpo & Righe & "6|<EMP>ESTRATTO1.EMP|" & vbCrLf & "6|<FIS>RSSMRA70A01G224X|", Salvato)
                          Assert.Contains("6|<TIT>VERDI ANNA|", Salvato)
                          ' With no booklet passed, ApriForm3 writes nothing, so the window
                          ' reopens what Close saved and splits the tags out again.
                          Assert.Equal(Corpo & Righe, Utente.ApriForm3().TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub BookletAndOwnersEditedInNotepadComeBack()
        Utente.Esegui(Sub(U)
                          ' ConEditore runs its sed script, as Notepad, over the TEMP files the
                          ' program hands over. ToolStripButton15 should bring back the booklet
                          ' with the first substitution applied, and ModificaDiretta the owners
                          ' with the second.
                          Utente.ConEditore("s/SPIGOLO/VERTICE/;s/VERDI/GIALLI/", Sub()
                                                                                       Dim F = Utente.ApriForm3(Corpo & Etichette)
                                                                                       F.ToolStripButton15.PerformClick()
                                                                                       Assert.Equal(Replace(Corpo, "SPIGOLO", "VERTICE"), F.TextBox1.Text)
                                                                                       F.ModificaDirettaToolStripMenuItem.PerformClick()
                                                                                       Assert.Equal({"BIANCHI LUIGI", "GIALLI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                                                                                       F.Close()
                                                                                   End Sub)
                          ' Read after ConEditore has put Notepad and PATH back; both edits must
                          ' reach the saved file.
                          Dim Salvato = Utente.Provviso()
                          Assert.StartsWith(Replace(Corpo, "SPIGOLO", "VERTICE"), Salvato)
                          Assert.EndsWith("6|<TIT>BIANCHI LUIGI|" & vbCrLf & "6|<TIT>GIALLI ANNA|" & vbCrLf, Salvato)
                      End Sub)
    End Sub

    <Fact>
    Sub MostraSchemaWritesTheStationsAndTheirFirstPoints()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo)
                          F.ToolStripButton28.PerformClick()
                          ' Expected: for each station a blank line, its row 1 and only its first
                          ' row 2. Point 101 is measured from both stations but is never first, so
                          ' it must not appear.
                          Dim Schema = File.ReadAllText(Utente.Temp("SchemaLibretto.txt"))
                          Assert.StartsWith(vbCrLf & "1|100|1.500|" & vbCrLf & "2|PF01/0220/D040|", Schema)
                          Assert.EndsWith(vbCrLf & vbCrLf & "1|200|1.450|" & vbCrLf & "2|102|150.0000|100.0000|30.000|1.500|SPIGOLO|" & vbCrLf, Schema)
                          Assert.DoesNotContain("2|101|", Schema)
                      End Sub)
    End Sub

    <Fact>
    Sub TheSuitesProgramsStartOrAreMissing()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo)
                          ' Attiva gives F the X input focus, from which Mono takes the active
                          ' form, and TextBox1 gets the focus inside it before Istantanea runs.
                          Utente.Attiva(F) : F.TextBox1.Focus()
                          F.IstantaneaToolStripMenuItem.PerformClick()
                          Application.DoEvents()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          Assert.False(F.IsDisposed)
                          ' OK_Monografie.EXE is moved away only while its menu item runs, so the
                          ' first message names it. Pregeo is expected to be missing from the
                          ' folder built from Pregeo.DrivePregeoProg.
                          Utente.SenzaProgramma("OK_Monografie.EXE", Sub() F.MonografieToolStripMenuItem.PerformClick())
                          F.LancioPregeoToolStripMenuItem.PerformClick()
                          Assert.Equal({"Modulo non installato: OK_Monografie.EXE", "Pregeo non trovato in " & Pregeo.DrivePregeoProg & "\pregeo\"}, U.Messaggi)
                          ' Bilatera and, on a new window, ToolStripButton3 are each expected to
                          ' close and dispose the main window.
                          F.BilateraToolStripMenuItem.PerformClick()
                          Assert.True(F.IsDisposed)
                          F = Utente.ApriForm3()
                          F.ToolStripButton3.PerformClick()
                          Assert.True(F.IsDisposed)
                      End Sub)
    End Sub
End Class

Public Class ProveRegistrazione

    <Fact>
    Sub MenuAndPregeoRefusedWhileNotRegistered_ToolbarSaves()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          ' Deleted first, so that its absence afterwards shows the refused
                          ' commands wrote nothing. SalvaConNome and ToolStripButton10 each give
                          ' the registration message, yet ToolStripButton16 still saves. A
                          ' cancelled dialog writes no file, and a chosen one gets the booklet
                          ' with its tags, exactly as opened.
                          File.Delete(Utente.Temp("IMPORTA_LIBRETTO.TXT"))
                          Dim Nome = Utente.Dati("SALVATO.DAT")
                          File.Delete(Nome)
                          F.SalvaConNomeToolStripMenuItem.PerformClick()
                          F.ToolStripButton10.PerformClick()
                          Assert.Equal(Enumerable.Repeat("Comando Attivo solo per Utenti Registrati!", 2), U.Messaggi)
                          Assert.False(File.Exists(Utente.Temp("IMPORTA_LIBRETTO.TXT")))
                          U.Azioni.Enqueue(Sub(D) D.DialogResult = DialogResult.Cancel)
                          F.ToolStripButton16.PerformClick()
                          Assert.False(File.Exists(Nome))
                          U.Azioni.Enqueue(Utente.ScegliFile(Nome))
                          F.ToolStripButton16.PerformClick()
                          Assert.Equal(Corpo & Etichette, File.ReadAllText(Nome))
                      End Sub)
    End Sub
End Class
