Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.TabHome = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.TabAbout = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panAktiv = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStavAktivace = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAktivovat = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgressBar1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.panAktual = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPcVerze = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblWebVerze = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnStáhnouNovouVerzi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup10 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel35 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStatSumStart = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel33 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStatLastStart = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel45 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAItems = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel46 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblBItems = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel48 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPoměr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup6 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rtbBox = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.KryptonGroup7 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.KryptonGroup11 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblPovolené = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbSeznam = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.lblBlokované = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbBlocked = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonGroup12 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel39 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbStatistika = New DevExpress.XtraEditors.ProgressBarControl()
        Me.KryptonLabel36 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup13 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblPodrobnosti = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lblNázev = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel43 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblFullPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel37 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblClearPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel40 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.chbFA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.chbFC = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.chbRA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.chbRC = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonLabel41 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.chbUnBlocked = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbBlocked = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbReseter = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonLabel44 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDetail02 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel47 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDetail03 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel49 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnZakázat = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPovolit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup14 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel42 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbOnTop = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbInTask = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbHideToSysTray = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.numOpacity = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup15 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel38 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel105 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonComboBox3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.panSetZměny = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSetSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanActZadávání = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbActOverMail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbActOverKlic = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.btnOverKlic = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblActOverKlice = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup8 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup9 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonCheckSet1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.KryptonCheckSet2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.timActZapisovaniAktivace = New System.Windows.Forms.Timer(Me.components)
        Me.bgwActDateDown = New System.ComponentModel.BackgroundWorker()
        Me.timKontrolaAktualizace = New System.Windows.Forms.Timer(Me.components)
        Me.timNeaktivováno = New System.Windows.Forms.Timer(Me.components)
        Me.timZápisJumplistu = New System.Windows.Forms.Timer(Me.components)
        Me.niNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.bgwLoadWeb = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.KryptonPanel1.SuspendLayout()
        Me.XtraTabControl2.SuspendLayout()
        Me.TabHome.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.TabAbout.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.panAktiv.SuspendLayout()
        Me.panAktiv.Panel.SuspendLayout()
        Me.panAktual.SuspendLayout()
        Me.panAktual.Panel.SuspendLayout()
        Me.KryptonGroup10.SuspendLayout()
        Me.KryptonGroup10.Panel.SuspendLayout()
        Me.KryptonGroup6.SuspendLayout()
        Me.KryptonGroup6.Panel.SuspendLayout()
        Me.KryptonGroup7.SuspendLayout()
        Me.KryptonGroup7.Panel.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.KryptonGroup11.SuspendLayout()
        Me.KryptonGroup11.Panel.SuspendLayout()
        Me.KryptonGroup12.SuspendLayout()
        Me.KryptonGroup12.Panel.SuspendLayout()
        Me.KryptonGroup13.SuspendLayout()
        Me.KryptonGroup13.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup14.SuspendLayout()
        Me.KryptonGroup14.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup15.SuspendLayout()
        Me.KryptonGroup15.Panel.SuspendLayout()
        Me.panSetZměny.SuspendLayout()
        Me.panSetZměny.Panel.SuspendLayout()
        Me.KryptonGroup5.SuspendLayout()
        Me.KryptonGroup5.Panel.SuspendLayout()
        Me.KryptonGroup4.SuspendLayout()
        Me.KryptonGroup4.Panel.SuspendLayout()
        Me.PanActZadávání.SuspendLayout()
        Me.PanActZadávání.Panel.SuspendLayout()
        Me.KryptonGroup8.SuspendLayout()
        Me.KryptonGroup8.Panel.SuspendLayout()
        Me.KryptonGroup9.SuspendLayout()
        Me.KryptonGroup9.Panel.SuspendLayout()
        Me.KryptonPanel2.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.XtraTabControl2)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(784, 521)
        Me.KryptonPanel1.TabIndex = 0
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabHome, Me.XtraTabPage2, Me.TabSettings, Me.TabAbout})
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.Size = New System.Drawing.Size(784, 521)
        Me.XtraTabControl2.TabIndex = 0
        '
        'TabHome
        '
        Me.TabHome.Controls.Add(Me.KryptonGroup2)
        Me.TabHome.Controls.Add(Me.panAktiv)
        Me.TabHome.Controls.Add(Me.panAktual)
        Me.TabHome.Controls.Add(Me.KryptonGroup10)
        Me.TabHome.Controls.Add(Me.KryptonGroup6)
        Me.TabHome.Controls.Add(Me.KryptonGroup7)
        Me.TabHome.Location = New System.Drawing.Point(4, 22)
        Me.TabHome.Name = "TabHome"
        Me.TabHome.Size = New System.Drawing.Size(776, 495)
        Me.TabHome.Text = "Domů"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup2.Location = New System.Drawing.Point(8, 8)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.Size = New System.Drawing.Size(758, 40)
        Me.KryptonGroup2.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(400, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "Přehled programu a jeho stavu"
        '
        'panAktiv
        '
        Me.panAktiv.Panel.Controls.Add(Me.KryptonLabel2)
        Me.panAktiv.Panel.Controls.Add(Me.lblStavAktivace)
        Me.panAktiv.Panel.Controls.Add(Me.btnAktivovat)
        Me.panAktiv.Panel.Controls.Add(Me.ProgressBar1)
        Me.panAktiv.Location = New System.Drawing.Point(8, 56)
        Me.panAktiv.Name = "panAktiv"
        Me.panAktiv.Size = New System.Drawing.Size(375, 130)
        Me.panAktiv.TabIndex = 1
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "Aktivace"
        '
        'lblStavAktivace
        '
        Me.lblStavAktivace.Location = New System.Drawing.Point(8, 30)
        Me.lblStavAktivace.Name = "lblStavAktivace"
        Me.lblStavAktivace.Size = New System.Drawing.Size(355, 40)
        Me.lblStavAktivace.TabIndex = 1
        '
        'btnAktivovat
        '
        Me.btnAktivovat.Location = New System.Drawing.Point(8, 86)
        Me.btnAktivovat.Name = "btnAktivovat"
        Me.btnAktivovat.Size = New System.Drawing.Size(150, 28)
        Me.btnAktivovat.TabIndex = 2
        Me.btnAktivovat.Text = "Aktivovat online"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Location = New System.Drawing.Point(170, 92)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(190, 18)
        Me.ProgressBar1.TabIndex = 3
        '
        'panAktual
        '
        Me.panAktual.Panel.Controls.Add(Me.KryptonLabel3)
        Me.panAktual.Panel.Controls.Add(Me.KryptonLabel16)
        Me.panAktual.Panel.Controls.Add(Me.lblPcVerze)
        Me.panAktual.Panel.Controls.Add(Me.KryptonLabel17)
        Me.panAktual.Panel.Controls.Add(Me.lblWebVerze)
        Me.panAktual.Panel.Controls.Add(Me.btnStáhnouNovouVerzi)
        Me.panAktual.Location = New System.Drawing.Point(391, 56)
        Me.panAktual.Name = "panAktual"
        Me.panAktual.Size = New System.Drawing.Size(375, 130)
        Me.panAktual.TabIndex = 2
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel3.TabIndex = 0
        Me.KryptonLabel3.Text = "Aktualizace"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(8, 32)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel16.TabIndex = 1
        Me.KryptonLabel16.Text = "Verze v PC:"
        '
        'lblPcVerze
        '
        Me.lblPcVerze.Location = New System.Drawing.Point(120, 32)
        Me.lblPcVerze.Name = "lblPcVerze"
        Me.lblPcVerze.Size = New System.Drawing.Size(240, 20)
        Me.lblPcVerze.TabIndex = 2
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(8, 56)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel17.TabIndex = 3
        Me.KryptonLabel17.Text = "Verze na webu:"
        '
        'lblWebVerze
        '
        Me.lblWebVerze.Location = New System.Drawing.Point(120, 56)
        Me.lblWebVerze.Name = "lblWebVerze"
        Me.lblWebVerze.Size = New System.Drawing.Size(240, 20)
        Me.lblWebVerze.TabIndex = 4
        '
        'btnStáhnouNovouVerzi
        '
        Me.btnStáhnouNovouVerzi.Visible = False
        Me.btnStáhnouNovouVerzi.Location = New System.Drawing.Point(8, 86)
        Me.btnStáhnouNovouVerzi.Name = "btnStáhnouNovouVerzi"
        Me.btnStáhnouNovouVerzi.Size = New System.Drawing.Size(180, 28)
        Me.btnStáhnouNovouVerzi.TabIndex = 5
        Me.btnStáhnouNovouVerzi.Text = "Stáhnout novou verzi"
        '
        'KryptonGroup10
        '
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel35)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel32)
        Me.KryptonGroup10.Panel.Controls.Add(Me.lblStatSumStart)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel33)
        Me.KryptonGroup10.Panel.Controls.Add(Me.lblStatLastStart)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel34)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel45)
        Me.KryptonGroup10.Panel.Controls.Add(Me.lblAItems)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel46)
        Me.KryptonGroup10.Panel.Controls.Add(Me.lblBItems)
        Me.KryptonGroup10.Panel.Controls.Add(Me.KryptonLabel48)
        Me.KryptonGroup10.Panel.Controls.Add(Me.lblPoměr)
        Me.KryptonGroup10.Location = New System.Drawing.Point(8, 194)
        Me.KryptonGroup10.Name = "KryptonGroup10"
        Me.KryptonGroup10.Size = New System.Drawing.Size(375, 190)
        Me.KryptonGroup10.TabIndex = 3
        '
        'KryptonLabel35
        '
        Me.KryptonLabel35.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel35.Name = "KryptonLabel35"
        Me.KryptonLabel35.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel35.TabIndex = 0
        Me.KryptonLabel35.Text = "Statistika"
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.Location = New System.Drawing.Point(8, 32)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel32.TabIndex = 1
        Me.KryptonLabel32.Text = "Počet spuštění:"
        '
        'lblStatSumStart
        '
        Me.lblStatSumStart.Location = New System.Drawing.Point(160, 32)
        Me.lblStatSumStart.Name = "lblStatSumStart"
        Me.lblStatSumStart.Size = New System.Drawing.Size(200, 20)
        Me.lblStatSumStart.TabIndex = 2
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.Location = New System.Drawing.Point(8, 56)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel33.TabIndex = 3
        Me.KryptonLabel33.Text = "Poslední spuštění:"
        '
        'lblStatLastStart
        '
        Me.lblStatLastStart.Location = New System.Drawing.Point(160, 56)
        Me.lblStatLastStart.Name = "lblStatLastStart"
        Me.lblStatLastStart.Size = New System.Drawing.Size(200, 20)
        Me.lblStatLastStart.TabIndex = 4
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.Location = New System.Drawing.Point(8, 86)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel34.TabIndex = 5
        Me.KryptonLabel34.Text = "Programy po spuštění"
        '
        'KryptonLabel45
        '
        Me.KryptonLabel45.Location = New System.Drawing.Point(8, 110)
        Me.KryptonLabel45.Name = "KryptonLabel45"
        Me.KryptonLabel45.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel45.TabIndex = 6
        Me.KryptonLabel45.Text = "Povolené:"
        '
        'lblAItems
        '
        Me.lblAItems.Location = New System.Drawing.Point(160, 110)
        Me.lblAItems.Name = "lblAItems"
        Me.lblAItems.Size = New System.Drawing.Size(200, 20)
        Me.lblAItems.TabIndex = 7
        '
        'KryptonLabel46
        '
        Me.KryptonLabel46.Location = New System.Drawing.Point(8, 134)
        Me.KryptonLabel46.Name = "KryptonLabel46"
        Me.KryptonLabel46.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel46.TabIndex = 8
        Me.KryptonLabel46.Text = "Blokované:"
        '
        'lblBItems
        '
        Me.lblBItems.Location = New System.Drawing.Point(160, 134)
        Me.lblBItems.Name = "lblBItems"
        Me.lblBItems.Size = New System.Drawing.Size(200, 20)
        Me.lblBItems.TabIndex = 9
        '
        'KryptonLabel48
        '
        Me.KryptonLabel48.Location = New System.Drawing.Point(8, 158)
        Me.KryptonLabel48.Name = "KryptonLabel48"
        Me.KryptonLabel48.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel48.TabIndex = 10
        Me.KryptonLabel48.Text = "Podíl povolených:"
        '
        'lblPoměr
        '
        Me.lblPoměr.Location = New System.Drawing.Point(160, 158)
        Me.lblPoměr.Name = "lblPoměr"
        Me.lblPoměr.Size = New System.Drawing.Size(200, 20)
        Me.lblPoměr.TabIndex = 11
        '
        'KryptonGroup6
        '
        Me.KryptonGroup6.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup6.Panel.Controls.Add(Me.rtbBox)
        Me.KryptonGroup6.Location = New System.Drawing.Point(391, 194)
        Me.KryptonGroup6.Name = "KryptonGroup6"
        Me.KryptonGroup6.Size = New System.Drawing.Size(375, 200)
        Me.KryptonGroup6.TabIndex = 4
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Text = "Historie změn"
        '
        'rtbBox
        '
        Me.rtbBox.Location = New System.Drawing.Point(8, 30)
        Me.rtbBox.Name = "rtbBox"
        Me.rtbBox.Size = New System.Drawing.Size(355, 160)
        Me.rtbBox.TabIndex = 1
        '
        'KryptonGroup7
        '
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton7)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup7.Location = New System.Drawing.Point(391, 400)
        Me.KryptonGroup7.Name = "KryptonGroup7"
        Me.KryptonGroup7.Size = New System.Drawing.Size(375, 86)
        Me.KryptonGroup7.TabIndex = 5
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(8, 8)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(170, 28)
        Me.KryptonButton6.TabIndex = 0
        Me.KryptonButton6.Text = "Vymazat historii"
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(190, 8)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Size = New System.Drawing.Size(170, 28)
        Me.KryptonButton7.TabIndex = 1
        Me.KryptonButton7.Text = "Uložit historii"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(8, 44)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel7.TabIndex = 2
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(190, 44)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel9.TabIndex = 3
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(300, 44)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel10.TabIndex = 4
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainer1)
        Me.XtraTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(776, 495)
        Me.XtraTabPage2.Text = "Po spuštění"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.KryptonGroup11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonGroup13)
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonGroup3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnZakázat)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnPovolit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonButton5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonButton4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonGroup14)
        Me.SplitContainer1.Size = New System.Drawing.Size(776, 495)
        Me.SplitContainer1.SplitterDistance = 214
        Me.SplitContainer1.TabIndex = 0
        '
        'KryptonGroup11
        '
        Me.KryptonGroup11.Panel.Controls.Add(Me.lblPovolené)
        Me.KryptonGroup11.Panel.Controls.Add(Me.lbSeznam)
        Me.KryptonGroup11.Panel.Controls.Add(Me.lblBlokované)
        Me.KryptonGroup11.Panel.Controls.Add(Me.lbBlocked)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonGroup12)
        Me.KryptonGroup11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup11.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup11.Name = "KryptonGroup11"
        Me.KryptonGroup11.Size = New System.Drawing.Size(214, 495)
        Me.KryptonGroup11.TabIndex = 0
        '
        'lblPovolené
        '
        Me.lblPovolené.Location = New System.Drawing.Point(6, 6)
        Me.lblPovolené.Name = "lblPovolené"
        Me.lblPovolené.Size = New System.Drawing.Size(190, 20)
        Me.lblPovolené.TabIndex = 0
        '
        'lbSeznam
        '
        Me.lbSeznam.Location = New System.Drawing.Point(6, 28)
        Me.lbSeznam.Name = "lbSeznam"
        Me.lbSeznam.Size = New System.Drawing.Size(190, 200)
        Me.lbSeznam.TabIndex = 1
        '
        'lblBlokované
        '
        Me.lblBlokované.Location = New System.Drawing.Point(6, 236)
        Me.lblBlokované.Name = "lblBlokované"
        Me.lblBlokované.Size = New System.Drawing.Size(190, 20)
        Me.lblBlokované.TabIndex = 2
        '
        'lbBlocked
        '
        Me.lbBlocked.Location = New System.Drawing.Point(6, 258)
        Me.lbBlocked.Name = "lbBlocked"
        Me.lbBlocked.Size = New System.Drawing.Size(190, 150)
        Me.lbBlocked.TabIndex = 3
        '
        'KryptonGroup12
        '
        Me.KryptonGroup12.Panel.Controls.Add(Me.KryptonLabel39)
        Me.KryptonGroup12.Panel.Controls.Add(Me.pbStatistika)
        Me.KryptonGroup12.Panel.Controls.Add(Me.KryptonLabel36)
        Me.KryptonGroup12.Location = New System.Drawing.Point(6, 416)
        Me.KryptonGroup12.Name = "KryptonGroup12"
        Me.KryptonGroup12.Size = New System.Drawing.Size(190, 62)
        Me.KryptonGroup12.TabIndex = 4
        '
        'KryptonLabel39
        '
        Me.KryptonLabel39.Location = New System.Drawing.Point(6, 6)
        Me.KryptonLabel39.Name = "KryptonLabel39"
        Me.KryptonLabel39.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel39.TabIndex = 0
        Me.KryptonLabel39.Text = "Podíl blokovaných (%):"
        '
        'pbStatistika
        '
        Me.pbStatistika.Location = New System.Drawing.Point(6, 30)
        Me.pbStatistika.Name = "pbStatistika"
        Me.pbStatistika.Size = New System.Drawing.Size(170, 18)
        Me.pbStatistika.TabIndex = 1
        '
        'KryptonLabel36
        '
        Me.KryptonLabel36.Location = New System.Drawing.Point(6, 50)
        Me.KryptonLabel36.Name = "KryptonLabel36"
        Me.KryptonLabel36.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel36.TabIndex = 2
        '
        'KryptonGroup13
        '
        Me.KryptonGroup13.Panel.Controls.Add(Me.lblPodrobnosti)
        Me.KryptonGroup13.Panel.Controls.Add(Me.PictureBox3)
        Me.KryptonGroup13.Panel.Controls.Add(Me.lblNázev)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonLabel43)
        Me.KryptonGroup13.Panel.Controls.Add(Me.lblFullPath)
        Me.KryptonGroup13.Panel.Controls.Add(Me.KryptonLabel37)
        Me.KryptonGroup13.Panel.Controls.Add(Me.lblClearPath)
        Me.KryptonGroup13.Location = New System.Drawing.Point(4, 4)
        Me.KryptonGroup13.Name = "KryptonGroup13"
        Me.KryptonGroup13.Size = New System.Drawing.Size(548, 150)
        Me.KryptonGroup13.TabIndex = 0
        '
        'lblPodrobnosti
        '
        Me.lblPodrobnosti.Location = New System.Drawing.Point(6, 6)
        Me.lblPodrobnosti.Name = "lblPodrobnosti"
        Me.lblPodrobnosti.Size = New System.Drawing.Size(200, 20)
        Me.lblPodrobnosti.TabIndex = 0
        Me.lblPodrobnosti.Text = "Podrobnosti"
        '
        'PictureBox3
        '
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.Location = New System.Drawing.Point(6, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 1
        '
        'lblNázev
        '
        Me.lblNázev.Location = New System.Drawing.Point(46, 38)
        Me.lblNázev.Name = "lblNázev"
        Me.lblNázev.Size = New System.Drawing.Size(490, 20)
        Me.lblNázev.TabIndex = 2
        Me.lblNázev.Text = "Program"
        '
        'KryptonLabel43
        '
        Me.KryptonLabel43.Location = New System.Drawing.Point(6, 72)
        Me.KryptonLabel43.Name = "KryptonLabel43"
        Me.KryptonLabel43.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel43.TabIndex = 3
        Me.KryptonLabel43.Text = "Cesta:"
        '
        'lblFullPath
        '
        Me.lblFullPath.Location = New System.Drawing.Point(70, 72)
        Me.lblFullPath.Name = "lblFullPath"
        Me.lblFullPath.Size = New System.Drawing.Size(466, 20)
        Me.lblFullPath.TabIndex = 4
        '
        'KryptonLabel37
        '
        Me.KryptonLabel37.Location = New System.Drawing.Point(6, 96)
        Me.KryptonLabel37.Name = "KryptonLabel37"
        Me.KryptonLabel37.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel37.TabIndex = 5
        Me.KryptonLabel37.Text = "Složka:"
        '
        'lblClearPath
        '
        Me.lblClearPath.Location = New System.Drawing.Point(70, 96)
        Me.lblClearPath.Name = "lblClearPath"
        Me.lblClearPath.Size = New System.Drawing.Size(466, 20)
        Me.lblClearPath.TabIndex = 6
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel40)
        Me.KryptonGroup3.Panel.Controls.Add(Me.PictureBox4)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbFA)
        Me.KryptonGroup3.Panel.Controls.Add(Me.PictureBox5)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbFC)
        Me.KryptonGroup3.Panel.Controls.Add(Me.PictureBox6)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbRA)
        Me.KryptonGroup3.Panel.Controls.Add(Me.PictureBox7)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbRC)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel41)
        Me.KryptonGroup3.Panel.Controls.Add(Me.PictureBox8)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbUnBlocked)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbBlocked)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chbReseter)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel44)
        Me.KryptonGroup3.Panel.Controls.Add(Me.lblDetail02)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel47)
        Me.KryptonGroup3.Panel.Controls.Add(Me.lblDetail03)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel49)
        Me.KryptonGroup3.Location = New System.Drawing.Point(4, 160)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        Me.KryptonGroup3.Size = New System.Drawing.Size(548, 140)
        Me.KryptonGroup3.TabIndex = 1
        '
        'KryptonLabel40
        '
        Me.KryptonLabel40.Location = New System.Drawing.Point(6, 6)
        Me.KryptonLabel40.Name = "KryptonLabel40"
        Me.KryptonLabel40.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel40.TabIndex = 0
        Me.KryptonLabel40.Text = "Zdroj"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(6, 30)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 1
        '
        'chbFA
        '
        Me.chbFA.Location = New System.Drawing.Point(26, 28)
        Me.chbFA.Name = "chbFA"
        Me.chbFA.Size = New System.Drawing.Size(120, 26)
        Me.chbFA.TabIndex = 2
        Me.chbFA.Text = "Složka (všichni)"
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(150, 30)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabIndex = 3
        '
        'chbFC
        '
        Me.chbFC.Location = New System.Drawing.Point(170, 28)
        Me.chbFC.Name = "chbFC"
        Me.chbFC.Size = New System.Drawing.Size(120, 26)
        Me.chbFC.TabIndex = 4
        Me.chbFC.Text = "Složka (uživatel)"
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(294, 30)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 5
        '
        'chbRA
        '
        Me.chbRA.Location = New System.Drawing.Point(314, 28)
        Me.chbRA.Name = "chbRA"
        Me.chbRA.Size = New System.Drawing.Size(100, 26)
        Me.chbRA.TabIndex = 6
        Me.chbRA.Text = "Registr HKLM"
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(418, 30)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabIndex = 7
        '
        'chbRC
        '
        Me.chbRC.Location = New System.Drawing.Point(438, 28)
        Me.chbRC.Name = "chbRC"
        Me.chbRC.Size = New System.Drawing.Size(100, 26)
        Me.chbRC.TabIndex = 8
        Me.chbRC.Text = "Registr HKCU"
        '
        'KryptonLabel41
        '
        Me.KryptonLabel41.Location = New System.Drawing.Point(6, 62)
        Me.KryptonLabel41.Name = "KryptonLabel41"
        Me.KryptonLabel41.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel41.TabIndex = 9
        Me.KryptonLabel41.Text = "Stav"
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(6, 88)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.TabIndex = 10
        '
        'chbUnBlocked
        '
        Me.chbUnBlocked.Location = New System.Drawing.Point(26, 84)
        Me.chbUnBlocked.Name = "chbUnBlocked"
        Me.chbUnBlocked.Size = New System.Drawing.Size(120, 26)
        Me.chbUnBlocked.TabIndex = 11
        Me.chbUnBlocked.Text = "Povolený"
        '
        'chbBlocked
        '
        Me.chbBlocked.Location = New System.Drawing.Point(170, 84)
        Me.chbBlocked.Name = "chbBlocked"
        Me.chbBlocked.Size = New System.Drawing.Size(120, 26)
        Me.chbBlocked.TabIndex = 12
        Me.chbBlocked.Text = "Blokovaný"
        '
        'chbReseter
        '
        Me.chbReseter.Visible = False
        Me.chbReseter.Location = New System.Drawing.Point(314, 84)
        Me.chbReseter.Name = "chbReseter"
        Me.chbReseter.Size = New System.Drawing.Size(100, 26)
        Me.chbReseter.TabIndex = 13
        '
        'KryptonLabel44
        '
        Me.KryptonLabel44.Location = New System.Drawing.Point(6, 112)
        Me.KryptonLabel44.Name = "KryptonLabel44"
        Me.KryptonLabel44.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel44.TabIndex = 14
        '
        'lblDetail02
        '
        Me.lblDetail02.Location = New System.Drawing.Point(150, 112)
        Me.lblDetail02.Name = "lblDetail02"
        Me.lblDetail02.Size = New System.Drawing.Size(100, 20)
        Me.lblDetail02.TabIndex = 15
        '
        'KryptonLabel47
        '
        Me.KryptonLabel47.Location = New System.Drawing.Point(294, 112)
        Me.KryptonLabel47.Name = "KryptonLabel47"
        Me.KryptonLabel47.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel47.TabIndex = 16
        '
        'lblDetail03
        '
        Me.lblDetail03.Location = New System.Drawing.Point(418, 112)
        Me.lblDetail03.Name = "lblDetail03"
        Me.lblDetail03.Size = New System.Drawing.Size(100, 20)
        Me.lblDetail03.TabIndex = 17
        '
        'KryptonLabel49
        '
        Me.KryptonLabel49.Location = New System.Drawing.Point(500, 112)
        Me.KryptonLabel49.Name = "KryptonLabel49"
        Me.KryptonLabel49.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel49.TabIndex = 18
        '
        'btnZakázat
        '
        Me.btnZakázat.Location = New System.Drawing.Point(4, 308)
        Me.btnZakázat.Name = "btnZakázat"
        Me.btnZakázat.Size = New System.Drawing.Size(130, 30)
        Me.btnZakázat.TabIndex = 2
        Me.btnZakázat.Text = "Zakázat"
        '
        'btnPovolit
        '
        Me.btnPovolit.Location = New System.Drawing.Point(142, 308)
        Me.btnPovolit.Name = "btnPovolit"
        Me.btnPovolit.Size = New System.Drawing.Size(130, 30)
        Me.btnPovolit.TabIndex = 3
        Me.btnPovolit.Text = "Povolit"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(280, 308)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(130, 30)
        Me.KryptonButton5.TabIndex = 4
        Me.KryptonButton5.Text = "Spustit"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(418, 308)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(130, 30)
        Me.KryptonButton4.TabIndex = 5
        Me.KryptonButton4.Text = "Obnovit"
        '
        'KryptonGroup14
        '
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel42)
        Me.KryptonGroup14.Panel.Controls.Add(Me.WebBrowser1)
        Me.KryptonGroup14.Location = New System.Drawing.Point(4, 346)
        Me.KryptonGroup14.Name = "KryptonGroup14"
        Me.KryptonGroup14.Size = New System.Drawing.Size(548, 145)
        Me.KryptonGroup14.TabIndex = 6
        '
        'KryptonLabel42
        '
        Me.KryptonLabel42.Location = New System.Drawing.Point(6, 6)
        Me.KryptonLabel42.Name = "KryptonLabel42"
        Me.KryptonLabel42.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel42.TabIndex = 0
        Me.KryptonLabel42.Text = "Novinky"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(6, 28)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(534, 118)
        Me.WebBrowser1.TabIndex = 1
        '
        'TabSettings
        '
        Me.TabSettings.Controls.Add(Me.KryptonGroup1)
        Me.TabSettings.Controls.Add(Me.KryptonGroup15)
        Me.TabSettings.Controls.Add(Me.panSetZměny)
        Me.TabSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Size = New System.Drawing.Size(776, 495)
        Me.TabSettings.Text = "Nastavení"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel18)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel19)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chbOnTop)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel21)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chbInTask)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel22)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chbHideToSysTray)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel23)
        Me.KryptonGroup1.Panel.Controls.Add(Me.numOpacity)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel20)
        Me.KryptonGroup1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Size = New System.Drawing.Size(758, 230)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel18.TabIndex = 0
        Me.KryptonLabel18.Text = "Okno programu"
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(8, 32)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(250, 20)
        Me.KryptonLabel19.TabIndex = 1
        Me.KryptonLabel19.Text = "Poloha okna:"
        '
        'chbOnTop
        '
        Me.chbOnTop.Location = New System.Drawing.Point(260, 32)
        Me.chbOnTop.Name = "chbOnTop"
        Me.chbOnTop.Size = New System.Drawing.Size(300, 20)
        Me.chbOnTop.TabIndex = 2
        Me.chbOnTop.Text = "Vždy navrchu"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(8, 58)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(250, 20)
        Me.KryptonLabel21.TabIndex = 3
        Me.KryptonLabel21.Text = "Hlavní panel:"
        '
        'chbInTask
        '
        Me.chbInTask.Checked = True
        Me.chbInTask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbInTask.Location = New System.Drawing.Point(260, 58)
        Me.chbInTask.Name = "chbInTask"
        Me.chbInTask.Size = New System.Drawing.Size(300, 20)
        Me.chbInTask.TabIndex = 4
        Me.chbInTask.Text = "Zobrazovat tlačítko na hlavním panelu"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(8, 84)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(250, 20)
        Me.KryptonLabel22.TabIndex = 5
        Me.KryptonLabel22.Text = "Oznamovací oblast:"
        '
        'chbHideToSysTray
        '
        Me.chbHideToSysTray.Location = New System.Drawing.Point(260, 84)
        Me.chbHideToSysTray.Name = "chbHideToSysTray"
        Me.chbHideToSysTray.Size = New System.Drawing.Size(300, 20)
        Me.chbHideToSysTray.TabIndex = 6
        Me.chbHideToSysTray.Text = "Při minimalizaci skrýt do oznamovací oblasti"
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(8, 116)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(250, 20)
        Me.KryptonLabel23.TabIndex = 7
        Me.KryptonLabel23.Text = "Průhlednost okna (%):"
        '
        'numOpacity
        '
        Me.numOpacity.Maximum = 100
        Me.numOpacity.Minimum = 20
        Me.numOpacity.TickFrequency = 10
        Me.numOpacity.Value = 100
        Me.numOpacity.Location = New System.Drawing.Point(260, 112)
        Me.numOpacity.Name = "numOpacity"
        Me.numOpacity.Size = New System.Drawing.Size(300, 45)
        Me.numOpacity.TabIndex = 8
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(8, 190)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel20.TabIndex = 9
        '
        'KryptonGroup15
        '
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonLabel38)
        Me.KryptonGroup15.Panel.Controls.Add(Me.PictureBox9)
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonLabel105)
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonComboBox3)
        Me.KryptonGroup15.Location = New System.Drawing.Point(8, 246)
        Me.KryptonGroup15.Name = "KryptonGroup15"
        Me.KryptonGroup15.Size = New System.Drawing.Size(758, 70)
        Me.KryptonGroup15.TabIndex = 1
        '
        'KryptonLabel38
        '
        Me.KryptonLabel38.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel38.Name = "KryptonLabel38"
        Me.KryptonLabel38.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel38.TabIndex = 0
        Me.KryptonLabel38.Text = "Po spuštění"
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(8, 34)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.TabIndex = 1
        '
        'KryptonLabel105
        '
        Me.KryptonLabel105.Location = New System.Drawing.Point(30, 34)
        Me.KryptonLabel105.Name = "KryptonLabel105"
        Me.KryptonLabel105.Size = New System.Drawing.Size(220, 20)
        Me.KryptonLabel105.TabIndex = 2
        Me.KryptonLabel105.Text = "Karta zobrazená po spuštění:"
        '
        'KryptonComboBox3
        '
        Me.KryptonComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KryptonComboBox3.Items.AddRange(New Object() {"Domů", "Po spuštění", "Nastavení", "O programu"})
        Me.KryptonComboBox3.Location = New System.Drawing.Point(260, 30)
        Me.KryptonComboBox3.Name = "KryptonComboBox3"
        Me.KryptonComboBox3.Size = New System.Drawing.Size(200, 21)
        Me.KryptonComboBox3.TabIndex = 3
        '
        'panSetZměny
        '
        Me.panSetZměny.Panel.Controls.Add(Me.KryptonLabel24)
        Me.panSetZměny.Panel.Controls.Add(Me.btnSetSave)
        Me.panSetZměny.Location = New System.Drawing.Point(8, 324)
        Me.panSetZměny.Name = "panSetZměny"
        Me.panSetZměny.Size = New System.Drawing.Size(758, 46)
        Me.panSetZměny.TabIndex = 2
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(8, 12)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(400, 20)
        Me.KryptonLabel24.TabIndex = 0
        Me.KryptonLabel24.Text = "Stav nastavení: Žádné změny"
        '
        'btnSetSave
        '
        Me.btnSetSave.Visible = False
        Me.btnSetSave.Location = New System.Drawing.Point(600, 8)
        Me.btnSetSave.Name = "btnSetSave"
        Me.btnSetSave.Size = New System.Drawing.Size(150, 28)
        Me.btnSetSave.TabIndex = 1
        Me.btnSetSave.Text = "Uložit nastavení"
        '
        'TabAbout
        '
        Me.TabAbout.Controls.Add(Me.KryptonGroup5)
        Me.TabAbout.Controls.Add(Me.KryptonGroup4)
        Me.TabAbout.Controls.Add(Me.KryptonGroup8)
        Me.TabAbout.Controls.Add(Me.KryptonGroup9)
        Me.TabAbout.Location = New System.Drawing.Point(4, 22)
        Me.TabAbout.Name = "TabAbout"
        Me.TabAbout.Size = New System.Drawing.Size(776, 495)
        Me.TabAbout.Text = "O programu"
        '
        'KryptonGroup5
        '
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonButton1)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonButton3)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonButton2)
        Me.KryptonGroup5.Location = New System.Drawing.Point(8, 8)
        Me.KryptonGroup5.Name = "KryptonGroup5"
        Me.KryptonGroup5.Size = New System.Drawing.Size(375, 200)
        Me.KryptonGroup5.TabIndex = 0
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel11.TabIndex = 0
        Me.KryptonLabel11.Text = "O programu"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(8, 32)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(355, 40)
        Me.KryptonLabel12.TabIndex = 1
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(8, 80)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(355, 20)
        Me.KryptonLabel13.TabIndex = 2
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(8, 110)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(170, 28)
        Me.KryptonButton1.TabIndex = 3
        Me.KryptonButton1.Text = "Domovská stránka"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(190, 110)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(170, 28)
        Me.KryptonButton3.TabIndex = 4
        Me.KryptonButton3.Text = "Web programu"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(8, 146)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(170, 28)
        Me.KryptonButton2.TabIndex = 5
        Me.KryptonButton2.Text = "Napsat e-mail"
        '
        'KryptonGroup4
        '
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup4.Panel.Controls.Add(Me.PanActZadávání)
        Me.KryptonGroup4.Location = New System.Drawing.Point(391, 8)
        Me.KryptonGroup4.Name = "KryptonGroup4"
        Me.KryptonGroup4.Size = New System.Drawing.Size(375, 200)
        Me.KryptonGroup4.TabIndex = 1
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel6.TabIndex = 0
        Me.KryptonLabel6.Text = "Manuální aktivace"
        '
        'PanActZadávání
        '
        Me.PanActZadávání.Panel.Controls.Add(Me.KryptonLabel5)
        Me.PanActZadávání.Panel.Controls.Add(Me.tbActOverMail)
        Me.PanActZadávání.Panel.Controls.Add(Me.KryptonLabel8)
        Me.PanActZadávání.Panel.Controls.Add(Me.tbActOverKlic)
        Me.PanActZadávání.Panel.Controls.Add(Me.btnOverKlic)
        Me.PanActZadávání.Panel.Controls.Add(Me.lblActOverKlice)
        Me.PanActZadávání.Location = New System.Drawing.Point(8, 32)
        Me.PanActZadávání.Name = "PanActZadávání"
        Me.PanActZadávání.Size = New System.Drawing.Size(355, 158)
        Me.PanActZadávání.TabIndex = 1
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(8, 10)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel5.TabIndex = 0
        Me.KryptonLabel5.Text = "E-mail:"
        '
        'tbActOverMail
        '
        Me.tbActOverMail.Location = New System.Drawing.Point(110, 8)
        Me.tbActOverMail.Name = "tbActOverMail"
        Me.tbActOverMail.Size = New System.Drawing.Size(235, 20)
        Me.tbActOverMail.TabIndex = 1
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(8, 40)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel8.TabIndex = 2
        Me.KryptonLabel8.Text = "Aktivační klíč:"
        '
        'tbActOverKlic
        '
        Me.tbActOverKlic.Location = New System.Drawing.Point(110, 38)
        Me.tbActOverKlic.Name = "tbActOverKlic"
        Me.tbActOverKlic.Size = New System.Drawing.Size(235, 20)
        Me.tbActOverKlic.TabIndex = 3
        '
        'btnOverKlic
        '
        Me.btnOverKlic.Location = New System.Drawing.Point(110, 70)
        Me.btnOverKlic.Name = "btnOverKlic"
        Me.btnOverKlic.Size = New System.Drawing.Size(150, 28)
        Me.btnOverKlic.TabIndex = 4
        Me.btnOverKlic.Text = "Ověřit klíč"
        '
        'lblActOverKlice
        '
        Me.lblActOverKlice.Location = New System.Drawing.Point(8, 110)
        Me.lblActOverKlice.Name = "lblActOverKlice"
        Me.lblActOverKlice.Size = New System.Drawing.Size(335, 20)
        Me.lblActOverKlice.TabIndex = 5
        '
        'KryptonGroup8
        '
        Me.KryptonGroup8.Panel.Controls.Add(Me.KryptonLabel29)
        Me.KryptonGroup8.Panel.Controls.Add(Me.KryptonLabel31)
        Me.KryptonGroup8.Location = New System.Drawing.Point(8, 216)
        Me.KryptonGroup8.Name = "KryptonGroup8"
        Me.KryptonGroup8.Size = New System.Drawing.Size(375, 80)
        Me.KryptonGroup8.TabIndex = 2
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel29.TabIndex = 0
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.Location = New System.Drawing.Point(8, 32)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel31.TabIndex = 1
        '
        'KryptonGroup9
        '
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonPanel2)
        Me.KryptonGroup9.Location = New System.Drawing.Point(391, 216)
        Me.KryptonGroup9.Name = "KryptonGroup9"
        Me.KryptonGroup9.Size = New System.Drawing.Size(375, 80)
        Me.KryptonGroup9.TabIndex = 3
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel25.TabIndex = 0
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel2.Controls.Add(Me.PictureBox2)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel26)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel27)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel28)
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel30)
        Me.KryptonPanel2.Location = New System.Drawing.Point(8, 30)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(355, 40)
        Me.KryptonPanel2.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(40, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 1
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(80, 4)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel26.TabIndex = 2
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Location = New System.Drawing.Point(80, 20)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel27.TabIndex = 3
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.Location = New System.Drawing.Point(200, 4)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel28.TabIndex = 4
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.Location = New System.Drawing.Point(200, 20)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel30.TabIndex = 5
        '
        'KryptonCheckSet1
        '
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbFA)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbFC)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRA)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbRC)
        '
        'KryptonCheckSet2
        '
        Me.KryptonCheckSet2.CheckButtons.Add(Me.chbUnBlocked)
        Me.KryptonCheckSet2.CheckButtons.Add(Me.chbBlocked)
        Me.KryptonCheckSet2.CheckButtons.Add(Me.chbReseter)
        '
        'timKontrolaAktualizace
        '
        Me.timKontrolaAktualizace.Enabled = True
        Me.timKontrolaAktualizace.Interval = 1500
        '
        'timNeaktivováno
        '
        Me.timNeaktivováno.Interval = 50
        '
        'timZápisJumplistu
        '
        Me.timZápisJumplistu.Enabled = True
        Me.timZápisJumplistu.Interval = 1000
        '
        'niNotify
        '
        Me.niNotify.Icon = System.Drawing.SystemIcons.Application
        Me.niNotify.Text = "GoldStartUpControl"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 521)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GoldStartUpControl"
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        Me.KryptonGroup9.Panel.ResumeLayout(False)
        Me.KryptonGroup9.Panel.PerformLayout()
        Me.KryptonGroup9.ResumeLayout(False)
        Me.KryptonGroup9.PerformLayout()
        Me.KryptonGroup8.Panel.ResumeLayout(False)
        Me.KryptonGroup8.Panel.PerformLayout()
        Me.KryptonGroup8.ResumeLayout(False)
        Me.KryptonGroup8.PerformLayout()
        Me.PanActZadávání.Panel.ResumeLayout(False)
        Me.PanActZadávání.Panel.PerformLayout()
        Me.PanActZadávání.ResumeLayout(False)
        Me.PanActZadávání.PerformLayout()
        Me.KryptonGroup4.Panel.ResumeLayout(False)
        Me.KryptonGroup4.Panel.PerformLayout()
        Me.KryptonGroup4.ResumeLayout(False)
        Me.KryptonGroup4.PerformLayout()
        Me.KryptonGroup5.Panel.ResumeLayout(False)
        Me.KryptonGroup5.Panel.PerformLayout()
        Me.KryptonGroup5.ResumeLayout(False)
        Me.KryptonGroup5.PerformLayout()
        Me.panSetZměny.Panel.ResumeLayout(False)
        Me.panSetZměny.Panel.PerformLayout()
        Me.panSetZměny.ResumeLayout(False)
        Me.panSetZměny.PerformLayout()
        Me.KryptonGroup15.Panel.ResumeLayout(False)
        Me.KryptonGroup15.Panel.PerformLayout()
        Me.KryptonGroup15.ResumeLayout(False)
        Me.KryptonGroup15.PerformLayout()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.KryptonGroup1.PerformLayout()
        Me.KryptonGroup14.Panel.ResumeLayout(False)
        Me.KryptonGroup14.Panel.PerformLayout()
        Me.KryptonGroup14.ResumeLayout(False)
        Me.KryptonGroup14.PerformLayout()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        Me.KryptonGroup3.ResumeLayout(False)
        Me.KryptonGroup3.PerformLayout()
        Me.KryptonGroup13.Panel.ResumeLayout(False)
        Me.KryptonGroup13.Panel.PerformLayout()
        Me.KryptonGroup13.ResumeLayout(False)
        Me.KryptonGroup13.PerformLayout()
        Me.KryptonGroup12.Panel.ResumeLayout(False)
        Me.KryptonGroup12.Panel.PerformLayout()
        Me.KryptonGroup12.ResumeLayout(False)
        Me.KryptonGroup12.PerformLayout()
        Me.KryptonGroup11.Panel.ResumeLayout(False)
        Me.KryptonGroup11.Panel.PerformLayout()
        Me.KryptonGroup11.ResumeLayout(False)
        Me.KryptonGroup11.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonGroup7.Panel.ResumeLayout(False)
        Me.KryptonGroup7.Panel.PerformLayout()
        Me.KryptonGroup7.ResumeLayout(False)
        Me.KryptonGroup7.PerformLayout()
        Me.KryptonGroup6.Panel.ResumeLayout(False)
        Me.KryptonGroup6.Panel.PerformLayout()
        Me.KryptonGroup6.ResumeLayout(False)
        Me.KryptonGroup6.PerformLayout()
        Me.KryptonGroup10.Panel.ResumeLayout(False)
        Me.KryptonGroup10.Panel.PerformLayout()
        Me.KryptonGroup10.ResumeLayout(False)
        Me.KryptonGroup10.PerformLayout()
        Me.panAktual.Panel.ResumeLayout(False)
        Me.panAktual.Panel.PerformLayout()
        Me.panAktual.ResumeLayout(False)
        Me.panAktual.PerformLayout()
        Me.panAktiv.Panel.ResumeLayout(False)
        Me.panAktiv.Panel.PerformLayout()
        Me.panAktiv.ResumeLayout(False)
        Me.panAktiv.PerformLayout()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        Me.KryptonGroup2.ResumeLayout(False)
        Me.KryptonGroup2.PerformLayout()
        Me.TabAbout.ResumeLayout(False)
        Me.TabAbout.PerformLayout()
        Me.TabSettings.ResumeLayout(False)
        Me.TabSettings.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.TabHome.ResumeLayout(False)
        Me.TabHome.PerformLayout()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager

    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabAbout As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents TabHome As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents panAktiv As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panAktual As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents tbActOverKlic As ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox
    Friend WithEvents tbActOverMail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnOverKlic As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblActOverKlice As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents timActZapisovaniAktivace As System.Windows.Forms.Timer
    Friend WithEvents PanActZadávání As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents bgwActDateDown As System.ComponentModel.BackgroundWorker
    Friend WithEvents timKontrolaAktualizace As System.Windows.Forms.Timer
    Friend WithEvents lblWebVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPcVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnStáhnouNovouVerzi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAktivovat As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblStavAktivace As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents timNeaktivováno As System.Windows.Forms.Timer
    Friend WithEvents timZápisJumplistu As System.Windows.Forms.Timer
    Friend WithEvents TabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panSetZměny As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents btnSetSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbHideToSysTray As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbInTask As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbOnTop As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents niNotify As System.Windows.Forms.NotifyIcon
    Friend WithEvents numOpacity As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents KryptonGroup8 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel31 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup9 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
