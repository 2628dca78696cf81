Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on its own STA thread, so that it gets its own default instances of the forms
''' (My.Forms keeps them per thread), and answers the modal dialogs it opens as a user would.
''' </summary>
Friend Class Utente
    Implements IDisposable

    ''' <summary>The texts of the message boxes, in the order they were shown.</summary>
    Public ReadOnly Messaggi As New List(Of String)
    ''' <summary>Answers to the message boxes, in order; OK once they run out.</summary>
    Public ReadOnly Risposte As New Queue(Of DialogResult)
    ''' <summary>What the user does in each other modal dialog (forms, file dialogs), in order.</summary>
    Public ReadOnly Azioni As New Queue(Of Action(Of Form))
    Private ReadOnly Gestiti As New HashSet(Of Form)
    Private WithEvents Orologio As New Windows.Forms.Timer With {.Interval = 100}

    Shared Sub Esegui(Prova As Action(Of Utente))
        Dim Errore As Exception = Nothing
        Dim Filo As New Thread(Sub()
                                   Try
                                       Using U As New Utente
                                           Prova(U)
                                       End Using
                                   Catch Ex As Exception
                                       Errore = Ex
                                   End Try
                               End Sub)
        Filo.SetApartmentState(ApartmentState.STA)
        Filo.Start()
        Filo.Join()
        If Errore IsNot Nothing Then Throw New Exception(Errore.ToString())
    End Sub

    Sub New()
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Visible OrElse Not F.Modal OrElse Not Gestiti.Add(F) Then Continue For
            ' Shown again (the default instances are hidden, not disposed), it is answered again.
            AddHandler F.VisibleChanged, Sub() If Not F.Visible Then Gestiti.Remove(F)
            If F.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                F.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            ElseIf Azioni.Count > 0 Then
                ' Run after this tick: a message box that the action opens needs the timer again.
                Dim Azione = Azioni.Dequeue()
                F.BeginInvoke(Sub() Azione(F))
            Else
                Messaggi.Add("Inatteso: " & F.Text)
                F.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>Types a path into a file dialog and confirms it.</summary>
    Shared Function ScegliFile(Percorso As String) As Action(Of Form)
        Return Sub(F)
                   Dim Etichetta = Controlli(F).First(Function(C) C.Text = "File name:")
                   Controlli(F).Where(Function(C) C.GetType() Is GetType(ComboBox)).OrderBy(Function(C) Math.Abs(C.Top - Etichetta.Top)).First().Text = Percorso
                   Controlli(F).OfType(Of Button)().First(Function(B) B.Text.Contains("Open") Or B.Text.Contains("Save")).PerformClick()
               End Sub
    End Function

    '''<summary>Types into a control through its own key handling: a character each, Enter (vbCr) as key down, character and key up.</summary>
    Shared Sub Digita(Casella As Control, Testo As String)
        Dim Finestra = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Carattere As Char In Testo
            For Each Messaggio As Integer In If(Carattere = vbCr, {&H100, &H102, &H101}, {&H102})
                Finestra.Invoke(Casella, {Message.Create(Casella.Handle, Messaggio, New IntPtr(AscW(Carattere)), IntPtr.Zero)})
            Next
        Next
    End Sub

    ''' <summary>Gives a form the X input focus, as the user's click does; with no window manager Mono takes the active form from it.</summary>
    Shared Sub Attiva(Finestra As Form)
        Dim Schermo = XOpenDisplay(IntPtr.Zero)
        XSetInputFocus(Schermo, Finestra.Handle, 2, IntPtr.Zero)
        XCloseDisplay(Schermo)
    End Sub
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (Nome As IntPtr) As IntPtr
    Private Declare Function XSetInputFocus Lib "libX11.so.6" (Schermo As IntPtr, Finestra As IntPtr, Ritorno As Integer, Tempo As IntPtr) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (Schermo As IntPtr) As Integer

    Shared Function Controlli(Padre As Control) As IEnumerable(Of Control)
        Return Padre.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(Controlli(C)))
    End Function

    ''' <summary>Opens Form3 as the program does, on a booklet in provviso.txt.</summary>
    Shared Function ApriForm3(Optional Libretto As String = Nothing) As Form3
        Dim Cartella As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/OK_Geo"
        If Libretto IsNot Nothing Then File.WriteAllText(Cartella & "/provviso.txt", Libretto)
        Dim Finestra As Form3 = IxmeTra.My.MyProject.Forms.Form3
        Finestra.Show()
        Application.DoEvents()
        Return Finestra
    End Function

    ''' <summary>A folder named in upper case: the program upper-cases the paths a user picks.</summary>
    Shared Function Dati(Nome As String, Optional Testo As String = Nothing) As String
        Directory.CreateDirectory("/TMP/IXMETRA")
        If Testo IsNot Nothing Then File.WriteAllText("/TMP/IXMETRA/" & Nome, Testo)
        Return "/TMP/IXMETRA/" & Nome
    End Function

    ''' <summary>
    ''' Runs Prova with an editor of the test's own as Notepad: first on the PATH, and at /NOTEPAD.EXE, where
    ''' Modifica Diretta looks under Mono. The path it gets has lost its backslashes, so it applies the sed
    ''' Espressione to the files that the program hands to Notepad in TEMP.
    ''' </summary>
    Shared Sub ConEditore(Espressione As String, Prova As Action)
        Dim Editore = Dati("NOTEPAD.EXE", "#!/bin/sh" & vbLf & "cd '" & Temp("") & "' && sed -i '" & Espressione & "' Temp_*.TXT" & vbLf)
        If File.Exists("/NOTEPAD.EXE") Then File.Move("/NOTEPAD.EXE", "/NOTEPAD.EXE.PRIMA")
        File.Copy(Editore, "/NOTEPAD.EXE")
        Process.Start("chmod", "+x " & Editore & " /NOTEPAD.EXE").WaitForExit()
        Dim Percorso = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Path.GetDirectoryName(Editore) & ":" & Percorso)
        Try
            Prova()
        Finally
            Environment.SetEnvironmentVariable("PATH", Percorso)
            File.Delete("/NOTEPAD.EXE")
            If File.Exists("/NOTEPAD.EXE.PRIMA") Then File.Move("/NOTEPAD.EXE.PRIMA", "/NOTEPAD.EXE")
        End Try
    End Sub

    '''<summary>Runs Azione with the program Nome taken away from beside IxmeTra.exe, then puts it back.</summary>
    Shared Sub SenzaProgramma(Nome As String, Azione As Action)
        Dim Programma = Application.StartupPath & "/" & Nome
        File.Move(Programma, Programma & ".VIA")
        Try
            Azione()
        Finally
            File.Move(Programma & ".VIA", Programma)
        End Try
    End Sub

    '''<summary>What the program wrote in provviso.TXT.</summary>
    Shared Function Provviso() As String
        Return File.ReadAllText(Path.GetDirectoryName(Temp("")) & "/../provviso.TXT")
    End Function

    Shared Function Temp(Nome As String) As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/OK_Geo/TEMP/" & Nome
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Stop()
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            F.Dispose()
        Next
    End Sub
End Class
