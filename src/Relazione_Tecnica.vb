''' <summary>
''' Modifica la relazione tecnica che ToolStripButton25_Click_1 scrive in temp\Relazione_Tecnica.txt
''' e rilegge da lì.
''' </summary>
Public Class Relazione_Tecnica

    Private Sub Relazione_Tecnica_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then TextBox1.Text = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\temp\Relazione_Tecnica.txt")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Le righe del libretto finiscono con CRLF, anche l'ultima; sotto Mono la casella va a capo con il solo LF.
        Dim Testo As String = Replace(Replace(TextBox1.Text, vbCrLf, vbLf), vbLf, vbCrLf)
        If Testo <> "" And Strings.Right(Testo, 2) <> vbCrLf Then Testo = Testo & vbCrLf
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\Relazione_Tecnica.txt", Testo, False, New System.Text.UTF8Encoding(False))
        DialogResult = DialogResult.OK
    End Sub
End Class
