' Edits a pipe-delimited Libretto in TextBox1 and a list of Titolari in ListBox2, with the shared
' state held in LibrettoSplit. Menu and toolbar handlers mostly call shared routines or start
' other programs. Some of those programs are waited on, and their results come back through files
' under CartellaOK_Geo\TEMP. Titolari arrive from IOPRE.exe output, from an estratto file or from
' a Notepad edit. Each source rewrites LibrettoSplit.Titolari and then calls
' MettiPossessoriInlist2, which rebuilds ListBox2 from that text. Block separators are "6|---|"
' lines that are inserted in front of chosen records and removed by plain text replacement.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click
        VerificheSuLibretto()
        ' Process.Start returns at once, so Notepad shows Report.TXT as it stands once
        ' VerificheSuLibretto has returned.
        Process.Start("NOTEPAD.EXE", CartellaOK_Geo & "\TEMP\Report.TXT")
    End Sub
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub
    Private Sub LibrettoDATDaDXFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibrettoDATDaDXFToolStripMenuItem.Click
        Form10.ShowDialog()
    End Sub
    Private Sub InserisciSeparatoreDiBloccoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InserisciSeparatoreDiBloccoToolStripMenuItem.Click
        InserisciSeparatorediBlocco()
    End Sub
    ''' <summary>
    ''' Places a separator line before each record that opens a block, working on an array of lines
    ''' that is joined back at the end. Prefixing "6|---|" plus CRLF to an element makes Join emit
    ''' an extra line, so "1|A" becomes two lines: "6|---|" and then "1|A".
    ''' </summary>
    Public Sub InserisciSeparatorediBlocco()
        ' Existing separators are stripped first so that repeated runs do not stack duplicates.
        TextBox1.Text = Replace(TextBox1.Text, "6|---|" & vbCrLf, "")
        Dim RigheLib = Split(TextBox1.Text, vbCrLf)
        Dim i As Long
        ' The last element is skipped: after a trailing CRLF it is the empty remainder. Without a
        ' trailing CRLF, the real last line gets no separator.
        For i = 0 To UBound(RigheLib) - 1
            If InStr(RigheLib(i), "***** Relazione") > 0 Then
                RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
            End If

            If Mid(RigheLib(i), 1, 2) = "1|" Then
                RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
            End If

            If Mid(RigheLib(i), 1, 2) = "4|" Then
                RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
            End If

            If InStr(RigheLib(i), "6|Dati per ag") > 0 Then
                RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
            End If
        Next i
        ' Only the first type 7 record is handled. Val reads the leading number, so "7|x" gives 7.
        ' A line the first pass already prefixed also reads as 6, because it now starts with
        ' "6|---|".
        For i = 0 To UBound(RigheLib) - 1
            If Val(RigheLib(i)) = 7 Then
                ' When the record before the 7 is a type 6 record, the separator goes above that 6
                ' line, so it stays in the same block as the 7.
                If Val(RigheLib(i - 1)) = 6 Then
                    RigheLib(i - 1) = "6|---|" & vbCrLf & RigheLib(i - 1)
                    Exit For
                Else
                    RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
                    Exit For
                End If
            End If
        Next i

        ' Starts at 1 so i - 1 is valid. With lines "7|..", "8|a", "8|b", only "8|a" gets a
        ' separator, because "8|b" follows another type 8 record.
        For i = 1 To UBound(RigheLib) - 1
            If Val(RigheLib(i)) = 8 And Val(RigheLib(i - 1)) <> 8 Then
                RigheLib(i) = "6|---|" & vbCrLf & RigheLib(i)
                Exit For
            End If
        Next i
        TextBox1.Text = Join(RigheLib, vbCrLf)
        ' Puts the caret at the end of the rebuilt text.
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub
    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        InserisciSeparatorediBlocco()
    End Sub
    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles ToolStripButton23.Click
        ' Only separators followed by CRLF are removed; a "6|---|" on a final line with no line
        ' break stays.
        TextBox1.Text = Replace(TextBox1.Text, "6|---|" & vbCrLf, "")
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub
    Private Sub EliminaSeparatoreDiBlocco6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaSeparatoreDiBlocco6ToolStripMenuItem.Click
        TextBox1.Text = Replace(TextBox1.Text, "6|---|" & vbCrLf, "")
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub
    Private Sub ChiudiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChiudiToolStripMenuItem.Click
        TornaAGeomappa()
        Me.Dispose()
    End Sub
    Private Sub DaPregeoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaPregeoToolStripMenuItem.Click
        ' AttivaModulo is called only after ModuloDaAttivare has been set.
        ModuloDaAttivare = "OK_OmniaGeo.EXE"
        AttivaModulo()
        Me.Dispose()
    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
    End Sub
    ''' <summary>
    ''' Replaces the Libretto with a two-line skeleton: a record 0 carrying the technician fields
    ''' from LibrettoSplit, and a fixed record 9, each ending in "|" and CRLF. Form6 is shown
    ''' modally, and EstraiDatiDaLibretto runs only after it closes.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        With LibrettoSplit
            .Libretto = "0|22122021|9999|E515|0150|474|" & .TecnicoCognome & " " & .TecnicoNome & "|" & .TecnicoQualifica & "|" & .TecnicoProvincia & "|" & vbCrLf &
            "9|10|10|20|9999|PREGEO 10.00-G,APAG 2.12|TM|STAZIONE TOTALE E GPS TRIMBLE|" & vbCrLf
            TextBox1.Text = .Libretto
            Form6.ShowDialog()
            EstraiDatiDaLibretto()
            TextBox1.SelectionStart = Len(TextBox1.Text)
        End With
    End Sub
    Private Sub ArchiviaParticelleToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ArchiviaParticelleToolStripMenuItem1.Click
        ArchiviaParticelle()
    End Sub
    Private Sub ArchiviaPropostaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ArchiviaPropostaToolStripMenuItem1.Click
    End Sub
    Private Sub ArchiviaPropostaToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ArchivioDaEstrattiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivioDaEstrattiToolStripMenuItem.Click
        CreaArchivioDaEstratti()
    End Sub
    Private Sub ApriArchivioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriArchivioToolStripMenuItem.Click
        Shell(Application.StartupPath & "\OK_GEOARCHIVIO")
    End Sub
    Private Sub ToolStripMenuItem2_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ArchiviaDitte()
    End Sub
    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ToolStripButton26_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub ListBox3_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ModificaDirettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaDirettaToolStripMenuItem.Click
        ModificaDirettaTitolari()
    End Sub
    ''' <summary>
    ''' Lets the user edit the Titolari in Notepad. The list is dumped to a file and the UI blocks
    ''' until Notepad exits. The file is then read back, lines that are empty or whitespace only are
    ''' dropped, the text is normalized and ListBox2 is refilled.
    ''' </summary>
    Public Sub ModificaDirettaTitolari()
        With LibrettoSplit
            Dim FileDaLeggere As String
            Dim testo As String
            Dim appoggio As Object
            Dim i As Long
            .Titolari = ""
            For i = 0 To ListBox2.Items.Count - 1
                .Titolari = .Titolari & ListBox2.Items(i) & vbCrLf
            Next
            ' Normalizes the text: backticks and tabs become spaces and letters are uppercased.
            ' The two collapse passes turn runs of up to four spaces into one; five spaces end up
            ' as two.
            .Titolari = Replace(.Titolari, Chr(96), " ")
            .Titolari = UCase(.Titolari)
            .Titolari = Replace(.Titolari, vbTab, " ")
            .Titolari = Replace(.Titolari, "  ", " ")
            .Titolari = Replace(.Titolari, "  ", " ")
            .Titolari = Replace(.Titolari, vbCrLf & vbCrLf, vbCrLf)
            ' Characters outside ASCII are written as "?" by the ASCII encoding, so such letters
            ' do not survive the round trip.
            My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\Temp_Titolari.TXT", .Titolari, False, System.Text.Encoding.ASCII)
            FileDaLeggere = CartellaOK_Geo & "\temp\Temp_Titolari.TXT"
            Dim MiaAttesa As Process
            MiaAttesa = Process.Start("NOTEPAD.EXE", FileDaLeggere)
            ' Blocks until Notepad closes; the file is read back only after that.
            MiaAttesa.WaitForExit()
            testo = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\temp\Temp_Titolari.TXT")
            ' Appending CRLF makes sure the last edited line ends with a terminator, so the
            ' skipped final split element is always the empty remainder.
            testo = Replace(testo & vbCrLf, vbCrLf & vbCrLf, vbCrLf)
            appoggio = Split(testo, vbCrLf)
            testo = ""
            For i = 0 To UBound(appoggio) - 1
                If Trim(appoggio(i)) <> "" Then testo = testo & appoggio(i) & vbCrLf
            Next
            .Titolari = UCase(testo)
            .Titolari = Replace(.Titolari, Chr(96), " ")
            .Titolari = Replace(.Titolari, vbTab, " ")
            .Titolari = Replace(.Titolari, "  ", " ")
            .Titolari = Replace(.Titolari, "  ", " ")
            .Titolari = Replace(.Titolari, vbCrLf & vbCrLf, vbCrLf)
            MettiPossessoriInlist2()
        End With
    End Sub
    ''' <summary>
    ''' Refills ListBox2 from LibrettoSplit.Titolari. Only lines ending in CRLF are added, so text
    ''' after the last CRLF is dropped. Adjacent equal entries are then collapsed: A, A, B, A
    ''' becomes A, B, A.
    ''' </summary>
    Sub MettiPossessoriInlist2()
        ListBox2.Items.Clear()
        Dim RigheLib = Split(LibrettoSplit.Titolari, vbCrLf)
        Dim i As Long
        For i = 0 To UBound(RigheLib) - 1
            ListBox2.Items.Add(RigheLib(i))
        Next
        ' The scan runs backwards so that RemoveAt does not shift the entries still to be
        ' compared.
        For i = ListBox2.Items.Count - 1 To 1 Step -1
            If ListBox2.Items(i) = ListBox2.Items(i - 1) Then
                ListBox2.Items.RemoveAt(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs IOPRE.exe twice, elevated and waited on. The first run finds the id of the current
    ''' Libretto; the second fetches its titolari.TXT, which is appended to the Titolari.
    ''' </summary>
    Private Sub DaPregeoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DaPregeoToolStripMenuItem1.Click
        Dim MioProcesso As Process = Nothing
        Dim MIAInfo As ProcessStartInfo
        Dim Mioarg As String
        Mioarg = TextBox1.Text
        If Mioarg = "" Then
            MsgBox("Occio!" & vbCrLf & "Libretto vuoto!")
        Else
            Dim i As Long
            Dim NomeLibrettoDaCercare As String
            Dim IdLibretto As String
            Dim Appoggio = Split(Mioarg, vbCrLf)
            Dim LibrettoRiga = Split(Appoggio(0), "|")
            ' The key is field 1 of the first line from character 7 onward, followed by field 2:
            ' field 1 "12345678" with field 2 "0042" gives "780042".
            LibrettoSplit.NomeLibrettoDat = Mid(LibrettoRiga(1), 7) & LibrettoRiga(2)
            MIAInfo = New ProcessStartInfo
            MIAInfo.FileName = Application.StartupPath & "\IOPRE.exe"
            MIAInfo.Verb = "runas"
            MIAInfo.Arguments = "ELENCO_LIBRETTI"
            MIAInfo.WindowStyle = ProcessWindowStyle.Normal
            MIAInfo.UseShellExecute = True
            Try
                MioProcesso = Process.Start(MIAInfo)
            Catch Ex As System.ComponentModel.Win32Exception
                Exit Sub ' IOPRE non avviato, come quando l'elevazione è rifiutata
            End Try
            ' ELENCO_LIBRETTI.TXT is read only after IOPRE has exited.
            MioProcesso.WaitForExit()
            ElencoLibretti = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\TEMP\ELENCO_LIBRETTI.TXT")
            Appoggio = Split(ElencoLibretti, vbCrLf)
            IdLibretto = -1
            ' Each list line builds its key from characters 3 and 4 of field 1 plus field 2. The
            ' last matching line wins, and its field 5 is the id.
            For i = 0 To UBound(Appoggio) - 1
                LibrettoRiga = Split(Appoggio(i), "|")
                NomeLibrettoDaCercare = Mid(LibrettoRiga(1), 3, 2) & LibrettoRiga(2)
                If NomeLibrettoDaCercare = LibrettoSplit.NomeLibrettoDat Then
                    IdLibretto = LibrettoRiga(5)
                End If
            Next i
            ' IdLibretto is a String, so "-1" converts to -1 and fails the test only when no line
            ' matched.
            If IdLibretto < 0 Then
                MsgBox("Libretto Inesistente!")
                Exit Sub
            End If
            MIAInfo = New ProcessStartInfo
            MIAInfo.FileName = Application.StartupPath & "\IOPRE.exe"
            MIAInfo.Verb = "runas"
            ' The id is passed to IOPRE as a second argument.
            MIAInfo.Arguments = "ELENCO_POSSESSORI " & IdLibretto
            MIAInfo.WindowStyle = ProcessWindowStyle.Normal
            MIAInfo.UseShellExecute = True
            Try
                MioProcesso = Process.Start(MIAInfo)
            Catch Ex As System.ComponentModel.Win32Exception
                Exit Sub ' IOPRE non avviato, come quando l'elevazione è rifiutata
            End Try
            MioProcesso.WaitForExit()
            Dim Owner As String
            Owner = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\temp\titolari.TXT")
            LibrettoSplit.Titolari = LibrettoSplit.Titolari & Owner
            ' A single pass removes blank lines between the old text and the appended text, so
            ' ListBox2 gets no empty entries there.
            LibrettoSplit.Titolari = Replace(LibrettoSplit.Titolari, vbCrLf & vbCrLf, vbCrLf)
            MettiPossessoriInlist2()
        End If
    End Sub
    ''' <summary>
    ''' Appends one Titolari line for each record in the associated estratto file that contains
    ''' "6|DITTA|". Fields 3, 4 and 5 are joined with spaces, so "6|DITTA|x|A|B|C|" gives "A B C".
    ''' </summary>
    Private Sub ImportaDaEstrattoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaDaEstrattoToolStripMenuItem.Click
        If LibrettoSplit.EstrattoNome = "" Then
            MsgBox("Nessun Estratto Associato a questo Libretto!")
            Exit Sub
        End If
        Dim Contenuto As String
        Contenuto = My.Computer.FileSystem.ReadAllText(DrivePregeoProg & "\pregeo\estratti\" & LibrettoSplit.EstrattoNome)

        Dim Appoggio = Split(Contenuto, vbCrLf)
        Contenuto = ""
        Dim LibrettoRiga As Object
        Dim i As Long
        ' The final split element is skipped, as in the other loops, so a last line without CRLF
        ' is not examined.
        For i = 0 To UBound(Appoggio) - 1
            If InStr(Appoggio(i), "6|DITTA|") > 0 Then
                LibrettoRiga = Split(Appoggio(i), "|")
                Contenuto = Contenuto & LibrettoRiga(3) & " " & LibrettoRiga(4) & " " & LibrettoRiga(5) & vbCrLf
            End If
        Next i
        LibrettoSplit.Titolari = LibrettoSplit.Titolari & Contenuto
        MettiPossessoriInlist2()
    End Sub
    ''' <summary>
    ''' Edits the Relazione part of the Libretto in the Relazione_Tecnica dialog through a temp file
    ''' written as UTF-8 without BOM. The Libretto is then rebuilt in a fixed order of parts, with
    ''' the new Relazione placed between Riga7 and Riga8.
    ''' </summary>
    Private Sub ToolStripButton25_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton25.Click
        With LibrettoSplit
            ' EsplodiLibretto runs on the current TextBox1 text before .Relazione is written out.
            .Libretto = TextBox1.Text
            EsplodiLibretto()
            My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\Relazione_Tecnica.txt", .Relazione, False, New System.Text.UTF8Encoding(False))
            Relazione_Tecnica.ShowDialog()
            ' The file is read back only after the modal dialog closes.
            .Relazione = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\temp\Relazione_Tecnica.txt")
            .Libretto = .RigaZero & .RigaNove & .Poligonali & .Riga12 & .Riga45 & .Riga7 & .Relazione & .Riga8 & .PF & .Censuario & .Proposta
            TextBox1.Text = LibrettoSplit.Libretto
            TextBox1.SelectionStart = 0
        End With
    End Sub
    Private Sub Form3_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TextBox1.Top = 0
        ' TextBox1 fills the space above ListBox2 and takes its width; the same layout runs on
        ' Activated and on Resize.
        TextBox1.Height = ListBox2.Top - TextBox1.Top
        TextBox1.Width = ListBox2.Width
    End Sub
    Private Sub Form3_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        TextBox1.Top = 0
        TextBox1.Height = ListBox2.Top - TextBox1.Top
        TextBox1.Width = ListBox2.Width
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Il libretto va a capo con CRLF, come Invio su Windows; sotto Mono Invio scrive il solo LF.
        If e.KeyChar = vbCr Then
            ' Replaces any selection with CRLF at the caret, and Handled stops the default key
            ' handling.
            TextBox1.SelectedText = vbCrLf
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
    End Sub
    Private Sub ListBox2_Click(sender As Object, e As EventArgs) Handles ListBox2.Click
        ' A click on the list opens the Notepad edit, and the form stays blocked until Notepad
        ' closes.
        ModificaDirettaTitolari()
    End Sub
    Private Sub IncollaTitolariToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
    End Sub
    Private Sub ToolStripButton27_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub PuntiInArcoCerchioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PuntiInArcoCerchioToolStripMenuItem.Click
        ' Dir returns an empty string when OK_Calcoli.EXE is absent, so the program starts only if
        ' the file exists, while the form is disposed either way.
        If Dir(Application.StartupPath & "\OK_Calcoli.EXE") <> "" Then
            Process.Start(Application.StartupPath & "\OK_Calcoli.EXE", "PUNTIINARCO")
        End If
        Me.Dispose()
    End Sub

    Private Sub BilateraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BilateraToolStripMenuItem.Click
        If Dir(Application.StartupPath & "\OK_Calcoli.EXE") <> "" Then
            Process.Start(Application.StartupPath & "\OK_Calcoli.EXE", "BILATERA")
        End If
        Me.Dispose()
    End Sub

End Class
