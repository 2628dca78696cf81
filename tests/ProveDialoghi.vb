''' <summary>The dialogs that the main window opens, each through its OK path.</summary>
Public Class ProveDialoghi

    ''' <summary>
    ''' Builds the action that Utente runs once Form6 is shown. Grid row 1 takes the value the tests
    ''' then expect in place of "12345" in row 0, and row 15 the value they expect in
    ''' Pregeo.LibrettoSplit.TecnicoCodiceFiscale; Button1 confirms.
    ''' </summary>
    Private Shared Function Riga09(Protocollo As String, CodiceFiscale As String) As Action(Of Form)
        Return Sub(D)
                   Dim Dialogo = DirectCast(D, Form6)
                   Dialogo.DataGridView1.Rows(1).Cells(1).Value = Protocollo
                   Dialogo.DataGridView1.Rows(15).Cells(1).Value = CodiceFiscale
                   Dialogo.Button1.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The same dialog is reached from the toolbar and then from the menu, and the second edit
    ''' starts from the first one's result. The saved file must still hold the tags only once, with
    ''' the FIS tag carrying the code typed in the dialog.
    ''' </summary>
    <Fact>
    Sub EditRiga09_ToolbarThenMenuWriteRows0And9AndTheTagsOnce()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          ' Queued before the click: PerformClick returns only after the modal
                          ' dialog closes. If no action is waiting when the timer finds the
                          ' dialog, Utente cancels it as unexpected.
                          U.Azioni.Enqueue(Riga09("54321", "BNGQPB01G96V578F"))
                          F.ToolStripButton13.PerformClick()
                          Assert.Equal(Replace(Corpo, "|12345|", "|54321|"), F.TextBox1.Text)
                          Assert.Equal("BNGQPB01G96V578F", Pregeo.LibrettoSplit.TecnicoCodiceFiscale)
                          Assert.Equal("ESTRATTO1.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                          U.Azioni.Enqueue(Riga09("54322", "BNGQPB01G96V578F"))
                          F.Riga09ToolStripMenuItem.PerformClick()
                          Assert.Equal(Replace(Corpo, "|12345|", "|54322|"), F.TextBox1.Text)
                          F.Close()
                          Assert.Equal(Replace(Corpo, "|12345|", "|54322|") & Replace(Etichette, "RSSMRA70A01G224X", "BNGQPB01G96V578F"), Utente.Provviso())
                      End Sub)
    End Sub

    ''' <summary>
    ''' Button2 (Annulla) and closing the dialog without any button must both leave TextBox1,
    ''' ListBox2 and the saved file as they were. ListBox2 holds the two TIT names sorted, the
    ''' reverse of their order in Etichette.
    ''' </summary>
    <Fact>
    Sub EditRiga09_AnnullaOrTheXLeavesTheBookletAndItsTags()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          U.Azioni.Enqueue(Sub(D)
                                               DirectCast(D, Form6).DataGridView1.Rows(1).Cells(1).Value = "54321"
                                               DirectCast(D, Form6).Button2.PerformClick()
                                           End Sub)
                          F.Riga09ToolStripMenuItem.PerformClick()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          ' Close on the dialog stands for the title-bar X.
                          U.Azioni.Enqueue(Sub(D) D.Close())
                          F.ToolStripButton13.PerformClick()
                          Assert.Equal(Corpo, F.TextBox1.Text)
                          Assert.Equal({"BIANCHI LUIGI", "VERDI ANNA"}, F.ListBox2.Items.Cast(Of String).ToArray())
                          F.Close()
                          Assert.Equal(Corpo & Etichette, Utente.Provviso())
                      End Sub)
    End Sub

    ''' <summary>
    ''' Nuovo (ToolStripMenuItem5) is expected to start a fresh booklet. Row 0 takes the protocol
    ''' from the dialog, and its other fields differ from Corpo's. No station row "1|100|" survives,
    ''' row 9 gets another last field, and the tags still follow it in the saved file.
    ''' </summary>
    <Fact>
    Sub NuovoGivesNewRows0And9ThroughTheDialog()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          U.Azioni.Enqueue(Riga09("777", "RSSMRA70A01G224X"))
                          F.ToolStripMenuItem5.PerformClick()
                          Assert.StartsWith("0|22122021|777|E515|0150|474|", F.TextBox1.Text)
                          Assert.DoesNotContain("1|100|", F.TextBox1.Text)
                          F.Close()
                          Assert.EndsWith("|TM|STAZIONE TOTALE E GPS TRIMBLE|" & vbCrLf & Etichette, Utente.Provviso())
                      End Sub)
    End Sub

    <Fact>
    Sub RinumeraStazioneReachesRows3_4_7And8AndKeepsThePF()
        Utente.Esegui(Sub(U)
                          ' A row 4 is slipped in before row 5, so that the renumbering is checked
                          ' there too.
                          Dim Libretto = Replace(Corpo, "5|103|", "4|101|100|" & vbCrLf & "5|103|")
                          Dim F = Utente.ApriForm3(Libretto)
                          U.Azioni.Enqueue(Sub(D)
                                               Dim Dialogo = DirectCast(D, Form1)
                                               Dialogo.ComboBox1.SelectedIndex = 0
                                               Dialogo.TextBox1.Text = "1000"
                                               Dialogo.TextBox2.Text = "1"
                                               Dialogo.Button1.PerformClick()
                                           End Sub)
                          F.ToolStripButton11.PerformClick()
                          ' Traced: the first Replace turns every "|101|" into "|1|", so
                          ' "4|101|100|" becomes "4|1|100|". The second turns "1|100|" into
                          ' "1|1000|", which also catches that row, giving the "4|1|1000|"
                          ' asserted below. The third renames station 100 in row 3. Rows 7 and 8
                          ' change through the first Replace, while the PF row stays.
                          Dim Atteso = Replace(Replace(Replace(Libretto, "|101|", "|1|"), "1|100|", "1|1000|"), "3|2|100|", "3|2|1000|")
                          Assert.Equal(Atteso, F.TextBox1.Text)
                          Assert.Contains("4|1|1000|", F.TextBox1.Text)
                          Assert.Contains("2|PF01/0220/D040|12.3456|", F.TextBox1.Text)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Traced: point 9 becomes 500 wherever it appears, 10 becomes 501 and 1A becomes 502. Numbers
    ''' sort numerically, so 9 precedes 10; the name 1A follows them, and the PF comes last without
    ''' being renamed. Rows stay under their own station, and row 7 follows the new names.
    ''' </summary>
    <Fact>
    Sub RiordinaSortsNumbersThenNamesAndRenumbersAllButThePF()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|9|5|" & vbCrLf & "1|200|1.450|" & vbCrLf &
                                                   "2|10|1|" & vbCrLf & "2|PF01/0220/D040|2|" & vbCrLf & "2|1A|3|" & vbCrLf & "2|9|4|" & vbCrLf & "7|3|9|10|1A|RC|" & vbCrLf)
                          U.Azioni.Enqueue(Sub(D)
                                               Dim Dialogo = DirectCast(D, Form5)
                                               Dialogo.ComboBox1.SelectedIndex = 1
                                               Dialogo.TextBox1.Text = "500"
                                               Dialogo.Button1.PerformClick()
                                           End Sub)
                          F.ToolStripButton12.PerformClick()
                          Assert.Equal(RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|500|5|" & vbCrLf & "1|200|1.450|" & vbCrLf &
                                       "2|500|4|" & vbCrLf & "2|501|1|" & vbCrLf & "2|502|3|" & vbCrLf & "2|PF01/0220/D040|2|" & vbCrLf & "7|3|500|501|502|RC|" & vbCrLf, F.TextBox1.Text)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Form2 is confirmed once with TextBox1 empty, which gives the first expected message, and
    ''' then again with the TAF path. The PF01 row 8 should take 5100.500, 6200.250 and 12.340 from
    ''' the first TAF line and keep its place before the census header. PF02, used in row 7 but
    ''' absent from the TAF, is listed in the second message.
    ''' </summary>
    <Fact>
    Sub RowsEightFromTAF_NamesThePFsItLacks_AnEmptyFieldIsAsked()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Replace(Corpo, "7|3|101|102|103|RC|", "7|3|101|PF02/0220/D040|103|RC|"))
                          Dim TAF = Utente.Dati("D040.TAF", "D040|22|0|1|474|Spigolo fabbricato|5100.500|6200.250|1|12.340|" & vbCrLf & "D040|23|0|2|10|Palo|1.0|2.0|1|3.0|" & vbCrLf)
                          U.Azioni.Enqueue(Sub(D)
                                               DirectCast(D, Form2).Button1.PerformClick()
                                               DirectCast(D, Form2).TextBox1.Text = TAF
                                               DirectCast(D, Form2).Button1.PerformClick()
                                           End Sub)
                          F.ToolStripButton14.PerformClick()
                          Assert.Contains("8|101|1000.000|2000.000|9999.0|" & vbCrLf & "8|PF01/0220/D040|5100.500|6200.250|12.340|" & vbCrLf & Pregeo.IntestazioneCensuario, F.TextBox1.Text)
                          Assert.Equal({"Occio!" & vbCrLf & "Non è stata scelta nessuna TAF!", "PF non presenti nella TAF:" & vbCrLf & "PF02/0220/D040" & vbCrLf}, U.Messaggi)
                      End Sub)
    End Sub
End Class
