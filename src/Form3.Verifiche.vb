' Checks a survey field book held line by line in TextBox1 and corrects what it can, collecting
' every finding in a text report. Rows are pipe-separated and their type is the leading number
' read by Val. Header rows 0 and 9 are checked first, then rows 8 and 7. The corrected text is
' handed to Pregeo.LibrettoSplit and re-exploded, after which PF point names, "CS" descriptions
' and closed contours are handled on the re-split text. The report is written to TEMP\Report.TXT
' under OK_Geo.CartellaOK_Geo, and the corrected book stays in TextBox1.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub VerificheSuLibretto()
        Dim Report As String = ""
        ' An empty book gets generic rows 0 and 9 and Form6 is shown modally before
        ' EstraiDatiDaLibretto, so the checks below always have a row 0 to split.
        If TextBox1.Text = "" Then
            TextBox1.Text = "0|10122010|1|D040|0220|1|COGNOME NOME|GEOMETRA|PADOVA|" & vbCrLf & "9|2|10|20|9995|PREGEO 10.00-G,APAG 2.12|FM|STAZIONE TOTALE|"
            Report = "Libretto Vuoto ! Aggiunto Righe 0/9 generiche!" & vbCrLf & TextBox1.Text & vbCrLf
            Form6.ShowDialog()
            EstraiDatiDaLibretto()
        End If
        Dim VF As String = TextBox1.Text
        Dim Libretto() As String = Split(VF, vbNewLine)
        Dim RigaDati() As String
        Dim ip As Long
        Dim i As Long
        Dim Descrizione As String
        Dim j As Integer
        Dim Colore As String
        Dim Comando As String
        Dim PrimoPunto As String
        Dim UltimoPunto As String
        Dim NumPunti As Long
        ' Row 9 must sit at index 1. It is glued onto row 0 with a line break, and then joined and
        ' split again so that it becomes its own element.
        If UBound(Libretto) < 1 OrElse Val(Libretto(1)) <> 9 Then
            Report = Report & "Aggiunta la riga 9 generica al Libretto!" & vbCrLf
            Libretto(0) = Libretto(0) & vbCrLf & "9|2|10|20|9995|PREGEO 10.00-G,APAG 2.12|FM|STAZIONE TOTALE|"
            TextBox1.Text = String.Join(vbCrLf, Libretto)
            VF = TextBox1.Text
            Libretto = Split(VF, vbNewLine)
        End If

        RigaDati = Split(Libretto(0), "|")
        ' Only the length of the date field is checked. Anything shorter than eight characters is
        ' reported.
        If Len(RigaDati(1)) < 8 Then Report = Report & "Aggiornare Formato Data Obsoleto : " & RigaDati(1) & vbCrLf
        If Trim(RigaDati(2)) = "" Then
            Report = Report & "Protocollo Assente!" & vbCrLf
        ElseIf Mid(RigaDati(2), 1, 1) = "0" Then
            Report = Report & "Il Protocollo non può iniziare con 0 ! " & RigaDati(2) & vbCrLf
        ElseIf Not IsNumeric(RigaDati(2)) Then
            Report = Report & "Il Protocollo deve essere un numero! " & RigaDati(2) & vbCrLf
        ElseIf Len(RigaDati(2)) > 8 Then
            Report = Report & "Protocollo max 8 caratteri! " & RigaDati(2) & vbCrLf
        End If
        If Len(RigaDati(4)) <> 4 Then Report = Report & "Formato Foglio Riga 0 Errato!! " & RigaDati(4) & vbCrLf
        Comando = " 0 A B C D E F "
        ' Mid returns a single character, so the fourth character of the sheet field is looked up
        ' anywhere in the space-padded list.
        If InStr(Comando, Mid(RigaDati(4), 4, 1)) < 1 Then Report = Report & "Allegato del FOGLIO Errato!! " & RigaDati(4) & vbCrLf
        If Len(RigaDati(6)) > 20 Then Report = Report & "Definizione Tecnico max 20 caratteri!! " & RigaDati(6) & vbCrLf
        ' The whole of row 0 is uppercased, not only field 6. RigaDati still holds the earlier
        ' split, so field 7 is checked in its original case.
        If RigaDati(6) <> UCase(RigaDati(6)) Then
            Report = Report & "Definizione Tecnico TUTTO MAIUSCOLO!! " & RigaDati(6) & " Corretto " & vbCrLf
            Libretto(0) = UCase(Libretto(0))
        End If
        Comando = " AGROTECNICO ARCHITETTO DOTT. AGRONOMO O F. GEOMETRA INGEGNERE PERITO AGRARIO PERITO EDILE"
        If InStr(Comando, RigaDati(7)) < 1 Then Report = Report & "Professione del Tecnico errata!! " & RigaDati(7) & vbCrLf
        ' The seven extra pipes keep indices 5 to 7 valid even on a short row 9.
        RigaDati = Split(Libretto(1) & "|||||||", "|")
        If RigaDati(5) <> "PREGEO 10.00-G,APAG 2.12" Then
            Report = Report & "Versione Pregeo obsoleta. " & RigaDati(5) & " Aggiornata!" & vbCrLf
            RigaDati(5) = "PREGEO 10.00-G,APAG 2.12"
            ' Rejoining with UBound-6 drops the padding again. For example,
            ' "9|2|10|20|9995|X|FM|ST|" gives 9 pieces plus 7 pads, so UBound is 15, and the 9
            ' joined pieces keep the trailing pipe.
            Libretto(1) = String.Join("|", RigaDati, 0, UBound(RigaDati) - 6)
        End If
        If Trim(RigaDati(7)) = "" Then Report = Report & "Strumentazione assente in riga 9. " & vbCrLf
        Comando = " TM MC FR FM CM SC TR PA RT "
        ' InStr matches a substring, so a type field like "M" also passes against the padded list.
        If Trim(RigaDati(6)) = "" Or InStr(Comando, RigaDati(6)) < 1 Then Report = Report & "Tipologia Libretto Errata in riga 9. " & RigaDati(6) & vbCrLf
        If InStr(VF, Pregeo.IntestazioneRelazione) < 1 Then Report = Report & "Manca Relazione Tecnica. " & vbCrLf
        If InStr(VF, Pregeo.IntestazioneCensuario) < 1 Then Report = Report & "Manca Modello Censudario. " & vbCrLf
        ' Row 8 lines that contain "9999.0" are reported as altimetric rows with no height.
        For ip = 0 To UBound(Libretto) - 1
            If Val(Libretto(ip)) = 8 Then
                If InStr(Libretto(ip), "9999.0") > 0 Then Report = Report & "Riga 8 Altimetrica senza quota! " & vbCrLf & Libretto(ip) & vbCrLf
            End If
        Next
        If Len(Pregeo.LibrettoSplit.EstrattoNome) > 33 Then Report = Report & "Lunghezza nome estratto superiore a 29 caratteri!" & Pregeo.LibrettoSplit.EstrattoNome & vbCrLf
        If InStr(Pregeo.LibrettoSplit.EstrattoNome, " ") > 0 Then Report = Report & "Ci sono spazi nel nome dell'estratto!" & Pregeo.LibrettoSplit.EstrattoNome & vbCrLf
        Colore = " RC RT RP NC NP NT VC VP VT "
        ' On a row 7 with a nonzero point count (capped at 10), the field after the last point
        ' must be filled. For example, "7|3|A|B|C|" has an empty field 5, so it becomes
        ' "7|3|A|B|C|RC|". With a count of 0, the field before the trailing empty one must be a
        ' known colour code.
        For ip = 0 To UBound(Libretto) - 1
            If Val(Libretto(ip)) = 7 Then
                RigaDati = Split(Libretto(ip), "|")
                If Val(RigaDati(1)) <> 0 Then
                    i = Val(RigaDati(1))
                    If i > 10 Then i = 10
                    If Trim(RigaDati(i + 2)) = "" Then
                        Libretto(ip) = Libretto(ip) & "RC|"
                        Report = Report & "Aggiunto colore riga 7 = " & Libretto(ip) & vbCrLf
                    End If
                Else
                    If InStr(Colore, UCase(RigaDati(UBound(RigaDati) - 1))) < 1 Then
                        Libretto(ip) = Libretto(ip) & "RC|"
                        Report = Report & "Aggiunto colore riga 7 = " & Libretto(ip) & vbCrLf
                    End If
                End If
            End If
        Next

        TextBox1.Text = String.Join(vbCrLf, Libretto)

        ' The corrections are handed back to Pregeo.LibrettoSplit and the book is exploded again,
        ' so the derived data matches the edited text before the PF pass.
        Pregeo.LibrettoSplit.Libretto = TextBox1.Text
        Pregeo.EsplodiLibretto()
        Pregeo.SplitRigaZeroNove()
        VF = TextBox1.Text

        Dim l As Long
        Libretto = Split(VF, vbNewLine)
        For ip = 0 To UBound(Libretto) - 1
            If InStr(Libretto(ip), "|PF") > 0 Then
                Comando = Libretto(ip)
                RigaDati = Split(Libretto(ip), "|")
                ' UniformaNomePF works on the shared field NomePF1, so each name is copied in,
                ' normalised and read back. Rows 2 and 5 carry the name in field 1. Rows 3 and 7
                ' may have PF names in any field from 2 to the one before last.
                Select Case Val(RigaDati(0))
                    Case 2, 5
                        NomePF1 = RigaDati(1)
                        UniformaNomePF()
                        If RigaDati(1) <> NomePF1 Then
                            RigaDati(1) = NomePF1
                            Libretto(ip) = String.Join("|", RigaDati)
                            Report = Report & "Completato Nome PF = " & Libretto(ip) & vbCrLf
                        End If
                    Case 3, 7
                        For l = 2 To UBound(RigaDati) - 1
                            If Mid(RigaDati(l), 1, 2) = "PF" Then
                                NomePF1 = RigaDati(l)
                                UniformaNomePF()
                                RigaDati(l) = NomePF1
                            End If
                        Next
                        Libretto(ip) = String.Join("|", RigaDati)
                        ' Comparing with the original line reports a row 3 or 7 only when at least
                        ' one name actually changed.
                        If Comando <> Libretto(ip) Then
                            Report = Report & "Completato Nome PF = " & Libretto(ip) & vbCrLf
                        End If
                End Select
            End If
        Next

        For ip = 0 To UBound(Libretto) - 1
            RigaDati = Split(Libretto(ip), "|")
            ' Descrizione here carries the description of the nearest earlier row 2 or 5 that is
            ' not "CS". Line order therefore decides which description replaces "CS".
            Select Case Val(Libretto(ip))
                Case 2, 5
                    If UCase(RigaDati(UBound(RigaDati) - 1)) <> "CS" Then
                        Descrizione = RigaDati(UBound(RigaDati) - 1)
                    Else
                        RigaDati(UBound(RigaDati) - 1) = Descrizione
                        Libretto(ip) = String.Join("|", RigaDati)
                        Report = Report & "Sostituito 'CS' su Descrizione = " & Libretto(ip) & vbCrLf
                    End If
            End Select
        Next

        j = 1
        VF = String.Join(vbCrLf, Libretto)
        If InStr(VF, "|PDOP") < 1 Then
            j = 0
            For ip = 0 To UBound(Libretto) - 1
                If Val(Libretto(ip)) = 1 Then
                    RigaDati = Split(Libretto(ip), "|")
                    If Val(RigaDati(2)) = 0 Then
                    Else
                    End If
                End If
            Next
        End If

        ' The last point of a counted row 7 is field count+1. For example, in "7|4|A|B|C|A|" field
        ' 5 is "A", equal to field 2, so the contour is reported as closed. In a "7|0|" row the
        ' last point is UBound-2, because UBound-1 holds the colour and UBound is the empty piece
        ' after the final pipe.
        For ip = 0 To UBound(Libretto) - 1
            RigaDati = Split(Libretto(ip), "|")
            If Val(Libretto(ip)) = 7 Then
                Comando = Libretto(ip)
                PrimoPunto = RigaDati(2)
                If Mid(Libretto(ip), 1, 4) <> "7|0|" Then
                    NumPunti = Val(RigaDati(1))
                    If NumPunti > 10 Then NumPunti = 10
                    UltimoPunto = RigaDati(NumPunti + 1)
                    If PrimoPunto = UltimoPunto Then Report = Report & Comando & " Contorno chiuso!" & vbCrLf
                Else
                    UltimoPunto = RigaDati(UBound(RigaDati) - 2)
                    If PrimoPunto = UltimoPunto Then Report = Report & Comando & " Contorno chiuso!" & vbCrLf
                End If
            End If
        Next

        TextBox1.Text = String.Join(vbCrLf, Libretto)
        VF = TextBox1.Text
        ' Replace makes one pass, so three consecutive line breaks become two rather than one.
        VF = Replace(VF, vbNewLine & vbNewLine, vbNewLine)
        TextBox1.Text = VF

        If Trim(Report) = "" Then Report = "Nessun errore trovato!"

        ' The report overwrites the earlier one. ASCII encoding turns accented letters in the
        ' messages, such as "può", into "?".
        My.Computer.FileSystem.WriteAllText(OK_Geo.CartellaOK_Geo & "\TEMP\Report.TXT", Report, False, System.Text.Encoding.ASCII)

        ' The caret is moved past the last character of the corrected text.
        TextBox1.SelectionStart = Len(TextBox1.Text)

    End Sub

End Class
