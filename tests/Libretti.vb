''' <summary>Booklets that the tests start from.</summary>
Friend Module Libretti
    ''' <summary>
    ''' Rows 0 and 9 that every booklet in the tests opens with. The Riga09 tests replace the
    ''' protocol field "|12345|" of row 0 and expect everything else, row 9 included, to stay
    ''' unchanged.
    ''' </summary>
    Public Const RigheZeroNove As String = "0|22122021|12345|D040|0220|474|ROSSI MARIO|GEOMETRA|PADOVA|" & vbCrLf &
        "9|10|10|20|9999|PREGEO 10.00-G,APAG 2.12|TM|STAZIONE TOTALE|" & vbCrLf

    ''' <summary>A booklet in the order that ToolStripButton25 joins its sections back.</summary>
    Public Const Corpo As String = RigheZeroNove &
        "3|2|100|200|" & vbCrLf &
        "1|100|1.500|" & vbCrLf &
        "2|PF01/0220/D040|12.3456|99.1234|120.450|1.600|PF|" & vbCrLf &
        "2|101|50.0000|100.0000|25.000|1.500|SPIGOLO|" & vbCrLf &
        "6|nota di stazione|" & vbCrLf &
        "1|200|1.450|" & vbCrLf &
        "2|102|150.0000|100.0000|30.000|1.500|SPIGOLO|" & vbCrLf &
        "2|101|250.0000|100.0000|20.000|1.500|SPIGOLO|" & vbCrLf &
        "5|103|4.000|2.000|" & vbCrLf &
        "7|3|101|102|103|RC|" & vbCrLf &
        Pregeo.IntestazioneRelazione & vbCrLf &
        "6|Rilievo eseguito con stazione totale.|" & vbCrLf &
        "8|101|1000.000|2000.000|9999.0|" & vbCrLf &
        "8|PF01/0220/D040|5000.000|6000.000|10.000|" & vbCrLf &
        Pregeo.IntestazioneCensuario & vbCrLf &
        "6|Dati censuari|" & vbCrLf &
        "6|DITTA|1|BIANCHI|LUIGI|BNCLGU|" & vbCrLf &
        "6|PARTICELLA|1|0220|474|" & vbCrLf

    ''' <summary>
    ''' Tagged row-6 lines that the tests append after a booklet. On load the program is expected to
    ''' take them out of TextBox1 and show the TIT names sorted in ListBox2. On close it is expected
    ''' to write them back once, after the booklet.
    ''' </summary>
    Public Const Etichette As String = "6|<EMP>ESTRATTO1.EMP|" & vbCrLf & "6|<FIS>RSSMRA70A01G224X|" & vbCrLf &
        "6|<ISC>1234|" & vbCrLf & "6|<MAI>rossi@studio.it|" & vbCrLf & "6|<TEL>049123456|" & vbCrLf &
        "6|<TIT>VERDI ANNA|" & vbCrLf & "6|<TIT>BIANCHI LUIGI|" & vbCrLf
End Module
