' Holds the utility menu and toolbar handlers of the main libretto form. Most handlers hand work
' to shared routines or start a companion executable from the application folder. The text-editing
' handlers split TextBox1 into lines and split each line into "|" fields, with the record type
' taken from the numeric value of the first field. UniformaNomePF passes its name through the
' shared NomePF1 variable, so callers set it, call the routine, then read it back.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub UniformaNomePFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UniformaNomePFToolStripMenuItem.Click
        ' The libretto text is handed to LibrettoSplit and parsed first, so the LibrettoFoglio and
        ' LibrettoCFComune values used by UniformaNomePF are available before any name is
        ' rewritten.
        LibrettoSplit.Libretto = TextBox1.Text
        EsplodiLibretto()
        SplitRigaZeroNove()
        Dim i&, k&, SplitLibretto
        SplitLibretto = Split(Me.TextBox1.Text, vbNewLine)
        Dim SplitRigaLibretto
        For i = 0 To UBound(SplitLibretto) - 1
            If InStr(SplitLibretto(i), "|PF") > 0 Then
                SplitRigaLibretto = Split(SplitLibretto(i), "|")
                ' Records of type 2 or 5 hold a single PF name in field 1. Records of type 3 or 7
                ' may hold several PF names from field 2 up to the last-but-one field. Any other
                ' type is left as it is.
                Select Case Val(SplitRigaLibretto(0))
                    Case 2, 5
                        NomePF1 = SplitRigaLibretto(1)
                        UniformaNomePF()
                        SplitRigaLibretto(1) = NomePF1
                        SplitLibretto(i) = Join(SplitRigaLibretto, "|")
                    Case 3, 7
                        For k = 2 To UBound(SplitRigaLibretto) - 1
                            If Mid(SplitRigaLibretto(k), 1, 2) = "PF" Then
                                NomePF1 = SplitRigaLibretto(k)
                                UniformaNomePF()
                                SplitRigaLibretto(k) = NomePF1
                            End If
                        Next
                        SplitLibretto(i) = Join(SplitRigaLibretto, "|")
                End Select
            End If
        Next
        ' Rebuilding the text also moves the caret to the start of the box.
        TextBox1.Text = Join(SplitLibretto, vbNewLine)
        TextBox1.SelectionStart = 0
        Exit Sub
    End Sub
    ''' <summary>
    ''' A 4-character name gets both the foglio and the comune code appended, e.g. "PF01" becomes
    ''' "PF01/" &amp; foglio &amp; "/" &amp; comune. A 9-character name gets only "/" &amp; comune.
    ''' A name of any other length is returned unchanged.
    ''' </summary>
    Public Sub UniformaNomePF()
        If Len(NomePF1) = 4 Then
            NomePF1 = NomePF1 & "/" & LibrettoSplit.LibrettoFoglio & "/" & LibrettoSplit.LibrettoCFComune
        ElseIf Len(NomePF1) = 9 Then
            NomePF1 = NomePF1 & "/" & LibrettoSplit.LibrettoCFComune
        End If
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
    Private Sub TracciamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TracciamentoToolStripMenuItem.Click
        ' Dir returns an empty string when the file is missing, so the form is disposed even when
        ' nothing is launched.
        If Dir(Application.StartupPath & "\OK_Calcoli.EXE") <> "" Then
            Process.Start(Application.StartupPath & "\OK_Calcoli.EXE", "TRACCIAMENTO")
        End If
        Me.Dispose()
    End Sub
    Private Sub ToolStripButton27_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub AssociaTitolariToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AssociaTitolariToolStripMenuItem.Click
        Dim i As Long
        With LibrettoSplit
            .Titolari = ""
            ' Each title holder line is followed by a newline, so Titolari is empty only when
            ' ListBox2 has no items. In that case ASSOCIAINTESTATI is never reached.
            For i = 0 To ListBox2.Items.Count - 1
                .Titolari = .Titolari & ListBox2.Items(i) & vbNewLine
            Next
            If .Titolari = "" Then
                MsgBox("Nessun Titolare trovato!!!")
                Exit Sub
            End If
        End With
        ASSOCIAINTESTATI()
        MsgBox("Fatto!")
        Exit Sub
    End Sub
    Private Sub ToolStripButton28_Click(sender As Object, e As EventArgs) Handles ToolStripButton28.Click
        Dim i As Long, SchemaLibretto As String
        Dim SplitLibretto, SplitRigaLibretto
        SchemaLibretto = ""
        SplitLibretto = Split(Me.TextBox1.Text, vbNewLine)
        ' The loop starts at 1 because every test looks at the type of the previous line.
        For i = 1 To UBound(SplitLibretto) - 1
            If Val(SplitLibretto(i)) = 1 Then
                ' Type 1 records are wrapped in blank lines to separate the groups in the report.
                SchemaLibretto = SchemaLibretto & vbNewLine & SplitLibretto(i) & vbNewLine
            End If
            If Val(SplitLibretto(i)) = 2 And Not Val(SplitLibretto(i - 1)) = 1 Then
                SplitRigaLibretto = Split(SplitLibretto(i), "|")
                ' A type 2 line not directly after a type 1 line is kept only when field 1 is
                ' three characters ending in "00". For example, "2|100|..." is kept and
                ' "2|105|..." is not.
                If Len(SplitRigaLibretto(1)) = 3 And Strings.Right(SplitRigaLibretto(1), 2) = "00" Then SchemaLibretto = SchemaLibretto & SplitLibretto(i) & vbNewLine
            End If
            If Val(SplitLibretto(i)) > 2 And Not Val(SplitLibretto(i - 1)) = 1 Then
                SplitRigaLibretto = Split(SplitLibretto(i), "|")
                ' For types above 2, a three-character field ending in "000" can only be "000"
                ' itself.
                If Len(SplitRigaLibretto(1)) = 3 And Strings.Right(SplitRigaLibretto(1), 3) = "000" Then SchemaLibretto = SchemaLibretto & SplitLibretto(i) & vbNewLine
            End If
            If Val(SplitLibretto(i)) = 2 And Val(SplitLibretto(i - 1)) = 1 Then
                SchemaLibretto = SchemaLibretto & SplitLibretto(i) & vbNewLine
            End If
            If Val(SplitLibretto(i)) = 2 And InStr(SplitLibretto(i), "2|PF") > 0 Then
                SchemaLibretto = SchemaLibretto & SplitLibretto(i) & vbNewLine
            End If
        Next
        ' Passing False overwrites any previous report, and the text is saved as ASCII before
        ' Notepad opens it.
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\temp\SchemaLibretto.txt", SchemaLibretto, False, System.Text.Encoding.ASCII)
        Process.Start("Notepad.exe", CartellaOK_Geo & "\temp\SchemaLibretto.txt")
        Exit Sub
    End Sub

    Private Sub ToolStripButton29_Click(sender As Object, e As EventArgs) Handles ToolStripButton29.Click
        Process.Start("http://www.surveysoftware.example/IxmeTra/IxmeTra.htm")
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub TAFMISURATEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TAFMISURATEToolStripMenuItem.Click
        ' Each module button only sets ModuloDaAttivare, so the name must be assigned before
        ' AttivaModulo is called.
        ModuloDaAttivare = "OK_TAFMIS.EXE"
        AttivaModulo()
    End Sub

    Private Sub MonografieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonografieToolStripMenuItem.Click
        ModuloDaAttivare = "OK_Monografie.EXE"
        AttivaModulo()
    End Sub

    Private Sub MisurateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MisurateToolStripMenuItem.Click
        ModuloDaAttivare = "OK_Misurate.EXE"
        AttivaModulo()
    End Sub

    Private Sub OmniaGeoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OmniaGeoToolStripMenuItem.Click
        ModuloDaAttivare = "OK_OmniaGeo.EXE"
        AttivaModulo()
    End Sub

    Private Sub AutotipologieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutotipologieToolStripMenuItem.Click
        ModuloDaAttivare = "OK_AutoTipologie.EXE"
        AttivaModulo()
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        MostraVersione()
    End Sub

    Private Sub AggiungimiAlDeskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungimiAlDeskToolStripMenuItem.Click
        Dim obj, objShortcut
        ' WScript.Shell is late bound through COM. Save overwrites any existing GeoLibretti.lnk on
        ' the desktop with one that points to the running executable.
        obj = CreateObject("WScript.Shell")
        objShortcut = obj.CreateShortcut(My.Computer.FileSystem.SpecialDirectories.Desktop & "\GeoLibretti.lnk")
        objShortcut.TargetPath = System.Windows.Forms.Application.ExecutablePath
        objShortcut.Save()
    End Sub

    Private Sub LancioPregeoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LancioPregeoToolStripMenuItem.Click
        LancioPregeo()
    End Sub

    Private Sub IstantaneaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IstantaneaToolStripMenuItem.Click
        ' The clipboard is cleared first so that it holds only the new Alt+PrintScreen capture.
        ' Under Mono it stays empty when the helper starts.
        Clipboard.Clear()
        ' Sotto Mono SendKeys con Alt fa cadere il programma, e la cattura è di Windows.
        If Type.GetType("Mono.Runtime") Is Nothing Then SendKeys.Send("%{PRTSC}")
        Process.Start(Application.StartupPath & "\OK_SalvaIstantanea.exe")
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        LancioPregeo()
    End Sub

    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' TornaAGeomappa runs before the form is disposed.
        TornaAGeomappa()
        Me.Dispose()
    End Sub
End Class
