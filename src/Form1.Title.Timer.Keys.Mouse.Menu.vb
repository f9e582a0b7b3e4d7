' Runs the game as a fixed-step loop on Timer1. Each tick may reset state, then advances
' m_GameTime by one, paints every layer back to front onto CanvasWork, shows it as the form
' background, then moves everything and applies stage changes and music cues. m_GameTime and
' m_Back_No are the shared clock and stage number. Negative times belong to the title sequence,
' and 199–201 open a stage. Key, mouse and menu handlers only set shared fields such as direction
' flags, shot number, firing flag and mode switches. Several of them jump straight to a stage by
' calling InitData1_1 and then setting m_Back_No and m_GameTime.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    
    'タイトル表示

    Private Sub DisplayTitle1_1(ByVal CanvasWork As Bitmap)

        ' The whole canvas is blacked out from -1601 to -500. DisplayTitle1_1 runs after every
        ' other draw call in the tick, so this fill hides everything painted earlier in the frame
        ' while the title is up.
        If m_GameTime >= -1601 And m_GameTime <= -500 Then
            Dim CanvasTama As Graphics = Graphics.FromImage(CanvasWork)
            CanvasTama.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
            CanvasTama.Dispose()
        End If
        ' Zoom-in centred on (640,360), with t = m_GameTime + 1601 and size 6.4t by 3.6t. At
        ' -1501, t = 100, giving a 640×360 image at (320,180). At -1401, t = 200, giving 1280×720
        ' at (0,0).
        If m_GameTime >= -1601 And m_GameTime <= -1400 Then
            Dim CanvasTama As Graphics = Graphics.FromImage(CanvasWork)
            CanvasTama.DrawImage(PicTitleCg01.Image, 640 - 3.2F * (m_GameTime + 1601), 360 - 1.8F * (m_GameTime + 1601), 6.4F * (m_GameTime + 1601), 3.6F * (m_GameTime + 1601))
            CanvasTama.Dispose()
        End If

        ' Holds the title image at full canvas size between the zoom-in and the zoom-out.
        If m_GameTime >= -1399 And m_GameTime <= -1100 Then
            Dim CanvasTama As Graphics = Graphics.FromImage(CanvasWork)
            CanvasTama.DrawImage(PicTitleCg01.Image, 0, 0, B1280, B720)
            CanvasTama.Dispose()
        End If

        ' Zoom-out toward the centre, with t = m_GameTime + 1099. The image moves in by
        ' (3.2t,1.8t) and shrinks by (6.4t,3.6t). At -999 it is drawn at (320,180) with size
        ' B1280-640 by B720-360. It has shrunk to almost nothing by -900, the moment Game_Loop0_0
        ' leaves the title.
        If m_GameTime >= -1099 And m_GameTime <= -900 Then
            Dim CanvasTama As Graphics = Graphics.FromImage(CanvasWork)
            CanvasTama.DrawImage(PicTitleCg01.Image, 3.2F * (m_GameTime + 1099), 1.8F * (m_GameTime + 1099), B1280 - (6.4F * (m_GameTime + 1099)), B720 - (3.6F * (m_GameTime + 1099)))
            CanvasTama.Dispose()
        End If

    End Sub
    
    '各ゲーム
    Private Sub Game_Loop0_0()
        ' Any nonzero m_Version_No skips all automatic stage changes below.
        If m_Version_No <> 0 Then
            Return
        End If

        ' These If blocks are not exclusive, so a stage just switched to is tested again in the
        ' same call. The new time 199 is below every threshold, so one call never chains two
        ' switches.
        If m_Back_No = 0 Then
            If m_GameTime >= -900 Then
                InitData1_1()
                m_Back_No = 1
                ' 199 is needed because this call runs after the increment. The next tick sees 199
                ' at its top and steps to 200. The tick after sees exactly 200 at its top, runs
                ' InitData1_1 (plus the score reset in stage 1) and steps to 201, where direction
                ' keys start to register.
                m_GameTime = 199
            End If
        End If
        If m_Back_No = 1 Then
            If m_GameTime = 9000 Then
            End If
            ' Stages 1 and 2 last until 9200, which is 9000 ticks after their start at 200.
            If m_GameTime >= 9200 Then
                InitData1_1()
                m_Back_No = 2
                m_GameTime = 199
            End If
        End If
        If m_Back_No = 2 Then
            If m_GameTime = 9000 Then
            End If
            If m_GameTime >= 9200 Then
                InitData1_1()
                m_Back_No = 3
                m_GameTime = 199
            End If
        End If
        If m_Back_No = 3 Then
            If m_GameTime = 9000 Then
            End If
            ' Stage 3 ends sooner, at 4000, and goes back to the title at -1600. The score is
            ' zeroed only at the start of stage 1, so points carry from stage 1 through stages 2
            ' and 3.
            If m_GameTime >= 4000 Then
                InitData1_1()
                m_Back_No = 0
                m_GameTime = -1600
            End If
        End If

    End Sub

    'Formの設定
    Private Sub DisplayUpDate(ByVal CanvasWork As Bitmap)
        ' The form shows the canvas as its background. Me.Refresh at the end of the tick repaints
        ' it.
        Me.BackgroundImage = CanvasWork
    End Sub
    
    'BGM
    Private Sub Play_Sound_Bgm1_1_1()

        ' Each stage start at 199 passes 202 and 203 exactly once, so the old track stops on one
        ' tick and the stage's track starts looping on the next. No branch handles m_Back_No 0, so
        ' nothing here changes the music on the title.
        If m_Back_No = 1 Then
            If m_GameTime = 202 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 203 Then
                ' BackgroundLoop repeats the file until the next Audio.Stop. The relative path
                ' resolves against the process's current directory.
                My.Computer.Audio.Play("sound/SoundBgm01.wav",
                    AudioPlayMode.BackgroundLoop)
            End If
        End If

        If m_Back_No = 2 Then
            If m_GameTime = 202 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 203 Then
                My.Computer.Audio.Play("sound/SoundBgm02.wav",
                    AudioPlayMode.BackgroundLoop)
            End If
        End If

        If m_Back_No = 3 Then
            If m_GameTime = 202 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 203 Then
                My.Computer.Audio.Play("sound/SoundBgm04.wav",
                    AudioPlayMode.BackgroundLoop)
            End If
        End If


    End Sub

    
    ''' <summary>
    ''' One frame per timer event, in this order: reset checks, clock step, drawing, display, then
    ''' movement and stage logic. Because movement comes after display, the frame shown reflects
    ''' positions from before this tick's moves.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' 初期設定
        If m_GameTime = -400 Or m_GameTime = 200 Then
            ' These checks run before the increment, so they see the value left by the previous
            ' tick or by a key or menu handler, for example the 199 → 200 step after Enter.
            InitData1_1() '格納
        End If

        ' Only stage 1 clears score and counters. A menu jump to stage 2 or stage 3 keeps whatever
        ' score was already there.
        If m_Back_No = 1 Then
            If m_GameTime = 200 Then
                m_Score = 0

                m_Gekituisuu = 0
                m_Itemusuu = 0
                m_CoinItemusuu = 0
                m_Bladesuu = 0

                m_Totalsuu = 0
            End If
        End If

        ' Every draw and move call below sees the new value. After a handler sets 199, the
        ' following tick draws at 200.
        m_GameTime += 1

        ' 背景処理


        DisplayBack1_0_0_O_B01(CanvasWork)
        ' Later calls paint over earlier ones: backgrounds first, then enemies, explosions, items,
        ' player effects, the player, text overlays, HUD and finally the title.
        DisplayBack2_0_0_O_B01(CanvasWork)

        DrawTeki1_1_MJ_D_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_U_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_D_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_U_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V18_108_En_U_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_C_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_U_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_U_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_AS_D_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_AS_D_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_Bw_D_V1_Val0_0_0(CanvasWork)

        DisplayTeki1_1_StNo1(CanvasWork)
        DisplayTeki1_1_StNo2(CanvasWork)

        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)

        DrawTeki1_1_BLA_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_D_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V2_Val0_0_0(CanvasWork)

        DrawTeki1_1_D_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V3_Val0_0_0(CanvasWork)

        DrawTeki1_1_D_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V5_Val0_0_0(CanvasWork)

        DrawTeki1_1_D_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V7_Val0_0_0(CanvasWork)

        DrawTeki1_1_V36_Val0_0_0(CanvasWork)
        DrawTeki1_1_V36_Val0_0_1(CanvasWork)

        DrawTeki1_1_Hou_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_U_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Hou_C_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Hou_En_C_V18_108_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_D_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_U_Val0_0_0(CanvasWork)

        DrawTeki1_1_Gw_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Gw_D_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Gw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Gw_U_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_AS_D_V2_Val0_0_0(CanvasWork)

        DrawTeki1_1_AS_D_V3_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_D_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_D_V3_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val0_0_0(CanvasWork)

        DrawTeki1_1_Bw_U_V3_Val0_0_0(CanvasWork)
        ' アイテム 
        DisplayItem1_1_1(CanvasWork)

        ' 爆発Jiki1_1
        DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork)

        ' シールド 
        DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork)


        ' ショット
        DisplayJiki1_1Shot1_1_1(CanvasWork)
        ' Shots and the blade circle are painted before DisplayJiki1_1_1, so the player sprite
        ' sits on top of its own shots.
        DisplayJiki1_1_BladeCircle1_1_1(CanvasWork)

        ' 自機
        DisplayJiki1_1_1(CanvasWork)

        ' Thank You
        DisplayThankYou1_1_1(CanvasWork)

        ' GAME CLEAR
        DisplayGameClear1_1_1(CanvasWork)


        '  WARNING
        DisplayGameWarning1_1_1(CanvasWork)

        ' GAME START
        DisplayGameStart1_1_1(CanvasWork)

        ' GAME OVER
        DisplayGameOver1_1_1(CanvasWork)

        ' Cd
        DisplayText_CdCg01(CanvasWork)

        ' Staff Roll
        DrawStaffRoll1_1_1(CanvasWork)

        ' Ranking 
        Draw_Score_Ranking(CanvasWork)

        ' START BUTTON
        Draw_Gage1_1_1(CanvasWork)
        DrawJikiSuu1_1_1(CanvasWork, 600)
        ' The high score takes the score on every tick, after this tick's points are added and
        ' before both are drawn; stage 1 clears the score at the top of a later tick.
        If m_Score > m_HiScore Then
            m_HiScore = m_Score
        End If
        DisplayScore1_1_1(CanvasWork)

        ' タイトル
        DisplayTitle1_1(CanvasWork)

        ' 表示設定
        DisplayUpDate(CanvasWork)

        ' 移動

        MoveBack1_0_0_O_B01()
        ' Movement starts only after DisplayUpDate, so nothing moved here is visible until the
        ' next tick's draw.
        MoveBack2_0_0_O_B01()

        MoveJiki1_1()

        SetJiki1_1Shot1_1_J1()

        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()

        MoveJiki1_1_Bakuhatuen1_1_0()

        ' These placement calls run before Game_Loop0_0, so on a stage-switch tick they still see
        ' the old m_Back_No and time.
        PutGameNo01()
        PutGameNo02()


        Put_Teki1_1_Tama_No1()
        Put_Teki1_1_Tama_No2()

        ' ゲームループ
        Game_Loop0_0()
        


        ' Enemy slots 0 to 46 are stepped one by one, followed by slot ch_Teki1_1_MAX. A slot with
        ' no call here is never moved.
        MoveTeki1_1(0)
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)

        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(34)
        MoveTeki1_1(35)
        MoveTeki1_1(36)

        MoveTeki1_1(37)
        MoveTeki1_1(38)
        MoveTeki1_1(39)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(42)
        MoveTeki1_1(43)
        MoveTeki1_1(44)
        MoveTeki1_1(45)
        MoveTeki1_1(46)
        MoveTeki1_1(ch_Teki1_1_MAX)

        ' 爆発Teki1_1
        MoveTeki1_1_Bakuhatuen1_1_0()

        MoveItem1_1()

        ' Runs after Game_Loop0_0, so it sees a stage switched to on this tick. That stage's music
        ' cue still waits until 202 and 203.
        Play_Sound_Bgm1_1_1()

        ' 再表示
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Speed per axis is 20 plus ch_Item1_1_Jiki1_1_Speed. With a bonus of 5, Right gives Dx 25 and
    ''' Left gives -25.
    ''' </summary>
    Private Sub Keys_Down_Set()

        'キーを押した時の処理

        If Keys_Up = 1 Then
            ch_Jiki1_1_Dy = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If

        ' Checked after Up, so when both flags are 1, Down wins. Likewise Right wins over Left.
        If Keys_Down = 1 Then
            ch_Jiki1_1_Dy = 20 + ch_Item1_1_Jiki1_1_Speed
        End If

        ' 左キーが押されているなら自機を左に動かす
        If Keys_Left = 1 Then
            ch_Jiki1_1_Dx = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If

        ' 右キーが押されているなら自機を右に動かす
        If Keys_Right = 1 Then
            ch_Jiki1_1_Dx = 20 + ch_Item1_1_Jiki1_1_Speed
        End If

    End Sub

    ''' <summary>
    ''' Any key on an axis that reads 0 zeroes that axis. A velocity survives this routine only
    ''' while both of that axis's keys read 1.
    ''' </summary>
    Private Sub Keys_Up_Set()
        'キーを離した時の処理

        If Keys_Up = 0 Then
            ch_Jiki1_1_Dy = 0
        End If

        If Keys_Down = 0 Then
            ch_Jiki1_1_Dy = 0
        End If

        ' 左キーから離しているなら横移動量を0にする
        If Keys_Left = 0 Then
            ch_Jiki1_1_Dx = 0
        End If

        ' 右キーから離しているなら横移動量を0にする
        If Keys_Right = 0 Then
            ch_Jiki1_1_Dx = 0
        End If


    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' With Option Strict Off, the Integer key code is compared directly against the Keys enum
        ' values below.
        Dim KeyCode As Integer = CInt(e.KeyCode)

        Select Case KeyCode
            Case Keys.Up

                ' Direction flags latch only from 201, after the stage-start reset at 200, so
                ' title-time presses move nothing.
                If m_GameTime >= 201 Then
                    Keys_Up = 1

                    ' Each KeyDown, including auto-repeats while the key is held, adds 4 while the
                    ' value is in 0..10. From 0 that gives 4, 8, 12, then it stops. Sy1_2 goes 0,
                    ' 5, 10, 15, 20 and stops.
                    If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 10 Then
                        ch_Jiki1_1_Sx1_2 += 4
                    End If

                    If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 16 Then
                        ch_Jiki1_1_Sy1_2 += 5
                    End If

                End If

                ' From -1200 through the stage start at 200, arrows pick m_Jiki_No instead: Up or
                ' Down gives 3, Left gives 1, Right gives 2. The ranges -1200..200 and 201+ never
                ' overlap.
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3

                End If

            Case Keys.Down

                If m_GameTime >= 201 Then

                    ' 下キーが押された状態にする
                    Keys_Down = 1

                    If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 10 Then
                        ch_Jiki1_1_Sx1_1 += 4
                    End If

                    If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 16 Then
                        ch_Jiki1_1_Sy1_1 += 5
                    End If
                End If

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3

                End If

            Case Keys.Left
                ' 左キーが押された状態にする
                If m_GameTime >= 201 Then
                    Keys_Left = 1
                End If

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 1

                End If

            Case Keys.Right
                ' 右キーが押された状態にする
                If m_GameTime >= 201 Then
                    Keys_Right = 1
                End If

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 2

                End If

            ' Space and V through L select shot patterns 0 to 11 and raise the firing flag. Until
            ' m_Jiki_No is at least 1, shot keys do nothing.
            Case Keys.Space
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 0
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.V

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 1
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.B

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 2
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.N

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 3
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.M

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 4
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.D

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 5
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.F

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 6
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.G

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 7
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.H

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 8
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.J

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 9
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.K

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 10
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

            Case Keys.L

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_No = 11
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If

 
            Case Keys.T

                ' Same reset as the end of stage 3: back to the start of the title zoom-in.
                InitData1_1()
                m_Back_No = 0
                m_GameTime = -1600

            Case Keys.U
                m_SpeedUp_On = 1

            Case Keys.I
                m_SpeedUp_On = 0

            Case Keys.O
                m_Muteki_On = 1

            Case Keys.P
                m_Muteki_On = 0

            Case Keys.W

            Case Keys.E

            Case Keys.R

            ' Z, X and C set m_Jiki_No to 1 directly, which enables shot keys without choosing on
            ' the title.
            Case Keys.Z
                m_Jiki_No = 1

            Case Keys.X
                m_Jiki_No = 1

            Case Keys.C
                m_Jiki_No = 1

            Case Keys.S
                ' S pauses by stopping the tick and A resumes it. Handlers still run while paused,
                ' so a stage jump made during a pause takes effect on the first tick after A.
                If Timer1.Enabled = True Then
                    Timer1.Enabled = False
                End If

            Case Keys.A
                If Timer1.Enabled = False Then
                    Timer1.Enabled = True
                End If
            Case Keys.F1

            Case Keys.F2

            Case Keys.F3
                m_Jiki_Suu_Gage_On = 0

            Case Keys.F4
                m_Jiki_Suu_Gage_On = 1

            Case Keys.F5
                m_Score_On = 0

            Case Keys.F6
                m_Score_On = 1

            Case Keys.F7

            Case Keys.F8

            Case Keys.F9
                Tenmetu = 0
            Case Keys.F10
                Tenmetu = 1

            Case Keys.F11
                ' Only the border changes here. The TitleBarOn/Off menu items keep their Checked
                ' states.
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            Case Keys.F12
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Case Keys.Escape
                ' Stops any BackgroundLoop music before closing the form.
                My.Computer.Audio.Stop()
                Me.Close()


            Case Keys.Enter
                ' Same stage-1 entry the title timeout uses, so the score reset follows at 200.
                InitData1_1()
                m_Back_No = 1
                m_GameTime = 199
        End Select


    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Dim KeyCode As Integer = CInt(e.KeyCode)

        Select Case KeyCode
            Case Keys.Up
                Keys_Up = 0

                ' Assigning -1 and then clamping makes the net result 0. Every release restarts
                ' the 4/5 climb that KeyDown applies.
                ch_Jiki1_1_Sx1_2 = -1
                If ch_Jiki1_1_Sx1_2 <= 0 Then
                    ch_Jiki1_1_Sx1_2 = 0
                End If

                ch_Jiki1_1_Sy1_2 = -1
                If ch_Jiki1_1_Sy1_2 <= 0 Then
                    ch_Jiki1_1_Sy1_2 = 0
                End If

            Case Keys.Down
                Keys_Down = 0

                ch_Jiki1_1_Sx1_1 = -1
                If ch_Jiki1_1_Sx1_1 <= 0 Then
                    ch_Jiki1_1_Sx1_1 = 0
                End If

                ch_Jiki1_1_Sy1_1 = -1
                If ch_Jiki1_1_Sy1_1 <= 0 Then
                    ch_Jiki1_1_Sy1_1 = 0
                End If

            Case Keys.Left
                Keys_Left = 0

            Case Keys.Right
                Keys_Right = 0

            ' Releasing any shot key clears the firing flag even while another shot key is still
            ' held. The selected shot number is kept.
            Case Keys.Space
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.V
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.B
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.N
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.M
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.D

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.F

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If


            Case Keys.G

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.H

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.J

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.K

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            Case Keys.L

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

            ' These cases have no bodies, so releasing these keys changes nothing.
            Case Keys.PageUp

            Case Keys.PageDown

            Case Keys.End

            Case Keys.Home

            Case Keys.C

            Case Keys.E

            Case Keys.I

            Case Keys.O

            Case Keys.P

            Case Keys.Q

            Case Keys.R

            Case Keys.S

            Case Keys.T

            Case Keys.U

        End Select
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Mouse steering works only between 201 and 8300 with mouse mode on. Inside that window it
        ' sets position outright rather than velocity, leaving Dx and Dy untouched.
        If m_GameTime >= 201 And m_GameTime <= 8300 Then
            If m_Mouse_Play_On = 1 Then
                ' The position sits 90 left of and 20 above the cursor, so a cursor at (500,300)
                ' gives (410,280).
                ch_Jiki1_1_Px = e.X - 90
                ch_Jiki1_1_Py = e.Y - 20
            End If
        End If

    End Sub

    Private Sub Click_Shot_Ptn(ByVal Cnt As Integer, ByVal St_No As Integer)

        ' Only the call whose Cnt equals the counter acts, so one click selects exactly one
        ' pattern, St_No = Cnt - 1.
        If Click_Shot_No = Cnt Then
            If m_Jiki_No >= 1 Then
                ch_Jiki1_1_Shot1_1_Py_Ft = 1

                ch_Jiki1_1_Shot1_1_No = St_No
            End If
        End If

    End Sub

    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

        If m_Mouse_Play_On = 1 Then
            If m_GameTime >= 201 And m_GameTime <= 8300 Then
                ' From 0, the first click makes the counter 1 and selects pattern 0. The twelfth
                ' click selects pattern 11 and wraps the counter to 0. Clicks never clear the
                ' firing flag, so once a click sets it, it stays set until a shot key is released.
                Click_Shot_No += 1

                Click_Shot_Ptn(1, 0)
                Click_Shot_Ptn(2, 1)
                Click_Shot_Ptn(3, 2)
                Click_Shot_Ptn(4, 3)
                Click_Shot_Ptn(5, 4)
                Click_Shot_Ptn(6, 5)
                Click_Shot_Ptn(7, 6)
                Click_Shot_Ptn(8, 7)
                Click_Shot_Ptn(9, 8)
                Click_Shot_Ptn(10, 9)
                Click_Shot_Ptn(11, 10)
                Click_Shot_Ptn(12, 11)
                If Click_Shot_No >= 12 Then
                    Click_Shot_No = 0
                End If
            End If
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Stage1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage1ToolStripMenuItem.Click
        ' The jump happens only if the item reads checked when the handler runs. The other stage
        ' items are unchecked either way.
        If Stage1ToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 1
            m_GameTime = 199
        End If


        Stage2ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    Private Sub Stage2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage2ToolStripMenuItem.Click
        If Stage2ToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 2
            m_GameTime = 199
        End If


        Stage1ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    Private Sub StageEiroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageEiroToolStripMenuItem.Click
        If StageEiroToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 3
            m_GameTime = 199
        End If


        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    Private Sub StageAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageAllToolStripMenuItem.Click
        If StageAllToolStripMenuItem.Checked = True Then
            InitData1_1()
            ' Restarts the whole cycle from the title instead of jumping into a stage.
            m_Back_No = 0
            m_GameTime = -1600
        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        StageEiroToolStripMenuItem.Checked = False

    End Sub

    Private Sub TitleBarOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TitleBarOnToolStripMenuItem.Click
        ' Only the Checked item applies its border style. The opposite item is unchecked
        ' regardless.
        If TitleBarOnToolStripMenuItem.Checked = True Then
            'ﾀｲﾄﾙﾊﾞｰありで、起動

            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

        End If
        TitleBarOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub TitleBarOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TitleBarOffToolStripMenuItem.Click
        If TitleBarOffToolStripMenuItem.Checked = True Then

            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        End If

        TitleBarOnToolStripMenuItem.Checked = False
    End Sub

    Private Sub MousePlayOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOnToolStripMenuItem.Click
        ' Sets the flag that both Form1_MouseMove and Form1_Click require.
        If MousePlayOnToolStripMenuItem.Checked = True Then
            'ＯＮ
            m_Mouse_Play_On = 1

        End If
        MousePlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub MousePlayOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOffToolStripMenuItem.Click
        If MousePlayOffToolStripMenuItem.Checked = True Then
            m_Mouse_Play_On = 0

        End If
        MousePlayOnToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer5ToolStripMenuItem.Click
        If Timer5ToolStripMenuItem.Checked = True Then
            ' Interval is in milliseconds, and stage timing counts ticks. A 9000-tick stage is
            ' nominally 45 s at 5 ms and 90 s at 10 ms.
            Timer1.Interval = 5
        End If

        ' Unchecks every other interval item so only one shows as selected. Each interval handler
        ' follows the same pattern.
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False

        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    Private Sub Timer10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer10ToolStripMenuItem.Click
        If Timer10ToolStripMenuItem.Checked = True Then
            ' Same as the 5 ms item, with a 10 ms interval.
            Timer1.Interval = 10
        End If

        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False

        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

End Class
