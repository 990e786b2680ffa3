Partial Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ımageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SabitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SabitiKaldirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuÖgrt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDegistir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSil = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMüdYrd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BUHAFTAYISİLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNöbetSil = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMüdYrdYerlestir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridÖgretmenler = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GBoxÖgrt = New System.Windows.Forms.GroupBox()
        Me.Column27 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridHaftalarDönem = New System.Windows.Forms.DataGridView()
        Me.RBTNhafta1 = New System.Windows.Forms.RadioButton()
        Me.RBTNhafta2 = New System.Windows.Forms.RadioButton()
        Me.RBTNhafta3 = New System.Windows.Forms.RadioButton()
        Me.RBTNhafta4 = New System.Windows.Forms.RadioButton()
        Me.RBTNhafta5 = New System.Windows.Forms.RadioButton()
        Me.RBTNhafta6 = New System.Windows.Forms.RadioButton()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridHaftalar = New System.Windows.Forms.DataGridView()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.BtnAsagiPZT = New System.Windows.Forms.Button()
        Me.BtnYukariPZT = New System.Windows.Forms.Button()
        Me.BtnAsagiSAL = New System.Windows.Forms.Button()
        Me.BtnYukariSAL = New System.Windows.Forms.Button()
        Me.BtnAsagiCAR = New System.Windows.Forms.Button()
        Me.BtnYukariCAR = New System.Windows.Forms.Button()
        Me.BtnAsagiPER = New System.Windows.Forms.Button()
        Me.BtnYukariPER = New System.Windows.Forms.Button()
        Me.BtnAsagiCUM = New System.Windows.Forms.Button()
        Me.BtnYukariCUM = New System.Windows.Forms.Button()
        Me.BtnAsagiCMT = New System.Windows.Forms.Button()
        Me.BtnYukariCMT = New System.Windows.Forms.Button()
        Me.BtnAsagiPAZ = New System.Windows.Forms.Button()
        Me.BtnYukariPAZ = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridNöbetYerleri = New System.Windows.Forms.DataGridView()
        Me.GBoxNöbetYerleriÖgrt = New System.Windows.Forms.GroupBox()
        Me.BtnAsagi = New System.Windows.Forms.Button()
        Me.BtnYukari = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.BtnTemizle = New System.Windows.Forms.Button()
        Me.BtnSilÖgrt = New System.Windows.Forms.Button()
        Me.BtnDigerHaftaAktar = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.BtnNöbetYerlestir = New System.Windows.Forms.Button()
        Me.BtnDatayaAktar = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GBoxButonlar = New System.Windows.Forms.GroupBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridMüdYrd = New System.Windows.Forms.DataGridView()
        Me.GBoxMüdYrd = New System.Windows.Forms.GroupBox()
        Me.BtnMüdYrdYerleştir = New System.Windows.Forms.Button()
        Me.BtnKaydet2 = New System.Windows.Forms.Button()
        Me.BtnSilMüdYrd = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridNöbetciMüdYrd = New System.Windows.Forms.DataGridView()
        Me.GBoxNöbetYerleriMY = New System.Windows.Forms.GroupBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.BtnYazdirTekTablo = New System.Windows.Forms.Button()
        Me.BtnYazdırTümHaftalar = New System.Windows.Forms.Button()
        Me.BtnYazdirNöbetDefteri = New System.Windows.Forms.Button()
        Me.BtnYazİmzaSirküsü = New System.Windows.Forms.Button()
        Me.BtnKaydet = New System.Windows.Forms.Button()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridNöbetTablosu = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridTarihler = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridNöbetSirkü = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridYerler = New System.Windows.Forms.DataGridView()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.MenuÖgrt.SuspendLayout()
        Me.MenuMüdYrd.SuspendLayout()
        Me.MenuNöbetSil.SuspendLayout()
        Me.MenuMüdYrdYerlestir.SuspendLayout()
        CType(Me.GridÖgretmenler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GBoxÖgrt.SuspendLayout()
        CType(Me.GridHaftalarDönem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridHaftalar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.GridNöbetYerleri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxNöbetYerleriÖgrt.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GBoxButonlar.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridMüdYrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxMüdYrd.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.GridNöbetciMüdYrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxNöbetYerleriMY.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GridNöbetTablosu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTarihler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridNöbetSirkü, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridYerler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'ımageList1
        '
        Me.ımageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ımageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ımageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SabitleToolStripMenuItem
        '
        Me.SabitleToolStripMenuItem.Name = "SabitleToolStripMenuItem"
        Me.SabitleToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SabitleToolStripMenuItem.Text = "SABİTLE"
        '
        'SabitiKaldirToolStripMenuItem
        '
        Me.SabitiKaldirToolStripMenuItem.Name = "SabitiKaldirToolStripMenuItem"
        Me.SabitiKaldirToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SabitiKaldirToolStripMenuItem.Text = "SABİTİ KALDIR"
        '
        'MenuÖgrt
        '
        Me.MenuÖgrt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SabitleToolStripMenuItem, Me.SabitiKaldirToolStripMenuItem})
        Me.MenuÖgrt.Name = "MenuÖgrt"
        Me.MenuÖgrt.Size = New System.Drawing.Size(261, 48)
        '
        'MenuDegistir
        '
        Me.MenuDegistir.Name = "MenuDegistir"
        Me.MenuDegistir.Size = New System.Drawing.Size(260, 22)
        Me.MenuDegistir.Text = "DEĞİŞTİR"
        '
        'MenuSil
        '
        Me.MenuSil.Name = "MenuSil"
        Me.MenuSil.Size = New System.Drawing.Size(260, 22)
        Me.MenuSil.Text = "SİL"
        '
        'MenuMüdYrd
        '
        Me.MenuMüdYrd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDegistir, Me.MenuSil})
        Me.MenuMüdYrd.Name = "MenuMüdYrd"
        Me.MenuMüdYrd.Size = New System.Drawing.Size(261, 48)
        '
        'BUHAFTAYISİLToolStripMenuItem
        '
        Me.BUHAFTAYISİLToolStripMenuItem.Name = "BUHAFTAYISİLToolStripMenuItem"
        Me.BUHAFTAYISİLToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.BUHAFTAYISİLToolStripMenuItem.Text = "BU HAFTAYI SİL"
        '
        'BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem
        '
        Me.BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem.Name = "BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem"
        Me.BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem.Text = "BU HAFTA HARİÇ DİĞER HAFTALARI SİL"
        '
        'MenuNöbetSil
        '
        Me.MenuNöbetSil.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BUHAFTAYISİLToolStripMenuItem, Me.BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem})
        Me.MenuNöbetSil.Name = "MenuNöbetSil"
        Me.MenuNöbetSil.Size = New System.Drawing.Size(261, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem1.Text = "MY1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(260, 22)
        Me.ToolStripMenuItem2.Text = "MY2"
        '
        'MenuMüdYrdYerlestir
        '
        Me.MenuMüdYrdYerlestir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.MenuMüdYrdYerlestir.Name = "MenuMüdYrdYerlestir"
        Me.MenuMüdYrdYerlestir.Size = New System.Drawing.Size(261, 48)
        '
        'Column2
        '
        Me.Column2.FillWeight = 15.0!
        Me.Column2.HeaderText = "SR"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.FillWeight = 20.0!
        Me.Column8.HeaderText = "KOD"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.FillWeight = 60.0!
        Me.Column1.HeaderText = "ADI SOYADI"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.FillWeight = 40.0!
        Me.Column3.HeaderText = "NÖBET GÜNÜ"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.FillWeight = 45.0!
        Me.Column11.HeaderText = "NÖBET YERİ"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.FillWeight = 30.0!
        Me.Column12.HeaderText = "DURUM"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.FillWeight = 25.0!
        Me.Column14.HeaderText = "YER KODU"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'GridÖgretmenler
        '
        Me.GridÖgretmenler.AllowUserToAddRows = False
        Me.GridÖgretmenler.AllowUserToDeleteRows = False
        Me.GridÖgretmenler.AllowUserToResizeRows = False
        Me.GridÖgretmenler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridÖgretmenler.BackgroundColor = System.Drawing.Color.White
        Me.GridÖgretmenler.ColumnHeadersHeight = 24
        Me.GridÖgretmenler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridÖgretmenler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column8, Me.Column1, Me.Column3, Me.Column11, Me.Column12, Me.Column14})
        Me.GridÖgretmenler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridÖgretmenler.Location = New System.Drawing.Point(3, 16)
        Me.GridÖgretmenler.MultiSelect = False
        Me.GridÖgretmenler.Name = "GridÖgretmenler"
        Me.GridÖgretmenler.ReadOnly = True
        Me.GridÖgretmenler.RowHeadersVisible = False
        Me.GridÖgretmenler.Size = New System.Drawing.Size(388, 623)
        Me.GridÖgretmenler.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GridÖgretmenler)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(394, 642)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = ""
        '
        'GBoxÖgrt
        '
        Me.GBoxÖgrt.Controls.Add(Me.GroupBox7)
        Me.GBoxÖgrt.Dock = System.Windows.Forms.DockStyle.Left
        Me.GBoxÖgrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GBoxÖgrt.Location = New System.Drawing.Point(0, 0)
        Me.GBoxÖgrt.Name = "GBoxÖgrt"
        Me.GBoxÖgrt.Size = New System.Drawing.Size(400, 661)
        Me.GBoxÖgrt.TabIndex = 0
        Me.GBoxÖgrt.TabStop = False
        Me.GBoxÖgrt.Text = "ÖĞRETMENLER"
        '
        'Column27
        '
        Me.Column27.FillWeight = 15.0!
        Me.Column27.HeaderText = ""
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        '
        'Column24
        '
        Me.Column24.FillWeight = 30.0!
        Me.Column24.HeaderText = "HAFTA"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        '
        'Column25
        '
        Me.Column25.FillWeight = 40.0!
        Me.Column25.HeaderText = "BAŞLANGIÇ"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column26
        '
        Me.Column26.FillWeight = 40.0!
        Me.Column26.HeaderText = "BİTİŞ"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'GridHaftalarDönem
        '
        Me.GridHaftalarDönem.AllowUserToAddRows = False
        Me.GridHaftalarDönem.AllowUserToDeleteRows = False
        Me.GridHaftalarDönem.AllowUserToResizeRows = False
        Me.GridHaftalarDönem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridHaftalarDönem.BackgroundColor = System.Drawing.Color.White
        Me.GridHaftalarDönem.ColumnHeadersHeight = 24
        Me.GridHaftalarDönem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridHaftalarDönem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column27, Me.Column24, Me.Column25, Me.Column26})
        Me.GridHaftalarDönem.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridHaftalarDönem.Location = New System.Drawing.Point(3, 16)
        Me.GridHaftalarDönem.MultiSelect = False
        Me.GridHaftalarDönem.Name = "GridHaftalarDönem"
        Me.GridHaftalarDönem.ReadOnly = True
        Me.GridHaftalarDönem.RowHeadersVisible = False
        Me.GridHaftalarDönem.Size = New System.Drawing.Size(330, 131)
        Me.GridHaftalarDönem.TabIndex = 0
        '
        'RBTNhafta1
        '
        Me.RBTNhafta1.Enabled = False
        Me.RBTNhafta1.Location = New System.Drawing.Point(6, 30)
        Me.RBTNhafta1.Name = "RBTNhafta1"
        Me.RBTNhafta1.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta1.TabIndex = 0
        Me.RBTNhafta1.UseVisualStyleBackColor = True
        '
        'RBTNhafta2
        '
        Me.RBTNhafta2.Enabled = False
        Me.RBTNhafta2.Location = New System.Drawing.Point(65, 30)
        Me.RBTNhafta2.Name = "RBTNhafta2"
        Me.RBTNhafta2.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta2.TabIndex = 1
        Me.RBTNhafta2.UseVisualStyleBackColor = True
        '
        'RBTNhafta3
        '
        Me.RBTNhafta3.Enabled = False
        Me.RBTNhafta3.Location = New System.Drawing.Point(124, 30)
        Me.RBTNhafta3.Name = "RBTNhafta3"
        Me.RBTNhafta3.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta3.TabIndex = 2
        Me.RBTNhafta3.UseVisualStyleBackColor = True
        '
        'RBTNhafta4
        '
        Me.RBTNhafta4.Enabled = False
        Me.RBTNhafta4.Location = New System.Drawing.Point(183, 30)
        Me.RBTNhafta4.Name = "RBTNhafta4"
        Me.RBTNhafta4.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta4.TabIndex = 3
        Me.RBTNhafta4.UseVisualStyleBackColor = True
        '
        'RBTNhafta5
        '
        Me.RBTNhafta5.Enabled = False
        Me.RBTNhafta5.Location = New System.Drawing.Point(242, 30)
        Me.RBTNhafta5.Name = "RBTNhafta5"
        Me.RBTNhafta5.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta5.TabIndex = 4
        Me.RBTNhafta5.UseVisualStyleBackColor = True
        '
        'RBTNhafta6
        '
        Me.RBTNhafta6.Enabled = False
        Me.RBTNhafta6.Location = New System.Drawing.Point(301, 30)
        Me.RBTNhafta6.Name = "RBTNhafta6"
        Me.RBTNhafta6.Size = New System.Drawing.Size(24, 20)
        Me.RBTNhafta6.TabIndex = 5
        Me.RBTNhafta6.UseVisualStyleBackColor = True
        '
        'Column18
        '
        Me.Column18.FillWeight = 100.0!
        Me.Column18.HeaderText = ""
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        Me.Column19.FillWeight = 100.0!
        Me.Column19.HeaderText = ""
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.FillWeight = 100.0!
        Me.Column20.HeaderText = ""
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'Column21
        '
        Me.Column21.FillWeight = 100.0!
        Me.Column21.HeaderText = ""
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        '
        'Column22
        '
        Me.Column22.FillWeight = 100.0!
        Me.Column22.HeaderText = ""
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.FillWeight = 100.0!
        Me.Column23.HeaderText = ""
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        '
        'GridHaftalar
        '
        Me.GridHaftalar.AllowUserToAddRows = False
        Me.GridHaftalar.AllowUserToDeleteRows = False
        Me.GridHaftalar.AllowUserToResizeRows = False
        Me.GridHaftalar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridHaftalar.BackgroundColor = System.Drawing.Color.White
        Me.GridHaftalar.ColumnHeadersHeight = 24
        Me.GridHaftalar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridHaftalar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23})
        Me.GridHaftalar.Location = New System.Drawing.Point(6, 30)
        Me.GridHaftalar.MultiSelect = False
        Me.GridHaftalar.Name = "GridHaftalar"
        Me.GridHaftalar.ReadOnly = True
        Me.GridHaftalar.RowHeadersVisible = False
        Me.GridHaftalar.Size = New System.Drawing.Size(356, 72)
        Me.GridHaftalar.TabIndex = 0
        Me.GridHaftalar.ScrollBars = System.Windows.Forms.ScrollBars.None
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RBTNhafta1)
        Me.GroupBox16.Controls.Add(Me.RBTNhafta2)
        Me.GroupBox16.Controls.Add(Me.RBTNhafta3)
        Me.GroupBox16.Controls.Add(Me.RBTNhafta4)
        Me.GroupBox16.Controls.Add(Me.RBTNhafta5)
        Me.GroupBox16.Controls.Add(Me.RBTNhafta6)
        Me.GroupBox16.Controls.Add(Me.GridHaftalar)
        Me.GroupBox16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(333, 16)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(368, 131)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "SEÇİLEN HAFTALAR"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.GroupBox16)
        Me.GroupBox17.Controls.Add(Me.GridHaftalarDönem)
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(704, 150)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "DÖNEM HAFTALARI"
        '
        'BtnAsagiPZT
        '
        Me.BtnAsagiPZT.BackColor = System.Drawing.Color.White
        Me.BtnAsagiPZT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiPZT.Location = New System.Drawing.Point(190, 18)
        Me.BtnAsagiPZT.Name = "BtnAsagiPZT"
        Me.BtnAsagiPZT.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiPZT.TabIndex = 0
        Me.BtnAsagiPZT.Text = "▼"
        Me.BtnAsagiPZT.UseVisualStyleBackColor = False
        '
        'BtnYukariPZT
        '
        Me.BtnYukariPZT.BackColor = System.Drawing.Color.White
        Me.BtnYukariPZT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariPZT.Location = New System.Drawing.Point(226, 18)
        Me.BtnYukariPZT.Name = "BtnYukariPZT"
        Me.BtnYukariPZT.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariPZT.TabIndex = 1
        Me.BtnYukariPZT.Text = "▲"
        Me.BtnYukariPZT.UseVisualStyleBackColor = False
        '
        'BtnAsagiSAL
        '
        Me.BtnAsagiSAL.BackColor = System.Drawing.Color.White
        Me.BtnAsagiSAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiSAL.Location = New System.Drawing.Point(262, 18)
        Me.BtnAsagiSAL.Name = "BtnAsagiSAL"
        Me.BtnAsagiSAL.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiSAL.TabIndex = 2
        Me.BtnAsagiSAL.Text = "▼"
        Me.BtnAsagiSAL.UseVisualStyleBackColor = False
        '
        'BtnYukariSAL
        '
        Me.BtnYukariSAL.BackColor = System.Drawing.Color.White
        Me.BtnYukariSAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariSAL.Location = New System.Drawing.Point(298, 18)
        Me.BtnYukariSAL.Name = "BtnYukariSAL"
        Me.BtnYukariSAL.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariSAL.TabIndex = 3
        Me.BtnYukariSAL.Text = "▲"
        Me.BtnYukariSAL.UseVisualStyleBackColor = False
        '
        'BtnAsagiCAR
        '
        Me.BtnAsagiCAR.BackColor = System.Drawing.Color.White
        Me.BtnAsagiCAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiCAR.Location = New System.Drawing.Point(334, 18)
        Me.BtnAsagiCAR.Name = "BtnAsagiCAR"
        Me.BtnAsagiCAR.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiCAR.TabIndex = 4
        Me.BtnAsagiCAR.Text = "▼"
        Me.BtnAsagiCAR.UseVisualStyleBackColor = False
        '
        'BtnYukariCAR
        '
        Me.BtnYukariCAR.BackColor = System.Drawing.Color.White
        Me.BtnYukariCAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariCAR.Location = New System.Drawing.Point(370, 18)
        Me.BtnYukariCAR.Name = "BtnYukariCAR"
        Me.BtnYukariCAR.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariCAR.TabIndex = 5
        Me.BtnYukariCAR.Text = "▲"
        Me.BtnYukariCAR.UseVisualStyleBackColor = False
        '
        'BtnAsagiPER
        '
        Me.BtnAsagiPER.BackColor = System.Drawing.Color.White
        Me.BtnAsagiPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiPER.Location = New System.Drawing.Point(406, 18)
        Me.BtnAsagiPER.Name = "BtnAsagiPER"
        Me.BtnAsagiPER.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiPER.TabIndex = 6
        Me.BtnAsagiPER.Text = "▼"
        Me.BtnAsagiPER.UseVisualStyleBackColor = False
        '
        'BtnYukariPER
        '
        Me.BtnYukariPER.BackColor = System.Drawing.Color.White
        Me.BtnYukariPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariPER.Location = New System.Drawing.Point(442, 18)
        Me.BtnYukariPER.Name = "BtnYukariPER"
        Me.BtnYukariPER.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariPER.TabIndex = 7
        Me.BtnYukariPER.Text = "▲"
        Me.BtnYukariPER.UseVisualStyleBackColor = False
        '
        'BtnAsagiCUM
        '
        Me.BtnAsagiCUM.BackColor = System.Drawing.Color.White
        Me.BtnAsagiCUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiCUM.Location = New System.Drawing.Point(478, 18)
        Me.BtnAsagiCUM.Name = "BtnAsagiCUM"
        Me.BtnAsagiCUM.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiCUM.TabIndex = 8
        Me.BtnAsagiCUM.Text = "▼"
        Me.BtnAsagiCUM.UseVisualStyleBackColor = False
        '
        'BtnYukariCUM
        '
        Me.BtnYukariCUM.BackColor = System.Drawing.Color.White
        Me.BtnYukariCUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariCUM.Location = New System.Drawing.Point(514, 18)
        Me.BtnYukariCUM.Name = "BtnYukariCUM"
        Me.BtnYukariCUM.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariCUM.TabIndex = 9
        Me.BtnYukariCUM.Text = "▲"
        Me.BtnYukariCUM.UseVisualStyleBackColor = False
        '
        'BtnAsagiCMT
        '
        Me.BtnAsagiCMT.BackColor = System.Drawing.Color.White
        Me.BtnAsagiCMT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiCMT.Location = New System.Drawing.Point(550, 18)
        Me.BtnAsagiCMT.Name = "BtnAsagiCMT"
        Me.BtnAsagiCMT.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiCMT.TabIndex = 10
        Me.BtnAsagiCMT.Text = "▼"
        Me.BtnAsagiCMT.UseVisualStyleBackColor = False
        '
        'BtnYukariCMT
        '
        Me.BtnYukariCMT.BackColor = System.Drawing.Color.White
        Me.BtnYukariCMT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariCMT.Location = New System.Drawing.Point(586, 18)
        Me.BtnYukariCMT.Name = "BtnYukariCMT"
        Me.BtnYukariCMT.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariCMT.TabIndex = 11
        Me.BtnYukariCMT.Text = "▲"
        Me.BtnYukariCMT.UseVisualStyleBackColor = False
        '
        'BtnAsagiPAZ
        '
        Me.BtnAsagiPAZ.BackColor = System.Drawing.Color.White
        Me.BtnAsagiPAZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagiPAZ.Location = New System.Drawing.Point(622, 18)
        Me.BtnAsagiPAZ.Name = "BtnAsagiPAZ"
        Me.BtnAsagiPAZ.Size = New System.Drawing.Size(36, 22)
        Me.BtnAsagiPAZ.TabIndex = 12
        Me.BtnAsagiPAZ.Text = "▼"
        Me.BtnAsagiPAZ.UseVisualStyleBackColor = False
        '
        'BtnYukariPAZ
        '
        Me.BtnYukariPAZ.BackColor = System.Drawing.Color.White
        Me.BtnYukariPAZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukariPAZ.Location = New System.Drawing.Point(658, 18)
        Me.BtnYukariPAZ.Name = "BtnYukariPAZ"
        Me.BtnYukariPAZ.Size = New System.Drawing.Size(36, 22)
        Me.BtnYukariPAZ.TabIndex = 13
        Me.BtnYukariPAZ.Text = "▲"
        Me.BtnYukariPAZ.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 20.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.FillWeight = 30.0!
        Me.Column13.HeaderText = "YER KODU"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.FillWeight = 80.0!
        Me.Column10.HeaderText = "NÖBET YERİ"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 60.0!
        Me.Column4.HeaderText = "PAZARTESİ"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 60.0!
        Me.Column5.HeaderText = "SALI"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 60.0!
        Me.Column6.HeaderText = "ÇARŞAMBA"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.FillWeight = 60.0!
        Me.Column7.HeaderText = "PERŞEMBE"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.FillWeight = 60.0!
        Me.Column9.HeaderText = "CUMA"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.FillWeight = 60.0!
        Me.Column15.HeaderText = "CUMARTESİ"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.FillWeight = 60.0!
        Me.Column16.HeaderText = "PAZAR"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'GridNöbetYerleri
        '
        Me.GridNöbetYerleri.AllowUserToAddRows = False
        Me.GridNöbetYerleri.AllowUserToDeleteRows = False
        Me.GridNöbetYerleri.AllowUserToResizeRows = False
        Me.GridNöbetYerleri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridNöbetYerleri.BackgroundColor = System.Drawing.Color.White
        Me.GridNöbetYerleri.ColumnHeadersHeight = 44
        Me.GridNöbetYerleri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridNöbetYerleri.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column13, Me.Column10, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column9, Me.Column15, Me.Column16})
        Me.GridNöbetYerleri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridNöbetYerleri.Location = New System.Drawing.Point(3, 16)
        Me.GridNöbetYerleri.MultiSelect = False
        Me.GridNöbetYerleri.Name = "GridNöbetYerleri"
        Me.GridNöbetYerleri.ReadOnly = True
        Me.GridNöbetYerleri.RowHeadersVisible = False
        Me.GridNöbetYerleri.Size = New System.Drawing.Size(698, 287)
        Me.GridNöbetYerleri.TabIndex = 0
        Me.GridNöbetYerleri.ColumnHeadersDefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        '
        'GBoxNöbetYerleriÖgrt
        '
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiPZT)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariPZT)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiSAL)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariSAL)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiCAR)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariCAR)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiPER)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariPER)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiCUM)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariCUM)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiCMT)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariCMT)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnAsagiPAZ)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.BtnYukariPAZ)
        Me.GBoxNöbetYerleriÖgrt.Controls.Add(Me.GridNöbetYerleri)
        Me.GBoxNöbetYerleriÖgrt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBoxNöbetYerleriÖgrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GBoxNöbetYerleriÖgrt.Location = New System.Drawing.Point(3, 153)
        Me.GBoxNöbetYerleriÖgrt.Name = "GBoxNöbetYerleriÖgrt"
        Me.GBoxNöbetYerleriÖgrt.Size = New System.Drawing.Size(704, 306)
        Me.GBoxNöbetYerleriÖgrt.TabIndex = 0
        Me.GBoxNöbetYerleriÖgrt.TabStop = False
        Me.GBoxNöbetYerleriÖgrt.Text = "NÖBET YERLERİ"
        '
        'BtnAsagi
        '
        Me.BtnAsagi.BackColor = System.Drawing.Color.White
        Me.BtnAsagi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnAsagi.Location = New System.Drawing.Point(6, 16)
        Me.BtnAsagi.Name = "BtnAsagi"
        Me.BtnAsagi.Size = New System.Drawing.Size(84, 40)
        Me.BtnAsagi.TabIndex = 0
        Me.BtnAsagi.Text = "AŞAĞI DÖNDÜR"
        Me.BtnAsagi.UseVisualStyleBackColor = False
        '
        'BtnYukari
        '
        Me.BtnYukari.BackColor = System.Drawing.Color.White
        Me.BtnYukari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYukari.Location = New System.Drawing.Point(92, 16)
        Me.BtnYukari.Name = "BtnYukari"
        Me.BtnYukari.Size = New System.Drawing.Size(84, 40)
        Me.BtnYukari.TabIndex = 1
        Me.BtnYukari.Text = "YUKARI DÖNDÜR"
        Me.BtnYukari.UseVisualStyleBackColor = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.BtnAsagi)
        Me.GroupBox14.Controls.Add(Me.BtnYukari)
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(182, 61)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "DÖNDÜR"
        '
        'BtnTemizle
        '
        Me.BtnTemizle.BackColor = System.Drawing.Color.White
        Me.BtnTemizle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnTemizle.Location = New System.Drawing.Point(6, 16)
        Me.BtnTemizle.Name = "BtnTemizle"
        Me.BtnTemizle.Size = New System.Drawing.Size(84, 40)
        Me.BtnTemizle.TabIndex = 0
        Me.BtnTemizle.Text = "TEMİZLE"
        Me.BtnTemizle.UseVisualStyleBackColor = False
        '
        'BtnSilÖgrt
        '
        Me.BtnSilÖgrt.BackColor = System.Drawing.Color.White
        Me.BtnSilÖgrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnSilÖgrt.Location = New System.Drawing.Point(92, 16)
        Me.BtnSilÖgrt.Name = "BtnSilÖgrt"
        Me.BtnSilÖgrt.Size = New System.Drawing.Size(84, 40)
        Me.BtnSilÖgrt.TabIndex = 1
        Me.BtnSilÖgrt.Text = "SİL"
        Me.BtnSilÖgrt.UseVisualStyleBackColor = False
        '
        'BtnDigerHaftaAktar
        '
        Me.BtnDigerHaftaAktar.BackColor = System.Drawing.Color.White
        Me.BtnDigerHaftaAktar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnDigerHaftaAktar.Location = New System.Drawing.Point(178, 16)
        Me.BtnDigerHaftaAktar.Name = "BtnDigerHaftaAktar"
        Me.BtnDigerHaftaAktar.Size = New System.Drawing.Size(96, 40)
        Me.BtnDigerHaftaAktar.TabIndex = 2
        Me.BtnDigerHaftaAktar.Text = "DİĞER HAFTALARA AKTAR"
        Me.BtnDigerHaftaAktar.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.BtnTemizle)
        Me.GroupBox8.Controls.Add(Me.BtnSilÖgrt)
        Me.GroupBox8.Controls.Add(Me.BtnDigerHaftaAktar)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(185, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(282, 61)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "HAFTA"
        '
        'BtnNöbetYerlestir
        '
        Me.BtnNöbetYerlestir.BackColor = System.Drawing.Color.White
        Me.BtnNöbetYerlestir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnNöbetYerlestir.Location = New System.Drawing.Point(6, 16)
        Me.BtnNöbetYerlestir.Name = "BtnNöbetYerlestir"
        Me.BtnNöbetYerlestir.Size = New System.Drawing.Size(108, 40)
        Me.BtnNöbetYerlestir.TabIndex = 0
        Me.BtnNöbetYerlestir.Text = "NÖBETÇİLERİ YERLEŞTİR"
        Me.BtnNöbetYerlestir.UseVisualStyleBackColor = False
        '
        'BtnDatayaAktar
        '
        Me.BtnDatayaAktar.BackColor = System.Drawing.Color.White
        Me.BtnDatayaAktar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnDatayaAktar.Location = New System.Drawing.Point(116, 16)
        Me.BtnDatayaAktar.Name = "BtnDatayaAktar"
        Me.BtnDatayaAktar.Size = New System.Drawing.Size(108, 40)
        Me.BtnDatayaAktar.TabIndex = 1
        Me.BtnDatayaAktar.Text = "DATAYA AKTAR"
        Me.BtnDatayaAktar.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BtnNöbetYerlestir)
        Me.GroupBox5.Controls.Add(Me.BtnDatayaAktar)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(467, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(234, 61)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "NÖBETÇİLER"
        '
        'GBoxButonlar
        '
        Me.GBoxButonlar.Controls.Add(Me.GroupBox5)
        Me.GBoxButonlar.Controls.Add(Me.GroupBox8)
        Me.GBoxButonlar.Controls.Add(Me.GroupBox14)
        Me.GBoxButonlar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GBoxButonlar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GBoxButonlar.Location = New System.Drawing.Point(3, 459)
        Me.GBoxButonlar.Name = "GBoxButonlar"
        Me.GBoxButonlar.Size = New System.Drawing.Size(704, 80)
        Me.GBoxButonlar.TabIndex = 0
        Me.GBoxButonlar.TabStop = False
        Me.GBoxButonlar.Text = ""
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GBoxNöbetYerleriÖgrt)
        Me.TabPage1.Controls.Add(Me.GBoxButonlar)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(710, 542)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ÖĞRETMEN NÖBETLERİ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn11.HeaderText = "SR"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn12.HeaderText = "GÜN"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "MY1"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn14.HeaderText = "MY2"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'Column17
        '
        Me.Column17.FillWeight = 60.0!
        Me.Column17.HeaderText = "MY3"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'GridMüdYrd
        '
        Me.GridMüdYrd.AllowUserToAddRows = False
        Me.GridMüdYrd.AllowUserToDeleteRows = False
        Me.GridMüdYrd.AllowUserToResizeRows = False
        Me.GridMüdYrd.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridMüdYrd.BackgroundColor = System.Drawing.Color.White
        Me.GridMüdYrd.ColumnHeadersHeight = 24
        Me.GridMüdYrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridMüdYrd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.Column17})
        Me.GridMüdYrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMüdYrd.Location = New System.Drawing.Point(3, 16)
        Me.GridMüdYrd.MultiSelect = False
        Me.GridMüdYrd.Name = "GridMüdYrd"
        Me.GridMüdYrd.ReadOnly = True
        Me.GridMüdYrd.RowHeadersVisible = False
        Me.GridMüdYrd.Size = New System.Drawing.Size(698, 211)
        Me.GridMüdYrd.TabIndex = 0
        '
        'GBoxMüdYrd
        '
        Me.GBoxMüdYrd.Controls.Add(Me.GridMüdYrd)
        Me.GBoxMüdYrd.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBoxMüdYrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GBoxMüdYrd.Location = New System.Drawing.Point(3, 3)
        Me.GBoxMüdYrd.Name = "GBoxMüdYrd"
        Me.GBoxMüdYrd.Size = New System.Drawing.Size(704, 230)
        Me.GBoxMüdYrd.TabIndex = 0
        Me.GBoxMüdYrd.TabStop = False
        Me.GBoxMüdYrd.Text = "MÜDÜR YARDIMCILARININ NÖBET GÜNLERİ"
        '
        'BtnMüdYrdYerleştir
        '
        Me.BtnMüdYrdYerleştir.BackColor = System.Drawing.Color.White
        Me.BtnMüdYrdYerleştir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnMüdYrdYerleştir.Location = New System.Drawing.Point(6, 16)
        Me.BtnMüdYrdYerleştir.Name = "BtnMüdYrdYerleştir"
        Me.BtnMüdYrdYerleştir.Size = New System.Drawing.Size(150, 36)
        Me.BtnMüdYrdYerleştir.TabIndex = 0
        Me.BtnMüdYrdYerleştir.Text = "MÜDÜR YRD. YERLEŞTİR"
        Me.BtnMüdYrdYerleştir.UseVisualStyleBackColor = False
        '
        'BtnKaydet2
        '
        Me.BtnKaydet2.BackColor = System.Drawing.Color.White
        Me.BtnKaydet2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnKaydet2.Location = New System.Drawing.Point(162, 16)
        Me.BtnKaydet2.Name = "BtnKaydet2"
        Me.BtnKaydet2.Size = New System.Drawing.Size(150, 36)
        Me.BtnKaydet2.TabIndex = 1
        Me.BtnKaydet2.Text = "KAYDET"
        Me.BtnKaydet2.UseVisualStyleBackColor = False
        '
        'BtnSilMüdYrd
        '
        Me.BtnSilMüdYrd.BackColor = System.Drawing.Color.White
        Me.BtnSilMüdYrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnSilMüdYrd.Location = New System.Drawing.Point(318, 16)
        Me.BtnSilMüdYrd.Name = "BtnSilMüdYrd"
        Me.BtnSilMüdYrd.Size = New System.Drawing.Size(150, 36)
        Me.BtnSilMüdYrd.TabIndex = 2
        Me.BtnSilMüdYrd.Text = "SİL"
        Me.BtnSilMüdYrd.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BtnMüdYrdYerleştir)
        Me.GroupBox9.Controls.Add(Me.BtnKaydet2)
        Me.GroupBox9.Controls.Add(Me.BtnSilMüdYrd)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 481)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(704, 58)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = ""
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn15.HeaderText = "SR"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn16.HeaderText = "TARİH"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn17.HeaderText = "GÜN"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.FillWeight = 90.0!
        Me.DataGridViewTextBoxColumn18.HeaderText = "NÖBETÇİ MÜDÜR YARDIMCISI"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'GridNöbetciMüdYrd
        '
        Me.GridNöbetciMüdYrd.AllowUserToAddRows = False
        Me.GridNöbetciMüdYrd.AllowUserToDeleteRows = False
        Me.GridNöbetciMüdYrd.AllowUserToResizeRows = False
        Me.GridNöbetciMüdYrd.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridNöbetciMüdYrd.BackgroundColor = System.Drawing.Color.White
        Me.GridNöbetciMüdYrd.ColumnHeadersHeight = 24
        Me.GridNöbetciMüdYrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridNöbetciMüdYrd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.GridNöbetciMüdYrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridNöbetciMüdYrd.Location = New System.Drawing.Point(3, 16)
        Me.GridNöbetciMüdYrd.MultiSelect = False
        Me.GridNöbetciMüdYrd.Name = "GridNöbetciMüdYrd"
        Me.GridNöbetciMüdYrd.ReadOnly = True
        Me.GridNöbetciMüdYrd.RowHeadersVisible = False
        Me.GridNöbetciMüdYrd.Size = New System.Drawing.Size(698, 229)
        Me.GridNöbetciMüdYrd.TabIndex = 0
        '
        'GBoxNöbetYerleriMY
        '
        Me.GBoxNöbetYerleriMY.Controls.Add(Me.GridNöbetciMüdYrd)
        Me.GBoxNöbetYerleriMY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBoxNöbetYerleriMY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GBoxNöbetYerleriMY.Location = New System.Drawing.Point(3, 233)
        Me.GBoxNöbetYerleriMY.Name = "GBoxNöbetYerleriMY"
        Me.GBoxNöbetYerleriMY.Size = New System.Drawing.Size(704, 248)
        Me.GBoxNöbetYerleriMY.TabIndex = 0
        Me.GBoxNöbetYerleriMY.TabStop = False
        Me.GBoxNöbetYerleriMY.Text = "NÖBETÇİ MÜDÜR YARDIMCILARI"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GBoxNöbetYerleriMY)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GBoxMüdYrd)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(710, 542)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "MÜDÜR YARDIMCISI NÖBETLERİ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(718, 568)
        Me.TabControl1.TabIndex = 0
        '
        'BtnYazdirTekTablo
        '
        Me.BtnYazdirTekTablo.BackColor = System.Drawing.Color.White
        Me.BtnYazdirTekTablo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYazdirTekTablo.Location = New System.Drawing.Point(6, 16)
        Me.BtnYazdirTekTablo.Name = "BtnYazdirTekTablo"
        Me.BtnYazdirTekTablo.Size = New System.Drawing.Size(114, 36)
        Me.BtnYazdirTekTablo.TabIndex = 0
        Me.BtnYazdirTekTablo.Text = "TEK TABLO YAZDIR"
        Me.BtnYazdirTekTablo.UseVisualStyleBackColor = False
        '
        'BtnYazdırTümHaftalar
        '
        Me.BtnYazdırTümHaftalar.BackColor = System.Drawing.Color.White
        Me.BtnYazdırTümHaftalar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYazdırTümHaftalar.Location = New System.Drawing.Point(124, 16)
        Me.BtnYazdırTümHaftalar.Name = "BtnYazdırTümHaftalar"
        Me.BtnYazdırTümHaftalar.Size = New System.Drawing.Size(114, 36)
        Me.BtnYazdırTümHaftalar.TabIndex = 1
        Me.BtnYazdırTümHaftalar.Text = "TÜM HAFTALARI YAZDIR"
        Me.BtnYazdırTümHaftalar.UseVisualStyleBackColor = False
        '
        'BtnYazdirNöbetDefteri
        '
        Me.BtnYazdirNöbetDefteri.BackColor = System.Drawing.Color.White
        Me.BtnYazdirNöbetDefteri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYazdirNöbetDefteri.Location = New System.Drawing.Point(242, 16)
        Me.BtnYazdirNöbetDefteri.Name = "BtnYazdirNöbetDefteri"
        Me.BtnYazdirNöbetDefteri.Size = New System.Drawing.Size(114, 36)
        Me.BtnYazdirNöbetDefteri.TabIndex = 2
        Me.BtnYazdirNöbetDefteri.Text = "NÖBET DEFTERİ YAZDIR"
        Me.BtnYazdirNöbetDefteri.UseVisualStyleBackColor = False
        '
        'BtnYazİmzaSirküsü
        '
        Me.BtnYazİmzaSirküsü.BackColor = System.Drawing.Color.White
        Me.BtnYazİmzaSirküsü.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnYazİmzaSirküsü.Location = New System.Drawing.Point(360, 16)
        Me.BtnYazİmzaSirküsü.Name = "BtnYazİmzaSirküsü"
        Me.BtnYazİmzaSirküsü.Size = New System.Drawing.Size(114, 36)
        Me.BtnYazİmzaSirküsü.TabIndex = 3
        Me.BtnYazİmzaSirküsü.Text = "İMZA SİRKÜSÜ YAZDIR"
        Me.BtnYazİmzaSirküsü.UseVisualStyleBackColor = False
        '
        'BtnKaydet
        '
        Me.BtnKaydet.BackColor = System.Drawing.Color.White
        Me.BtnKaydet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnKaydet.Location = New System.Drawing.Point(478, 16)
        Me.BtnKaydet.Name = "BtnKaydet"
        Me.BtnKaydet.Size = New System.Drawing.Size(114, 36)
        Me.BtnKaydet.TabIndex = 4
        Me.BtnKaydet.Text = "KAYDET"
        Me.BtnKaydet.UseVisualStyleBackColor = False
        '
        'BtnKapat
        '
        Me.BtnKapat.BackColor = System.Drawing.Color.White
        Me.BtnKapat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnKapat.Location = New System.Drawing.Point(596, 16)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(114, 36)
        Me.BtnKapat.TabIndex = 5
        Me.BtnKapat.Text = "KAPAT"
        Me.BtnKapat.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnYazdirTekTablo)
        Me.GroupBox2.Controls.Add(Me.BtnYazdırTümHaftalar)
        Me.GroupBox2.Controls.Add(Me.BtnYazdirNöbetDefteri)
        Me.GroupBox2.Controls.Add(Me.BtnYazİmzaSirküsü)
        Me.GroupBox2.Controls.Add(Me.BtnKaydet)
        Me.GroupBox2.Controls.Add(Me.BtnKapat)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 584)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(718, 74)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TabControl1)
        Me.GroupBox6.Controls.Add(Me.GroupBox2)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(400, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(724, 661)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = ""
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "SR"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "NÖBET YERİ"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "PAZARTESİ"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "SALI"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "ÇARŞAMBA"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "PERŞEMBE"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "CUMA"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "CUMARTESİ"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn10.HeaderText = "PAZAR"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'GridNöbetTablosu
        '
        Me.GridNöbetTablosu.AllowUserToAddRows = False
        Me.GridNöbetTablosu.AllowUserToDeleteRows = False
        Me.GridNöbetTablosu.AllowUserToResizeRows = False
        Me.GridNöbetTablosu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridNöbetTablosu.BackgroundColor = System.Drawing.Color.White
        Me.GridNöbetTablosu.ColumnHeadersHeight = 24
        Me.GridNöbetTablosu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridNöbetTablosu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.GridNöbetTablosu.Location = New System.Drawing.Point(6, 16)
        Me.GridNöbetTablosu.MultiSelect = False
        Me.GridNöbetTablosu.Name = "GridNöbetTablosu"
        Me.GridNöbetTablosu.ReadOnly = True
        Me.GridNöbetTablosu.RowHeadersVisible = False
        Me.GridNöbetTablosu.Size = New System.Drawing.Size(300, 100)
        Me.GridNöbetTablosu.TabIndex = 0
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.FillWeight = 20.0!
        Me.DataGridViewTextBoxColumn19.HeaderText = "SR"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.FillWeight = 33.0!
        Me.DataGridViewTextBoxColumn20.HeaderText = "TARİH"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.FillWeight = 33.0!
        Me.DataGridViewTextBoxColumn21.HeaderText = "GÜN"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'GridTarihler
        '
        Me.GridTarihler.AllowUserToAddRows = False
        Me.GridTarihler.AllowUserToDeleteRows = False
        Me.GridTarihler.AllowUserToResizeRows = False
        Me.GridTarihler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridTarihler.BackgroundColor = System.Drawing.Color.White
        Me.GridTarihler.ColumnHeadersHeight = 24
        Me.GridTarihler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridTarihler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        Me.GridTarihler.Location = New System.Drawing.Point(312, 16)
        Me.GridTarihler.MultiSelect = False
        Me.GridTarihler.Name = "GridTarihler"
        Me.GridTarihler.ReadOnly = True
        Me.GridTarihler.RowHeadersVisible = False
        Me.GridTarihler.Size = New System.Drawing.Size(300, 100)
        Me.GridTarihler.TabIndex = 0
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn22.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn23.HeaderText = "ADI SOYADI"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn24.HeaderText = "NÖBET GÜNÜ VE YERİ"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn26.HeaderText = "TARİH"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn27.HeaderText = "İMZA"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        '
        'GridNöbetSirkü
        '
        Me.GridNöbetSirkü.AllowUserToAddRows = False
        Me.GridNöbetSirkü.AllowUserToDeleteRows = False
        Me.GridNöbetSirkü.AllowUserToResizeRows = False
        Me.GridNöbetSirkü.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridNöbetSirkü.BackgroundColor = System.Drawing.Color.White
        Me.GridNöbetSirkü.ColumnHeadersHeight = 24
        Me.GridNöbetSirkü.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridNöbetSirkü.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27})
        Me.GridNöbetSirkü.Location = New System.Drawing.Point(618, 16)
        Me.GridNöbetSirkü.MultiSelect = False
        Me.GridNöbetSirkü.Name = "GridNöbetSirkü"
        Me.GridNöbetSirkü.ReadOnly = True
        Me.GridNöbetSirkü.RowHeadersVisible = False
        Me.GridNöbetSirkü.Size = New System.Drawing.Size(300, 100)
        Me.GridNöbetSirkü.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GridNöbetTablosu)
        Me.GroupBox1.Controls.Add(Me.GridTarihler)
        Me.GroupBox1.Controls.Add(Me.GridNöbetSirkü)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(924, 122)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        Me.GroupBox1.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn25.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn28.HeaderText = "YER KODU"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn29.HeaderText = "NÖBET YERİ"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        '
        'GridYerler
        '
        Me.GridYerler.AllowUserToAddRows = False
        Me.GridYerler.AllowUserToDeleteRows = False
        Me.GridYerler.AllowUserToResizeRows = False
        Me.GridYerler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridYerler.BackgroundColor = System.Drawing.Color.White
        Me.GridYerler.ColumnHeadersHeight = 24
        Me.GridYerler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridYerler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29})
        Me.GridYerler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridYerler.Location = New System.Drawing.Point(3, 16)
        Me.GridYerler.MultiSelect = False
        Me.GridYerler.Name = "GridYerler"
        Me.GridYerler.ReadOnly = True
        Me.GridYerler.RowHeadersVisible = False
        Me.GridYerler.Size = New System.Drawing.Size(294, 81)
        Me.GridYerler.TabIndex = 0
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GridYerler)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(300, 100)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(12, 140)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(306, 119)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = ""
        Me.GroupBox11.Visible = False
        '
        'Frm6NöbetYeriBelirleme
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MintCream
        Me.ClientSize = New System.Drawing.Size(1124, 661)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GBoxÖgrt)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox11)
        Me.Name = "Frm6NöbetYeriBelirleme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NÖBET YERİ BELİRLEME"
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.GridYerler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridNöbetSirkü, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTarihler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridNöbetTablosu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GBoxNöbetYerleriMY.ResumeLayout(False)
        CType(Me.GridNöbetciMüdYrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GBoxMüdYrd.ResumeLayout(False)
        CType(Me.GridMüdYrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GBoxButonlar.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GBoxNöbetYerleriÖgrt.ResumeLayout(False)
        CType(Me.GridNöbetYerleri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.GridHaftalar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridHaftalarDönem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxÖgrt.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.GridÖgretmenler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuMüdYrdYerlestir.ResumeLayout(False)
        Me.MenuNöbetSil.ResumeLayout(False)
        Me.MenuMüdYrd.ResumeLayout(False)
        Me.MenuÖgrt.ResumeLayout(False)
        Me.ResumeLayout(False)


    End Sub

    Friend WithEvents ımageList1 As ImageList
    Friend WithEvents MenuÖgrt As ContextMenuStrip
    Friend WithEvents SabitleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SabitiKaldirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MenuMüdYrd As ContextMenuStrip
    Friend WithEvents MenuDegistir As ToolStripMenuItem
    Friend WithEvents MenuSil As ToolStripMenuItem
    Friend WithEvents GBoxÖgrt As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GridÖgretmenler As DataGridView
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents GBoxNöbetYerleriÖgrt As GroupBox
    Friend WithEvents BtnYukariPAZ As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiPAZ As System.Windows.Forms.Button
    Friend WithEvents BtnYukariCMT As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiCMT As System.Windows.Forms.Button
    Friend WithEvents BtnYukariCUM As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiCUM As System.Windows.Forms.Button
    Friend WithEvents BtnYukariPER As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiPER As System.Windows.Forms.Button
    Friend WithEvents BtnYukariCAR As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiCAR As System.Windows.Forms.Button
    Friend WithEvents BtnYukariSAL As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiSAL As System.Windows.Forms.Button
    Friend WithEvents BtnYukariPZT As System.Windows.Forms.Button
    Friend WithEvents BtnAsagiPZT As System.Windows.Forms.Button
    Friend WithEvents GridNöbetYerleri As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents GBoxButonlar As GroupBox
    Friend WithEvents BtnYukari As Button
    Friend WithEvents BtnTemizle As Button
    Friend WithEvents BtnAsagi As Button
    Friend WithEvents RBTNhafta6 As RadioButton
    Friend WithEvents RBTNhafta5 As RadioButton
    Friend WithEvents RBTNhafta4 As RadioButton
    Friend WithEvents BtnSilÖgrt As Button
    Friend WithEvents RBTNhafta3 As RadioButton
    Friend WithEvents BtnDigerHaftaAktar As Button
    Friend WithEvents RBTNhafta2 As RadioButton
End Class
