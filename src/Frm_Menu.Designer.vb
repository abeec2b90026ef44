Partial Class Frm_Menu
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Menu))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TXT_Messaggi_Percorso = New System.Windows.Forms.TextBox()
        Me.BT_Messaggi_Play = New System.Windows.Forms.Button()
        Me.BT_Messaggi_Stop = New System.Windows.Forms.Button()
        Me.Timer_Info = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusBar_COM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_Traccia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_LANRODEX = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MENU_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_File_Nuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_File_Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MENU_File_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_Strumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_Strumenti_Impostazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_Informazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRP_Tipo_LANRODEX = New System.Windows.Forms.GroupBox()
        Me.LBL_Tipo_SecMax_Testo = New System.Windows.Forms.Label()
        Me.LBL_Tipo_SecMax = New System.Windows.Forms.Label()
        Me.LBL_Tipo_MaxLoc_Testo = New System.Windows.Forms.Label()
        Me.LBL_Tipo_Frequenza_Testo = New System.Windows.Forms.Label()
        Me.LBL_Tipo_Frequenza = New System.Windows.Forms.Label()
        Me.LBL_Tipo_MaxLoc = New System.Windows.Forms.Label()
        Me.CMB_Tipo_ROSC = New System.Windows.Forms.ComboBox()
        Me.LBL_Tipo_NumMex = New System.Windows.Forms.Label()
        Me.BT_TipoLANRODEX = New System.Windows.Forms.Button()
        Me.CMB_TipoLANRODEX = New System.Windows.Forms.ComboBox()
        Me.LBL_TipoLANRODEX = New System.Windows.Forms.Label()
        Me.ToolMenu = New System.Windows.Forms.ToolStrip()
        Me.ToolMenu_COM = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolMenu_Impostazioni = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolMenu_Info = New System.Windows.Forms.ToolStripButton()
        Me.GRP_Messaggi = New System.Windows.Forms.GroupBox()
        Me.LBL_Messaggi_VolumeVAL = New System.Windows.Forms.Label()
        Me.LBL_Messaggi_Volume = New System.Windows.Forms.Label()
        Me.SCROLL_Messaggi_Volume = New System.Windows.Forms.HScrollBar()
        Me.LBL_Messaggi_A = New System.Windows.Forms.Label()
        Me.LBL_Messaggi_Da = New System.Windows.Forms.Label()
        Me.TXT_Messaggi_A = New System.Windows.Forms.TextBox()
        Me.TXT_Messaggi_Da = New System.Windows.Forms.TextBox()
        Me.CHK_Messaggi_Automatico = New System.Windows.Forms.CheckBox()
        Me.BT_Messaggi_Aggiungi = New System.Windows.Forms.Button()
        Me.BT_Messaggi_Azzera = New System.Windows.Forms.Button()
        Me.LBL_Messaggi_DurataTraccia = New System.Windows.Forms.Label()
        Me.BT_Messaggi_Sfoglia = New System.Windows.Forms.Button()
        Me.LBL_Messaggi_Traccia = New System.Windows.Forms.Label()
        Me.TXT_Messaggi_Descrizione = New System.Windows.Forms.TextBox()
        Me.LBL_Messaggi_Descrizione = New System.Windows.Forms.Label()
        Me.CMB_Messaggi_Numero = New System.Windows.Forms.ComboBox()
        Me.GRP_RiproduzioneLANRODEX = New System.Windows.Forms.GroupBox()
        Me.TXT_A = New System.Windows.Forms.TextBox()
        Me.BT_LANRODEX_ELIMINA = New System.Windows.Forms.Button()
        Me.BT_LANRODEX_STOP = New System.Windows.Forms.Button()
        Me.BT_LANRODEX_REC = New System.Windows.Forms.Button()
        Me.TXT_DA = New System.Windows.Forms.TextBox()
        Me.BT_LANRODEX_PLAY = New System.Windows.Forms.Button()
        Me.BT_RiproduzioneLANRODEX_Stop = New System.Windows.Forms.Button()
        Me.LBL_RiproduzioneLANRODEX_TracciaKO = New System.Windows.Forms.Label()
        Me.BT_LANRODEX_PLAY_DA_A = New System.Windows.Forms.Button()
        Me.LBL_RiproduzioneLANRODEX_TracciaOK = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BT_RiproduzioneLANRODEX_Controllo = New System.Windows.Forms.Button()
        Me.BT_RiproduzioneLANRODEX_Elimina = New System.Windows.Forms.Button()
        Me.BT_RiproduzioneLANRODEX_Riproduci = New System.Windows.Forms.Button()
        Me.LBL_RiproduzioneLANRODEX = New System.Windows.Forms.Label()
        Me.LIST_RiproduzioneLANRODEX = New System.Windows.Forms.ListView()
        Me.LIST_RiproduzioneLANRODEX_Num = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Descrizione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Percorso = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Tempo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Loc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Da = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_A = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LIST_RiproduzioneLANRODEX_Volume = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GRP_Volume = New System.Windows.Forms.GroupBox()
        Me.Scroll_Volume = New System.Windows.Forms.VScrollBar()
        Me.LBL_Volume = New System.Windows.Forms.Label()
        Me.Timer_Play = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TXT_LOG = New System.Windows.Forms.TextBox()
        Me.Timer_StatoLANRODEX = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Rec = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.MENU_File_Apri = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GRP_Tipo_LANRODEX.SuspendLayout()
        Me.ToolMenu.SuspendLayout()
        Me.GRP_Messaggi.SuspendLayout()
        Me.GRP_RiproduzioneLANRODEX.SuspendLayout()
        Me.GRP_Volume.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TXT_Messaggi_Percorso
        '
        Me.TXT_Messaggi_Percorso.BackColor = System.Drawing.Color.Ivory
        Me.TXT_Messaggi_Percorso.Location = New System.Drawing.Point(9, 104)
        Me.TXT_Messaggi_Percorso.Multiline = True
        Me.TXT_Messaggi_Percorso.Name = "TXT_Messaggi_Percorso"
        Me.TXT_Messaggi_Percorso.ReadOnly = True
        Me.TXT_Messaggi_Percorso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_Messaggi_Percorso.Size = New System.Drawing.Size(247, 77)
        Me.TXT_Messaggi_Percorso.TabIndex = 1
        '
        'BT_Messaggi_Play
        '
        Me.BT_Messaggi_Play.Enabled = False
        Me.BT_Messaggi_Play.Location = New System.Drawing.Point(9, 327)
        Me.BT_Messaggi_Play.Name = "BT_Messaggi_Play"
        Me.BT_Messaggi_Play.Size = New System.Drawing.Size(117, 27)
        Me.BT_Messaggi_Play.TabIndex = 2
        Me.BT_Messaggi_Play.Text = "Play"
        Me.BT_Messaggi_Play.UseVisualStyleBackColor = True
        '
        'BT_Messaggi_Stop
        '
        Me.BT_Messaggi_Stop.Enabled = False
        Me.BT_Messaggi_Stop.Location = New System.Drawing.Point(139, 327)
        Me.BT_Messaggi_Stop.Name = "BT_Messaggi_Stop"
        Me.BT_Messaggi_Stop.Size = New System.Drawing.Size(117, 27)
        Me.BT_Messaggi_Stop.TabIndex = 3
        Me.BT_Messaggi_Stop.Text = "Stop"
        Me.BT_Messaggi_Stop.UseVisualStyleBackColor = True
        '
        'Timer_Info
        '
        Me.Timer_Info.Interval = 300
        '
        'StatusBar
        '
        Me.StatusBar.AutoSize = False
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar_COM, Me.StatusBar_Info, Me.StatusBar_Traccia, Me.StatusBar_LANRODEX})
        Me.StatusBar.Location = New System.Drawing.Point(0, 820)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1122, 21)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 8
        Me.StatusBar.Text = "StatusStrip1"
        '
        'StatusBar_COM
        '
        Me.StatusBar_COM.AutoSize = False
        Me.StatusBar_COM.Name = "StatusBar_COM"
        Me.StatusBar_COM.Size = New System.Drawing.Size(170, 16)
        '
        'StatusBar_Info
        '
        Me.StatusBar_Info.AutoSize = False
        Me.StatusBar_Info.Name = "StatusBar_Info"
        Me.StatusBar_Info.Size = New System.Drawing.Size(170, 16)
        Me.StatusBar_Info.Text = "00:00:00 / 00:00:00 (stopped)"
        Me.StatusBar_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar_Traccia
        '
        Me.StatusBar_Traccia.AutoSize = False
        Me.StatusBar_Traccia.Name = "StatusBar_Traccia"
        Me.StatusBar_Traccia.Size = New System.Drawing.Size(300, 16)
        '
        'StatusBar_LANRODEX
        '
        Me.StatusBar_LANRODEX.AutoSize = False
        Me.StatusBar_LANRODEX.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StatusBar_LANRODEX.Name = "StatusBar_LANRODEX"
        Me.StatusBar_LANRODEX.Size = New System.Drawing.Size(170, 16)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_File, Me.MENU_Strumenti, Me.MENU_Informazioni})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1122, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MENU_File
        '
        Me.MENU_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_File_Nuovo, Me.MENU_File_Apri, Me.MENU_File_Salva, Me.ToolStripMenuItem2, Me.MENU_File_Esci})
        Me.MENU_File.Name = "MENU_File"
        Me.MENU_File.Size = New System.Drawing.Size(37, 20)
        Me.MENU_File.Text = "File"
        '
        'MENU_File_Nuovo
        '
        Me.MENU_File_Nuovo.Name = "MENU_File_Nuovo"
        Me.MENU_File_Nuovo.Size = New System.Drawing.Size(152, 22)
        Me.MENU_File_Nuovo.Text = "Nuovo"
        '
        'MENU_File_Salva
        '
        Me.MENU_File_Salva.Name = "MENU_File_Salva"
        Me.MENU_File_Salva.Size = New System.Drawing.Size(152, 22)
        Me.MENU_File_Salva.Text = "Salva"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'MENU_File_Esci
        '
        Me.MENU_File_Esci.Name = "MENU_File_Esci"
        Me.MENU_File_Esci.Size = New System.Drawing.Size(152, 22)
        Me.MENU_File_Esci.Text = "Esci"
        '
        'MENU_Strumenti
        '
        Me.MENU_Strumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_Strumenti_Impostazioni})
        Me.MENU_Strumenti.Name = "MENU_Strumenti"
        Me.MENU_Strumenti.Size = New System.Drawing.Size(71, 20)
        Me.MENU_Strumenti.Text = "Strumenti"
        '
        'MENU_Strumenti_Impostazioni
        '
        Me.MENU_Strumenti_Impostazioni.Name = "MENU_Strumenti_Impostazioni"
        Me.MENU_Strumenti_Impostazioni.Size = New System.Drawing.Size(142, 22)
        Me.MENU_Strumenti_Impostazioni.Text = "Impostazioni"
        '
        'MENU_Informazioni
        '
        Me.MENU_Informazioni.Name = "MENU_Informazioni"
        Me.MENU_Informazioni.Size = New System.Drawing.Size(86, 20)
        Me.MENU_Informazioni.Text = "Informazioni"
        '
        'GRP_Tipo_LANRODEX
        '
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_SecMax_Testo)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_SecMax)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_MaxLoc_Testo)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_Frequenza_Testo)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_Frequenza)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_MaxLoc)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.CMB_Tipo_ROSC)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_Tipo_NumMex)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.BT_TipoLANRODEX)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.CMB_TipoLANRODEX)
        Me.GRP_Tipo_LANRODEX.Controls.Add(Me.LBL_TipoLANRODEX)
        Me.GRP_Tipo_LANRODEX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GRP_Tipo_LANRODEX.Location = New System.Drawing.Point(12, 66)
        Me.GRP_Tipo_LANRODEX.Name = "GRP_Tipo_LANRODEX"
        Me.GRP_Tipo_LANRODEX.Size = New System.Drawing.Size(265, 133)
        Me.GRP_Tipo_LANRODEX.TabIndex = 10
        Me.GRP_Tipo_LANRODEX.TabStop = False
        Me.GRP_Tipo_LANRODEX.Text = "Info LANRODEX"
        '
        'LBL_Tipo_SecMax_Testo
        '
        Me.LBL_Tipo_SecMax_Testo.Location = New System.Drawing.Point(81, 103)
        Me.LBL_Tipo_SecMax_Testo.Name = "LBL_Tipo_SecMax_Testo"
        Me.LBL_Tipo_SecMax_Testo.Size = New System.Drawing.Size(175, 21)
        Me.LBL_Tipo_SecMax_Testo.TabIndex = 22
        Me.LBL_Tipo_SecMax_Testo.Text = "-"
        Me.LBL_Tipo_SecMax_Testo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Tipo_SecMax
        '
        Me.LBL_Tipo_SecMax.Location = New System.Drawing.Point(6, 103)
        Me.LBL_Tipo_SecMax.Name = "LBL_Tipo_SecMax"
        Me.LBL_Tipo_SecMax.Size = New System.Drawing.Size(69, 21)
        Me.LBL_Tipo_SecMax.TabIndex = 21
        Me.LBL_Tipo_SecMax.Text = "Sec. max.:"
        Me.LBL_Tipo_SecMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Tipo_MaxLoc_Testo
        '
        Me.LBL_Tipo_MaxLoc_Testo.Location = New System.Drawing.Point(81, 82)
        Me.LBL_Tipo_MaxLoc_Testo.Name = "LBL_Tipo_MaxLoc_Testo"
        Me.LBL_Tipo_MaxLoc_Testo.Size = New System.Drawing.Size(175, 21)
        Me.LBL_Tipo_MaxLoc_Testo.TabIndex = 20
        Me.LBL_Tipo_MaxLoc_Testo.Text = "-"
        Me.LBL_Tipo_MaxLoc_Testo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Tipo_Frequenza_Testo
        '
        Me.LBL_Tipo_Frequenza_Testo.Location = New System.Drawing.Point(81, 61)
        Me.LBL_Tipo_Frequenza_Testo.Name = "LBL_Tipo_Frequenza_Testo"
        Me.LBL_Tipo_Frequenza_Testo.Size = New System.Drawing.Size(175, 21)
        Me.LBL_Tipo_Frequenza_Testo.TabIndex = 19
        Me.LBL_Tipo_Frequenza_Testo.Text = "-"
        Me.LBL_Tipo_Frequenza_Testo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Tipo_Frequenza
        '
        Me.LBL_Tipo_Frequenza.Location = New System.Drawing.Point(6, 61)
        Me.LBL_Tipo_Frequenza.Name = "LBL_Tipo_Frequenza"
        Me.LBL_Tipo_Frequenza.Size = New System.Drawing.Size(69, 21)
        Me.LBL_Tipo_Frequenza.TabIndex = 18
        Me.LBL_Tipo_Frequenza.Text = "Frequenza:"
        Me.LBL_Tipo_Frequenza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Tipo_MaxLoc
        '
        Me.LBL_Tipo_MaxLoc.Location = New System.Drawing.Point(6, 82)
        Me.LBL_Tipo_MaxLoc.Name = "LBL_Tipo_MaxLoc"
        Me.LBL_Tipo_MaxLoc.Size = New System.Drawing.Size(69, 21)
        Me.LBL_Tipo_MaxLoc.TabIndex = 17
        Me.LBL_Tipo_MaxLoc.Text = "Max Loc:"
        Me.LBL_Tipo_MaxLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Tipo_ROSC
        '
        Me.CMB_Tipo_ROSC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Tipo_ROSC.FormattingEnabled = True
        Me.CMB_Tipo_ROSC.Location = New System.Drawing.Point(81, 40)
        Me.CMB_Tipo_ROSC.Name = "CMB_Tipo_ROSC"
        Me.CMB_Tipo_ROSC.Size = New System.Drawing.Size(92, 21)
        Me.CMB_Tipo_ROSC.TabIndex = 15
        '
        'LBL_Tipo_NumMex
        '
        Me.LBL_Tipo_NumMex.Location = New System.Drawing.Point(6, 40)
        Me.LBL_Tipo_NumMex.Name = "LBL_Tipo_NumMex"
        Me.LBL_Tipo_NumMex.Size = New System.Drawing.Size(69, 21)
        Me.LBL_Tipo_NumMex.TabIndex = 14
        Me.LBL_Tipo_NumMex.Text = "Res. Osc.:"
        Me.LBL_Tipo_NumMex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_TipoLANRODEX
        '
        Me.BT_TipoLANRODEX.Location = New System.Drawing.Point(179, 15)
        Me.BT_TipoLANRODEX.Name = "BT_TipoLANRODEX"
        Me.BT_TipoLANRODEX.Size = New System.Drawing.Size(77, 21)
        Me.BT_TipoLANRODEX.TabIndex = 13
        Me.BT_TipoLANRODEX.Text = "Richiedi"
        Me.BT_TipoLANRODEX.UseVisualStyleBackColor = True
        '
        'CMB_TipoLANRODEX
        '
        Me.CMB_TipoLANRODEX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_TipoLANRODEX.FormattingEnabled = True
        Me.CMB_TipoLANRODEX.Location = New System.Drawing.Point(81, 15)
        Me.CMB_TipoLANRODEX.Name = "CMB_TipoLANRODEX"
        Me.CMB_TipoLANRODEX.Size = New System.Drawing.Size(92, 21)
        Me.CMB_TipoLANRODEX.TabIndex = 12
        '
        'LBL_TipoLANRODEX
        '
        Me.LBL_TipoLANRODEX.Location = New System.Drawing.Point(6, 15)
        Me.LBL_TipoLANRODEX.Name = "LBL_TipoLANRODEX"
        Me.LBL_TipoLANRODEX.Size = New System.Drawing.Size(69, 21)
        Me.LBL_TipoLANRODEX.TabIndex = 11
        Me.LBL_TipoLANRODEX.Text = "Modello:"
        Me.LBL_TipoLANRODEX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolMenu
        '
        Me.ToolMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenu_COM, Me.ToolStripSeparator1, Me.ToolMenu_Impostazioni, Me.ToolStripSeparator3, Me.ToolMenu_Info})
        Me.ToolMenu.Location = New System.Drawing.Point(0, 24)
        Me.ToolMenu.Name = "ToolMenu"
        Me.ToolMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolMenu.Size = New System.Drawing.Size(1122, 39)
        Me.ToolMenu.TabIndex = 79
        Me.ToolMenu.Text = "ToolStrip1"
        '
        'ToolMenu_COM
        '
        Me.ToolMenu_COM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolMenu_COM.Image = CType(resources.GetObject("ToolMenu_COM.Image"), System.Drawing.Image)
        Me.ToolMenu_COM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolMenu_COM.Name = "ToolMenu_COM"
        Me.ToolMenu_COM.Size = New System.Drawing.Size(36, 36)
        Me.ToolMenu_COM.Text = "Connetti/Disconnetti"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolMenu_Impostazioni
        '
        Me.ToolMenu_Impostazioni.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolMenu_Impostazioni.Image = CType(resources.GetObject("ToolMenu_Impostazioni.Image"), System.Drawing.Image)
        Me.ToolMenu_Impostazioni.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolMenu_Impostazioni.Name = "ToolMenu_Impostazioni"
        Me.ToolMenu_Impostazioni.Size = New System.Drawing.Size(36, 36)
        Me.ToolMenu_Impostazioni.Text = "Impostazioni"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'ToolMenu_Info
        '
        Me.ToolMenu_Info.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolMenu_Info.Image = CType(resources.GetObject("ToolMenu_Info.Image"), System.Drawing.Image)
        Me.ToolMenu_Info.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolMenu_Info.Name = "ToolMenu_Info"
        Me.ToolMenu_Info.Size = New System.Drawing.Size(36, 36)
        Me.ToolMenu_Info.Text = "Informazioni"
        '
        'GRP_Messaggi
        '
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_VolumeVAL)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_Volume)
        Me.GRP_Messaggi.Controls.Add(Me.SCROLL_Messaggi_Volume)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_A)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_Da)
        Me.GRP_Messaggi.Controls.Add(Me.TXT_Messaggi_A)
        Me.GRP_Messaggi.Controls.Add(Me.TXT_Messaggi_Da)
        Me.GRP_Messaggi.Controls.Add(Me.CHK_Messaggi_Automatico)
        Me.GRP_Messaggi.Controls.Add(Me.BT_Messaggi_Aggiungi)
        Me.GRP_Messaggi.Controls.Add(Me.BT_Messaggi_Azzera)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_DurataTraccia)
        Me.GRP_Messaggi.Controls.Add(Me.BT_Messaggi_Sfoglia)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_Traccia)
        Me.GRP_Messaggi.Controls.Add(Me.TXT_Messaggi_Descrizione)
        Me.GRP_Messaggi.Controls.Add(Me.LBL_Messaggi_Descrizione)
        Me.GRP_Messaggi.Controls.Add(Me.BT_Messaggi_Stop)
        Me.GRP_Messaggi.Controls.Add(Me.CMB_Messaggi_Numero)
        Me.GRP_Messaggi.Controls.Add(Me.BT_Messaggi_Play)
        Me.GRP_Messaggi.Controls.Add(Me.TXT_Messaggi_Percorso)
        Me.GRP_Messaggi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GRP_Messaggi.Location = New System.Drawing.Point(12, 205)
        Me.GRP_Messaggi.Name = "GRP_Messaggi"
        Me.GRP_Messaggi.Size = New System.Drawing.Size(265, 444)
        Me.GRP_Messaggi.TabIndex = 83
        Me.GRP_Messaggi.TabStop = False
        Me.GRP_Messaggi.Text = "Gestione Messaggii"
        '
        'LBL_Messaggi_VolumeVAL
        '
        Me.LBL_Messaggi_VolumeVAL.Location = New System.Drawing.Point(212, 299)
        Me.LBL_Messaggi_VolumeVAL.Name = "LBL_Messaggi_VolumeVAL"
        Me.LBL_Messaggi_VolumeVAL.Size = New System.Drawing.Size(44, 25)
        Me.LBL_Messaggi_VolumeVAL.TabIndex = 93
        Me.LBL_Messaggi_VolumeVAL.Text = "Vol."
        Me.LBL_Messaggi_VolumeVAL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_Messaggi_Volume
        '
        Me.LBL_Messaggi_Volume.Location = New System.Drawing.Point(9, 278)
        Me.LBL_Messaggi_Volume.Name = "LBL_Messaggi_Volume"
        Me.LBL_Messaggi_Volume.Size = New System.Drawing.Size(247, 21)
        Me.LBL_Messaggi_Volume.TabIndex = 86
        Me.LBL_Messaggi_Volume.Text = "Volume Traccia Audio"
        Me.LBL_Messaggi_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SCROLL_Messaggi_Volume
        '
        Me.SCROLL_Messaggi_Volume.LargeChange = 1
        Me.SCROLL_Messaggi_Volume.Location = New System.Drawing.Point(9, 299)
        Me.SCROLL_Messaggi_Volume.Maximum = 1000
        Me.SCROLL_Messaggi_Volume.Name = "SCROLL_Messaggi_Volume"
        Me.SCROLL_Messaggi_Volume.Size = New System.Drawing.Size(200, 25)
        Me.SCROLL_Messaggi_Volume.TabIndex = 92
        '
        'LBL_Messaggi_A
        '
        Me.LBL_Messaggi_A.Location = New System.Drawing.Point(153, 248)
        Me.LBL_Messaggi_A.Name = "LBL_Messaggi_A"
        Me.LBL_Messaggi_A.Size = New System.Drawing.Size(41, 21)
        Me.LBL_Messaggi_A.TabIndex = 91
        Me.LBL_Messaggi_A.Text = "A:"
        Me.LBL_Messaggi_A.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBL_Messaggi_Da
        '
        Me.LBL_Messaggi_Da.Location = New System.Drawing.Point(6, 249)
        Me.LBL_Messaggi_Da.Name = "LBL_Messaggi_Da"
        Me.LBL_Messaggi_Da.Size = New System.Drawing.Size(41, 21)
        Me.LBL_Messaggi_Da.TabIndex = 90
        Me.LBL_Messaggi_Da.Text = "Da:"
        Me.LBL_Messaggi_Da.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TXT_Messaggi_A
        '
        Me.TXT_Messaggi_A.BackColor = System.Drawing.Color.Ivory
        Me.TXT_Messaggi_A.Location = New System.Drawing.Point(200, 249)
        Me.TXT_Messaggi_A.MaxLength = 4
        Me.TXT_Messaggi_A.Name = "TXT_Messaggi_A"
        Me.TXT_Messaggi_A.Size = New System.Drawing.Size(56, 20)
        Me.TXT_Messaggi_A.TabIndex = 89
        Me.TXT_Messaggi_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Messaggi_Da
        '
        Me.TXT_Messaggi_Da.BackColor = System.Drawing.Color.Ivory
        Me.TXT_Messaggi_Da.Location = New System.Drawing.Point(53, 249)
        Me.TXT_Messaggi_Da.MaxLength = 4
        Me.TXT_Messaggi_Da.Name = "TXT_Messaggi_Da"
        Me.TXT_Messaggi_Da.Size = New System.Drawing.Size(56, 20)
        Me.TXT_Messaggi_Da.TabIndex = 88
        Me.TXT_Messaggi_Da.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CHK_Messaggi_Automatico
        '
        Me.CHK_Messaggi_Automatico.Location = New System.Drawing.Point(9, 208)
        Me.CHK_Messaggi_Automatico.Name = "CHK_Messaggi_Automatico"
        Me.CHK_Messaggi_Automatico.Size = New System.Drawing.Size(247, 38)
        Me.CHK_Messaggi_Automatico.TabIndex = 87
        Me.CHK_Messaggi_Automatico.Text = "Calcola automaticamente locazioni di memoria in base alla durata della traccia"
        Me.CHK_Messaggi_Automatico.UseVisualStyleBackColor = True
        '
        'BT_Messaggi_Aggiungi
        '
        Me.BT_Messaggi_Aggiungi.Enabled = False
        Me.BT_Messaggi_Aggiungi.Location = New System.Drawing.Point(9, 407)
        Me.BT_Messaggi_Aggiungi.Name = "BT_Messaggi_Aggiungi"
        Me.BT_Messaggi_Aggiungi.Size = New System.Drawing.Size(247, 27)
        Me.BT_Messaggi_Aggiungi.TabIndex = 86
        Me.BT_Messaggi_Aggiungi.Text = "Aggiungi"
        Me.BT_Messaggi_Aggiungi.UseVisualStyleBackColor = True
        '
        'BT_Messaggi_Azzera
        '
        Me.BT_Messaggi_Azzera.Location = New System.Drawing.Point(9, 374)
        Me.BT_Messaggi_Azzera.Name = "BT_Messaggi_Azzera"
        Me.BT_Messaggi_Azzera.Size = New System.Drawing.Size(247, 27)
        Me.BT_Messaggi_Azzera.TabIndex = 85
        Me.BT_Messaggi_Azzera.Text = "Azzera Dati"
        Me.BT_Messaggi_Azzera.UseVisualStyleBackColor = True
        '
        'LBL_Messaggi_DurataTraccia
        '
        Me.LBL_Messaggi_DurataTraccia.Location = New System.Drawing.Point(6, 184)
        Me.LBL_Messaggi_DurataTraccia.Name = "LBL_Messaggi_DurataTraccia"
        Me.LBL_Messaggi_DurataTraccia.Size = New System.Drawing.Size(250, 21)
        Me.LBL_Messaggi_DurataTraccia.TabIndex = 85
        Me.LBL_Messaggi_DurataTraccia.Text = "Durata Traccia audio:"
        Me.LBL_Messaggi_DurataTraccia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_Messaggi_Sfoglia
        '
        Me.BT_Messaggi_Sfoglia.Location = New System.Drawing.Point(179, 80)
        Me.BT_Messaggi_Sfoglia.Name = "BT_Messaggi_Sfoglia"
        Me.BT_Messaggi_Sfoglia.Size = New System.Drawing.Size(77, 21)
        Me.BT_Messaggi_Sfoglia.TabIndex = 84
        Me.BT_Messaggi_Sfoglia.Text = "Sfoglia"
        Me.BT_Messaggi_Sfoglia.UseVisualStyleBackColor = True
        '
        'LBL_Messaggi_Traccia
        '
        Me.LBL_Messaggi_Traccia.Location = New System.Drawing.Point(6, 80)
        Me.LBL_Messaggi_Traccia.Name = "LBL_Messaggi_Traccia"
        Me.LBL_Messaggi_Traccia.Size = New System.Drawing.Size(167, 21)
        Me.LBL_Messaggi_Traccia.TabIndex = 15
        Me.LBL_Messaggi_Traccia.Text = "Traccia audio da riprodurre:"
        Me.LBL_Messaggi_Traccia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Messaggi_Descrizione
        '
        Me.TXT_Messaggi_Descrizione.BackColor = System.Drawing.Color.Ivory
        Me.TXT_Messaggi_Descrizione.Location = New System.Drawing.Point(9, 40)
        Me.TXT_Messaggi_Descrizione.Name = "TXT_Messaggi_Descrizione"
        Me.TXT_Messaggi_Descrizione.Size = New System.Drawing.Size(247, 20)
        Me.TXT_Messaggi_Descrizione.TabIndex = 14
        '
        'LBL_Messaggi_Descrizione
        '
        Me.LBL_Messaggi_Descrizione.Location = New System.Drawing.Point(6, 16)
        Me.LBL_Messaggi_Descrizione.Name = "LBL_Messaggi_Descrizione"
        Me.LBL_Messaggi_Descrizione.Size = New System.Drawing.Size(136, 21)
        Me.LBL_Messaggi_Descrizione.TabIndex = 13
        Me.LBL_Messaggi_Descrizione.Text = "Descrizione Messaggio:"
        Me.LBL_Messaggi_Descrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Messaggi_Numero
        '
        Me.CMB_Messaggi_Numero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Messaggi_Numero.FormattingEnabled = True
        Me.CMB_Messaggi_Numero.Location = New System.Drawing.Point(148, 16)
        Me.CMB_Messaggi_Numero.Name = "CMB_Messaggi_Numero"
        Me.CMB_Messaggi_Numero.Size = New System.Drawing.Size(108, 21)
        Me.CMB_Messaggi_Numero.TabIndex = 12
        '
        'GRP_RiproduzioneLANRODEX
        '
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.TXT_A)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_LANRODEX_ELIMINA)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_LANRODEX_STOP)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_LANRODEX_REC)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.TXT_DA)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_LANRODEX_PLAY)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_RiproduzioneLANRODEX_Stop)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.LBL_RiproduzioneLANRODEX_TracciaKO)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_LANRODEX_PLAY_DA_A)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.LBL_RiproduzioneLANRODEX_TracciaOK)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.Label2)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.Label1)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_RiproduzioneLANRODEX_Controllo)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_RiproduzioneLANRODEX_Elimina)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.BT_RiproduzioneLANRODEX_Riproduci)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.LBL_RiproduzioneLANRODEX)
        Me.GRP_RiproduzioneLANRODEX.Controls.Add(Me.LIST_RiproduzioneLANRODEX)
        Me.GRP_RiproduzioneLANRODEX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GRP_RiproduzioneLANRODEX.Location = New System.Drawing.Point(362, 66)
        Me.GRP_RiproduzioneLANRODEX.Name = "GRP_RiproduzioneLANRODEX"
        Me.GRP_RiproduzioneLANRODEX.Size = New System.Drawing.Size(753, 751)
        Me.GRP_RiproduzioneLANRODEX.TabIndex = 84
        Me.GRP_RiproduzioneLANRODEX.TabStop = False
        Me.GRP_RiproduzioneLANRODEX.Text = "Riproduzione Messaggi su LANRODEX"
        '
        'TXT_A
        '
        Me.TXT_A.BackColor = System.Drawing.Color.Ivory
        Me.TXT_A.Location = New System.Drawing.Point(686, 719)
        Me.TXT_A.MaxLength = 4
        Me.TXT_A.Name = "TXT_A"
        Me.TXT_A.Size = New System.Drawing.Size(55, 20)
        Me.TXT_A.TabIndex = 92
        Me.TXT_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BT_LANRODEX_ELIMINA
        '
        Me.BT_LANRODEX_ELIMINA.Location = New System.Drawing.Point(255, 682)
        Me.BT_LANRODEX_ELIMINA.Name = "BT_LANRODEX_ELIMINA"
        Me.BT_LANRODEX_ELIMINA.Size = New System.Drawing.Size(240, 28)
        Me.BT_LANRODEX_ELIMINA.TabIndex = 90
        Me.BT_LANRODEX_ELIMINA.Text = "Elimina Tracce LANRODEX"
        Me.BT_LANRODEX_ELIMINA.UseVisualStyleBackColor = True
        '
        'BT_LANRODEX_STOP
        '
        Me.BT_LANRODEX_STOP.Location = New System.Drawing.Point(9, 715)
        Me.BT_LANRODEX_STOP.Name = "BT_LANRODEX_STOP"
        Me.BT_LANRODEX_STOP.Size = New System.Drawing.Size(486, 27)
        Me.BT_LANRODEX_STOP.TabIndex = 88
        Me.BT_LANRODEX_STOP.Text = "Stop Operazione su LANRODEX"
        Me.BT_LANRODEX_STOP.UseVisualStyleBackColor = True
        '
        'BT_LANRODEX_REC
        '
        Me.BT_LANRODEX_REC.Location = New System.Drawing.Point(9, 682)
        Me.BT_LANRODEX_REC.Name = "BT_LANRODEX_REC"
        Me.BT_LANRODEX_REC.Size = New System.Drawing.Size(240, 27)
        Me.BT_LANRODEX_REC.TabIndex = 89
        Me.BT_LANRODEX_REC.Text = "Registra su LANRODEX"
        Me.BT_LANRODEX_REC.UseVisualStyleBackColor = True
        '
        'TXT_DA
        '
        Me.TXT_DA.BackColor = System.Drawing.Color.Ivory
        Me.TXT_DA.Location = New System.Drawing.Point(624, 719)
        Me.TXT_DA.MaxLength = 4
        Me.TXT_DA.Name = "TXT_DA"
        Me.TXT_DA.Size = New System.Drawing.Size(55, 20)
        Me.TXT_DA.TabIndex = 91
        Me.TXT_DA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BT_LANRODEX_PLAY
        '
        Me.BT_LANRODEX_PLAY.Location = New System.Drawing.Point(501, 682)
        Me.BT_LANRODEX_PLAY.Name = "BT_LANRODEX_PLAY"
        Me.BT_LANRODEX_PLAY.Size = New System.Drawing.Size(240, 28)
        Me.BT_LANRODEX_PLAY.TabIndex = 87
        Me.BT_LANRODEX_PLAY.Text = "Riproduzione ds LANRODEX"
        Me.BT_LANRODEX_PLAY.UseVisualStyleBackColor = True
        '
        'BT_RiproduzioneLANRODEX_Stop
        '
        Me.BT_RiproduzioneLANRODEX_Stop.Enabled = False
        Me.BT_RiproduzioneLANRODEX_Stop.Location = New System.Drawing.Point(422, 106)
        Me.BT_RiproduzioneLANRODEX_Stop.Name = "BT_RiproduzioneLANRODEX_Stop"
        Me.BT_RiproduzioneLANRODEX_Stop.Size = New System.Drawing.Size(157, 27)
        Me.BT_RiproduzioneLANRODEX_Stop.TabIndex = 23
        Me.BT_RiproduzioneLANRODEX_Stop.Text = "Stop Riproduzione"
        Me.BT_RiproduzioneLANRODEX_Stop.UseVisualStyleBackColor = True
        '
        'LBL_RiproduzioneLANRODEX_TracciaKO
        '
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.Location = New System.Drawing.Point(36, 78)
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.Name = "LBL_RiproduzioneLANRODEX_TracciaKO"
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.Size = New System.Drawing.Size(704, 20)
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.TabIndex = 22
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.Text = "Percorso non valido (Traccia Audio non trovata)"
        Me.LBL_RiproduzioneLANRODEX_TracciaKO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_LANRODEX_PLAY_DA_A
        '
        Me.BT_LANRODEX_PLAY_DA_A.Location = New System.Drawing.Point(501, 715)
        Me.BT_LANRODEX_PLAY_DA_A.Name = "BT_LANRODEX_PLAY_DA_A"
        Me.BT_LANRODEX_PLAY_DA_A.Size = New System.Drawing.Size(117, 27)
        Me.BT_LANRODEX_PLAY_DA_A.TabIndex = 90
        Me.BT_LANRODEX_PLAY_DA_A.Text = "Riproduci da...a"
        Me.BT_LANRODEX_PLAY_DA_A.UseVisualStyleBackColor = True
        '
        'LBL_RiproduzioneLANRODEX_TracciaOK
        '
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.Location = New System.Drawing.Point(36, 51)
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.Name = "LBL_RiproduzioneLANRODEX_TracciaOK"
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.Size = New System.Drawing.Size(704, 20)
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.TabIndex = 21
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.Text = "Percorso valido (Traccia Audio trovata)"
        Me.LBL_RiproduzioneLANRODEX_TracciaOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Orange
        Me.Label2.Location = New System.Drawing.Point(10, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGreen
        Me.Label1.Location = New System.Drawing.Point(10, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 20)
        Me.Label1.TabIndex = 19
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_RiproduzioneLANRODEX_Controllo
        '
        Me.BT_RiproduzioneLANRODEX_Controllo.Location = New System.Drawing.Point(216, 106)
        Me.BT_RiproduzioneLANRODEX_Controllo.Name = "BT_RiproduzioneLANRODEX_Controllo"
        Me.BT_RiproduzioneLANRODEX_Controllo.Size = New System.Drawing.Size(200, 27)
        Me.BT_RiproduzioneLANRODEX_Controllo.TabIndex = 18
        Me.BT_RiproduzioneLANRODEX_Controllo.Text = "Controlla percorso Traccia Audio"
        Me.BT_RiproduzioneLANRODEX_Controllo.UseVisualStyleBackColor = True
        '
        'BT_RiproduzioneLANRODEX_Elimina
        '
        Me.BT_RiproduzioneLANRODEX_Elimina.Enabled = False
        Me.BT_RiproduzioneLANRODEX_Elimina.Location = New System.Drawing.Point(10, 106)
        Me.BT_RiproduzioneLANRODEX_Elimina.Name = "BT_RiproduzioneLANRODEX_Elimina"
        Me.BT_RiproduzioneLANRODEX_Elimina.Size = New System.Drawing.Size(200, 27)
        Me.BT_RiproduzioneLANRODEX_Elimina.TabIndex = 17
        Me.BT_RiproduzioneLANRODEX_Elimina.Text = "Elimina Tracce"
        Me.BT_RiproduzioneLANRODEX_Elimina.UseVisualStyleBackColor = True
        '
        'BT_RiproduzioneLANRODEX_Riproduci
        '
        Me.BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
        Me.BT_RiproduzioneLANRODEX_Riproduci.Location = New System.Drawing.Point(585, 106)
        Me.BT_RiproduzioneLANRODEX_Riproduci.Name = "BT_RiproduzioneLANRODEX_Riproduci"
        Me.BT_RiproduzioneLANRODEX_Riproduci.Size = New System.Drawing.Size(157, 27)
        Me.BT_RiproduzioneLANRODEX_Riproduci.TabIndex = 16
        Me.BT_RiproduzioneLANRODEX_Riproduci.Text = "Riproduci Tracce Selezionate"
        Me.BT_RiproduzioneLANRODEX_Riproduci.UseVisualStyleBackColor = True
        '
        'LBL_RiproduzioneLANRODEX
        '
        Me.LBL_RiproduzioneLANRODEX.Location = New System.Drawing.Point(10, 16)
        Me.LBL_RiproduzioneLANRODEX.Name = "LBL_RiproduzioneLANRODEX"
        Me.LBL_RiproduzioneLANRODEX.Size = New System.Drawing.Size(730, 43)
        Me.LBL_RiproduzioneLANRODEX.TabIndex = 15
        Me.LBL_RiproduzioneLANRODEX.Text = "Seleziona dall'elenco sottostante le tracce che desideri trasferire sull'LANRODEX e qu" & _
    "indi premi il tasto 'Riproduci Tracce' per effettuare la riproduzione e quindi l" & _
    "a registrazione sull'LANRODEX scelto."
        '
        'LIST_RiproduzioneLANRODEX
        '
        Me.LIST_RiproduzioneLANRODEX.CheckBoxes = True
        Me.LIST_RiproduzioneLANRODEX.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LIST_RiproduzioneLANRODEX_Num, Me.LIST_RiproduzioneLANRODEX_Descrizione, Me.LIST_RiproduzioneLANRODEX_Percorso, Me.LIST_RiproduzioneLANRODEX_Tempo, Me.LIST_RiproduzioneLANRODEX_Loc, Me.LIST_RiproduzioneLANRODEX_Da, Me.LIST_RiproduzioneLANRODEX_A, Me.LIST_RiproduzioneLANRODEX_Volume})
        Me.LIST_RiproduzioneLANRODEX.FullRowSelect = True
        Me.LIST_RiproduzioneLANRODEX.GridLines = True
        Me.LIST_RiproduzioneLANRODEX.Location = New System.Drawing.Point(10, 141)
        Me.LIST_RiproduzioneLANRODEX.MultiSelect = False
        Me.LIST_RiproduzioneLANRODEX.Name = "LIST_RiproduzioneLANRODEX"
        Me.LIST_RiproduzioneLANRODEX.Size = New System.Drawing.Size(730, 535)
        Me.LIST_RiproduzioneLANRODEX.TabIndex = 1
        Me.LIST_RiproduzioneLANRODEX.UseCompatibleStateImageBehavior = False
        Me.LIST_RiproduzioneLANRODEX.View = System.Windows.Forms.View.Details
        '
        'LIST_RiproduzioneLANRODEX_Num
        '
        Me.LIST_RiproduzioneLANRODEX_Num.Text = "Num"
        Me.LIST_RiproduzioneLANRODEX_Num.Width = 70
        '
        'LIST_RiproduzioneLANRODEX_Descrizione
        '
        Me.LIST_RiproduzioneLANRODEX_Descrizione.Text = "Descrizione"
        Me.LIST_RiproduzioneLANRODEX_Descrizione.Width = 130
        '
        'LIST_RiproduzioneLANRODEX_Percorso
        '
        Me.LIST_RiproduzioneLANRODEX_Percorso.Text = "File Audio"
        Me.LIST_RiproduzioneLANRODEX_Percorso.Width = 210
        '
        'LIST_RiproduzioneLANRODEX_Tempo
        '
        Me.LIST_RiproduzioneLANRODEX_Tempo.Text = "Durata"
        Me.LIST_RiproduzioneLANRODEX_Tempo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LIST_RiproduzioneLANRODEX_Tempo.Width = 70
        '
        'LIST_RiproduzioneLANRODEX_Loc
        '
        Me.LIST_RiproduzioneLANRODEX_Loc.Text = "Loc."
        Me.LIST_RiproduzioneLANRODEX_Loc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LIST_RiproduzioneLANRODEX_Loc.Width = 40
        '
        'LIST_RiproduzioneLANRODEX_Da
        '
        Me.LIST_RiproduzioneLANRODEX_Da.Text = "Da"
        Me.LIST_RiproduzioneLANRODEX_Da.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LIST_RiproduzioneLANRODEX_A
        '
        Me.LIST_RiproduzioneLANRODEX_A.Text = "A"
        Me.LIST_RiproduzioneLANRODEX_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LIST_RiproduzioneLANRODEX_Volume
        '
        Me.LIST_RiproduzioneLANRODEX_Volume.Text = "Volume"
        Me.LIST_RiproduzioneLANRODEX_Volume.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GRP_Volume
        '
        Me.GRP_Volume.Controls.Add(Me.Scroll_Volume)
        Me.GRP_Volume.Controls.Add(Me.LBL_Volume)
        Me.GRP_Volume.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GRP_Volume.Location = New System.Drawing.Point(283, 66)
        Me.GRP_Volume.Name = "GRP_Volume"
        Me.GRP_Volume.Size = New System.Drawing.Size(73, 751)
        Me.GRP_Volume.TabIndex = 85
        Me.GRP_Volume.TabStop = False
        Me.GRP_Volume.Text = "Volume"
        '
        'Scroll_Volume
        '
        Me.Scroll_Volume.LargeChange = 1
        Me.Scroll_Volume.Location = New System.Drawing.Point(8, 16)
        Me.Scroll_Volume.Maximum = 1000
        Me.Scroll_Volume.Name = "Scroll_Volume"
        Me.Scroll_Volume.Size = New System.Drawing.Size(57, 698)
        Me.Scroll_Volume.TabIndex = 86
        '
        'LBL_Volume
        '
        Me.LBL_Volume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Volume.Location = New System.Drawing.Point(8, 714)
        Me.LBL_Volume.Name = "LBL_Volume"
        Me.LBL_Volume.Size = New System.Drawing.Size(57, 31)
        Me.LBL_Volume.TabIndex = 7
        Me.LBL_Volume.Text = "Vol."
        Me.LBL_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer_Play
        '
        Me.Timer_Play.Interval = 200
        '
        'TXT_LOG
        '
        Me.TXT_LOG.BackColor = System.Drawing.Color.Azure
        Me.TXT_LOG.Location = New System.Drawing.Point(9, 19)
        Me.TXT_LOG.Multiline = True
        Me.TXT_LOG.Name = "TXT_LOG"
        Me.TXT_LOG.ReadOnly = True
        Me.TXT_LOG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_LOG.Size = New System.Drawing.Size(247, 137)
        Me.TXT_LOG.TabIndex = 86
        '
        'Timer_StatoLANRODEX
        '
        Me.Timer_StatoLANRODEX.Interval = 800
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TXT_LOG)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 655)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 162)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Log:"
        '
        'MENU_File_Apri
        '
        Me.MENU_File_Apri.Name = "MENU_File_Apri"
        Me.MENU_File_Apri.Size = New System.Drawing.Size(152, 22)
        Me.MENU_File_Apri.Text = "Apri"
        '
        'Frm_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1122, 841)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRP_Volume)
        Me.Controls.Add(Me.GRP_RiproduzioneLANRODEX)
        Me.Controls.Add(Me.GRP_Messaggi)
        Me.Controls.Add(Me.ToolMenu)
        Me.Controls.Add(Me.GRP_Tipo_LANRODEX)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Frm_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LANRODEX Programmer"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GRP_Tipo_LANRODEX.ResumeLayout(False)
        Me.ToolMenu.ResumeLayout(False)
        Me.ToolMenu.PerformLayout()
        Me.GRP_Messaggi.ResumeLayout(False)
        Me.GRP_Messaggi.PerformLayout()
        Me.GRP_RiproduzioneLANRODEX.ResumeLayout(False)
        Me.GRP_RiproduzioneLANRODEX.PerformLayout()
        Me.GRP_Volume.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
