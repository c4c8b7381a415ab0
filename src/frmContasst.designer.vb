Partial Class frmContasst
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContasst))
        Me.grdContest = New DataGridViewWindows()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportEDIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChiudiMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatiDelContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferenzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RinumeraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicalcolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FoglioRiepilogativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TrasferisciSuHelpLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AiutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualeRapidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviaSegnalazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AiutoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblSemaforo = New System.Windows.Forms.ToolStripLabel()
        Me.lblSemaforoSpento = New System.Windows.Forms.ToolStripLabel()
        Me.cmdExit = New System.Windows.Forms.ToolStripButton()
        Me.cmdMap = New System.Windows.Forms.ToolStripButton()
        Me.cmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdStatistica = New System.Windows.Forms.ToolStripButton()
        Me.cmdFind = New System.Windows.Forms.ToolStripButton()
        Me.lblFile = New System.Windows.Forms.ToolStripLabel()
        Me.lblFileCorrente = New System.Windows.Forms.ToolStripLabel()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.stbContasst = New System.Windows.Forms.StatusStrip()
        Me.lblStatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fraRapporto = New System.Windows.Forms.GroupBox()
        Me.lblRptOpz = New System.Windows.Forms.Label()
        Me.lblRptLoc = New System.Windows.Forms.Label()
        Me.lblRptProg = New System.Windows.Forms.Label()
        Me.lblRptRst = New System.Windows.Forms.Label()
        Me.fraAzimut = New System.Windows.Forms.GroupBox()
        Me.txtAntQsoAzimut = New System.Windows.Forms.TextBox()
        Me.txtAntMyAzimut = New System.Windows.Forms.TextBox()
        Me.txtAntQsoLocator = New System.Windows.Forms.TextBox()
        Me.txtAntMyLocator = New System.Windows.Forms.TextBox()
        Me.txtAntQsoCall = New System.Windows.Forms.TextBox()
        Me.txtAntMyCall = New System.Windows.Forms.TextBox()
        Me.panRisorse = New System.Windows.Forms.Panel()
        Me.lblPuntorosso = New System.Windows.Forms.Label()
        Me.lblImageComplete = New System.Windows.Forms.Label()
        Me.panNotifiche = New System.Windows.Forms.Panel()
        Me.cmdOkNotifiche = New System.Windows.Forms.Button()
        Me.txtNotifica = New System.Windows.Forms.TextBox()
        Me.tTimer = New System.Windows.Forms.Timer(Me.components)
        Me.fraHelpLog = New System.Windows.Forms.GroupBox()
        Me.cmdHlp3 = New System.Windows.Forms.Button()
        Me.cmdHlp2 = New System.Windows.Forms.Button()
        Me.cmdHlp1 = New System.Windows.Forms.Button()
        Me.txtHlpNota3 = New System.Windows.Forms.TextBox()
        Me.txtHlpNota2 = New System.Windows.Forms.TextBox()
        Me.txtHlpNota1 = New System.Windows.Forms.TextBox()
        Me.txtHlpLocator3 = New System.Windows.Forms.TextBox()
        Me.txtHlpLocator2 = New System.Windows.Forms.TextBox()
        Me.txtHlpLocator1 = New System.Windows.Forms.TextBox()
        Me.txtHlpBanda3 = New System.Windows.Forms.TextBox()
        Me.txtHlpBanda2 = New System.Windows.Forms.TextBox()
        Me.txtHlpBanda1 = New System.Windows.Forms.TextBox()
        Me.txtHlpData3 = New System.Windows.Forms.TextBox()
        Me.txtHlpData2 = New System.Windows.Forms.TextBox()
        Me.txtHlpData1 = New System.Windows.Forms.TextBox()
        Me.txtHlpcall3 = New System.Windows.Forms.TextBox()
        Me.txtHlpcall2 = New System.Windows.Forms.TextBox()
        Me.txtHlpcall1 = New System.Windows.Forms.TextBox()
        Me.AltriExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.grdContest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.stbContasst.SuspendLayout()
        Me.fraRapporto.SuspendLayout()
        Me.fraAzimut.SuspendLayout()
        Me.panRisorse.SuspendLayout()
        Me.panNotifiche.SuspendLayout()
        Me.fraHelpLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdContest
        '
        Me.grdContest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContest.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdContest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContest.DefaultCellStyle = DataGridViewCellStyle14
        Me.grdContest.Location = New System.Drawing.Point(0, 66)
        Me.grdContest.Margin = New System.Windows.Forms.Padding(1)
        Me.grdContest.Name = "grdContest"
        Me.grdContest.Size = New System.Drawing.Size(989, 296)
        Me.grdContest.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem1, Me.AiutoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(2, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(999, 26)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripMenuItem, Me.ApriMenu, Me.SalvaToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExportEDIToolStripMenuItem, Me.AltriExportToolStripMenuItem, Me.ToolStripMenuItem3, Me.ChiudiMenu})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(44, 24)
        Me.menuFile.Text = "&File"
        Me.menuFile.ToolTipText = "File"
        '
        'NuovoToolStripMenuItem
        '
        Me.NuovoToolStripMenuItem.Name = "NuovoToolStripMenuItem"
        Me.NuovoToolStripMenuItem.Size = New System.Drawing.Size(166, 24)
        Me.NuovoToolStripMenuItem.Text = "Nuovo"
        '
        'ApriMenu
        '
        Me.ApriMenu.Name = "ApriMenu"
        Me.ApriMenu.Size = New System.Drawing.Size(166, 24)
        Me.ApriMenu.Text = "Apri"
        '
        'SalvaToolStripMenuItem
        '
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        Me.SalvaToolStripMenuItem.Size = New System.Drawing.Size(166, 24)
        Me.SalvaToolStripMenuItem.Text = "Salva"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 6)
        '
        'ExportEDIToolStripMenuItem
        '
        Me.ExportEDIToolStripMenuItem.Name = "ExportEDIToolStripMenuItem"
        Me.ExportEDIToolStripMenuItem.Size = New System.Drawing.Size(166, 24)
        Me.ExportEDIToolStripMenuItem.Text = "Export EDI"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(163, 6)
        '
        'ChiudiMenu
        '
        Me.ChiudiMenu.Name = "ChiudiMenu"
        Me.ChiudiMenu.Size = New System.Drawing.Size(166, 24)
        Me.ChiudiMenu.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatiDelContestToolStripMenuItem, Me.PreferenzeToolStripMenuItem, Me.ToolStripMenuItem4, Me.RinumeraToolStripMenuItem, Me.RicalcolaToolStripMenuItem, Me.CercaToolStripMenuItem, Me.StatisticaToolStripMenuItem, Me.ToolStripMenuItem6, Me.LogToolStripMenuItem, Me.FoglioRiepilogativoToolStripMenuItem, Me.ToolStripMenuItem5, Me.TrasferisciSuHelpLogToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(85, 24)
        Me.StrumentiToolStripMenuItem.Text = "&Strumenti"
        Me.StrumentiToolStripMenuItem.ToolTipText = "Strumenti"
        '
        'DatiDelContestToolStripMenuItem
        '
        Me.DatiDelContestToolStripMenuItem.Name = "DatiDelContestToolStripMenuItem"
        Me.DatiDelContestToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.DatiDelContestToolStripMenuItem.Text = "Dati del Contest"
        '
        'PreferenzeToolStripMenuItem
        '
        Me.PreferenzeToolStripMenuItem.Name = "PreferenzeToolStripMenuItem"
        Me.PreferenzeToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.PreferenzeToolStripMenuItem.Text = "Preferenze"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(223, 6)
        '
        'RinumeraToolStripMenuItem
        '
        Me.RinumeraToolStripMenuItem.Name = "RinumeraToolStripMenuItem"
        Me.RinumeraToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.RinumeraToolStripMenuItem.Text = "Rinumera"
        '
        'RicalcolaToolStripMenuItem
        '
        Me.RicalcolaToolStripMenuItem.Name = "RicalcolaToolStripMenuItem"
        Me.RicalcolaToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.RicalcolaToolStripMenuItem.Text = "Ricalcola"
        '
        'CercaToolStripMenuItem
        '
        Me.CercaToolStripMenuItem.Name = "CercaToolStripMenuItem"
        Me.CercaToolStripMenuItem.ShortcutKeyDisplayString = "F8"
        Me.CercaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.CercaToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.CercaToolStripMenuItem.Text = "Cerca"
        '
        'StatisticaToolStripMenuItem
        '
        Me.StatisticaToolStripMenuItem.Name = "StatisticaToolStripMenuItem"
        Me.StatisticaToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.StatisticaToolStripMenuItem.Text = "Statistica"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(223, 6)
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.LogToolStripMenuItem.Text = "Log"
        '
        'FoglioRiepilogativoToolStripMenuItem
        '
        Me.FoglioRiepilogativoToolStripMenuItem.Name = "FoglioRiepilogativoToolStripMenuItem"
        Me.FoglioRiepilogativoToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.FoglioRiepilogativoToolStripMenuItem.Text = "Foglio riepilogativo"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(223, 6)
        '
        'TrasferisciSuHelpLogToolStripMenuItem
        '
        Me.TrasferisciSuHelpLogToolStripMenuItem.Name = "TrasferisciSuHelpLogToolStripMenuItem"
        Me.TrasferisciSuHelpLogToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.TrasferisciSuHelpLogToolStripMenuItem.Text = "Trasferisci su Help Log"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(62, 24)
        Me.ToolStripMenuItem1.Text = "&About"
        '
        'AiutoToolStripMenuItem
        '
        Me.AiutoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualeRapidoToolStripMenuItem, Me.InviaSegnalazioneToolStripMenuItem, Me.AiutoWebToolStripMenuItem})
        Me.AiutoToolStripMenuItem.Name = "AiutoToolStripMenuItem"
        Me.AiutoToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.AiutoToolStripMenuItem.Text = "Aiuto"
        '
        'ManualeRapidoToolStripMenuItem
        '
        Me.ManualeRapidoToolStripMenuItem.Name = "ManualeRapidoToolStripMenuItem"
        Me.ManualeRapidoToolStripMenuItem.Size = New System.Drawing.Size(200, 24)
        Me.ManualeRapidoToolStripMenuItem.Text = "Manuale rapido"
        '
        'InviaSegnalazioneToolStripMenuItem
        '
        Me.InviaSegnalazioneToolStripMenuItem.Name = "InviaSegnalazioneToolStripMenuItem"
        Me.InviaSegnalazioneToolStripMenuItem.Size = New System.Drawing.Size(200, 24)
        Me.InviaSegnalazioneToolStripMenuItem.Text = "Invia segnalazione"
        '
        'AiutoWebToolStripMenuItem
        '
        Me.AiutoWebToolStripMenuItem.Name = "AiutoWebToolStripMenuItem"
        Me.AiutoWebToolStripMenuItem.Size = New System.Drawing.Size(200, 24)
        Me.AiutoWebToolStripMenuItem.Text = "Aiuto web"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSemaforo, Me.lblSemaforoSpento, Me.cmdExit, Me.cmdMap, Me.cmdRefresh, Me.cmdStatistica, Me.cmdFind, Me.lblFile, Me.lblFileCorrente, Me.cmdSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(999, 39)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblSemaforo
        '
        Me.lblSemaforo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblSemaforo.BackColor = System.Drawing.Color.Red
        Me.lblSemaforo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.lblSemaforo.Font = New System.Drawing.Font("Showcard Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemaforo.ForeColor = System.Drawing.Color.Red
        Me.lblSemaforo.Image = CType(resources.GetObject("lblSemaforo.Image"), System.Drawing.Image)
        Me.lblSemaforo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblSemaforo.Margin = New System.Windows.Forms.Padding(0, 1, 8, 6)
        Me.lblSemaforo.Name = "lblSemaforo"
        Me.lblSemaforo.Size = New System.Drawing.Size(32, 32)
        Me.lblSemaforo.Text = "O"
        '
        'lblSemaforoSpento
        '
        Me.lblSemaforoSpento.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblSemaforoSpento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.lblSemaforoSpento.Image = CType(resources.GetObject("lblSemaforoSpento.Image"), System.Drawing.Image)
        Me.lblSemaforoSpento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblSemaforoSpento.Margin = New System.Windows.Forms.Padding(0, 1, 8, 6)
        Me.lblSemaforoSpento.Name = "lblSemaforoSpento"
        Me.lblSemaforoSpento.Size = New System.Drawing.Size(32, 32)
        Me.lblSemaforoSpento.Text = "O"
        '
        'cmdExit
        '
        Me.cmdExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(36, 36)
        Me.cmdExit.Text = "Esci da CONTEST Assit"
        '
        'cmdMap
        '
        Me.cmdMap.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdMap.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdMap.Image = CType(resources.GetObject("cmdMap.Image"), System.Drawing.Image)
        Me.cmdMap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMap.Name = "cmdMap"
        Me.cmdMap.Size = New System.Drawing.Size(36, 36)
        Me.cmdMap.Text = "Mappa"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(36, 36)
        Me.cmdRefresh.Text = "Salva"
        Me.cmdRefresh.ToolTipText = "Rinumera / Ricalcola"
        '
        'cmdStatistica
        '
        Me.cmdStatistica.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdStatistica.AutoToolTip = False
        Me.cmdStatistica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdStatistica.Image = CType(resources.GetObject("cmdStatistica.Image"), System.Drawing.Image)
        Me.cmdStatistica.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdStatistica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdStatistica.Name = "cmdStatistica"
        Me.cmdStatistica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatistica.Size = New System.Drawing.Size(36, 36)
        Me.cmdStatistica.Text = "Conteggio"
        Me.cmdStatistica.ToolTipText = "Statistica"
        '
        'cmdFind
        '
        Me.cmdFind.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(36, 36)
        Me.cmdFind.Text = "Cerca"
        '
        'lblFile
        '
        Me.lblFile.ActiveLinkColor = System.Drawing.Color.Red
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(35, 36)
        Me.lblFile.Text = "File:"
        '
        'lblFileCorrente
        '
        Me.lblFileCorrente.Name = "lblFileCorrente"
        Me.lblFileCorrente.Size = New System.Drawing.Size(89, 36)
        Me.lblFileCorrente.Text = "file corrente"
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(36, 36)
        Me.cmdSave.Text = "Salva"
        '
        'stbContasst
        '
        Me.stbContasst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusBar})
        Me.stbContasst.Location = New System.Drawing.Point(0, 473)
        Me.stbContasst.Name = "stbContasst"
        Me.stbContasst.Padding = New System.Windows.Forms.Padding(1, 0, 5, 0)
        Me.stbContasst.Size = New System.Drawing.Size(999, 22)
        Me.stbContasst.TabIndex = 6
        Me.stbContasst.Text = "StatusStrip1"
        '
        'lblStatusBar
        '
        Me.lblStatusBar.Name = "lblStatusBar"
        Me.lblStatusBar.Size = New System.Drawing.Size(69, 17)
        Me.lblStatusBar.Text = "lblStatusBar"
        '
        'fraRapporto
        '
        Me.fraRapporto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraRapporto.Controls.Add(Me.lblRptOpz)
        Me.fraRapporto.Controls.Add(Me.lblRptLoc)
        Me.fraRapporto.Controls.Add(Me.lblRptProg)
        Me.fraRapporto.Controls.Add(Me.lblRptRst)
        Me.fraRapporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRapporto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraRapporto.Location = New System.Drawing.Point(10, 367)
        Me.fraRapporto.Margin = New System.Windows.Forms.Padding(1)
        Me.fraRapporto.Name = "fraRapporto"
        Me.fraRapporto.Padding = New System.Windows.Forms.Padding(1)
        Me.fraRapporto.Size = New System.Drawing.Size(254, 105)
        Me.fraRapporto.TabIndex = 9
        Me.fraRapporto.TabStop = False
        Me.fraRapporto.Text = "Rapporto"
        '
        'lblRptOpz
        '
        Me.lblRptOpz.AutoSize = True
        Me.lblRptOpz.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRptOpz.Location = New System.Drawing.Point(86, 64)
        Me.lblRptOpz.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRptOpz.Name = "lblRptOpz"
        Me.lblRptOpz.Size = New System.Drawing.Size(101, 24)
        Me.lblRptOpz.TabIndex = 15
        Me.lblRptOpz.Text = "lblRptOpz"
        '
        'lblRptLoc
        '
        Me.lblRptLoc.AutoSize = True
        Me.lblRptLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRptLoc.Location = New System.Drawing.Point(140, 29)
        Me.lblRptLoc.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRptLoc.Name = "lblRptLoc"
        Me.lblRptLoc.Size = New System.Drawing.Size(97, 24)
        Me.lblRptLoc.TabIndex = 14
        Me.lblRptLoc.Text = "lblRptLoc"
        '
        'lblRptProg
        '
        Me.lblRptProg.AutoSize = True
        Me.lblRptProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRptProg.Location = New System.Drawing.Point(68, 29)
        Me.lblRptProg.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRptProg.Name = "lblRptProg"
        Me.lblRptProg.Size = New System.Drawing.Size(107, 24)
        Me.lblRptProg.TabIndex = 13
        Me.lblRptProg.Text = "lblRptProg"
        '
        'lblRptRst
        '
        Me.lblRptRst.AutoSize = True
        Me.lblRptRst.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRptRst.Location = New System.Drawing.Point(8, 29)
        Me.lblRptRst.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblRptRst.Name = "lblRptRst"
        Me.lblRptRst.Size = New System.Drawing.Size(92, 24)
        Me.lblRptRst.TabIndex = 12
        Me.lblRptRst.Text = "lblRptRst"
        '
        'fraAzimut
        '
        Me.fraAzimut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraAzimut.Controls.Add(Me.txtAntQsoAzimut)
        Me.fraAzimut.Controls.Add(Me.txtAntMyAzimut)
        Me.fraAzimut.Controls.Add(Me.txtAntQsoLocator)
        Me.fraAzimut.Controls.Add(Me.txtAntMyLocator)
        Me.fraAzimut.Controls.Add(Me.txtAntQsoCall)
        Me.fraAzimut.Controls.Add(Me.txtAntMyCall)
        Me.fraAzimut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAzimut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraAzimut.Location = New System.Drawing.Point(266, 367)
        Me.fraAzimut.Margin = New System.Windows.Forms.Padding(1)
        Me.fraAzimut.Name = "fraAzimut"
        Me.fraAzimut.Padding = New System.Windows.Forms.Padding(1)
        Me.fraAzimut.Size = New System.Drawing.Size(265, 105)
        Me.fraAzimut.TabIndex = 10
        Me.fraAzimut.TabStop = False
        Me.fraAzimut.Text = "Puntamento antenna (azimut)"
        '
        'txtAntQsoAzimut
        '
        Me.txtAntQsoAzimut.BackColor = System.Drawing.SystemColors.Control
        Me.txtAntQsoAzimut.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntQsoAzimut.ForeColor = System.Drawing.Color.Blue
        Me.txtAntQsoAzimut.Location = New System.Drawing.Point(191, 64)
        Me.txtAntQsoAzimut.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntQsoAzimut.Name = "txtAntQsoAzimut"
        Me.txtAntQsoAzimut.Size = New System.Drawing.Size(62, 29)
        Me.txtAntQsoAzimut.TabIndex = 16
        '
        'txtAntMyAzimut
        '
        Me.txtAntMyAzimut.BackColor = System.Drawing.SystemColors.Control
        Me.txtAntMyAzimut.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntMyAzimut.ForeColor = System.Drawing.Color.Blue
        Me.txtAntMyAzimut.Location = New System.Drawing.Point(191, 26)
        Me.txtAntMyAzimut.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntMyAzimut.Name = "txtAntMyAzimut"
        Me.txtAntMyAzimut.Size = New System.Drawing.Size(62, 29)
        Me.txtAntMyAzimut.TabIndex = 15
        '
        'txtAntQsoLocator
        '
        Me.txtAntQsoLocator.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntQsoLocator.Location = New System.Drawing.Point(106, 64)
        Me.txtAntQsoLocator.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntQsoLocator.Name = "txtAntQsoLocator"
        Me.txtAntQsoLocator.Size = New System.Drawing.Size(73, 29)
        Me.txtAntQsoLocator.TabIndex = 14
        '
        'txtAntMyLocator
        '
        Me.txtAntMyLocator.BackColor = System.Drawing.SystemColors.Control
        Me.txtAntMyLocator.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntMyLocator.ForeColor = System.Drawing.Color.Blue
        Me.txtAntMyLocator.Location = New System.Drawing.Point(106, 26)
        Me.txtAntMyLocator.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntMyLocator.Name = "txtAntMyLocator"
        Me.txtAntMyLocator.Size = New System.Drawing.Size(73, 29)
        Me.txtAntMyLocator.TabIndex = 13
        '
        'txtAntQsoCall
        '
        Me.txtAntQsoCall.BackColor = System.Drawing.SystemColors.Control
        Me.txtAntQsoCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntQsoCall.ForeColor = System.Drawing.Color.Blue
        Me.txtAntQsoCall.Location = New System.Drawing.Point(32, 64)
        Me.txtAntQsoCall.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntQsoCall.Name = "txtAntQsoCall"
        Me.txtAntQsoCall.Size = New System.Drawing.Size(72, 29)
        Me.txtAntQsoCall.TabIndex = 12
        '
        'txtAntMyCall
        '
        Me.txtAntMyCall.BackColor = System.Drawing.SystemColors.Control
        Me.txtAntMyCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAntMyCall.ForeColor = System.Drawing.Color.Blue
        Me.txtAntMyCall.Location = New System.Drawing.Point(32, 26)
        Me.txtAntMyCall.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAntMyCall.Name = "txtAntMyCall"
        Me.txtAntMyCall.Size = New System.Drawing.Size(72, 29)
        Me.txtAntMyCall.TabIndex = 11
        '
        'panRisorse
        '
        Me.panRisorse.Controls.Add(Me.lblPuntorosso)
        Me.panRisorse.Controls.Add(Me.lblImageComplete)
        Me.panRisorse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panRisorse.Location = New System.Drawing.Point(886, 427)
        Me.panRisorse.Margin = New System.Windows.Forms.Padding(1)
        Me.panRisorse.Name = "panRisorse"
        Me.panRisorse.Size = New System.Drawing.Size(113, 45)
        Me.panRisorse.TabIndex = 11
        Me.panRisorse.Visible = False
        '
        'lblPuntorosso
        '
        Me.lblPuntorosso.Image = CType(resources.GetObject("lblPuntorosso.Image"), System.Drawing.Image)
        Me.lblPuntorosso.Location = New System.Drawing.Point(38, 4)
        Me.lblPuntorosso.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblPuntorosso.Name = "lblPuntorosso"
        Me.lblPuntorosso.Size = New System.Drawing.Size(47, 33)
        Me.lblPuntorosso.TabIndex = 1
        Me.lblPuntorosso.Text = "Label1"
        '
        'lblImageComplete
        '
        Me.lblImageComplete.Image = CType(resources.GetObject("lblImageComplete.Image"), System.Drawing.Image)
        Me.lblImageComplete.Location = New System.Drawing.Point(7, 4)
        Me.lblImageComplete.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblImageComplete.Name = "lblImageComplete"
        Me.lblImageComplete.Size = New System.Drawing.Size(29, 33)
        Me.lblImageComplete.TabIndex = 0
        Me.lblImageComplete.Text = "Label1"
        '
        'panNotifiche
        '
        Me.panNotifiche.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panNotifiche.Controls.Add(Me.cmdOkNotifiche)
        Me.panNotifiche.Controls.Add(Me.txtNotifica)
        Me.panNotifiche.Location = New System.Drawing.Point(10, 83)
        Me.panNotifiche.Margin = New System.Windows.Forms.Padding(1)
        Me.panNotifiche.Name = "panNotifiche"
        Me.panNotifiche.Size = New System.Drawing.Size(296, 154)
        Me.panNotifiche.TabIndex = 12
        '
        'cmdOkNotifiche
        '
        Me.cmdOkNotifiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOkNotifiche.Location = New System.Drawing.Point(223, 121)
        Me.cmdOkNotifiche.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdOkNotifiche.Name = "cmdOkNotifiche"
        Me.cmdOkNotifiche.Size = New System.Drawing.Size(43, 26)
        Me.cmdOkNotifiche.TabIndex = 3
        Me.cmdOkNotifiche.Text = "Ok"
        Me.cmdOkNotifiche.UseVisualStyleBackColor = True
        '
        'txtNotifica
        '
        Me.txtNotifica.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNotifica.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotifica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotifica.Location = New System.Drawing.Point(3, 3)
        Me.txtNotifica.Margin = New System.Windows.Forms.Padding(1)
        Me.txtNotifica.Multiline = True
        Me.txtNotifica.Name = "txtNotifica"
        Me.txtNotifica.ReadOnly = True
        Me.txtNotifica.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotifica.Size = New System.Drawing.Size(288, 116)
        Me.txtNotifica.TabIndex = 2
        '
        'tTimer
        '
        Me.tTimer.Interval = 60000
        '
        'fraHelpLog
        '
        Me.fraHelpLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraHelpLog.Controls.Add(Me.cmdHlp3)
        Me.fraHelpLog.Controls.Add(Me.cmdHlp2)
        Me.fraHelpLog.Controls.Add(Me.cmdHlp1)
        Me.fraHelpLog.Controls.Add(Me.txtHlpNota3)
        Me.fraHelpLog.Controls.Add(Me.txtHlpNota2)
        Me.fraHelpLog.Controls.Add(Me.txtHlpNota1)
        Me.fraHelpLog.Controls.Add(Me.txtHlpLocator3)
        Me.fraHelpLog.Controls.Add(Me.txtHlpLocator2)
        Me.fraHelpLog.Controls.Add(Me.txtHlpLocator1)
        Me.fraHelpLog.Controls.Add(Me.txtHlpBanda3)
        Me.fraHelpLog.Controls.Add(Me.txtHlpBanda2)
        Me.fraHelpLog.Controls.Add(Me.txtHlpBanda1)
        Me.fraHelpLog.Controls.Add(Me.txtHlpData3)
        Me.fraHelpLog.Controls.Add(Me.txtHlpData2)
        Me.fraHelpLog.Controls.Add(Me.txtHlpData1)
        Me.fraHelpLog.Controls.Add(Me.txtHlpcall3)
        Me.fraHelpLog.Controls.Add(Me.txtHlpcall2)
        Me.fraHelpLog.Controls.Add(Me.txtHlpcall1)
        Me.fraHelpLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHelpLog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraHelpLog.Location = New System.Drawing.Point(533, 367)
        Me.fraHelpLog.Margin = New System.Windows.Forms.Padding(1)
        Me.fraHelpLog.Name = "fraHelpLog"
        Me.fraHelpLog.Padding = New System.Windows.Forms.Padding(1)
        Me.fraHelpLog.Size = New System.Drawing.Size(456, 105)
        Me.fraHelpLog.TabIndex = 13
        Me.fraHelpLog.TabStop = False
        Me.fraHelpLog.Text = "Help Log"
        '
        'cmdHlp3
        '
        Me.cmdHlp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHlp3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdHlp3.Location = New System.Drawing.Point(4, 75)
        Me.cmdHlp3.Name = "cmdHlp3"
        Me.cmdHlp3.Size = New System.Drawing.Size(34, 20)
        Me.cmdHlp3.TabIndex = 17
        Me.cmdHlp3.Text = "3 >"
        Me.cmdHlp3.UseVisualStyleBackColor = True
        '
        'cmdHlp2
        '
        Me.cmdHlp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHlp2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdHlp2.Location = New System.Drawing.Point(4, 47)
        Me.cmdHlp2.Name = "cmdHlp2"
        Me.cmdHlp2.Size = New System.Drawing.Size(34, 20)
        Me.cmdHlp2.TabIndex = 16
        Me.cmdHlp2.Text = "2 >"
        Me.cmdHlp2.UseVisualStyleBackColor = True
        '
        'cmdHlp1
        '
        Me.cmdHlp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHlp1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdHlp1.Location = New System.Drawing.Point(4, 18)
        Me.cmdHlp1.Name = "cmdHlp1"
        Me.cmdHlp1.Size = New System.Drawing.Size(34, 20)
        Me.cmdHlp1.TabIndex = 15
        Me.cmdHlp1.Text = "1 >"
        Me.cmdHlp1.UseVisualStyleBackColor = True
        '
        'txtHlpNota3
        '
        Me.txtHlpNota3.Location = New System.Drawing.Point(316, 75)
        Me.txtHlpNota3.Name = "txtHlpNota3"
        Me.txtHlpNota3.Size = New System.Drawing.Size(124, 22)
        Me.txtHlpNota3.TabIndex = 14
        Me.txtHlpNota3.Text = "Nota"
        '
        'txtHlpNota2
        '
        Me.txtHlpNota2.Location = New System.Drawing.Point(316, 47)
        Me.txtHlpNota2.Name = "txtHlpNota2"
        Me.txtHlpNota2.Size = New System.Drawing.Size(124, 22)
        Me.txtHlpNota2.TabIndex = 13
        Me.txtHlpNota2.Text = "Nota"
        '
        'txtHlpNota1
        '
        Me.txtHlpNota1.Location = New System.Drawing.Point(316, 19)
        Me.txtHlpNota1.Name = "txtHlpNota1"
        Me.txtHlpNota1.Size = New System.Drawing.Size(124, 22)
        Me.txtHlpNota1.TabIndex = 12
        Me.txtHlpNota1.Text = "Nota"
        '
        'txtHlpLocator3
        '
        Me.txtHlpLocator3.Location = New System.Drawing.Point(118, 75)
        Me.txtHlpLocator3.Name = "txtHlpLocator3"
        Me.txtHlpLocator3.Size = New System.Drawing.Size(61, 22)
        Me.txtHlpLocator3.TabIndex = 11
        Me.txtHlpLocator3.Text = "JN00AA"
        '
        'txtHlpLocator2
        '
        Me.txtHlpLocator2.Location = New System.Drawing.Point(118, 47)
        Me.txtHlpLocator2.Name = "txtHlpLocator2"
        Me.txtHlpLocator2.Size = New System.Drawing.Size(61, 22)
        Me.txtHlpLocator2.TabIndex = 10
        Me.txtHlpLocator2.Text = "JN00AA"
        '
        'txtHlpLocator1
        '
        Me.txtHlpLocator1.Location = New System.Drawing.Point(118, 19)
        Me.txtHlpLocator1.Name = "txtHlpLocator1"
        Me.txtHlpLocator1.Size = New System.Drawing.Size(61, 22)
        Me.txtHlpLocator1.TabIndex = 9
        Me.txtHlpLocator1.Text = "JN00AA"
        '
        'txtHlpBanda3
        '
        Me.txtHlpBanda3.Location = New System.Drawing.Point(268, 75)
        Me.txtHlpBanda3.Name = "txtHlpBanda3"
        Me.txtHlpBanda3.Size = New System.Drawing.Size(42, 22)
        Me.txtHlpBanda3.TabIndex = 8
        Me.txtHlpBanda3.Text = "144"
        '
        'txtHlpBanda2
        '
        Me.txtHlpBanda2.Location = New System.Drawing.Point(268, 47)
        Me.txtHlpBanda2.Name = "txtHlpBanda2"
        Me.txtHlpBanda2.Size = New System.Drawing.Size(42, 22)
        Me.txtHlpBanda2.TabIndex = 7
        Me.txtHlpBanda2.Text = "144"
        '
        'txtHlpBanda1
        '
        Me.txtHlpBanda1.Location = New System.Drawing.Point(268, 19)
        Me.txtHlpBanda1.Name = "txtHlpBanda1"
        Me.txtHlpBanda1.Size = New System.Drawing.Size(42, 22)
        Me.txtHlpBanda1.TabIndex = 6
        Me.txtHlpBanda1.Text = "144"
        '
        'txtHlpData3
        '
        Me.txtHlpData3.Location = New System.Drawing.Point(185, 75)
        Me.txtHlpData3.Name = "txtHlpData3"
        Me.txtHlpData3.Size = New System.Drawing.Size(77, 22)
        Me.txtHlpData3.TabIndex = 5
        Me.txtHlpData3.Text = "01/06/2018"
        '
        'txtHlpData2
        '
        Me.txtHlpData2.Location = New System.Drawing.Point(185, 47)
        Me.txtHlpData2.Name = "txtHlpData2"
        Me.txtHlpData2.Size = New System.Drawing.Size(77, 22)
        Me.txtHlpData2.TabIndex = 4
        Me.txtHlpData2.Text = "01/06/2018"
        '
        'txtHlpData1
        '
        Me.txtHlpData1.Location = New System.Drawing.Point(185, 19)
        Me.txtHlpData1.Name = "txtHlpData1"
        Me.txtHlpData1.Size = New System.Drawing.Size(77, 22)
        Me.txtHlpData1.TabIndex = 3
        Me.txtHlpData1.Text = "01/06/2018"
        '
        'txtHlpcall3
        '
        Me.txtHlpcall3.Location = New System.Drawing.Point(40, 75)
        Me.txtHlpcall3.Name = "txtHlpcall3"
        Me.txtHlpcall3.Size = New System.Drawing.Size(72, 22)
        Me.txtHlpcall3.TabIndex = 2
        Me.txtHlpcall3.Text = "I0ABC"
        '
        'txtHlpcall2
        '
        Me.txtHlpcall2.Location = New System.Drawing.Point(40, 47)
        Me.txtHlpcall2.Name = "txtHlpcall2"
        Me.txtHlpcall2.Size = New System.Drawing.Size(72, 22)
        Me.txtHlpcall2.TabIndex = 1
        Me.txtHlpcall2.Text = "I0ABC"
        '
        'txtHlpcall1
        '
        Me.txtHlpcall1.Location = New System.Drawing.Point(40, 19)
        Me.txtHlpcall1.Name = "txtHlpcall1"
        Me.txtHlpcall1.Size = New System.Drawing.Size(72, 22)
        Me.txtHlpcall1.TabIndex = 0
        Me.txtHlpcall1.Text = "I0ABC"
        '
        'AltriExportToolStripMenuItem
        '
        Me.AltriExportToolStripMenuItem.Name = "AltriExportToolStripMenuItem"
        Me.AltriExportToolStripMenuItem.Size = New System.Drawing.Size(166, 24)
        Me.AltriExportToolStripMenuItem.Text = "Altri Export ..."
        '
        'frmContasst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 495)
        Me.Controls.Add(Me.fraHelpLog)
        Me.Controls.Add(Me.panNotifiche)
        Me.Controls.Add(Me.panRisorse)
        Me.Controls.Add(Me.fraAzimut)
        Me.Controls.Add(Me.fraRapporto)
        Me.Controls.Add(Me.stbContasst)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grdContest)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "frmContasst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONTEST Assist di I0ABC"
        CType(Me.grdContest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.stbContasst.ResumeLayout(False)
        Me.stbContasst.PerformLayout()
        Me.fraRapporto.ResumeLayout(False)
        Me.fraRapporto.PerformLayout()
        Me.fraAzimut.ResumeLayout(False)
        Me.fraAzimut.PerformLayout()
        Me.panRisorse.ResumeLayout(False)
        Me.panNotifiche.ResumeLayout(False)
        Me.panNotifiche.PerformLayout()
        Me.fraHelpLog.ResumeLayout(False)
        Me.fraHelpLog.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
