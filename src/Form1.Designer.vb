Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PicTitleCg01 = New System.Windows.Forms.PictureBox()
        Me.PicBack_Bou0_2 = New System.Windows.Forms.PictureBox()
        Me.PicBack_Bou0_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01 = New System.Windows.Forms.PictureBox()
        Me.PicMYLZ1 = New System.Windows.Forms.PictureBox()
        Me.PicMYLZ2 = New System.Windows.Forms.PictureBox()
        Me.PicMYLZ3 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot1_0 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot1_1 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot1_2 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot1_3 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot1_4 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot2_0 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot2_1 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot2_2 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot2_3 = New System.Windows.Forms.PictureBox()
        Me.PicMyShot2_4 = New System.Windows.Forms.PictureBox()
        Me.PicMyshot1ygy = New System.Windows.Forms.PictureBox()
        Me.PicHahenen_0_7 = New System.Windows.Forms.PictureBox()
        Me.PicZak1 = New System.Windows.Forms.PictureBox()
        Me.PicZak2 = New System.Windows.Forms.PictureBox()
        Me.PicZak3 = New System.Windows.Forms.PictureBox()
        Me.PicZbak5b = New System.Windows.Forms.PictureBox()
        Me.PicZbak5bb = New System.Windows.Forms.PictureBox()
        Me.PicZbak5b_y = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak4 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicZak2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak2_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak7 = New System.Windows.Forms.PictureBox()
        Me.PicZak12 = New System.Windows.Forms.PictureBox()
        Me.PicZak7_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak7_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak7_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak7_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak7_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak12_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val06 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val07 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_Val08 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_La00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_La01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_0 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_1 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_2 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_3 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_4 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_5 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_0_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_4_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicBoss1_2_1_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_1 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_2 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Bd00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val06 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_5 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_6 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_5_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_5_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_3_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_0_Val07 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_6_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_6_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_4_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicZak4_Robo0_1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicJiki1_1_Bld1_1_1 = New System.Windows.Forms.PictureBox()
        Me.PicJikiSuu123 = New System.Windows.Forms.PictureBox()
        Me.PicItem1_1 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameOver00 = New System.Windows.Forms.PictureBox()
        Me.PicScoreBana0_0 = New System.Windows.Forms.PictureBox()
        Me.PicScoreBana0_1 = New System.Windows.Forms.PictureBox()
        Me.PicLayerCg14_1 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg00 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg01 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg02 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg03 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg04 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg05 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg06 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg07 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg08 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg09 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameStart00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameWarning00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameClear00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CdCg00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_ThankYou00 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg10 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg11 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg12 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg13 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg14 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg15 = New System.Windows.Forms.PictureBox()
        Me.PicKz_Stf_1_0 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_EndCd00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CGOA00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CGCA00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GoodLuck00 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stage1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stage2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StageEiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StageAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleBarOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleBarOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePlayOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePlayOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer15ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer25ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer35ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer45ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer70ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer80ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu1000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineGageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuuGageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotNo12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffRollFrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotHahenenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MutekiModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSpeedUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackScrollNo1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackScrollNo2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackScrollNo3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicBack_Line1_1 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_0 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_1 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_2 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_3 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_4 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_3_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak1_1_4_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Zak12_Robo0_6 = New System.Windows.Forms.PictureBox()
        CType(Me.PicTitleCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack_Bou0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack_Bou0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMYLZ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMYLZ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMYLZ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyShot2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyshot1ygy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHahenen_0_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5bb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5b_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak7_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak12_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_Val08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_La00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_La01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_4_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoss1_2_1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Bd00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_5_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_5_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_3_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_0_Val07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_6_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_6_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_4_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak4_Robo0_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki1_1_Bld1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSuu123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicItem1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameOver00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicScoreBana0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicScoreBana0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg14_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameStart00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameWarning00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameClear00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_ThankYou00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicKz_Stf_1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_EndCd00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CGOA00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CGCA00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GoodLuck00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PicBack_Line1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_3_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1_1_4_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Zak12_Robo0_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 40
        '
        'PicTitleCg01
        '
        Me.PicTitleCg01.Location = New System.Drawing.Point(0, 35)
        Me.PicTitleCg01.Name = "PicTitleCg01"
        Me.PicTitleCg01.Size = New System.Drawing.Size(20, 16)
        Me.PicTitleCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitleCg01.TabIndex = 0
        Me.PicTitleCg01.TabStop = False
        Me.PicTitleCg01.Visible = False
        '
        'PicBack_Bou0_2
        '
        Me.PicBack_Bou0_2.Location = New System.Drawing.Point(26, 35)
        Me.PicBack_Bou0_2.Name = "PicBack_Bou0_2"
        Me.PicBack_Bou0_2.Size = New System.Drawing.Size(18, 16)
        Me.PicBack_Bou0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Bou0_2.TabIndex = 1
        Me.PicBack_Bou0_2.TabStop = False
        Me.PicBack_Bou0_2.Visible = False
        '
        'PicBack_Bou0_1
        '
        Me.PicBack_Bou0_1.Location = New System.Drawing.Point(50, 35)
        Me.PicBack_Bou0_1.Name = "PicBack_Bou0_1"
        Me.PicBack_Bou0_1.Size = New System.Drawing.Size(18, 16)
        Me.PicBack_Bou0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Bou0_1.TabIndex = 2
        Me.PicBack_Bou0_1.TabStop = False
        Me.PicBack_Bou0_1.Visible = False
        '
        'PicJiki01
        '
        Me.PicJiki01.Location = New System.Drawing.Point(74, 35)
        Me.PicJiki01.Name = "PicJiki01"
        Me.PicJiki01.Size = New System.Drawing.Size(16, 16)
        Me.PicJiki01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01.TabIndex = 3
        Me.PicJiki01.TabStop = False
        Me.PicJiki01.Visible = False
        '
        'PicMYLZ1
        '
        Me.PicMYLZ1.Location = New System.Drawing.Point(96, 35)
        Me.PicMYLZ1.Name = "PicMYLZ1"
        Me.PicMYLZ1.Size = New System.Drawing.Size(19, 16)
        Me.PicMYLZ1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMYLZ1.TabIndex = 4
        Me.PicMYLZ1.TabStop = False
        Me.PicMYLZ1.Visible = False
        '
        'PicMYLZ2
        '
        Me.PicMYLZ2.Location = New System.Drawing.Point(121, 35)
        Me.PicMYLZ2.Name = "PicMYLZ2"
        Me.PicMYLZ2.Size = New System.Drawing.Size(17, 16)
        Me.PicMYLZ2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMYLZ2.TabIndex = 5
        Me.PicMYLZ2.TabStop = False
        Me.PicMYLZ2.Visible = False
        '
        'PicMYLZ3
        '
        Me.PicMYLZ3.Location = New System.Drawing.Point(144, 35)
        Me.PicMYLZ3.Name = "PicMYLZ3"
        Me.PicMYLZ3.Size = New System.Drawing.Size(18, 16)
        Me.PicMYLZ3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMYLZ3.TabIndex = 6
        Me.PicMYLZ3.TabStop = False
        Me.PicMYLZ3.Visible = False
        '
        'PicMyShot1_0
        '
        Me.PicMyShot1_0.Location = New System.Drawing.Point(168, 35)
        Me.PicMyShot1_0.Name = "PicMyShot1_0"
        Me.PicMyShot1_0.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot1_0.TabIndex = 7
        Me.PicMyShot1_0.TabStop = False
        Me.PicMyShot1_0.Visible = False
        '
        'PicMyShot1_1
        '
        Me.PicMyShot1_1.Location = New System.Drawing.Point(191, 35)
        Me.PicMyShot1_1.Name = "PicMyShot1_1"
        Me.PicMyShot1_1.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot1_1.TabIndex = 8
        Me.PicMyShot1_1.TabStop = False
        Me.PicMyShot1_1.Visible = False
        '
        'PicMyShot1_2
        '
        Me.PicMyShot1_2.Location = New System.Drawing.Point(214, 35)
        Me.PicMyShot1_2.Name = "PicMyShot1_2"
        Me.PicMyShot1_2.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot1_2.TabIndex = 9
        Me.PicMyShot1_2.TabStop = False
        Me.PicMyShot1_2.Visible = False
        '
        'PicMyShot1_3
        '
        Me.PicMyShot1_3.Location = New System.Drawing.Point(237, 35)
        Me.PicMyShot1_3.Name = "PicMyShot1_3"
        Me.PicMyShot1_3.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot1_3.TabIndex = 10
        Me.PicMyShot1_3.TabStop = False
        Me.PicMyShot1_3.Visible = False
        '
        'PicMyShot1_4
        '
        Me.PicMyShot1_4.Location = New System.Drawing.Point(260, 35)
        Me.PicMyShot1_4.Name = "PicMyShot1_4"
        Me.PicMyShot1_4.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot1_4.TabIndex = 11
        Me.PicMyShot1_4.TabStop = False
        Me.PicMyShot1_4.Visible = False
        '
        'PicMyShot2_0
        '
        Me.PicMyShot2_0.Location = New System.Drawing.Point(283, 35)
        Me.PicMyShot2_0.Name = "PicMyShot2_0"
        Me.PicMyShot2_0.Size = New System.Drawing.Size(18, 16)
        Me.PicMyShot2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot2_0.TabIndex = 12
        Me.PicMyShot2_0.TabStop = False
        Me.PicMyShot2_0.Visible = False
        '
        'PicMyShot2_1
        '
        Me.PicMyShot2_1.Location = New System.Drawing.Point(307, 35)
        Me.PicMyShot2_1.Name = "PicMyShot2_1"
        Me.PicMyShot2_1.Size = New System.Drawing.Size(18, 16)
        Me.PicMyShot2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot2_1.TabIndex = 13
        Me.PicMyShot2_1.TabStop = False
        Me.PicMyShot2_1.Visible = False
        '
        'PicMyShot2_2
        '
        Me.PicMyShot2_2.Location = New System.Drawing.Point(331, 35)
        Me.PicMyShot2_2.Name = "PicMyShot2_2"
        Me.PicMyShot2_2.Size = New System.Drawing.Size(17, 16)
        Me.PicMyShot2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot2_2.TabIndex = 14
        Me.PicMyShot2_2.TabStop = False
        Me.PicMyShot2_2.Visible = False
        '
        'PicMyShot2_3
        '
        Me.PicMyShot2_3.Location = New System.Drawing.Point(354, 35)
        Me.PicMyShot2_3.Name = "PicMyShot2_3"
        Me.PicMyShot2_3.Size = New System.Drawing.Size(18, 16)
        Me.PicMyShot2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot2_3.TabIndex = 15
        Me.PicMyShot2_3.TabStop = False
        Me.PicMyShot2_3.Visible = False
        '
        'PicMyShot2_4
        '
        Me.PicMyShot2_4.Location = New System.Drawing.Point(378, 35)
        Me.PicMyShot2_4.Name = "PicMyShot2_4"
        Me.PicMyShot2_4.Size = New System.Drawing.Size(18, 16)
        Me.PicMyShot2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyShot2_4.TabIndex = 16
        Me.PicMyShot2_4.TabStop = False
        Me.PicMyShot2_4.Visible = False
        '
        'PicMyshot1ygy
        '
        Me.PicMyshot1ygy.Location = New System.Drawing.Point(402, 35)
        Me.PicMyshot1ygy.Name = "PicMyshot1ygy"
        Me.PicMyshot1ygy.Size = New System.Drawing.Size(17, 16)
        Me.PicMyshot1ygy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygy.TabIndex = 17
        Me.PicMyshot1ygy.TabStop = False
        Me.PicMyshot1ygy.Visible = False
        '
        'PicHahenen_0_7
        '
        Me.PicHahenen_0_7.Location = New System.Drawing.Point(425, 35)
        Me.PicHahenen_0_7.Name = "PicHahenen_0_7"
        Me.PicHahenen_0_7.Size = New System.Drawing.Size(17, 16)
        Me.PicHahenen_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHahenen_0_7.TabIndex = 18
        Me.PicHahenen_0_7.TabStop = False
        Me.PicHahenen_0_7.Visible = False
        '
        'PicZak1
        '
        Me.PicZak1.Location = New System.Drawing.Point(448, 35)
        Me.PicZak1.Name = "PicZak1"
        Me.PicZak1.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1.TabIndex = 19
        Me.PicZak1.TabStop = False
        Me.PicZak1.Visible = False
        '
        'PicZak2
        '
        Me.PicZak2.Location = New System.Drawing.Point(471, 35)
        Me.PicZak2.Name = "PicZak2"
        Me.PicZak2.Size = New System.Drawing.Size(17, 16)
        Me.PicZak2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2.TabIndex = 20
        Me.PicZak2.TabStop = False
        Me.PicZak2.Visible = False
        '
        'PicZak3
        '
        Me.PicZak3.Location = New System.Drawing.Point(494, 35)
        Me.PicZak3.Name = "PicZak3"
        Me.PicZak3.Size = New System.Drawing.Size(17, 16)
        Me.PicZak3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak3.TabIndex = 21
        Me.PicZak3.TabStop = False
        Me.PicZak3.Visible = False
        '
        'PicZbak5b
        '
        Me.PicZbak5b.Location = New System.Drawing.Point(517, 35)
        Me.PicZbak5b.Name = "PicZbak5b"
        Me.PicZbak5b.Size = New System.Drawing.Size(19, 16)
        Me.PicZbak5b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b.TabIndex = 22
        Me.PicZbak5b.TabStop = False
        Me.PicZbak5b.Visible = False
        '
        'PicZbak5bb
        '
        Me.PicZbak5bb.Location = New System.Drawing.Point(542, 35)
        Me.PicZbak5bb.Name = "PicZbak5bb"
        Me.PicZbak5bb.Size = New System.Drawing.Size(18, 16)
        Me.PicZbak5bb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bb.TabIndex = 23
        Me.PicZbak5bb.TabStop = False
        Me.PicZbak5bb.Visible = False
        '
        'PicZbak5b_y
        '
        Me.PicZbak5b_y.Location = New System.Drawing.Point(566, 35)
        Me.PicZbak5b_y.Name = "PicZbak5b_y"
        Me.PicZbak5b_y.Size = New System.Drawing.Size(19, 16)
        Me.PicZbak5b_y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b_y.TabIndex = 24
        Me.PicZbak5b_y.TabStop = False
        Me.PicZbak5b_y.Visible = False
        '
        'PicZak1_Bkf00
        '
        Me.PicZak1_Bkf00.Location = New System.Drawing.Point(591, 35)
        Me.PicZak1_Bkf00.Name = "PicZak1_Bkf00"
        Me.PicZak1_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicZak1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Bkf00.TabIndex = 25
        Me.PicZak1_Bkf00.TabStop = False
        Me.PicZak1_Bkf00.Visible = False
        '
        'PicZak1_Val00
        '
        Me.PicZak1_Val00.Location = New System.Drawing.Point(615, 35)
        Me.PicZak1_Val00.Name = "PicZak1_Val00"
        Me.PicZak1_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val00.TabIndex = 26
        Me.PicZak1_Val00.TabStop = False
        Me.PicZak1_Val00.Visible = False
        '
        'PicZak1_Val01
        '
        Me.PicZak1_Val01.Location = New System.Drawing.Point(638, 35)
        Me.PicZak1_Val01.Name = "PicZak1_Val01"
        Me.PicZak1_Val01.Size = New System.Drawing.Size(16, 16)
        Me.PicZak1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val01.TabIndex = 27
        Me.PicZak1_Val01.TabStop = False
        Me.PicZak1_Val01.Visible = False
        '
        'PicZak1_Val02
        '
        Me.PicZak1_Val02.Location = New System.Drawing.Point(660, 35)
        Me.PicZak1_Val02.Name = "PicZak1_Val02"
        Me.PicZak1_Val02.Size = New System.Drawing.Size(16, 16)
        Me.PicZak1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val02.TabIndex = 28
        Me.PicZak1_Val02.TabStop = False
        Me.PicZak1_Val02.Visible = False
        '
        'PicZak1_Val03
        '
        Me.PicZak1_Val03.Location = New System.Drawing.Point(682, 35)
        Me.PicZak1_Val03.Name = "PicZak1_Val03"
        Me.PicZak1_Val03.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val03.TabIndex = 29
        Me.PicZak1_Val03.TabStop = False
        Me.PicZak1_Val03.Visible = False
        '
        'PicZak1_Val04
        '
        Me.PicZak1_Val04.Location = New System.Drawing.Point(705, 35)
        Me.PicZak1_Val04.Name = "PicZak1_Val04"
        Me.PicZak1_Val04.Size = New System.Drawing.Size(18, 16)
        Me.PicZak1_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_Val04.TabIndex = 30
        Me.PicZak1_Val04.TabStop = False
        Me.PicZak1_Val04.Visible = False
        '
        'PicZak4
        '
        Me.PicZak4.Location = New System.Drawing.Point(729, 35)
        Me.PicZak4.Name = "PicZak4"
        Me.PicZak4.Size = New System.Drawing.Size(17, 16)
        Me.PicZak4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4.TabIndex = 31
        Me.PicZak4.TabStop = False
        Me.PicZak4.Visible = False
        '
        'PicZak4_Bkf00
        '
        Me.PicZak4_Bkf00.Location = New System.Drawing.Point(752, 35)
        Me.PicZak4_Bkf00.Name = "PicZak4_Bkf00"
        Me.PicZak4_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicZak4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Bkf00.TabIndex = 32
        Me.PicZak4_Bkf00.TabStop = False
        Me.PicZak4_Bkf00.Visible = False
        '
        'PicZak4_Bkf01
        '
        Me.PicZak4_Bkf01.Location = New System.Drawing.Point(776, 35)
        Me.PicZak4_Bkf01.Name = "PicZak4_Bkf01"
        Me.PicZak4_Bkf01.Size = New System.Drawing.Size(18, 16)
        Me.PicZak4_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Bkf01.TabIndex = 33
        Me.PicZak4_Bkf01.TabStop = False
        Me.PicZak4_Bkf01.Visible = False
        '
        'PicZak2_Val00
        '
        Me.PicZak2_Val00.Location = New System.Drawing.Point(800, 35)
        Me.PicZak2_Val00.Name = "PicZak2_Val00"
        Me.PicZak2_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicZak2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2_Val00.TabIndex = 34
        Me.PicZak2_Val00.TabStop = False
        Me.PicZak2_Val00.Visible = False
        '
        'PicZak2_Val01
        '
        Me.PicZak2_Val01.Location = New System.Drawing.Point(824, 35)
        Me.PicZak2_Val01.Name = "PicZak2_Val01"
        Me.PicZak2_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicZak2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2_Val01.TabIndex = 35
        Me.PicZak2_Val01.TabStop = False
        Me.PicZak2_Val01.Visible = False
        '
        'PicZak4_Val00
        '
        Me.PicZak4_Val00.Location = New System.Drawing.Point(848, 35)
        Me.PicZak4_Val00.Name = "PicZak4_Val00"
        Me.PicZak4_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Val00.TabIndex = 36
        Me.PicZak4_Val00.TabStop = False
        Me.PicZak4_Val00.Visible = False
        '
        'PicZak7
        '
        Me.PicZak7.Location = New System.Drawing.Point(871, 35)
        Me.PicZak7.Name = "PicZak7"
        Me.PicZak7.Size = New System.Drawing.Size(17, 16)
        Me.PicZak7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7.TabIndex = 37
        Me.PicZak7.TabStop = False
        Me.PicZak7.Visible = False
        '
        'PicZak12
        '
        Me.PicZak12.Location = New System.Drawing.Point(894, 35)
        Me.PicZak12.Name = "PicZak12"
        Me.PicZak12.Size = New System.Drawing.Size(16, 16)
        Me.PicZak12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12.TabIndex = 38
        Me.PicZak12.TabStop = False
        Me.PicZak12.Visible = False
        '
        'PicZak7_Bkf00
        '
        Me.PicZak7_Bkf00.Location = New System.Drawing.Point(916, 35)
        Me.PicZak7_Bkf00.Name = "PicZak7_Bkf00"
        Me.PicZak7_Bkf00.Size = New System.Drawing.Size(16, 16)
        Me.PicZak7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7_Bkf00.TabIndex = 39
        Me.PicZak7_Bkf00.TabStop = False
        Me.PicZak7_Bkf00.Visible = False
        '
        'PicZak12_Bkf00
        '
        Me.PicZak12_Bkf00.Location = New System.Drawing.Point(938, 35)
        Me.PicZak12_Bkf00.Name = "PicZak12_Bkf00"
        Me.PicZak12_Bkf00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak12_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Bkf00.TabIndex = 40
        Me.PicZak12_Bkf00.TabStop = False
        Me.PicZak12_Bkf00.Visible = False
        '
        'PicZak7_Val00
        '
        Me.PicZak7_Val00.Location = New System.Drawing.Point(961, 35)
        Me.PicZak7_Val00.Name = "PicZak7_Val00"
        Me.PicZak7_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7_Val00.TabIndex = 41
        Me.PicZak7_Val00.TabStop = False
        Me.PicZak7_Val00.Visible = False
        '
        'PicZak12_Val00
        '
        Me.PicZak12_Val00.Location = New System.Drawing.Point(984, 35)
        Me.PicZak12_Val00.Name = "PicZak12_Val00"
        Me.PicZak12_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak12_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val00.TabIndex = 42
        Me.PicZak12_Val00.TabStop = False
        Me.PicZak12_Val00.Visible = False
        '
        'PicZak7_Val01
        '
        Me.PicZak7_Val01.Location = New System.Drawing.Point(1007, 35)
        Me.PicZak7_Val01.Name = "PicZak7_Val01"
        Me.PicZak7_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicZak7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7_Val01.TabIndex = 43
        Me.PicZak7_Val01.TabStop = False
        Me.PicZak7_Val01.Visible = False
        '
        'PicZak12_Val01
        '
        Me.PicZak12_Val01.Location = New System.Drawing.Point(1031, 35)
        Me.PicZak12_Val01.Name = "PicZak12_Val01"
        Me.PicZak12_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicZak12_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val01.TabIndex = 44
        Me.PicZak12_Val01.TabStop = False
        Me.PicZak12_Val01.Visible = False
        '
        'PicZak7_Val02
        '
        Me.PicZak7_Val02.Location = New System.Drawing.Point(1055, 35)
        Me.PicZak7_Val02.Name = "PicZak7_Val02"
        Me.PicZak7_Val02.Size = New System.Drawing.Size(17, 16)
        Me.PicZak7_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7_Val02.TabIndex = 45
        Me.PicZak7_Val02.TabStop = False
        Me.PicZak7_Val02.Visible = False
        '
        'PicZak12_Val02
        '
        Me.PicZak12_Val02.Location = New System.Drawing.Point(1078, 35)
        Me.PicZak12_Val02.Name = "PicZak12_Val02"
        Me.PicZak12_Val02.Size = New System.Drawing.Size(16, 16)
        Me.PicZak12_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val02.TabIndex = 46
        Me.PicZak12_Val02.TabStop = False
        Me.PicZak12_Val02.Visible = False
        '
        'PicZak12_Val03
        '
        Me.PicZak12_Val03.Location = New System.Drawing.Point(1100, 35)
        Me.PicZak12_Val03.Name = "PicZak12_Val03"
        Me.PicZak12_Val03.Size = New System.Drawing.Size(16, 16)
        Me.PicZak12_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val03.TabIndex = 47
        Me.PicZak12_Val03.TabStop = False
        Me.PicZak12_Val03.Visible = False
        '
        'PicZak7_Val03
        '
        Me.PicZak7_Val03.Location = New System.Drawing.Point(1122, 35)
        Me.PicZak7_Val03.Name = "PicZak7_Val03"
        Me.PicZak7_Val03.Size = New System.Drawing.Size(16, 16)
        Me.PicZak7_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak7_Val03.TabIndex = 48
        Me.PicZak7_Val03.TabStop = False
        Me.PicZak7_Val03.Visible = False
        '
        'PicZak12_Val04
        '
        Me.PicZak12_Val04.Location = New System.Drawing.Point(1144, 35)
        Me.PicZak12_Val04.Name = "PicZak12_Val04"
        Me.PicZak12_Val04.Size = New System.Drawing.Size(17, 16)
        Me.PicZak12_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val04.TabIndex = 49
        Me.PicZak12_Val04.TabStop = False
        Me.PicZak12_Val04.Visible = False
        '
        'PicZak12_Val05
        '
        Me.PicZak12_Val05.Location = New System.Drawing.Point(1167, 35)
        Me.PicZak12_Val05.Name = "PicZak12_Val05"
        Me.PicZak12_Val05.Size = New System.Drawing.Size(18, 16)
        Me.PicZak12_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak12_Val05.TabIndex = 50
        Me.PicZak12_Val05.TabStop = False
        Me.PicZak12_Val05.Visible = False
        '
        'PicBoss1
        '
        Me.PicBoss1.Location = New System.Drawing.Point(1191, 35)
        Me.PicBoss1.Name = "PicBoss1"
        Me.PicBoss1.Size = New System.Drawing.Size(17, 16)
        Me.PicBoss1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1.TabIndex = 51
        Me.PicBoss1.TabStop = False
        Me.PicBoss1.Visible = False
        '
        'PicBoss1_Bkf00
        '
        Me.PicBoss1_Bkf00.Location = New System.Drawing.Point(1214, 35)
        Me.PicBoss1_Bkf00.Name = "PicBoss1_Bkf00"
        Me.PicBoss1_Bkf00.Size = New System.Drawing.Size(16, 16)
        Me.PicBoss1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Bkf00.TabIndex = 52
        Me.PicBoss1_Bkf00.TabStop = False
        Me.PicBoss1_Bkf00.Visible = False
        '
        'PicBoss1_Bkf01
        '
        Me.PicBoss1_Bkf01.Location = New System.Drawing.Point(0, 57)
        Me.PicBoss1_Bkf01.Name = "PicBoss1_Bkf01"
        Me.PicBoss1_Bkf01.Size = New System.Drawing.Size(20, 15)
        Me.PicBoss1_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Bkf01.TabIndex = 53
        Me.PicBoss1_Bkf01.TabStop = False
        Me.PicBoss1_Bkf01.Visible = False
        '
        'PicBoss1_Val00
        '
        Me.PicBoss1_Val00.Location = New System.Drawing.Point(26, 57)
        Me.PicBoss1_Val00.Name = "PicBoss1_Val00"
        Me.PicBoss1_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val00.TabIndex = 54
        Me.PicBoss1_Val00.TabStop = False
        Me.PicBoss1_Val00.Visible = False
        '
        'PicBoss1_Val01
        '
        Me.PicBoss1_Val01.Location = New System.Drawing.Point(50, 57)
        Me.PicBoss1_Val01.Name = "PicBoss1_Val01"
        Me.PicBoss1_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val01.TabIndex = 55
        Me.PicBoss1_Val01.TabStop = False
        Me.PicBoss1_Val01.Visible = False
        '
        'PicBoss1_Val02
        '
        Me.PicBoss1_Val02.Location = New System.Drawing.Point(74, 57)
        Me.PicBoss1_Val02.Name = "PicBoss1_Val02"
        Me.PicBoss1_Val02.Size = New System.Drawing.Size(16, 15)
        Me.PicBoss1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val02.TabIndex = 56
        Me.PicBoss1_Val02.TabStop = False
        Me.PicBoss1_Val02.Visible = False
        '
        'PicBoss1_Val03
        '
        Me.PicBoss1_Val03.Location = New System.Drawing.Point(96, 57)
        Me.PicBoss1_Val03.Name = "PicBoss1_Val03"
        Me.PicBoss1_Val03.Size = New System.Drawing.Size(19, 15)
        Me.PicBoss1_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val03.TabIndex = 57
        Me.PicBoss1_Val03.TabStop = False
        Me.PicBoss1_Val03.Visible = False
        '
        'PicBoss1_Val04
        '
        Me.PicBoss1_Val04.Location = New System.Drawing.Point(121, 57)
        Me.PicBoss1_Val04.Name = "PicBoss1_Val04"
        Me.PicBoss1_Val04.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val04.TabIndex = 58
        Me.PicBoss1_Val04.TabStop = False
        Me.PicBoss1_Val04.Visible = False
        '
        'PicBoss1_Val05
        '
        Me.PicBoss1_Val05.Location = New System.Drawing.Point(144, 57)
        Me.PicBoss1_Val05.Name = "PicBoss1_Val05"
        Me.PicBoss1_Val05.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val05.TabIndex = 59
        Me.PicBoss1_Val05.TabStop = False
        Me.PicBoss1_Val05.Visible = False
        '
        'PicBoss1_Val06
        '
        Me.PicBoss1_Val06.Location = New System.Drawing.Point(168, 57)
        Me.PicBoss1_Val06.Name = "PicBoss1_Val06"
        Me.PicBoss1_Val06.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val06.TabIndex = 60
        Me.PicBoss1_Val06.TabStop = False
        Me.PicBoss1_Val06.Visible = False
        '
        'PicBoss1_Val07
        '
        Me.PicBoss1_Val07.Location = New System.Drawing.Point(191, 57)
        Me.PicBoss1_Val07.Name = "PicBoss1_Val07"
        Me.PicBoss1_Val07.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_Val07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val07.TabIndex = 61
        Me.PicBoss1_Val07.TabStop = False
        Me.PicBoss1_Val07.Visible = False
        '
        'PicBoss1_Val08
        '
        Me.PicBoss1_Val08.Location = New System.Drawing.Point(214, 57)
        Me.PicBoss1_Val08.Name = "PicBoss1_Val08"
        Me.PicBoss1_Val08.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_Val08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_Val08.TabIndex = 62
        Me.PicBoss1_Val08.TabStop = False
        Me.PicBoss1_Val08.Visible = False
        '
        'PicBoss1_La00
        '
        Me.PicBoss1_La00.Location = New System.Drawing.Point(237, 57)
        Me.PicBoss1_La00.Name = "PicBoss1_La00"
        Me.PicBoss1_La00.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_La00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_La00.TabIndex = 63
        Me.PicBoss1_La00.TabStop = False
        Me.PicBoss1_La00.Visible = False
        '
        'PicBoss1_La01
        '
        Me.PicBoss1_La01.Location = New System.Drawing.Point(260, 57)
        Me.PicBoss1_La01.Name = "PicBoss1_La01"
        Me.PicBoss1_La01.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_La01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_La01.TabIndex = 64
        Me.PicBoss1_La01.TabStop = False
        Me.PicBoss1_La01.Visible = False
        '
        'PicBoss1_2_0
        '
        Me.PicBoss1_2_0.Location = New System.Drawing.Point(283, 57)
        Me.PicBoss1_2_0.Name = "PicBoss1_2_0"
        Me.PicBoss1_2_0.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_0.TabIndex = 65
        Me.PicBoss1_2_0.TabStop = False
        Me.PicBoss1_2_0.Visible = False
        '
        'PicBoss1_2_1
        '
        Me.PicBoss1_2_1.Location = New System.Drawing.Point(307, 57)
        Me.PicBoss1_2_1.Name = "PicBoss1_2_1"
        Me.PicBoss1_2_1.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_1.TabIndex = 66
        Me.PicBoss1_2_1.TabStop = False
        Me.PicBoss1_2_1.Visible = False
        '
        'PicBoss1_2_2
        '
        Me.PicBoss1_2_2.Location = New System.Drawing.Point(331, 57)
        Me.PicBoss1_2_2.Name = "PicBoss1_2_2"
        Me.PicBoss1_2_2.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_2.TabIndex = 67
        Me.PicBoss1_2_2.TabStop = False
        Me.PicBoss1_2_2.Visible = False
        '
        'PicBoss1_2_3
        '
        Me.PicBoss1_2_3.Location = New System.Drawing.Point(354, 57)
        Me.PicBoss1_2_3.Name = "PicBoss1_2_3"
        Me.PicBoss1_2_3.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_3.TabIndex = 68
        Me.PicBoss1_2_3.TabStop = False
        Me.PicBoss1_2_3.Visible = False
        '
        'PicBoss1_2_4
        '
        Me.PicBoss1_2_4.Location = New System.Drawing.Point(378, 57)
        Me.PicBoss1_2_4.Name = "PicBoss1_2_4"
        Me.PicBoss1_2_4.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_4.TabIndex = 69
        Me.PicBoss1_2_4.TabStop = False
        Me.PicBoss1_2_4.Visible = False
        '
        'PicBoss1_2_5
        '
        Me.PicBoss1_2_5.Location = New System.Drawing.Point(402, 57)
        Me.PicBoss1_2_5.Name = "PicBoss1_2_5"
        Me.PicBoss1_2_5.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_5.TabIndex = 70
        Me.PicBoss1_2_5.TabStop = False
        Me.PicBoss1_2_5.Visible = False
        '
        'PicBoss1_2_0_Bkf00
        '
        Me.PicBoss1_2_0_Bkf00.Location = New System.Drawing.Point(425, 57)
        Me.PicBoss1_2_0_Bkf00.Name = "PicBoss1_2_0_Bkf00"
        Me.PicBoss1_2_0_Bkf00.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_0_Bkf00.TabIndex = 71
        Me.PicBoss1_2_0_Bkf00.TabStop = False
        Me.PicBoss1_2_0_Bkf00.Visible = False
        '
        'PicBoss1_2_4_Val00
        '
        Me.PicBoss1_2_4_Val00.Location = New System.Drawing.Point(448, 57)
        Me.PicBoss1_2_4_Val00.Name = "PicBoss1_2_4_Val00"
        Me.PicBoss1_2_4_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_4_Val00.TabIndex = 72
        Me.PicBoss1_2_4_Val00.TabStop = False
        Me.PicBoss1_2_4_Val00.Visible = False
        '
        'PicBoss1_2_4_Val01
        '
        Me.PicBoss1_2_4_Val01.Location = New System.Drawing.Point(471, 57)
        Me.PicBoss1_2_4_Val01.Name = "PicBoss1_2_4_Val01"
        Me.PicBoss1_2_4_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_4_Val01.TabIndex = 73
        Me.PicBoss1_2_4_Val01.TabStop = False
        Me.PicBoss1_2_4_Val01.Visible = False
        '
        'PicBoss1_2_1_Val00
        '
        Me.PicBoss1_2_1_Val00.Location = New System.Drawing.Point(494, 57)
        Me.PicBoss1_2_1_Val00.Name = "PicBoss1_2_1_Val00"
        Me.PicBoss1_2_1_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_1_Val00.TabIndex = 74
        Me.PicBoss1_2_1_Val00.TabStop = False
        Me.PicBoss1_2_1_Val00.Visible = False
        '
        'PicBoss1_2_1_Val01
        '
        Me.PicBoss1_2_1_Val01.Location = New System.Drawing.Point(517, 57)
        Me.PicBoss1_2_1_Val01.Name = "PicBoss1_2_1_Val01"
        Me.PicBoss1_2_1_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBoss1_2_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_1_Val01.TabIndex = 75
        Me.PicBoss1_2_1_Val01.TabStop = False
        Me.PicBoss1_2_1_Val01.Visible = False
        '
        'PicBoss1_2_0_Val00
        '
        Me.PicBoss1_2_0_Val00.Location = New System.Drawing.Point(542, 57)
        Me.PicBoss1_2_0_Val00.Name = "PicBoss1_2_0_Val00"
        Me.PicBoss1_2_0_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_0_Val00.TabIndex = 76
        Me.PicBoss1_2_0_Val00.TabStop = False
        Me.PicBoss1_2_0_Val00.Visible = False
        '
        'PicBoss1_2_0_Val01
        '
        Me.PicBoss1_2_0_Val01.Location = New System.Drawing.Point(566, 57)
        Me.PicBoss1_2_0_Val01.Name = "PicBoss1_2_0_Val01"
        Me.PicBoss1_2_0_Val01.Size = New System.Drawing.Size(19, 15)
        Me.PicBoss1_2_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_0_Val01.TabIndex = 77
        Me.PicBoss1_2_0_Val01.TabStop = False
        Me.PicBoss1_2_0_Val01.Visible = False
        '
        'PicBoss1_2_0_Val02
        '
        Me.PicBoss1_2_0_Val02.Location = New System.Drawing.Point(591, 57)
        Me.PicBoss1_2_0_Val02.Name = "PicBoss1_2_0_Val02"
        Me.PicBoss1_2_0_Val02.Size = New System.Drawing.Size(18, 15)
        Me.PicBoss1_2_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_0_Val02.TabIndex = 78
        Me.PicBoss1_2_0_Val02.TabStop = False
        Me.PicBoss1_2_0_Val02.Visible = False
        '
        'PicBoss1_2_2_Val00
        '
        Me.PicBoss1_2_2_Val00.Location = New System.Drawing.Point(615, 57)
        Me.PicBoss1_2_2_Val00.Name = "PicBoss1_2_2_Val00"
        Me.PicBoss1_2_2_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicBoss1_2_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_2_Val00.TabIndex = 79
        Me.PicBoss1_2_2_Val00.TabStop = False
        Me.PicBoss1_2_2_Val00.Visible = False
        '
        'PicBoss1_2_3_Val00
        '
        Me.PicBoss1_2_3_Val00.Location = New System.Drawing.Point(638, 57)
        Me.PicBoss1_2_3_Val00.Name = "PicBoss1_2_3_Val00"
        Me.PicBoss1_2_3_Val00.Size = New System.Drawing.Size(16, 15)
        Me.PicBoss1_2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_3_Val00.TabIndex = 80
        Me.PicBoss1_2_3_Val00.TabStop = False
        Me.PicBoss1_2_3_Val00.Visible = False
        '
        'PicBoss1_2_1_Val02
        '
        Me.PicBoss1_2_1_Val02.Location = New System.Drawing.Point(660, 57)
        Me.PicBoss1_2_1_Val02.Name = "PicBoss1_2_1_Val02"
        Me.PicBoss1_2_1_Val02.Size = New System.Drawing.Size(16, 15)
        Me.PicBoss1_2_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoss1_2_1_Val02.TabIndex = 81
        Me.PicBoss1_2_1_Val02.TabStop = False
        Me.PicBoss1_2_1_Val02.Visible = False
        '
        'PicZak4_Robo0_0
        '
        Me.PicZak4_Robo0_0.Location = New System.Drawing.Point(682, 57)
        Me.PicZak4_Robo0_0.Name = "PicZak4_Robo0_0"
        Me.PicZak4_Robo0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0.TabIndex = 82
        Me.PicZak4_Robo0_0.TabStop = False
        Me.PicZak4_Robo0_0.Visible = False
        '
        'PicZak4_Robo0_1
        '
        Me.PicZak4_Robo0_1.Location = New System.Drawing.Point(705, 57)
        Me.PicZak4_Robo0_1.Name = "PicZak4_Robo0_1"
        Me.PicZak4_Robo0_1.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_1.TabIndex = 83
        Me.PicZak4_Robo0_1.TabStop = False
        Me.PicZak4_Robo0_1.Visible = False
        '
        'PicZak4_Robo0_2
        '
        Me.PicZak4_Robo0_2.Location = New System.Drawing.Point(729, 57)
        Me.PicZak4_Robo0_2.Name = "PicZak4_Robo0_2"
        Me.PicZak4_Robo0_2.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_2.TabIndex = 84
        Me.PicZak4_Robo0_2.TabStop = False
        Me.PicZak4_Robo0_2.Visible = False
        '
        'PicZak4_Robo0_1_Bkf00
        '
        Me.PicZak4_Robo0_1_Bkf00.Location = New System.Drawing.Point(752, 57)
        Me.PicZak4_Robo0_1_Bkf00.Name = "PicZak4_Robo0_1_Bkf00"
        Me.PicZak4_Robo0_1_Bkf00.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_1_Bkf00.TabIndex = 85
        Me.PicZak4_Robo0_1_Bkf00.TabStop = False
        Me.PicZak4_Robo0_1_Bkf00.Visible = False
        '
        'PicZak4_Robo0_0_Val00
        '
        Me.PicZak4_Robo0_0_Val00.Location = New System.Drawing.Point(776, 57)
        Me.PicZak4_Robo0_0_Val00.Name = "PicZak4_Robo0_0_Val00"
        Me.PicZak4_Robo0_0_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val00.TabIndex = 86
        Me.PicZak4_Robo0_0_Val00.TabStop = False
        Me.PicZak4_Robo0_0_Val00.Visible = False
        '
        'PicZak4_Robo0_0_Val01
        '
        Me.PicZak4_Robo0_0_Val01.Location = New System.Drawing.Point(800, 57)
        Me.PicZak4_Robo0_0_Val01.Name = "PicZak4_Robo0_0_Val01"
        Me.PicZak4_Robo0_0_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val01.TabIndex = 87
        Me.PicZak4_Robo0_0_Val01.TabStop = False
        Me.PicZak4_Robo0_0_Val01.Visible = False
        '
        'PicZak4_Robo0_2_Val00
        '
        Me.PicZak4_Robo0_2_Val00.Location = New System.Drawing.Point(824, 57)
        Me.PicZak4_Robo0_2_Val00.Name = "PicZak4_Robo0_2_Val00"
        Me.PicZak4_Robo0_2_Val00.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_2_Val00.TabIndex = 88
        Me.PicZak4_Robo0_2_Val00.TabStop = False
        Me.PicZak4_Robo0_2_Val00.Visible = False
        '
        'PicZak4_Robo0_0_Val02
        '
        Me.PicZak4_Robo0_0_Val02.Location = New System.Drawing.Point(848, 57)
        Me.PicZak4_Robo0_0_Val02.Name = "PicZak4_Robo0_0_Val02"
        Me.PicZak4_Robo0_0_Val02.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val02.TabIndex = 89
        Me.PicZak4_Robo0_0_Val02.TabStop = False
        Me.PicZak4_Robo0_0_Val02.Visible = False
        '
        'PicZak4_Robo0_1_Val00
        '
        Me.PicZak4_Robo0_1_Val00.Location = New System.Drawing.Point(871, 57)
        Me.PicZak4_Robo0_1_Val00.Name = "PicZak4_Robo0_1_Val00"
        Me.PicZak4_Robo0_1_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_1_Val00.TabIndex = 90
        Me.PicZak4_Robo0_1_Val00.TabStop = False
        Me.PicZak4_Robo0_1_Val00.Visible = False
        '
        'PicZak4_Robo0_3
        '
        Me.PicZak4_Robo0_3.Location = New System.Drawing.Point(894, 57)
        Me.PicZak4_Robo0_3.Name = "PicZak4_Robo0_3"
        Me.PicZak4_Robo0_3.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3.TabIndex = 91
        Me.PicZak4_Robo0_3.TabStop = False
        Me.PicZak4_Robo0_3.Visible = False
        '
        'PicZak4_Robo0_4
        '
        Me.PicZak4_Robo0_4.Location = New System.Drawing.Point(916, 57)
        Me.PicZak4_Robo0_4.Name = "PicZak4_Robo0_4"
        Me.PicZak4_Robo0_4.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4.TabIndex = 92
        Me.PicZak4_Robo0_4.TabStop = False
        Me.PicZak4_Robo0_4.Visible = False
        '
        'PicZak4_Robo0_4_Bkf00
        '
        Me.PicZak4_Robo0_4_Bkf00.Location = New System.Drawing.Point(938, 57)
        Me.PicZak4_Robo0_4_Bkf00.Name = "PicZak4_Robo0_4_Bkf00"
        Me.PicZak4_Robo0_4_Bkf00.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_4_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Bkf00.TabIndex = 93
        Me.PicZak4_Robo0_4_Bkf00.TabStop = False
        Me.PicZak4_Robo0_4_Bkf00.Visible = False
        '
        'PicZak4_Robo0_4_Bkf01
        '
        Me.PicZak4_Robo0_4_Bkf01.Location = New System.Drawing.Point(961, 57)
        Me.PicZak4_Robo0_4_Bkf01.Name = "PicZak4_Robo0_4_Bkf01"
        Me.PicZak4_Robo0_4_Bkf01.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_4_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Bkf01.TabIndex = 94
        Me.PicZak4_Robo0_4_Bkf01.TabStop = False
        Me.PicZak4_Robo0_4_Bkf01.Visible = False
        '
        'PicZak4_Robo0_0_Bd00
        '
        Me.PicZak4_Robo0_0_Bd00.Location = New System.Drawing.Point(984, 57)
        Me.PicZak4_Robo0_0_Bd00.Name = "PicZak4_Robo0_0_Bd00"
        Me.PicZak4_Robo0_0_Bd00.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_0_Bd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Bd00.TabIndex = 95
        Me.PicZak4_Robo0_0_Bd00.TabStop = False
        Me.PicZak4_Robo0_0_Bd00.Visible = False
        '
        'PicZak4_Robo0_0_Val03
        '
        Me.PicZak4_Robo0_0_Val03.Location = New System.Drawing.Point(1007, 57)
        Me.PicZak4_Robo0_0_Val03.Name = "PicZak4_Robo0_0_Val03"
        Me.PicZak4_Robo0_0_Val03.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val03.TabIndex = 96
        Me.PicZak4_Robo0_0_Val03.TabStop = False
        Me.PicZak4_Robo0_0_Val03.Visible = False
        '
        'PicZak4_Robo0_0_Val04
        '
        Me.PicZak4_Robo0_0_Val04.Location = New System.Drawing.Point(1031, 57)
        Me.PicZak4_Robo0_0_Val04.Name = "PicZak4_Robo0_0_Val04"
        Me.PicZak4_Robo0_0_Val04.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_0_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val04.TabIndex = 97
        Me.PicZak4_Robo0_0_Val04.TabStop = False
        Me.PicZak4_Robo0_0_Val04.Visible = False
        '
        'PicZak4_Robo0_3_Val00
        '
        Me.PicZak4_Robo0_3_Val00.Location = New System.Drawing.Point(1055, 57)
        Me.PicZak4_Robo0_3_Val00.Name = "PicZak4_Robo0_3_Val00"
        Me.PicZak4_Robo0_3_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val00.TabIndex = 98
        Me.PicZak4_Robo0_3_Val00.TabStop = False
        Me.PicZak4_Robo0_3_Val00.Visible = False
        '
        'PicZak4_Robo0_0_Val05
        '
        Me.PicZak4_Robo0_0_Val05.Location = New System.Drawing.Point(1078, 57)
        Me.PicZak4_Robo0_0_Val05.Name = "PicZak4_Robo0_0_Val05"
        Me.PicZak4_Robo0_0_Val05.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_0_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val05.TabIndex = 99
        Me.PicZak4_Robo0_0_Val05.TabStop = False
        Me.PicZak4_Robo0_0_Val05.Visible = False
        '
        'PicZak4_Robo0_0_Val06
        '
        Me.PicZak4_Robo0_0_Val06.Location = New System.Drawing.Point(1100, 57)
        Me.PicZak4_Robo0_0_Val06.Name = "PicZak4_Robo0_0_Val06"
        Me.PicZak4_Robo0_0_Val06.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_0_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val06.TabIndex = 100
        Me.PicZak4_Robo0_0_Val06.TabStop = False
        Me.PicZak4_Robo0_0_Val06.Visible = False
        '
        'PicZak4_Robo0_4_Val00
        '
        Me.PicZak4_Robo0_4_Val00.Location = New System.Drawing.Point(1122, 57)
        Me.PicZak4_Robo0_4_Val00.Name = "PicZak4_Robo0_4_Val00"
        Me.PicZak4_Robo0_4_Val00.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val00.TabIndex = 101
        Me.PicZak4_Robo0_4_Val00.TabStop = False
        Me.PicZak4_Robo0_4_Val00.Visible = False
        '
        'PicZak4_Robo0_4_Val01
        '
        Me.PicZak4_Robo0_4_Val01.Location = New System.Drawing.Point(1144, 57)
        Me.PicZak4_Robo0_4_Val01.Name = "PicZak4_Robo0_4_Val01"
        Me.PicZak4_Robo0_4_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val01.TabIndex = 102
        Me.PicZak4_Robo0_4_Val01.TabStop = False
        Me.PicZak4_Robo0_4_Val01.Visible = False
        '
        'PicZak4_Robo0_3_Val01
        '
        Me.PicZak4_Robo0_3_Val01.Location = New System.Drawing.Point(1167, 57)
        Me.PicZak4_Robo0_3_Val01.Name = "PicZak4_Robo0_3_Val01"
        Me.PicZak4_Robo0_3_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val01.TabIndex = 103
        Me.PicZak4_Robo0_3_Val01.TabStop = False
        Me.PicZak4_Robo0_3_Val01.Visible = False
        '
        'PicZak4_Robo0_3_Val02
        '
        Me.PicZak4_Robo0_3_Val02.Location = New System.Drawing.Point(1191, 57)
        Me.PicZak4_Robo0_3_Val02.Name = "PicZak4_Robo0_3_Val02"
        Me.PicZak4_Robo0_3_Val02.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_3_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val02.TabIndex = 104
        Me.PicZak4_Robo0_3_Val02.TabStop = False
        Me.PicZak4_Robo0_3_Val02.Visible = False
        '
        'PicZak4_Robo0_4_Val02
        '
        Me.PicZak4_Robo0_4_Val02.Location = New System.Drawing.Point(1214, 57)
        Me.PicZak4_Robo0_4_Val02.Name = "PicZak4_Robo0_4_Val02"
        Me.PicZak4_Robo0_4_Val02.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_4_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val02.TabIndex = 105
        Me.PicZak4_Robo0_4_Val02.TabStop = False
        Me.PicZak4_Robo0_4_Val02.Visible = False
        '
        'PicZak4_Robo0_3_Val03
        '
        Me.PicZak4_Robo0_3_Val03.Location = New System.Drawing.Point(0, 78)
        Me.PicZak4_Robo0_3_Val03.Name = "PicZak4_Robo0_3_Val03"
        Me.PicZak4_Robo0_3_Val03.Size = New System.Drawing.Size(20, 15)
        Me.PicZak4_Robo0_3_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val03.TabIndex = 106
        Me.PicZak4_Robo0_3_Val03.TabStop = False
        Me.PicZak4_Robo0_3_Val03.Visible = False
        '
        'PicZak4_Robo0_4_Val03
        '
        Me.PicZak4_Robo0_4_Val03.Location = New System.Drawing.Point(26, 78)
        Me.PicZak4_Robo0_4_Val03.Name = "PicZak4_Robo0_4_Val03"
        Me.PicZak4_Robo0_4_Val03.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_4_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val03.TabIndex = 107
        Me.PicZak4_Robo0_4_Val03.TabStop = False
        Me.PicZak4_Robo0_4_Val03.Visible = False
        '
        'PicZak4_Robo0_5
        '
        Me.PicZak4_Robo0_5.Location = New System.Drawing.Point(50, 78)
        Me.PicZak4_Robo0_5.Name = "PicZak4_Robo0_5"
        Me.PicZak4_Robo0_5.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_5.TabIndex = 108
        Me.PicZak4_Robo0_5.TabStop = False
        Me.PicZak4_Robo0_5.Visible = False
        '
        'PicZak4_Robo0_6
        '
        Me.PicZak4_Robo0_6.Location = New System.Drawing.Point(74, 78)
        Me.PicZak4_Robo0_6.Name = "PicZak4_Robo0_6"
        Me.PicZak4_Robo0_6.Size = New System.Drawing.Size(16, 15)
        Me.PicZak4_Robo0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_6.TabIndex = 109
        Me.PicZak4_Robo0_6.TabStop = False
        Me.PicZak4_Robo0_6.Visible = False
        '
        'PicZak4_Robo0_5_Bkf00
        '
        Me.PicZak4_Robo0_5_Bkf00.Location = New System.Drawing.Point(96, 78)
        Me.PicZak4_Robo0_5_Bkf00.Name = "PicZak4_Robo0_5_Bkf00"
        Me.PicZak4_Robo0_5_Bkf00.Size = New System.Drawing.Size(19, 15)
        Me.PicZak4_Robo0_5_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_5_Bkf00.TabIndex = 110
        Me.PicZak4_Robo0_5_Bkf00.TabStop = False
        Me.PicZak4_Robo0_5_Bkf00.Visible = False
        '
        'PicZak4_Robo0_5_Bkf01
        '
        Me.PicZak4_Robo0_5_Bkf01.Location = New System.Drawing.Point(121, 78)
        Me.PicZak4_Robo0_5_Bkf01.Name = "PicZak4_Robo0_5_Bkf01"
        Me.PicZak4_Robo0_5_Bkf01.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_5_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_5_Bkf01.TabIndex = 111
        Me.PicZak4_Robo0_5_Bkf01.TabStop = False
        Me.PicZak4_Robo0_5_Bkf01.Visible = False
        '
        'PicZak4_Robo0_3_Val04
        '
        Me.PicZak4_Robo0_3_Val04.Location = New System.Drawing.Point(144, 78)
        Me.PicZak4_Robo0_3_Val04.Name = "PicZak4_Robo0_3_Val04"
        Me.PicZak4_Robo0_3_Val04.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_3_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val04.TabIndex = 112
        Me.PicZak4_Robo0_3_Val04.TabStop = False
        Me.PicZak4_Robo0_3_Val04.Visible = False
        '
        'PicZak4_Robo0_3_Val05
        '
        Me.PicZak4_Robo0_3_Val05.Location = New System.Drawing.Point(168, 78)
        Me.PicZak4_Robo0_3_Val05.Name = "PicZak4_Robo0_3_Val05"
        Me.PicZak4_Robo0_3_Val05.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_3_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_3_Val05.TabIndex = 113
        Me.PicZak4_Robo0_3_Val05.TabStop = False
        Me.PicZak4_Robo0_3_Val05.Visible = False
        '
        'PicZak4_Robo0_0_Val07
        '
        Me.PicZak4_Robo0_0_Val07.Location = New System.Drawing.Point(191, 78)
        Me.PicZak4_Robo0_0_Val07.Name = "PicZak4_Robo0_0_Val07"
        Me.PicZak4_Robo0_0_Val07.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_0_Val07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_0_Val07.TabIndex = 114
        Me.PicZak4_Robo0_0_Val07.TabStop = False
        Me.PicZak4_Robo0_0_Val07.Visible = False
        '
        'PicZak4_Robo0_6_Val00
        '
        Me.PicZak4_Robo0_6_Val00.Location = New System.Drawing.Point(214, 78)
        Me.PicZak4_Robo0_6_Val00.Name = "PicZak4_Robo0_6_Val00"
        Me.PicZak4_Robo0_6_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_6_Val00.TabIndex = 115
        Me.PicZak4_Robo0_6_Val00.TabStop = False
        Me.PicZak4_Robo0_6_Val00.Visible = False
        '
        'PicZak4_Robo0_4_Val04
        '
        Me.PicZak4_Robo0_4_Val04.Location = New System.Drawing.Point(237, 78)
        Me.PicZak4_Robo0_4_Val04.Name = "PicZak4_Robo0_4_Val04"
        Me.PicZak4_Robo0_4_Val04.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_4_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val04.TabIndex = 116
        Me.PicZak4_Robo0_4_Val04.TabStop = False
        Me.PicZak4_Robo0_4_Val04.Visible = False
        '
        'PicZak4_Robo0_6_Val01
        '
        Me.PicZak4_Robo0_6_Val01.Location = New System.Drawing.Point(260, 78)
        Me.PicZak4_Robo0_6_Val01.Name = "PicZak4_Robo0_6_Val01"
        Me.PicZak4_Robo0_6_Val01.Size = New System.Drawing.Size(17, 15)
        Me.PicZak4_Robo0_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_6_Val01.TabIndex = 117
        Me.PicZak4_Robo0_6_Val01.TabStop = False
        Me.PicZak4_Robo0_6_Val01.Visible = False
        '
        'PicZak4_Robo0_4_Val05
        '
        Me.PicZak4_Robo0_4_Val05.Location = New System.Drawing.Point(283, 78)
        Me.PicZak4_Robo0_4_Val05.Name = "PicZak4_Robo0_4_Val05"
        Me.PicZak4_Robo0_4_Val05.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_4_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_4_Val05.TabIndex = 118
        Me.PicZak4_Robo0_4_Val05.TabStop = False
        Me.PicZak4_Robo0_4_Val05.Visible = False
        '
        'PicZak4_Robo0_1_Val01
        '
        Me.PicZak4_Robo0_1_Val01.Location = New System.Drawing.Point(307, 78)
        Me.PicZak4_Robo0_1_Val01.Name = "PicZak4_Robo0_1_Val01"
        Me.PicZak4_Robo0_1_Val01.Size = New System.Drawing.Size(18, 15)
        Me.PicZak4_Robo0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak4_Robo0_1_Val01.TabIndex = 119
        Me.PicZak4_Robo0_1_Val01.TabStop = False
        Me.PicZak4_Robo0_1_Val01.Visible = False
        '
        'PicJiki1_1_Bld1_1_1
        '
        Me.PicJiki1_1_Bld1_1_1.Location = New System.Drawing.Point(331, 78)
        Me.PicJiki1_1_Bld1_1_1.Name = "PicJiki1_1_Bld1_1_1"
        Me.PicJiki1_1_Bld1_1_1.Size = New System.Drawing.Size(17, 15)
        Me.PicJiki1_1_Bld1_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki1_1_Bld1_1_1.TabIndex = 120
        Me.PicJiki1_1_Bld1_1_1.TabStop = False
        Me.PicJiki1_1_Bld1_1_1.Visible = False
        '
        'PicJikiSuu123
        '
        Me.PicJikiSuu123.Location = New System.Drawing.Point(354, 78)
        Me.PicJikiSuu123.Name = "PicJikiSuu123"
        Me.PicJikiSuu123.Size = New System.Drawing.Size(18, 15)
        Me.PicJikiSuu123.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSuu123.TabIndex = 121
        Me.PicJikiSuu123.TabStop = False
        Me.PicJikiSuu123.Visible = False
        '
        'PicItem1_1
        '
        Me.PicItem1_1.Location = New System.Drawing.Point(378, 78)
        Me.PicItem1_1.Name = "PicItem1_1"
        Me.PicItem1_1.Size = New System.Drawing.Size(18, 15)
        Me.PicItem1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicItem1_1.TabIndex = 122
        Me.PicItem1_1.TabStop = False
        Me.PicItem1_1.Visible = False
        '
        'PicTx1_GameOver00
        '
        Me.PicTx1_GameOver00.Location = New System.Drawing.Point(402, 78)
        Me.PicTx1_GameOver00.Name = "PicTx1_GameOver00"
        Me.PicTx1_GameOver00.Size = New System.Drawing.Size(17, 15)
        Me.PicTx1_GameOver00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameOver00.TabIndex = 123
        Me.PicTx1_GameOver00.TabStop = False
        Me.PicTx1_GameOver00.Visible = False
        '
        'PicScoreBana0_0
        '
        Me.PicScoreBana0_0.Location = New System.Drawing.Point(425, 78)
        Me.PicScoreBana0_0.Name = "PicScoreBana0_0"
        Me.PicScoreBana0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicScoreBana0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicScoreBana0_0.TabIndex = 124
        Me.PicScoreBana0_0.TabStop = False
        Me.PicScoreBana0_0.Visible = False
        '
        'PicScoreBana0_1
        '
        Me.PicScoreBana0_1.Location = New System.Drawing.Point(448, 78)
        Me.PicScoreBana0_1.Name = "PicScoreBana0_1"
        Me.PicScoreBana0_1.Size = New System.Drawing.Size(17, 15)
        Me.PicScoreBana0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicScoreBana0_1.TabIndex = 125
        Me.PicScoreBana0_1.TabStop = False
        Me.PicScoreBana0_1.Visible = False
        '
        'PicLayerCg14_1
        '
        Me.PicLayerCg14_1.Location = New System.Drawing.Point(471, 78)
        Me.PicLayerCg14_1.Name = "PicLayerCg14_1"
        Me.PicLayerCg14_1.Size = New System.Drawing.Size(17, 15)
        Me.PicLayerCg14_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg14_1.TabIndex = 126
        Me.PicLayerCg14_1.TabStop = False
        Me.PicLayerCg14_1.Visible = False
        '
        'PicCdCg00
        '
        Me.PicCdCg00.Location = New System.Drawing.Point(494, 78)
        Me.PicCdCg00.Name = "PicCdCg00"
        Me.PicCdCg00.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg00.TabIndex = 127
        Me.PicCdCg00.TabStop = False
        Me.PicCdCg00.Visible = False
        '
        'PicCdCg01
        '
        Me.PicCdCg01.Location = New System.Drawing.Point(517, 78)
        Me.PicCdCg01.Name = "PicCdCg01"
        Me.PicCdCg01.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg01.TabIndex = 128
        Me.PicCdCg01.TabStop = False
        Me.PicCdCg01.Visible = False
        '
        'PicCdCg02
        '
        Me.PicCdCg02.Location = New System.Drawing.Point(542, 78)
        Me.PicCdCg02.Name = "PicCdCg02"
        Me.PicCdCg02.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg02.TabIndex = 129
        Me.PicCdCg02.TabStop = False
        Me.PicCdCg02.Visible = False
        '
        'PicCdCg03
        '
        Me.PicCdCg03.Location = New System.Drawing.Point(566, 78)
        Me.PicCdCg03.Name = "PicCdCg03"
        Me.PicCdCg03.Size = New System.Drawing.Size(19, 15)
        Me.PicCdCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg03.TabIndex = 130
        Me.PicCdCg03.TabStop = False
        Me.PicCdCg03.Visible = False
        '
        'PicCdCg04
        '
        Me.PicCdCg04.Location = New System.Drawing.Point(591, 78)
        Me.PicCdCg04.Name = "PicCdCg04"
        Me.PicCdCg04.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg04.TabIndex = 131
        Me.PicCdCg04.TabStop = False
        Me.PicCdCg04.Visible = False
        '
        'PicCdCg05
        '
        Me.PicCdCg05.Location = New System.Drawing.Point(615, 78)
        Me.PicCdCg05.Name = "PicCdCg05"
        Me.PicCdCg05.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg05.TabIndex = 132
        Me.PicCdCg05.TabStop = False
        Me.PicCdCg05.Visible = False
        '
        'PicCdCg06
        '
        Me.PicCdCg06.Location = New System.Drawing.Point(638, 78)
        Me.PicCdCg06.Name = "PicCdCg06"
        Me.PicCdCg06.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg06.TabIndex = 133
        Me.PicCdCg06.TabStop = False
        Me.PicCdCg06.Visible = False
        '
        'PicCdCg07
        '
        Me.PicCdCg07.Location = New System.Drawing.Point(660, 78)
        Me.PicCdCg07.Name = "PicCdCg07"
        Me.PicCdCg07.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg07.TabIndex = 134
        Me.PicCdCg07.TabStop = False
        Me.PicCdCg07.Visible = False
        '
        'PicCdCg08
        '
        Me.PicCdCg08.Location = New System.Drawing.Point(682, 78)
        Me.PicCdCg08.Name = "PicCdCg08"
        Me.PicCdCg08.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg08.TabIndex = 135
        Me.PicCdCg08.TabStop = False
        Me.PicCdCg08.Visible = False
        '
        'PicCdCg09
        '
        Me.PicCdCg09.Location = New System.Drawing.Point(705, 78)
        Me.PicCdCg09.Name = "PicCdCg09"
        Me.PicCdCg09.Size = New System.Drawing.Size(18, 15)
        Me.PicCdCg09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg09.TabIndex = 136
        Me.PicCdCg09.TabStop = False
        Me.PicCdCg09.Visible = False
        '
        'PicTx1_GameStart00
        '
        Me.PicTx1_GameStart00.Location = New System.Drawing.Point(729, 78)
        Me.PicTx1_GameStart00.Name = "PicTx1_GameStart00"
        Me.PicTx1_GameStart00.Size = New System.Drawing.Size(17, 15)
        Me.PicTx1_GameStart00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameStart00.TabIndex = 137
        Me.PicTx1_GameStart00.TabStop = False
        Me.PicTx1_GameStart00.Visible = False
        '
        'PicTx1_GameWarning00
        '
        Me.PicTx1_GameWarning00.Location = New System.Drawing.Point(752, 78)
        Me.PicTx1_GameWarning00.Name = "PicTx1_GameWarning00"
        Me.PicTx1_GameWarning00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_GameWarning00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameWarning00.TabIndex = 138
        Me.PicTx1_GameWarning00.TabStop = False
        Me.PicTx1_GameWarning00.Visible = False
        '
        'PicTx1_GameClear00
        '
        Me.PicTx1_GameClear00.Location = New System.Drawing.Point(776, 78)
        Me.PicTx1_GameClear00.Name = "PicTx1_GameClear00"
        Me.PicTx1_GameClear00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_GameClear00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameClear00.TabIndex = 139
        Me.PicTx1_GameClear00.TabStop = False
        Me.PicTx1_GameClear00.Visible = False
        '
        'PicTx1_CdCg00
        '
        Me.PicTx1_CdCg00.Location = New System.Drawing.Point(800, 78)
        Me.PicTx1_CdCg00.Name = "PicTx1_CdCg00"
        Me.PicTx1_CdCg00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_CdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_CdCg00.TabIndex = 140
        Me.PicTx1_CdCg00.TabStop = False
        Me.PicTx1_CdCg00.Visible = False
        '
        'PicTx1_ThankYou00
        '
        Me.PicTx1_ThankYou00.Location = New System.Drawing.Point(824, 78)
        Me.PicTx1_ThankYou00.Name = "PicTx1_ThankYou00"
        Me.PicTx1_ThankYou00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_ThankYou00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_ThankYou00.TabIndex = 141
        Me.PicTx1_ThankYou00.TabStop = False
        Me.PicTx1_ThankYou00.Visible = False
        '
        'PicCdCg10
        '
        Me.PicCdCg10.Location = New System.Drawing.Point(848, 78)
        Me.PicCdCg10.Name = "PicCdCg10"
        Me.PicCdCg10.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg10.TabIndex = 142
        Me.PicCdCg10.TabStop = False
        Me.PicCdCg10.Visible = False
        '
        'PicCdCg11
        '
        Me.PicCdCg11.Location = New System.Drawing.Point(871, 78)
        Me.PicCdCg11.Name = "PicCdCg11"
        Me.PicCdCg11.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg11.TabIndex = 143
        Me.PicCdCg11.TabStop = False
        Me.PicCdCg11.Visible = False
        '
        'PicCdCg12
        '
        Me.PicCdCg12.Location = New System.Drawing.Point(894, 78)
        Me.PicCdCg12.Name = "PicCdCg12"
        Me.PicCdCg12.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg12.TabIndex = 144
        Me.PicCdCg12.TabStop = False
        Me.PicCdCg12.Visible = False
        '
        'PicCdCg13
        '
        Me.PicCdCg13.Location = New System.Drawing.Point(916, 78)
        Me.PicCdCg13.Name = "PicCdCg13"
        Me.PicCdCg13.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg13.TabIndex = 145
        Me.PicCdCg13.TabStop = False
        Me.PicCdCg13.Visible = False
        '
        'PicCdCg14
        '
        Me.PicCdCg14.Location = New System.Drawing.Point(938, 78)
        Me.PicCdCg14.Name = "PicCdCg14"
        Me.PicCdCg14.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg14.TabIndex = 146
        Me.PicCdCg14.TabStop = False
        Me.PicCdCg14.Visible = False
        '
        'PicCdCg15
        '
        Me.PicCdCg15.Location = New System.Drawing.Point(961, 78)
        Me.PicCdCg15.Name = "PicCdCg15"
        Me.PicCdCg15.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg15.TabIndex = 147
        Me.PicCdCg15.TabStop = False
        Me.PicCdCg15.Visible = False
        '
        'PicKz_Stf_1_0
        '
        Me.PicKz_Stf_1_0.Location = New System.Drawing.Point(984, 78)
        Me.PicKz_Stf_1_0.Name = "PicKz_Stf_1_0"
        Me.PicKz_Stf_1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicKz_Stf_1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKz_Stf_1_0.TabIndex = 148
        Me.PicKz_Stf_1_0.TabStop = False
        Me.PicKz_Stf_1_0.Visible = False
        '
        'PicTx1_EndCd00
        '
        Me.PicTx1_EndCd00.Location = New System.Drawing.Point(1007, 78)
        Me.PicTx1_EndCd00.Name = "PicTx1_EndCd00"
        Me.PicTx1_EndCd00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_EndCd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_EndCd00.TabIndex = 149
        Me.PicTx1_EndCd00.TabStop = False
        Me.PicTx1_EndCd00.Visible = False
        '
        'PicTx1_CGOA00
        '
        Me.PicTx1_CGOA00.Location = New System.Drawing.Point(1031, 78)
        Me.PicTx1_CGOA00.Name = "PicTx1_CGOA00"
        Me.PicTx1_CGOA00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_CGOA00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_CGOA00.TabIndex = 150
        Me.PicTx1_CGOA00.TabStop = False
        Me.PicTx1_CGOA00.Visible = False
        '
        'PicTx1_CGCA00
        '
        Me.PicTx1_CGCA00.Location = New System.Drawing.Point(1055, 78)
        Me.PicTx1_CGCA00.Name = "PicTx1_CGCA00"
        Me.PicTx1_CGCA00.Size = New System.Drawing.Size(17, 15)
        Me.PicTx1_CGCA00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_CGCA00.TabIndex = 151
        Me.PicTx1_CGCA00.TabStop = False
        Me.PicTx1_CGCA00.Visible = False
        '
        'PicTx1_GoodLuck00
        '
        Me.PicTx1_GoodLuck00.Location = New System.Drawing.Point(1078, 78)
        Me.PicTx1_GoodLuck00.Name = "PicTx1_GoodLuck00"
        Me.PicTx1_GoodLuck00.Size = New System.Drawing.Size(16, 15)
        Me.PicTx1_GoodLuck00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GoodLuck00.TabIndex = 152
        Me.PicTx1_GoodLuck00.TabStop = False
        Me.PicTx1_GoodLuck00.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FormToolStripMenuItem, Me.InputToolStripMenuItem, Me.TimerToolStripMenuItem, Me.PlayerToolStripMenuItem, Me.DisplayToolStripMenuItem, Me.ShotToolStripMenuItem, Me.OptionToolStripMenuItem, Me.BackToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(128, 244)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stage1ToolStripMenuItem, Me.Stage2ToolStripMenuItem, Me.StageEiroToolStripMenuItem, Me.StageAllToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'Stage1ToolStripMenuItem
        '
        Me.Stage1ToolStripMenuItem.CheckOnClick = True
        Me.Stage1ToolStripMenuItem.Name = "Stage1ToolStripMenuItem"
        Me.Stage1ToolStripMenuItem.Size = New System.Drawing.Size(160, 26)
        Me.Stage1ToolStripMenuItem.Text = "Stage 1"
        '
        'Stage2ToolStripMenuItem
        '
        Me.Stage2ToolStripMenuItem.CheckOnClick = True
        Me.Stage2ToolStripMenuItem.Name = "Stage2ToolStripMenuItem"
        Me.Stage2ToolStripMenuItem.Size = New System.Drawing.Size(160, 26)
        Me.Stage2ToolStripMenuItem.Text = "Stage 2"
        '
        'StageEiroToolStripMenuItem
        '
        Me.StageEiroToolStripMenuItem.CheckOnClick = True
        Me.StageEiroToolStripMenuItem.Name = "StageEiroToolStripMenuItem"
        Me.StageEiroToolStripMenuItem.Size = New System.Drawing.Size(160, 26)
        Me.StageEiroToolStripMenuItem.Text = "Stage Eiro"
        '
        'StageAllToolStripMenuItem
        '
        Me.StageAllToolStripMenuItem.CheckOnClick = True
        Me.StageAllToolStripMenuItem.Name = "StageAllToolStripMenuItem"
        Me.StageAllToolStripMenuItem.Size = New System.Drawing.Size(160, 26)
        Me.StageAllToolStripMenuItem.Text = "Stage All"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(160, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'FormToolStripMenuItem
        '
        Me.FormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TitleBarOnToolStripMenuItem, Me.TitleBarOffToolStripMenuItem})
        Me.FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        Me.FormToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.FormToolStripMenuItem.Text = "Form"
        '
        'TitleBarOnToolStripMenuItem
        '
        Me.TitleBarOnToolStripMenuItem.CheckOnClick = True
        Me.TitleBarOnToolStripMenuItem.Name = "TitleBarOnToolStripMenuItem"
        Me.TitleBarOnToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        Me.TitleBarOnToolStripMenuItem.Text = "Title Bar On"
        '
        'TitleBarOffToolStripMenuItem
        '
        Me.TitleBarOffToolStripMenuItem.CheckOnClick = True
        Me.TitleBarOffToolStripMenuItem.Name = "TitleBarOffToolStripMenuItem"
        Me.TitleBarOffToolStripMenuItem.Size = New System.Drawing.Size(171, 26)
        Me.TitleBarOffToolStripMenuItem.Text = "Title Bar Off"
        '
        'InputToolStripMenuItem
        '
        Me.InputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MousePlayOnToolStripMenuItem, Me.MousePlayOffToolStripMenuItem})
        Me.InputToolStripMenuItem.Name = "InputToolStripMenuItem"
        Me.InputToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.InputToolStripMenuItem.Text = "Input"
        '
        'MousePlayOnToolStripMenuItem
        '
        Me.MousePlayOnToolStripMenuItem.CheckOnClick = True
        Me.MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        Me.MousePlayOnToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        '
        'MousePlayOffToolStripMenuItem
        '
        Me.MousePlayOffToolStripMenuItem.CheckOnClick = True
        Me.MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        Me.MousePlayOffToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        '
        'TimerToolStripMenuItem
        '
        Me.TimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Timer5ToolStripMenuItem, Me.Timer10ToolStripMenuItem, Me.Timer15ToolStripMenuItem, Me.Timer20ToolStripMenuItem, Me.Timer25ToolStripMenuItem, Me.Timer30ToolStripMenuItem, Me.Timer35ToolStripMenuItem, Me.Timer40ToolStripMenuItem, Me.Timer45ToolStripMenuItem, Me.Timer50ToolStripMenuItem, Me.Timer60ToolStripMenuItem, Me.Timer70ToolStripMenuItem, Me.Timer80ToolStripMenuItem, Me.Timer90ToolStripMenuItem, Me.Timer100ToolStripMenuItem})
        Me.TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        Me.TimerToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.TimerToolStripMenuItem.Text = "Timer"
        '
        'Timer5ToolStripMenuItem
        '
        Me.Timer5ToolStripMenuItem.CheckOnClick = True
        Me.Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Me.Timer5ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer5ToolStripMenuItem.Text = "Timer 5"
        '
        'Timer10ToolStripMenuItem
        '
        Me.Timer10ToolStripMenuItem.CheckOnClick = True
        Me.Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Me.Timer10ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer10ToolStripMenuItem.Text = "Timer 10"
        '
        'Timer15ToolStripMenuItem
        '
        Me.Timer15ToolStripMenuItem.CheckOnClick = True
        Me.Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Me.Timer15ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer15ToolStripMenuItem.Text = "Timer 15"
        '
        'Timer20ToolStripMenuItem
        '
        Me.Timer20ToolStripMenuItem.CheckOnClick = True
        Me.Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Me.Timer20ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer20ToolStripMenuItem.Text = "Timer 20"
        '
        'Timer25ToolStripMenuItem
        '
        Me.Timer25ToolStripMenuItem.CheckOnClick = True
        Me.Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Me.Timer25ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer25ToolStripMenuItem.Text = "Timer 25"
        '
        'Timer30ToolStripMenuItem
        '
        Me.Timer30ToolStripMenuItem.CheckOnClick = True
        Me.Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Me.Timer30ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer30ToolStripMenuItem.Text = "Timer 30"
        '
        'Timer35ToolStripMenuItem
        '
        Me.Timer35ToolStripMenuItem.CheckOnClick = True
        Me.Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Me.Timer35ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer35ToolStripMenuItem.Text = "Timer 35"
        '
        'Timer40ToolStripMenuItem
        '
        Me.Timer40ToolStripMenuItem.CheckOnClick = True
        Me.Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Me.Timer40ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer40ToolStripMenuItem.Text = "Timer 40"
        '
        'Timer45ToolStripMenuItem
        '
        Me.Timer45ToolStripMenuItem.CheckOnClick = True
        Me.Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Me.Timer45ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer45ToolStripMenuItem.Text = "Timer 45"
        '
        'Timer50ToolStripMenuItem
        '
        Me.Timer50ToolStripMenuItem.CheckOnClick = True
        Me.Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Me.Timer50ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer50ToolStripMenuItem.Text = "Timer 50"
        '
        'Timer60ToolStripMenuItem
        '
        Me.Timer60ToolStripMenuItem.CheckOnClick = True
        Me.Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Me.Timer60ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer60ToolStripMenuItem.Text = "Timer 60"
        '
        'Timer70ToolStripMenuItem
        '
        Me.Timer70ToolStripMenuItem.CheckOnClick = True
        Me.Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Me.Timer70ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer70ToolStripMenuItem.Text = "Timer 70"
        '
        'Timer80ToolStripMenuItem
        '
        Me.Timer80ToolStripMenuItem.CheckOnClick = True
        Me.Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Me.Timer80ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer80ToolStripMenuItem.Text = "Timer 80"
        '
        'Timer90ToolStripMenuItem
        '
        Me.Timer90ToolStripMenuItem.CheckOnClick = True
        Me.Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Me.Timer90ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer90ToolStripMenuItem.Text = "Timer 90"
        '
        'Timer100ToolStripMenuItem
        '
        Me.Timer100ToolStripMenuItem.CheckOnClick = True
        Me.Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Me.Timer100ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer100ToolStripMenuItem.Text = "Timer 100"
        '
        'PlayerToolStripMenuItem
        '
        Me.PlayerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JikiSuu1ToolStripMenuItem, Me.JikiSuu2ToolStripMenuItem, Me.JikiSuu3ToolStripMenuItem, Me.JikiSuu4ToolStripMenuItem, Me.JikiSuu5ToolStripMenuItem, Me.JikiSuu6ToolStripMenuItem, Me.JikiSuu7ToolStripMenuItem, Me.JikiSuu8ToolStripMenuItem, Me.JikiSuu9ToolStripMenuItem, Me.JikiSuu10ToolStripMenuItem, Me.JikiSuu20ToolStripMenuItem, Me.JikiSuu50ToolStripMenuItem, Me.JikiSuu100ToolStripMenuItem, Me.JikiSuu1000ToolStripMenuItem})
        Me.PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        Me.PlayerToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.PlayerToolStripMenuItem.Text = "Player"
        '
        'JikiSuu1ToolStripMenuItem
        '
        Me.JikiSuu1ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        Me.JikiSuu1ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        '
        'JikiSuu2ToolStripMenuItem
        '
        Me.JikiSuu2ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        Me.JikiSuu2ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        '
        'JikiSuu3ToolStripMenuItem
        '
        Me.JikiSuu3ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        Me.JikiSuu3ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        '
        'JikiSuu4ToolStripMenuItem
        '
        Me.JikiSuu4ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        Me.JikiSuu4ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        '
        'JikiSuu5ToolStripMenuItem
        '
        Me.JikiSuu5ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        Me.JikiSuu5ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        '
        'JikiSuu6ToolStripMenuItem
        '
        Me.JikiSuu6ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu6ToolStripMenuItem.Name = "JikiSuu6ToolStripMenuItem"
        Me.JikiSuu6ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu6ToolStripMenuItem.Text = "Jiki Suu 6"
        '
        'JikiSuu7ToolStripMenuItem
        '
        Me.JikiSuu7ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu7ToolStripMenuItem.Name = "JikiSuu7ToolStripMenuItem"
        Me.JikiSuu7ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu7ToolStripMenuItem.Text = "Jiki Suu 7"
        '
        'JikiSuu8ToolStripMenuItem
        '
        Me.JikiSuu8ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu8ToolStripMenuItem.Name = "JikiSuu8ToolStripMenuItem"
        Me.JikiSuu8ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu8ToolStripMenuItem.Text = "Jiki Suu 8"
        '
        'JikiSuu9ToolStripMenuItem
        '
        Me.JikiSuu9ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu9ToolStripMenuItem.Name = "JikiSuu9ToolStripMenuItem"
        Me.JikiSuu9ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu9ToolStripMenuItem.Text = "Jiki Suu 9"
        '
        'JikiSuu10ToolStripMenuItem
        '
        Me.JikiSuu10ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        Me.JikiSuu10ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        '
        'JikiSuu20ToolStripMenuItem
        '
        Me.JikiSuu20ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu20ToolStripMenuItem.Name = "JikiSuu20ToolStripMenuItem"
        Me.JikiSuu20ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu20ToolStripMenuItem.Text = "Jiki Suu 20"
        '
        'JikiSuu50ToolStripMenuItem
        '
        Me.JikiSuu50ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        Me.JikiSuu50ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        '
        'JikiSuu100ToolStripMenuItem
        '
        Me.JikiSuu100ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        Me.JikiSuu100ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        '
        'JikiSuu1000ToolStripMenuItem
        '
        Me.JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        Me.JikiSuu1000ToolStripMenuItem.Size = New System.Drawing.Size(176, 26)
        Me.JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        '
        'DisplayToolStripMenuItem
        '
        Me.DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScoreToolStripMenuItem, Me.LineGageToolStripMenuItem, Me.JikiSuuGageToolStripMenuItem})
        Me.DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        Me.DisplayToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.DisplayToolStripMenuItem.Text = "Display"
        '
        'ScoreToolStripMenuItem
        '
        Me.ScoreToolStripMenuItem.CheckOnClick = True
        Me.ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        Me.ScoreToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.ScoreToolStripMenuItem.Text = "Score"
        '
        'LineGageToolStripMenuItem
        '
        Me.LineGageToolStripMenuItem.CheckOnClick = True
        Me.LineGageToolStripMenuItem.Name = "LineGageToolStripMenuItem"
        Me.LineGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.LineGageToolStripMenuItem.Text = "Circle Line Gage"
        '
        'JikiSuuGageToolStripMenuItem
        '
        Me.JikiSuuGageToolStripMenuItem.CheckOnClick = True
        Me.JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        Me.JikiSuuGageToolStripMenuItem.Size = New System.Drawing.Size(199, 26)
        Me.JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        '
        'ShotToolStripMenuItem
        '
        Me.ShotToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShotNo1ToolStripMenuItem, Me.ShotNo2ToolStripMenuItem, Me.ShotNo3ToolStripMenuItem, Me.ShotNo4ToolStripMenuItem, Me.ShotNo5ToolStripMenuItem, Me.ShotNo6ToolStripMenuItem, Me.ShotNo7ToolStripMenuItem, Me.ShotNo8ToolStripMenuItem, Me.ShotNo9ToolStripMenuItem, Me.ShotNo10ToolStripMenuItem, Me.ShotNo11ToolStripMenuItem, Me.ShotNo12ToolStripMenuItem})
        Me.ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        Me.ShotToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.ShotToolStripMenuItem.Text = "Shot"
        '
        'ShotNo1ToolStripMenuItem
        '
        Me.ShotNo1ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        Me.ShotNo1ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo1ToolStripMenuItem.Text = "Shot No 1"
        '
        'ShotNo2ToolStripMenuItem
        '
        Me.ShotNo2ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        Me.ShotNo2ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo2ToolStripMenuItem.Text = "Shot No 2"
        '
        'ShotNo3ToolStripMenuItem
        '
        Me.ShotNo3ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        Me.ShotNo3ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo3ToolStripMenuItem.Text = "Shot No 3"
        '
        'ShotNo4ToolStripMenuItem
        '
        Me.ShotNo4ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        Me.ShotNo4ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo4ToolStripMenuItem.Text = "Shot No 4"
        '
        'ShotNo5ToolStripMenuItem
        '
        Me.ShotNo5ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo5ToolStripMenuItem.Name = "ShotNo5ToolStripMenuItem"
        Me.ShotNo5ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo5ToolStripMenuItem.Text = "Shot No 5"
        '
        'ShotNo6ToolStripMenuItem
        '
        Me.ShotNo6ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo6ToolStripMenuItem.Name = "ShotNo6ToolStripMenuItem"
        Me.ShotNo6ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo6ToolStripMenuItem.Text = "Shot No 6"
        '
        'ShotNo7ToolStripMenuItem
        '
        Me.ShotNo7ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo7ToolStripMenuItem.Name = "ShotNo7ToolStripMenuItem"
        Me.ShotNo7ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo7ToolStripMenuItem.Text = "Shot No 7"
        '
        'ShotNo8ToolStripMenuItem
        '
        Me.ShotNo8ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo8ToolStripMenuItem.Name = "ShotNo8ToolStripMenuItem"
        Me.ShotNo8ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo8ToolStripMenuItem.Text = "Shot No 8"
        '
        'ShotNo9ToolStripMenuItem
        '
        Me.ShotNo9ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo9ToolStripMenuItem.Name = "ShotNo9ToolStripMenuItem"
        Me.ShotNo9ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo9ToolStripMenuItem.Text = "Shot No 9"
        '
        'ShotNo10ToolStripMenuItem
        '
        Me.ShotNo10ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo10ToolStripMenuItem.Name = "ShotNo10ToolStripMenuItem"
        Me.ShotNo10ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo10ToolStripMenuItem.Text = "Shot No 10"
        '
        'ShotNo11ToolStripMenuItem
        '
        Me.ShotNo11ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo11ToolStripMenuItem.Name = "ShotNo11ToolStripMenuItem"
        Me.ShotNo11ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo11ToolStripMenuItem.Text = "Shot No 11"
        '
        'ShotNo12ToolStripMenuItem
        '
        Me.ShotNo12ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo12ToolStripMenuItem.Name = "ShotNo12ToolStripMenuItem"
        Me.ShotNo12ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo12ToolStripMenuItem.Text = "Shot No 12"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopToolStripMenuItem, Me.StaffRollFrameToolStripMenuItem, Me.ShotHahenenToolStripMenuItem, Me.MutekiModeToolStripMenuItem, Me.JikiSpeedUpToolStripMenuItem})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.OptionToolStripMenuItem.Text = "Option"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.CheckOnClick = True
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'StaffRollFrameToolStripMenuItem
        '
        Me.StaffRollFrameToolStripMenuItem.CheckOnClick = True
        Me.StaffRollFrameToolStripMenuItem.Name = "StaffRollFrameToolStripMenuItem"
        Me.StaffRollFrameToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.StaffRollFrameToolStripMenuItem.Text = "Staff Roll Frame"
        '
        'ShotHahenenToolStripMenuItem
        '
        Me.ShotHahenenToolStripMenuItem.CheckOnClick = True
        Me.ShotHahenenToolStripMenuItem.Name = "ShotHahenenToolStripMenuItem"
        Me.ShotHahenenToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.ShotHahenenToolStripMenuItem.Text = "Shot Hahenen"
        '
        'MutekiModeToolStripMenuItem
        '
        Me.MutekiModeToolStripMenuItem.CheckOnClick = True
        Me.MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        Me.MutekiModeToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.MutekiModeToolStripMenuItem.Text = "Muteki Play"
        '
        'JikiSpeedUpToolStripMenuItem
        '
        Me.JikiSpeedUpToolStripMenuItem.CheckOnClick = True
        Me.JikiSpeedUpToolStripMenuItem.Name = "JikiSpeedUpToolStripMenuItem"
        Me.JikiSpeedUpToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.JikiSpeedUpToolStripMenuItem.Text = "Jiki Speed Up"
        '
        'BackToolStripMenuItem
        '
        Me.BackToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackScrollNo1ToolStripMenuItem, Me.BackScrollNo2ToolStripMenuItem, Me.BackScrollNo3ToolStripMenuItem})
        Me.BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        Me.BackToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.BackToolStripMenuItem.Text = "Back"
        '
        'BackScrollNo1ToolStripMenuItem
        '
        Me.BackScrollNo1ToolStripMenuItem.CheckOnClick = True
        Me.BackScrollNo1ToolStripMenuItem.Name = "BackScrollNo1ToolStripMenuItem"
        Me.BackScrollNo1ToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.BackScrollNo1ToolStripMenuItem.Text = "Back Scroll No 1"
        '
        'BackScrollNo2ToolStripMenuItem
        '
        Me.BackScrollNo2ToolStripMenuItem.CheckOnClick = True
        Me.BackScrollNo2ToolStripMenuItem.Name = "BackScrollNo2ToolStripMenuItem"
        Me.BackScrollNo2ToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.BackScrollNo2ToolStripMenuItem.Text = "Back Scroll No 2"
        '
        'BackScrollNo3ToolStripMenuItem
        '
        Me.BackScrollNo3ToolStripMenuItem.CheckOnClick = True
        Me.BackScrollNo3ToolStripMenuItem.Name = "BackScrollNo3ToolStripMenuItem"
        Me.BackScrollNo3ToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.BackScrollNo3ToolStripMenuItem.Text = "Back Scroll No 3"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionNoToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(127, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'VersionNoToolStripMenuItem
        '
        Me.VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        Me.VersionNoToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Me.VersionNoToolStripMenuItem.Text = "Version No"
        '
        'PicBack_Line1_1
        '
        Me.PicBack_Line1_1.Location = New System.Drawing.Point(1100, 78)
        Me.PicBack_Line1_1.Name = "PicBack_Line1_1"
        Me.PicBack_Line1_1.Size = New System.Drawing.Size(16, 15)
        Me.PicBack_Line1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack_Line1_1.TabIndex = 153
        Me.PicBack_Line1_1.TabStop = False
        Me.PicBack_Line1_1.Visible = False
        '
        'PicZak1_1_0
        '
        Me.PicZak1_1_0.Location = New System.Drawing.Point(1122, 78)
        Me.PicZak1_1_0.Name = "PicZak1_1_0"
        Me.PicZak1_1_0.Size = New System.Drawing.Size(16, 15)
        Me.PicZak1_1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_0.TabIndex = 154
        Me.PicZak1_1_0.TabStop = False
        Me.PicZak1_1_0.Visible = False
        '
        'PicZak1_1_1
        '
        Me.PicZak1_1_1.Location = New System.Drawing.Point(1144, 78)
        Me.PicZak1_1_1.Name = "PicZak1_1_1"
        Me.PicZak1_1_1.Size = New System.Drawing.Size(17, 15)
        Me.PicZak1_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_1.TabIndex = 155
        Me.PicZak1_1_1.TabStop = False
        Me.PicZak1_1_1.Visible = False
        '
        'PicZak1_1_2
        '
        Me.PicZak1_1_2.Location = New System.Drawing.Point(1167, 78)
        Me.PicZak1_1_2.Name = "PicZak1_1_2"
        Me.PicZak1_1_2.Size = New System.Drawing.Size(18, 15)
        Me.PicZak1_1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_2.TabIndex = 156
        Me.PicZak1_1_2.TabStop = False
        Me.PicZak1_1_2.Visible = False
        '
        'PicZak1_1_3
        '
        Me.PicZak1_1_3.Location = New System.Drawing.Point(1191, 78)
        Me.PicZak1_1_3.Name = "PicZak1_1_3"
        Me.PicZak1_1_3.Size = New System.Drawing.Size(17, 15)
        Me.PicZak1_1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_3.TabIndex = 157
        Me.PicZak1_1_3.TabStop = False
        Me.PicZak1_1_3.Visible = False
        '
        'PicZak1_1_4
        '
        Me.PicZak1_1_4.Location = New System.Drawing.Point(1214, 78)
        Me.PicZak1_1_4.Name = "PicZak1_1_4"
        Me.PicZak1_1_4.Size = New System.Drawing.Size(16, 15)
        Me.PicZak1_1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_4.TabIndex = 158
        Me.PicZak1_1_4.TabStop = False
        Me.PicZak1_1_4.Visible = False
        '
        'PicZak1_1_0_Val00
        '
        Me.PicZak1_1_0_Val00.Location = New System.Drawing.Point(0, 99)
        Me.PicZak1_1_0_Val00.Name = "PicZak1_1_0_Val00"
        Me.PicZak1_1_0_Val00.Size = New System.Drawing.Size(20, 16)
        Me.PicZak1_1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_0_Val00.TabIndex = 159
        Me.PicZak1_1_0_Val00.TabStop = False
        Me.PicZak1_1_0_Val00.Visible = False
        '
        'PicZak1_1_0_Val01
        '
        Me.PicZak1_1_0_Val01.Location = New System.Drawing.Point(26, 99)
        Me.PicZak1_1_0_Val01.Name = "PicZak1_1_0_Val01"
        Me.PicZak1_1_0_Val01.Size = New System.Drawing.Size(18, 16)
        Me.PicZak1_1_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_0_Val01.TabIndex = 160
        Me.PicZak1_1_0_Val01.TabStop = False
        Me.PicZak1_1_0_Val01.Visible = False
        '
        'PicZak1_1_1_Val00
        '
        Me.PicZak1_1_1_Val00.Location = New System.Drawing.Point(50, 99)
        Me.PicZak1_1_1_Val00.Name = "PicZak1_1_1_Val00"
        Me.PicZak1_1_1_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicZak1_1_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_1_Val00.TabIndex = 161
        Me.PicZak1_1_1_Val00.TabStop = False
        Me.PicZak1_1_1_Val00.Visible = False
        '
        'PicZak1_1_0_Val02
        '
        Me.PicZak1_1_0_Val02.Location = New System.Drawing.Point(74, 99)
        Me.PicZak1_1_0_Val02.Name = "PicZak1_1_0_Val02"
        Me.PicZak1_1_0_Val02.Size = New System.Drawing.Size(16, 16)
        Me.PicZak1_1_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_0_Val02.TabIndex = 162
        Me.PicZak1_1_0_Val02.TabStop = False
        Me.PicZak1_1_0_Val02.Visible = False
        '
        'PicZak1_1_1_Val01
        '
        Me.PicZak1_1_1_Val01.Location = New System.Drawing.Point(96, 99)
        Me.PicZak1_1_1_Val01.Name = "PicZak1_1_1_Val01"
        Me.PicZak1_1_1_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicZak1_1_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_1_Val01.TabIndex = 163
        Me.PicZak1_1_1_Val01.TabStop = False
        Me.PicZak1_1_1_Val01.Visible = False
        '
        'PicZak1_1_4_Val00
        '
        Me.PicZak1_1_4_Val00.Location = New System.Drawing.Point(121, 99)
        Me.PicZak1_1_4_Val00.Name = "PicZak1_1_4_Val00"
        Me.PicZak1_1_4_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1_1_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_4_Val00.TabIndex = 164
        Me.PicZak1_1_4_Val00.TabStop = False
        Me.PicZak1_1_4_Val00.Visible = False
        '
        'PicZak1_1_3_Val00
        '
        Me.PicZak1_1_3_Val00.Location = New System.Drawing.Point(144, 99)
        Me.PicZak1_1_3_Val00.Name = "PicZak1_1_3_Val00"
        Me.PicZak1_1_3_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicZak1_1_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_3_Val00.TabIndex = 165
        Me.PicZak1_1_3_Val00.TabStop = False
        Me.PicZak1_1_3_Val00.Visible = False
        '
        'PicZak1_1_3_Val01
        '
        Me.PicZak1_1_3_Val01.Location = New System.Drawing.Point(168, 99)
        Me.PicZak1_1_3_Val01.Name = "PicZak1_1_3_Val01"
        Me.PicZak1_1_3_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1_1_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_3_Val01.TabIndex = 166
        Me.PicZak1_1_3_Val01.TabStop = False
        Me.PicZak1_1_3_Val01.Visible = False
        '
        'PicZak1_1_4_Val01
        '
        Me.PicZak1_1_4_Val01.Location = New System.Drawing.Point(191, 99)
        Me.PicZak1_1_4_Val01.Name = "PicZak1_1_4_Val01"
        Me.PicZak1_1_4_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicZak1_1_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1_1_4_Val01.TabIndex = 167
        Me.PicZak1_1_4_Val01.TabStop = False
        Me.PicZak1_1_4_Val01.Visible = False
        '
        'PicSt2_Sfs0_0
        '
        Me.PicSt2_Sfs0_0.Location = New System.Drawing.Point(214, 99)
        Me.PicSt2_Sfs0_0.Name = "PicSt2_Sfs0_0"
        Me.PicSt2_Sfs0_0.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0.TabIndex = 168
        Me.PicSt2_Sfs0_0.TabStop = False
        Me.PicSt2_Sfs0_0.Visible = False
        '
        'PicSt2_Sfs0_1
        '
        Me.PicSt2_Sfs0_1.Location = New System.Drawing.Point(237, 99)
        Me.PicSt2_Sfs0_1.Name = "PicSt2_Sfs0_1"
        Me.PicSt2_Sfs0_1.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1.TabIndex = 169
        Me.PicSt2_Sfs0_1.TabStop = False
        Me.PicSt2_Sfs0_1.Visible = False
        '
        'PicSt2_Sfs0_2
        '
        Me.PicSt2_Sfs0_2.Location = New System.Drawing.Point(260, 99)
        Me.PicSt2_Sfs0_2.Name = "PicSt2_Sfs0_2"
        Me.PicSt2_Sfs0_2.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2.TabIndex = 170
        Me.PicSt2_Sfs0_2.TabStop = False
        Me.PicSt2_Sfs0_2.Visible = False
        '
        'PicSt2_Sfs0_3
        '
        Me.PicSt2_Sfs0_3.Location = New System.Drawing.Point(283, 99)
        Me.PicSt2_Sfs0_3.Name = "PicSt2_Sfs0_3"
        Me.PicSt2_Sfs0_3.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_3.TabIndex = 171
        Me.PicSt2_Sfs0_3.TabStop = False
        Me.PicSt2_Sfs0_3.Visible = False
        '
        'PicSt2_Sfs0_1_Bkf00
        '
        Me.PicSt2_Sfs0_1_Bkf00.Location = New System.Drawing.Point(307, 99)
        Me.PicSt2_Sfs0_1_Bkf00.Name = "PicSt2_Sfs0_1_Bkf00"
        Me.PicSt2_Sfs0_1_Bkf00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Bkf00.TabIndex = 172
        Me.PicSt2_Sfs0_1_Bkf00.TabStop = False
        Me.PicSt2_Sfs0_1_Bkf00.Visible = False
        '
        'PicSt2_Sfs0_2_Bkf00
        '
        Me.PicSt2_Sfs0_2_Bkf00.Location = New System.Drawing.Point(331, 99)
        Me.PicSt2_Sfs0_2_Bkf00.Name = "PicSt2_Sfs0_2_Bkf00"
        Me.PicSt2_Sfs0_2_Bkf00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Bkf00.TabIndex = 173
        Me.PicSt2_Sfs0_2_Bkf00.TabStop = False
        Me.PicSt2_Sfs0_2_Bkf00.Visible = False
        '
        'PicSt2_Sfs0_0_Val00
        '
        Me.PicSt2_Sfs0_0_Val00.Location = New System.Drawing.Point(354, 99)
        Me.PicSt2_Sfs0_0_Val00.Name = "PicSt2_Sfs0_0_Val00"
        Me.PicSt2_Sfs0_0_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Val00.TabIndex = 174
        Me.PicSt2_Sfs0_0_Val00.TabStop = False
        Me.PicSt2_Sfs0_0_Val00.Visible = False
        '
        'PicSt2_Sfs0_1_Val00
        '
        Me.PicSt2_Sfs0_1_Val00.Location = New System.Drawing.Point(378, 99)
        Me.PicSt2_Sfs0_1_Val00.Name = "PicSt2_Sfs0_1_Val00"
        Me.PicSt2_Sfs0_1_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Val00.TabIndex = 175
        Me.PicSt2_Sfs0_1_Val00.TabStop = False
        Me.PicSt2_Sfs0_1_Val00.Visible = False
        '
        'PicSt2_Sfs0_2_Val00
        '
        Me.PicSt2_Sfs0_2_Val00.Location = New System.Drawing.Point(402, 99)
        Me.PicSt2_Sfs0_2_Val00.Name = "PicSt2_Sfs0_2_Val00"
        Me.PicSt2_Sfs0_2_Val00.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val00.TabIndex = 176
        Me.PicSt2_Sfs0_2_Val00.TabStop = False
        Me.PicSt2_Sfs0_2_Val00.Visible = False
        '
        'PicSt2_Sfs0_0_Val01
        '
        Me.PicSt2_Sfs0_0_Val01.Location = New System.Drawing.Point(425, 99)
        Me.PicSt2_Sfs0_0_Val01.Name = "PicSt2_Sfs0_0_Val01"
        Me.PicSt2_Sfs0_0_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Val01.TabIndex = 177
        Me.PicSt2_Sfs0_0_Val01.TabStop = False
        Me.PicSt2_Sfs0_0_Val01.Visible = False
        '
        'PicSt2_Sfs0_0_Val02
        '
        Me.PicSt2_Sfs0_0_Val02.Location = New System.Drawing.Point(448, 99)
        Me.PicSt2_Sfs0_0_Val02.Name = "PicSt2_Sfs0_0_Val02"
        Me.PicSt2_Sfs0_0_Val02.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Val02.TabIndex = 178
        Me.PicSt2_Sfs0_0_Val02.TabStop = False
        Me.PicSt2_Sfs0_0_Val02.Visible = False
        '
        'PicSt2_Sfs0_1_Val01
        '
        Me.PicSt2_Sfs0_1_Val01.Location = New System.Drawing.Point(471, 99)
        Me.PicSt2_Sfs0_1_Val01.Name = "PicSt2_Sfs0_1_Val01"
        Me.PicSt2_Sfs0_1_Val01.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Val01.TabIndex = 179
        Me.PicSt2_Sfs0_1_Val01.TabStop = False
        Me.PicSt2_Sfs0_1_Val01.Visible = False
        '
        'PicSt2_Sfs0_1_Val02
        '
        Me.PicSt2_Sfs0_1_Val02.Location = New System.Drawing.Point(494, 99)
        Me.PicSt2_Sfs0_1_Val02.Name = "PicSt2_Sfs0_1_Val02"
        Me.PicSt2_Sfs0_1_Val02.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Sfs0_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Val02.TabIndex = 180
        Me.PicSt2_Sfs0_1_Val02.TabStop = False
        Me.PicSt2_Sfs0_1_Val02.Visible = False
        '
        'PicSt2_Sfs0_2_Val01
        '
        Me.PicSt2_Sfs0_2_Val01.Location = New System.Drawing.Point(517, 99)
        Me.PicSt2_Sfs0_2_Val01.Name = "PicSt2_Sfs0_2_Val01"
        Me.PicSt2_Sfs0_2_Val01.Size = New System.Drawing.Size(19, 16)
        Me.PicSt2_Sfs0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val01.TabIndex = 181
        Me.PicSt2_Sfs0_2_Val01.TabStop = False
        Me.PicSt2_Sfs0_2_Val01.Visible = False
        '
        'PicSt2_Sfs0_3_Val00
        '
        Me.PicSt2_Sfs0_3_Val00.Location = New System.Drawing.Point(542, 99)
        Me.PicSt2_Sfs0_3_Val00.Name = "PicSt2_Sfs0_3_Val00"
        Me.PicSt2_Sfs0_3_Val00.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_3_Val00.TabIndex = 182
        Me.PicSt2_Sfs0_3_Val00.TabStop = False
        Me.PicSt2_Sfs0_3_Val00.Visible = False
        '
        'PicSt2_Sfs0_2_Val02
        '
        Me.PicSt2_Sfs0_2_Val02.Location = New System.Drawing.Point(566, 99)
        Me.PicSt2_Sfs0_2_Val02.Name = "PicSt2_Sfs0_2_Val02"
        Me.PicSt2_Sfs0_2_Val02.Size = New System.Drawing.Size(19, 16)
        Me.PicSt2_Sfs0_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val02.TabIndex = 183
        Me.PicSt2_Sfs0_2_Val02.TabStop = False
        Me.PicSt2_Sfs0_2_Val02.Visible = False
        '
        'PicSt2_Sfs0_2_Val03
        '
        Me.PicSt2_Sfs0_2_Val03.Location = New System.Drawing.Point(591, 99)
        Me.PicSt2_Sfs0_2_Val03.Name = "PicSt2_Sfs0_2_Val03"
        Me.PicSt2_Sfs0_2_Val03.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Sfs0_2_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val03.TabIndex = 184
        Me.PicSt2_Sfs0_2_Val03.TabStop = False
        Me.PicSt2_Sfs0_2_Val03.Visible = False
        '
        'PicSt2_Zak12_Robo0_0
        '
        Me.PicSt2_Zak12_Robo0_0.Location = New System.Drawing.Point(615, 99)
        Me.PicSt2_Zak12_Robo0_0.Name = "PicSt2_Zak12_Robo0_0"
        Me.PicSt2_Zak12_Robo0_0.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Zak12_Robo0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_0.TabIndex = 186
        Me.PicSt2_Zak12_Robo0_0.TabStop = False
        Me.PicSt2_Zak12_Robo0_0.Visible = False
        '
        'PicSt2_Zak12_Robo0_1
        '
        Me.PicSt2_Zak12_Robo0_1.Location = New System.Drawing.Point(638, 99)
        Me.PicSt2_Zak12_Robo0_1.Name = "PicSt2_Zak12_Robo0_1"
        Me.PicSt2_Zak12_Robo0_1.Size = New System.Drawing.Size(16, 16)
        Me.PicSt2_Zak12_Robo0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_1.TabIndex = 187
        Me.PicSt2_Zak12_Robo0_1.TabStop = False
        Me.PicSt2_Zak12_Robo0_1.Visible = False
        '
        'PicSt2_Zak12_Robo0_2
        '
        Me.PicSt2_Zak12_Robo0_2.Location = New System.Drawing.Point(660, 99)
        Me.PicSt2_Zak12_Robo0_2.Name = "PicSt2_Zak12_Robo0_2"
        Me.PicSt2_Zak12_Robo0_2.Size = New System.Drawing.Size(16, 16)
        Me.PicSt2_Zak12_Robo0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_2.TabIndex = 188
        Me.PicSt2_Zak12_Robo0_2.TabStop = False
        Me.PicSt2_Zak12_Robo0_2.Visible = False
        '
        'PicSt2_Zak12_Robo0_3
        '
        Me.PicSt2_Zak12_Robo0_3.Location = New System.Drawing.Point(682, 99)
        Me.PicSt2_Zak12_Robo0_3.Name = "PicSt2_Zak12_Robo0_3"
        Me.PicSt2_Zak12_Robo0_3.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Zak12_Robo0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_3.TabIndex = 189
        Me.PicSt2_Zak12_Robo0_3.TabStop = False
        Me.PicSt2_Zak12_Robo0_3.Visible = False
        '
        'PicSt2_Zak12_Robo0_4
        '
        Me.PicSt2_Zak12_Robo0_4.Location = New System.Drawing.Point(705, 99)
        Me.PicSt2_Zak12_Robo0_4.Name = "PicSt2_Zak12_Robo0_4"
        Me.PicSt2_Zak12_Robo0_4.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Zak12_Robo0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_4.TabIndex = 190
        Me.PicSt2_Zak12_Robo0_4.TabStop = False
        Me.PicSt2_Zak12_Robo0_4.Visible = False
        '
        'PicSt2_Zak12_Robo0_5
        '
        Me.PicSt2_Zak12_Robo0_5.Location = New System.Drawing.Point(729, 99)
        Me.PicSt2_Zak12_Robo0_5.Name = "PicSt2_Zak12_Robo0_5"
        Me.PicSt2_Zak12_Robo0_5.Size = New System.Drawing.Size(17, 16)
        Me.PicSt2_Zak12_Robo0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_5.TabIndex = 191
        Me.PicSt2_Zak12_Robo0_5.TabStop = False
        Me.PicSt2_Zak12_Robo0_5.Visible = False
        '
        'PicSt2_Zak12_Robo0_6
        '
        Me.PicSt2_Zak12_Robo0_6.Location = New System.Drawing.Point(752, 99)
        Me.PicSt2_Zak12_Robo0_6.Name = "PicSt2_Zak12_Robo0_6"
        Me.PicSt2_Zak12_Robo0_6.Size = New System.Drawing.Size(18, 16)
        Me.PicSt2_Zak12_Robo0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Zak12_Robo0_6.TabIndex = 192
        Me.PicSt2_Zak12_Robo0_6.TabStop = False
        Me.PicSt2_Zak12_Robo0_6.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1262, 673)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_6)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_5)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_4)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_3)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_2)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_1)
        Me.Controls.Add(Me.PicSt2_Zak12_Robo0_0)
        Me.Controls.Add(Me.PicSt2_Sfs0_2_Val03)
        Me.Controls.Add(Me.PicSt2_Sfs0_2_Val02)
        Me.Controls.Add(Me.PicSt2_Sfs0_3_Val00)
        Me.Controls.Add(Me.PicSt2_Sfs0_2_Val01)
        Me.Controls.Add(Me.PicSt2_Sfs0_1_Val02)
        Me.Controls.Add(Me.PicSt2_Sfs0_1_Val01)
        Me.Controls.Add(Me.PicSt2_Sfs0_0_Val02)
        Me.Controls.Add(Me.PicSt2_Sfs0_0_Val01)
        Me.Controls.Add(Me.PicSt2_Sfs0_2_Val00)
        Me.Controls.Add(Me.PicSt2_Sfs0_1_Val00)
        Me.Controls.Add(Me.PicSt2_Sfs0_0_Val00)
        Me.Controls.Add(Me.PicSt2_Sfs0_2_Bkf00)
        Me.Controls.Add(Me.PicSt2_Sfs0_1_Bkf00)
        Me.Controls.Add(Me.PicSt2_Sfs0_3)
        Me.Controls.Add(Me.PicSt2_Sfs0_2)
        Me.Controls.Add(Me.PicSt2_Sfs0_1)
        Me.Controls.Add(Me.PicSt2_Sfs0_0)
        Me.Controls.Add(Me.PicZak1_1_4_Val01)
        Me.Controls.Add(Me.PicZak1_1_3_Val01)
        Me.Controls.Add(Me.PicZak1_1_3_Val00)
        Me.Controls.Add(Me.PicZak1_1_4_Val00)
        Me.Controls.Add(Me.PicZak1_1_1_Val01)
        Me.Controls.Add(Me.PicZak1_1_0_Val02)
        Me.Controls.Add(Me.PicZak1_1_1_Val00)
        Me.Controls.Add(Me.PicZak1_1_0_Val01)
        Me.Controls.Add(Me.PicZak1_1_0_Val00)
        Me.Controls.Add(Me.PicZak1_1_4)
        Me.Controls.Add(Me.PicZak1_1_3)
        Me.Controls.Add(Me.PicZak1_1_2)
        Me.Controls.Add(Me.PicZak1_1_1)
        Me.Controls.Add(Me.PicZak1_1_0)
        Me.Controls.Add(Me.PicBack_Line1_1)
        Me.Controls.Add(Me.PicTx1_GoodLuck00)
        Me.Controls.Add(Me.PicTx1_CGCA00)
        Me.Controls.Add(Me.PicTx1_CGOA00)
        Me.Controls.Add(Me.PicTx1_EndCd00)
        Me.Controls.Add(Me.PicKz_Stf_1_0)
        Me.Controls.Add(Me.PicCdCg15)
        Me.Controls.Add(Me.PicCdCg14)
        Me.Controls.Add(Me.PicCdCg13)
        Me.Controls.Add(Me.PicCdCg12)
        Me.Controls.Add(Me.PicCdCg11)
        Me.Controls.Add(Me.PicCdCg10)
        Me.Controls.Add(Me.PicTx1_ThankYou00)
        Me.Controls.Add(Me.PicTx1_CdCg00)
        Me.Controls.Add(Me.PicTx1_GameClear00)
        Me.Controls.Add(Me.PicTx1_GameWarning00)
        Me.Controls.Add(Me.PicTx1_GameStart00)
        Me.Controls.Add(Me.PicCdCg09)
        Me.Controls.Add(Me.PicCdCg08)
        Me.Controls.Add(Me.PicCdCg07)
        Me.Controls.Add(Me.PicCdCg06)
        Me.Controls.Add(Me.PicCdCg05)
        Me.Controls.Add(Me.PicCdCg04)
        Me.Controls.Add(Me.PicCdCg03)
        Me.Controls.Add(Me.PicCdCg02)
        Me.Controls.Add(Me.PicCdCg01)
        Me.Controls.Add(Me.PicCdCg00)
        Me.Controls.Add(Me.PicLayerCg14_1)
        Me.Controls.Add(Me.PicScoreBana0_1)
        Me.Controls.Add(Me.PicScoreBana0_0)
        Me.Controls.Add(Me.PicTx1_GameOver00)
        Me.Controls.Add(Me.PicItem1_1)
        Me.Controls.Add(Me.PicJikiSuu123)
        Me.Controls.Add(Me.PicJiki1_1_Bld1_1_1)
        Me.Controls.Add(Me.PicZak4_Robo0_1_Val01)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val05)
        Me.Controls.Add(Me.PicZak4_Robo0_6_Val01)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val04)
        Me.Controls.Add(Me.PicZak4_Robo0_6_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val07)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val05)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val04)
        Me.Controls.Add(Me.PicZak4_Robo0_5_Bkf01)
        Me.Controls.Add(Me.PicZak4_Robo0_5_Bkf00)
        Me.Controls.Add(Me.PicZak4_Robo0_6)
        Me.Controls.Add(Me.PicZak4_Robo0_5)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val03)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val03)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val02)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val02)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val01)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val01)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val06)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val05)
        Me.Controls.Add(Me.PicZak4_Robo0_3_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val04)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val03)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Bd00)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Bkf01)
        Me.Controls.Add(Me.PicZak4_Robo0_4_Bkf00)
        Me.Controls.Add(Me.PicZak4_Robo0_4)
        Me.Controls.Add(Me.PicZak4_Robo0_3)
        Me.Controls.Add(Me.PicZak4_Robo0_1_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val02)
        Me.Controls.Add(Me.PicZak4_Robo0_2_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val01)
        Me.Controls.Add(Me.PicZak4_Robo0_0_Val00)
        Me.Controls.Add(Me.PicZak4_Robo0_1_Bkf00)
        Me.Controls.Add(Me.PicZak4_Robo0_2)
        Me.Controls.Add(Me.PicZak4_Robo0_1)
        Me.Controls.Add(Me.PicZak4_Robo0_0)
        Me.Controls.Add(Me.PicBoss1_2_1_Val02)
        Me.Controls.Add(Me.PicBoss1_2_3_Val00)
        Me.Controls.Add(Me.PicBoss1_2_2_Val00)
        Me.Controls.Add(Me.PicBoss1_2_0_Val02)
        Me.Controls.Add(Me.PicBoss1_2_0_Val01)
        Me.Controls.Add(Me.PicBoss1_2_0_Val00)
        Me.Controls.Add(Me.PicBoss1_2_1_Val01)
        Me.Controls.Add(Me.PicBoss1_2_1_Val00)
        Me.Controls.Add(Me.PicBoss1_2_4_Val01)
        Me.Controls.Add(Me.PicBoss1_2_4_Val00)
        Me.Controls.Add(Me.PicBoss1_2_0_Bkf00)
        Me.Controls.Add(Me.PicBoss1_2_5)
        Me.Controls.Add(Me.PicBoss1_2_4)
        Me.Controls.Add(Me.PicBoss1_2_3)
        Me.Controls.Add(Me.PicBoss1_2_2)
        Me.Controls.Add(Me.PicBoss1_2_1)
        Me.Controls.Add(Me.PicBoss1_2_0)
        Me.Controls.Add(Me.PicBoss1_La01)
        Me.Controls.Add(Me.PicBoss1_La00)
        Me.Controls.Add(Me.PicBoss1_Val08)
        Me.Controls.Add(Me.PicBoss1_Val07)
        Me.Controls.Add(Me.PicBoss1_Val06)
        Me.Controls.Add(Me.PicBoss1_Val05)
        Me.Controls.Add(Me.PicBoss1_Val04)
        Me.Controls.Add(Me.PicBoss1_Val03)
        Me.Controls.Add(Me.PicBoss1_Val02)
        Me.Controls.Add(Me.PicBoss1_Val01)
        Me.Controls.Add(Me.PicBoss1_Val00)
        Me.Controls.Add(Me.PicBoss1_Bkf01)
        Me.Controls.Add(Me.PicBoss1_Bkf00)
        Me.Controls.Add(Me.PicBoss1)
        Me.Controls.Add(Me.PicZak12_Val05)
        Me.Controls.Add(Me.PicZak12_Val04)
        Me.Controls.Add(Me.PicZak7_Val03)
        Me.Controls.Add(Me.PicZak12_Val03)
        Me.Controls.Add(Me.PicZak12_Val02)
        Me.Controls.Add(Me.PicZak7_Val02)
        Me.Controls.Add(Me.PicZak12_Val01)
        Me.Controls.Add(Me.PicZak7_Val01)
        Me.Controls.Add(Me.PicZak12_Val00)
        Me.Controls.Add(Me.PicZak7_Val00)
        Me.Controls.Add(Me.PicZak12_Bkf00)
        Me.Controls.Add(Me.PicZak7_Bkf00)
        Me.Controls.Add(Me.PicZak12)
        Me.Controls.Add(Me.PicZak7)
        Me.Controls.Add(Me.PicZak4_Val00)
        Me.Controls.Add(Me.PicZak2_Val01)
        Me.Controls.Add(Me.PicZak2_Val00)
        Me.Controls.Add(Me.PicZak4_Bkf01)
        Me.Controls.Add(Me.PicZak4_Bkf00)
        Me.Controls.Add(Me.PicZak4)
        Me.Controls.Add(Me.PicZak1_Val04)
        Me.Controls.Add(Me.PicZak1_Val03)
        Me.Controls.Add(Me.PicZak1_Val02)
        Me.Controls.Add(Me.PicZak1_Val01)
        Me.Controls.Add(Me.PicZak1_Val00)
        Me.Controls.Add(Me.PicZak1_Bkf00)
        Me.Controls.Add(Me.PicZbak5b_y)
        Me.Controls.Add(Me.PicZbak5bb)
        Me.Controls.Add(Me.PicZbak5b)
        Me.Controls.Add(Me.PicZak3)
        Me.Controls.Add(Me.PicZak2)
        Me.Controls.Add(Me.PicZak1)
        Me.Controls.Add(Me.PicHahenen_0_7)
        Me.Controls.Add(Me.PicMyshot1ygy)
        Me.Controls.Add(Me.PicMyShot2_4)
        Me.Controls.Add(Me.PicMyShot2_3)
        Me.Controls.Add(Me.PicMyShot2_2)
        Me.Controls.Add(Me.PicMyShot2_1)
        Me.Controls.Add(Me.PicMyShot2_0)
        Me.Controls.Add(Me.PicMyShot1_4)
        Me.Controls.Add(Me.PicMyShot1_3)
        Me.Controls.Add(Me.PicMyShot1_2)
        Me.Controls.Add(Me.PicMyShot1_1)
        Me.Controls.Add(Me.PicMyShot1_0)
        Me.Controls.Add(Me.PicMYLZ3)
        Me.Controls.Add(Me.PicMYLZ2)
        Me.Controls.Add(Me.PicMYLZ1)
        Me.Controls.Add(Me.PicJiki01)
        Me.Controls.Add(Me.PicBack_Bou0_1)
        Me.Controls.Add(Me.PicBack_Bou0_2)
        Me.Controls.Add(Me.PicTitleCg01)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COMBAT FORCE XEX SF MECHANIC SHOOTING GAME VB2026 FENNEFEN GAME WORLD -2Stag" &
    "e Trial Edition-"
        CType(Me.PicTitleCg01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBack_Bou0_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBack_Bou0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicJiki01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMYLZ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMYLZ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMYLZ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyShot2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMyshot1ygy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHahenen_0_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZbak5b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZbak5bb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZbak5b_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Bkf01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak2_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak2_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak7_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak12_Val05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Bkf01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_Val08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_La00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_La01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_0_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_4_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_4_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_0_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_0_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_0_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_2_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_3_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoss1_2_1_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_1_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_2_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Bkf01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Bd00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_5_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_5_Bkf01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_3_Val05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_0_Val07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_6_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_6_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_4_Val05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak4_Robo0_1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicJiki1_1_Bld1_1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicJikiSuu123, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicItem1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_GameOver00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicScoreBana0_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicScoreBana0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLayerCg14_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_GameStart00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_GameWarning00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_GameClear00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_CdCg00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_ThankYou00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCdCg15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicKz_Stf_1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_EndCd00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_CGOA00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_CGCA00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTx1_GoodLuck00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PicBack_Line1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_0_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_0_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_0_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_4_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_3_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_3_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicZak1_1_4_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_1_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2_Bkf00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_0_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_1_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_0_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_0_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_1_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_1_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2_Val01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_3_Val00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2_Val02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Sfs0_2_Val03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSt2_Zak12_Robo0_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents Timer1 As Timer
    Friend WithEvents PicTitleCg01 As PictureBox
    Friend WithEvents PicBack_Bou0_2 As PictureBox
    Friend WithEvents PicBack_Bou0_1 As PictureBox
    Friend WithEvents PicJiki01 As PictureBox
    Friend WithEvents PicMYLZ1 As PictureBox
    Friend WithEvents PicMYLZ2 As PictureBox
    Friend WithEvents PicMYLZ3 As PictureBox
    Friend WithEvents PicMyShot1_0 As PictureBox
    Friend WithEvents PicMyShot1_1 As PictureBox
    Friend WithEvents PicMyShot1_2 As PictureBox
    Friend WithEvents PicMyShot1_3 As PictureBox
    Friend WithEvents PicMyShot1_4 As PictureBox
    Friend WithEvents PicMyShot2_0 As PictureBox
    Friend WithEvents PicMyShot2_1 As PictureBox
    Friend WithEvents PicMyShot2_2 As PictureBox
    Friend WithEvents PicMyShot2_3 As PictureBox
    Friend WithEvents PicMyShot2_4 As PictureBox
    Friend WithEvents PicMyshot1ygy As PictureBox
    Friend WithEvents PicHahenen_0_7 As PictureBox
    Friend WithEvents PicZbak5b As PictureBox
    Friend WithEvents PicZbak5bb As PictureBox
    Friend WithEvents PicZbak5b_y As PictureBox
    Friend WithEvents PicZak1_Val00 As PictureBox
    Friend WithEvents PicZak1_Val01 As PictureBox
    Friend WithEvents PicZak1_Val02 As PictureBox
    Friend WithEvents PicZak1_Val03 As PictureBox
    Friend WithEvents PicZak1_Val04 As PictureBox
    Friend WithEvents PicZak2_Val00 As PictureBox
    Friend WithEvents PicZak2_Val01 As PictureBox
    Friend WithEvents PicZak4_Val00 As PictureBox
    Friend WithEvents PicZak7_Val00 As PictureBox
    Friend WithEvents PicZak12_Val00 As PictureBox
    Friend WithEvents PicZak7_Val01 As PictureBox
    Friend WithEvents PicZak12_Val01 As PictureBox
    Friend WithEvents PicZak7_Val02 As PictureBox
    Friend WithEvents PicZak12_Val02 As PictureBox
    Friend WithEvents PicZak12_Val03 As PictureBox
    Friend WithEvents PicZak7_Val03 As PictureBox
    Friend WithEvents PicZak12_Val04 As PictureBox
    Friend WithEvents PicZak12_Val05 As PictureBox
    Friend WithEvents PicBoss1_Val00 As PictureBox
    Friend WithEvents PicBoss1_Val01 As PictureBox
    Friend WithEvents PicBoss1_Val02 As PictureBox
    Friend WithEvents PicBoss1_Val03 As PictureBox
    Friend WithEvents PicBoss1_Val04 As PictureBox
    Friend WithEvents PicBoss1_Val05 As PictureBox
    Friend WithEvents PicBoss1_Val06 As PictureBox
    Friend WithEvents PicBoss1_Val07 As PictureBox
    Friend WithEvents PicBoss1_Val08 As PictureBox
    Friend WithEvents PicBoss1_La00 As PictureBox
    Friend WithEvents PicBoss1_La01 As PictureBox
    Friend WithEvents PicBoss1_2_4_Val00 As PictureBox
    Friend WithEvents PicBoss1_2_4_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_1_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_0_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_0_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_2_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_3_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_1_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_2_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_1_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val06 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_5 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_6 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_5_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_5_Bkf01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_3_Val05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_0_Val07 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_6_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_6_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_4_Val05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak4_Robo0_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJiki1_1_Bld1_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJikiSuu123 As System.Windows.Forms.PictureBox
    Friend WithEvents PicItem1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_GameOver00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicScoreBana0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicScoreBana0_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicLayerCg14_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg06 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg07 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg08 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg09 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_GameStart00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_GameWarning00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_GameClear00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_CdCg00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_ThankYou00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg10 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg11 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg12 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg13 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg14 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg15 As System.Windows.Forms.PictureBox
    Friend WithEvents PicKz_Stf_1_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_EndCd00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_CGOA00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_CGCA00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTx1_GoodLuck00 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stage1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StageEiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StageAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleBarOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleBarOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MousePlayOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MousePlayOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer15ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer60ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer70ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer80ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer90ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu50ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu1000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineGageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuuGageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffRollFrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotHahenenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSpeedUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackScrollNo1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackScrollNo2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackScrollNo3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicBack_Line1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Stage2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicZak1_1_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_0_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicZak1_1_1_Val00 As System.Windows.Forms.PictureBox
End Class
