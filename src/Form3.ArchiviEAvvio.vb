Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub LibrettoDaPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibrettoDaPDFToolStripMenuItem.Click
    End Sub

    Private Sub ArchiviaDitteToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Reads the first line's fields to build the archive name
    ''' "DITTE-&lt;Q(3)&gt;-&lt;Q(4)&gt;.txt", then merges every owner line of Libretto into that
    ''' archive.
    ''' </summary>
    Sub ArchiviaDitte()
        Dim I, U As Long
        Dim Q
        Dim T
        Dim T1 As String
        T1 = Libretto
        If Trim(T1) = "" Then Exit Sub
        ArchivioDitte = ""
        T = Split(T1, vbCrLf)
        Q = Split(T(0), "|")


        ' At least five fields are needed, otherwise Q(4) would be out of range.
        If UBound(Q) < 4 Then Exit Sub
        If Not NomeArchivioValido("DITTE-" & Q(3) & "-" & Q(4) & ".txt") Then Exit Sub
        If Dir(CartellaOK_GeoRISORSE & "\" & "DITTE-" & Q(3) & "-" & Q(4) & ".txt") <> "" Then ArchivioDitte = My.Computer.FileSystem.ReadAllText(CartellaOK_GeoRISORSE & "\" & "DITTE-" & Q(3) & "-" & Q(4) & ".txt")
        U = UBound(T) - 1
        For I = 0 To U
            ' A line counts as already archived if it occurs anywhere in the buffer as a
            ' substring, so repeated runs add nothing new.
            If InStr(T(I), "6|DITTA|") > 0 Then
                'nuova ditta
                If InStr(ArchivioDitte, T(I)) <= 0 Then ArchivioDitte = ArchivioDitte & T(I) & vbCrLf
            End If
        Next
        ' Append is False, so the merged buffer replaces the file; with ASCII encoding, any
        ' non-ASCII character is written as "?".
        My.Computer.FileSystem.WriteAllText(CartellaOK_GeoRISORSE & "\" & "DITTE-" & Q(3) & "-" & Q(4) & ".txt", ArchivioDitte, False, Encoding.ASCII)
    End Sub

    Private Sub ArchiviaParticelleToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ArchiviaParticelle()
    End Sub

    Sub ArchiviaParticelle()
        Dim I, U As Long
        Dim Q
        Dim T
        Dim t1 As String
        t1 = Libretto
        If Trim(t1) = "" Then Exit Sub
        ' Reuses the ArchivioDitte buffer, clearing it here so no owner lines leak into the parcel
        ' archive.
        ArchivioDitte = ""
        T = Split(t1, vbCrLf)
        Q = Split(T(0), "|")


        If UBound(Q) < 4 Then Exit Sub
        If Not NomeArchivioValido("PARTICELLE-" & Q(3) & "-" & Q(4) & ".txt") Then Exit Sub
        If Dir(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & Q(3) & "-" & Q(4) & ".txt") <> "" Then ArchivioDitte = My.Computer.FileSystem.ReadAllText(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & Q(3) & "-" & Q(4) & ".txt")
        U = UBound(T) - 1
        For I = 0 To U
            If InStr(T(I), "6|PARTICELLA|") > 0 Then
                'lista particelle
                If InStr(ArchivioDitte, T(I)) <= 0 Then ArchivioDitte = ArchivioDitte & T(I) & vbCrLf
            End If
        Next
        My.Computer.FileSystem.WriteAllText(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & Q(3) & "-" & Q(4) & ".txt", ArchivioDitte, False, Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' Rejects any name containing a character invalid in file names, so a field holding "\" or ":"
    ''' cannot point the archive outside the folder; "DITTE-D040-0220.txt" passes.
    ''' </summary>
    Private Function NomeArchivioValido(nome As String) As Boolean
        Return nome.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function
    Private Sub CreaArchivioDaEstrattiToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Runs two passes over the .EMP files found, the first for owner archives and the second for
    ''' parcel archives; On Error Resume Next means a failing read or write just moves on to the
    ''' next statement.
    ''' </summary>
    Sub CreaArchivioDaEstratti()
        On Error Resume Next
        Dim I, U As Long
        Dim J As Long
        Dim C As String
        Dim N As String
        Dim T
        Dim X
        Dim T1 As String
        FolderBrowserDialog1.Description = "Seleziona la cartella con Estratti.EMP"
        FolderBrowserDialog1.ShowDialog()
        T1 = FolderBrowserDialog1.SelectedPath
        If Trim(T1) = "" Then Exit Sub
        ListBox1.Items.Clear()
        For Each N In My.Computer.FileSystem.GetFiles(T1)
            ' The match is made anywhere in the upper-cased full path, not only on the extension.
            If InStr(UCase(N), ".EMP") <> 0 Then ListBox1.Items.Add(N)
        Next
        U = ListBox1.Items.Count - 1
        For I = 0 To U
            C = My.Computer.FileSystem.ReadAllText(ListBox1.Items(I))
            ArchivioDitte = ""
            T = Split(C, vbCrLf)
            ' Appending "|||" guarantees that indexes 3 and 4 exist: "0|A" becomes "0|A|||", which
            ' gives empty X(3) and X(4) and the name "DITTE--.txt".
            X = Split(T(0) & "|||", "|")
            ' Files whose first line mentions AUTOALLESTITO are left out of the archives.
            If InStr(T(0), "AUTOALLESTITO") <= 0 AndAlso NomeArchivioValido("DITTE-" & X(3) & "-" & X(4) & ".txt") Then
                If Dir(CartellaOK_GeoRISORSE & "\" & "DITTE-" & X(3) & "-" & X(4) & ".txt") <> "" Then ArchivioDitte = My.Computer.FileSystem.ReadAllText(CartellaOK_GeoRISORSE & "\" & "DITTE-" & X(3) & "-" & X(4) & ".txt")
                For J = 0 To UBound(T) - 1
                    If InStr(T(J), "6|DITTA|") > 0 Then
                        'nuova ditta
                        If InStr(ArchivioDitte, T(J)) <= 0 Then ArchivioDitte = ArchivioDitte & T(J) & vbCrLf
                    End If
                Next
                My.Computer.FileSystem.WriteAllText(CartellaOK_GeoRISORSE & "\" & "DITTE-" & X(3) & "-" & X(4) & ".txt", ArchivioDitte, False, Encoding.ASCII)
            End If
        Next
        ' The second pass re-reads each listed file and applies the same merge to the parcel
        ' archive.
        For I = 0 To ListBox1.Items.Count - 1
            C = My.Computer.FileSystem.ReadAllText(ListBox1.Items(I))
            ArchivioDitte = ""
            T = Split(C, vbCrLf)
            X = Split(T(0) & "|||", "|")
            If InStr(T(0), "AUTOALLESTITO") <= 0 AndAlso NomeArchivioValido("PARTICELLE-" & X(3) & "-" & X(4) & ".txt") Then
                If Dir(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & X(3) & "-" & X(4) & ".txt") <> "" Then ArchivioDitte = My.Computer.FileSystem.ReadAllText(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & X(3) & "-" & X(4) & ".txt")
                For J = 0 To UBound(T) - 1
                    If InStr(T(J), "6|PARTICELLA|") > 0 Then
                        If InStr(ArchivioDitte, T(J)) <= 0 Then ArchivioDitte = ArchivioDitte & T(J) & vbCrLf
                    End If
                Next
                My.Computer.FileSystem.WriteAllText(CartellaOK_GeoRISORSE & "\" & "PARTICELLE-" & X(3) & "-" & X(4) & ".txt", ArchivioDitte, False, Encoding.ASCII)
            End If
        Next
    End Sub

    Private Sub SalvaConNomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaConNomeToolStripMenuItem.Click
        ' Only a Logato value of 1 or more allows saving.
        If Logato < 1 Then
            MsgBox("Comando Attivo solo per Utenti Registrati!")
            Exit Sub
        End If
        SalvaConNome()

    End Sub

    Private Sub ArchivioToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub


    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreaCartellaOK_Geo()
        CaricaRisorsePregeo()
        TempoScadutoOld()
        ConfiguraIOPRE()
        Dim NF, B As String
        Dim Q
        Dim Nomefile As String
        NF = ""
        Nomefile = UCase(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath))
        ' Val of a missing setting is 0, and negative stored positions are clamped to 0 so the
        ' window stays on screen.
        If Val(GetSetting("OK_GeoMappa", Nomefile, "TOP")) < 0 Then
            Me.Top = 0
        Else
            Me.Top = Val(GetSetting("OK_GeoMappa", Nomefile, "TOP"))
        End If
        If Val(GetSetting("OK_GeoMappa", Nomefile, "LEFT")) < 0 Then
            Me.Left = 0
        Else
            Me.Left = Val(GetSetting("OK_GeoMappa", Nomefile, "LEFT"))
        End If
        ' Height and width default to 500 and are raised to at least 500.
        Dim Altezza As Integer = Val(GetSetting("OK_GeoMappa", Nomefile, "HEIGHT", 500))
        Dim Larghezza As Integer = Val(GetSetting("OK_GeoMappa", Nomefile, "WIDTH", 500))
        If Altezza < 500 Then Altezza = 500
        If Larghezza < 500 Then Larghezza = 500
        Me.Height = Altezza
        Me.Width = Larghezza

        ' The command line, with quotes removed and upper-cased, is read as a file path and takes
        ' priority over provviso.txt.
        Comando = UCase(Replace(Command(), Chr(34), ""))
        If Comando <> "" Then
            'apri file da riga comando
            NF = My.Computer.FileSystem.ReadAllText(Comando)
        ElseIf Dir(CartellaOK_Geo & "\" & "provviso.txt") <> "" Then
            'apri file provisorio
            NF = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\" & "provviso.txt")
        End If
        TextBox1.Text = NF
        TextBox1.SelectionStart = Len(TextBox1.Text)

        If Len(NF) < 20 Then
            NF = "0|10122010|1|D040|0220|1|COGNOME NOME|GEOMETRA|PADOVA|" & vbCrLf &
                  "9|2|10|20|9995|PREGEO 10.00-G,APAG 2.12|FM|STAZIONE TOTALE|"
            TextBox1.Text = NF
            LibrettoSplit.Libretto = NF
            B = B & "Libretto Vuoto ! Aggiunto Righe 0/9 generiche!" & vbCrLf & TextBox1.Text & vbCrLf
            MsgBox(B)
            Form6.ShowDialog()
        End If
        ' The extra vbCrLf ensures Q(1) exists for one-line text. Val stops at the first
        ' non-digit, so "9|2|10|..." gives 9.
        Q = Split(NF & vbCrLf, vbCrLf)
        If Val(Q(1)) <> 9 Then MsgBox("Il Libretto non contiene la riga 9 dopo la riga 0 !" & vbCrLf & "Utilizzare il comando ''Edita riga 0/9!")
        EstraiDatiDaLibretto()

    End Sub

End Class
