''' <summary>
''' Riordina-Rinumera Punti Stazione: le righe 2 della stazione scelta vanno in ordine di nome del
''' punto e prendono numeri in sequenza, con la rinomina di Form1 nel resto del libretto.
''' </summary>
Public Class Form5

    Private Sub Form5_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Form1.CaricaStazioni(ComboBox1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Stazioni As List(Of Integer) = Nothing
        Dim Righe = Form1.RigheEStazioni(Stazioni)
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        Dim Inizio As Integer = Stazioni(ComboBox1.SelectedIndex) + 1
        Dim Fine As Integer = Form1.FineStazione(Righe, Inizio - 1)
        Dim Osservazioni As New List(Of String)
        For I As Integer = Inizio To Fine
            Osservazioni.Add(Righe(I))
        Next
        Osservazioni.Sort(Function(A, B)
                              Dim PuntoA As String = Split(A, "|")(1), PuntoB As String = Split(B, "|")(1)
                              ' Prima i nomi numerici per valore, poi gli altri in ordine di testo.
                              If IsNumeric(PuntoA) And IsNumeric(PuntoB) Then Return Val(PuntoA).CompareTo(Val(PuntoB))
                              If IsNumeric(PuntoA) <> IsNumeric(PuntoB) Then Return If(IsNumeric(PuntoA), -1, 1)
                              Return String.CompareOrdinal(PuntoA, PuntoB)
                          End Function)
        Osservazioni.CopyTo(Righe, Inizio)
        Dim Mappa As New Dictionary(Of String, String)
        Form1.NumeraPunti(Righe, Inizio, Fine, Val(TextBox1.Text), Mappa)
        Form1.RinominaPunti(Righe, Mappa)
        DialogResult = DialogResult.OK
    End Sub
End Class
