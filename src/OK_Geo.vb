Imports System.IO

''' <summary>
''' Cartella di lavoro della suite OK_Geo, registrazione e avvio dei moduli della suite.
''' </summary>
Module OK_Geo
    Public CartellaOK_Geo As String
    Public CartellaOK_GeoRISORSE As String
    ''' <summary>
    ''' Minore di 1: programma non registrato.
    ''' </summary>
    Public Logato As Integer
    Public ModuloDaAttivare As String

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        ' Windows mette in verticale la barra del pannello destro; Mono no.
        Form3.ToolStrip1.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Application.Run(Form3)
    End Sub

    Sub CreaCartellaOK_Geo()
        CartellaOK_Geo = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\OK_Geo"
        CartellaOK_GeoRISORSE = CartellaOK_Geo & "\RISORSE"
        For Each Cartella As String In {CartellaOK_Geo, CartellaOK_Geo & "\TEMP", CartellaOK_GeoRISORSE}
            If Not My.Computer.FileSystem.DirectoryExists(Cartella) Then My.Computer.FileSystem.CreateDirectory(Cartella)
        Next
    End Sub

    Sub CaricaRisorsePregeo()
        DrivePregeoProg = GetSetting("OK_GeoMappa", "PREGEO", "DrivePregeoProg", "")
        If DrivePregeoProg = "" Then DrivePregeoProg = CartellaOK_Geo
    End Sub

    ''' <summary>
    ''' La registrazione non fa parte di questo programma: Logato resta 0, non registrato.
    ''' </summary>
    Sub TempoScadutoOld()
        Logato = 0
    End Sub

    ''' <summary>
    ''' IOPRE.exe legge da IOPRE.INI, accanto a se', la cartella di lavoro e quella di Pregeo.
    ''' </summary>
    Sub ConfiguraIOPRE()
        File.WriteAllText(Application.StartupPath & "\IOPRE.INI",
            "[IOPRE]" & vbCrLf & "CartellaOK_Geo=" & CartellaOK_Geo & vbCrLf & "DrivePregeoProg=" & DrivePregeoProg & vbCrLf)
    End Sub

    Sub AttivaModulo()
        If Dir(Application.StartupPath & "\" & ModuloDaAttivare) <> "" Then
            Process.Start(Application.StartupPath & "\" & ModuloDaAttivare)
        Else
            MsgBox("Modulo non installato: " & ModuloDaAttivare)
        End If
    End Sub

    Sub MostraVersione()
        MsgBox(Application.ProductName & " - Versione " & Application.ProductVersion)
    End Sub

    Sub LancioPregeo()
        If Dir(DrivePregeoProg & "\pregeo\PREGEO.EXE") <> "" Then
            Process.Start(DrivePregeoProg & "\pregeo\PREGEO.EXE")
        Else
            MsgBox("Pregeo non trovato in " & DrivePregeoProg & "\pregeo\")
        End If
    End Sub

    Sub TornaAGeomappa()
        If Dir(Application.StartupPath & "\OK_GeoMappa.exe") <> "" Then Process.Start(Application.StartupPath & "\OK_GeoMappa.exe")
    End Sub
End Module
