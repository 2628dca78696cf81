Imports System.IO

''' <summary>
''' Importa Righe 8 da TAF: per ogni PF che il libretto di Form3 nomina (PFnn/foglio/comune) una
''' riga 8 con le coordinate della TAF, nuova o al posto di quella che c'è. La TAF è letta a righe
''' di campi separati da "|": comune, foglio, allegato, numero PF, particella, descrizione, Nord,
''' Est, affidabilità planimetrica, quota.
''' </summary>
Public Class Form2

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Filter = "TAF files (*.TAF)|*.TAF|All files (*.*)|*.*"
        If openFileDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = UCase(openFileDialog1.FileName)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Occio!" & vbCrLf & "Non è stata scelta nessuna TAF!")
            Exit Sub
        End If
        Dim Tabella As New Dictionary(Of String, String())
        For Each Riga As String In File.ReadAllLines(TextBox1.Text)
            Dim C = Split(Riga & "||||||||||", "|")
            If Trim(C(3)) = "" Then Continue For
            Dim Allegato As String = If(Trim(C(2)) = "", "0", Trim(C(2)))
            Tabella("PF" & Format(Val(C(3)), "00") & "/" & Format(Val(C(1)), "000") & Allegato & "/" & Trim(C(0))) = C
        Next
        Dim Righe As New List(Of String)(Split(Form3.TextBox1.Text, vbCrLf))
        Dim NomiPF As New List(Of String)
        For Each Riga As String In Righe
            For Each Campo As String In Split(Riga, "|").Skip(1)
                If Strings.Left(Campo, 2) = "PF" And InStr(Campo, "/") > 0 And Not NomiPF.Contains(Campo) Then NomiPF.Add(Campo)
            Next
        Next
        Dim Mancanti As String = ""
        For Each NomePF As String In NomiPF
            If Not Tabella.ContainsKey(NomePF) Then
                Mancanti = Mancanti & NomePF & vbCrLf
                Continue For
            End If
            Dim C = Tabella(NomePF)
            Dim Riga8 As String = "8|" & NomePF & "|" & Trim(C(6)) & "|" & Trim(C(7)) & "|" & Trim(C(9)) & "|"
            Dim Esistente As Integer = Righe.FindIndex(Function(R) Strings.Left(R, Len(NomePF) + 3) = "8|" & NomePF & "|")
            If Esistente >= 0 Then
                Righe(Esistente) = Riga8
            Else
                Dim Ultima As Integer = Righe.FindLastIndex(Function(R) Strings.Left(R, 2) = "8|")
                If Ultima < 0 Then Ultima = If(Righe(Righe.Count - 1) = "", Righe.Count - 2, Righe.Count - 1)
                Righe.Insert(Ultima + 1, Riga8)
            End If
        Next
        Form3.TextBox1.Text = Join(Righe.ToArray(), vbCrLf)
        If Mancanti <> "" Then MsgBox("PF non presenti nella TAF:" & vbCrLf & Mancanti)
        DialogResult = DialogResult.OK
    End Sub
End Class
