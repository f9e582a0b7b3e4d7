' Draws the per-frame overlays onto a canvas bitmap: a shaking GAME OVER caption, four timed
' banner images, the gauge HUD, the remaining-lives display and the score lines. Every routine
' reads shared form fields such as m_GameTime, m_Back_No, m_Jiki_No and the BonBon counters. Each
' routine creates its own Graphics on CanvasWork and disposes it before returning. Banners are
' keyed to m_GameTime: each caller passes a start offset, and the image plays a 200-frame
' animation after it. DisplayGameOver1_1_1 is the only routine here that writes state, so calling
' it advances the game-over sequence.
Imports System.Media
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging        'MakeThumbnailイメージ
Imports System.Runtime.InteropServices      '構造体上で配列を展開するコードを利用


Partial Public Class Form1
    Inherits System.Windows.Forms.Form






    ''' <summary>
    ''' Runs only while ch_Jiki1_1_Active is 2 or more, and counts one step per call. The caption
    ''' shows for steps 1–40, the picture for the whole sequence, and the sequence ends at step 181.
    ''' </summary>
    Private Sub DisplayGameOver1_1_1(CanvasWork As Bitmap)
        If ch_Jiki1_1_Active >= 2 Then


            '演出時間のカウントアップ
            ch_GameOver_Scnt += 1

            If ch_GameOver_Scnt >= 1 And ch_GameOver_Scnt <= 40 Then     'GAME OVER 表示　40フレーム
                Dim Font As New Drawing.Font("Geneva", 32, Drawing.FontStyle.Bold)
                Dim sb As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                ' The difference of two Next(10) draws moves the caption by a fresh random amount
                ' around (530,300) on every frame, which makes it shake.
                Dim Point1 As New Point(530 + Rnd.Next(10) - Rnd.Next(10), 300 + Rnd.Next(10) - Rnd.Next(10))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawString("GAME OVER", Font, sb, Point1)
                g.Dispose()
                sb.Dispose()
                Font.Dispose()
            End If

            ' The game-over picture ignores the 40-step caption window and is drawn on every step
            ' of the sequence, but only for player 1.
            If m_Jiki_No = 1 Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver00.Image)
            End If

            ' Pins the counter at 183 rather than resetting it, then sets the active flag back to
            ' 1 and the lives to 10. If the flag is raised to 2 again without clearing the
            ' counter, the first call counts to 184 and lands straight back in this branch.
            If ch_GameOver_Scnt >= 181 Then
                ch_GameOver_Scnt = 183
                ch_Jiki1_1_Active = 1

                m_Jiki_Suu = 10
            End If

        End If
    End Sub


    ''' <summary>
    ''' The number passed is the offset before the banner's frames. Here the banner animates for
    ''' m_GameTime 8001–8200, and only on backgrounds 1 and 2.
    ''' </summary>
    Public Sub DisplayThankYou1_1_1(CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 2 Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_ThankYou00.Image, 8000)
        End If
    End Sub


    ''' <summary>
    ''' The clear banner plays for m_GameTime 7791–7990, on backgrounds 1 and 2 only.
    ''' </summary>
    Private Sub DisplayGameClear1_1_1(CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 2 Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameClear00.Image, 7790)
        End If
    End Sub

    ''' <summary>
    ''' The warning banner plays for m_GameTime 5801–6000, on backgrounds 1 and 2 only.
    ''' </summary>
    Private Sub DisplayGameWarning1_1_1(CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 2 Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameWarning00.Image, 5800)
        End If
    End Sub

    ''' <summary>
    ''' The start banner plays for m_GameTime 301–500, which is after the HUD, lives and score
    ''' appear at frame 201.
    ''' </summary>
    Private Sub DisplayGameStart1_1_1(CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 2 Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameStart00.Image, 300)
        End If
    End Sub

    ''' <summary>
    ''' Same three phases as Draw_2DTextCg1_1_1 but without spinning. The image grows out of
    ''' (640,360), holds at 400x200, then shrinks back into the same point. Outside offset+1 to
    ''' offset+200 nothing is drawn.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_0(CanvasWork As Bitmap, ImageCg As Image, Suu200 As Integer)
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            'ズーム 中央開始

            Dim FromMatrix As New Drawing2D.Matrix
            ' A zero-degree RotateAt leaves the matrix as identity, so setting it as the Transform
            ' changes nothing in the drawing.
            FromMatrix.RotateAt(0, New Point(640, 360))
            Dim G As Graphics = Graphics.FromImage(CanvasWork)
            G.Transform = FromMatrix

            ' With k = m_GameTime-(1+offset), the box is (640-5.55k, 360-2.75k, 11.1k, 5.5k). At
            ' k=0 it is empty at the centre. At k=35 it rounds to (446,264,388,192), so the next
            ' phase's 400x200 box is a small jump up from there.
            G.DrawImage(ImageCg,
            CInt(640 - 5.55 * (m_GameTime - (1 + Suu200))),
            CInt(360 - 2.75 * (m_GameTime - (1 + Suu200))),
            CInt(11.1 * (m_GameTime - (1 + Suu200))),
            CInt(5.5 * (m_GameTime - (1 + Suu200))))
            G.Dispose()
            FromMatrix.Dispose()
        End If

        ' The hold phase lasts 127 frames at a fixed box centred on (640,360).
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then
            Dim G As Graphics = Graphics.FromImage(CanvasWork)

            G.DrawImage(ImageCg,
                440,
                260,
                400,
                200)
            G.Dispose()
        End If


        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            'ズーム 中央終了
            Dim FromMatrix As New Drawing2D.Matrix
            FromMatrix.RotateAt(0, New Point(640, 360))
            Dim G As Graphics = Graphics.FromImage(CanvasWork)
            G.Transform = FromMatrix

            ' With k = m_GameTime-(164+offset), the box at k=36 rounds to (640,359,0,2), which is
            ' effectively gone at the centre.
            G.DrawImage(ImageCg,
            CInt(440 + 5.55 * (m_GameTime - (164 + Suu200))),
            CInt(260 + 2.75 * (m_GameTime - (164 + Suu200))),
            CInt(400 - 11.1 * (m_GameTime - (164 + Suu200))),
            CInt(200 - 5.5 * (m_GameTime - (164 + Suu200))))
            G.Dispose()
            FromMatrix.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Spinning version of the zoom. The image turns 10 degrees per frame about (640,360) while
    ''' growing, sits still during the hold, then turns the other way at 10 degrees per frame while
    ''' shrinking.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_1(CanvasWork As Bitmap, ImageCg As Image, Suu200 As Integer)
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then
            '中央で回転 ズーム 中央開始

            Dim FromMatrix As New Drawing2D.Matrix
            '右回転
            FromMatrix.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))

            Dim G As Graphics = Graphics.FromImage(CanvasWork)
            ' The Transform must be set before DrawImage because it applies only to drawing that
            ' follows it on this Graphics.
            G.Transform = FromMatrix

            ' By k=35 the angle is 350 degrees. The hold phase draws with no transform, so the
            ' image snaps the last 10 degrees to upright as well as jumping to full size.
            G.DrawImage(ImageCg,
            CInt(640 - 5.55 * (m_GameTime - (1 + Suu200))),
            CInt(360 - 2.75 * (m_GameTime - (1 + Suu200))),
            CInt(11.1 * (m_GameTime - (1 + Suu200))),
            CInt(5.5 * (m_GameTime - (1 + Suu200))))
            G.Dispose()
            FromMatrix.Dispose()
        End If

        ' A fresh Graphics starts with an identity transform, so the held banner is drawn
        ' axis-aligned.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then
            Dim G As Graphics = Graphics.FromImage(CanvasWork)

            G.DrawImage(ImageCg,
                440,
                260,
                400,
                200)
            G.Dispose()
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            '中央で回転 ズーム 中央終了

            Dim FromMatrix As New Drawing2D.Matrix

            '左回転
            FromMatrix.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))

            Dim G As Graphics = Graphics.FromImage(CanvasWork)
            G.Transform = FromMatrix

            G.DrawImage(ImageCg,
            CInt(440 + 5.55 * (m_GameTime - (164 + Suu200))),
            CInt(260 + 2.75 * (m_GameTime - (164 + Suu200))),
            CInt(400 - 11.1 * (m_GameTime - (164 + Suu200))),
            CInt(200 - 5.5 * (m_GameTime - (164 + Suu200))))
            G.Dispose()
            FromMatrix.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Draws the HUD from frame 201 on, and only while m_Gage_On is 1. The dial, life bar and time
    ''' bar are drawn only for player 1. The shot, BladeCircle and BAKUHATU bars along y=680 are
    ''' drawn for every player.
    ''' </summary>
    Private Sub Draw_Gage1_1_1(CanvasWork As Bitmap)
        If m_GameTime >= 200 + 1 Then


            If m_Gage_On = 1 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)

                'ゲージの表示 Live  と　SHOT

                If m_Jiki_No = 1 Then
                    ' Suu20 shifts the whole player-1 block 20 px down; every y value in this
                    ' block adds it.
                    Dim Suu20 As Integer = 20
                    Dim pnC1 As New Pen(Color.Yellow, 2)
                    g.DrawEllipse(pnC1, 15, 25 + Suu20, 110, 110)
                    g.DrawEllipse(pnC1, 20, 30 + Suu20, 100, 100)
                    Dim pnC2 As New Pen(Color.Yellow, 10)
                    g.DrawEllipse(pnC2, 30, 40 + Suu20, 80, 80)
                    ' The needle is 50 px long from (70,100). Its angle starts at 3π/2 radians and
                    ' gains 1.8 degrees per BonBon count, so 200 counts make a full turn. At count
                    ' 0 the tip is at (70,50), pointing up. At count 50 it is at (120,100),
                    ' pointing right.
                    g.DrawLine(pnC1, 70, 80 + Suu20, CInt(70 + 50 * Math.Cos(4.71238898038469 + 1.8 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)), CInt(80 + Suu20 + 50 * Math.Sin(4.71238898038469 + 1.8 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)))

                    Dim FontLife As New Drawing.Font("Geneva", 12, Drawing.FontStyle.Bold)
                    Dim sbLife As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                    Dim locationLife As New Point(130, 50 + Suu20)
                    g.DrawString("JIKI LIFE", FontLife, sbLife, locationLife)

                    '表示枠
                    Dim pnLife1 As New Pen(Color.DarkOrange, 16)
                    ' The orange frame line spans x 130–250. The yellow bar drawn over it shares
                    ' its width and y, so the orange shows where the bar is short.
                    g.DrawLine(pnLife1, 130, 80 + Suu20, 250, 80 + Suu20)

                    'ゲージ表示
                    Dim pnLife2 As New Pen(Color.Yellow, 16)
                    ' For counts 0–100 the bar shrinks 1.2 px per count from x 250 toward 130;
                    ' count 50 ends it at 190. For counts 101–200 it grows back from 130 and
                    ' reaches 249 at 200. Any count outside 0–200 shows only the empty frame.
                    If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 100 Then
                        g.DrawLine(pnLife2, 130, 80 + Suu20, CInt(250 - 1.2 * (ch_Jiki1_1_BonBon_Cnt - 0)), 80 + Suu20)
                    End If
                    If ch_Jiki1_1_BonBon_Cnt >= 101 And ch_Jiki1_1_BonBon_Cnt <= 200 Then
                        g.DrawLine(pnLife2, 130, 80 + Suu20, CInt(130 + 1.2 * (ch_Jiki1_1_BonBon_Cnt - 101)), 80 + Suu20)
                    End If

                    Dim FontTime As New Drawing.Font("Geneva", 12, Drawing.FontStyle.Bold)
                    Dim sbTime As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                    Dim locationTime As New Point(330, 50 + Suu20)
                    g.DrawString("GAME TIME", FontTime, sbTime, locationTime)

                    '表示枠
                    Dim pnTime1 As New Pen(Color.DarkOrange, 12)
                    ' The time frame spans x 320–650 and is 12 px thick; the 4 px bar inside it
                    ' starts at x 330.
                    g.DrawLine(pnTime1, 320, 80 + Suu20, 650, 80 + Suu20)

                    'ゲージ表示
                    Dim pnTime2 As New Pen(Color.Yellow, 4)
                    ' The bar gains 1 px per 100 frames of m_GameTime: at frame 8000 it ends at x
                    ' 410. It reaches the frame's right end (650) at frame 32000 and keeps growing
                    ' past it after that.
                    g.DrawLine(pnTime2, 330, 80 + Suu20, CInt(330 + 0.01 * m_GameTime), 80 + Suu20)

                    Dim FontProcess As New Drawing.Font("Geneva", 10, Drawing.FontStyle.Bold)
                    Dim sbProcess As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                    Dim locationProcess As New Point(330, 90 + Suu20)
                    g.DrawString("PROCESS", FontProcess, sbProcess, locationProcess)
                    sbProcess.Dispose()
                    FontProcess.Dispose()
                    pnTime2.Dispose()
                    pnTime1.Dispose()
                    sbTime.Dispose()
                    FontTime.Dispose()
                    pnLife2.Dispose()
                    pnLife1.Dispose()
                    sbLife.Dispose()
                    FontLife.Dispose()
                    pnC2.Dispose()
                    pnC1.Dispose()
                End If

                Dim Font1 As New Drawing.Font("Geneva", 10, Drawing.FontStyle.Bold)
                Dim sb1 As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                Dim location1 As New Point(200, 650)
                ' VB's Str reserves a sign position, so positive values are shown with a leading
                ' space after the colon.
                g.DrawString("SHOT : " + Str(ch_Jiki1_1_Shot1_1_Py_St), Font1, sb1, location1)

                '表示枠
                Dim pn3 As New Pen(Color.Red, 16)
                g.DrawLine(pn3, 200, 680, 398, 680)

                'ゲージ表示
                Dim pn3a As New Pen(Color.Yellow, 16)

                ' Shot values 1–48 grow the bar 4 px per step from x 200, to 388 at 48. Values
                ' 49–98 shrink it from 400, to 204 at 98. Any other value leaves only the red
                ' frame showing.
                If ch_Jiki1_1_Shot1_1_Py_St >= 1 And ch_Jiki1_1_Shot1_1_Py_St <= 48 Then
                    g.DrawLine(pn3a, 200, 680, 200 + (4 * (ch_Jiki1_1_Shot1_1_Py_St - 1)), 680)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St >= 49 And ch_Jiki1_1_Shot1_1_Py_St <= 98 Then
                    g.DrawLine(pn3a, 200, 680, 400 - (4 * (ch_Jiki1_1_Shot1_1_Py_St - 49)), 680)
                End If


                Dim Font2 As New Drawing.Font("Geneva", 10, Drawing.FontStyle.Bold)
                Dim sb2 As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                Dim location2 As New Point(470, 650)
                g.DrawString("BladeCircle : " + Str(ch_Jiki1_1_BonBon_Cnt), Font2, sb2, location2)

                '表示枠
                Dim pn4 As New Pen(Color.Magenta, 16)
                g.DrawLine(pn4, 470, 680, 590, 680)

                'ゲージ表示のライトノベル
                Dim pn5 As New Pen(Color.Yellow, 16)
                ' BladeCircle counts 0–60 grow the bar 2 px per count, up to x 590 at 60. Counts
                ' 61–110 shrink it from 590 by 2.4 px per count, down to 472 at 110.
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 60 Then
                    g.DrawLine(pn5, 470, 680, 470 + (2 * (ch_Jiki1_1_BonBon_Cnt)), 680)
                End If
                If ch_Jiki1_1_BonBon_Cnt >= 61 And ch_Jiki1_1_BonBon_Cnt <= 110 Then
                    g.DrawLine(pn5, 470, 680, CInt(590 - (2.4 * (ch_Jiki1_1_BonBon_Cnt - 61))), 680)
                End If

                'ゲージの色は、Red　と　Magenta　で出す。
                Dim Font3 As New Drawing.Font("Geneva", 12, Drawing.FontStyle.Bold)
                Dim sb3 As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                Dim location3 As New Point(1000, 650)
                '表示枠
                Dim pn8 As New Pen(Color.Red, 24)
                ' The red frame is 24 px thick against the 16 px magenta bars, so a red border
                ' stays visible above and below them.
                g.DrawLine(pn8, 990, 680, 1190, 680)

                'ゲージ表示のライトノベル
                Dim pn9 As New Pen(Color.Magenta, 16)

                ' The loop covers indices 0 through ch_Teki1_1_MAX inclusive. Every enemy's bar
                ' goes on the same line, and the label is redrawn at the same spot, so the bars
                ' overprint and the longest one is what shows.
                For pnum1 As Integer = 0 To ch_Teki1_1_MAX
                    g.DrawString("BAKUHATU", Font3, sb3, location3)
                    ' Counts 0–10 grow 18 px per count to x 1180. Counts 11–20 shrink from 1180,
                    ' down to 1018 at 20.
                    If ch_Teki1_1_BonBon_Cnt(pnum1) >= 0 And ch_Teki1_1_BonBon_Cnt(pnum1) <= 10 Then
                        g.DrawLine(pn9, 1000, 680, 1000 + (18 * ch_Teki1_1_BonBon_Cnt(pnum1)), 680)
                    End If
                    If ch_Teki1_1_BonBon_Cnt(pnum1) >= 11 And ch_Teki1_1_BonBon_Cnt(pnum1) <= 20 Then
                        g.DrawLine(pn9, 1000, 680, 1180 - (18 * (ch_Teki1_1_BonBon_Cnt(pnum1) - 11)), 680)
                    End If
                Next
                pn9.Dispose()
                pn8.Dispose()
                sb3.Dispose()
                Font3.Dispose()
                pn5.Dispose()
                pn4.Dispose()
                sb2.Dispose()
                Font2.Dispose()
                pn3a.Dispose()
                pn3.Dispose()
                sb1.Dispose()
                Font1.Dispose()


                ' Every brush, pen and font above is disposed before the Graphics itself.
                g.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Numeric form of the lives display, used when there are too many lives to show as icons.
    ''' Suu600 shifts it horizontally, and the y of 26 matches the icon row's label.
    ''' </summary>
    Private Sub Draw_Ptn_JikiSuu1_1_1(CanvasWork As Bitmap, Suu600 As Integer)          'JIKIの残数表示　ON/OFF
        If m_Jiki_No = 1 Then

            Dim Font As New Drawing.Font("Geneva", 6, Drawing.FontStyle.Bold)
            Dim sb As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
            Dim point6 As New Point(52 + Suu600, 26)
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawString("JIKI SUU : ▶ * " + Str(m_Jiki_Suu), Font, sb, point6)
            g.Dispose()
            sb.Dispose()
            Font.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Shows the remaining lives from frame 201 on, on backgrounds 1 and 2, while
    ''' m_Jiki_Suu_Gage_On is 1. Counts 7–50000 use the numeric text, and 1–6 draw that many icons.
    ''' Zero shows only the label. Any other value shows nothing.
    ''' </summary>
    Private Sub DrawJikiSuu1_1_1(CanvasWork As Bitmap, Suu600 As Integer)          'JIKIの残数表示　ON/OFF
        If m_Back_No = 1 Or m_Back_No = 2 Then
            If m_GameTime >= 200 + 1 Then
                If m_Jiki_Suu_Gage_On = 1 Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    'タイトル画面終了後

                    'プレイヤーの残機数表示
                    '使われる変数  m_jiki_suu
                    If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 50000 Then
                        ' Draw_Ptn_JikiSuu1_1_1 draws on its own Graphics; the Graphics opened
                        ' here is still used below for the label check.
                        Draw_Ptn_JikiSuu1_1_1(CanvasWork, Suu600)
                    End If

                    If m_Jiki_Suu = 6 Then     'JIKI残数　６個
                        '右側に表示

                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)

                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(200 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If
                    If m_Jiki_Suu = 5 Then     'JIKI残数　５個
                        '右側に表示

                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)

                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)


                    End If
                    If m_Jiki_Suu = 4 Then     'JIKI残数　４個
                        '右側に表示

                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)


                    End If
                    If m_Jiki_Suu = 3 Then     'JIKI残数　３個
                        '右側に表示
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)

                    End If

                    If m_Jiki_Suu = 2 Then     'JIKI残数　２個
                        '右側に表示
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If
                    ' Only the first of the six icon slots is filled when one life remains.
                    If m_Jiki_Suu = 1 Then     'JIKI残数　１個
                        'DrawImage(ByVal image As Image, ByVal destRect As Rectangle, ByVal srcRect As Rectangle, ByVal srcUnit As GraphicsUnit)
                        'image 	描画する画像です。
                        'destRect 	描画先の長方形です。
                        'srcRect 	描画する画像部分の長方形です。
                        'srcUnit 	srcRect パラメータに使用する測定単位です。
                        'srcUit=GraphicsUnit.pixel
                        '右側に表示
                        g.DrawImage(PicJikiSuu123.Image, New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), GraphicsUnit.Pixel)
                    End If

                    ' The label is only for player 1, so other players' icons appear without a
                    ' title.
                    If m_Jiki_No = 1 Then
                        '残数表示の""タイトルを表示
                        Dim Font As New Drawing.Font("Geneva", 6, Drawing.FontStyle.Bold)
                        Dim sb As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                        Dim point6 As New Point(52 + Suu600, 26)

                        ' The label is limited to 0–6 because for 7 and above
                        ' Draw_Ptn_JikiSuu1_1_1 already writes a longer caption at the same point,
                        ' which would otherwise be overprinted.
                        If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then
                            g.DrawString("JIKI SUU : ", Font, sb, point6)
                        End If                '2行目に表示（１行StartGameと被る）()
                        sb.Dispose()
                        Font.Dispose()
                    End If
                    g.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the current score and the high score as two small lines at y 13 and 22, from frame
    ''' 201 on, on backgrounds 1 and 2 while m_Score_On is 1. Str gives each number a leading space.
    ''' </summary>
    Private Sub DisplayScore1_1_1(CanvasWork As Bitmap)
        If m_Back_No = 1 Or m_Back_No = 2 Then
            If m_GameTime >= 200 + 1 Then
                If m_Score_On = 1 Then
                    'タイトル画面の終了後
                    '2箇所。
                    '1Pスコアー

                    Dim Font As New Drawing.Font("Geneva", 6, Drawing.FontStyle.Bold)
                    Dim sb As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                    Dim point6 As New Point(52, 13)
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawString("1P SCORE : " + Str(m_Score), Font, sb, point6)

                    '1Pハイスコアー
                    Dim sb2 As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
                    Dim point62 As New Point(52, 22)
                    g.DrawString("1P HISCORE : " + Str(m_HiScore), Font, sb2, point62)
                    g.Dispose()
                    sb2.Dispose()
                    sb.Dispose()
                    Font.Dispose()

                End If
            End If
        End If
    End Sub

End Class
