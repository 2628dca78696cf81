<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ApriDXFOriginaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriLibrettoDaDisegnoZIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiapriLibrettoDaDisegnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaLibrettoDaDisegnoZIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrettoDaDisegnoDXF2DATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostraCalcoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Punti = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nomi = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Quota = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LINEE = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Descrizioni = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Stazioni = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PuntiStazione = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HStazione = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.HPrisma = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LIBRETTO = New System.Windows.Forms.ListBox()
        Me.Schema = New System.Windows.Forms.ListBox()
        Me.PuntoFinito = New System.Windows.Forms.ListBox()
        Me.PuntiIper = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Stazioni1 = New System.Windows.Forms.ListBox()
        Me.RiordinoPunti = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        '
        'ApriDXFOriginaleToolStripMenuItem
        '
        Me.ApriDXFOriginaleToolStripMenuItem.Name = "ApriDXFOriginaleToolStripMenuItem"
        Me.ApriDXFOriginaleToolStripMenuItem.Text = "Apri DXF Originale"
        '
        'ApriLibrettoDaDisegnoZIPToolStripMenuItem
        '
        Me.ApriLibrettoDaDisegnoZIPToolStripMenuItem.Name = "ApriLibrettoDaDisegnoZIPToolStripMenuItem"
        Me.ApriLibrettoDaDisegnoZIPToolStripMenuItem.Text = "Apri Libretto da Disegno (ZIP)"
        '
        'RiapriLibrettoDaDisegnoToolStripMenuItem
        '
        Me.RiapriLibrettoDaDisegnoToolStripMenuItem.Name = "RiapriLibrettoDaDisegnoToolStripMenuItem"
        Me.RiapriLibrettoDaDisegnoToolStripMenuItem.Text = "Riapri Libretto da Disegno"
        '
        'SalvaLibrettoDaDisegnoZIPToolStripMenuItem
        '
        Me.SalvaLibrettoDaDisegnoZIPToolStripMenuItem.Name = "SalvaLibrettoDaDisegnoZIPToolStripMenuItem"
        Me.SalvaLibrettoDaDisegnoZIPToolStripMenuItem.Text = "Salva Libretto da Disegno (ZIP)"
        '
        'LibrettoDaDisegnoDXF2DATToolStripMenuItem
        '
        Me.LibrettoDaDisegnoDXF2DATToolStripMenuItem.Name = "LibrettoDaDisegnoDXF2DATToolStripMenuItem"
        Me.LibrettoDaDisegnoDXF2DATToolStripMenuItem.Text = "Libretto da Disegno (DXF2DAT)"
        '
        'MostraCalcoliToolStripMenuItem
        '
        Me.MostraCalcoliToolStripMenuItem.Name = "MostraCalcoliToolStripMenuItem"
        Me.MostraCalcoliToolStripMenuItem.Text = "Mostra Calcoli"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "File"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriDXFOriginaleToolStripMenuItem, Me.ApriLibrettoDaDisegnoZIPToolStripMenuItem, Me.RiapriLibrettoDaDisegnoToolStripMenuItem, Me.SalvaLibrettoDaDisegnoZIPToolStripMenuItem, Me.LibrettoDaDisegnoDXF2DATToolStripMenuItem, Me.MostraCalcoliToolStripMenuItem})
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4})
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Apri DXF"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Salva ZIP"
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Crea Libretto"
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 16)
        Me.Label1.Text = "Punti"
        '
        'Punti
        '
        Me.Punti.Location = New System.Drawing.Point(12, 74)
        Me.Punti.Name = "Punti"
        Me.Punti.Size = New System.Drawing.Size(140, 173)
        Me.Punti.FormattingEnabled = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(162, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 16)
        Me.Label2.Text = "Nomi"
        '
        'Nomi
        '
        Me.Nomi.Location = New System.Drawing.Point(162, 74)
        Me.Nomi.Name = "Nomi"
        Me.Nomi.Size = New System.Drawing.Size(140, 173)
        Me.Nomi.FormattingEnabled = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(312, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 16)
        Me.Label3.Text = "Quota"
        '
        'Quota
        '
        Me.Quota.Location = New System.Drawing.Point(312, 74)
        Me.Quota.Name = "Quota"
        Me.Quota.Size = New System.Drawing.Size(140, 173)
        Me.Quota.FormattingEnabled = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(462, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 16)
        Me.Label4.Text = "LINEE"
        '
        'LINEE
        '
        Me.LINEE.Location = New System.Drawing.Point(462, 74)
        Me.LINEE.Name = "LINEE"
        Me.LINEE.Size = New System.Drawing.Size(140, 173)
        Me.LINEE.FormattingEnabled = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(612, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 16)
        Me.Label5.Text = "Descrizioni"
        '
        'Descrizioni
        '
        Me.Descrizioni.Location = New System.Drawing.Point(612, 74)
        Me.Descrizioni.Name = "Descrizioni"
        Me.Descrizioni.Size = New System.Drawing.Size(140, 173)
        Me.Descrizioni.FormattingEnabled = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 16)
        Me.Label6.Text = "Stazioni"
        '
        'Stazioni
        '
        Me.Stazioni.Location = New System.Drawing.Point(12, 274)
        Me.Stazioni.Name = "Stazioni"
        Me.Stazioni.Size = New System.Drawing.Size(140, 173)
        Me.Stazioni.FormattingEnabled = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(162, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.Text = "PuntiStazione"
        '
        'PuntiStazione
        '
        Me.PuntiStazione.Location = New System.Drawing.Point(162, 274)
        Me.PuntiStazione.Name = "PuntiStazione"
        Me.PuntiStazione.Size = New System.Drawing.Size(140, 173)
        Me.PuntiStazione.FormattingEnabled = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(312, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 16)
        Me.Label8.Text = "HStazione"
        '
        'HStazione
        '
        Me.HStazione.Location = New System.Drawing.Point(312, 274)
        Me.HStazione.Name = "HStazione"
        Me.HStazione.Size = New System.Drawing.Size(140, 173)
        Me.HStazione.FormattingEnabled = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(462, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 16)
        Me.Label9.Text = "HPrisma"
        '
        'HPrisma
        '
        Me.HPrisma.Location = New System.Drawing.Point(462, 274)
        Me.HPrisma.Name = "HPrisma"
        Me.HPrisma.Size = New System.Drawing.Size(140, 173)
        Me.HPrisma.FormattingEnabled = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(612, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 16)
        Me.Label12.Text = "LIBRETTO"
        '
        'LIBRETTO
        '
        Me.LIBRETTO.Location = New System.Drawing.Point(612, 274)
        Me.LIBRETTO.Name = "LIBRETTO"
        Me.LIBRETTO.Size = New System.Drawing.Size(140, 173)
        Me.LIBRETTO.FormattingEnabled = True
        '
        'Schema
        '
        Me.Schema.Location = New System.Drawing.Point(12, 458)
        Me.Schema.Name = "Schema"
        Me.Schema.Size = New System.Drawing.Size(440, 134)
        Me.Schema.FormattingEnabled = True
        '
        'PuntoFinito
        '
        Me.PuntoFinito.Location = New System.Drawing.Point(462, 458)
        Me.PuntoFinito.Name = "PuntoFinito"
        Me.PuntoFinito.Size = New System.Drawing.Size(90, 64)
        Me.PuntoFinito.FormattingEnabled = True
        '
        'PuntiIper
        '
        Me.PuntiIper.Location = New System.Drawing.Point(558, 458)
        Me.PuntiIper.Name = "PuntiIper"
        Me.PuntiIper.Size = New System.Drawing.Size(90, 64)
        Me.PuntiIper.FormattingEnabled = True
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(654, 458)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(90, 64)
        Me.ListBox1.FormattingEnabled = True
        '
        'Stazioni1
        '
        Me.Stazioni1.Location = New System.Drawing.Point(462, 528)
        Me.Stazioni1.Name = "Stazioni1"
        Me.Stazioni1.Size = New System.Drawing.Size(90, 64)
        Me.Stazioni1.FormattingEnabled = True
        '
        'RiordinoPunti
        '
        Me.RiordinoPunti.Location = New System.Drawing.Point(558, 528)
        Me.RiordinoPunti.Name = "RiordinoPunti"
        Me.RiordinoPunti.Size = New System.Drawing.Size(90, 64)
        Me.RiordinoPunti.FormattingEnabled = True
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(654, 528)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(90, 64)
        Me.ListBox2.FormattingEnabled = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(770, 56)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(104, 26)
        Me.Button7.Text = "Apri DXF"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(880, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 26)
        Me.Button1.Text = "Ricarica DXF"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(770, 88)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 26)
        Me.Button2.Text = "Crea Libretto"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(880, 88)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 26)
        Me.Button4.Text = "Mostra Calcoli"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(770, 120)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(104, 26)
        Me.Button5.Text = "Salva ZIP"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(880, 120)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(104, 26)
        Me.Button6.Text = "Apri ZIP"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(770, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(214, 76)
        Me.GroupBox1.Text = "Altezze"
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.Text = "H Strumento"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(112, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(90, 20)
        Me.TextBox1.Text = "1.500"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.Text = "H Prisma"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(112, 45)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(90, 20)
        Me.TextBox2.Text = "1.500"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(770, 240)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox1.Text = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(880, 240)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox2.Text = "CheckBox2"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(770, 262)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox3.Text = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(880, 262)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox4.Text = "CheckBox4"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(770, 284)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox5.Text = "CheckBox5"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(880, 284)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox6.Text = "CheckBox6"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(770, 306)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox7.Text = "CheckBox7"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(880, 306)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox8.Text = "CheckBox8"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(770, 328)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox9.Text = "CheckBox9"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(880, 328)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox10.Text = "CheckBox10"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(770, 350)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox11.Text = "CheckBox11"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(880, 350)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox12.Text = "CheckBox12"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(770, 372)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(104, 20)
        Me.CheckBox13.Text = "CheckBox13"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(770, 396)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(214, 20)
        Me.RadioButton1.Text = "RadioButton1"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(770, 418)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(214, 20)
        Me.RadioButton2.Text = "RadioButton2"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(770, 440)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(214, 20)
        Me.RadioButton3.Text = "RadioButton3"
        '
        'Form10
        '
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Punti)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Nomi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Quota)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LINEE)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Descrizioni)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Stazioni)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PuntiStazione)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.HStazione)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.HPrisma)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LIBRETTO)
        Me.Controls.Add(Me.Schema)
        Me.Controls.Add(Me.PuntoFinito)
        Me.Controls.Add(Me.PuntiIper)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Stazioni1)
        Me.Controls.Add(Me.RiordinoPunti)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Libretto da Disegno (DXF2DAT)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Punti As System.Windows.Forms.ListBox
    Friend WithEvents Nomi As System.Windows.Forms.ListBox
    Friend WithEvents Descrizioni As System.Windows.Forms.ListBox
    Friend WithEvents HPrisma As System.Windows.Forms.ListBox
    Friend WithEvents LINEE As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PuntoFinito As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Schema As System.Windows.Forms.ListBox
    Friend WithEvents Stazioni As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LIBRETTO As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PuntiIper As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents HStazione As System.Windows.Forms.ListBox
    Friend WithEvents Quota As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Stazioni1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents RiordinoPunti As System.Windows.Forms.ListBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents LibrettoDaDisegnoDXF2DATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriLibrettoDaDisegnoZIPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RiapriLibrettoDaDisegnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaLibrettoDaDisegnoZIPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MostraCalcoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriDXFOriginaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents PuntiStazione As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
End Class
