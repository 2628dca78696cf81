Imports System.IO
Imports System.IO.Compression

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the sixteen options from the registry section "OK_GeoMappa", keys "1" to "16". Keys
    ''' 12, 13 and 15 go to the radio buttons, and key 14 goes to CheckBox12. This key order is the
    ''' same field order that ScriviCFG writes and CaricaCFG reads back.
    ''' </summary>
    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing or unreadable setting makes CBool fail; the error is skipped and that control
        ' keeps its designer value. An error inside CaricaCFG also lands here, and its remaining
        ' lines are skipped.
        On Error Resume Next
        CheckBox1.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "1", ""))
        CheckBox2.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "2", ""))
        CheckBox3.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "3", ""))
        CheckBox4.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "4", ""))
        CheckBox5.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "5", ""))
        CheckBox6.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "6", ""))
        CheckBox7.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "7", ""))
        CheckBox8.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "8", ""))
        CheckBox9.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "9", ""))
        CheckBox10.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "10", ""))
        CheckBox11.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "11", ""))
        RadioButton1.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "12", ""))
        RadioButton2.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "13", ""))
        CheckBox12.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "14", ""))
        RadioButton3.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "15", ""))
        CheckBox13.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "16", ""))
        ' This runs after the registry values, so a saved job file overrides them.
        CaricaCFG()
    End Sub

    ''' <summary>
    ''' Restores the current job from TEMP\ldd.txt when it exists: the DXF path goes into Comando,
    ''' the sixteen options go back onto the controls, and the window title becomes the job's ZIP
    ''' path. Each option field must convert to Boolean, as the "True"/"False" text written by
    ''' ScriviCFG does.
    ''' </summary>
    Public Sub CaricaCFG()
        If Dir(CartellaOK_Geo & "\TEMP\ldd.txt") <> "" Then
            Dim Configurazione As String = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\TEMP\LDD.TXT")
            ' The padding adds five empty fields after the data. Field 0 is the DXF path, and
            ' fields 1 to 16 follow the registry keys "1" to "16".
            Dim c As Object = Split(Configurazione & "|||||", "|")
            ' Comando holds the path of the original DXF. ApriDisegnoDXF and ScriviCFG also use
            ' it, and the ZIP name is built from it.
            Comando = c(0)
            CheckBox1.Checked = c(1)
            CheckBox2.Checked = c(2)
            CheckBox3.Checked = c(3)
            CheckBox4.Checked = c(4)
            CheckBox5.Checked = c(5)
            CheckBox6.Checked = c(6)
            CheckBox7.Checked = c(7)
            CheckBox8.Checked = c(8)
            CheckBox9.Checked = c(9)
            CheckBox10.Checked = c(10)
            CheckBox11.Checked = c(11)
            RadioButton1.Checked = c(12)
            RadioButton2.Checked = c(13)
            CheckBox12.Checked = c(14)
            RadioButton3.Checked = c(15)
            CheckBox13.Checked = c(16)
            ' Only the text after the last dot is replaced, for example "C:\LAVORI\RILIEVO.DXF"
            ' becomes "C:\LAVORI\RILIEVO.ZIP".
            c = Split(Comando, ".")
            ' If the path has no dot, the whole string is replaced, so Comando "RILIEVO" gives
            ' "ZIP".
            c(UBound(c)) = "ZIP"
            NomeLavoroGeolibretti = Join(c, ".")
            ' NomeLavoroGeolibretti is the file that SalvaLavoro later writes.
            Me.Text = NomeLavoroGeolibretti
        End If
    End Sub

    ''' <summary>
    ''' Work is never done on the chosen DXF itself. It is copied to temp\DXF.DXF, and every later
    ''' parse reads that copy.
    ''' </summary>
    Public Sub ApriDisegnoDXF()
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.Filter = "DXF files (*.DXF)|*.DXF|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = False
        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The path is upper-cased, so the window title is upper case.
            Comando = UCase(openFileDialog1.FileName)
            ' CopyFile does not overwrite, so the old working copy must be gone first.
            If Dir(CartellaOK_Geo & "\temp\DXF.DXF") <> "" Then Kill(CartellaOK_Geo & "\temp\DXF.DXF")
            If Dir(CartellaOK_Geo & "\temp\LDD.DXF") <> "" Then Kill(CartellaOK_Geo & "\temp\LDD.DXF")
            My.Computer.FileSystem.CopyFile(Comando, CartellaOK_Geo & "\temp\DXF.DXF")
            ' ldd.txt is written before parsing, so it already records the new drawing with the
            ' current options even if no points are found.
            ScriviCFG()
            RicaricaDXF()
        End If
        ' This also runs when the dialog is cancelled, so the title is rebuilt from the previous
        ' Comando.
        Dim c As Object = Split(Comando, ".")
        c(UBound(c)) = "ZIP"
        NomeLavoroGeolibretti = Join(c, ".")
        Me.Text = NomeLavoroGeolibretti
    End Sub

    ''' <summary>
    ''' Legge la copia di lavoro temp\DXF.DXF (DXF ASCII: righe a coppie codice/valore, sezione
    ''' ENTITIES) e riempie Punti e Quota (POINT), Nomi (per ogni punto il TEXT più vicino) e LINEE
    ''' (LINE e LWPOLYLINE, come catene di nomi di punti).
    ''' </summary>
    Public Sub RicaricaDXF()
        ' temp\DXF.DXF exists only after ApriDisegnoDXF or ApriLavoro, so this guards calls made
        ' before any drawing is loaded.
        If Dir(CartellaOK_Geo & "\temp\DXF.DXF") = "" Then
            MsgBox("Nessun disegno aperto!")
            Exit Sub
        End If
        Dim Righe = File.ReadAllLines(CartellaOK_Geo & "\temp\DXF.DXF")
        Dim Coordinate As New List(Of Double()), Testi As New List(Of KeyValuePair(Of Double(), String)), Catene As New List(Of List(Of Double()))
        Dim Gruppi As New List(Of KeyValuePair(Of Integer, String))
        Dim Tipo As String = "", Sezione As String = ""
        ' An ASCII DXF alternates a group-code line and a value line. Stepping by two up to Length
        ' - 2 reads whole pairs only, so an unpaired last line is ignored.
        For I As Integer = 0 To Righe.Length - 2 Step 2
            ' Val turns the code line into a number; text that does not start with a number gives
            ' code 0.
            Dim Codice As Integer = CInt(Val(Righe(I))), Valore As String = Trim(Righe(I + 1))
            ' Code 0 starts a new entity, so the groups collected so far are handed over under the
            ' old Tipo before Tipo is replaced. The final entity of ENTITIES is flushed when "0 /
            ' ENDSEC" arrives, because Sezione is cleared only after that hand-over.
            If Codice = 0 Then
                If Sezione = "ENTITIES" Then AggiungiEntita(Tipo, Gruppi, Coordinate, Testi, Catene)
                Tipo = Valore
                Gruppi.Clear()
                If Valore = "ENDSEC" Then Sezione = ""
            ElseIf Codice = 2 And Tipo = "SECTION" Then
                Sezione = Valore
            Else
                Gruppi.Add(New KeyValuePair(Of Integer, String)(Codice, Valore))
            End If
        Next
        ' Every list is emptied here, including the station and booklet results of the previous
        ' drawing, so they do not survive a reload even when the new drawing has no points.
        For Each Lista As ListBox In {Punti, Quota, Nomi, LINEE, Stazioni, PuntiStazione, HStazione, HPrisma, Schema, LIBRETTO}
            Lista.Items.Clear()
        Next
        If Coordinate.Count = 0 Then
            MsgBox("Nessun punto nel disegno!")
            Exit Sub
        End If
        ' Ogni testo dà il nome al punto più vicino; un punto senza testo si chiama P e il suo numero.
        Dim NomiPunti(Coordinate.Count - 1) As String, Distanze(Coordinate.Count - 1) As Double
        For I As Integer = 0 To Coordinate.Count - 1
            NomiPunti(I) = "P" & (I + 1)
            Distanze(I) = Double.MaxValue
        Next
        ' Each text label goes to its nearest point, measured in X and Y only. If several labels
        ' share the same nearest point, the closest one wins. For example, "A" at 2.0 and "B" at
        ' 0.5 give "B". On an exact tie the earlier label stays, because the test is strict.
        For Each Testo In Testi
            Dim P As Integer = PuntoPiuVicino(Coordinate, Testo.Key)
            Dim D As Double = Math.Sqrt((Coordinate(P)(0) - Testo.Key(0)) ^ 2 + (Coordinate(P)(1) - Testo.Key(1)) ^ 2)
            If D < Distanze(P) Then
                NomiPunti(P) = Testo.Value
                Distanze(P) = D
            End If
        Next
        For I As Integer = 0 To Coordinate.Count - 1
            ' Punti stores "X|Y" with three decimals and a dot separator. LibrettoDaDisegno splits
            ' this on "|" and reads it back with Val.
            Punti.Items.Add(Numero(Coordinate(I)(0)) & "|" & Numero(Coordinate(I)(1)))
            Quota.Items.Add(Numero(Coordinate(I)(2)))
            Nomi.Items.Add(NomiPunti(I))
        Next
        For Each Catena In Catene
            ' Each chain vertex is snapped to the name of its nearest POINT, whatever the
            ' distance. A closed triangle drawn over points A, B and C becomes "A|B|C|A".
            LINEE.Items.Add(Join(Catena.Select(Function(V) NomiPunti(PuntoPiuVicino(Coordinate, V))).ToArray(), "|"))
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds one entity from its groups. Codes 10 and 11 start a new vertex with its X, and
    ''' codes 20/21 and 30/31 fill Y and Z of the latest vertex. A LINE therefore gives two
    ''' vertices, and an LWPOLYLINE gives one per repeated 10/20 pair. Bit 1 of code 70 marks a
    ''' closed polyline.
    ''' </summary>
    Private Sub AggiungiEntita(Tipo As String, Gruppi As List(Of KeyValuePair(Of Integer, String)), Coordinate As List(Of Double()), Testi As List(Of KeyValuePair(Of Double(), String)), Catene As List(Of List(Of Double())))
        Dim Vertici As New List(Of Double())
        Dim Testo As String = "", Chiusa As Boolean = False
        For Each Gruppo In Gruppi
            Select Case Gruppo.Key
                Case 10, 11 : Vertici.Add(New Double() {Val(Gruppo.Value), 0, 0})
                Case 20, 21 : If Vertici.Count > 0 Then Vertici(Vertici.Count - 1)(1) = Val(Gruppo.Value)
                Case 30, 31 : If Vertici.Count > 0 Then Vertici(Vertici.Count - 1)(2) = Val(Gruppo.Value)
                Case 1 : Testo = Gruppo.Value
                Case 70 : Chiusa = (CInt(Val(Gruppo.Value)) And 1) = 1
            End Select
        Next
        ' Entities without coordinates are dropped. Types other than POINT, TEXT, LINE and
        ' LWPOLYLINE are ignored below.
        If Vertici.Count = 0 Then Exit Sub
        Select Case Tipo
            Case "POINT" : Coordinate.Add(Vertici(0))
            ' A TEXT is placed at its first vertex, which is the code-10 insertion point when that
            ' group comes first.
            Case "TEXT" : Testi.Add(New KeyValuePair(Of Double(), String)(Vertici(0), Testo))
            Case "LINE", "LWPOLYLINE"
                ' Repeating the first vertex closes the chain, so the first point name also
                ' appears at its end.
                If Chiusa Then Vertici.Add(Vertici(0))
                Catene.Add(Vertici)
        End Select
    End Sub

    ''' <summary>
    ''' Linear scan on squared XY distance, so no square root is needed for the comparison. The
    ''' strict &lt; keeps the lowest index among equally near points. Callers check that Coordinate
    ''' is not empty first; with an empty list the 0 returned is not a valid index.
    ''' </summary>
    Private Function PuntoPiuVicino(Coordinate As List(Of Double()), V As Double()) As Integer
        Dim Migliore As Integer = 0
        For I As Integer = 1 To Coordinate.Count - 1
            If (Coordinate(I)(0) - V(0)) ^ 2 + (Coordinate(I)(1) - V(1)) ^ 2 < (Coordinate(Migliore)(0) - V(0)) ^ 2 + (Coordinate(Migliore)(1) - V(1)) ^ 2 Then Migliore = I
        Next
        Return Migliore
    End Function

    ''' <summary>
    ''' The invariant culture always writes a dot as the decimal separator, whatever the Windows
    ''' locale. For example, 12.3456 with the default format gives "12.346".
    ''' </summary>
    Private Function Numero(Valore As Double, Optional Formato As String = "0.000") As String
        Return Valore.ToString(Formato, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Il libretto del disegno: una riga 1 sul punto di stazione (il primo, o quello scelto in
    ''' Stazioni), una riga 2 per ogni altro punto con angolo orizzontale e zenitale in gradi
    ''' centesimali e distanza inclinata tra strumento e prisma, una riga 7 per ogni catena di LINEE.
    ''' Va nel libretto di Form3 dopo le sue righe 0 e 9.
    ''' </summary>
    Public Sub LibrettoDaDisegno()
        If Punti.Items.Count = 0 Then
            MsgBox("Nessun punto nel disegno!")
            Exit Sub
        End If
        ' After a reload Stazioni is empty, so it is refilled from Nomi. Its indexes then match
        ' the rows of Punti and Quota.
        If Stazioni.Items.Count <> Nomi.Items.Count Then
            Stazioni.Items.Clear()
            For Each Nome In Nomi.Items
                Stazioni.Items.Add(Nome)
            Next
        End If
        ' With nothing selected, SelectedIndex is -1, so the first point becomes the station.
        Dim S As Integer = Math.Max(Stazioni.SelectedIndex, 0)
        Stazioni.SelectedIndex = S
        ' TextBox1 gives the instrument height and TextBox2 the prism height; text that is not
        ' numeric reads as 0.
        Dim HS As Double = Val(TextBox1.Text), HP As Double = Val(TextBox2.Text)
        For Each Lista As ListBox In {PuntiStazione, HStazione, HPrisma, Schema, LIBRETTO}
            Lista.Items.Clear()
        Next
        Dim XS As Double = Val(Split(Punti.Items(S), "|")(0)), YS As Double = Val(Split(Punti.Items(S), "|")(1)), ZS As Double = Val(Quota.Items(S)) + HS
        LIBRETTO.Items.Add("1|" & Nomi.Items(S) & "|" & Numero(HS) & "|")
        HStazione.Items.Add(Numero(HS))
        For P As Integer = 0 To Punti.Items.Count - 1
            If P = S Then Continue For
            ' DZ compares the prism top, at point elevation plus HP, with the instrument, at
            ' station elevation plus HS.
            Dim DX As Double = Val(Split(Punti.Items(P), "|")(0)) - XS, DY As Double = Val(Split(Punti.Items(P), "|")(1)) - YS
            Dim DZ As Double = Val(Quota.Items(P)) + HP - ZS
            Dim Orizzontale As Double = Math.Sqrt(DX ^ 2 + DY ^ 2)
            ' Atan2(DX, DY) measures the bearing clockwise from the +Y axis, and 200/π converts
            ' radians to gon. DX=10, DY=0 gives 100 gon. DX=-10, DY=0 gives -100, which becomes
            ' 300.
            Dim Azimut As Double = Math.Atan2(DX, DY) * 200 / Math.PI
            If Azimut < 0 Then Azimut = Azimut + 400
            ' The zenith angle is taken from the vertical. With DZ=0 it is 100 gon; with
            ' Orizzontale=10 and DZ=10 it is 50 gon. Points above the instrument get values below
            ' 100.
            Dim Zenit As Double = Math.Atan2(Orizzontale, DZ) * 200 / Math.PI
            Dim Distanza As Double = Math.Sqrt(Orizzontale ^ 2 + DZ ^ 2)
            LIBRETTO.Items.Add("2|" & Nomi.Items(P) & "|" & Numero(Azimut, "0.0000") & "|" & Numero(Zenit, "0.0000") & "|" & Numero(Distanza) & "|" & Numero(HP) & "|")
            PuntiStazione.Items.Add(Nomi.Items(P))
            HPrisma.Items.Add(Numero(HP))
            Schema.Items.Add(Nomi.Items(S) & " > " & Nomi.Items(P) & "  Hz " & Numero(Azimut, "0.0000") & "  V " & Numero(Zenit, "0.0000") & "  D " & Numero(Distanza))
        Next
        For Each Catena As String In LINEE.Items
            ' The second field is the number of names in the chain, so "A|B|C|A" gives
            ' "7|4|A|B|C|A|".
            LIBRETTO.Items.Add("7|" & (UBound(Split(Catena, "|")) + 1) & "|" & Catena & "|")
        Next
        Dim Testo As String = ""
        ' Only Form3's rows starting with "0|" or "9|" are kept. Rows from any earlier run are
        ' replaced rather than piling up.
        For Each Riga As String In Split(Form3.TextBox1.Text, vbCrLf)
            If Strings.Left(Riga, 2) = "0|" Or Strings.Left(Riga, 2) = "9|" Then Testo = Testo & Riga & vbCrLf
        Next
        For Each Riga As String In LIBRETTO.Items
            Testo = Testo & Riga & vbCrLf
        Next
        ' The combined text is handed to Form3.RicomponiLibretto. The text box is then overwritten
        ' with Pregeo.LibrettoSplit.Libretto, and EstraiDatiDaLibretto runs on that text, so the
        ' order of these four lines matters.
        Form3.TextBox1.Text = Testo
        Form3.RicomponiLibretto()
        Form3.TextBox1.Text = Pregeo.LibrettoSplit.Libretto
        Form3.EstraiDatiDaLibretto()
    End Sub

    ''' <summary>
    ''' Writes each result list under its control name, with a blank line between lists, to
    ''' temp\Calcoli.txt and opens it in Notepad. The file is rewritten each time. With ASCII
    ''' encoding, characters outside ASCII come out as "?".
    ''' </summary>
    Public Sub MostraCalcoli()
        Dim Testo As String = ""
        For Each Lista As ListBox In {HStazione, PuntiStazione, HPrisma, Schema, LIBRETTO}
            Testo = Testo & Lista.Name & vbCrLf
            For Each Voce In Lista.Items
                Testo = Testo & Voce & vbCrLf
            Next
            Testo = Testo & vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\Calcoli.txt", Testo, False, System.Text.Encoding.ASCII)
        Process.Start("NOTEPAD.EXE", CartellaOK_Geo & "\temp\Calcoli.txt")
    End Sub

    ''' <summary>
    ''' Scrive TEMP\ldd.txt, il lavoro corrente come lo legge CaricaCFG: il disegno e le scelte.
    ''' </summary>
    Public Sub ScriviCFG()
        ' The array order must stay the same as the registry keys "1" to "16" and the fields c(1)
        ' to c(16) in CaricaCFG. Booleans join as "True" or "False". Windows file names cannot
        ' contain "|", so the path in field 0 cannot shift the other fields.
        Dim Scelte As Boolean() = {CheckBox1.Checked, CheckBox2.Checked, CheckBox3.Checked, CheckBox4.Checked, CheckBox5.Checked, CheckBox6.Checked, CheckBox7.Checked, CheckBox8.Checked,
            CheckBox9.Checked, CheckBox10.Checked, CheckBox11.Checked, RadioButton1.Checked, RadioButton2.Checked, CheckBox12.Checked, RadioButton3.Checked, CheckBox13.Checked}
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\TEMP\ldd.txt", Comando & "|" & String.Join("|", Scelte), False, System.Text.Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' Scrive TEMP\ldd.txt e lo salva con temp\DXF.DXF nel lavoro .ZIP.
    ''' </summary>
    Public Sub SalvaLavoro()
        If Dir(CartellaOK_Geo & "\temp\DXF.DXF") = "" Then
            MsgBox("Nessun disegno aperto!")
            Exit Sub
        End If
        ' ldd.txt is rewritten first, so the archive holds the options as they are now.
        ScriviCFG()
        ' ZipArchiveMode.Create fails when the file already exists, so an older archive is deleted
        ' first.
        If File.Exists(NomeLavoroGeolibretti) Then File.Delete(NomeLavoroGeolibretti)
        Using Zip As ZipArchive = ZipFile.Open(NomeLavoroGeolibretti, ZipArchiveMode.Create)
            ' The entry names are the plain file names that ApriLavoro extracts back into TEMP.
            Zip.CreateEntryFromFile(CartellaOK_Geo & "\TEMP\ldd.txt", "ldd.txt")
            Zip.CreateEntryFromFile(CartellaOK_Geo & "\temp\DXF.DXF", "DXF.DXF")
        End Using
    End Sub

    Public Sub ApriLavoro()
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.Filter = "ZIP files (*.ZIP)|*.ZIP|All files (*.*)|*.*"
        If openFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Using Zip As ZipArchive = ZipFile.OpenRead(UCase(openFileDialog1.FileName))
            For Each Voce As ZipArchiveEntry In Zip.Entries
                ' Voce.Name has no folder part, and existing files are overwritten, so ldd.txt and
                ' DXF.DXF land exactly where CaricaCFG and RicaricaDXF look for them.
                Voce.ExtractToFile(CartellaOK_Geo & "\TEMP\" & Voce.Name, True)
            Next
        End Using
        ' CaricaCFG sets Comando back to the original DXF path from ldd.txt, and the window title
        ' is rebuilt from that path rather than from the chosen ZIP.
        CaricaCFG()
        RicaricaDXF()
    End Sub

    ''' <summary>
    ''' Each of these handlers routes a menu item, button or toolbar button to the same public
    ''' method, so the behavior lives in that method.
    ''' </summary>
    Private Sub ApriDXF_Click(sender As Object, e As EventArgs) Handles ApriDXFOriginaleToolStripMenuItem.Click, Button7.Click, ToolStripButton1.Click
        ApriDisegnoDXF()
    End Sub

    Private Sub ApriZIP_Click(sender As Object, e As EventArgs) Handles ApriLibrettoDaDisegnoZIPToolStripMenuItem.Click, Button6.Click
        ApriLavoro()
    End Sub

    Private Sub SalvaZIP_Click(sender As Object, e As EventArgs) Handles SalvaLibrettoDaDisegnoZIPToolStripMenuItem.Click, Button5.Click, ToolStripButton3.Click
        SalvaLavoro()
    End Sub

    Private Sub CreaLibretto_Click(sender As Object, e As EventArgs) Handles LibrettoDaDisegnoDXF2DATToolStripMenuItem.Click, Button2.Click, ToolStripButton4.Click
        LibrettoDaDisegno()
    End Sub

    Private Sub MostraCalcoli_Click(sender As Object, e As EventArgs) Handles MostraCalcoliToolStripMenuItem.Click, Button4.Click
        MostraCalcoli()
    End Sub

    ''' <summary>
    ''' Re-parses the working copy, which also clears the station and booklet lists.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RicaricaDXF()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
    End Sub

    ''' <summary>
    ''' Reloads the job from the files already in TEMP without a dialog: the last ldd.txt written
    ''' and the current working copy.
    ''' </summary>
    Private Sub RiapriLibrettoDaDisegnoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RiapriLibrettoDaDisegnoToolStripMenuItem.Click
        CaricaCFG()
        RicaricaDXF()
    End Sub

End Class
