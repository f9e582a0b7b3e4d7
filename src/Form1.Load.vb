' Loads every picture box on the form from a PNG under the images folder when the form opens, then
' attaches the context menu and turns on Timer1 as the last step. InitData1_1 runs a fixed
' sequence of parameterless Init routines that prepare the data for the background, characters,
' enemies and items. InitBack1_0_0_O_B00 clears nine slots of six background arrays.
' KaiheiBack1_0_0_O_B01 advances one of those slots per call, choosing its behaviour from
' m_Back_Scroll_No. In mode 1 this drives a value that climbs from 0 to 186, holds there, and
' falls back to 0 in a repeating cycle.
Imports System.Drawing.Imaging
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームが読み込まれる時
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Image.FromFile resolves "images/..." against the current working directory, so that
        ' directory is first set to the executable's folder. A missing or unreadable file throws
        ' and ends this handler. Every picture after it stays empty and the timer is never
        ' enabled. Each file stays locked for as long as its Image is alive.
        System.Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The paths use a forward slash, which Windows file APIs accept as a separator. They are
        ' relative, so they depend on the directory set just above. The title image is loaded
        ' first, so it is the first file whose absence stops loading.
        PicTitleCg01.Image = Image.FromFile("images/Title00_0.png") 'タイトル画像

        ' Each line pairs one picture box with one file. The file name usually repeats the box
        ' name without its Pic prefix, which is the quickest way to find which image a box shows.
        PicBack_Bou0_1.Image = Image.FromFile("images/Back_Bou0_1.png")
        PicBack_Bou0_2.Image = Image.FromFile("images/Back_Bou0_2.png")
        PicBack_Line1_1.Image = Image.FromFile("images/Back_Line1_1.png")
        PicJiki01.Image = Image.FromFile("images/Jiki1.png")
        PicMYLZ1.Image = Image.FromFile("images/MYLZ1.png")
        PicMYLZ2.Image = Image.FromFile("images/MYLZ2.png")
        PicMYLZ3.Image = Image.FromFile("images/MYLZ3.png")

        ' Two runs of five frames each, suffixed 0 to 4. Adding a frame takes both a new file
        ' under images and a picture box field with the matching name, because each line assigns
        ' to a named control.
        PicMyShot1_0.Image = Image.FromFile("images/MyShot1_0.png")
        PicMyShot1_1.Image = Image.FromFile("images/MyShot1_1.png")
        PicMyShot1_2.Image = Image.FromFile("images/MyShot1_2.png")
        PicMyShot1_3.Image = Image.FromFile("images/MyShot1_3.png")
        PicMyShot1_4.Image = Image.FromFile("images/MyShot1_4.png")
        PicMyShot2_0.Image = Image.FromFile("images/MyShot2_0.png")
        PicMyShot2_1.Image = Image.FromFile("images/MyShot2_1.png")
        PicMyShot2_2.Image = Image.FromFile("images/MyShot2_2.png")
        PicMyShot2_3.Image = Image.FromFile("images/MyShot2_3.png")
        PicMyShot2_4.Image = Image.FromFile("images/MyShot2_4.png")

        ' This box breaks the naming pattern: PicJiki1_1_Bld1_1_1 loads J01_Bc00.png. Searching
        ' for the control name will not find its file, and the same holds for a few other boxes
        ' below.
        PicJiki1_1_Bld1_1_1.Image = Image.FromFile("images/J01_Bc00.png")
        PicMyshot1ygy.Image = Image.FromFile("images/Myshot1ygy.png")
        PicHahenen_0_7.Image = Image.FromFile("images/Hahenen_0_7.png")
        PicZbak5b.Image = Image.FromFile("images/Zbak5b.png")
        PicZbak5b_y.Image = Image.FromFile("images/Zbak5b_y.png")
        PicZbak5bb.Image = Image.FromFile("images/Zbak5bb.png")

        ' Each family here is a base image followed by its _Bkf and _Val variants. Within a family
        ' the variants are numbered from 00 upward with no gaps.
        PicZak1.Image = Image.FromFile("images/Zak1.png")
        PicZak1_Bkf00.Image = Image.FromFile("images/Zak1_Bkf00.png")
        PicZak1_Val00.Image = Image.FromFile("images/Zak1_Val00.png")
        PicZak1_Val01.Image = Image.FromFile("images/Zak1_Val01.png")
        PicZak1_Val02.Image = Image.FromFile("images/Zak1_Val02.png")
        PicZak1_Val03.Image = Image.FromFile("images/Zak1_Val03.png")
        PicZak1_Val04.Image = Image.FromFile("images/Zak1_Val04.png")
        PicZak2.Image = Image.FromFile("images/Zak2.png")
        PicZak2_Val00.Image = Image.FromFile("images/Zak2_Val00.png")
        PicZak2_Val01.Image = Image.FromFile("images/Zak2_Val01.png")
        PicZak3.Image = Image.FromFile("images/Zak3.png")
        PicZak4.Image = Image.FromFile("images/Zak4.png")
        PicZak4_Bkf00.Image = Image.FromFile("images/Zak4_Bkf00.png")
        PicZak4_Bkf01.Image = Image.FromFile("images/Zak4_Bkf01.png")
        PicZak4_Val00.Image = Image.FromFile("images/Zak4_Val00.png")
        PicZak7.Image = Image.FromFile("images/Zak7.png")
        PicZak7_Bkf00.Image = Image.FromFile("images/Zak7_Bkf00.png")
        PicZak7_Val00.Image = Image.FromFile("images/Zak7_Val00.png")
        PicZak7_Val01.Image = Image.FromFile("images/Zak7_Val01.png")
        PicZak7_Val02.Image = Image.FromFile("images/Zak7_Val02.png")
        PicZak7_Val03.Image = Image.FromFile("images/Zak7_Val03.png")

        PicZak12.Image = Image.FromFile("images/Zak12.png")
        PicZak12_Bkf00.Image = Image.FromFile("images/Zak12_Bkf00.png")
        PicZak12_Val00.Image = Image.FromFile("images/Zak12_Val00.png")
        PicZak12_Val01.Image = Image.FromFile("images/Zak12_Val01.png")
        PicZak12_Val02.Image = Image.FromFile("images/Zak12_Val02.png")
        PicZak12_Val03.Image = Image.FromFile("images/Zak12_Val03.png")
        PicZak12_Val04.Image = Image.FromFile("images/Zak12_Val04.png")
        PicZak12_Val05.Image = Image.FromFile("images/Zak12_Val05.png")

        PicBoss1.Image = Image.FromFile("images/Boss1.png")
        PicBoss1_Bkf00.Image = Image.FromFile("images/Boss1_Bkf00.png")
        PicBoss1_Bkf01.Image = Image.FromFile("images/Boss1_Bkf01.png")
        PicBoss1_Val00.Image = Image.FromFile("images/Boss1_Val00.png")
        PicBoss1_Val01.Image = Image.FromFile("images/Boss1_Val01.png")
        PicBoss1_Val02.Image = Image.FromFile("images/Boss1_Val02.png")
        PicBoss1_Val03.Image = Image.FromFile("images/Boss1_Val03.png")
        PicBoss1_Val04.Image = Image.FromFile("images/Boss1_Val04.png")
        PicBoss1_Val05.Image = Image.FromFile("images/Boss1_Val05.png")
        PicBoss1_Val06.Image = Image.FromFile("images/Boss1_Val06.png")
        PicBoss1_Val07.Image = Image.FromFile("images/Boss1_Val07.png")
        PicBoss1_Val08.Image = Image.FromFile("images/Boss1_Val08.png")

        ' These two boxes load HLB1.png and HLBT1.png, whose names share nothing with the La00 and
        ' La01 suffixes of the controls.
        PicBoss1_La00.Image = Image.FromFile("images/HLB1.png")
        PicBoss1_La01.Image = Image.FromFile("images/HLBT1.png")

        PicBoss1_2_0.Image = Image.FromFile("images/Boss1_2_0.png")
        PicBoss1_2_1.Image = Image.FromFile("images/Boss1_2_1.png")
        PicBoss1_2_2.Image = Image.FromFile("images/Boss1_2_2.png")
        PicBoss1_2_3.Image = Image.FromFile("images/Boss1_2_3.png")
        PicBoss1_2_4.Image = Image.FromFile("images/Boss1_2_4.png")
        PicBoss1_2_5.Image = Image.FromFile("images/Boss1_2_5.png")
        PicBoss1_2_0_Bkf00.Image = Image.FromFile("images/Boss1_2_0_Bkf00.png")
        PicBoss1_2_0_Val00.Image = Image.FromFile("images/Boss1_2_0_Val00.png")
        PicBoss1_2_0_Val01.Image = Image.FromFile("images/Boss1_2_0_Val01.png")
        PicBoss1_2_0_Val02.Image = Image.FromFile("images/Boss1_2_0_Val02.png")
        PicBoss1_2_1_Val00.Image = Image.FromFile("images/Boss1_2_1_Val00.png")
        PicBoss1_2_1_Val01.Image = Image.FromFile("images/Boss1_2_1_Val01.png")
        PicBoss1_2_1_Val02.Image = Image.FromFile("images/Boss1_2_1_Val02.png")
        PicBoss1_2_2_Val00.Image = Image.FromFile("images/Boss1_2_2_Val00.png")
        PicBoss1_2_3_Val00.Image = Image.FromFile("images/Boss1_2_3_Val00.png")
        PicBoss1_2_4_Val00.Image = Image.FromFile("images/Boss1_2_4_Val00.png")
        PicBoss1_2_4_Val01.Image = Image.FromFile("images/Boss1_2_4_Val01.png")

        ' Lines in this group are not sorted by suffix; for example, _0_Val07 and _1_Val01 come
        ' near the end. Look up a file by its name rather than by its position.
        PicZak4_Robo0_0.Image = Image.FromFile("images/Zak4_Robo0_0.png")
        PicZak4_Robo0_1.Image = Image.FromFile("images/Zak4_Robo0_1.png")
        PicZak4_Robo0_2.Image = Image.FromFile("images/Zak4_Robo0_2.png")
        PicZak4_Robo0_1_Bkf00.Image = Image.FromFile("images/Zak4_Robo0_1_Bkf00.png")
        PicZak4_Robo0_0_Val00.Image = Image.FromFile("images/Zak4_Robo0_0_Val00.png")
        PicZak4_Robo0_0_Val01.Image = Image.FromFile("images/Zak4_Robo0_0_Val01.png")
        PicZak4_Robo0_0_Val02.Image = Image.FromFile("images/Zak4_Robo0_0_Val02.png")
        PicZak4_Robo0_1_Val00.Image = Image.FromFile("images/Zak4_Robo0_1_Val00.png")
        PicZak4_Robo0_2_Val00.Image = Image.FromFile("images/Zak4_Robo0_2_Val00.png")
        PicZak4_Robo0_3.Image = Image.FromFile("images/Zak4_Robo0_3.png")
        PicZak4_Robo0_4.Image = Image.FromFile("images/Zak4_Robo0_4.png")
        PicZak4_Robo0_4_Bkf00.Image = Image.FromFile("images/Zak4_Robo0_4_Bkf00.png")
        PicZak4_Robo0_4_Bkf01.Image = Image.FromFile("images/Zak4_Robo0_4_Bkf01.png")
        PicZak4_Robo0_0_Bd00.Image = Image.FromFile("images/Zak4_Robo0_0_Bd00.png")
        PicZak4_Robo0_0_Val03.Image = Image.FromFile("images/Zak4_Robo0_0_Val03.png")
        PicZak4_Robo0_0_Val04.Image = Image.FromFile("images/Zak4_Robo0_0_Val04.png")
        PicZak4_Robo0_0_Val05.Image = Image.FromFile("images/Zak4_Robo0_0_Val05.png")
        PicZak4_Robo0_0_Val06.Image = Image.FromFile("images/Zak4_Robo0_0_Val06.png")
        PicZak4_Robo0_3_Val00.Image = Image.FromFile("images/Zak4_Robo0_3_Val00.png")
        PicZak4_Robo0_3_Val01.Image = Image.FromFile("images/Zak4_Robo0_3_Val01.png")
        PicZak4_Robo0_3_Val02.Image = Image.FromFile("images/Zak4_Robo0_3_Val02.png")
        PicZak4_Robo0_3_Val03.Image = Image.FromFile("images/Zak4_Robo0_3_Val03.png")
        PicZak4_Robo0_4_Val00.Image = Image.FromFile("images/Zak4_Robo0_4_Val00.png")
        PicZak4_Robo0_4_Val01.Image = Image.FromFile("images/Zak4_Robo0_4_Val01.png")
        PicZak4_Robo0_4_Val02.Image = Image.FromFile("images/Zak4_Robo0_4_Val02.png")
        PicZak4_Robo0_4_Val03.Image = Image.FromFile("images/Zak4_Robo0_4_Val03.png")
        PicZak4_Robo0_5.Image = Image.FromFile("images/Zak4_Robo0_5.png")
        PicZak4_Robo0_6.Image = Image.FromFile("images/Zak4_Robo0_6.png")
        PicZak4_Robo0_5_Bkf00.Image = Image.FromFile("images/Zak4_Robo0_5_Bkf00.png")
        PicZak4_Robo0_5_Bkf01.Image = Image.FromFile("images/Zak4_Robo0_5_Bkf01.png")
        PicZak4_Robo0_0_Val07.Image = Image.FromFile("images/Zak4_Robo0_0_Val07.png")
        PicZak4_Robo0_1_Val01.Image = Image.FromFile("images/Zak4_Robo0_1_Val01.png")
        PicZak4_Robo0_3_Val04.Image = Image.FromFile("images/Zak4_Robo0_3_Val04.png")
        PicZak4_Robo0_3_Val05.Image = Image.FromFile("images/Zak4_Robo0_3_Val05.png")
        PicZak4_Robo0_4_Val04.Image = Image.FromFile("images/Zak4_Robo0_4_Val04.png")
        PicZak4_Robo0_4_Val05.Image = Image.FromFile("images/Zak4_Robo0_4_Val05.png")
        PicZak4_Robo0_6_Val00.Image = Image.FromFile("images/Zak4_Robo0_6_Val00.png")
        PicZak4_Robo0_6_Val01.Image = Image.FromFile("images/Zak4_Robo0_6_Val01.png")

        PicZak1_1_0.Image = Image.FromFile("images/Zak1_1_0.png")
        PicZak1_1_1.Image = Image.FromFile("images/Zak1_1_1.png")
        PicZak1_1_2.Image = Image.FromFile("images/Zak1_1_2.png")
        PicZak1_1_3.Image = Image.FromFile("images/Zak1_1_3.png")
        PicZak1_1_4.Image = Image.FromFile("images/Zak1_1_4.png")
        PicZak1_1_0_Val00.Image = Image.FromFile("images/Zak1_1_0_Val00.png")
        PicZak1_1_0_Val01.Image = Image.FromFile("images/Zak1_1_0_Val01.png")
        PicZak1_1_0_Val02.Image = Image.FromFile("images/Zak1_1_0_Val02.png")
        PicZak1_1_1_Val00.Image = Image.FromFile("images/Zak1_1_1_Val00.png")
        PicZak1_1_1_Val01.Image = Image.FromFile("images/Zak1_1_1_Val01.png")
        PicZak1_1_3_Val00.Image = Image.FromFile("images/Zak1_1_3_Val00.png")
        PicZak1_1_3_Val01.Image = Image.FromFile("images/Zak1_1_3_Val01.png")
        PicZak1_1_4_Val00.Image = Image.FromFile("images/Zak1_1_4_Val00.png")
        PicZak1_1_4_Val01.Image = Image.FromFile("images/Zak1_1_4_Val01.png")

        PicSt2_Sfs0_0.Image = Image.FromFile("images/St2_Sfs0_0.png")
        PicSt2_Sfs0_1.Image = Image.FromFile("images/St2_Sfs0_1.png")
        PicSt2_Sfs0_2.Image = Image.FromFile("images/St2_Sfs0_2.png")
        PicSt2_Sfs0_3.Image = Image.FromFile("images/St2_Sfs0_3.png")
        PicSt2_Sfs0_1_Bkf00.Image = Image.FromFile("images/St2_Sfs0_1_Bkf00.png")
        PicSt2_Sfs0_2_Bkf00.Image = Image.FromFile("images/St2_Sfs0_2_Bkf00.png")
        PicSt2_Sfs0_0_Val00.Image = Image.FromFile("images/St2_Sfs0_0_Val00.png")
        PicSt2_Sfs0_0_Val01.Image = Image.FromFile("images/St2_Sfs0_0_Val01.png")
        PicSt2_Sfs0_0_Val02.Image = Image.FromFile("images/St2_Sfs0_0_Val02.png")
        PicSt2_Sfs0_1_Val00.Image = Image.FromFile("images/St2_Sfs0_1_Val00.png")
        PicSt2_Sfs0_1_Val01.Image = Image.FromFile("images/St2_Sfs0_1_Val01.png")
        PicSt2_Sfs0_1_Val02.Image = Image.FromFile("images/St2_Sfs0_1_Val02.png")
        PicSt2_Sfs0_2_Val00.Image = Image.FromFile("images/St2_Sfs0_2_Val00.png")
        PicSt2_Sfs0_2_Val01.Image = Image.FromFile("images/St2_Sfs0_2_Val01.png")
        PicSt2_Sfs0_2_Val02.Image = Image.FromFile("images/St2_Sfs0_2_Val02.png")
        PicSt2_Sfs0_2_Val03.Image = Image.FromFile("images/St2_Sfs0_2_Val03.png")
        PicSt2_Sfs0_3_Val00.Image = Image.FromFile("images/St2_Sfs0_3_Val00.png")

        PicSt2_Zak12_Robo0_0.Image = Image.FromFile("images/St2_Zak12_Robo0_0.png")
        PicSt2_Zak12_Robo0_1.Image = Image.FromFile("images/St2_Zak12_Robo0_1.png")
        PicSt2_Zak12_Robo0_2.Image = Image.FromFile("images/St2_Zak12_Robo0_2.png")
        PicSt2_Zak12_Robo0_3.Image = Image.FromFile("images/St2_Zak12_Robo0_3.png")
        PicSt2_Zak12_Robo0_4.Image = Image.FromFile("images/St2_Zak12_Robo0_4.png")
        PicSt2_Zak12_Robo0_5.Image = Image.FromFile("images/St2_Zak12_Robo0_5.png")
        PicSt2_Zak12_Robo0_6.Image = Image.FromFile("images/St2_Zak12_Robo0_6.png")

        ' PicJikiSuu123 loads JikiSuu01.png, so the digits in the control name do not match those
        ' in the file name.
        PicJikiSuu123.Image = Image.FromFile("images/JikiSuu01.png")
        PicItem1_1.Image = Image.FromFile("images/Item1_1.png")
        PicScoreBana0_0.Image = Image.FromFile("images/ScoreBana0_0.png")
        PicScoreBana0_1.Image = Image.FromFile("images/ScoreBana0_1.png")

        PicLayerCg14_1.Image = Image.FromFile("images/LayerCg14_1.png")

        PicTx1_GameOver00.Image = Image.FromFile("images/Tx1_GameOver00.png")
        PicTx1_GameStart00.Image = Image.FromFile("images/Tx1_GameStart00.png")
        ' The control names carry a Game prefix that the file names lack: PicTx1_GameWarning00
        ' loads Tx1_Warning00.png and PicTx1_GameClear00 loads Tx1_Clear00.png. A renamed file
        ' must keep the file-side name.
        PicTx1_GameWarning00.Image = Image.FromFile("images/Tx1_Warning00.png")
        PicTx1_GameClear00.Image = Image.FromFile("images/Tx1_Clear00.png")
        PicTx1_ThankYou00.Image = Image.FromFile("images/Tx1_ThankYou00.png")
        PicTx1_CGOA00.Image = Image.FromFile("images/Tx1_CGOA00.png")
        PicTx1_CGCA00.Image = Image.FromFile("images/Tx1_CGCA00.png")
        PicTx1_GoodLuck00.Image = Image.FromFile("images/Tx1_GoodLuck00.png")
        PicTx1_CdCg00.Image = Image.FromFile("images/Tx1_CdCg00.png")

        PicKz_Stf_1_0.Image = Image.FromFile("images/Kz_Stf_1_0.png")
        PicTx1_EndCd00.Image = Image.FromFile("images/Tx1_EndCd00.png")

        ' Sixteen files numbered 00 through 15, each loaded into the box with the same two-digit
        ' number.
        PicCdCg00.Image = Image.FromFile("images/CdCg00.png")
        PicCdCg01.Image = Image.FromFile("images/CdCg01.png")
        PicCdCg02.Image = Image.FromFile("images/CdCg02.png")
        PicCdCg03.Image = Image.FromFile("images/CdCg03.png")
        PicCdCg04.Image = Image.FromFile("images/CdCg04.png")
        PicCdCg05.Image = Image.FromFile("images/CdCg05.png")
        PicCdCg06.Image = Image.FromFile("images/CdCg06.png")
        PicCdCg07.Image = Image.FromFile("images/CdCg07.png")
        PicCdCg08.Image = Image.FromFile("images/CdCg08.png")
        PicCdCg09.Image = Image.FromFile("images/CdCg09.png")
        PicCdCg10.Image = Image.FromFile("images/CdCg10.png")
        PicCdCg11.Image = Image.FromFile("images/CdCg11.png")
        PicCdCg12.Image = Image.FromFile("images/CdCg12.png")
        PicCdCg13.Image = Image.FromFile("images/CdCg13.png")
        PicCdCg14.Image = Image.FromFile("images/CdCg14.png")
        PicCdCg15.Image = Image.FromFile("images/CdCg15.png")

        '制御
        Me.ContextMenuStrip = ContextMenuStrip1
        ' Enabled is set only after every image and the context menu are in place. Any tick
        ' handler that reads these boxes therefore finds them already filled.
        Timer1.Enabled = True

    End Sub

    '専用データの初期化
    Private Sub InitData1_1()

        'キャラクター
        InitBack1_0_0_O_B00()
        ' The calls run strictly in the order listed, with no arguments and no return values. Any
        ' routine that reads state set by another one depends on its place in this list.
        InitJiki1_1()
        InitJiki1_1_Bakuhatuen1_1_0()

        InitTeki1_1() 'テキと
        InitTeki1_1_Bakuhatuen1_1_0() 'テキと
        InitTeki1_1_U_V1_Val0_0_0() 'テキと
        InitTeki1_1_C_V1_Val0_0_0() 'テキと
        InitTeki1_1_D_V1_Val0_0_0() 'テキと
        InitTeki1_1_MJ_D_V1_Val0_0_0() 'テキと
        InitTeki1_1_U_V2_Val0_0_0() 'テキと
        InitTeki1_1_MJ_U_V2_Val0_0_0()
        InitTeki1_1_D_V2_Val0_0_0() 'テキと
        InitTeki1_1_MJ_D_V2_Val0_0_0() 'テキと
        InitTeki1_1_U_V3_Val0_0_0() 'テキと
        InitTeki1_1_MJ_U_V3_Val0_0_0() 'テキと
        InitTeki1_1_C_V3_Val0_0_0() 'テキと
        InitTeki1_1_D_V3_Val0_0_0() 'テキと
        InitTeki1_1_MJ_D_V3_Val0_0_0() 'テキと
        InitTeki1_1_C_V5_Val0_0_0()
        InitTeki1_1_D_V5_Val0_0_0()
        InitTeki1_1_MJ_U_V5_Val0_0_0()
        InitTeki1_1_C_V7_Val0_0_0()
        InitTeki1_1_D_V7_Val0_0_0()
        InitTeki1_1_MJ_U_V7_Val0_0_0()
        InitTeki1_1_MJ_C_V7_Val0_0_0()
        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()
        InitTeki1_1_Hou_D_V1_Val0_0_0()
        InitTeki1_1_Hou_U_V1_Val0_0_0()
        InitTeki1_1_Hou_C_V1_Val0_0_0()
        InitTeki1_1_Hou_En_C_V18_108_Val0_0_0()
        InitTeki1_1_V18_108_En_U_Val0_0_0()
        InitTeki1_1_V18_108_En_C_Val0_0_0()
        InitTeki1_1_V18_108_En_D_Val0_0_0()
        InitTeki1_1_MJ_V18_108_En_U_Val0_0_0()
        InitTeki1_1_Gw_U_V1_Val0_0_0()
        InitTeki1_1_Gw_U_V1_Val1_0_0()
        InitTeki1_1_Gw_D_V1_Val0_0_0()
        InitTeki1_1_Gw_D_V1_Val1_0_0()
        InitTeki1_1_Bw_U_V1_Val0_0_0()
        InitTeki1_1_Bw_U_V1_Val1_0_0()
        InitTeki1_1_Bw_U_V1_Val2_0_0()
        InitTeki1_1_Bw_D_V1_Val0_0_0()
        InitTeki1_1_Bw_D_V1_Val1_0_0()
        InitTeki1_1_Bw_D_V1_Val2_0_0()
        InitTeki1_1_Bw_D_V1_Val3_0_0()
        InitTeki1_1_Bw_U_V3_Val0_0_0()
        InitTeki1_1_Bw_D_V3_Val0_0_0()
        InitTeki1_1_MJ_Bw_D_V1_Val0_0_0()
        InitTeki1_1_AS_D_V2_Val0_0_0()
        InitTeki1_1_MJ_AS_D_V2_Val0_0_0()
        InitTeki1_1_AS_D_V3_Val0_0_0()
        InitTeki1_1_MJ_AS_D_V3_Val0_0_0()
        InitTeki1_1_BLA_C_V1_Val0_0_0()
        InitItem1_1()

    End Sub

    '各画像、各データの初期化
    Private Sub InitBack1_0_0_O_B00()
        'シェイクX値
        For i_s06_2 As Integer = 0 To 8
            ' The range 0 To 8 is inclusive, so nine slots are cleared. Each of the six arrays
            ' must hold at least nine elements, or this loop throws an IndexOutOfRangeException.
            ch_Back1_0_0_O_B00_Px(i_s06_2) = 0
            ch_Back1_0_0_O_B00_Py(i_s06_2) = 0
            ch_Back1_0_0_O_B00_Dx(i_s06_2) = 0
            ch_Back1_0_0_O_B00_Dy(i_s06_2) = 0
            ch_Back1_0_0_O_B00_Rt1_1(i_s06_2) = 0
            ch_Back1_0_0_O_B00_Rt1_2(i_s06_2) = 0
        Next i_s06_2
    End Sub

    '各画像、各データ、解散
    Private Sub KaiheiBack1_0_0_O_B01(ik0 As Integer)
        'シェイクX値
        If m_Back_Scroll_No = 0 Then
            ' Mode 0 pins both counters of slot ik0 at zero on every call. With Rt1_1 at 0, none
            ' of the range checks below match, so the slot stays idle. ik0 must be a valid index;
            ' the reset routine clears slots 0 to 8.
            ch_Back1_0_0_O_B00_Rt1_1(ik0) = 0
            ch_Back1_0_0_O_B00_Rt1_2(ik0) = 0
        End If

        If m_Back_Scroll_No = 1 Then
            ' Mode 1 adds one to Rt1_1 per call before the checks below. Starting from 0, Rt1_2
            ' stays 0 for the first 99 calls. It then rises to 186 while Rt1_1 runs from 100 to
            ' 285, holds through 399, falls back to 0 from 400 to 585, and holds again until Rt1_1
            ' reaches 700 and wraps.
            ch_Back1_0_0_O_B00_Rt1_1(ik0) += 1
        End If

        ' Mode 2 forces Rt1_1 to 0 and Rt1_2 to 185 on every call. With Rt1_1 at 0 the range
        ' checks below do nothing, so the value stays fixed at 185.
        If m_Back_Scroll_No = 2 Then
            ch_Back1_0_0_O_B00_Rt1_1(ik0) = 0
            ch_Back1_0_0_O_B00_Rt1_2(ik0) = 185
        End If

        ' Both bounds are inclusive, so this range covers 186 calls and lifts Rt1_2 by 186 in
        ' total. For a mode value other than 0, 1 or 2, no block above runs, but these checks
        ' still test the unchanged Rt1_1. Rt1_2 then moves by one on every call while Rt1_1 sits
        ' inside a range.
        If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 100 And ch_Back1_0_0_O_B00_Rt1_1(ik0) <= 285 Then
            ch_Back1_0_0_O_B00_Rt1_2(ik0) += 1 'X値に入れる
        End If

        ' This range also covers 186 calls, so it exactly undoes the rise above. In mode 1, Rt1_2
        ' returns to the value it had before the rise, for example 0.
        If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 400 And ch_Back1_0_0_O_B00_Rt1_1(ik0) <= 585 Then
            ch_Back1_0_0_O_B00_Rt1_2(ik0) -= 1 'X値に入れる
        End If

        ' Setting the counter back to 99 rather than 0 means the next mode-1 increment lands on
        ' 100. The rise starts again at once, without repeating the 99-call lead-in, so each later
        ' cycle is 601 calls long.
        If ch_Back1_0_0_O_B00_Rt1_1(ik0) >= 700 Then
            ch_Back1_0_0_O_B00_Rt1_1(ik0) = 99
        End If

    End Sub

End Class
