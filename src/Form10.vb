Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing or unreadable setting makes CBool fail; the error is skipped and that control
        ' keeps its designer value. An error inside CaricaCFG also lands here, and its remaining
        ' lines are skipped.
        On Error Resume Next
        CheckBox1.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "1", ""))
        CheckBox2.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "2", ""))
        CheckBox3.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "3", ""))
        CheckBox4.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "4", ""))
        CheckBox5.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "5", ""))
        CheckBox6.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "6", ""))
        CheckBox7.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "7", ""))
        CheckBox8.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "8", ""))
        CheckBox9.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "9", ""))
        CheckBox10.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "10", ""))
        CheckBox11.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "11", ""))
        RadioButton1.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "12", ""))
        RadioButton2.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "13", ""))
        CheckBox12.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "14", ""))
        RadioButton3.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "15", ""))
        CheckBox13.Checked = CBool(GetSetting("OK_GeoMappa", Application.CompanyName, "16", ""))
        ' This runs after the registry values, so a saved job file overrides them.
        CaricaCFG()
    End Sub

    Public Sub CaricaCFG()
        If Dir(CartellaOK_Geo & "\TEMP\ldd.txt") <> "" Then
            Dim dsa As String = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\TEMP\LDD.TXT")
            ' The padding adds five empty fields after the data. Field 0 is the DXF path, and
            ' fields 1 to 16 follow the registry keys "1" to "16".
            Dim c As Object = Split(dsa & "|||||", "|")
            Comando = c(0)
            CheckBox1.Checked = c(1)
            CheckBox2.Checked = c(2)
            CheckBox3.Checked = c(3)
            CheckBox4.Checked = c(4)
            CheckBox5.Checked = c(5)
            CheckBox6.Checked = c(6)
            CheckBox7.Checked = c(7)
            CheckBox8.Checked = c(8)
            CheckBox9.Checked = c(9)
            CheckBox10.Checked = c(10)
            CheckBox11.Checked = c(11)
            RadioButton1.Checked = c(12)
            RadioButton2.Checked = c(13)
            CheckBox12.Checked = c(14)
            RadioButton3.Checked = c(15)
            CheckBox13.Checked = c(16)
            ' Only the text after the last dot is replaced, for example "C:\LAVORI\RILIEVO.DXF"
            ' becomes "C:\LAVORI\RILIEVO.ZIP".
            c = Split(Comando, ".")
            c(UBound(c)) = "ZIP"
            NomeLavoroGeolibretti = Join(c, ".")
            Me.Text = NomeLavoroGeolibretti
        End If
    End Sub

    Public Sub ApriDisegnoDXF()
        Dim tt As New OpenFileDialog
        tt.Filter = "DXF files (*.DXF)|*.DXF|All files (*.*)|*.*"
        tt.FilterIndex = 1
        tt.RestoreDirectory = False
        If tt.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The path is upper-cased, so the window title is upper case.
            Comando = UCase(tt.FileName)
            ' CopyFile does not overwrite, so the old working copy must be gone first.
            If Dir(CartellaOK_Geo & "\temp\DXF.DXF") <> "" Then Kill(CartellaOK_Geo & "\temp\DXF.DXF")
            If Dir(CartellaOK_Geo & "\temp\LDD.DXF") <> "" Then Kill(CartellaOK_Geo & "\temp\LDD.DXF")
            My.Computer.FileSystem.CopyFile(Comando, CartellaOK_Geo & "\temp\DXF.DXF")
            RicaricaDXF()
        End If
        ' This also runs when the dialog is cancelled, so the title is rebuilt from the previous
        ' Comando.
        Dim c As Object = Split(Comando, ".")
        c(UBound(c)) = "ZIP"
        NomeLavoroGeolibretti = Join(c, ".")
        Me.Text = NomeLavoroGeolibretti
    End Sub

End Class
