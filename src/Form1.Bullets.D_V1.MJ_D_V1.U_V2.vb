' Spawns, steers, hit-tests and draws pools of enemy projectiles. Each projectile's state sits in
' parallel form-level arrays indexed by (enemy slot, projectile slot), and every step branches on
' the stage value m_Back_No. Init parks and deactivates every slot, and Set is called once per
' frame per enemy. Set advances a per-enemy counter and calls Put on fixed counter values. Put
' revives an inactive slot at a point on a circle around that enemy. Move runs the heading
' schedule, steps each active projectile along its heading, frees it when it leaves the field and
' flags a player hit. Draw renders each active projectile as a sprite rotated about its own
' centre.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    '敵11レベル1 旧目玉戦車 円の動き
    Private Sub DrawTeki1_1_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' Only a few enemy slots are drawn here, each with its own sprite. Stage 1 draws slots 0-2
        ' (32x10), 25-28 (38x16) and the boss slot ch_Teki1_1_MAX (80x60). Stage 2 draws slots 0-5
        ' (32x14) and the boss slot.
        Dim i As Integer
        Dim j As Integer
        Dim g As Graphics
        Dim rx As Integer
        Dim ry As Integer
        Dim matrix As Drawing2D.Matrix

        If m_Back_No = 1 Then
            For i = 0 To 2 Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        ' The rotation in degrees is 180 plus the heading, pivoting on the
                        ' projectile's (x,y). The sprite below is placed with its centre on that
                        ' same point, so it spins in place. For example, dr = π gives CInt(360),
                        ' which draws the sprite unrotated, and dr = 0 gives 180, which draws it
                        ' upside down. CInt rounds the angle to whole degrees.
                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))

                        ' A new Graphics is made for each projectile because its Transform holds
                        ' that one sprite's rotation. Both the Graphics and the Matrix are
                        ' disposed right after drawing, so none of them outlives the frame.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix


                        ' The destination rectangle is offset by half the sprite size (16, 5),
                        ' which centres the 32x10 image on the rotation pivot.
                        g.DrawImage(PicZak1_Val02.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 16), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 5)), New Size(32, 10)) _
                            , New Rectangle(New Point(0, 0), New Size(32, 10)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i

            For i = 25 To 28 Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix


                        g.DrawImage(PicZak12_Val02.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 8)), New Size(38, 16)) _
                            , New Rectangle(New Point(0, 0), New Size(38, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If

                Next j
            Next i
            'ボス用(個数に制限があり)
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                ' The boss slot uses the largest sprite, centred by offsets of 40 and 30 for its
                ' 80x60 size.
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicZak4_Robo0_3_Val05.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 40), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 30)), New Size(80, 60)) _
                        , New Rectangle(New Point(0, 0), New Size(80, 60)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i
        End If

        If m_Back_No = 2 Then

            ' Stage 2 widens the small-shot range to slots 0-5 and draws nothing for slots 25-28.
            For i = 0 To 5 Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix


                        g.DrawImage(PicZak1_1_1_Val00.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 16), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 7)), New Size(32, 14)) _
                            , New Rectangle(New Point(0, 0), New Size(32, 14)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i
            'ボス用(個数に制限があり)
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicZak4_Robo0_3_Val05.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 40), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 30)), New Size(80, 60)) _
                        , New Rectangle(New Point(0, 0), New Size(80, 60)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i
        End If

    End Sub
    '敵11レベル1 旧目玉戦車 直線の動き
    Private Sub InitTeki1_1_MJ_D_V1_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Every projectile slot of every enemy is parked at (3830, 355) with zero velocity and
        ' marked inactive. The parked x lies outside the -130..1410 range that Move treats as on
        ' the field. Each enemy's spawn counter is also zeroed.
        For i = 0 To ch_Teki1_1_MAX Step 1
            For j = 0 To 19 Step 1
                ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_MJ_D_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_D_V1_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(i) = 0
        Next i

    End Sub

    Private Sub PutTeki1_1_MJ_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is filled. Calling Put again on a projectile still in flight does
        ' not restart it.
        If ch_Teki1_1_MJ_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Only the boss slot gets a spawn position. For any other enemy slot, x and y keep
                ' whatever values they last held.
                If Kazu0 = ch_Teki1_1_MAX Then
                    'ボス1
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 326.0 * Math.Cos((174 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180.0)
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 326.0 * Math.Sin((174 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180.0)
                End If
            End If

            ' Stage 2 uses exactly the same spawn formula as stage 1.
            If m_Back_No = 2 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    'ボス1
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 326.0 * Math.Cos((174 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180.0)
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 326.0 * Math.Sin((174 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180.0)
                End If
            End If

            ' The speed is 9 on each axis and the starting heading is π. Move therefore first
            ' shifts x by 9*cos(π) = -9 per frame while y barely changes. Resetting drt to 0
            ' restarts the heading schedule in the Ptn1 helper.
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    Private Sub SetPtn5Teki1_1_MJ_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        ' Slot i fires when the enemy's counter equals 5*i, so the slots go out one every 5
        ' frames.
        If ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            Call PutTeki1_1_MJ_D_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' The counter is incremented before the checks, so after Init or a reset the first value
    ''' tested is 1. The checks therefore fire slots 1 to 19 at counter values 5 through 95.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No = 1 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) += 1

            If Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19 Step 1 'ボスの分は必要個数分
                    Call SetPtn5Teki1_1_MJ_D_V1_Val0_0_0(Kazu0, i)
                Next i
                ' The reset runs after the puts, so slot 19 still fires at 95 and the cycle
                ' repeats every 95 calls. A slot still flying when its turn comes is skipped by
                ' Put's inactive check.
                If ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 2 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) += 1

            If Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19 Step 1 'ボスの分は必要個数分
                    Call SetPtn5Teki1_1_MJ_D_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' drt is the projectile's frame count, raised by Move just before each call. On frames 1-3 the
    ''' heading is held at KakuDo0 degrees. On frames 4-13 it turns by KakuDo1 degrees per frame,
    ''' and on frames 14-400 by KakuDo2.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_D_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        If ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(ie0, ie1) = CDbl(KakuDo0) * Math.PI / 180.0
        End If

        If ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0
        End If

        If ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(ie0, ie1) += CDbl(KakuDo2) * Math.PI / 180.0
        End If

        ' drt is set to 3 rather than 0, so the next frame (4) goes on turning from the current
        ' heading instead of snapping back to KakuDo0. With Move's arguments (180, -0.2, -0.2),
        ' frames 4-400 turn 397 * -0.2 = -79.4°, leaving the heading at 100.6°.
        If ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(ie0, ie1) = 3
        End If

    End Sub

    Private Sub MoveTeki1_1_MJ_D_V1_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Every enemy slot and projectile slot is scanned, but only active projectiles are
        ' updated.
        For i = 0 To ch_Teki1_1_MAX Step 1
            For j = 0 To 19 Step 1
                If ch_Teki1_1_MJ_D_V1_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        'ボス用
                        If i = ch_Teki1_1_MAX Then
                            ' Only boss-slot projectiles advance their frame count and steer.
                            ' Other projectiles keep a fixed heading.
                            ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MoveTeki1_1_MJ_D_V1_Val0_0_0_Ptn1(i, j, 180, -0.2, -0.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        'ボス用
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MoveTeki1_1_MJ_D_V1_Val0_0_0_Ptn1(i, j, 180, -0.2, -0.2)
                            End If
                        End If

                    End If

                    ' The position steps along the heading, scaled separately by dx and dy. For
                    ' example, dr = π with dx = 9 moves x by -9 and y by about 0.
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) += (+ch_Teki1_1_MJ_D_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) += (+ch_Teki1_1_MJ_D_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(i, j)))

                    ' A projectile outside x -130..1410 or y -60..780 is parked at the Init values
                    ' and deactivated, which frees the slot for Put.
                    If ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) >= 1410 _
                    Or ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) >= 780 Then
                        ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_MJ_D_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_D_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_D_V1_Val0_0_0_active(i, j) = 0
                    End If

                    'あたり判定
                    If ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) > 0 Then
                        'ボンボン無しで何もない時は判定なし
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit test checks whether the projectile's centre falls in a 30x40
                            ' box at (Px+20..Px+50, Py+30..Py+70) relative to the player. A hit
                            ' only sets ch_Jiki1_1_BonBon to 1, and the projectile stays active.
                            If ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 _
                               And ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 _
                                   And ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Only boss-slot projectiles of this pool are drawn, with the 80x60 sprite. The rotation rule
    ''' is the same as in the first Draw, so the initial heading π draws the sprite unrotated.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        Dim j As Integer
        Dim g As Graphics
        Dim rx As Integer
        Dim ry As Integer
        Dim matrix As Drawing2D.Matrix

        If m_Back_No = 1 Then
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_MJ_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicZak4_Robo0_3_Val05.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) - 40), CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) - 30)), New Size(80, 60)) _
                            , New Rectangle(New Point(0, 0), New Size(80, 60)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i
        End If

        If m_Back_No = 2 Then
            'ボス用(個数に制限があり)
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                For j = 0 To 19 Step 1
                    If ch_Teki1_1_MJ_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix = New Drawing2D.Matrix()

                        matrix.RotateAt(CInt(180.0 + (ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(i, j) * 180.0 / Math.PI)), New Point(CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicZak4_Robo0_3_Val05.Image _
                            , New Rectangle(New Point(CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_x(i, j) - 40), CInt(ch_Teki1_1_MJ_D_V1_Val0_0_0_y(i, j) - 30)), New Size(80, 60)) _
                            , New Rectangle(New Point(0, 0), New Size(80, 60)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' This pool has 40 projectile slots per enemy instead of 20. The upper 20 slots are filled
    ''' alongside the lower 20 by Set_Put3.
    ''' </summary>
    Private Sub InitTeki1_1_U_V2_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Teki1_1_MAX Step 1
            For j = 0 To 39 Step 1
                ch_Teki1_1_U_V2_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_U_V2_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_U_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_U_V2_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_U_V2_Val0_0_0_cnt(i) = 0
        Next i

    End Sub

    Private Sub PutTeki1_1_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' As in the other Put, an active slot is left untouched.
        If ch_Teki1_1_U_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Only stage 1 and enemy slot 46 or the boss slot get a spawn position. The circle
                ' has radius 202 and angle 240 + 2*Rt1_4 - 2*Rt1_5 - 2*Rt1_6 + 2*Rt1_7 degrees,
                ' whose Rt terms have the opposite signs to the boss spawn above. With every Rt
                ' value at 0 the angle is 240°, giving offsets of about -101 in x and -174.9 in y.
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_U_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 202.0 * Math.Cos((240 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180.0)
                    ch_Teki1_1_U_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 202.0 * Math.Sin((240 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180.0)

                End If
            End If

            ' The speed is 14 on each axis. dr is not assigned here, so the heading carries over
            ' from the slot's last use, or 0 from Init, until a heading helper sets it.
            ch_Teki1_1_U_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_U_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_U_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    Private Sub Set_Put1_Teki1_1_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot ie1 fires when the counter equals 5 + 5*ie1, so slot 0 fires at 5 and slot 19 at
        ' 100.
        If ch_Teki1_1_U_V2_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1) Then
            Call PutTeki1_1_U_V2_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    Private Sub Set_Put3_Teki1_1_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' This uses the same timing as Set_Put1 but fires a pair, ie1 and 20+ie1, on the same
        ' frame. Both get the same spawn point because it depends only on the enemy slot.
        If ch_Teki1_1_U_V2_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1) Then
            Call PutTeki1_1_U_V2_Val0_0_0(Kazu0, ie1)
            Call PutTeki1_1_U_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
    End Sub

    Private Sub SetTeki1_1_U_V2_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        ' The firing pattern runs only on stage 1 for enemy slot 46 or the boss slot. Pairs go out
        ' at counter values 5, 10, ... 100.
        If m_Back_No = 1 And (Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_U_V2_Val0_0_0_cnt(Kazu0) += 1

            For i = 0 To 19 Step 1
                Call Set_Put3_Teki1_1_U_V2_Val0_0_0(Kazu0, i)
            Next i
            ' The reset comes at 200, so each 200-frame cycle fires for the first 100 frames and
            ' is quiet for the rest.
            If ch_Teki1_1_U_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_U_V2_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub

    Private Sub MovePtnTeki1_1_U_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        ' For drt 1-300 the heading is held at Suuji1 degrees, converted to radians each call. For
        ' example, 90 becomes π/2.
        If ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1) = CDbl(Suuji1) * Math.PI / 180.0
        End If

        ' Resetting drt to 0 means the next count of 1 starts the fixed-heading phase again.
        If ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    Private Sub MovePtnTeki1_1_U_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        ' This helper has two phases. For drt 1-5 it sets the heading to Suuji1, and for drt 6-300
        ' it adds Suuji2 degrees per call. For example, Suuji1 = 180 and Suuji2 = 1 reach 180 +
        ' 295 = 475° by drt 300.
        If ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1) = CDbl(Suuji1) * Math.PI / 180.0
        End If

        If ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0
        End If

        ' Unlike Ptn1, which resets to 3, this reset to 0 makes the next cycle snap the heading
        ' back to Suuji1.
        If ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

End Class
