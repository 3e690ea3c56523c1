Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonNeu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.Berechnen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDrucken = New System.Windows.Forms.ToolStripSplitButton()
        Me.DruckenErgebnistableauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenEingabedatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripExcel = New System.Windows.Forms.ToolStripSplitButton()
        Me.ExcelErgebnistableauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelEingabedatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDF_Export = New System.Windows.Forms.ToolStripSplitButton()
        Me.PdfErgebnistableauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PdfEingabedatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RückgängigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FragezeichenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpressumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NutzungsbestimmungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatePrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sst = New System.Windows.Forms.StatusStrip()
        Me.TTs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.fgT = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.EG = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.C1XLBook1 = New C1.C1Excel.C1XLBook()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.combo6 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Combo10 = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Combo9 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.USt_Proz = New C1.Win.C1Input.C1TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.km_Preis = New C1.Win.C1Input.C1TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Geskost = New C1.Win.C1Input.C1TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Afa = New C1.Win.C1Input.C1TextBox()
        Me.Kosten_oVSt = New C1.Win.C1Input.C1TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.combo3 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Kosten_mVSt = New C1.Win.C1Input.C1TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.USt_pauschal = New C1.Win.C1Input.C1TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.combo2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Entfernung = New C1.Win.C1Input.C1TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.N_Tage = New C1.Win.C1Input.C1TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.combo1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BLP = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Vorst_AK = New C1.Win.C1Input.C1TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ND = New C1.Win.C1Input.C1TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AK = New C1.Win.C1Input.C1TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.AK_Datum = New C1.Win.C1Input.C1DateEdit()
        Me.Groupbox3 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Proz4 = New C1.Win.C1Input.C1TextBox()
        Me.Proz3 = New C1.Win.C1Input.C1TextBox()
        Me.Proz2 = New C1.Win.C1Input.C1TextBox()
        Me.Proz1 = New C1.Win.C1Input.C1TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.km_Summe = New C1.Win.C1Input.C1TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.km_Wohnung = New C1.Win.C1Input.C1TextBox()
        Me.km_Privat = New C1.Win.C1Input.C1TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.km_Betrieb = New C1.Win.C1Input.C1TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.fgVW = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Combo11 = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.combo8 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Combo7 = New System.Windows.Forms.ComboBox()
        Me.EP = New C1.Win.C1Input.C1TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label_EP = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.combo5 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Umsatzsteuersatz = New C1.Win.C1Input.C1TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ErgBox = New System.Windows.Forms.GroupBox()
        Me.fgG = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgR = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.combo4 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.sst.SuspendLayout()
        CType(Me.fgT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.USt_Proz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.km_Preis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Geskost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Afa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kosten_oVSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kosten_mVSt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.USt_pauschal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Entfernung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Tage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BLP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Vorst_AK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ND, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AK_Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Groupbox3.SuspendLayout()
        CType(Me.Proz4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Proz3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Proz2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Proz1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.km_Summe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.km_Wohnung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.km_Privat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.km_Betrieb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.fgVW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Umsatzsteuersatz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ErgBox.SuspendLayout()
        CType(Me.fgG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNeu, Me.ToolStripButtonSpeichern, Me.Berechnen, Me.ToolStripDrucken, Me.ToolStripExcel, Me.PDF_Export})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 27)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 103
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonNeu
        '
        Me.ToolStripButtonNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripButtonNeu.Image = CType(resources.GetObject("ToolStripButtonNeu.Image"), System.Drawing.Image)
        Me.ToolStripButtonNeu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonNeu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNeu.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripButtonNeu.Name = "ToolStripButtonNeu"
        Me.ToolStripButtonNeu.Size = New System.Drawing.Size(53, 24)
        Me.ToolStripButtonNeu.Text = "Neu"
        '
        'ToolStripButtonSpeichern
        '
        Me.ToolStripButtonSpeichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripButtonSpeichern.Image = CType(resources.GetObject("ToolStripButtonSpeichern.Image"), System.Drawing.Image)
        Me.ToolStripButtonSpeichern.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSpeichern.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripButtonSpeichern.Name = "ToolStripButtonSpeichern"
        Me.ToolStripButtonSpeichern.Size = New System.Drawing.Size(83, 24)
        Me.ToolStripButtonSpeichern.Text = "Speichern"
        '
        'Berechnen
        '
        Me.Berechnen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Berechnen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Berechnen.Image = CType(resources.GetObject("Berechnen.Image"), System.Drawing.Image)
        Me.Berechnen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Berechnen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Berechnen.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.Berechnen.Name = "Berechnen"
        Me.Berechnen.Size = New System.Drawing.Size(87, 24)
        Me.Berechnen.Text = "Berechnen"
        '
        'ToolStripDrucken
        '
        Me.ToolStripDrucken.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripDrucken.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripDrucken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckenErgebnistableauToolStripMenuItem, Me.DruckenEingabedatenToolStripMenuItem})
        Me.ToolStripDrucken.Image = CType(resources.GetObject("ToolStripDrucken.Image"), System.Drawing.Image)
        Me.ToolStripDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDrucken.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripDrucken.Name = "ToolStripDrucken"
        Me.ToolStripDrucken.Size = New System.Drawing.Size(87, 24)
        Me.ToolStripDrucken.Text = "Drucken"
        '
        'DruckenErgebnistableauToolStripMenuItem
        '
        Me.DruckenErgebnistableauToolStripMenuItem.Name = "DruckenErgebnistableauToolStripMenuItem"
        Me.DruckenErgebnistableauToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.DruckenErgebnistableauToolStripMenuItem.Text = "Ergebnistableau"
        '
        'DruckenEingabedatenToolStripMenuItem
        '
        Me.DruckenEingabedatenToolStripMenuItem.Name = "DruckenEingabedatenToolStripMenuItem"
        Me.DruckenEingabedatenToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.DruckenEingabedatenToolStripMenuItem.Text = "Eingabedaten"
        '
        'ToolStripExcel
        '
        Me.ToolStripExcel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelErgebnistableauToolStripMenuItem, Me.ExcelEingabedatenToolStripMenuItem})
        Me.ToolStripExcel.Image = CType(resources.GetObject("ToolStripExcel.Image"), System.Drawing.Image)
        Me.ToolStripExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExcel.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripExcel.Name = "ToolStripExcel"
        Me.ToolStripExcel.Size = New System.Drawing.Size(103, 24)
        Me.ToolStripExcel.Text = "Excel-Export"
        '
        'ExcelErgebnistableauToolStripMenuItem
        '
        Me.ExcelErgebnistableauToolStripMenuItem.Name = "ExcelErgebnistableauToolStripMenuItem"
        Me.ExcelErgebnistableauToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExcelErgebnistableauToolStripMenuItem.Text = "Ergebnistableau"
        '
        'ExcelEingabedatenToolStripMenuItem
        '
        Me.ExcelEingabedatenToolStripMenuItem.Name = "ExcelEingabedatenToolStripMenuItem"
        Me.ExcelEingabedatenToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExcelEingabedatenToolStripMenuItem.Text = "Eingabedaten"
        '
        'PDF_Export
        '
        Me.PDF_Export.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PDF_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PdfErgebnistableauToolStripMenuItem, Me.PdfEingabedatenToolStripMenuItem})
        Me.PDF_Export.Image = CType(resources.GetObject("PDF_Export.Image"), System.Drawing.Image)
        Me.PDF_Export.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PDF_Export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PDF_Export.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.PDF_Export.Name = "PDF_Export"
        Me.PDF_Export.Size = New System.Drawing.Size(99, 24)
        Me.PDF_Export.Text = "Pdf-Export"
        '
        'PdfErgebnistableauToolStripMenuItem
        '
        Me.PdfErgebnistableauToolStripMenuItem.Name = "PdfErgebnistableauToolStripMenuItem"
        Me.PdfErgebnistableauToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.PdfErgebnistableauToolStripMenuItem.Text = "Ergebnistableau"
        '
        'PdfEingabedatenToolStripMenuItem
        '
        Me.PdfEingabedatenToolStripMenuItem.Name = "PdfEingabedatenToolStripMenuItem"
        Me.PdfEingabedatenToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.PdfEingabedatenToolStripMenuItem.Text = "Eingabedaten"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.FragezeichenToolStripMenuItem, Me.UpdateToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1020, 24)
        Me.MenuStrip1.TabIndex = 102
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÖffnenToolStripMenuItem, Me.ToolStripSeparator1, Me.SpeichernToolStripMenuItem, Me.SpeichernUnterToolStripMenuItem, Me.ToolStripSeparator2, Me.DruckenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(228, 6)
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        '
        'SpeichernUnterToolStripMenuItem
        '
        Me.SpeichernUnterToolStripMenuItem.Name = "SpeichernUnterToolStripMenuItem"
        Me.SpeichernUnterToolStripMenuItem.ShortcutKeyDisplayString = "Strg+S+Shift"
        Me.SpeichernUnterToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SpeichernUnterToolStripMenuItem.Text = "Speichern unter"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(228, 6)
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RückgängigToolStripMenuItem, Me.ToolStripSeparator3, Me.AusschneidenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.EinfügenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'RückgängigToolStripMenuItem
        '
        Me.RückgängigToolStripMenuItem.Name = "RückgängigToolStripMenuItem"
        Me.RückgängigToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.RückgängigToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RückgängigToolStripMenuItem.Text = "Rückgängig"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'AusschneidenToolStripMenuItem
        '
        Me.AusschneidenToolStripMenuItem.Name = "AusschneidenToolStripMenuItem"
        Me.AusschneidenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.AusschneidenToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AusschneidenToolStripMenuItem.Text = "Ausschneiden"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'EinfügenToolStripMenuItem
        '
        Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
        Me.EinfügenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.EinfügenToolStripMenuItem.Text = "Einfügen"
        '
        'FragezeichenToolStripMenuItem
        '
        Me.FragezeichenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.ImpressumToolStripMenuItem, Me.NutzungsbestimmungenToolStripMenuItem})
        Me.FragezeichenToolStripMenuItem.Name = "FragezeichenToolStripMenuItem"
        Me.FragezeichenToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.FragezeichenToolStripMenuItem.Text = "?"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeyDisplayString = "F1"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'ImpressumToolStripMenuItem
        '
        Me.ImpressumToolStripMenuItem.Name = "ImpressumToolStripMenuItem"
        Me.ImpressumToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ImpressumToolStripMenuItem.Text = "Impressum"
        '
        'NutzungsbestimmungenToolStripMenuItem
        '
        Me.NutzungsbestimmungenToolStripMenuItem.Name = "NutzungsbestimmungenToolStripMenuItem"
        Me.NutzungsbestimmungenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.NutzungsbestimmungenToolStripMenuItem.Text = "Nutzungsbedingungen"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatePrüfenToolStripMenuItem})
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.UpdateToolStripMenuItem.Text = "Update-Prüfung"
        '
        'UpdatePrüfenToolStripMenuItem
        '
        Me.UpdatePrüfenToolStripMenuItem.Name = "UpdatePrüfenToolStripMenuItem"
        Me.UpdatePrüfenToolStripMenuItem.Size = New System.Drawing.Size(677, 22)
        Me.UpdatePrüfenToolStripMenuItem.Text = "Dieses Programm wird regelmäßig überarbeitet. Prüfen Sie hier durch anklicken, ob" & _
            " Sie die aktuelle Version nutzen."
        '
        'sst
        '
        Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
        Me.sst.Location = New System.Drawing.Point(0, 602)
        Me.sst.Name = "sst"
        Me.sst.Size = New System.Drawing.Size(1020, 22)
        Me.sst.TabIndex = 104
        Me.sst.Text = "StatusStrip1"
        '
        'TTs
        '
        Me.TTs.Name = "TTs"
        Me.TTs.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'fgT
        '
        Me.fgT.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.fgT.Location = New System.Drawing.Point(10000, 10000)
        Me.fgT.Name = "fgT"
        Me.fgT.Rows.DefaultSize = 17
        Me.fgT.Size = New System.Drawing.Size(769, 204)
        Me.fgT.TabIndex = 112
        '
        'EG
        '
        Me.EG.ColumnInfo = "3,1,0,0,0,85,Columns:"
        Me.EG.Location = New System.Drawing.Point(10000, 10000)
        Me.EG.Name = "EG"
        Me.EG.Rows.DefaultSize = 17
        Me.EG.Size = New System.Drawing.Size(65, 48)
        Me.EG.TabIndex = 113
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(910, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 20)
        Me.PictureBox1.TabIndex = 118
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 87)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(449, 512)
        Me.TabControl1.TabIndex = 119
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.combo6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(441, 486)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Berechnungsdaten"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(12, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(81, 13)
        Me.Label45.TabIndex = 124
        Me.Label45.Text = "Wirtschaftsjahr" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'combo6
        '
        Me.combo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo6.FormattingEnabled = True
        Me.combo6.Items.AddRange(New Object() {"2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020"})
        Me.combo6.Location = New System.Drawing.Point(257, 6)
        Me.combo6.Name = "combo6"
        Me.combo6.Size = New System.Drawing.Size(86, 21)
        Me.combo6.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Combo10)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Combo9)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.USt_Proz)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.km_Preis)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Geskost)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Afa)
        Me.GroupBox2.Controls.Add(Me.Kosten_oVSt)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.combo3)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Kosten_mVSt)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(430, 255)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Angaben Buchhaltung / Jahresabschluss"
        '
        'Combo10
        '
        Me.Combo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo10.FormattingEnabled = True
        Me.Combo10.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.Combo10.Location = New System.Drawing.Point(372, 45)
        Me.Combo10.Name = "Combo10"
        Me.Combo10.Size = New System.Drawing.Size(52, 21)
        Me.Combo10.TabIndex = 11
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(312, 48)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 13)
        Me.Label51.TabIndex = 103
        Me.Label51.Text = "bis Monat"
        '
        'Combo9
        '
        Me.Combo9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo9.FormattingEnabled = True
        Me.Combo9.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.Combo9.Location = New System.Drawing.Point(251, 45)
        Me.Combo9.Name = "Combo9"
        Me.Combo9.Size = New System.Drawing.Size(52, 21)
        Me.Combo9.TabIndex = 10
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(6, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(185, 13)
        Me.Label52.TabIndex = 101
        Me.Label52.Text = "Kosten für einen Zeitraum von Monat"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(9, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "Leasingfahrzeug"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(248, 149)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(79, 13)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "========="
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(323, 222)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(106, 13)
        Me.Label34.TabIndex = 92
        Me.Label34.Text = "%  (Standard: 50%)"
        '
        'USt_Proz
        '
        Me.USt_Proz.DataType = GetType(Double)
        Me.USt_Proz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.USt_Proz.EmptyAsNull = True
        Me.USt_Proz.ErrorInfo.ShowErrorMessage = False
        Me.USt_Proz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USt_Proz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.USt_Proz.Location = New System.Drawing.Point(251, 219)
        Me.USt_Proz.MaxLength = 100
        Me.USt_Proz.Name = "USt_Proz"
        Me.USt_Proz.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.USt_Proz.Size = New System.Drawing.Size(68, 19)
        Me.USt_Proz.TabIndex = 16
        Me.USt_Proz.Tag = Nothing
        Me.USt_Proz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(6, 222)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(186, 13)
        Me.Label33.TabIndex = 90
        Me.Label33.Text = "USt-Prozentsatz bei Kostendeckelung"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(394, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "€/km"
        '
        'km_Preis
        '
        Me.km_Preis.DataType = GetType(Double)
        Me.km_Preis.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.km_Preis.EmptyAsNull = True
        Me.km_Preis.ErrorInfo.ShowErrorMessage = False
        Me.km_Preis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.km_Preis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.km_Preis.Location = New System.Drawing.Point(343, 165)
        Me.km_Preis.MaxLength = 100
        Me.km_Preis.Name = "km_Preis"
        Me.km_Preis.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.km_Preis.ReadOnly = True
        Me.km_Preis.Size = New System.Drawing.Size(45, 19)
        Me.km_Preis.TabIndex = 88
        Me.km_Preis.TabStop = False
        Me.km_Preis.Tag = Nothing
        Me.km_Preis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(324, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 84
        Me.Label16.Text = "€"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(324, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "€"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(324, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "€"
        '
        'Geskost
        '
        Me.Geskost.DataType = GetType(Double)
        Me.Geskost.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Geskost.EmptyAsNull = True
        Me.Geskost.ErrorInfo.ShowErrorMessage = False
        Me.Geskost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Geskost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Geskost.Location = New System.Drawing.Point(251, 165)
        Me.Geskost.MaxLength = 100
        Me.Geskost.Name = "Geskost"
        Me.Geskost.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Geskost.ReadOnly = True
        Me.Geskost.Size = New System.Drawing.Size(68, 19)
        Me.Geskost.TabIndex = 80
        Me.Geskost.TabStop = False
        Me.Geskost.Tag = Nothing
        Me.Geskost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Gesamtkosten (berechnet)"
        '
        'Afa
        '
        Me.Afa.DataType = GetType(Double)
        Me.Afa.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Afa.EmptyAsNull = True
        Me.Afa.ErrorInfo.ShowErrorMessage = False
        Me.Afa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Afa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Afa.Location = New System.Drawing.Point(251, 126)
        Me.Afa.MaxLength = 100
        Me.Afa.Name = "Afa"
        Me.Afa.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Afa.Size = New System.Drawing.Size(68, 19)
        Me.Afa.TabIndex = 14
        Me.Afa.Tag = Nothing
        Me.Afa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kosten_oVSt
        '
        Me.Kosten_oVSt.DataType = GetType(Double)
        Me.Kosten_oVSt.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Kosten_oVSt.EmptyAsNull = True
        Me.Kosten_oVSt.ErrorInfo.ShowErrorMessage = False
        Me.Kosten_oVSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Kosten_oVSt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kosten_oVSt.Location = New System.Drawing.Point(251, 99)
        Me.Kosten_oVSt.MaxLength = 100
        Me.Kosten_oVSt.Name = "Kosten_oVSt"
        Me.Kosten_oVSt.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Kosten_oVSt.Size = New System.Drawing.Size(68, 19)
        Me.Kosten_oVSt.TabIndex = 13
        Me.Kosten_oVSt.Tag = Nothing
        Me.Kosten_oVSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 195)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(210, 13)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Anschaffung des Kfz mit Vorsteuerabzug ?"
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo3.FormattingEnabled = True
        Me.combo3.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.combo3.Location = New System.Drawing.Point(251, 192)
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(52, 21)
        Me.combo3.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(28, 13)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "AfA "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 102)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(165, 13)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "Kfz-Kosten ohne Vorsteuerabzug"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(324, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 68
        Me.Label26.Text = "€"
        '
        'Kosten_mVSt
        '
        Me.Kosten_mVSt.DataType = GetType(Double)
        Me.Kosten_mVSt.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Kosten_mVSt.EmptyAsNull = True
        Me.Kosten_mVSt.ErrorInfo.ShowErrorMessage = False
        Me.Kosten_mVSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Kosten_mVSt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kosten_mVSt.Location = New System.Drawing.Point(251, 72)
        Me.Kosten_mVSt.MaxLength = 100
        Me.Kosten_mVSt.Name = "Kosten_mVSt"
        Me.Kosten_mVSt.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Kosten_mVSt.Size = New System.Drawing.Size(68, 19)
        Me.Kosten_mVSt.TabIndex = 12
        Me.Kosten_mVSt.Tag = Nothing
        Me.Kosten_mVSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 75)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(192, 13)
        Me.Label27.TabIndex = 67
        Me.Label27.Text = "Kfz-Kosten mit Vorsteuerabzug (netto)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.USt_pauschal)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.combo2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Entfernung)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.N_Tage)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.combo1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.BLP)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 178)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1 % - Methode"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(323, 154)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(106, 13)
        Me.Label54.TabIndex = 97
        Me.Label54.Text = "%  (Standard: 80%)"
        '
        'USt_pauschal
        '
        Me.USt_pauschal.DataType = GetType(Double)
        Me.USt_pauschal.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.USt_pauschal.EmptyAsNull = True
        Me.USt_pauschal.ErrorInfo.ShowErrorMessage = False
        Me.USt_pauschal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USt_pauschal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.USt_pauschal.Location = New System.Drawing.Point(251, 151)
        Me.USt_pauschal.MaxLength = 100
        Me.USt_pauschal.Name = "USt_pauschal"
        Me.USt_pauschal.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.USt_pauschal.Size = New System.Drawing.Size(68, 19)
        Me.USt_pauschal.TabIndex = 8
        Me.USt_pauschal.Tag = Nothing
        Me.USt_pauschal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(6, 154)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(155, 13)
        Me.Label53.TabIndex = 96
        Me.Label53.Text = "mit Vorsteuer belastete Kosten"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(5, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(145, 13)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "Vorsteuerabzugsberechtigt ?"
        '
        'combo2
        '
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo2.FormattingEnabled = True
        Me.combo2.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.combo2.Location = New System.Drawing.Point(251, 124)
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(52, 21)
        Me.combo2.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(299, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "km"
        '
        'Entfernung
        '
        Me.Entfernung.DataType = GetType(Short)
        Me.Entfernung.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.Entfernung.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Entfernung.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.Entfernung.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Entfernung.EmptyAsNull = True
        Me.Entfernung.ErrorInfo.ShowErrorMessage = False
        Me.Entfernung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Entfernung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Entfernung.Location = New System.Drawing.Point(251, 97)
        Me.Entfernung.MaxLength = 100
        Me.Entfernung.Name = "Entfernung"
        Me.Entfernung.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Entfernung.Size = New System.Drawing.Size(42, 19)
        Me.Entfernung.TabIndex = 6
        Me.Entfernung.Tag = Nothing
        Me.Entfernung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 13)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "Entfernung Wohnung-Betrieb"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(299, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "Tage"
        '
        'N_Tage
        '
        Me.N_Tage.DataType = GetType(Short)
        Me.N_Tage.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.N_Tage.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.N_Tage.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.N_Tage.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.N_Tage.EmptyAsNull = True
        Me.N_Tage.ErrorInfo.ShowErrorMessage = False
        Me.N_Tage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Tage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.N_Tage.Location = New System.Drawing.Point(251, 70)
        Me.N_Tage.MaxLength = 3
        Me.N_Tage.Name = "N_Tage"
        Me.N_Tage.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.N_Tage.Size = New System.Drawing.Size(42, 19)
        Me.N_Tage.TabIndex = 5
        Me.N_Tage.Tag = Nothing
        Me.N_Tage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(235, 13)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "Tage der Nutzung (Fahrten Wohnung - Betrieb)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(309, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "Monate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Nutzungsdauer im Kalenderjahr"
        '
        'combo1
        '
        Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo1.FormattingEnabled = True
        Me.combo1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.combo1.Location = New System.Drawing.Point(251, 43)
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(52, 21)
        Me.combo1.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(336, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "€"
        '
        'BLP
        '
        Me.BLP.DataType = GetType(Double)
        Me.BLP.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.BLP.EmptyAsNull = True
        Me.BLP.ErrorInfo.ShowErrorMessage = False
        Me.BLP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BLP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLP.Location = New System.Drawing.Point(251, 16)
        Me.BLP.MaxLength = 100
        Me.BLP.Name = "BLP"
        Me.BLP.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.BLP.Size = New System.Drawing.Size(79, 19)
        Me.BLP.TabIndex = 3
        Me.BLP.Tag = Nothing
        Me.BLP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 13)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Bruttolistenpreis (inkl. USt)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.Groupbox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(441, 486)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Zusatzangaben für Fahrtenbuch"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Vorst_AK)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.ND)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.AK)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.AK_Datum)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 164)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(431, 166)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Anschaffungsdaten"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(324, 80)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 13)
        Me.Label46.TabIndex = 119
        Me.Label46.Text = "€"
        '
        'Vorst_AK
        '
        Me.Vorst_AK.DataType = GetType(Double)
        Me.Vorst_AK.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Vorst_AK.EmptyAsNull = True
        Me.Vorst_AK.ErrorInfo.ShowErrorMessage = False
        Me.Vorst_AK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vorst_AK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vorst_AK.Location = New System.Drawing.Point(251, 77)
        Me.Vorst_AK.MaxLength = 100
        Me.Vorst_AK.Name = "Vorst_AK"
        Me.Vorst_AK.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Vorst_AK.Size = New System.Drawing.Size(68, 19)
        Me.Vorst_AK.TabIndex = 21
        Me.Vorst_AK.Tag = Nothing
        Me.Vorst_AK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(6, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(174, 13)
        Me.Label47.TabIndex = 118
        Me.Label47.Text = "Vorsteuer auf Anschaffungskosten"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(299, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(43, 13)
        Me.Label42.TabIndex = 116
        Me.Label42.Text = "Monate"
        '
        'ND
        '
        Me.ND.DataType = GetType(Short)
        Me.ND.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.ND.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ND.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.ND.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ND.EmptyAsNull = True
        Me.ND.ErrorInfo.ShowErrorMessage = False
        Me.ND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ND.Location = New System.Drawing.Point(251, 104)
        Me.ND.MaxLength = 100
        Me.ND.Name = "ND"
        Me.ND.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.ND.Size = New System.Drawing.Size(42, 19)
        Me.ND.TabIndex = 22
        Me.ND.Tag = Nothing
        Me.ND.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(6, 107)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(239, 13)
        Me.Label41.TabIndex = 115
        Me.Label41.Text = "Wirtschaftliche Nutzungsdauer gem. Afa-Tabelle"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(324, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "€"
        '
        'AK
        '
        Me.AK.DataType = GetType(Double)
        Me.AK.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.AK.EmptyAsNull = True
        Me.AK.ErrorInfo.ShowErrorMessage = False
        Me.AK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AK.Location = New System.Drawing.Point(251, 50)
        Me.AK.MaxLength = 100
        Me.AK.Name = "AK"
        Me.AK.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.AK.Size = New System.Drawing.Size(68, 19)
        Me.AK.TabIndex = 20
        Me.AK.Tag = Nothing
        Me.AK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 53)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(142, 13)
        Me.Label40.TabIndex = 112
        Me.Label40.Text = "Anschaffungskosten (netto)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 13)
        Me.Label39.TabIndex = 110
        Me.Label39.Text = "Anschaffungsdatum"
        '
        'AK_Datum
        '
        Me.AK_Datum.AutoOpen = False
        Me.AK_Datum.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.AK_Datum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.AK_Datum.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.AK_Datum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.AK_Datum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AK_Datum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AK_Datum.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.AK_Datum.Location = New System.Drawing.Point(251, 23)
        Me.AK_Datum.Name = "AK_Datum"
        Me.AK_Datum.Size = New System.Drawing.Size(102, 19)
        Me.AK_Datum.TabIndex = 19
        Me.AK_Datum.Tag = Nothing
        '
        'Groupbox3
        '
        Me.Groupbox3.Controls.Add(Me.Label43)
        Me.Groupbox3.Controls.Add(Me.Label18)
        Me.Groupbox3.Controls.Add(Me.Label32)
        Me.Groupbox3.Controls.Add(Me.Label31)
        Me.Groupbox3.Controls.Add(Me.Label20)
        Me.Groupbox3.Controls.Add(Me.Proz4)
        Me.Groupbox3.Controls.Add(Me.Proz3)
        Me.Groupbox3.Controls.Add(Me.Proz2)
        Me.Groupbox3.Controls.Add(Me.Proz1)
        Me.Groupbox3.Controls.Add(Me.Label2)
        Me.Groupbox3.Controls.Add(Me.Label1)
        Me.Groupbox3.Controls.Add(Me.km_Summe)
        Me.Groupbox3.Controls.Add(Me.Label30)
        Me.Groupbox3.Controls.Add(Me.Label29)
        Me.Groupbox3.Controls.Add(Me.km_Wohnung)
        Me.Groupbox3.Controls.Add(Me.km_Privat)
        Me.Groupbox3.Controls.Add(Me.Label21)
        Me.Groupbox3.Controls.Add(Me.Label22)
        Me.Groupbox3.Controls.Add(Me.Label24)
        Me.Groupbox3.Controls.Add(Me.km_Betrieb)
        Me.Groupbox3.Controls.Add(Me.Label28)
        Me.Groupbox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Groupbox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Groupbox3.Location = New System.Drawing.Point(3, 12)
        Me.Groupbox3.Name = "Groupbox3"
        Me.Groupbox3.Size = New System.Drawing.Size(431, 146)
        Me.Groupbox3.TabIndex = 15
        Me.Groupbox3.TabStop = False
        Me.Groupbox3.Text = "gefahrene km"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(248, 94)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(87, 13)
        Me.Label43.TabIndex = 98
        Me.Label43.Text = "=========="
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(405, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 13)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "%"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(405, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 13)
        Me.Label32.TabIndex = 96
        Me.Label32.Text = "%"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(405, 73)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 13)
        Me.Label31.TabIndex = 95
        Me.Label31.Text = "%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(405, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "%"
        '
        'Proz4
        '
        Me.Proz4.DataType = GetType(Double)
        Me.Proz4.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Proz4.EmptyAsNull = True
        Me.Proz4.ErrorInfo.ShowErrorMessage = False
        Me.Proz4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proz4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Proz4.Location = New System.Drawing.Point(354, 109)
        Me.Proz4.MaxLength = 100
        Me.Proz4.Name = "Proz4"
        Me.Proz4.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Proz4.ReadOnly = True
        Me.Proz4.Size = New System.Drawing.Size(45, 19)
        Me.Proz4.TabIndex = 92
        Me.Proz4.TabStop = False
        Me.Proz4.Tag = Nothing
        Me.Proz4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Proz3
        '
        Me.Proz3.DataType = GetType(Double)
        Me.Proz3.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Proz3.EmptyAsNull = True
        Me.Proz3.ErrorInfo.ShowErrorMessage = False
        Me.Proz3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proz3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Proz3.Location = New System.Drawing.Point(354, 70)
        Me.Proz3.MaxLength = 100
        Me.Proz3.Name = "Proz3"
        Me.Proz3.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Proz3.ReadOnly = True
        Me.Proz3.Size = New System.Drawing.Size(45, 19)
        Me.Proz3.TabIndex = 91
        Me.Proz3.TabStop = False
        Me.Proz3.Tag = Nothing
        Me.Proz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Proz2
        '
        Me.Proz2.DataType = GetType(Double)
        Me.Proz2.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Proz2.EmptyAsNull = True
        Me.Proz2.ErrorInfo.ShowErrorMessage = False
        Me.Proz2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proz2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Proz2.Location = New System.Drawing.Point(354, 43)
        Me.Proz2.MaxLength = 100
        Me.Proz2.Name = "Proz2"
        Me.Proz2.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Proz2.ReadOnly = True
        Me.Proz2.Size = New System.Drawing.Size(45, 19)
        Me.Proz2.TabIndex = 90
        Me.Proz2.TabStop = False
        Me.Proz2.Tag = Nothing
        Me.Proz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Proz1
        '
        Me.Proz1.DataType = GetType(Double)
        Me.Proz1.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Proz1.EmptyAsNull = True
        Me.Proz1.ErrorInfo.ShowErrorMessage = False
        Me.Proz1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proz1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Proz1.Location = New System.Drawing.Point(354, 16)
        Me.Proz1.MaxLength = 5
        Me.Proz1.Name = "Proz1"
        Me.Proz1.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Proz1.ReadOnly = True
        Me.Proz1.Size = New System.Drawing.Size(45, 19)
        Me.Proz1.TabIndex = 89
        Me.Proz1.TabStop = False
        Me.Proz1.Tag = Nothing
        Me.Proz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Gesamtfahrleistung"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(332, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "km"
        '
        'km_Summe
        '
        Me.km_Summe.DataType = GetType(Double)
        Me.km_Summe.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.km_Summe.EmptyAsNull = True
        Me.km_Summe.Enabled = False
        Me.km_Summe.ErrorInfo.ShowErrorMessage = False
        Me.km_Summe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.km_Summe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.km_Summe.Location = New System.Drawing.Point(251, 109)
        Me.km_Summe.MaxLength = 100
        Me.km_Summe.Name = "km_Summe"
        Me.km_Summe.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.km_Summe.ReadOnly = True
        Me.km_Summe.Size = New System.Drawing.Size(79, 19)
        Me.km_Summe.TabIndex = 84
        Me.km_Summe.TabStop = False
        Me.km_Summe.Tag = Nothing
        Me.km_Summe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(332, 73)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 13)
        Me.Label30.TabIndex = 83
        Me.Label30.Text = "km"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(332, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(20, 13)
        Me.Label29.TabIndex = 82
        Me.Label29.Text = "km"
        '
        'km_Wohnung
        '
        Me.km_Wohnung.DataType = GetType(Double)
        Me.km_Wohnung.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.km_Wohnung.EmptyAsNull = True
        Me.km_Wohnung.ErrorInfo.ShowErrorMessage = False
        Me.km_Wohnung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.km_Wohnung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.km_Wohnung.Location = New System.Drawing.Point(251, 70)
        Me.km_Wohnung.MaxLength = 100
        Me.km_Wohnung.Name = "km_Wohnung"
        Me.km_Wohnung.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.km_Wohnung.ReadOnly = True
        Me.km_Wohnung.Size = New System.Drawing.Size(79, 19)
        Me.km_Wohnung.TabIndex = 15
        Me.km_Wohnung.TabStop = False
        Me.km_Wohnung.Tag = Nothing
        Me.km_Wohnung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'km_Privat
        '
        Me.km_Privat.DataType = GetType(Double)
        Me.km_Privat.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.km_Privat.EmptyAsNull = True
        Me.km_Privat.ErrorInfo.ShowErrorMessage = False
        Me.km_Privat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.km_Privat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.km_Privat.Location = New System.Drawing.Point(251, 43)
        Me.km_Privat.MaxLength = 100
        Me.km_Privat.Name = "km_Privat"
        Me.km_Privat.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.km_Privat.Size = New System.Drawing.Size(79, 19)
        Me.km_Privat.TabIndex = 17
        Me.km_Privat.Tag = Nothing
        Me.km_Privat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(6, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(198, 13)
        Me.Label21.TabIndex = 72
        Me.Label21.Text = "Fahrten Wohnung - Betrieb (berechnet)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(6, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 13)
        Me.Label22.TabIndex = 70
        Me.Label22.Text = "Privatfahrten"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(332, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 13)
        Me.Label24.TabIndex = 68
        Me.Label24.Text = "km"
        '
        'km_Betrieb
        '
        Me.km_Betrieb.DataType = GetType(Double)
        Me.km_Betrieb.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.km_Betrieb.EmptyAsNull = True
        Me.km_Betrieb.ErrorInfo.ShowErrorMessage = False
        Me.km_Betrieb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.km_Betrieb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.km_Betrieb.Location = New System.Drawing.Point(251, 16)
        Me.km_Betrieb.MaxLength = 100
        Me.km_Betrieb.Name = "km_Betrieb"
        Me.km_Betrieb.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.km_Betrieb.Size = New System.Drawing.Size(79, 19)
        Me.km_Betrieb.TabIndex = 16
        Me.km_Betrieb.Tag = Nothing
        Me.km_Betrieb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(6, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(103, 13)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "betriebliche Fahrten"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.fgVW)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(441, 486)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Grundeinstellungen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'fgVW
        '
        Me.fgVW.ColumnInfo = "3,1,0,0,0,85,Columns:"
        Me.fgVW.Location = New System.Drawing.Point(32767, 32767)
        Me.fgVW.Name = "fgVW"
        Me.fgVW.Rows.Count = 10
        Me.fgVW.Rows.DefaultSize = 17
        Me.fgVW.Size = New System.Drawing.Size(65, 48)
        Me.fgVW.TabIndex = 114
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Combo11)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.combo8)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Combo7)
        Me.GroupBox4.Controls.Add(Me.EP)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label_EP)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.combo5)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Umsatzsteuersatz)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(420, 273)
        Me.GroupBox4.TabIndex = 82
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Grundeinstellung"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(7, 161)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(187, 13)
        Me.Label55.TabIndex = 99
        Me.Label55.Text = "Nur Fahrten Wohnung - Arbeitsstätte"
        '
        'Combo11
        '
        Me.Combo11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo11.FormattingEnabled = True
        Me.Combo11.Items.AddRange(New Object() {"Keine 1% - Versteuerung", "1% Besteuerung anwenden"})
        Me.Combo11.Location = New System.Drawing.Point(250, 158)
        Me.Combo11.Name = "Combo11"
        Me.Combo11.Size = New System.Drawing.Size(164, 21)
        Me.Combo11.TabIndex = 98
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(6, 134)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(222, 13)
        Me.Label50.TabIndex = 95
        Me.Label50.Text = "AfA - BGL (ESt) bei der Fahrtenbuchmethode"
        '
        'combo8
        '
        Me.combo8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo8.FormattingEnabled = True
        Me.combo8.Items.AddRange(New Object() {"Netto - Anschaffungskosten", "Brutto - Anschaffungskosten"})
        Me.combo8.Location = New System.Drawing.Point(249, 131)
        Me.combo8.Name = "combo8"
        Me.combo8.Size = New System.Drawing.Size(164, 21)
        Me.combo8.TabIndex = 94
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(6, 107)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(163, 13)
        Me.Label49.TabIndex = 93
        Me.Label49.Text = "Außerbilanzielle Gewinnkorrektur"
        '
        'Combo7
        '
        Me.Combo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo7.FormattingEnabled = True
        Me.Combo7.Items.AddRange(New Object() {"gesondert darstellen", "als Entnahme 0%"})
        Me.Combo7.Location = New System.Drawing.Point(249, 104)
        Me.Combo7.Name = "Combo7"
        Me.Combo7.Size = New System.Drawing.Size(144, 21)
        Me.Combo7.TabIndex = 85
        '
        'EP
        '
        Me.EP.DataType = GetType(Double)
        Me.EP.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.EP.EmptyAsNull = True
        Me.EP.ErrorInfo.ShowErrorMessage = False
        Me.EP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EP.Location = New System.Drawing.Point(249, 77)
        Me.EP.MaxLength = 100
        Me.EP.Name = "EP"
        Me.EP.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.EP.Size = New System.Drawing.Size(42, 19)
        Me.EP.TabIndex = 84
        Me.EP.Tag = Nothing
        Me.EP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(297, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(30, 13)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "€/km"
        '
        'Label_EP
        '
        Me.Label_EP.AutoSize = True
        Me.Label_EP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_EP.Location = New System.Drawing.Point(6, 80)
        Me.Label_EP.Name = "Label_EP"
        Me.Label_EP.Size = New System.Drawing.Size(114, 13)
        Me.Label_EP.TabIndex = 88
        Me.Label_EP.Text = "Entfernungspauschale"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(6, 53)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(210, 13)
        Me.Label38.TabIndex = 86
        Me.Label38.Text = "negative nicht abzugsfähige BA zulassen ?"
        '
        'combo5
        '
        Me.combo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo5.FormattingEnabled = True
        Me.combo5.Items.AddRange(New Object() {"Nein", "Ja"})
        Me.combo5.Location = New System.Drawing.Point(249, 50)
        Me.combo5.Name = "combo5"
        Me.combo5.Size = New System.Drawing.Size(52, 21)
        Me.combo5.TabIndex = 83
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(297, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(18, 13)
        Me.Label36.TabIndex = 84
        Me.Label36.Text = "%"
        '
        'Umsatzsteuersatz
        '
        Me.Umsatzsteuersatz.DataType = GetType(Short)
        Me.Umsatzsteuersatz.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.Umsatzsteuersatz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Umsatzsteuersatz.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.Umsatzsteuersatz.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Umsatzsteuersatz.EmptyAsNull = True
        Me.Umsatzsteuersatz.ErrorInfo.ShowErrorMessage = False
        Me.Umsatzsteuersatz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Umsatzsteuersatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Umsatzsteuersatz.Location = New System.Drawing.Point(249, 23)
        Me.Umsatzsteuersatz.MaxLength = 100
        Me.Umsatzsteuersatz.Name = "Umsatzsteuersatz"
        Me.Umsatzsteuersatz.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Umsatzsteuersatz.Size = New System.Drawing.Size(42, 19)
        Me.Umsatzsteuersatz.TabIndex = 82
        Me.Umsatzsteuersatz.Tag = Nothing
        Me.Umsatzsteuersatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(6, 26)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(93, 13)
        Me.Label37.TabIndex = 83
        Me.Label37.Text = "Umsatzsteuersatz"
        '
        'ErgBox
        '
        Me.ErgBox.Controls.Add(Me.fgG)
        Me.ErgBox.Controls.Add(Me.fgR)
        Me.ErgBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErgBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.ErgBox.Location = New System.Drawing.Point(467, 87)
        Me.ErgBox.Name = "ErgBox"
        Me.ErgBox.Size = New System.Drawing.Size(548, 494)
        Me.ErgBox.TabIndex = 125
        Me.ErgBox.TabStop = False
        Me.ErgBox.Text = "Rechenweg"
        '
        'fgG
        '
        Me.fgG.ColumnInfo = "5,1,0,0,0,90,Columns:2{Style:""Format:""""N2"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Style:""Format:""""N2"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgG.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgG.Location = New System.Drawing.Point(10000, 10000)
        Me.fgG.Name = "fgG"
        Me.fgG.Rows.Count = 80
        Me.fgG.Rows.DefaultSize = 20
        Me.fgG.Size = New System.Drawing.Size(507, 403)
        Me.fgG.StyleInfo = resources.GetString("fgG.StyleInfo")
        Me.fgG.TabIndex = 2
        '
        'fgR
        '
        Me.fgR.ColumnInfo = "5,1,0,0,0,90,Columns:2{Style:""Format:""""N2"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Style:""Format:""""N2"""";TextAlign:GeneralCenter;" & _
            """;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgR.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgR.Location = New System.Drawing.Point(6, 24)
        Me.fgR.Name = "fgR"
        Me.fgR.Rows.Count = 80
        Me.fgR.Rows.DefaultSize = 20
        Me.fgR.Size = New System.Drawing.Size(507, 455)
        Me.fgR.StyleInfo = resources.GetString("fgR.StyleInfo")
        Me.fgR.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(13, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(140, 13)
        Me.Label35.TabIndex = 128
        Me.Label35.Text = "Was wollen Sie berechnen ?"
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo4.FormattingEnabled = True
        Me.combo4.Items.AddRange(New Object() {"1% ohne Prüfung Kostendeckelung", "1% mit Prüfung Kostendeckelung", "1% Methode + Fahrtenbuchmethode"})
        Me.combo4.Location = New System.Drawing.Point(159, 60)
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(263, 21)
        Me.combo4.TabIndex = 127
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 32000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.ReshowDelay = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 624)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.ErgBox)
        Me.Controls.Add(Me.combo4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.EG)
        Me.Controls.Add(Me.fgT)
        Me.Controls.Add(Me.sst)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Kfz_Nutzung")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.HelpProvider1.SetHelpString(Me, "Kfz_Nutzung")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.sst.ResumeLayout(False)
        Me.sst.PerformLayout()
        CType(Me.fgT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.USt_Proz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.km_Preis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Geskost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Afa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kosten_oVSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kosten_mVSt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.USt_pauschal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Entfernung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Tage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BLP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Vorst_AK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ND, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AK_Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Groupbox3.ResumeLayout(False)
        Me.Groupbox3.PerformLayout()
        CType(Me.Proz4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Proz3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Proz2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Proz1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.km_Summe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.km_Wohnung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.km_Privat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.km_Betrieb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.fgVW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Umsatzsteuersatz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgBox.ResumeLayout(False)
        CType(Me.fgG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
