' Moves the player ship one frame at a time, draws it, and resets its beam slots. MoveJiki1_1
' reads the shared m_GameTime and m_Back_No to run scripted entry and exit moves. Between those
' moves it calls Keys_Down_Set and Keys_Up_Set around the position step, clamps the position, and
' advances the vibration and blink counters. It also runs the explosion countdown, which costs a
' life. DisplayJiki1_1_1 draws PicJiki01 at whatever position and explosion count the last move
' left. InitJiki1_1Shot1_1 sets every beam slot and its per-enemy flags back to zero or inactive.
Imports System.IO.Ports
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub MoveJiki1_1()
        '背景1-0（空中）
        If m_Back_No = 0 Then
            ' On background 0 the ship is rebuilt off the left edge at x = -200, ready for the
            ' airborne intro that begins at time -400.
            If m_GameTime = -400 Then   '自機(空中)が回転し始める
                ch_Jiki1_1_Px = -200  '始点(x,y)
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0   '速度(x,y)
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0   '切取開始位置　x
                ch_Jiki1_1_Sx1_2 = 0   '切取開始位置　x
                ch_Jiki1_1_Sy1_1 = 0   '切取開始位置　y
                ch_Jiki1_1_Sy1_2 = 0   '切取開始位置　y
                ch_Jiki1_1_BkfCt1_1 = 0   '移動後振動カウンター
                ch_Jiki1_1_BkfCnt1_1 = 0   '移動後振動数
                ch_Jiki1_1_BonBon = 0   '自機-爆破中

                ch_Jiki1_1_BonBon_Cnt = 0   '爆破カウンター
                ch_Jiki1_1_BonBon2 = 0   '拡大
                ch_Jiki1_1_BonBon2_Cnt = 0   '拡大カウンター
                ch_Jiki1_1_Acnt = 0   '点滅カウンター
                ch_Jiki1_1_Acn = 0   '点滅カウント
                ch_Jiki1_1_Active = 1   '使用可能? (0:なし, 1:あり)
            End If
        End If
        '背景X>0,GameTime>200
        If m_Back_No >= 1 Then
            ' This reset puts x at 100, but for backgrounds 1 to 10 the active block below runs
            ' later in the same frame and overwrites x with -800. Only backgrounds above 10 keep
            ' 100.
            If m_GameTime = 200 Then   '自機始点移動
                ch_Jiki1_1_Px = 100  'h始点(x,y)
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0   '速度(x,y)
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0   '切取開始位置　x
                ch_Jiki1_1_Sx1_2 = 0   '切取開始位置　x
                ch_Jiki1_1_Sy1_1 = 0   '切取開始位置　y
                ch_Jiki1_1_Sy1_2 = 0   '切取開始位置　y
                ch_Jiki1_1_BkfCt1_1 = 0   '移動後振動カウンター
                ch_Jiki1_1_BkfCnt1_1 = 0   '移動後振動数

                ch_Jiki1_1_BonBon = 0   '自機-爆破中

                ch_Jiki1_1_BonBon_Cnt = 0   '爆破カウンター
                ch_Jiki1_1_BonBon2 = 0   '拡大
                ch_Jiki1_1_BonBon2_Cnt = 0   '拡大カウンター
                ch_Jiki1_1_Acnt = 0   '点滅カウンター
                ch_Jiki1_1_Acn = 0   '点滅カウント
                ch_Jiki1_1_Active = 1   '使用可能? (0:なし, 1:あり)
            End If
        End If
        '
        If ch_Jiki1_1_Active >= 1 Then

            If 1 <= m_Back_No And m_Back_No <= 7 Then
                If m_GameTime = -401 Then   '自機(空中)が平行移動し始める
                    ch_Jiki1_1_Px = -200  'h始点(x,y)
                    ch_Jiki1_1_Py = 330
                    ch_Jiki1_1_Dx = 10  '速度(x,y)
                End If
                ' The frame at -401 is included, so there are 102 steps of 10. Trace: x starts at
                ' -200 and ends at -200 + 1020 = 820.
                If -401 <= m_GameTime And m_GameTime <= -300 Then   '自機(空中)が平行移動中
                    ch_Jiki1_1_Dx = 10  '速度(x,y)

                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
                ' 140 frames at 12 per frame carry the ship 1680 pixels to the right before it is
                ' parked at -800 on frame 200.
                If 60 <= m_GameTime And m_GameTime <= 199 Then   '自機が平行移動し始める
                    ch_Jiki1_1_Dx = 12  '速度(x,y)

                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
                If m_GameTime = 200 Then   '自機移動中止
                    ch_Jiki1_1_Px = -800  'h始点(x,y)
                    ch_Jiki1_1_Py = 330
                End If
            End If
            '
            If 1 <= m_Back_No And m_Back_No <= 10 Or 1 <= m_Back_No And m_Back_No <= 7 Then
                If m_GameTime = 200 Then   '自機始点移動
                    ch_Jiki1_1_Px = -800  'h始点(x,y)
                    ch_Jiki1_1_Py = 330
                End If
                ' Only the speed is set here; the shared step at 103 moves the ship. Trace: from
                ' -800, 60 frames of 15 give -800 + 900 = 100 by frame 260, and frame 261 stops
                ' it.
                If 201 <= m_GameTime And m_GameTime <= 260 Then   '自機が平行移動し始める
                    If 1 <= m_Back_No And m_Back_No <= 10 Or 1 <= m_Back_No And m_Back_No <= 7 Then
                        ch_Jiki1_1_Dx = 15   '速度(x,y)
                    End If
                End If
                If m_GameTime = 261 Then   '自機移動中止
                    ch_Jiki1_1_Dx = 0  '速度(x,y)
                End If
            End If
        End If
        '
        If 201 <= m_GameTime And m_GameTime <= 8300 Then '自機が平行移動し始める
            ' The position is advanced between these two calls, so any Dx or Dy they set takes
            ' effect in this same frame.
            Keys_Down_Set()
            ch_Jiki1_1_Px += ch_Jiki1_1_Dx
            ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            Keys_Up_Set()
        End If
        If 8301 <= m_GameTime And m_GameTime <= 8900 Then '自機が平行移動し始める
            ' The added speed grows by one per frame. Trace: frame 8301 adds Dx, frame 8302 adds
            ' Dx + 1, and over the 600 frames about 179700 pixels are added on top of Dx. The ship
            ' can leave the right side because the 800 cap stops at frame 8000.
            ch_Jiki1_1_Px += (ch_Jiki1_1_Dx + (m_GameTime - 8301))
            ch_Jiki1_1_Py += ch_Jiki1_1_Dy
        End If
        If 261 <= m_GameTime Then   '自機移動終了
            ' The left clamp starts only at 261, so the scripted entry from negative x is not
            ' pulled back to 0.
            If ch_Jiki1_1_Px <= 0 Then   '下限
                ch_Jiki1_1_Px = 0
            End If
        End If
        If 201 <= m_GameTime And m_GameTime <= 8000 Then   '
            If ch_Jiki1_1_Px >= 800 Then   '上限
                ch_Jiki1_1_Px = 800
            End If
        End If
        If ch_Jiki1_1_Py <= 0 Then   '下限
            ch_Jiki1_1_Py = 0
        End If
        If ch_Jiki1_1_Py >= 670 Then   '上限
            ch_Jiki1_1_Py = 670
        End If
        '
        '背景1                          （上昇気流）
        If 0 <= m_Back_No And m_Back_No <= 7 Then
            '
            '
            '背景1                               （自機振動処理）   
            '振動
            If 0 <= ch_Jiki1_1_BkfCt1_1 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ' The counter runs 1 to 20 and then returns to 0. The offset climbs on counts 1 to
                ' 10 and falls on 11 to 20, a 20-frame triangle wave between 0 and 10.
                ch_Jiki1_1_BkfCt1_1 += 1
            End If
            '
            If 1 <= ch_Jiki1_1_BkfCt1_1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                ch_Jiki1_1_BkfCnt1_1 += 1
            End If
            If 11 <= ch_Jiki1_1_BkfCt1_1 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCnt1_1 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 20 Then
                ch_Jiki1_1_BkfCt1_1 = 0
            End If
        End If
        '背景0                               （自機振動処理）   
        If 1 <= m_Back_No And m_Back_No <= 7 Then
            ' This is an 80-frame cycle. The offset rises for 20 frames, falls for 40 and rises
            ' for 20, so it swings 0 → 20 → -20 → 0.
            If 0 <= ch_Jiki1_1_BkfCt1_2 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                ch_Jiki1_1_BkfCt1_2 += 1
            End If
            If 1 <= ch_Jiki1_1_BkfCt1_2 And ch_Jiki1_1_BkfCt1_2 <= 20 Then
                ch_Jiki1_1_BkfCnt1_2 += 1
            End If

            If 21 <= ch_Jiki1_1_BkfCt1_2 And ch_Jiki1_1_BkfCt1_2 <= 40 Then
                ch_Jiki1_1_BkfCnt1_2 -= 1
            End If
            If 41 <= ch_Jiki1_1_BkfCt1_2 And ch_Jiki1_1_BkfCt1_2 <= 60 Then
                ch_Jiki1_1_BkfCnt1_2 -= 1
            End If

            If 61 <= ch_Jiki1_1_BkfCt1_2 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                ch_Jiki1_1_BkfCnt1_2 += 1
            End If
            If ch_Jiki1_1_BkfCt1_2 >= 80 Then
                ch_Jiki1_1_BkfCt1_2 = 0
            End If
        End If
        '
        '背景0                               （自機点滅処理）   
        If 0 <= m_Back_No And m_Back_No <= 7 Then
            '点滅
            If Tenmetu = 0 Then  'してない
                ' When not blinking, both counters stay at 0, so each blink starts from the
                ' beginning of its cycle.
                ch_Jiki1_1_Acn = 0   '点滅数
                ch_Jiki1_1_Acnt = 0   '点滅カウンター
            End If
            If Tenmetu = 1 Then  '点滅中
                If 0 <= ch_Jiki1_1_Acnt And ch_Jiki1_1_Acnt <= 10 Then
                    ch_Jiki1_1_Acnt += 1
                End If
                ' Trace: on frames 1 to 9 Acn follows Acnt up to 9. On frame 10, Acnt is 10, Acn
                ' is not raised, and both return to 0, giving a 10-frame blink period.
                If 0 <= ch_Jiki1_1_Acnt And ch_Jiki1_1_Acnt <= 9 Then
                    ch_Jiki1_1_Acn += 1
                End If
                If ch_Jiki1_1_Acnt >= 10 Then
                    ch_Jiki1_1_Acn = 0   '点滅数
                    ch_Jiki1_1_Acnt = 0   '点滅カウンター
                End If

            End If
        End If
        '


        If m_Muteki_On = 0 Then
            '自機爆破中
            If ch_Jiki1_1_BonBon > 0 Then


                ' The explosion sequence runs only while m_Muteki_On is 0 and BonBon is set. This
                ' counter drives both the life loss here and the spin in DisplayJiki1_1_1.
                If 0 <= ch_Jiki1_1_BonBon_Cnt And ch_Jiki1_1_BonBon_Cnt <= 200 Then
                    ch_Jiki1_1_BonBon_Cnt += 1   'カウントアップ
                End If
                '
                If (ch_Jiki1_1_BonBon_Cnt = 21) Then   '爆発からサイドスクロール

                    ' The life is taken once per explosion, on count 21. If none remain, the
                    ' sequence is cleared at once, so the count-200 recovery below never runs and
                    ' Active becomes 2 instead.
                    m_Jiki_Suu -= 1   '自機　数
                    If m_Jiki_Suu = 0 Then   'ZERO
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0   '自機停止中

                        ch_Jiki1_1_Active = 2   '自機　消滅中

                        ch_GameOver_Scnt = 0
                    End If
                End If

                '開始時モードへ変換
                If ch_Jiki1_1_BonBon_Cnt >= 200 Then
                    ' On a surviving explosion, count 200 ends the sequence and adds one to
                    ' m_Bladesuu.
                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0   '自機停止中
                    m_Bladesuu += 1   'LESの本数
                End If
            End If
        End If
        '
    End Sub
    ''' <summary>
    ''' The ship is drawn only when m_Jiki_No is 1, as an 80×60 sprite whose top-left corner is at
    ''' Px, Py.
    ''' </summary>
    Private Sub DisplayJiki1_1_1(ByVal CanvasWork As Bitmap)

        '自機1-1               （本体？）
        If m_Jiki_No = 1 Then
            If Tenmetu = 1 Then
            Else

                '自機1-1               （本体×）
            End If
            ' m_Jiki_No -> 1、 2
            '
            '表示
            If 11 <= ch_Jiki1_1_BonBon_Cnt And ch_Jiki1_1_BonBon_Cnt <= 110 Then
                Dim g As Graphics
                Dim mtx As New Matrix()
                ' The pivot is the sprite centre, 40 and 30 pixels in from its corner. The angle
                ' grows 3.6 degrees per count, rounded to whole degrees. Count 36 gives 90
                ' degrees, and count 110 gives CInt(356.4) = 356, so the ship makes nearly one
                ' full turn over 100 frames.
                mtx.RotateAt(CSng(CInt(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11))), New Point(ch_Jiki1_1_Px + 40, ch_Jiki1_1_Py + 30))
                g = Graphics.FromImage(CanvasWork)
                ' The transform must be set before DrawImage, or the sprite is drawn unrotated.
                g.Transform = mtx
                g.DrawImage(PicJiki01.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 80, 60)
                ' A new Graphics is made for each call and disposed right away; the Matrix is
                ' disposed too.
                g.Dispose()
                mtx.Dispose()
            Else
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicJiki01.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 80, 60)
                g.Dispose()
            End If
        End If
    End Sub

    Private Sub InitJiki1_1Shot1_1()
        '自機1-1               （ビーム）
        '初期状態にする関数外だし

        '初期状態にする
        Dim i As Integer
        ' The loop includes ch_Jiki1_1_Shot1_1_MAX itself, so each array must hold MAX + 1
        ' entries.
        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            ' The parking coordinate is far outside the 0–800 by 0–670 range the ship is kept in.
            ch_Jiki1_1_Shot1_1_Px(i) = -5550   'ビームdg１－１  始点(x,y)
            ch_Jiki1_1_Shot1_1_Py(i) = -5550   'ビームdg１－１  始点(x,y)

            ch_Jiki1_1_Shot1_1_Dx(i) = 0   'ビームdg１－１  速度(x,y)
            ch_Jiki1_1_Shot1_1_Dy(i) = 0   'ビームdg１－１  速度(x,y)
            ch_Jiki1_1_Shot1_1_Active(i) = 0   'ビームdg１－１  使用可能? (0:なし, 1:あり)
            '
            ch_Jiki1_1_Shot1_1_Stf(i) = 0   'ステータスフラグA
            ch_Jiki1_1_Shot1_1_Ant(i) = 0   'アニメーション使用フレーム数	
            ch_Jiki1_1_Shot1_1_Drt(i) = 0   '回転
            ch_Jiki1_1_Shot1_1_Dr(i) = 0   '回転速度

            Dim i2 As Integer
            ' Stb holds one flag per beam and enemy pair, so its second dimension must reach
            ' ch_Teki1_1_MAX.
            For i2 = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(i, i2) = 0   'ステータスフラグＢ
            Next
        Next
        '
        ch_Jiki1_1_Shot1_1_Py_Ft = 0  'h始点(x,y)
        ch_Jiki1_1_Shot1_1_Py_St = 0  'h始点(x,y)
    End Sub

End Class
