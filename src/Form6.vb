''' <summary>
''' Edit Riga 0/9: i campi delle righe 0 e 9 del libretto di Form3, i dati del tecnico e l'estratto.
''' </summary>
Public Class Form6
    Private ReadOnly NomiRigaZero() As String = {"Data", "Protocollo", "Codice Comune", "Foglio", "Campo 5", "Tecnico", "Qualifica", "Provincia"}
    Private ReadOnly NomiRigaNove() As String = {"Campo 1", "Campo 2", "Campo 3", "Campo 4", "Versione Pregeo", "Tipologia", "Strumentazione"}

    Private Function RigaDelLibretto(Tipo As String) As String()
        For Each Riga As String In Split(Form3.TextBox1.Text, vbCrLf)
            If Strings.Left(Riga, 2) = Tipo & "|" Then Return Split(Riga & "|||||||||", "|")
        Next
        Return Split(Tipo & "|||||||||", "|")
    End Function

    Private Sub Form6_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' Windows lo riporta a None a ogni ShowDialog, Mono no.
        DialogResult = DialogResult.None
        CaricaValori()
    End Sub

    Private Sub CaricaValori()
        DataGridView1.Rows.Clear()
        Dim Zero = RigaDelLibretto("0"), Nove = RigaDelLibretto("9")
        For I As Integer = 0 To 7
            DataGridView1.Rows.Add("Riga 0 - " & NomiRigaZero(I), Zero(I + 1))
        Next
        For I As Integer = 0 To 6
            DataGridView1.Rows.Add("Riga 9 - " & NomiRigaNove(I), Nove(I + 1))
        Next
        With Pregeo.LibrettoSplit
            DataGridView1.Rows.Add("Codice Fiscale", .TecnicoCodiceFiscale)
            DataGridView1.Rows.Add("Numero Iscrizione", .TecnicoNumeroIscrizione)
            DataGridView1.Rows.Add("Telefono", .TecnicoTelefono)
            DataGridView1.Rows.Add("Email", .TecnicoEmail)
            DataGridView1.Rows.Add("Estratto", .EstrattoNome)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ScriviLibretto()
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Annulla o la X: il libretto torna in Form3 con le sue righe 6|< e i valori di prima, come chi
    ''' apre il dialogo se lo aspetta.
    ''' </summary>
    Private Sub Form6_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = DialogResult.OK Then Exit Sub
        CaricaValori()
        ScriviLibretto()
    End Sub

    Private Sub ScriviLibretto()
        DataGridView1.EndEdit()
        Dim Valori As New List(Of String)
        For Each Riga As DataGridViewRow In DataGridView1.Rows
            Valori.Add(Replace(Riga.Cells(1).Value & "", "|", ""))
        Next
        Dim Libretto As String = "0|" & Join(Valori.GetRange(0, 8).ToArray(), "|") & "|" & vbCrLf &
            "9|" & Join(Valori.GetRange(8, 7).ToArray(), "|") & "|" & vbCrLf
        ' Le righe 0 e 9 nuove prendono il posto delle vecchie; le righe 6|< tornano da LibrettoSplit.
        For Each Riga As String In Split(Form3.TextBox1.Text, vbCrLf)
            If Trim(Riga) <> "" And Strings.Left(Riga, 2) <> "0|" And Strings.Left(Riga, 2) <> "9|" And InStr(Riga, "6|<") <= 0 Then Libretto = Libretto & Riga & vbCrLf
        Next
        With Pregeo.LibrettoSplit
            .TecnicoCodiceFiscale = Valori(15)
            .TecnicoNumeroIscrizione = Valori(16)
            .TecnicoTelefono = Valori(17)
            .TecnicoEmail = Valori(18)
            .EstrattoNome = Valori(19)
            Form3.TextBox1.Text = Libretto
            Form3.RicomponiLibretto()
            Form3.TextBox1.Text = .Libretto
        End With
    End Sub
End Class
