''' <summary>Libretto da Disegno (Form10) on a small DXF written here.</summary>
Public Class ProveForm10

    ''' <summary>Points 100 and 101 with their texts, a third point with no text, a LINE and a closed LWPOLYLINE.</summary>
    Private Shared ReadOnly Disegno As String = String.Join(vbCrLf, {"0", "SECTION", "2", "HEADER", "0", "ENDSEC", "0", "SECTION", "2", "ENTITIES",
        "0", "POINT", "8", "0", "10", "1000.0", "20", "2000.0", "30", "10.0",
        "0", "POINT", "8", "0", "10", "1030.0", "20", "2040.0", "30", "12.0",
        "0", "POINT", "8", "0", "10", "1000.0", "20", "2050.0", "30", "11.0",
        "0", "TEXT", "8", "0", "10", "1000.5", "20", "2000.4", "30", "0.0", "40", "1.0", "1", "100",
        "0", "TEXT", "8", "0", "10", "1030.4", "20", "2040.3", "30", "0.0", "40", "1.0", "1", "101",
        "0", "LINE", "8", "0", "10", "1000.0", "20", "2000.0", "11", "1030.0", "21", "2040.0",
        "0", "LWPOLYLINE", "8", "0", "90", "3", "70", "1", "10", "1000.0", "20", "2000.0", "10", "1030.0", "20", "2040.0", "10", "1000.0", "20", "2050.0",
        "0", "ENDSEC", "0", "EOF", ""})

    ''' <summary>
    ''' Shows Form10's default instance and opens a drawing through ToolStripButton1. The DXF is
    ''' written under /TMP/IXMETRA (Disegno unless Testo is given), and the queued action types its
    ''' path into the file dialog, so the drawing is loaded when the click returns.
    ''' </summary>
    Private Shared Function ApriDisegno(U As Utente, Optional Nome As String = "RILIEVO.DXF", Optional Testo As String = Nothing) As Form10
        Dim F10 = IxmeTra.My.MyProject.Forms.Form10
        F10.Show()
        U.Azioni.Enqueue(Utente.ScegliFile(Utente.Dati(Nome, If(Testo, Disegno))))
        F10.ToolStripButton1.PerformClick()
        Return F10
    End Function

    <Fact>
    Sub OpeningRestoresTheOptionsThenTheLastJob()
        Utente.Esegui(Sub(U)
                          Utente.ApriForm3(Corpo)
                          ' Without ldd.txt, CheckBox1 can only come from the SaveSetting value.
                          ' Once ldd.txt exists, its flags are expected to win over that setting,
                          ' which is why CheckBox1 reads False further down.
                          File.Delete(Utente.Temp("ldd.txt"))
                          SaveSetting("OK_GeoMappa", Application.CompanyName, "1", "True")
                          Dim F10 = IxmeTra.My.MyProject.Forms.Form10
                          F10.Show()
                          Assert.True(F10.CheckBox1.Checked)
                          F10.Close()
                          ' One line: the drawing's path followed by sixteen flags, all split on
                          ' "|". The title is expected to be that path with .ZIP in place of .DXF.
                          File.WriteAllText(Utente.Temp("ldd.txt"), "/TMP/IXMETRA/RILIEVO.DXF|False|True|False|False|False|False|False|False|False|False|False|False|True|False|False|True")
                          F10 = IxmeTra.My.MyProject.Forms.Form10
                          F10.Show()
                          Assert.Equal({False, True, True, True}, {F10.CheckBox1.Checked, F10.CheckBox2.Checked, F10.RadioButton2.Checked, F10.CheckBox13.Checked})
                          Assert.Equal("/TMP/IXMETRA/RILIEVO.ZIP", F10.Text)
                          ' A drawing opened and not saved is the job that reopening brings back, with its name.
                          ApriDisegno(U, "ALTRO.DXF", Replace(Disegno, vbCrLf & "101" & vbCrLf, vbCrLf & "201" & vbCrLf)).Close()
                          ' Read again after Close: My.Forms hands out a new instance once the old
                          ' one is disposed, and Show then runs the loading that restores the last
                          ' job.
                          F10 = IxmeTra.My.MyProject.Forms.Form10
                          F10.Show()
                          Assert.Equal("/TMP/IXMETRA/ALTRO.ZIP", F10.Text)
                          ' Button1 reloads the job. The names show 201, which only ALTRO.DXF
                          ' holds, so the drawing opened last wins over the path written earlier
                          ' in ldd.txt.
                          F10.Button1.PerformClick()
                          Assert.Equal({"100", "201", "P3"}, F10.Nomi.Items.Cast(Of String))
                      End Sub)
    End Sub

    <Fact>
    Sub ADrawingFillsTheListsAndAPointWithNoTextGetsANumber()
        Utente.Esegui(Sub(U)
                          Utente.ApriForm3(Corpo)
                          Dim F10 = ApriDisegno(U)
                          ' Each POINT gives "x|y" and its height with three decimals, in file
                          ' order. The TEXT values 100 and 101, each a few tenths off a point, are
                          ' expected as the names of the first two points, and the third point,
                          ' which has no text, becomes "P3". The LINE gives its two end names, and
                          ' the closed LWPOLYLINE repeats its first vertex at the end.
                          Assert.Equal({"1000.000|2000.000", "1030.000|2040.000", "1000.000|2050.000"}, F10.Punti.Items.Cast(Of String))
                          Assert.Equal({"10.000", "12.000", "11.000"}, F10.Quota.Items.Cast(Of String))
                          Assert.Equal({"100", "101", "P3"}, F10.Nomi.Items.Cast(Of String))
                          Assert.Equal({"100|101", "100|101|P3|100"}, F10.LINEE.Items.Cast(Of String))
                          Assert.Equal("/TMP/IXMETRA/RILIEVO.ZIP", F10.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub NoDrawingOpen_SalvaRicaricaAndRiapriSaySo()
        Utente.Esegui(Sub(U)
                          Utente.ApriForm3(Corpo)
                          File.Delete(Utente.Temp("DXF.DXF"))
                          File.Delete(Utente.Temp("ldd.txt"))
                          Dim F10 = IxmeTra.My.MyProject.Forms.Form10
                          F10.Show()
                          ' The open dialog is cancelled, and the deleted files keep any earlier
                          ' job from standing in. Salva, Ricarica and Riapri then each show the
                          ' message while the cancelled open shows none, so there are exactly
                          ' three.
                          U.Azioni.Enqueue(Sub(D) D.DialogResult = DialogResult.Cancel)
                          F10.ToolStripButton1.PerformClick()
                          F10.ToolStripButton3.PerformClick()
                          F10.Button1.PerformClick()
                          F10.RiapriLibrettoDaDisegnoToolStripMenuItem.PerformClick()
                          Assert.Equal(Enumerable.Repeat("Nessun disegno aperto!", 3), U.Messaggi)
                      End Sub)
    End Sub

    <Fact>
    Sub JobSavedAndReopenedThenTheBookletReachesTheMainWindow()
        Utente.Esegui(Sub(U)
                          Dim F = Utente.ApriForm3(Corpo & Etichette)
                          Dim F10 = ApriDisegno(U)
                          ' ToolStripButton3 saves the job as RILIEVO.ZIP in the drawing's folder.
                          ' The temp copies are deleted next, so whatever the menu reopens can
                          ' come only from that ZIP.
                          F10.ToolStripButton3.PerformClick()
                          F10.Close()
                          File.Delete(Utente.Temp("DXF.DXF"))
                          File.Delete(Utente.Temp("ldd.txt"))
                          F10 = IxmeTra.My.MyProject.Forms.Form10
                          F10.Show()
                          U.Azioni.Enqueue(Utente.ScegliFile("/TMP/IXMETRA/RILIEVO.ZIP"))
                          F10.ApriLibrettoDaDisegnoZIPToolStripMenuItem.PerformClick()
                          Assert.Equal({"100", "101", "P3"}, F10.Nomi.Items.Cast(Of String))
                          Assert.Equal("/TMP/IXMETRA/RILIEVO.ZIP", F10.Text)
                          ' ToolStripButton4 is expected to turn the drawing into Form3's booklet:
                          ' a station on 100, one row 2 per other point, then one row 7 per line
                          ' whose first field counts its names. For P3, dx is 0, so Hz is 0; dz is
                          ' 1, so the zenith is 100 - atan(1/50) = 98.7269 gon and D = sqrt(50^2 +
                          ' 1^2) = 50.010.
                          F10.ToolStripButton4.PerformClick()
                          ' 100 to 101: Hz = atan(30/40) = 40.9666 gon, zenith = 100 gon - atan(2/50) = 97.4549 gon, D = sqrt(50^2 + 2^2)
                          Assert.Equal(RigheZeroNove & "1|100|1.500|" & vbCrLf & "2|101|40.9666|97.4549|50.040|1.500|" & vbCrLf & "2|P3|0.0000|98.7269|50.010|1.500|" & vbCrLf &
                                       "7|2|100|101|" & vbCrLf & "7|4|100|101|P3|100|" & vbCrLf, F.TextBox1.Text)
                          ' The tags of Form3's booklet survive the replacement of its text.
                          Assert.Equal("ESTRATTO1.EMP", Pregeo.LibrettoSplit.EstrattoNome)
                      End Sub)
    End Sub
End Class
