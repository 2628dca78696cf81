''' <summary>The main window: start, close and the jobs that stand behind the registration check.</summary>
Public Class ProveForm3

    <Fact>
    Sub J1_AvvioSplitsTagsAndOwnersOutOfTheBooklet()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          Assert.Equal("ESTRATTO1.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                          Assert.Equal("RSSMRA70A01G224X", Pregeo.LibrettoSplit.TecnicoCodiceFiscale)
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                          Assert.Empty(U.Messaggi)
                      End Sub)
    End Sub

    <Fact>
    Sub J2_ChiusuraWritesTheBookletWithItsTagsBack()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          F.Close()
                          Dim Salvato = File.ReadAllText(Path.GetDirectoryName(Utente.Temp("")) & "/../provviso.TXT")
                          Assert.StartsWith(Corpo & "6|<EMP>ESTRATTO1.EMP|" & vbCrLf & "6|<FIS>RSSMRA70A01G224X|", Salvato)
                          Assert.Contains("6|<TIT>VERDI ANNA|", Salvato)
                      End Sub)
    End Sub
End Class

Public Class ProveRegistrazione

    <Fact>
    Sub J9_J10_RefusedWhileNotRegistered()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          File.Delete(Utente.Temp("IMPORTA_LIBRETTO.TXT"))
                          F.SalvaConNomeToolStripMenuItem.PerformClick()
                          F.ToolStripButton16.PerformClick()
                          F.ToolStripButton10.PerformClick()
                          Assert.Equal(Enumerable.Repeat("Comando Attivo solo per Utenti Registrati!", 3), U.Messaggi)
                          Assert.False(File.Exists(Utente.Temp("IMPORTA_LIBRETTO.TXT")))
                      End Sub)
    End Sub
End Class
