Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        MenuStrip = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        NewGameToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem1 = New ToolStripSeparator()
        ToolStripMenuItem4 = New ToolStripMenuItem()
        ToolStripMenuItem5 = New ToolStripMenuItem()
        ToolStripMenuItem6 = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        ExitGameToolStripMenuItem = New ToolStripMenuItem()
        HelpToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem2 = New ToolStripMenuItem()
        AboutAgonTheQueensGuardsToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem3 = New ToolStripMenuItem()
        ProfessorFinkelsAgonGameToolStripMenuItem = New ToolStripMenuItem()
        pb_red_home1 = New PictureBox()
        pb_red_home5 = New PictureBox()
        pb_red_home4 = New PictureBox()
        pb_red_home3 = New PictureBox()
        pb_red_home2 = New PictureBox()
        pb_green_home2 = New PictureBox()
        pb_green_home3 = New PictureBox()
        pb_green_home4 = New PictureBox()
        pb_green_home5 = New PictureBox()
        pb_green_home1 = New PictureBox()
        txt_info = New TextBox()
        btn_cast = New PictureBox()
        stick1 = New PictureBox()
        stick2 = New PictureBox()
        stick3 = New PictureBox()
        stick4 = New PictureBox()
        pctCurrPlayer = New PictureBox()
        crown = New PictureBox()
        Label3 = New Label()
        lbl_score = New Label()
        pb_I2 = New PictureBox()
        pb_I8 = New PictureBox()
        pb_I3 = New PictureBox()
        pb_I4 = New PictureBox()
        pb_I5 = New PictureBox()
        pb_I6 = New PictureBox()
        pb_I7 = New PictureBox()
        pb_I9 = New PictureBox()
        pb_I1 = New PictureBox()
        focus_kader = New PictureBox()
        pb_A1 = New PictureBox()
        pb_A9 = New PictureBox()
        pb_A7 = New PictureBox()
        pb_A6 = New PictureBox()
        pb_A5 = New PictureBox()
        pb_A4 = New PictureBox()
        pb_A3 = New PictureBox()
        pb_A8 = New PictureBox()
        pb_A2 = New PictureBox()
        pb_B1 = New PictureBox()
        pb_B9 = New PictureBox()
        pb_B7 = New PictureBox()
        pb_B6 = New PictureBox()
        pb_B5 = New PictureBox()
        pb_B4 = New PictureBox()
        pb_B3 = New PictureBox()
        pb_B8 = New PictureBox()
        pb_B2 = New PictureBox()
        pb_C1 = New PictureBox()
        pb_C9 = New PictureBox()
        pb_C7 = New PictureBox()
        pb_C6 = New PictureBox()
        pb_C5 = New PictureBox()
        pb_C4 = New PictureBox()
        pb_C3 = New PictureBox()
        pb_C8 = New PictureBox()
        pb_C2 = New PictureBox()
        pb_H1 = New PictureBox()
        pb_H9 = New PictureBox()
        pb_H7 = New PictureBox()
        pb_H6 = New PictureBox()
        pb_H5 = New PictureBox()
        pb_H4 = New PictureBox()
        pb_H3 = New PictureBox()
        pb_H8 = New PictureBox()
        pb_H2 = New PictureBox()
        pb_D1 = New PictureBox()
        pb_D9 = New PictureBox()
        pb_D7 = New PictureBox()
        pb_D6 = New PictureBox()
        pb_D5 = New PictureBox()
        pb_D4 = New PictureBox()
        pb_D3 = New PictureBox()
        pb_D8 = New PictureBox()
        pb_D2 = New PictureBox()
        pb_E1 = New PictureBox()
        pb_E9 = New PictureBox()
        pb_E7 = New PictureBox()
        pb_E6 = New PictureBox()
        pb_E5 = New PictureBox()
        pb_E4 = New PictureBox()
        pb_E3 = New PictureBox()
        pb_E8 = New PictureBox()
        pb_E2 = New PictureBox()
        pb_F1 = New PictureBox()
        pb_F9 = New PictureBox()
        pb_F7 = New PictureBox()
        pb_F6 = New PictureBox()
        pb_F5 = New PictureBox()
        pb_F4 = New PictureBox()
        pb_F3 = New PictureBox()
        pb_F8 = New PictureBox()
        pb_F2 = New PictureBox()
        pb_G1 = New PictureBox()
        pb_G9 = New PictureBox()
        pb_G7 = New PictureBox()
        pb_G6 = New PictureBox()
        pb_G5 = New PictureBox()
        pb_G4 = New PictureBox()
        pb_G3 = New PictureBox()
        pb_G8 = New PictureBox()
        pb_G2 = New PictureBox()
        WasteBin = New PictureBox()
        btn_new_game = New PictureBox()
        lst_log = New ListBox()
        btn_clear = New Button()
        ToolTip1 = New ToolTip(components)
        Label1 = New Label()
        pb_temp = New PictureBox()
        ghost = New PictureBox()
        MenuStrip.SuspendLayout()
        CType(pb_red_home1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_red_home5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_red_home4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_red_home3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_red_home2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_green_home2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_green_home3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_green_home4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_green_home5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_green_home1, ComponentModel.ISupportInitialize).BeginInit()
        CType(btn_cast, ComponentModel.ISupportInitialize).BeginInit()
        CType(stick1, ComponentModel.ISupportInitialize).BeginInit()
        CType(stick2, ComponentModel.ISupportInitialize).BeginInit()
        CType(stick3, ComponentModel.ISupportInitialize).BeginInit()
        CType(stick4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pctCurrPlayer, ComponentModel.ISupportInitialize).BeginInit()
        CType(crown, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_I1, ComponentModel.ISupportInitialize).BeginInit()
        CType(focus_kader, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_A2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_B2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_C2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_H2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_D2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_E2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_F2, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G9, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G7, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G6, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G5, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G4, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G3, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G8, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_G2, ComponentModel.ISupportInitialize).BeginInit()
        CType(WasteBin, ComponentModel.ISupportInitialize).BeginInit()
        CType(btn_new_game, ComponentModel.ISupportInitialize).BeginInit()
        CType(pb_temp, ComponentModel.ISupportInitialize).BeginInit()
        CType(ghost, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' MenuStrip
        MenuStrip.ImageScalingSize = New Size(24, 24)
        MenuStrip.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, HelpToolStripMenuItem})
        MenuStrip.Location = New Point(0, 0)
        MenuStrip.Name = "MenuStrip"
        MenuStrip.Size = New Size(1029, 24)
        MenuStrip.TabIndex = 91
        MenuStrip.Text = "MenuStrip1"
        ' FileToolStripMenuItem
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {NewGameToolStripMenuItem, ToolStripMenuItem1, ToolStripMenuItem4, ToolStripMenuItem5, ToolStripMenuItem6, ToolStripSeparator1, ExitGameToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(37, 20)
        FileToolStripMenuItem.Text = "File"
        ' NewGameToolStripMenuItem
        NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
        NewGameToolStripMenuItem.Size = New Size(202, 22)
        NewGameToolStripMenuItem.Text = "New Game ..."
        ' ToolStripMenuItem1
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        ToolStripMenuItem1.Size = New Size(199, 6)
        ' ToolStripMenuItem4
        ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        ToolStripMenuItem4.Size = New Size(202, 22)
        ToolStripMenuItem4.Text = "Save Current Game ..."
        ' ToolStripMenuItem5
        ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        ToolStripMenuItem5.Size = New Size(202, 22)
        ToolStripMenuItem5.Text = "Load Previous Game ..."
        ' ToolStripMenuItem6
        ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        ToolStripMenuItem6.Size = New Size(202, 22)
        ToolStripMenuItem6.Text = "Remove Saved Games ..."
        ' ToolStripSeparator1
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(199, 6)
        ' ExitGameToolStripMenuItem
        ExitGameToolStripMenuItem.Name = "ExitGameToolStripMenuItem"
        ExitGameToolStripMenuItem.Size = New Size(202, 22)
        ExitGameToolStripMenuItem.Text = "Exit Game"
        ' HelpToolStripMenuItem
        HelpToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem2, AboutAgonTheQueensGuardsToolStripMenuItem, ToolStripMenuItem3, ProfessorFinkelsAgonGameToolStripMenuItem})
        HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        HelpToolStripMenuItem.Size = New Size(44, 20)
        HelpToolStripMenuItem.Text = "Help"
        ' ToolStripMenuItem2
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        ToolStripMenuItem2.Size = New Size(276, 22)
        ToolStripMenuItem2.Text = "Game Rules ..."
        ' AboutAgonTheQueensGuardsToolStripMenuItem
        AboutAgonTheQueensGuardsToolStripMenuItem.Name = "AboutAgonTheQueensGuardsToolStripMenuItem"
        AboutAgonTheQueensGuardsToolStripMenuItem.Size = New Size(276, 22)
        AboutAgonTheQueensGuardsToolStripMenuItem.Text = "About Puluc ..."
        ' ToolStripMenuItem3
        ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        ToolStripMenuItem3.Size = New Size(276, 22)
        ToolStripMenuItem3.Text = "About Professor Irving Finkel ..."
        ' ProfessorFinkelsAgonGameToolStripMenuItem
        ProfessorFinkelsAgonGameToolStripMenuItem.Name = "ProfessorFinkelsAgonGameToolStripMenuItem"
        ProfessorFinkelsAgonGameToolStripMenuItem.Size = New Size(276, 22)
        ProfessorFinkelsAgonGameToolStripMenuItem.Text = "Professor Finkel's Puluc Game (PDF) ..."
        ' pb_red_home1
        pb_red_home1.BackColor = Color.Transparent
        pb_red_home1.Image = CType(resources.GetObject("pb_red_home1.Image"), Image)
        pb_red_home1.Location = New Point(642, 165)
        pb_red_home1.Name = "pb_red_home1"
        pb_red_home1.Size = New Size(50, 50)
        pb_red_home1.TabIndex = 92
        pb_red_home1.TabStop = False
        ' pb_red_home5
        pb_red_home5.BackColor = Color.Transparent
        pb_red_home5.Image = CType(resources.GetObject("pb_red_home5.Image"), Image)
        pb_red_home5.Location = New Point(642, 393)
        pb_red_home5.Name = "pb_red_home5"
        pb_red_home5.Size = New Size(50, 50)
        pb_red_home5.TabIndex = 93
        pb_red_home5.TabStop = False
        ' pb_red_home4
        pb_red_home4.BackColor = Color.Transparent
        pb_red_home4.Image = CType(resources.GetObject("pb_red_home4.Image"), Image)
        pb_red_home4.Location = New Point(642, 336)
        pb_red_home4.Name = "pb_red_home4"
        pb_red_home4.Size = New Size(50, 50)
        pb_red_home4.TabIndex = 94
        pb_red_home4.TabStop = False
        ' pb_red_home3
        pb_red_home3.BackColor = Color.Transparent
        pb_red_home3.Image = CType(resources.GetObject("pb_red_home3.Image"), Image)
        pb_red_home3.Location = New Point(642, 279)
        pb_red_home3.Name = "pb_red_home3"
        pb_red_home3.Size = New Size(50, 50)
        pb_red_home3.TabIndex = 95
        pb_red_home3.TabStop = False
        ' pb_red_home2
        pb_red_home2.BackColor = Color.Transparent
        pb_red_home2.Image = CType(resources.GetObject("pb_red_home2.Image"), Image)
        pb_red_home2.Location = New Point(642, 222)
        pb_red_home2.Name = "pb_red_home2"
        pb_red_home2.Size = New Size(50, 50)
        pb_red_home2.TabIndex = 96
        pb_red_home2.TabStop = False
        ' pb_green_home2
        pb_green_home2.BackColor = Color.Transparent
        pb_green_home2.Image = CType(resources.GetObject("pb_green_home2.Image"), Image)
        pb_green_home2.Location = New Point(27, 222)
        pb_green_home2.Name = "pb_green_home2"
        pb_green_home2.Size = New Size(50, 50)
        pb_green_home2.TabIndex = 101
        pb_green_home2.TabStop = False
        ' pb_green_home3
        pb_green_home3.BackColor = Color.Transparent
        pb_green_home3.Image = CType(resources.GetObject("pb_green_home3.Image"), Image)
        pb_green_home3.Location = New Point(27, 279)
        pb_green_home3.Name = "pb_green_home3"
        pb_green_home3.Size = New Size(50, 50)
        pb_green_home3.TabIndex = 100
        pb_green_home3.TabStop = False
        ' pb_green_home4
        pb_green_home4.BackColor = Color.Transparent
        pb_green_home4.Image = CType(resources.GetObject("pb_green_home4.Image"), Image)
        pb_green_home4.Location = New Point(27, 336)
        pb_green_home4.Name = "pb_green_home4"
        pb_green_home4.Size = New Size(50, 50)
        pb_green_home4.TabIndex = 99
        pb_green_home4.TabStop = False
        ' pb_green_home5
        pb_green_home5.BackColor = Color.Transparent
        pb_green_home5.Image = CType(resources.GetObject("pb_green_home5.Image"), Image)
        pb_green_home5.Location = New Point(27, 393)
        pb_green_home5.Name = "pb_green_home5"
        pb_green_home5.Size = New Size(50, 50)
        pb_green_home5.TabIndex = 98
        pb_green_home5.TabStop = False
        ' pb_green_home1
        pb_green_home1.BackColor = Color.Transparent
        pb_green_home1.Image = CType(resources.GetObject("pb_green_home1.Image"), Image)
        pb_green_home1.Location = New Point(27, 165)
        pb_green_home1.Name = "pb_green_home1"
        pb_green_home1.Size = New Size(50, 50)
        pb_green_home1.TabIndex = 97
        pb_green_home1.TabStop = False
        ' txt_info
        txt_info.BackColor = Color.FromArgb(CByte(255), CByte(235), CByte(200))
        txt_info.BorderStyle = BorderStyle.None
        txt_info.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txt_info.Location = New Point(724, 365)
        txt_info.Multiline = True
        txt_info.Name = "txt_info"
        txt_info.ReadOnly = True
        txt_info.Size = New Size(290, 65)
        txt_info.TabIndex = 628
        txt_info.TabStop = False
        txt_info.Text = "Game idle"
        ' btn_cast
        btn_cast.Enabled = False
        btn_cast.Image = CType(resources.GetObject("btn_cast.Image"), Image)
        btn_cast.Location = New Point(751, 553)
        btn_cast.Name = "btn_cast"
        btn_cast.Size = New Size(135, 26)
        btn_cast.SizeMode = PictureBoxSizeMode.AutoSize
        btn_cast.TabIndex = 632
        btn_cast.TabStop = False
        ' stick1
        stick1.BackColor = Color.Transparent
        stick1.Image = CType(resources.GetObject("stick1.Image"), Image)
        stick1.Location = New Point(734, 435)
        stick1.Name = "stick1"
        stick1.Size = New Size(170, 22)
        stick1.SizeMode = PictureBoxSizeMode.AutoSize
        stick1.TabIndex = 631
        stick1.TabStop = False
        ' stick2
        stick2.BackColor = Color.Transparent
        stick2.Image = CType(resources.GetObject("stick2.Image"), Image)
        stick2.Location = New Point(734, 463)
        stick2.Name = "stick2"
        stick2.Size = New Size(170, 22)
        stick2.SizeMode = PictureBoxSizeMode.AutoSize
        stick2.TabIndex = 630
        stick2.TabStop = False
        ' stick3
        stick3.BackColor = Color.Transparent
        stick3.Image = CType(resources.GetObject("stick3.Image"), Image)
        stick3.Location = New Point(734, 491)
        stick3.Name = "stick3"
        stick3.Size = New Size(170, 22)
        stick3.SizeMode = PictureBoxSizeMode.AutoSize
        stick3.TabIndex = 629
        stick3.TabStop = False
        ' stick4
        stick4.BackColor = Color.Transparent
        stick4.Image = CType(resources.GetObject("stick4.Image"), Image)
        stick4.Location = New Point(734, 519)
        stick4.Name = "stick4"
        stick4.Size = New Size(170, 22)
        stick4.SizeMode = PictureBoxSizeMode.AutoSize
        stick4.TabIndex = 633
        stick4.TabStop = False
        ' pctCurrPlayer
        pctCurrPlayer.BackColor = Color.Transparent
        pctCurrPlayer.Image = CType(resources.GetObject("pctCurrPlayer.Image"), Image)
        pctCurrPlayer.InitialImage = CType(resources.GetObject("pctCurrPlayer.InitialImage"), Image)
        pctCurrPlayer.Location = New Point(929, 462)
        pctCurrPlayer.Name = "pctCurrPlayer"
        pctCurrPlayer.Size = New Size(65, 65)
        pctCurrPlayer.TabIndex = 634
        pctCurrPlayer.TabStop = False
        ToolTip1.SetToolTip(pctCurrPlayer, "Current Player")
        ' crown
        crown.BackColor = Color.Transparent
        crown.Image = CType(resources.GetObject("crown.Image"), Image)
        crown.Location = New Point(932, 430)
        crown.Name = "crown"
        crown.Size = New Size(55, 32)
        crown.TabIndex = 635
        crown.TabStop = False
        crown.Visible = False
        ' Label3
        Label3.AutoSize = True
        Label3.BackColor = Color.FromArgb(CByte(255), CByte(235), CByte(200))
        Label3.Location = New Point(929, 530)
        Label3.Name = "Label3"
        Label3.Size = New Size(69, 13)
        Label3.TabIndex = 637
        Label3.Text = "Sticks Value:"
        ' lbl_score
        lbl_score.AutoSize = True
        lbl_score.BackColor = Color.FromArgb(CByte(255), CByte(235), CByte(200))
        lbl_score.Font = New Font("Microsoft Sans Serif", 20F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lbl_score.ForeColor = Color.FromArgb(CByte(221), CByte(133), CByte(35))
        lbl_score.Location = New Point(947, 548)
        lbl_score.Name = "lbl_score"
        lbl_score.Size = New Size(0, 31)
        lbl_score.TabIndex = 636
        ' pb_I2
        pb_I2.BackColor = Color.Transparent
        pb_I2.Location = New Point(586, 449)
        pb_I2.Name = "pb_I2"
        pb_I2.Size = New Size(50, 50)
        pb_I2.TabIndex = 639
        pb_I2.TabStop = False
        ' pb_I8
        pb_I8.BackColor = Color.Transparent
        pb_I8.Location = New Point(586, 109)
        pb_I8.Name = "pb_I8"
        pb_I8.Size = New Size(50, 50)
        pb_I8.TabIndex = 640
        pb_I8.TabStop = False
        ' pb_I3
        pb_I3.BackColor = Color.Transparent
        pb_I3.Location = New Point(586, 393)
        pb_I3.Name = "pb_I3"
        pb_I3.Size = New Size(50, 50)
        pb_I3.TabIndex = 641
        pb_I3.TabStop = False
        ' pb_I4
        pb_I4.BackColor = Color.Transparent
        pb_I4.Location = New Point(586, 336)
        pb_I4.Name = "pb_I4"
        pb_I4.Size = New Size(50, 50)
        pb_I4.TabIndex = 642
        pb_I4.TabStop = False
        ' pb_I5
        pb_I5.BackColor = Color.Transparent
        pb_I5.Image = CType(resources.GetObject("pb_I5.Image"), Image)
        pb_I5.Location = New Point(586, 279)
        pb_I5.Name = "pb_I5"
        pb_I5.Size = New Size(50, 50)
        pb_I5.TabIndex = 643
        pb_I5.TabStop = False
        ' pb_I6
        pb_I6.BackColor = Color.Transparent
        pb_I6.Location = New Point(586, 221)
        pb_I6.Name = "pb_I6"
        pb_I6.Size = New Size(50, 50)
        pb_I6.TabIndex = 644
        pb_I6.TabStop = False
        ' pb_I7
        pb_I7.BackColor = Color.Transparent
        pb_I7.Location = New Point(586, 165)
        pb_I7.Name = "pb_I7"
        pb_I7.Size = New Size(50, 50)
        pb_I7.TabIndex = 645
        pb_I7.TabStop = False
        ' pb_I9
        pb_I9.BackColor = Color.Transparent
        pb_I9.Location = New Point(586, 53)
        pb_I9.Name = "pb_I9"
        pb_I9.Size = New Size(50, 50)
        pb_I9.TabIndex = 646
        pb_I9.TabStop = False
        ' pb_I1
        pb_I1.BackColor = Color.Transparent
        pb_I1.Location = New Point(586, 505)
        pb_I1.Name = "pb_I1"
        pb_I1.Size = New Size(50, 50)
        pb_I1.TabIndex = 647
        pb_I1.TabStop = False
        ' focus_kader
        focus_kader.BackColor = Color.Transparent
        focus_kader.Image = CType(resources.GetObject("focus_kader.Image"), Image)
        focus_kader.Location = New Point(658, 54)
        focus_kader.Name = "focus_kader"
        focus_kader.Size = New Size(50, 50)
        focus_kader.TabIndex = 653
        focus_kader.TabStop = False
        focus_kader.Visible = False
        ' pb_A1
        pb_A1.BackColor = Color.Transparent
        pb_A1.Location = New Point(83, 506)
        pb_A1.Name = "pb_A1"
        pb_A1.Size = New Size(50, 50)
        pb_A1.TabIndex = 662
        pb_A1.TabStop = False
        ' pb_A9
        pb_A9.BackColor = Color.Transparent
        pb_A9.Location = New Point(83, 54)
        pb_A9.Name = "pb_A9"
        pb_A9.Size = New Size(50, 50)
        pb_A9.TabIndex = 661
        pb_A9.TabStop = False
        ' pb_A7
        pb_A7.BackColor = Color.Transparent
        pb_A7.Location = New Point(83, 166)
        pb_A7.Name = "pb_A7"
        pb_A7.Size = New Size(50, 50)
        pb_A7.TabIndex = 660
        pb_A7.TabStop = False
        ' pb_A6
        pb_A6.BackColor = Color.Transparent
        pb_A6.Location = New Point(83, 222)
        pb_A6.Name = "pb_A6"
        pb_A6.Size = New Size(50, 50)
        pb_A6.TabIndex = 659
        pb_A6.TabStop = False
        ' pb_A5
        pb_A5.BackColor = Color.Transparent
        pb_A5.Image = CType(resources.GetObject("pb_A5.Image"), Image)
        pb_A5.Location = New Point(83, 280)
        pb_A5.Name = "pb_A5"
        pb_A5.Size = New Size(50, 50)
        pb_A5.TabIndex = 658
        pb_A5.TabStop = False
        ' pb_A4
        pb_A4.BackColor = Color.Transparent
        pb_A4.Location = New Point(83, 337)
        pb_A4.Name = "pb_A4"
        pb_A4.Size = New Size(50, 50)
        pb_A4.TabIndex = 657
        pb_A4.TabStop = False
        ' pb_A3
        pb_A3.BackColor = Color.Transparent
        pb_A3.Location = New Point(83, 394)
        pb_A3.Name = "pb_A3"
        pb_A3.Size = New Size(50, 50)
        pb_A3.TabIndex = 656
        pb_A3.TabStop = False
        ' pb_A8
        pb_A8.BackColor = Color.Transparent
        pb_A8.Location = New Point(83, 110)
        pb_A8.Name = "pb_A8"
        pb_A8.Size = New Size(50, 50)
        pb_A8.TabIndex = 655
        pb_A8.TabStop = False
        ' pb_A2
        pb_A2.BackColor = Color.Transparent
        pb_A2.Location = New Point(83, 450)
        pb_A2.Name = "pb_A2"
        pb_A2.Size = New Size(50, 50)
        pb_A2.TabIndex = 654
        pb_A2.TabStop = False
        ' pb_B1
        pb_B1.BackColor = Color.Transparent
        pb_B1.Location = New Point(147, 505)
        pb_B1.Name = "pb_B1"
        pb_B1.Size = New Size(50, 50)
        pb_B1.TabIndex = 671
        pb_B1.TabStop = False
        ' pb_B9
        pb_B9.BackColor = Color.Transparent
        pb_B9.Location = New Point(147, 53)
        pb_B9.Name = "pb_B9"
        pb_B9.Size = New Size(50, 50)
        pb_B9.TabIndex = 670
        pb_B9.TabStop = False
        ' pb_B7
        pb_B7.BackColor = Color.Transparent
        pb_B7.Location = New Point(147, 165)
        pb_B7.Name = "pb_B7"
        pb_B7.Size = New Size(50, 50)
        pb_B7.TabIndex = 669
        pb_B7.TabStop = False
        ' pb_B6
        pb_B6.BackColor = Color.Transparent
        pb_B6.Location = New Point(147, 221)
        pb_B6.Name = "pb_B6"
        pb_B6.Size = New Size(50, 50)
        pb_B6.TabIndex = 668
        pb_B6.TabStop = False
        ' pb_B5
        pb_B5.BackColor = Color.Transparent
        pb_B5.Image = CType(resources.GetObject("pb_B5.Image"), Image)
        pb_B5.Location = New Point(147, 279)
        pb_B5.Name = "pb_B5"
        pb_B5.Size = New Size(50, 50)
        pb_B5.TabIndex = 667
        pb_B5.TabStop = False
        ' pb_B4
        pb_B4.BackColor = Color.Transparent
        pb_B4.Location = New Point(147, 336)
        pb_B4.Name = "pb_B4"
        pb_B4.Size = New Size(50, 50)
        pb_B4.TabIndex = 666
        pb_B4.TabStop = False
        ' pb_B3
        pb_B3.BackColor = Color.Transparent
        pb_B3.Location = New Point(147, 393)
        pb_B3.Name = "pb_B3"
        pb_B3.Size = New Size(50, 50)
        pb_B3.TabIndex = 665
        pb_B3.TabStop = False
        ' pb_B8
        pb_B8.BackColor = Color.Transparent
        pb_B8.Location = New Point(147, 109)
        pb_B8.Name = "pb_B8"
        pb_B8.Size = New Size(50, 50)
        pb_B8.TabIndex = 664
        pb_B8.TabStop = False
        ' pb_B2
        pb_B2.BackColor = Color.Transparent
        pb_B2.Location = New Point(147, 449)
        pb_B2.Name = "pb_B2"
        pb_B2.Size = New Size(50, 50)
        pb_B2.TabIndex = 663
        pb_B2.TabStop = False
        ' pb_C1
        pb_C1.BackColor = Color.Transparent
        pb_C1.Location = New Point(210, 505)
        pb_C1.Name = "pb_C1"
        pb_C1.Size = New Size(50, 50)
        pb_C1.TabIndex = 680
        pb_C1.TabStop = False
        ' pb_C9
        pb_C9.BackColor = Color.Transparent
        pb_C9.Location = New Point(210, 53)
        pb_C9.Name = "pb_C9"
        pb_C9.Size = New Size(50, 50)
        pb_C9.TabIndex = 679
        pb_C9.TabStop = False
        ' pb_C7
        pb_C7.BackColor = Color.Transparent
        pb_C7.Location = New Point(210, 165)
        pb_C7.Name = "pb_C7"
        pb_C7.Size = New Size(50, 50)
        pb_C7.TabIndex = 678
        pb_C7.TabStop = False
        ' pb_C6
        pb_C6.BackColor = Color.Transparent
        pb_C6.Location = New Point(210, 221)
        pb_C6.Name = "pb_C6"
        pb_C6.Size = New Size(50, 50)
        pb_C6.TabIndex = 677
        pb_C6.TabStop = False
        ' pb_C5
        pb_C5.BackColor = Color.Transparent
        pb_C5.Image = CType(resources.GetObject("pb_C5.Image"), Image)
        pb_C5.Location = New Point(210, 279)
        pb_C5.Name = "pb_C5"
        pb_C5.Size = New Size(50, 50)
        pb_C5.TabIndex = 676
        pb_C5.TabStop = False
        ' pb_C4
        pb_C4.BackColor = Color.Transparent
        pb_C4.Location = New Point(210, 336)
        pb_C4.Name = "pb_C4"
        pb_C4.Size = New Size(50, 50)
        pb_C4.TabIndex = 675
        pb_C4.TabStop = False
        ' pb_C3
        pb_C3.BackColor = Color.Transparent
        pb_C3.Location = New Point(210, 393)
        pb_C3.Name = "pb_C3"
        pb_C3.Size = New Size(50, 50)
        pb_C3.TabIndex = 674
        pb_C3.TabStop = False
        ' pb_C8
        pb_C8.BackColor = Color.Transparent
        pb_C8.Location = New Point(210, 109)
        pb_C8.Name = "pb_C8"
        pb_C8.Size = New Size(50, 50)
        pb_C8.TabIndex = 673
        pb_C8.TabStop = False
        ' pb_C2
        pb_C2.BackColor = Color.Transparent
        pb_C2.Location = New Point(210, 449)
        pb_C2.Name = "pb_C2"
        pb_C2.Size = New Size(50, 50)
        pb_C2.TabIndex = 672
        pb_C2.TabStop = False
        ' pb_H1
        pb_H1.BackColor = Color.Transparent
        pb_H1.Location = New Point(523, 504)
        pb_H1.Name = "pb_H1"
        pb_H1.Size = New Size(50, 50)
        pb_H1.TabIndex = 689
        pb_H1.TabStop = False
        ' pb_H9
        pb_H9.BackColor = Color.Transparent
        pb_H9.Location = New Point(523, 52)
        pb_H9.Name = "pb_H9"
        pb_H9.Size = New Size(50, 50)
        pb_H9.TabIndex = 688
        pb_H9.TabStop = False
        ' pb_H7
        pb_H7.BackColor = Color.Transparent
        pb_H7.Location = New Point(523, 164)
        pb_H7.Name = "pb_H7"
        pb_H7.Size = New Size(50, 50)
        pb_H7.TabIndex = 687
        pb_H7.TabStop = False
        ' pb_H6
        pb_H6.BackColor = Color.Transparent
        pb_H6.Location = New Point(523, 220)
        pb_H6.Name = "pb_H6"
        pb_H6.Size = New Size(50, 50)
        pb_H6.TabIndex = 686
        pb_H6.TabStop = False
        ' pb_H5
        pb_H5.BackColor = Color.Transparent
        pb_H5.Image = CType(resources.GetObject("pb_H5.Image"), Image)
        pb_H5.Location = New Point(523, 278)
        pb_H5.Name = "pb_H5"
        pb_H5.Size = New Size(50, 50)
        pb_H5.TabIndex = 685
        pb_H5.TabStop = False
        ' pb_H4
        pb_H4.BackColor = Color.Transparent
        pb_H4.Location = New Point(523, 335)
        pb_H4.Name = "pb_H4"
        pb_H4.Size = New Size(50, 50)
        pb_H4.TabIndex = 684
        pb_H4.TabStop = False
        ' pb_H3
        pb_H3.BackColor = Color.Transparent
        pb_H3.Location = New Point(523, 392)
        pb_H3.Name = "pb_H3"
        pb_H3.Size = New Size(50, 50)
        pb_H3.TabIndex = 683
        pb_H3.TabStop = False
        ' pb_H8
        pb_H8.BackColor = Color.Transparent
        pb_H8.Location = New Point(523, 108)
        pb_H8.Name = "pb_H8"
        pb_H8.Size = New Size(50, 50)
        pb_H8.TabIndex = 682
        pb_H8.TabStop = False
        ' pb_H2
        pb_H2.BackColor = Color.Transparent
        pb_H2.Location = New Point(523, 448)
        pb_H2.Name = "pb_H2"
        pb_H2.Size = New Size(50, 50)
        pb_H2.TabIndex = 681
        pb_H2.TabStop = False
        ' pb_D1
        pb_D1.BackColor = Color.Transparent
        pb_D1.Location = New Point(273, 504)
        pb_D1.Name = "pb_D1"
        pb_D1.Size = New Size(50, 50)
        pb_D1.TabIndex = 698
        pb_D1.TabStop = False
        ' pb_D9
        pb_D9.BackColor = Color.Transparent
        pb_D9.Location = New Point(273, 52)
        pb_D9.Name = "pb_D9"
        pb_D9.Size = New Size(50, 50)
        pb_D9.TabIndex = 697
        pb_D9.TabStop = False
        ' pb_D7
        pb_D7.BackColor = Color.Transparent
        pb_D7.Location = New Point(273, 164)
        pb_D7.Name = "pb_D7"
        pb_D7.Size = New Size(50, 50)
        pb_D7.TabIndex = 696
        pb_D7.TabStop = False
        ' pb_D6
        pb_D6.BackColor = Color.Transparent
        pb_D6.Location = New Point(273, 220)
        pb_D6.Name = "pb_D6"
        pb_D6.Size = New Size(50, 50)
        pb_D6.TabIndex = 695
        pb_D6.TabStop = False
        ' pb_D5
        pb_D5.BackColor = Color.Transparent
        pb_D5.Image = CType(resources.GetObject("pb_D5.Image"), Image)
        pb_D5.Location = New Point(273, 278)
        pb_D5.Name = "pb_D5"
        pb_D5.Size = New Size(50, 50)
        pb_D5.TabIndex = 694
        pb_D5.TabStop = False
        ' pb_D4
        pb_D4.BackColor = Color.Transparent
        pb_D4.Location = New Point(273, 335)
        pb_D4.Name = "pb_D4"
        pb_D4.Size = New Size(50, 50)
        pb_D4.TabIndex = 693
        pb_D4.TabStop = False
        ' pb_D3
        pb_D3.BackColor = Color.Transparent
        pb_D3.Location = New Point(273, 392)
        pb_D3.Name = "pb_D3"
        pb_D3.Size = New Size(50, 50)
        pb_D3.TabIndex = 692
        pb_D3.TabStop = False
        ' pb_D8
        pb_D8.BackColor = Color.Transparent
        pb_D8.Location = New Point(273, 108)
        pb_D8.Name = "pb_D8"
        pb_D8.Size = New Size(50, 50)
        pb_D8.TabIndex = 691
        pb_D8.TabStop = False
        ' pb_D2
        pb_D2.BackColor = Color.Transparent
        pb_D2.Location = New Point(273, 448)
        pb_D2.Name = "pb_D2"
        pb_D2.Size = New Size(50, 50)
        pb_D2.TabIndex = 690
        pb_D2.TabStop = False
        ' pb_E1
        pb_E1.BackColor = Color.Transparent
        pb_E1.Location = New Point(335, 504)
        pb_E1.Name = "pb_E1"
        pb_E1.Size = New Size(50, 50)
        pb_E1.TabIndex = 707
        pb_E1.TabStop = False
        ' pb_E9
        pb_E9.BackColor = Color.Transparent
        pb_E9.Location = New Point(335, 52)
        pb_E9.Name = "pb_E9"
        pb_E9.Size = New Size(50, 50)
        pb_E9.TabIndex = 706
        pb_E9.TabStop = False
        ' pb_E7
        pb_E7.BackColor = Color.Transparent
        pb_E7.Location = New Point(335, 164)
        pb_E7.Name = "pb_E7"
        pb_E7.Size = New Size(50, 50)
        pb_E7.TabIndex = 705
        pb_E7.TabStop = False
        ' pb_E6
        pb_E6.BackColor = Color.Transparent
        pb_E6.Location = New Point(335, 220)
        pb_E6.Name = "pb_E6"
        pb_E6.Size = New Size(50, 50)
        pb_E6.TabIndex = 704
        pb_E6.TabStop = False
        ' pb_E5
        pb_E5.BackColor = Color.Transparent
        pb_E5.Image = CType(resources.GetObject("pb_E5.Image"), Image)
        pb_E5.Location = New Point(335, 278)
        pb_E5.Name = "pb_E5"
        pb_E5.Size = New Size(50, 50)
        pb_E5.TabIndex = 703
        pb_E5.TabStop = False
        ' pb_E4
        pb_E4.BackColor = Color.Transparent
        pb_E4.Location = New Point(335, 335)
        pb_E4.Name = "pb_E4"
        pb_E4.Size = New Size(50, 50)
        pb_E4.TabIndex = 702
        pb_E4.TabStop = False
        ' pb_E3
        pb_E3.BackColor = Color.Transparent
        pb_E3.Location = New Point(335, 392)
        pb_E3.Name = "pb_E3"
        pb_E3.Size = New Size(50, 50)
        pb_E3.TabIndex = 701
        pb_E3.TabStop = False
        ' pb_E8
        pb_E8.BackColor = Color.Transparent
        pb_E8.Location = New Point(335, 108)
        pb_E8.Name = "pb_E8"
        pb_E8.Size = New Size(50, 50)
        pb_E8.TabIndex = 700
        pb_E8.TabStop = False
        ' pb_E2
        pb_E2.BackColor = Color.Transparent
        pb_E2.Location = New Point(335, 448)
        pb_E2.Name = "pb_E2"
        pb_E2.Size = New Size(50, 50)
        pb_E2.TabIndex = 699
        pb_E2.TabStop = False
        ' pb_F1
        pb_F1.BackColor = Color.Transparent
        pb_F1.Location = New Point(399, 504)
        pb_F1.Name = "pb_F1"
        pb_F1.Size = New Size(50, 50)
        pb_F1.TabIndex = 716
        pb_F1.TabStop = False
        ' pb_F9
        pb_F9.BackColor = Color.Transparent
        pb_F9.Location = New Point(399, 52)
        pb_F9.Name = "pb_F9"
        pb_F9.Size = New Size(50, 50)
        pb_F9.TabIndex = 715
        pb_F9.TabStop = False
        ' pb_F7
        pb_F7.BackColor = Color.Transparent
        pb_F7.Location = New Point(399, 164)
        pb_F7.Name = "pb_F7"
        pb_F7.Size = New Size(50, 50)
        pb_F7.TabIndex = 714
        pb_F7.TabStop = False
        ' pb_F6
        pb_F6.BackColor = Color.Transparent
        pb_F6.Location = New Point(399, 220)
        pb_F6.Name = "pb_F6"
        pb_F6.Size = New Size(50, 50)
        pb_F6.TabIndex = 713
        pb_F6.TabStop = False
        ' pb_F5
        pb_F5.BackColor = Color.Transparent
        pb_F5.Image = CType(resources.GetObject("pb_F5.Image"), Image)
        pb_F5.Location = New Point(399, 278)
        pb_F5.Name = "pb_F5"
        pb_F5.Size = New Size(50, 50)
        pb_F5.TabIndex = 712
        pb_F5.TabStop = False
        ' pb_F4
        pb_F4.BackColor = Color.Transparent
        pb_F4.Location = New Point(399, 335)
        pb_F4.Name = "pb_F4"
        pb_F4.Size = New Size(50, 50)
        pb_F4.TabIndex = 711
        pb_F4.TabStop = False
        ' pb_F3
        pb_F3.BackColor = Color.Transparent
        pb_F3.Location = New Point(399, 392)
        pb_F3.Name = "pb_F3"
        pb_F3.Size = New Size(50, 50)
        pb_F3.TabIndex = 710
        pb_F3.TabStop = False
        ' pb_F8
        pb_F8.BackColor = Color.Transparent
        pb_F8.Location = New Point(399, 108)
        pb_F8.Name = "pb_F8"
        pb_F8.Size = New Size(50, 50)
        pb_F8.TabIndex = 709
        pb_F8.TabStop = False
        ' pb_F2
        pb_F2.BackColor = Color.Transparent
        pb_F2.Location = New Point(399, 448)
        pb_F2.Name = "pb_F2"
        pb_F2.Size = New Size(50, 50)
        pb_F2.TabIndex = 708
        pb_F2.TabStop = False
        ' pb_G1
        pb_G1.BackColor = Color.Transparent
        pb_G1.Location = New Point(461, 504)
        pb_G1.Name = "pb_G1"
        pb_G1.Size = New Size(50, 50)
        pb_G1.TabIndex = 725
        pb_G1.TabStop = False
        ' pb_G9
        pb_G9.BackColor = Color.Transparent
        pb_G9.Location = New Point(461, 52)
        pb_G9.Name = "pb_G9"
        pb_G9.Size = New Size(50, 50)
        pb_G9.TabIndex = 724
        pb_G9.TabStop = False
        ' pb_G7
        pb_G7.BackColor = Color.Transparent
        pb_G7.Location = New Point(461, 164)
        pb_G7.Name = "pb_G7"
        pb_G7.Size = New Size(50, 50)
        pb_G7.TabIndex = 723
        pb_G7.TabStop = False
        ' pb_G6
        pb_G6.BackColor = Color.Transparent
        pb_G6.Location = New Point(461, 220)
        pb_G6.Name = "pb_G6"
        pb_G6.Size = New Size(50, 50)
        pb_G6.TabIndex = 722
        pb_G6.TabStop = False
        ' pb_G5
        pb_G5.BackColor = Color.Transparent
        pb_G5.Image = CType(resources.GetObject("pb_G5.Image"), Image)
        pb_G5.Location = New Point(461, 278)
        pb_G5.Name = "pb_G5"
        pb_G5.Size = New Size(50, 50)
        pb_G5.TabIndex = 721
        pb_G5.TabStop = False
        ' pb_G4
        pb_G4.BackColor = Color.Transparent
        pb_G4.Location = New Point(461, 335)
        pb_G4.Name = "pb_G4"
        pb_G4.Size = New Size(50, 50)
        pb_G4.TabIndex = 720
        pb_G4.TabStop = False
        ' pb_G3
        pb_G3.BackColor = Color.Transparent
        pb_G3.Location = New Point(461, 392)
        pb_G3.Name = "pb_G3"
        pb_G3.Size = New Size(50, 50)
        pb_G3.TabIndex = 719
        pb_G3.TabStop = False
        ' pb_G8
        pb_G8.BackColor = Color.Transparent
        pb_G8.Location = New Point(461, 108)
        pb_G8.Name = "pb_G8"
        pb_G8.Size = New Size(50, 50)
        pb_G8.TabIndex = 718
        pb_G8.TabStop = False
        ' pb_G2
        pb_G2.BackColor = Color.Transparent
        pb_G2.Location = New Point(461, 448)
        pb_G2.Name = "pb_G2"
        pb_G2.Size = New Size(50, 50)
        pb_G2.TabIndex = 717
        pb_G2.TabStop = False
        ' WasteBin
        WasteBin.BackColor = Color.Transparent
        WasteBin.Image = CType(resources.GetObject("WasteBin.Image"), Image)
        WasteBin.Location = New Point(27, 504)
        WasteBin.Name = "WasteBin"
        WasteBin.Size = New Size(35, 50)
        WasteBin.TabIndex = 726
        WasteBin.TabStop = False
        WasteBin.Visible = False
        ' btn_new_game
        btn_new_game.Image = CType(resources.GetObject("btn_new_game.Image"), Image)
        btn_new_game.Location = New Point(797, 52)
        btn_new_game.Name = "btn_new_game"
        btn_new_game.Size = New Size(107, 26)
        btn_new_game.SizeMode = PictureBoxSizeMode.AutoSize
        btn_new_game.TabIndex = 727
        btn_new_game.TabStop = False
        ToolTip1.SetToolTip(btn_new_game, "Start New Game")
        ' lst_log
        lst_log.BackColor = Color.FromArgb(CByte(255), CByte(235), CByte(200))
        lst_log.FormattingEnabled = True
        lst_log.Items.AddRange(New Object() {"Press 'New Game' to start a new Game"})
        lst_log.Location = New Point(723, 160)
        lst_log.Name = "lst_log"
        lst_log.Size = New Size(292, 199)
        lst_log.TabIndex = 728
        ' btn_clear
        btn_clear.Location = New Point(990, 145)
        btn_clear.Name = "btn_clear"
        btn_clear.Size = New Size(24, 9)
        btn_clear.TabIndex = 729
        ToolTip1.SetToolTip(btn_clear, "Clear Game Info")
        btn_clear.UseVisualStyleBackColor = True
        ' Label1
        Label1.AutoSize = True
        Label1.BackColor = Color.Transparent
        Label1.Location = New Point(724, 141)
        Label1.Name = "Label1"
        Label1.Size = New Size(153, 13)
        Label1.TabIndex = 730
        Label1.Text = "Game Info, most recent on top:"
        ' pb_temp
        pb_temp.BackColor = Color.Transparent
        pb_temp.Location = New Point(12, 34)
        pb_temp.Name = "pb_temp"
        pb_temp.Size = New Size(50, 50)
        pb_temp.TabIndex = 732
        pb_temp.TabStop = False
        pb_temp.Visible = False
        ' ghost
        ghost.BackColor = Color.Transparent
        ghost.Image = CType(resources.GetObject("ghost.Image"), Image)
        ghost.Location = New Point(964, 34)
        ghost.Name = "ghost"
        ghost.Size = New Size(50, 50)
        ghost.TabIndex = 733
        ghost.TabStop = False
        ghost.Visible = False
        ' MainFrm
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), Image)
        BackgroundImageLayout = ImageLayout.Center
        ClientSize = New Size(1029, 606)
        Controls.Add(ghost)
        Controls.Add(pb_temp)
        Controls.Add(Label1)
        Controls.Add(btn_clear)
        Controls.Add(lst_log)
        Controls.Add(btn_new_game)
        Controls.Add(WasteBin)
        Controls.Add(pb_G1)
        Controls.Add(pb_G9)
        Controls.Add(pb_G7)
        Controls.Add(pb_G6)
        Controls.Add(pb_G5)
        Controls.Add(pb_G4)
        Controls.Add(pb_G3)
        Controls.Add(pb_G8)
        Controls.Add(pb_G2)
        Controls.Add(pb_F1)
        Controls.Add(pb_F9)
        Controls.Add(pb_F7)
        Controls.Add(pb_F6)
        Controls.Add(pb_F5)
        Controls.Add(pb_F4)
        Controls.Add(pb_F3)
        Controls.Add(pb_F8)
        Controls.Add(pb_F2)
        Controls.Add(pb_E1)
        Controls.Add(pb_E9)
        Controls.Add(pb_E7)
        Controls.Add(pb_E6)
        Controls.Add(pb_E5)
        Controls.Add(pb_E4)
        Controls.Add(pb_E3)
        Controls.Add(pb_E8)
        Controls.Add(pb_E2)
        Controls.Add(pb_D1)
        Controls.Add(pb_D9)
        Controls.Add(pb_D7)
        Controls.Add(pb_D6)
        Controls.Add(pb_D5)
        Controls.Add(pb_D4)
        Controls.Add(pb_D3)
        Controls.Add(pb_D8)
        Controls.Add(pb_D2)
        Controls.Add(pb_H1)
        Controls.Add(pb_H9)
        Controls.Add(pb_H7)
        Controls.Add(pb_H6)
        Controls.Add(pb_H5)
        Controls.Add(pb_H4)
        Controls.Add(pb_H3)
        Controls.Add(pb_H8)
        Controls.Add(pb_H2)
        Controls.Add(pb_C1)
        Controls.Add(pb_C9)
        Controls.Add(pb_C7)
        Controls.Add(pb_C6)
        Controls.Add(pb_C5)
        Controls.Add(pb_C4)
        Controls.Add(pb_C3)
        Controls.Add(pb_C8)
        Controls.Add(pb_C2)
        Controls.Add(pb_B1)
        Controls.Add(pb_B9)
        Controls.Add(pb_B7)
        Controls.Add(pb_B6)
        Controls.Add(pb_B5)
        Controls.Add(pb_B4)
        Controls.Add(pb_B3)
        Controls.Add(pb_B8)
        Controls.Add(pb_B2)
        Controls.Add(pb_A1)
        Controls.Add(pb_A9)
        Controls.Add(pb_A7)
        Controls.Add(pb_A6)
        Controls.Add(pb_A5)
        Controls.Add(pb_A4)
        Controls.Add(pb_A3)
        Controls.Add(pb_A8)
        Controls.Add(pb_A2)
        Controls.Add(focus_kader)
        Controls.Add(pb_I1)
        Controls.Add(pb_I9)
        Controls.Add(pb_I7)
        Controls.Add(pb_I6)
        Controls.Add(pb_I5)
        Controls.Add(pb_I4)
        Controls.Add(pb_I3)
        Controls.Add(pb_I8)
        Controls.Add(pb_I2)
        Controls.Add(Label3)
        Controls.Add(lbl_score)
        Controls.Add(crown)
        Controls.Add(pctCurrPlayer)
        Controls.Add(stick4)
        Controls.Add(btn_cast)
        Controls.Add(stick1)
        Controls.Add(stick2)
        Controls.Add(stick3)
        Controls.Add(txt_info)
        Controls.Add(pb_green_home2)
        Controls.Add(pb_green_home3)
        Controls.Add(pb_green_home4)
        Controls.Add(pb_green_home5)
        Controls.Add(pb_green_home1)
        Controls.Add(pb_red_home2)
        Controls.Add(pb_red_home3)
        Controls.Add(pb_red_home4)
        Controls.Add(pb_red_home5)
        Controls.Add(pb_red_home1)
        Controls.Add(MenuStrip)
        FormBorderStyle = FormBorderStyle.Fixed3D
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        Name = "MainFrm"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Puluc"
        MenuStrip.ResumeLayout(False)
        MenuStrip.PerformLayout()
        CType(pb_red_home1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_red_home5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_red_home4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_red_home3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_red_home2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_green_home2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_green_home3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_green_home4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_green_home5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_green_home1, ComponentModel.ISupportInitialize).EndInit()
        CType(btn_cast, ComponentModel.ISupportInitialize).EndInit()
        CType(stick1, ComponentModel.ISupportInitialize).EndInit()
        CType(stick2, ComponentModel.ISupportInitialize).EndInit()
        CType(stick3, ComponentModel.ISupportInitialize).EndInit()
        CType(stick4, ComponentModel.ISupportInitialize).EndInit()
        CType(pctCurrPlayer, ComponentModel.ISupportInitialize).EndInit()
        CType(crown, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_I1, ComponentModel.ISupportInitialize).EndInit()
        CType(focus_kader, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_A2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_B2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_C2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_H2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_D2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_E2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_F2, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G1, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G9, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G7, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G6, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G5, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G4, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G3, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G8, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_G2, ComponentModel.ISupportInitialize).EndInit()
        CType(WasteBin, ComponentModel.ISupportInitialize).EndInit()
        CType(btn_new_game, ComponentModel.ISupportInitialize).EndInit()
        CType(pb_temp, ComponentModel.ISupportInitialize).EndInit()
        CType(ghost, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
