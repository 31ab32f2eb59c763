Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveCurrentGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPreviousGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSavedGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameRulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutAgonTheQueensGuardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutProfessorIrvingFinkelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfessorFinkelsAgonGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.p18 = New System.Windows.Forms.PictureBox()
        Me.p19 = New System.Windows.Forms.PictureBox()
        Me.p20 = New System.Windows.Forms.PictureBox()
        Me.p21 = New System.Windows.Forms.PictureBox()
        Me.p22 = New System.Windows.Forms.PictureBox()
        Me.r22 = New System.Windows.Forms.PictureBox()
        Me.r21 = New System.Windows.Forms.PictureBox()
        Me.r20 = New System.Windows.Forms.PictureBox()
        Me.r19 = New System.Windows.Forms.PictureBox()
        Me.r18 = New System.Windows.Forms.PictureBox()
        Me.c13 = New System.Windows.Forms.PictureBox()
        Me.c17 = New System.Windows.Forms.PictureBox()
        Me.r5 = New System.Windows.Forms.PictureBox()
        Me.r1 = New System.Windows.Forms.PictureBox()
        Me.p5 = New System.Windows.Forms.PictureBox()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.c9 = New System.Windows.Forms.PictureBox()
        Me.p23 = New System.Windows.Forms.PictureBox()
        Me.r23 = New System.Windows.Forms.PictureBox()
        Me.pctCurrPlayer = New System.Windows.Forms.PictureBox()
        Me.focus_kader = New System.Windows.Forms.PictureBox()
        Me.park = New System.Windows.Forms.PictureBox()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.swapfield = New System.Windows.Forms.PictureBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.purple_home6 = New System.Windows.Forms.PictureBox()
        Me.purple_home7 = New System.Windows.Forms.PictureBox()
        Me.c14 = New System.Windows.Forms.PictureBox()
        Me.c15 = New System.Windows.Forms.PictureBox()
        Me.c16 = New System.Windows.Forms.PictureBox()
        Me.purple_home2 = New System.Windows.Forms.PictureBox()
        Me.purple_home3 = New System.Windows.Forms.PictureBox()
        Me.purple_home4 = New System.Windows.Forms.PictureBox()
        Me.purple_home5 = New System.Windows.Forms.PictureBox()
        Me.r4 = New System.Windows.Forms.PictureBox()
        Me.r3 = New System.Windows.Forms.PictureBox()
        Me.r2 = New System.Windows.Forms.PictureBox()
        Me.p4 = New System.Windows.Forms.PictureBox()
        Me.p3 = New System.Windows.Forms.PictureBox()
        Me.p2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.red_home1 = New System.Windows.Forms.PictureBox()
        Me.red_home2 = New System.Windows.Forms.PictureBox()
        Me.red_home3 = New System.Windows.Forms.PictureBox()
        Me.red_home4 = New System.Windows.Forms.PictureBox()
        Me.red_home5 = New System.Windows.Forms.PictureBox()
        Me.red_home7 = New System.Windows.Forms.PictureBox()
        Me.red_home6 = New System.Windows.Forms.PictureBox()
        Me.purple_home1 = New System.Windows.Forms.PictureBox()
        Me.x1 = New System.Windows.Forms.PictureBox()
        Me.x2 = New System.Windows.Forms.PictureBox()
        Me.x3 = New System.Windows.Forms.PictureBox()
        Me.x4 = New System.Windows.Forms.PictureBox()
        Me.x5 = New System.Windows.Forms.PictureBox()
        Me.x7 = New System.Windows.Forms.PictureBox()
        Me.x6 = New System.Windows.Forms.PictureBox()
        Me.z1 = New System.Windows.Forms.PictureBox()
        Me.z2 = New System.Windows.Forms.PictureBox()
        Me.z3 = New System.Windows.Forms.PictureBox()
        Me.z4 = New System.Windows.Forms.PictureBox()
        Me.z5 = New System.Windows.Forms.PictureBox()
        Me.z7 = New System.Windows.Forms.PictureBox()
        Me.z6 = New System.Windows.Forms.PictureBox()
        Me.c6 = New System.Windows.Forms.PictureBox()
        Me.c7 = New System.Windows.Forms.PictureBox()
        Me.c8 = New System.Windows.Forms.PictureBox()
        Me.c10 = New System.Windows.Forms.PictureBox()
        Me.c11 = New System.Windows.Forms.PictureBox()
        Me.c12 = New System.Windows.Forms.PictureBox()
        Me.spinner = New System.Windows.Forms.PictureBox()
        Me.btn_spinner = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pb_new = New System.Windows.Forms.PictureBox()
        Me.txt_info = New System.Windows.Forms.TextBox()
        Me.lst_log = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pb_bullet = New System.Windows.Forms.PictureBox()
        Me.pb_temp = New System.Windows.Forms.PictureBox()
        Me.moves = New System.Windows.Forms.PictureBox()
        Me.btn_stop = New System.Windows.Forms.PictureBox()
        Me.MenuStrip.SuspendLayout()
        Me.lbl_status.SuspendLayout()
        CType(Me.p18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.focus_kader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.park, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swapfield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.red_home6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.purple_home1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.x6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_bullet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_stop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1033, 24)
        Me.MenuStrip.TabIndex = 92
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.ToolStripMenuItem1, Me.SaveCurrentGameToolStripMenuItem, Me.LoadPreviousGameToolStripMenuItem, Me.RemoveSavedGameToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitGameToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewGameToolStripMenuItem
        '
        Me.NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
        Me.NewGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.NewGameToolStripMenuItem.Text = "New Game ..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(194, 6)
        '
        'SaveCurrentGameToolStripMenuItem
        '
        Me.SaveCurrentGameToolStripMenuItem.Name = "SaveCurrentGameToolStripMenuItem"
        Me.SaveCurrentGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SaveCurrentGameToolStripMenuItem.Text = "Save Current Game ..."
        '
        'LoadPreviousGameToolStripMenuItem
        '
        Me.LoadPreviousGameToolStripMenuItem.Name = "LoadPreviousGameToolStripMenuItem"
        Me.LoadPreviousGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.LoadPreviousGameToolStripMenuItem.Text = "Load Previous Game ..."
        '
        'RemoveSavedGameToolStripMenuItem
        '
        Me.RemoveSavedGameToolStripMenuItem.Name = "RemoveSavedGameToolStripMenuItem"
        Me.RemoveSavedGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RemoveSavedGameToolStripMenuItem.Text = "Remove Saved Game ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'ExitGameToolStripMenuItem
        '
        Me.ExitGameToolStripMenuItem.Name = "ExitGameToolStripMenuItem"
        Me.ExitGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ExitGameToolStripMenuItem.Text = "Exit Game"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameRulesToolStripMenuItem, Me.AboutAgonTheQueensGuardsToolStripMenuItem, Me.AboutProfessorIrvingFinkelToolStripMenuItem, Me.ProfessorFinkelsAgonGameToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'GameRulesToolStripMenuItem
        '
        Me.GameRulesToolStripMenuItem.Name = "GameRulesToolStripMenuItem"
        Me.GameRulesToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.GameRulesToolStripMenuItem.Text = "Game Rules ..."
        '
        'AboutAgonTheQueensGuardsToolStripMenuItem
        '
        Me.AboutAgonTheQueensGuardsToolStripMenuItem.Name = "AboutAgonTheQueensGuardsToolStripMenuItem"
        Me.AboutAgonTheQueensGuardsToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.AboutAgonTheQueensGuardsToolStripMenuItem.Text = "About Senet-Ur ..."
        '
        'AboutProfessorIrvingFinkelToolStripMenuItem
        '
        Me.AboutProfessorIrvingFinkelToolStripMenuItem.Name = "AboutProfessorIrvingFinkelToolStripMenuItem"
        Me.AboutProfessorIrvingFinkelToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.AboutProfessorIrvingFinkelToolStripMenuItem.Text = "About Professor Irving Finkel ..."
        '
        'ProfessorFinkelsAgonGameToolStripMenuItem
        '
        Me.ProfessorFinkelsAgonGameToolStripMenuItem.Name = "ProfessorFinkelsAgonGameToolStripMenuItem"
        Me.ProfessorFinkelsAgonGameToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.ProfessorFinkelsAgonGameToolStripMenuItem.Text = "Professor Finkel's Senet-Ur Game (PDF) ..."
        '
        'lbl_status
        '
        Me.lbl_status.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_status.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 486)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(1033, 22)
        Me.lbl_status.TabIndex = 93
        Me.lbl_status.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'p18
        '
        Me.p18.BackColor = System.Drawing.Color.Transparent
        Me.p18.Location = New System.Drawing.Point(689, 174)
        Me.p18.Name = "p18"
        Me.p18.Size = New System.Drawing.Size(40, 40)
        Me.p18.TabIndex = 95
        Me.p18.TabStop = False
        Me.ToolTip.SetToolTip(Me.p18, "House of Happiness")
        '
        'p19
        '
        Me.p19.BackColor = System.Drawing.Color.Transparent
        Me.p19.Location = New System.Drawing.Point(632, 174)
        Me.p19.Name = "p19"
        Me.p19.Size = New System.Drawing.Size(40, 40)
        Me.p19.TabIndex = 97
        Me.p19.TabStop = False
        Me.ToolTip.SetToolTip(Me.p19, "House of Water")
        '
        'p20
        '
        Me.p20.BackColor = System.Drawing.Color.Transparent
        Me.p20.Location = New System.Drawing.Point(572, 174)
        Me.p20.Name = "p20"
        Me.p20.Size = New System.Drawing.Size(40, 40)
        Me.p20.TabIndex = 98
        Me.p20.TabStop = False
        Me.p20.Tag = ""
        Me.ToolTip.SetToolTip(Me.p20, " House of three truths")
        '
        'p21
        '
        Me.p21.BackColor = System.Drawing.Color.Transparent
        Me.p21.Location = New System.Drawing.Point(510, 174)
        Me.p21.Name = "p21"
        Me.p21.Size = New System.Drawing.Size(40, 40)
        Me.p21.TabIndex = 99
        Me.p21.TabStop = False
        Me.ToolTip.SetToolTip(Me.p21, " House of two truths")
        '
        'p22
        '
        Me.p22.BackColor = System.Drawing.Color.Transparent
        Me.p22.Location = New System.Drawing.Point(450, 174)
        Me.p22.Name = "p22"
        Me.p22.Size = New System.Drawing.Size(40, 40)
        Me.p22.TabIndex = 100
        Me.p22.TabStop = False
        Me.p22.Tag = ""
        Me.ToolTip.SetToolTip(Me.p22, " House of one truth")
        '
        'r22
        '
        Me.r22.BackColor = System.Drawing.Color.Transparent
        Me.r22.Location = New System.Drawing.Point(450, 293)
        Me.r22.Name = "r22"
        Me.r22.Size = New System.Drawing.Size(40, 40)
        Me.r22.TabIndex = 106
        Me.r22.TabStop = False
        Me.r22.Tag = ""
        Me.ToolTip.SetToolTip(Me.r22, " House of one truth")
        '
        'r21
        '
        Me.r21.BackColor = System.Drawing.Color.Transparent
        Me.r21.Location = New System.Drawing.Point(510, 293)
        Me.r21.Name = "r21"
        Me.r21.Size = New System.Drawing.Size(40, 40)
        Me.r21.TabIndex = 105
        Me.r21.TabStop = False
        Me.ToolTip.SetToolTip(Me.r21, " House of two truths")
        '
        'r20
        '
        Me.r20.BackColor = System.Drawing.Color.Transparent
        Me.r20.Location = New System.Drawing.Point(572, 293)
        Me.r20.Name = "r20"
        Me.r20.Size = New System.Drawing.Size(40, 40)
        Me.r20.TabIndex = 104
        Me.r20.TabStop = False
        Me.r20.Tag = ""
        Me.ToolTip.SetToolTip(Me.r20, " House of three truths")
        '
        'r19
        '
        Me.r19.BackColor = System.Drawing.Color.Transparent
        Me.r19.Location = New System.Drawing.Point(632, 293)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(40, 40)
        Me.r19.TabIndex = 103
        Me.r19.TabStop = False
        Me.ToolTip.SetToolTip(Me.r19, "House of Water")
        '
        'r18
        '
        Me.r18.BackColor = System.Drawing.Color.Transparent
        Me.r18.Location = New System.Drawing.Point(689, 293)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(40, 40)
        Me.r18.TabIndex = 102
        Me.r18.TabStop = False
        Me.ToolTip.SetToolTip(Me.r18, "House of Happiness")
        '
        'c13
        '
        Me.c13.BackColor = System.Drawing.Color.Transparent
        Me.c13.Location = New System.Drawing.Point(450, 231)
        Me.c13.Name = "c13"
        Me.c13.Size = New System.Drawing.Size(40, 40)
        Me.c13.TabIndex = 111
        Me.c13.TabStop = False
        Me.ToolTip.SetToolTip(Me.c13, "Safe and Double Roll square")
        '
        'c17
        '
        Me.c17.BackColor = System.Drawing.Color.Transparent
        Me.c17.Location = New System.Drawing.Point(689, 231)
        Me.c17.Name = "c17"
        Me.c17.Size = New System.Drawing.Size(40, 40)
        Me.c17.TabIndex = 107
        Me.c17.TabStop = False
        Me.ToolTip.SetToolTip(Me.c17, "Safe and Double Roll square")
        '
        'r5
        '
        Me.r5.BackColor = System.Drawing.Color.Transparent
        Me.r5.Location = New System.Drawing.Point(35, 293)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(40, 40)
        Me.r5.TabIndex = 122
        Me.r5.TabStop = False
        Me.ToolTip.SetToolTip(Me.r5, "Safe and Double Roll square")
        '
        'r1
        '
        Me.r1.BackColor = System.Drawing.Color.Transparent
        Me.r1.Location = New System.Drawing.Point(274, 293)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(40, 40)
        Me.r1.TabIndex = 118
        Me.r1.TabStop = False
        Me.ToolTip.SetToolTip(Me.r1, "House of Rebirth")
        '
        'p5
        '
        Me.p5.BackColor = System.Drawing.Color.Transparent
        Me.p5.Location = New System.Drawing.Point(35, 174)
        Me.p5.Name = "p5"
        Me.p5.Size = New System.Drawing.Size(40, 40)
        Me.p5.TabIndex = 117
        Me.p5.TabStop = False
        Me.ToolTip.SetToolTip(Me.p5, "Safe and Double Roll square")
        '
        'p1
        '
        Me.p1.BackColor = System.Drawing.Color.Transparent
        Me.p1.Location = New System.Drawing.Point(273, 174)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(40, 40)
        Me.p1.TabIndex = 113
        Me.p1.TabStop = False
        Me.ToolTip.SetToolTip(Me.p1, "House of Rebirth")
        '
        'c9
        '
        Me.c9.BackColor = System.Drawing.Color.Transparent
        Me.c9.Location = New System.Drawing.Point(215, 231)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(40, 40)
        Me.c9.TabIndex = 154
        Me.c9.TabStop = False
        Me.ToolTip.SetToolTip(Me.c9, "Safe and Double Roll square")
        '
        'p23
        '
        Me.p23.BackColor = System.Drawing.Color.Transparent
        Me.p23.Location = New System.Drawing.Point(392, 174)
        Me.p23.Name = "p23"
        Me.p23.Size = New System.Drawing.Size(40, 40)
        Me.p23.TabIndex = 160
        Me.p23.TabStop = False
        Me.ToolTip.SetToolTip(Me.p23, "Exit")
        '
        'r23
        '
        Me.r23.BackColor = System.Drawing.Color.Transparent
        Me.r23.Location = New System.Drawing.Point(392, 293)
        Me.r23.Name = "r23"
        Me.r23.Size = New System.Drawing.Size(40, 40)
        Me.r23.TabIndex = 161
        Me.r23.TabStop = False
        Me.ToolTip.SetToolTip(Me.r23, "Exit")
        '
        'pctCurrPlayer
        '
        Me.pctCurrPlayer.BackColor = System.Drawing.Color.Transparent
        Me.pctCurrPlayer.Image = CType(resources.GetObject("pctCurrPlayer.Image"), System.Drawing.Image)
        Me.pctCurrPlayer.Location = New System.Drawing.Point(959, 356)
        Me.pctCurrPlayer.Name = "pctCurrPlayer"
        Me.pctCurrPlayer.Size = New System.Drawing.Size(50, 50)
        Me.pctCurrPlayer.TabIndex = 163
        Me.pctCurrPlayer.TabStop = False
        Me.pctCurrPlayer.Tag = ".."
        Me.ToolTip.SetToolTip(Me.pctCurrPlayer, "Exit")
        '
        'focus_kader
        '
        Me.focus_kader.BackColor = System.Drawing.Color.Transparent
        Me.focus_kader.Image = CType(resources.GetObject("focus_kader.Image"), System.Drawing.Image)
        Me.focus_kader.Location = New System.Drawing.Point(25, 46)
        Me.focus_kader.Name = "focus_kader"
        Me.focus_kader.Size = New System.Drawing.Size(40, 40)
        Me.focus_kader.TabIndex = 181
        Me.focus_kader.TabStop = False
        Me.focus_kader.Tag = ".."
        Me.ToolTip.SetToolTip(Me.focus_kader, "Exit")
        Me.focus_kader.Visible = False
        '
        'park
        '
        Me.park.BackColor = System.Drawing.Color.Transparent
        Me.park.Location = New System.Drawing.Point(35, 46)
        Me.park.Name = "park"
        Me.park.Size = New System.Drawing.Size(60, 60)
        Me.park.TabIndex = 182
        Me.park.TabStop = False
        Me.park.Tag = ".."
        Me.ToolTip.SetToolTip(Me.park, "Exit")
        Me.park.Visible = False
        '
        'btn_clear
        '
        Me.btn_clear.Location = New System.Drawing.Point(997, 76)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(24, 9)
        Me.btn_clear.TabIndex = 415
        Me.ToolTip.SetToolTip(Me.btn_clear, "Clear game Info")
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'swapfield
        '
        Me.swapfield.BackColor = System.Drawing.Color.Transparent
        Me.swapfield.Image = CType(resources.GetObject("swapfield.Image"), System.Drawing.Image)
        Me.swapfield.Location = New System.Drawing.Point(364, 115)
        Me.swapfield.Name = "swapfield"
        Me.swapfield.Size = New System.Drawing.Size(40, 40)
        Me.swapfield.TabIndex = 562
        Me.swapfield.TabStop = False
        Me.ToolTip.SetToolTip(Me.swapfield, "Exit")
        Me.swapfield.Visible = False
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(441, 163)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.TabIndex = 94
        Me.PictureBox1.TabStop = False
        '
        'purple_home6
        '
        Me.purple_home6.BackColor = System.Drawing.Color.Transparent
        Me.purple_home6.Image = CType(resources.GetObject("purple_home6.Image"), System.Drawing.Image)
        Me.purple_home6.Location = New System.Drawing.Point(233, 117)
        Me.purple_home6.Name = "purple_home6"
        Me.purple_home6.Size = New System.Drawing.Size(40, 40)
        Me.purple_home6.TabIndex = 96
        Me.purple_home6.TabStop = False
        '
        'purple_home7
        '
        Me.purple_home7.BackColor = System.Drawing.Color.Transparent
        Me.purple_home7.Image = CType(resources.GetObject("purple_home7.Image"), System.Drawing.Image)
        Me.purple_home7.Location = New System.Drawing.Point(273, 117)
        Me.purple_home7.Name = "purple_home7"
        Me.purple_home7.Size = New System.Drawing.Size(40, 40)
        Me.purple_home7.TabIndex = 101
        Me.purple_home7.TabStop = False
        '
        'c14
        '
        Me.c14.BackColor = System.Drawing.Color.Transparent
        Me.c14.Location = New System.Drawing.Point(510, 231)
        Me.c14.Name = "c14"
        Me.c14.Size = New System.Drawing.Size(40, 40)
        Me.c14.TabIndex = 110
        Me.c14.TabStop = False
        '
        'c15
        '
        Me.c15.BackColor = System.Drawing.Color.Transparent
        Me.c15.Location = New System.Drawing.Point(572, 231)
        Me.c15.Name = "c15"
        Me.c15.Size = New System.Drawing.Size(40, 40)
        Me.c15.TabIndex = 109
        Me.c15.TabStop = False
        '
        'c16
        '
        Me.c16.BackColor = System.Drawing.Color.Transparent
        Me.c16.Location = New System.Drawing.Point(632, 231)
        Me.c16.Name = "c16"
        Me.c16.Size = New System.Drawing.Size(40, 40)
        Me.c16.TabIndex = 108
        Me.c16.TabStop = False
        '
        'purple_home2
        '
        Me.purple_home2.BackColor = System.Drawing.Color.Transparent
        Me.purple_home2.Image = CType(resources.GetObject("purple_home2.Image"), System.Drawing.Image)
        Me.purple_home2.Location = New System.Drawing.Point(73, 117)
        Me.purple_home2.Name = "purple_home2"
        Me.purple_home2.Size = New System.Drawing.Size(40, 40)
        Me.purple_home2.TabIndex = 126
        Me.purple_home2.TabStop = False
        '
        'purple_home3
        '
        Me.purple_home3.BackColor = System.Drawing.Color.Transparent
        Me.purple_home3.Image = CType(resources.GetObject("purple_home3.Image"), System.Drawing.Image)
        Me.purple_home3.Location = New System.Drawing.Point(113, 116)
        Me.purple_home3.Name = "purple_home3"
        Me.purple_home3.Size = New System.Drawing.Size(40, 40)
        Me.purple_home3.TabIndex = 125
        Me.purple_home3.TabStop = False
        '
        'purple_home4
        '
        Me.purple_home4.BackColor = System.Drawing.Color.Transparent
        Me.purple_home4.Image = CType(resources.GetObject("purple_home4.Image"), System.Drawing.Image)
        Me.purple_home4.Location = New System.Drawing.Point(153, 117)
        Me.purple_home4.Name = "purple_home4"
        Me.purple_home4.Size = New System.Drawing.Size(40, 40)
        Me.purple_home4.TabIndex = 124
        Me.purple_home4.TabStop = False
        '
        'purple_home5
        '
        Me.purple_home5.BackColor = System.Drawing.Color.Transparent
        Me.purple_home5.Image = CType(resources.GetObject("purple_home5.Image"), System.Drawing.Image)
        Me.purple_home5.Location = New System.Drawing.Point(193, 117)
        Me.purple_home5.Name = "purple_home5"
        Me.purple_home5.Size = New System.Drawing.Size(40, 40)
        Me.purple_home5.TabIndex = 123
        Me.purple_home5.TabStop = False
        '
        'r4
        '
        Me.r4.BackColor = System.Drawing.Color.Transparent
        Me.r4.Location = New System.Drawing.Point(95, 293)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(40, 40)
        Me.r4.TabIndex = 121
        Me.r4.TabStop = False
        '
        'r3
        '
        Me.r3.BackColor = System.Drawing.Color.Transparent
        Me.r3.Location = New System.Drawing.Point(157, 293)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(40, 40)
        Me.r3.TabIndex = 120
        Me.r3.TabStop = False
        '
        'r2
        '
        Me.r2.BackColor = System.Drawing.Color.Transparent
        Me.r2.Location = New System.Drawing.Point(217, 293)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(40, 40)
        Me.r2.TabIndex = 119
        Me.r2.TabStop = False
        '
        'p4
        '
        Me.p4.BackColor = System.Drawing.Color.Transparent
        Me.p4.Location = New System.Drawing.Point(95, 174)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(40, 40)
        Me.p4.TabIndex = 116
        Me.p4.TabStop = False
        '
        'p3
        '
        Me.p3.BackColor = System.Drawing.Color.Transparent
        Me.p3.Location = New System.Drawing.Point(155, 174)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(40, 40)
        Me.p3.TabIndex = 115
        Me.p3.TabStop = False
        '
        'p2
        '
        Me.p2.BackColor = System.Drawing.Color.Transparent
        Me.p2.Location = New System.Drawing.Point(215, 174)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(40, 40)
        Me.p2.TabIndex = 114
        Me.p2.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox34.Location = New System.Drawing.Point(26, 163)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox34.TabIndex = 112
        Me.PictureBox34.TabStop = False
        '
        'red_home1
        '
        Me.red_home1.BackColor = System.Drawing.Color.Transparent
        Me.red_home1.Image = CType(resources.GetObject("red_home1.Image"), System.Drawing.Image)
        Me.red_home1.Location = New System.Drawing.Point(33, 360)
        Me.red_home1.Name = "red_home1"
        Me.red_home1.Size = New System.Drawing.Size(40, 40)
        Me.red_home1.TabIndex = 134
        Me.red_home1.TabStop = False
        '
        'red_home2
        '
        Me.red_home2.BackColor = System.Drawing.Color.Transparent
        Me.red_home2.Image = CType(resources.GetObject("red_home2.Image"), System.Drawing.Image)
        Me.red_home2.Location = New System.Drawing.Point(73, 360)
        Me.red_home2.Name = "red_home2"
        Me.red_home2.Size = New System.Drawing.Size(40, 40)
        Me.red_home2.TabIndex = 133
        Me.red_home2.TabStop = False
        '
        'red_home3
        '
        Me.red_home3.BackColor = System.Drawing.Color.Transparent
        Me.red_home3.Image = CType(resources.GetObject("red_home3.Image"), System.Drawing.Image)
        Me.red_home3.Location = New System.Drawing.Point(113, 359)
        Me.red_home3.Name = "red_home3"
        Me.red_home3.Size = New System.Drawing.Size(40, 40)
        Me.red_home3.TabIndex = 132
        Me.red_home3.TabStop = False
        '
        'red_home4
        '
        Me.red_home4.BackColor = System.Drawing.Color.Transparent
        Me.red_home4.Image = CType(resources.GetObject("red_home4.Image"), System.Drawing.Image)
        Me.red_home4.Location = New System.Drawing.Point(153, 360)
        Me.red_home4.Name = "red_home4"
        Me.red_home4.Size = New System.Drawing.Size(40, 40)
        Me.red_home4.TabIndex = 131
        Me.red_home4.TabStop = False
        '
        'red_home5
        '
        Me.red_home5.BackColor = System.Drawing.Color.Transparent
        Me.red_home5.Image = CType(resources.GetObject("red_home5.Image"), System.Drawing.Image)
        Me.red_home5.Location = New System.Drawing.Point(193, 360)
        Me.red_home5.Name = "red_home5"
        Me.red_home5.Size = New System.Drawing.Size(40, 40)
        Me.red_home5.TabIndex = 130
        Me.red_home5.TabStop = False
        '
        'red_home7
        '
        Me.red_home7.BackColor = System.Drawing.Color.Transparent
        Me.red_home7.Image = CType(resources.GetObject("red_home7.Image"), System.Drawing.Image)
        Me.red_home7.Location = New System.Drawing.Point(273, 360)
        Me.red_home7.Name = "red_home7"
        Me.red_home7.Size = New System.Drawing.Size(40, 40)
        Me.red_home7.TabIndex = 129
        Me.red_home7.TabStop = False
        '
        'red_home6
        '
        Me.red_home6.BackColor = System.Drawing.Color.Transparent
        Me.red_home6.Image = CType(resources.GetObject("red_home6.Image"), System.Drawing.Image)
        Me.red_home6.Location = New System.Drawing.Point(233, 360)
        Me.red_home6.Name = "red_home6"
        Me.red_home6.Size = New System.Drawing.Size(40, 40)
        Me.red_home6.TabIndex = 128
        Me.red_home6.TabStop = False
        '
        'purple_home1
        '
        Me.purple_home1.BackColor = System.Drawing.Color.Transparent
        Me.purple_home1.Image = CType(resources.GetObject("purple_home1.Image"), System.Drawing.Image)
        Me.purple_home1.Location = New System.Drawing.Point(33, 117)
        Me.purple_home1.Name = "purple_home1"
        Me.purple_home1.Size = New System.Drawing.Size(40, 40)
        Me.purple_home1.TabIndex = 127
        Me.purple_home1.TabStop = False
        '
        'x1
        '
        Me.x1.BackColor = System.Drawing.Color.Transparent
        Me.x1.Location = New System.Drawing.Point(451, 116)
        Me.x1.Name = "x1"
        Me.x1.Size = New System.Drawing.Size(40, 40)
        Me.x1.TabIndex = 141
        Me.x1.TabStop = False
        '
        'x2
        '
        Me.x2.BackColor = System.Drawing.Color.Transparent
        Me.x2.Location = New System.Drawing.Point(491, 116)
        Me.x2.Name = "x2"
        Me.x2.Size = New System.Drawing.Size(40, 40)
        Me.x2.TabIndex = 140
        Me.x2.TabStop = False
        '
        'x3
        '
        Me.x3.BackColor = System.Drawing.Color.Transparent
        Me.x3.Location = New System.Drawing.Point(531, 115)
        Me.x3.Name = "x3"
        Me.x3.Size = New System.Drawing.Size(40, 40)
        Me.x3.TabIndex = 139
        Me.x3.TabStop = False
        '
        'x4
        '
        Me.x4.BackColor = System.Drawing.Color.Transparent
        Me.x4.Location = New System.Drawing.Point(571, 116)
        Me.x4.Name = "x4"
        Me.x4.Size = New System.Drawing.Size(40, 40)
        Me.x4.TabIndex = 138
        Me.x4.TabStop = False
        '
        'x5
        '
        Me.x5.BackColor = System.Drawing.Color.Transparent
        Me.x5.Location = New System.Drawing.Point(611, 116)
        Me.x5.Name = "x5"
        Me.x5.Size = New System.Drawing.Size(40, 40)
        Me.x5.TabIndex = 137
        Me.x5.TabStop = False
        '
        'x7
        '
        Me.x7.BackColor = System.Drawing.Color.Transparent
        Me.x7.Location = New System.Drawing.Point(691, 116)
        Me.x7.Name = "x7"
        Me.x7.Size = New System.Drawing.Size(40, 40)
        Me.x7.TabIndex = 136
        Me.x7.TabStop = False
        '
        'x6
        '
        Me.x6.BackColor = System.Drawing.Color.Transparent
        Me.x6.Location = New System.Drawing.Point(651, 116)
        Me.x6.Name = "x6"
        Me.x6.Size = New System.Drawing.Size(40, 40)
        Me.x6.TabIndex = 135
        Me.x6.TabStop = False
        '
        'z1
        '
        Me.z1.BackColor = System.Drawing.Color.Transparent
        Me.z1.Location = New System.Drawing.Point(451, 359)
        Me.z1.Name = "z1"
        Me.z1.Size = New System.Drawing.Size(40, 40)
        Me.z1.TabIndex = 148
        Me.z1.TabStop = False
        '
        'z2
        '
        Me.z2.BackColor = System.Drawing.Color.Transparent
        Me.z2.Location = New System.Drawing.Point(491, 359)
        Me.z2.Name = "z2"
        Me.z2.Size = New System.Drawing.Size(40, 40)
        Me.z2.TabIndex = 147
        Me.z2.TabStop = False
        '
        'z3
        '
        Me.z3.BackColor = System.Drawing.Color.Transparent
        Me.z3.Location = New System.Drawing.Point(531, 358)
        Me.z3.Name = "z3"
        Me.z3.Size = New System.Drawing.Size(40, 40)
        Me.z3.TabIndex = 146
        Me.z3.TabStop = False
        '
        'z4
        '
        Me.z4.BackColor = System.Drawing.Color.Transparent
        Me.z4.Location = New System.Drawing.Point(571, 359)
        Me.z4.Name = "z4"
        Me.z4.Size = New System.Drawing.Size(40, 40)
        Me.z4.TabIndex = 145
        Me.z4.TabStop = False
        '
        'z5
        '
        Me.z5.BackColor = System.Drawing.Color.Transparent
        Me.z5.Location = New System.Drawing.Point(611, 359)
        Me.z5.Name = "z5"
        Me.z5.Size = New System.Drawing.Size(40, 40)
        Me.z5.TabIndex = 144
        Me.z5.TabStop = False
        '
        'z7
        '
        Me.z7.BackColor = System.Drawing.Color.Transparent
        Me.z7.Location = New System.Drawing.Point(691, 359)
        Me.z7.Name = "z7"
        Me.z7.Size = New System.Drawing.Size(40, 40)
        Me.z7.TabIndex = 143
        Me.z7.TabStop = False
        '
        'z6
        '
        Me.z6.BackColor = System.Drawing.Color.Transparent
        Me.z6.Location = New System.Drawing.Point(651, 359)
        Me.z6.Name = "z6"
        Me.z6.Size = New System.Drawing.Size(40, 40)
        Me.z6.TabIndex = 142
        Me.z6.TabStop = False
        '
        'c6
        '
        Me.c6.BackColor = System.Drawing.Color.Transparent
        Me.c6.Location = New System.Drawing.Point(33, 231)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(40, 40)
        Me.c6.TabIndex = 157
        Me.c6.TabStop = False
        '
        'c7
        '
        Me.c7.BackColor = System.Drawing.Color.Transparent
        Me.c7.Location = New System.Drawing.Point(93, 231)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(40, 40)
        Me.c7.TabIndex = 156
        Me.c7.TabStop = False
        '
        'c8
        '
        Me.c8.BackColor = System.Drawing.Color.Transparent
        Me.c8.Location = New System.Drawing.Point(155, 231)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(40, 40)
        Me.c8.TabIndex = 155
        Me.c8.TabStop = False
        '
        'c10
        '
        Me.c10.BackColor = System.Drawing.Color.Transparent
        Me.c10.Location = New System.Drawing.Point(272, 231)
        Me.c10.Name = "c10"
        Me.c10.Size = New System.Drawing.Size(40, 40)
        Me.c10.TabIndex = 153
        Me.c10.TabStop = False
        '
        'c11
        '
        Me.c11.BackColor = System.Drawing.Color.Transparent
        Me.c11.Location = New System.Drawing.Point(332, 231)
        Me.c11.Name = "c11"
        Me.c11.Size = New System.Drawing.Size(40, 40)
        Me.c11.TabIndex = 159
        Me.c11.TabStop = False
        '
        'c12
        '
        Me.c12.BackColor = System.Drawing.Color.Transparent
        Me.c12.Location = New System.Drawing.Point(392, 231)
        Me.c12.Name = "c12"
        Me.c12.Size = New System.Drawing.Size(40, 40)
        Me.c12.TabIndex = 158
        Me.c12.TabStop = False
        '
        'spinner
        '
        Me.spinner.BackColor = System.Drawing.Color.Transparent
        Me.spinner.Image = CType(resources.GetObject("spinner.Image"), System.Drawing.Image)
        Me.spinner.Location = New System.Drawing.Point(833, 311)
        Me.spinner.Name = "spinner"
        Me.spinner.Size = New System.Drawing.Size(100, 95)
        Me.spinner.TabIndex = 164
        Me.spinner.TabStop = False
        '
        'btn_spinner
        '
        Me.btn_spinner.Image = CType(resources.GetObject("btn_spinner.Image"), System.Drawing.Image)
        Me.btn_spinner.Location = New System.Drawing.Point(808, 438)
        Me.btn_spinner.Name = "btn_spinner"
        Me.btn_spinner.Size = New System.Drawing.Size(158, 26)
        Me.btn_spinner.TabIndex = 165
        Me.btn_spinner.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(871, 412)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 166
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(946, 331)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 167
        Me.Label1.Text = "Current player:"
        '
        'pb_new
        '
        Me.pb_new.BackColor = System.Drawing.Color.Transparent
        Me.pb_new.Image = CType(resources.GetObject("pb_new.Image"), System.Drawing.Image)
        Me.pb_new.Location = New System.Drawing.Point(848, 46)
        Me.pb_new.Name = "pb_new"
        Me.pb_new.Size = New System.Drawing.Size(32, 33)
        Me.pb_new.TabIndex = 179
        Me.pb_new.TabStop = False
        Me.pb_new.Tag = ".."
        '
        'txt_info
        '
        Me.txt_info.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txt_info.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_info.Location = New System.Drawing.Point(768, 236)
        Me.txt_info.Multiline = True
        Me.txt_info.Name = "txt_info"
        Me.txt_info.ReadOnly = True
        Me.txt_info.Size = New System.Drawing.Size(253, 71)
        Me.txt_info.TabIndex = 180
        Me.txt_info.Text = "Game Idle"
        '
        'lst_log
        '
        Me.lst_log.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lst_log.FormattingEnabled = True
        Me.lst_log.HorizontalScrollbar = True
        Me.lst_log.Items.AddRange(New Object() {"Press 'New' to start a new Game"})
        Me.lst_log.Location = New System.Drawing.Point(768, 85)
        Me.lst_log.Name = "lst_log"
        Me.lst_log.Size = New System.Drawing.Size(253, 147)
        Me.lst_log.TabIndex = 333
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(765, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 414
        Me.Label2.Text = "Game Info:"
        '
        'pb_bullet
        '
        Me.pb_bullet.BackColor = System.Drawing.Color.Transparent
        Me.pb_bullet.BackgroundImage = CType(resources.GetObject("pb_bullet.BackgroundImage"), System.Drawing.Image)
        Me.pb_bullet.Image = CType(resources.GetObject("pb_bullet.Image"), System.Drawing.Image)
        Me.pb_bullet.InitialImage = CType(resources.GetObject("pb_bullet.InitialImage"), System.Drawing.Image)
        Me.pb_bullet.Location = New System.Drawing.Point(709, 46)
        Me.pb_bullet.Name = "pb_bullet"
        Me.pb_bullet.Size = New System.Drawing.Size(20, 20)
        Me.pb_bullet.TabIndex = 559
        Me.pb_bullet.TabStop = False
        Me.pb_bullet.Visible = False
        '
        'pb_temp
        '
        Me.pb_temp.BackColor = System.Drawing.Color.Transparent
        Me.pb_temp.Location = New System.Drawing.Point(663, 60)
        Me.pb_temp.Name = "pb_temp"
        Me.pb_temp.Size = New System.Drawing.Size(40, 40)
        Me.pb_temp.TabIndex = 560
        Me.pb_temp.TabStop = False
        Me.pb_temp.Visible = False
        '
        'moves
        '
        Me.moves.BackColor = System.Drawing.Color.Transparent
        Me.moves.Image = CType(resources.GetObject("moves.Image"), System.Drawing.Image)
        Me.moves.Location = New System.Drawing.Point(291, 31)
        Me.moves.Name = "moves"
        Me.moves.Size = New System.Drawing.Size(200, 26)
        Me.moves.TabIndex = 561
        Me.moves.TabStop = False
        '
        'btn_stop
        '
        Me.btn_stop.BackColor = System.Drawing.Color.Transparent
        Me.btn_stop.Enabled = False
        Me.btn_stop.Image = CType(resources.GetObject("btn_stop.Image"), System.Drawing.Image)
        Me.btn_stop.Location = New System.Drawing.Point(886, 46)
        Me.btn_stop.Name = "btn_stop"
        Me.btn_stop.Size = New System.Drawing.Size(32, 33)
        Me.btn_stop.TabIndex = 563
        Me.btn_stop.TabStop = False
        Me.btn_stop.Tag = ".."
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1033, 508)
        Me.Controls.Add(Me.btn_stop)
        Me.Controls.Add(Me.swapfield)
        Me.Controls.Add(Me.moves)
        Me.Controls.Add(Me.pb_temp)
        Me.Controls.Add(Me.pb_bullet)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lst_log)
        Me.Controls.Add(Me.park)
        Me.Controls.Add(Me.focus_kader)
        Me.Controls.Add(Me.txt_info)
        Me.Controls.Add(Me.pb_new)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btn_spinner)
        Me.Controls.Add(Me.spinner)
        Me.Controls.Add(Me.pctCurrPlayer)
        Me.Controls.Add(Me.r23)
        Me.Controls.Add(Me.p23)
        Me.Controls.Add(Me.c11)
        Me.Controls.Add(Me.c12)
        Me.Controls.Add(Me.c6)
        Me.Controls.Add(Me.c7)
        Me.Controls.Add(Me.c8)
        Me.Controls.Add(Me.c9)
        Me.Controls.Add(Me.c10)
        Me.Controls.Add(Me.z1)
        Me.Controls.Add(Me.z2)
        Me.Controls.Add(Me.z3)
        Me.Controls.Add(Me.z4)
        Me.Controls.Add(Me.z5)
        Me.Controls.Add(Me.z7)
        Me.Controls.Add(Me.z6)
        Me.Controls.Add(Me.x1)
        Me.Controls.Add(Me.x2)
        Me.Controls.Add(Me.x3)
        Me.Controls.Add(Me.x4)
        Me.Controls.Add(Me.x5)
        Me.Controls.Add(Me.x7)
        Me.Controls.Add(Me.x6)
        Me.Controls.Add(Me.red_home1)
        Me.Controls.Add(Me.red_home2)
        Me.Controls.Add(Me.red_home3)
        Me.Controls.Add(Me.red_home4)
        Me.Controls.Add(Me.red_home5)
        Me.Controls.Add(Me.red_home7)
        Me.Controls.Add(Me.red_home6)
        Me.Controls.Add(Me.purple_home1)
        Me.Controls.Add(Me.purple_home2)
        Me.Controls.Add(Me.purple_home3)
        Me.Controls.Add(Me.purple_home4)
        Me.Controls.Add(Me.purple_home5)
        Me.Controls.Add(Me.r5)
        Me.Controls.Add(Me.r4)
        Me.Controls.Add(Me.r3)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.p5)
        Me.Controls.Add(Me.p4)
        Me.Controls.Add(Me.p3)
        Me.Controls.Add(Me.p2)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.PictureBox34)
        Me.Controls.Add(Me.c13)
        Me.Controls.Add(Me.c14)
        Me.Controls.Add(Me.c15)
        Me.Controls.Add(Me.c16)
        Me.Controls.Add(Me.c17)
        Me.Controls.Add(Me.r22)
        Me.Controls.Add(Me.r21)
        Me.Controls.Add(Me.r20)
        Me.Controls.Add(Me.r19)
        Me.Controls.Add(Me.r18)
        Me.Controls.Add(Me.purple_home7)
        Me.Controls.Add(Me.p22)
        Me.Controls.Add(Me.p21)
        Me.Controls.Add(Me.p20)
        Me.Controls.Add(Me.p19)
        Me.Controls.Add(Me.purple_home6)
        Me.Controls.Add(Me.p18)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Senet-Ur"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        CType(Me.p18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.focus_kader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.park, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swapfield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.red_home6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.purple_home1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.x6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_spinner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_bullet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_stop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
