Partial Class Form3
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ModificaDirettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaPregeoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaDaEstrattoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.AssociaTitolariToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.LibrettoDaPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaDATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaTXTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaClipBoardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaPregeoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaConNomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RinumeraStazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportaRighe8DaTAFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.RiordinaPuntiStazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Riga09ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.InserisciSeparatoreDiBloccoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrettoDATDaDXFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BilateraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PuntiInArcoCerchioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TracciamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChiudiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchiviaParticelleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchiviaPropostaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioDaEstrattiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApriArchivioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UniformaNomePFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TAFMISURATEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonografieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MisurateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OmniaGeoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutotipologieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LancioPregeoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungimiAlDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IstantaneaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.RightToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ListBox2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ListBox1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TextBox1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(996, 630)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        Me.ToolStripContainer1.RightToolStripPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1155, 654)
        Me.ToolStripContainer1.TabIndex = 2
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 19
        Me.ListBox2.Location = New System.Drawing.Point(0, 531)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(996, 99)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(625, 90)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 35)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(403, 210)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(343, 160)
        Me.ListBox1.TabIndex = 1
        Me.ListBox1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(0, 29)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(996, 528)
        Me.TextBox1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton17, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripButton20, Me.ToolStripSeparator14, Me.ToolStripButton10, Me.ToolStripSeparator13, Me.ToolStripButton16, Me.ToolStripSeparator5, Me.ToolStripButton28, Me.ToolStripButton11, Me.ToolStripSeparator6, Me.ToolStripButton12, Me.ToolStripSeparator7, Me.ToolStripButton13, Me.ToolStripSeparator8, Me.ToolStripButton14, Me.ToolStripSeparator12, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripDropDownButton1, Me.ToolStripSeparator20, Me.ToolStripButton25, Me.ToolStripSeparator21, Me.ToolStripButton21, Me.ToolStripButton22, Me.ToolStripButton23, Me.ToolStripButton29, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(159, 607)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton17.Text = "Libretto da File PDF"
        Me.ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton18.Text = "Libretto da File DAT"
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton19.Text = "Libretto da File TXT"
        Me.ToolStripButton19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton20.Text = "Incolla da Clipboard"
        Me.ToolStripButton20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.BackColor = System.Drawing.Color.Lime
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton10.Text = "Salva - Elabora > Pregeo"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton16.Text = "Salva Con Nome"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.Image = CType(resources.GetObject("ToolStripButton28.Image"), System.Drawing.Image)
        Me.ToolStripButton28.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton28.Text = "Mostra Schema"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton11.Text = "Rinumera Stazione-Punti"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton12.Text = "Riordina-Rinumera Punti"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton13.Text = "Edit Riga Zero/Nove"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton14.Text = "Importa Righe 8 da TAF"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton15.Text = "Modifica Diretta"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaDirettaToolStripMenuItem, Me.DaPregeoToolStripMenuItem1, Me.ImportaDaEstrattoToolStripMenuItem, Me.ToolStripSeparator22, Me.AssociaTitolariToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripDropDownButton1.Text = "Gestione Titolari"
        '
        'ModificaDirettaToolStripMenuItem
        '
        Me.ModificaDirettaToolStripMenuItem.Image = CType(resources.GetObject("ModificaDirettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaDirettaToolStripMenuItem.Name = "ModificaDirettaToolStripMenuItem"
        Me.ModificaDirettaToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ModificaDirettaToolStripMenuItem.Text = "Modifica Diretta"
        Me.ModificaDirettaToolStripMenuItem.ToolTipText = "Modifica Diretta"
        '
        'DaPregeoToolStripMenuItem1
        '
        Me.DaPregeoToolStripMenuItem1.Image = CType(resources.GetObject("DaPregeoToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DaPregeoToolStripMenuItem1.Name = "DaPregeoToolStripMenuItem1"
        Me.DaPregeoToolStripMenuItem1.Size = New System.Drawing.Size(206, 22)
        Me.DaPregeoToolStripMenuItem1.Text = "Importa Da Pregeo"
        Me.DaPregeoToolStripMenuItem1.ToolTipText = "Importa Associati al Libretto in Pregeo "
        '
        'ImportaDaEstrattoToolStripMenuItem
        '
        Me.ImportaDaEstrattoToolStripMenuItem.Image = CType(resources.GetObject("ImportaDaEstrattoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportaDaEstrattoToolStripMenuItem.Name = "ImportaDaEstrattoToolStripMenuItem"
        Me.ImportaDaEstrattoToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ImportaDaEstrattoToolStripMenuItem.Text = "Importa Da Estratto"
        Me.ImportaDaEstrattoToolStripMenuItem.ToolTipText = "Importa Titolari presenti nell'Estratto Associato"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(203, 6)
        '
        'AssociaTitolariToolStripMenuItem
        '
        Me.AssociaTitolariToolStripMenuItem.Image = CType(resources.GetObject("AssociaTitolariToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AssociaTitolariToolStripMenuItem.Name = "AssociaTitolariToolStripMenuItem"
        Me.AssociaTitolariToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.AssociaTitolariToolStripMenuItem.Text = "Associa Titolari in Pregeo"
        Me.AssociaTitolariToolStripMenuItem.ToolTipText = "Associa Titolari al Libretto in Pregeo"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.Image = CType(resources.GetObject("ToolStripButton25.Image"), System.Drawing.Image)
        Me.ToolStripButton25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton25.Text = "Relazione Tecnica"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(157, 6)
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton21.Text = "Verifiche su Libretto"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(157, 19)
        Me.ToolStripButton22.Text = "Inserisci 6|---|"
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(157, 19)
        Me.ToolStripButton23.Text = "Elimina 6|---|"
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.Image = CType(resources.GetObject("ToolStripButton29.Image"), System.Drawing.Image)
        Me.ToolStripButton29.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton29.Text = "Guida"
        Me.ToolStripButton29.ToolTipText = "Guida"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(157, 20)
        Me.ToolStripButton1.Text = "Info Versione"
        Me.ToolStripButton1.ToolTipText = "Info Versione"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(157, 36)
        Me.ToolStripButton2.Text = "Lancio Pregeo"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(157, 40)
        Me.ToolStripButton3.Text = "OK_GeoMappa"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem6, Me.UniformaNomePFToolStripMenuItem, Me.UtilitàToolStripMenuItem, Me.IstantaneaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1155, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripSeparator19, Me.LibrettoDaPDFToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem3, Me.SalvaConNomeToolStripMenuItem, Me.ToolStripSeparator3, Me.ModificaToolStripMenuItem, Me.LibrettoDATDaDXFToolStripMenuItem, Me.ToolStripSeparator16, Me.ToolStripMenuItem4, Me.ToolStripSeparator18, Me.ChiudiToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = CType(resources.GetObject("FileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem5.Text = "Nuovo"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(233, 6)
        '
        'LibrettoDaPDFToolStripMenuItem
        '
        Me.LibrettoDaPDFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaPDFToolStripMenuItem, Me.DaDATToolStripMenuItem, Me.DaTXTToolStripMenuItem, Me.DaClipBoardToolStripMenuItem, Me.DaPregeoToolStripMenuItem})
        Me.LibrettoDaPDFToolStripMenuItem.Image = CType(resources.GetObject("LibrettoDaPDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LibrettoDaPDFToolStripMenuItem.Name = "LibrettoDaPDFToolStripMenuItem"
        Me.LibrettoDaPDFToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.LibrettoDaPDFToolStripMenuItem.Text = "Libretto da PDF/DAT/TXT"
        '
        'DaPDFToolStripMenuItem
        '
        Me.DaPDFToolStripMenuItem.Image = CType(resources.GetObject("DaPDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaPDFToolStripMenuItem.Name = "DaPDFToolStripMenuItem"
        Me.DaPDFToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DaPDFToolStripMenuItem.Text = "Da PDF"
        Me.DaPDFToolStripMenuItem.ToolTipText = "Da Libretti PDF Rilasciati dall'Agenzia o Modulistica.PDF"
        '
        'DaDATToolStripMenuItem
        '
        Me.DaDATToolStripMenuItem.Image = CType(resources.GetObject("DaDATToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaDATToolStripMenuItem.Name = "DaDATToolStripMenuItem"
        Me.DaDATToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DaDATToolStripMenuItem.Text = "Da DAT"
        Me.DaDATToolStripMenuItem.ToolTipText = "Da libretto DAT esportato da Pregeo"
        '
        'DaTXTToolStripMenuItem
        '
        Me.DaTXTToolStripMenuItem.Image = CType(resources.GetObject("DaTXTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaTXTToolStripMenuItem.Name = "DaTXTToolStripMenuItem"
        Me.DaTXTToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DaTXTToolStripMenuItem.Text = "Da TXT"
        Me.DaTXTToolStripMenuItem.ToolTipText = "Da file di testo contenente Libretto delle Misure"
        '
        'DaClipBoardToolStripMenuItem
        '
        Me.DaClipBoardToolStripMenuItem.Image = CType(resources.GetObject("DaClipBoardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaClipBoardToolStripMenuItem.Name = "DaClipBoardToolStripMenuItem"
        Me.DaClipBoardToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DaClipBoardToolStripMenuItem.Text = "Da ClipBoard"
        Me.DaClipBoardToolStripMenuItem.ToolTipText = "Da Libretto copiato nella Memoria di Windows"
        '
        'DaPregeoToolStripMenuItem
        '
        Me.DaPregeoToolStripMenuItem.Image = CType(resources.GetObject("DaPregeoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaPregeoToolStripMenuItem.Name = "DaPregeoToolStripMenuItem"
        Me.DaPregeoToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DaPregeoToolStripMenuItem.Text = "Da Pregeo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(233, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem3.Text = "Modifica Diretta"
        '
        'SalvaConNomeToolStripMenuItem
        '
        Me.SalvaConNomeToolStripMenuItem.Image = CType(resources.GetObject("SalvaConNomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalvaConNomeToolStripMenuItem.Name = "SalvaConNomeToolStripMenuItem"
        Me.SalvaConNomeToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.SalvaConNomeToolStripMenuItem.Text = "Salva con Nome"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(233, 6)
        '
        'ModificaToolStripMenuItem
        '
        Me.ModificaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RinumeraStazioneToolStripMenuItem, Me.ToolStripSeparator9, Me.ImportaRighe8DaTAFToolStripMenuItem, Me.ToolStripSeparator10, Me.RiordinaPuntiStazioneToolStripMenuItem, Me.ToolStripSeparator11, Me.Riga09ToolStripMenuItem, Me.ToolStripSeparator17, Me.InserisciSeparatoreDiBloccoToolStripMenuItem, Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem})
        Me.ModificaToolStripMenuItem.Image = CType(resources.GetObject("ModificaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        Me.ModificaToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ModificaToolStripMenuItem.Text = "Modifica"
        '
        'RinumeraStazioneToolStripMenuItem
        '
        Me.RinumeraStazioneToolStripMenuItem.Image = CType(resources.GetObject("RinumeraStazioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RinumeraStazioneToolStripMenuItem.Name = "RinumeraStazioneToolStripMenuItem"
        Me.RinumeraStazioneToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.RinumeraStazioneToolStripMenuItem.Text = "Rinumera Stazione-Punti"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(254, 6)
        '
        'ImportaRighe8DaTAFToolStripMenuItem
        '
        Me.ImportaRighe8DaTAFToolStripMenuItem.Image = CType(resources.GetObject("ImportaRighe8DaTAFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportaRighe8DaTAFToolStripMenuItem.Name = "ImportaRighe8DaTAFToolStripMenuItem"
        Me.ImportaRighe8DaTAFToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ImportaRighe8DaTAFToolStripMenuItem.Text = "Importa Righe 8 da TAF"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(254, 6)
        '
        'RiordinaPuntiStazioneToolStripMenuItem
        '
        Me.RiordinaPuntiStazioneToolStripMenuItem.Image = CType(resources.GetObject("RiordinaPuntiStazioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RiordinaPuntiStazioneToolStripMenuItem.Name = "RiordinaPuntiStazioneToolStripMenuItem"
        Me.RiordinaPuntiStazioneToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.RiordinaPuntiStazioneToolStripMenuItem.Text = "Riordina-Rinumera Punti Stazione"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(254, 6)
        '
        'Riga09ToolStripMenuItem
        '
        Me.Riga09ToolStripMenuItem.Image = CType(resources.GetObject("Riga09ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Riga09ToolStripMenuItem.Name = "Riga09ToolStripMenuItem"
        Me.Riga09ToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.Riga09ToolStripMenuItem.Text = "Edit Riga 0/9"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(254, 6)
        '
        'InserisciSeparatoreDiBloccoToolStripMenuItem
        '
        Me.InserisciSeparatoreDiBloccoToolStripMenuItem.Name = "InserisciSeparatoreDiBloccoToolStripMenuItem"
        Me.InserisciSeparatoreDiBloccoToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.InserisciSeparatoreDiBloccoToolStripMenuItem.Text = "Inserisci Separatore di Blocco 6|---|"
        Me.InserisciSeparatoreDiBloccoToolStripMenuItem.ToolTipText = "Inserisci Separatore di Blocco 6|---|"
        '
        'EliminaSeparatoreDiBlocco6ToolStripMenuItem
        '
        Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem.Name = "EliminaSeparatoreDiBlocco6ToolStripMenuItem"
        Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem.Text = "Elimina Separatore di Blocco 6|---|"
        Me.EliminaSeparatoreDiBlocco6ToolStripMenuItem.ToolTipText = "Elimina Separatore di Blocco 6|---|"
        '
        'LibrettoDATDaDXFToolStripMenuItem
        '
        Me.LibrettoDATDaDXFToolStripMenuItem.Image = CType(resources.GetObject("LibrettoDATDaDXFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LibrettoDATDaDXFToolStripMenuItem.Name = "LibrettoDATDaDXFToolStripMenuItem"
        Me.LibrettoDATDaDXFToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.LibrettoDATDaDXFToolStripMenuItem.Text = "Libretto da Disegno (DXF2DAT)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(233, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BilateraToolStripMenuItem, Me.PuntiInArcoCerchioToolStripMenuItem, Me.TracciamentoToolStripMenuItem})
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem4.Text = "Calcoli"
        '
        'BilateraToolStripMenuItem
        '
        Me.BilateraToolStripMenuItem.Image = CType(resources.GetObject("BilateraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BilateraToolStripMenuItem.Name = "BilateraToolStripMenuItem"
        Me.BilateraToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BilateraToolStripMenuItem.Text = "Bilatera"
        '
        'PuntiInArcoCerchioToolStripMenuItem
        '
        Me.PuntiInArcoCerchioToolStripMenuItem.Image = CType(resources.GetObject("PuntiInArcoCerchioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PuntiInArcoCerchioToolStripMenuItem.Name = "PuntiInArcoCerchioToolStripMenuItem"
        Me.PuntiInArcoCerchioToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PuntiInArcoCerchioToolStripMenuItem.Text = "Punti in Arco/Cerchio"
        '
        'TracciamentoToolStripMenuItem
        '
        Me.TracciamentoToolStripMenuItem.Name = "TracciamentoToolStripMenuItem"
        Me.TracciamentoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.TracciamentoToolStripMenuItem.Text = "Tracciamento"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(233, 6)
        '
        'ChiudiToolStripMenuItem
        '
        Me.ChiudiToolStripMenuItem.Image = CType(resources.GetObject("ChiudiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChiudiToolStripMenuItem.Name = "ChiudiToolStripMenuItem"
        Me.ChiudiToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ChiudiToolStripMenuItem.Text = "OK_GeoMappa"
        Me.ChiudiToolStripMenuItem.ToolTipText = "Torna a OK_GeoMappa"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ArchiviaParticelleToolStripMenuItem1, Me.ArchiviaPropostaToolStripMenuItem1, Me.ArchivioDaEstrattiToolStripMenuItem, Me.ToolStripSeparator1, Me.ApriArchivioToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem6.Text = "Archivi"
        Me.ToolStripMenuItem6.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "Archivia Ditte"
        '
        'ArchiviaParticelleToolStripMenuItem1
        '
        Me.ArchiviaParticelleToolStripMenuItem1.Name = "ArchiviaParticelleToolStripMenuItem1"
        Me.ArchiviaParticelleToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ArchiviaParticelleToolStripMenuItem1.Text = "Archivia Particelle"
        '
        'ArchiviaPropostaToolStripMenuItem1
        '
        Me.ArchiviaPropostaToolStripMenuItem1.Name = "ArchiviaPropostaToolStripMenuItem1"
        Me.ArchiviaPropostaToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ArchiviaPropostaToolStripMenuItem1.Text = "Archivia Proposta"
        Me.ArchiviaPropostaToolStripMenuItem1.Visible = False
        '
        'ArchivioDaEstrattiToolStripMenuItem
        '
        Me.ArchivioDaEstrattiToolStripMenuItem.Name = "ArchivioDaEstrattiToolStripMenuItem"
        Me.ArchivioDaEstrattiToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ArchivioDaEstrattiToolStripMenuItem.Text = "Archivio da Estratti"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'ApriArchivioToolStripMenuItem
        '
        Me.ApriArchivioToolStripMenuItem.Name = "ApriArchivioToolStripMenuItem"
        Me.ApriArchivioToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ApriArchivioToolStripMenuItem.Text = "Apri Archivio"
        '
        'UniformaNomePFToolStripMenuItem
        '
        Me.UniformaNomePFToolStripMenuItem.Name = "UniformaNomePFToolStripMenuItem"
        Me.UniformaNomePFToolStripMenuItem.Size = New System.Drawing.Size(121, 20)
        Me.UniformaNomePFToolStripMenuItem.Text = "Uniforma Nome PF"
        '
        'UtilitàToolStripMenuItem
        '
        Me.UtilitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TAFMISURATEToolStripMenuItem, Me.MonografieToolStripMenuItem, Me.MisurateToolStripMenuItem, Me.OmniaGeoToolStripMenuItem, Me.AutotipologieToolStripMenuItem, Me.LancioPregeoToolStripMenuItem, Me.AggiungimiAlDeskToolStripMenuItem})
        Me.UtilitàToolStripMenuItem.Name = "UtilitàToolStripMenuItem"
        Me.UtilitàToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.UtilitàToolStripMenuItem.Text = "Utilità"
        '
        'TAFMISURATEToolStripMenuItem
        '
        Me.TAFMISURATEToolStripMenuItem.Name = "TAFMISURATEToolStripMenuItem"
        Me.TAFMISURATEToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TAFMISURATEToolStripMenuItem.Text = "TAF-MISURATE"
        '
        'MonografieToolStripMenuItem
        '
        Me.MonografieToolStripMenuItem.Name = "MonografieToolStripMenuItem"
        Me.MonografieToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.MonografieToolStripMenuItem.Text = "Monografie"
        '
        'MisurateToolStripMenuItem
        '
        Me.MisurateToolStripMenuItem.Name = "MisurateToolStripMenuItem"
        Me.MisurateToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.MisurateToolStripMenuItem.Text = "Misurate"
        '
        'OmniaGeoToolStripMenuItem
        '
        Me.OmniaGeoToolStripMenuItem.Name = "OmniaGeoToolStripMenuItem"
        Me.OmniaGeoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.OmniaGeoToolStripMenuItem.Text = "OmniaGeo"
        '
        'AutotipologieToolStripMenuItem
        '
        Me.AutotipologieToolStripMenuItem.Name = "AutotipologieToolStripMenuItem"
        Me.AutotipologieToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AutotipologieToolStripMenuItem.Text = "Autotipologie"
        '
        'LancioPregeoToolStripMenuItem
        '
        Me.LancioPregeoToolStripMenuItem.Name = "LancioPregeoToolStripMenuItem"
        Me.LancioPregeoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.LancioPregeoToolStripMenuItem.Text = "Lancio Pregeo"
        '
        'AggiungimiAlDeskToolStripMenuItem
        '
        Me.AggiungimiAlDeskToolStripMenuItem.Name = "AggiungimiAlDeskToolStripMenuItem"
        Me.AggiungimiAlDeskToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AggiungimiAlDeskToolStripMenuItem.Text = "Aggiungimi al Desk"
        '
        'IstantaneaToolStripMenuItem
        '
        Me.IstantaneaToolStripMenuItem.Image = CType(resources.GetObject("IstantaneaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IstantaneaToolStripMenuItem.Name = "IstantaneaToolStripMenuItem"
        Me.IstantaneaToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 654)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IxmeTra"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.RightToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.RightToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
