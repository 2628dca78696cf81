''' <summary>
''' Rinumera Stazione-Punti: la stazione scelta e i punti delle sue righe 2 prendono nomi nuovi, in
''' sequenza, ovunque il libretto di Form3 li nomini. Form5 usa la stessa rinomina.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Le righe del libretto di Form3 e, in Stazioni, l'indice di ogni sua riga 1.
    ''' </summary>
    Friend Shared Function RigheEStazioni(ByRef Stazioni As List(Of Integer)) As String()
        Dim Righe = Split(Form3.TextBox1.Text, vbCrLf)
        Stazioni = New List(Of Integer)
        For I As Integer = 0 To UBound(Righe)
            If Strings.Left(Righe(I), 2) = "1|" Then Stazioni.Add(I)
        Next
        Return Righe
    End Function

    Friend Shared Sub CaricaStazioni(Elenco As ComboBox)
        Dim Stazioni As List(Of Integer) = Nothing
        Dim Righe = RigheEStazioni(Stazioni)
        Elenco.Items.Clear()
        For Each I As Integer In Stazioni
            Elenco.Items.Add(Split(Righe(I) & "|", "|")(1))
        Next
        If Elenco.Items.Count > 0 Then Elenco.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' L'indice dell'ultima riga 2 che segue di seguito la riga 1 in Inizio.
    ''' </summary>
    Friend Shared Function FineStazione(Righe() As String, Inizio As Integer) As Integer
        Dim Fine As Integer = Inizio
        While Fine < UBound(Righe) AndAlso Strings.Left(Righe(Fine + 1), 2) = "2|"
            Fine = Fine + 1
        End While
        Return Fine
    End Function

    ''' <summary>
    ''' Dà ai punti i nomi nuovi della Mappa nelle righe 1, 2, 5 e 8 (campo 1), 4 (i punti dopo il
    ''' tipo) e 3 e 7 (i punti dopo il numero), e mette il libretto in Form3.
    ''' </summary>
    Friend Shared Sub RinominaPunti(Righe() As String, Mappa As Dictionary(Of String, String))
        For I As Integer = 0 To UBound(Righe)
            Dim Campi = Split(Righe(I), "|")
            Dim Primo As Integer = 1, Ultimo As Integer = 1
            Select Case Campi(0)
                Case "1", "2", "5", "8"
                Case "4" : Ultimo = UBound(Campi) - 1
                Case "3", "7" : Primo = 2 : Ultimo = UBound(Campi) - 1
                Case Else : Continue For
            End Select
            For K As Integer = Primo To Math.Min(Ultimo, UBound(Campi))
                If Mappa.ContainsKey(Campi(K)) Then Campi(K) = Mappa(Campi(K))
            Next
            Righe(I) = Join(Campi, "|")
        Next
        Form3.TextBox1.Text = Join(Righe, vbCrLf)
    End Sub

    ''' <summary>
    ''' Aggiunge alla Mappa i punti delle righe 2 da Inizio a Fine, numerati da Numero in poi; un
    ''' punto fiduciale (PF) tiene il suo nome.
    ''' </summary>
    Friend Shared Sub NumeraPunti(Righe() As String, Inizio As Integer, Fine As Integer, Numero As Long, Mappa As Dictionary(Of String, String))
        For I As Integer = Inizio To Fine
            Dim Punto As String = Split(Righe(I) & "|", "|")(1)
            If Not Mappa.ContainsKey(Punto) And Strings.Left(Punto, 2) <> "PF" Then
                Mappa(Punto) = CStr(Numero)
                Numero = Numero + 1
            End If
        Next
    End Sub

    Private Sub Form1_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then CaricaStazioni(ComboBox1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Stazioni As List(Of Integer) = Nothing
        Dim Righe = RigheEStazioni(Stazioni)
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        Dim Inizio As Integer = Stazioni(ComboBox1.SelectedIndex)
        Dim Mappa As New Dictionary(Of String, String)
        If Trim(TextBox1.Text) <> "" Then Mappa(ComboBox1.Text) = Trim(TextBox1.Text)
        NumeraPunti(Righe, Inizio + 1, FineStazione(Righe, Inizio), Val(TextBox2.Text), Mappa)
        RinominaPunti(Righe, Mappa)
        DialogResult = DialogResult.OK
    End Sub
End Class
