' Animates and draws several sprite effects onto a canvas bitmap, all driven by shared form
' fields: a BladeCircle sprite, a pool of Bakuhatuen particles, a grid of Item1_1 pickups, and the
' reset of the Teki1_1 arrays. ch_Jiki1_1_BonBon_Cnt acts as a frame clock: it picks the blade's
' grow, spin and shrink phases and opens the window in which particles spawn. Items spawn when a
' Teki1_1 entry's ch_Teki1_1_BonBon_Cnt equals 18. Each Init routine parks its objects far outside
' the 1280x720 frame and clears their flags, each Move routine advances one frame, and each
' Display routine draws whatever Move left active.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '実体弾1_1_BladeCircle-----------------ブレードサークル-----------------
    '実体弾1_1_BladeCircleを描く
    Private Sub Draw_Ptn_Jiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image, ByVal Kakudo As Double)
        Dim g As Graphics
        Dim m As Matrix

        ' The frame counter splits the animation into three phases: 1-10 grows the sprite, 11-110
        ' spins it at full size, and 111-120 shrinks it. Any other count draws nothing.
        If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
            '上から出てくる
            g = Graphics.FromImage(CanvasWork)
            ' The destination grows by 42x10 px per step while its top rises 5 px per step, and
            ' its left edge stays fixed. At count 1 the size is 0x0. At count 10 it is 378x90 with
            ' its top at Py+30-45, just short of the full 420x100 used in the next phase.
            g.DrawImage(Img, New Rectangle((New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 5 * (ch_Jiki1_1_BonBon_Cnt - 1))), New Size(42 * (ch_Jiki1_1_BonBon_Cnt - 1), 10 * (ch_Jiki1_1_BonBon_Cnt - 1))), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
            g.Dispose()
        End If

        ' The Matrix pivots at (Px+40, Py+30), which is 40 px left of the sprite's left edge, so
        ' the image sweeps around that point instead of spinning in place. The angle is in
        ' degrees, and CInt rounds it to a whole number. With Kakudo 3.6, count 12 gives 3.6,
        ' which rounds to 4, and count 110 gives 356.4, which rounds to 356, so the 100 frames
        ' make almost one full turn.
        If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then
            '回転する
            m = New Matrix()
            '回転中心を指定する
            m.RotateAt(CInt(Kakudo * (ch_Jiki1_1_BonBon_Cnt - 11)), New Point(ch_Jiki1_1_Px + 40, ch_Jiki1_1_Py + 30))

            ' The Graphics object takes the transform before drawing, so only this phase's drawing
            ' is rotated. Both objects are disposed each frame because they are recreated on every
            ' call.
            g = Graphics.FromImage(CanvasWork)
            'Matrixオブジェクトを設定する
            g.Transform = m

            ' Full 420x100 size, with the top at Py-20. This is where the growth phase ends and
            ' where the shrink phase begins.
            g.DrawImage(Img, New Rectangle((New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 50)), New Size(420, 100)), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
            g.Dispose()
            m.Dispose()
        End If

        If ch_Jiki1_1_BonBon_Cnt >= 111 And ch_Jiki1_1_BonBon_Cnt <= 120 Then
            '下へ消える
            g = Graphics.FromImage(CanvasWork)
            ' This mirrors the growth phase. Size drops 42x10 per step and the top moves down 5 px
            ' per step. At count 120 the sprite is 42x10 at Py+25, and nothing is drawn after
            ' that.
            g.DrawImage(Img, New Rectangle((New Point(ch_Jiki1_1_Px + 80, ch_Jiki1_1_Py + 30 - 50 + 5 * (ch_Jiki1_1_BonBon_Cnt - 111))), New Size(420 - 42 * (ch_Jiki1_1_BonBon_Cnt - 111), 100 - 10 * (ch_Jiki1_1_BonBon_Cnt - 111))), New Rectangle(New Point(0, 0), New Size(420, 100)), GraphicsUnit.Pixel)
            g.Dispose()
        End If

    End Sub

    '実体弾1_1_BladeCircleを表示する
    Private Sub DisplayJiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap)

        ' The blade is drawn only when m_Muteki_On is 0 and m_Jiki_No is 1, with a step of 3.6
        ' degrees per frame.
        If m_Muteki_On = 0 Then
            If m_Jiki_No = 1 Then
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_1_Bld1_1_1.Image, 3.6)
            End If
        End If

    End Sub

    'Jiki1_1_Bakuhatuen1_1_0-----------------爆発炎-----------------
    'Jiki1_1_Bakuhatuen1_1_0を初期化する
    Private Sub InitJiki1_1_Bakuhatuen1_1_0()
        ' Parks every particle at (-2550, -3550), far outside the frame, with zero velocity and
        ' angle and marked inactive. The loop is inclusive, so the arrays need indices 0 to
        ' ch_Jiki1_1_Bakuhatuen1_1_0_MAX.
        Dim I1_1_0 As Integer

        For I1_1_0 = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(I1_1_0) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(I1_1_0) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dr(I1_1_0) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 0
        Next

        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0

    End Sub

    'Jiki1_1_Bakuhatuen1_1_0を動かす
    Private Sub MoveJiki1_1_Bakuhatuen1_1_0()
        Dim I1_1_0 As Integer

        ' Each frame, every slot may spawn, then every active slot moves, then it is retired once
        ' it leaves the frame.
        For I1_1_0 = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX

            ' Spawning happens only while the blade counter is between 10 and 40 and
            ' ch_Jiki1_1_Active is at least 2. In that window, every inactive slot is refilled, so
            ' a particle that left the frame can spawn again before count 40.
            If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 0 And ch_Jiki1_1_Active >= 2 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) = ch_Jiki1_1_Px + 60
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) = ch_Jiki1_1_Py + 25
                    ' The base x step is the sum of two random draws plus 8, so it is at least 8.
                    ' The base y step is one draw minus another minus 8, which pushes it negative
                    ' on average.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(I1_1_0) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) + Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) + 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(I1_1_0) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 1
                End If
            End If


            If ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 1 Then
                ' drt counts frames since spawn or since the last wrap. It also adds to the step
                ' size below, so particles speed up over time.
                ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) += 1

                ' Slots 0-63 turn their heading by 18 degrees (pi/10 radians) per frame while drt
                ' is between 1 and 180. At 181, drt wraps to 0 and the next frame starts again at
                ' 1.
                If I1_1_0 >= 0 And I1_1_0 <= 63 Then
                    '味方
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) <= 180 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(I1_1_0) += (Math.PI * 2) / 360 * 18
                    End If
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) = 0
                    End If
                End If

                ' Slots in this range turn by the same 18 degrees per frame in the opposite
                ' direction.
                If I1_1_0 >= ch_Teki1_1_Bakuhatuen1_1_0_MAX And I1_1_0 <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                    '自機
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) <= 180 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(I1_1_0) -= (Math.PI * 2) / 360 * 18
                    End If
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) = 0
                    End If
                End If

                ' Each step is the base velocity plus drt plus noise from -19 to +19, projected
                ' along the heading dr. Example: dx 20, drt 1, zero noise and dr = pi/10 give an x
                ' step of CInt(21 * cos(0.314)), which is 20.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) += CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dx(I1_1_0) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) + Rnd.Next(20) - Rnd.Next(20)) * Math.Cos(ch_Jiki1_1_Bakuhatuen1_1_0_dr(I1_1_0)))
                ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) += CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dy(I1_1_0) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(I1_1_0) + Rnd.Next(20) - Rnd.Next(20)) * Math.Sin(ch_Jiki1_1_Bakuhatuen1_1_0_dr(I1_1_0)))

                ' A zero base step is replaced with -20, so the next frame still has a nonzero
                ' base motion on that axis.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(I1_1_0) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(I1_1_0) = -20
                End If

                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(I1_1_0) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(I1_1_0) = -20
                End If

                ' The slot is retired once it is more than 100 px outside the B1280 x B720 area.
                ' Retired slots are parked at the same spot Init uses.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) >= B1280 + 100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) >= B720 + 100 Then
                    'フレーム外に出ると消える
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 0
                End If
            End If
        Next

    End Sub

    'Jiki1_1_Bakuhatuen1_1_0を表示する
    Private Sub DisplayJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        Dim I1_1_0 As Integer
        Dim g As Graphics

        'Jiki1_1_Bakuhatuen1_1_0を表示する
        For I1_1_0 = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(I1_1_0) = 1 Then
                ' Only active particles whose bonbon flag is 0 are drawn, and only when m_Back_No
                ' is at least 1.
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(I1_1_0) = 0 Then

                    If m_Back_No >= 1 Then


                        ' Index bands choose both the 80x80 source cell in PicZbak5bb (x offsets
                        ' 80, 160, 240 or 400) and the destination size (20, 40, 60 or 80 px).
                        ' Higher bands draw larger cells. Subtracting half the size centres each
                        ' sprite on the particle's position.
                        If I1_1_0 >= 0 And I1_1_0 <= 15 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 10)), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 16 And I1_1_0 <= 31 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 20)), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 32 And I1_1_0 <= 47 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 30)), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 48 And I1_1_0 <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 40)), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        ' The upper bands repeat the same cell and size progression for the second
                        ' group of slots. An index outside every band is still moved but is not
                        ' drawn.
                        If I1_1_0 >= 65 And I1_1_0 <= 79 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 10)), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 80 And I1_1_0 <= 96 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 20)), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 98 And I1_1_0 <= 109 Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 30)), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                        If I1_1_0 >= 110 And I1_1_0 <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then

                            g = Graphics.FromImage(CanvasWork)

                            g.DrawImage(PicZbak5bb.Image, New Rectangle((New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(I1_1_0) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(I1_1_0) - 40)), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()
                        End If

                    End If

                End If
            End If
        Next

    End Sub

    'Item1_1_アイテムの初期化
    Private Sub InitItem1_1()
        ' Item slots are indexed by Teki1_1 entry and by fan slot 0-8, so each entry owns nine
        ' items.
        Dim I1_1_0 As Integer
        Dim J1_1_0 As Integer

        For I1_1_0 = 0 To ch_Teki1_1_MAX
            For J1_1_0 = 0 To 8
                ' Parks each item at (-5550, 5550). That position fails the frame test in
                ' MoveItem1_1, which keeps parked items inactive.
                ch_Item1_1_x(I1_1_0, J1_1_0) = -5550
                ch_Item1_1_y(I1_1_0, J1_1_0) = 5550
                ch_Item1_1_dx(I1_1_0, J1_1_0) = 0
                ch_Item1_1_dy(I1_1_0, J1_1_0) = 0
                ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) = 0
                ch_Item1_1_cn1_1(I1_1_0, J1_1_0) = 0
                ch_Item1_1_drt1_1(I1_1_0, J1_1_0) = 0
                ch_Item1_1_dr1_1(I1_1_0, J1_1_0) = 0
                ch_Item1_1_acnt(I1_1_0, J1_1_0) = 0
                ch_Item1_1_acn(I1_1_0, J1_1_0) = 0
                ch_Item1_1_Active(I1_1_0, J1_1_0) = 0
                ch_Item1_1_Active2(I1_1_0, J1_1_0) = 0
            Next

        Next

        ' ch_Item1_1_Jiki1_1_Speed is the speed bonus that collecting items builds up; it starts
        ' at 0.
        ch_Item1_1_Jiki1_1_Speed = 0

    End Sub

    'Item1_1_アイテムを動かす
    Private Sub MoveItem1_1()
        Dim I1_1_0 As Integer
        Dim J1_1_0 As Integer

        For I1_1_0 = 0 To ch_Teki1_1_MAX
            For J1_1_0 = 0 To 8
                ' Spawning requires item level 5 and m_Itemu_On = 1. The Teki1_1 counter must
                ' equal exactly 18, so all nine slots of that entry spawn on the same frame.
                If m_Item_Level = 5 Then
                    If ch_Item1_1_Active(I1_1_0, J1_1_0) = 0 And ch_Teki1_1_BonBon_Cnt(I1_1_0) = 18 Then

                        If m_Itemu_On = 1 Then
                            ' The item appears at the Teki1_1 position shifted by (-1, +7), with
                            ' its heading preset to pi.
                            ch_Item1_1_x(I1_1_0, J1_1_0) = ch_Teki1_1_Px(I1_1_0) + -1
                            ch_Item1_1_y(I1_1_0, J1_1_0) = ch_Teki1_1_Py(I1_1_0) + 7
                            ch_Item1_1_dx(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_dy(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_cn1_1(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_drt1_1(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_dr1_1(I1_1_0, J1_1_0) = Math.PI
                            ch_Item1_1_acnt(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_acn(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_Active2(I1_1_0, J1_1_0) = 0
                            ch_Item1_1_Active(I1_1_0, J1_1_0) = 1
                        End If


                    End If
                End If

                If ch_Item1_1_Active(I1_1_0, J1_1_0) = 1 Then
                    ch_Item1_1_drt1_1(I1_1_0, J1_1_0) += 1

                    ' For frames 1-15, each slot takes a fixed fan offset added to the direction
                    ' toward the target.
                    If ch_Item1_1_drt1_1(I1_1_0, J1_1_0) >= 1 And ch_Item1_1_drt1_1(I1_1_0, J1_1_0) <= 15 Then

                        ' The speed is 8 + m_Back_No on each axis.
                        If I1_1_0 >= 0 And I1_1_0 <= ch_Teki1_1_MAX Then
                            ch_Item1_1_dx(I1_1_0, J1_1_0) = 8 + m_Back_No
                            ch_Item1_1_dy(I1_1_0, J1_1_0) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(I1_1_0, J1_1_0) = 8
                            ch_Item1_1_dy(I1_1_0, J1_1_0) = 8
                        End If

                        ' The Atan2 term is the direction from the point (Px+25-16, Py+30-8) to
                        ' the item, and adding pi turns it toward that point. For odd m_Back_No
                        ' the offsets run from -80 to +80 degrees in 20-degree steps: slot 0 is
                        ' -80 and slot 8 is +80. For even m_Back_No the fan is twice as wide, -160
                        ' to +160 in 40-degree steps.
                        If J1_1_0 >= 0 And J1_1_0 <= 8 Then
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                ch_Item1_1_dr1_1(I1_1_0, J1_1_0) = 20 * J1_1_0 * Math.PI / 180 - 80 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Item1_1_y(I1_1_0, J1_1_0) - (ch_Jiki1_1_Py + 30) + 8, ch_Item1_1_x(I1_1_0, J1_1_0) - (ch_Jiki1_1_Px + 25) + 16)
                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                ch_Item1_1_dr1_1(I1_1_0, J1_1_0) = 40 * J1_1_0 * Math.PI / 180 - 160 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Item1_1_y(I1_1_0, J1_1_0) - (ch_Jiki1_1_Py + 30) + 8, ch_Item1_1_x(I1_1_0, J1_1_0) - (ch_Jiki1_1_Px + 25) + 16)
                            End If
                        End If
                    End If

                    ' For frames 16-120 the fan offset is dropped and the item homes straight at
                    ' the target each frame. Entries 0-55 get the m_Back_No speed bonus; higher
                    ' entries move at 8.
                    If ch_Item1_1_drt1_1(I1_1_0, J1_1_0) >= 16 And ch_Item1_1_drt1_1(I1_1_0, J1_1_0) <= 120 Then

                        If I1_1_0 >= 0 And I1_1_0 <= 55 Then
                            ch_Item1_1_dx(I1_1_0, J1_1_0) = 8 + m_Back_No
                            ch_Item1_1_dy(I1_1_0, J1_1_0) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(I1_1_0, J1_1_0) = 8
                            ch_Item1_1_dy(I1_1_0, J1_1_0) = 8
                        End If

                        ch_Item1_1_dr1_1(I1_1_0, J1_1_0) = Math.PI + Math.Atan2(ch_Item1_1_y(I1_1_0, J1_1_0) - (ch_Jiki1_1_Py + 30) + 8, ch_Item1_1_x(I1_1_0, J1_1_0) - (ch_Jiki1_1_Px + 25) + 16)
                    End If

                    ' After frame 120, drt wraps to 0, so the next frame starts a new 15-frame fan
                    ' spread before homing resumes.
                    If ch_Item1_1_drt1_1(I1_1_0, J1_1_0) >= 121 Then
                        ch_Item1_1_drt1_1(I1_1_0, J1_1_0) = 0
                    End If

                    ch_Item1_1_x(I1_1_0, J1_1_0) += ch_Item1_1_dx(I1_1_0, J1_1_0) * Math.Cos(ch_Item1_1_dr1_1(I1_1_0, J1_1_0))
                    ch_Item1_1_y(I1_1_0, J1_1_0) += ch_Item1_1_dy(I1_1_0, J1_1_0) * Math.Sin(ch_Item1_1_dr1_1(I1_1_0, J1_1_0))


                End If

                ' Active2 = 1 marks an item as being collected. dx and dy are zeroed here, but the
                ' Active branch above has already moved the item this frame.
                If ch_Item1_1_Active2(I1_1_0, J1_1_0) = 1 Then
                    ch_Item1_1_dx(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_dy(I1_1_0, J1_1_0) = 0

                    ' cnt counts from 1 to 20. cn rises by 2 for the first 10 steps, to 20, then
                    ' falls by 4 for the next 10, ending at -20.
                    If ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) >= 0 And ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) <= 20 Then
                        ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) += 1
                    End If

                    If ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) >= 1 And ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) <= 10 Then
                        ch_Item1_1_cn1_1(I1_1_0, J1_1_0) += 2
                    End If

                    If ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) >= 11 And ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) <= 20 Then
                        ch_Item1_1_cn1_1(I1_1_0, J1_1_0) -= 4
                    End If

                    ' At step 20 the item is parked, so the edge test below clears Active in the
                    ' same pass. Active2 becomes 2, so the score and counters are added only once
                    ' per item.
                    If ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) >= 20 Then
                        ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) = 21
                        ch_Item1_1_x(I1_1_0, J1_1_0) = -5550
                        ch_Item1_1_y(I1_1_0, J1_1_0) = 5550
                        ch_Item1_1_Active2(I1_1_0, J1_1_0) = 2

                        ' Example: entry 0, m_Back_No 1, m_Jiki_No 1 gives 24*1*2*1*1 = 48 points.
                        ' If m_Back_No or m_Jiki_No is 0, nothing is added.
                        m_Score += 24 * (I1_1_0 + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No

                        ' With m_SpeedUp_On = 0 the bonus resets to 0.
                        If m_SpeedUp_On = 0 Then
                            ch_Item1_1_Jiki1_1_Speed = 0
                        End If

                        ' With m_SpeedUp_On = 1, each item collected from entries 0-55 while
                        ' m_GameTime is between 1000 and 6000 adds 1 to the bonus. The cap is 8
                        ' for m_Jiki_No 1, 5 for 2, and 2 for 3.
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then

                                If I1_1_0 >= 0 And I1_1_0 <= 55 Then
                                    If m_Jiki_No = 1 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 8 Then
                                            ch_Item1_1_Jiki1_1_Speed = 8
                                        End If
                                    End If

                                    If m_Jiki_No = 2 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 5 Then
                                            ch_Item1_1_Jiki1_1_Speed = 5
                                        End If
                                    End If

                                    If m_Jiki_No = 3 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 2 Then
                                            ch_Item1_1_Jiki1_1_Speed = 2
                                        End If
                                    End If
                                End If

                            End If
                        End If

                        ' m_Itemusuu counts collected items.
                        m_Itemusuu += 1

                    End If

                End If

                ' Collection starts when the item's centre (x+16, y+8) lies inside the 80x50 box
                ' at (ch_Jiki1_1_Px, ch_Jiki1_1_Py). This test runs for every slot, but parked
                ' slots sit far from the frame.
                If ch_Item1_1_x(I1_1_0, J1_1_0) + 16 >= ch_Jiki1_1_Px And ch_Item1_1_x(I1_1_0, J1_1_0) + 16 <= ch_Jiki1_1_Px + 80 And ch_Item1_1_y(I1_1_0, J1_1_0) + 8 >= ch_Jiki1_1_Py And ch_Item1_1_y(I1_1_0, J1_1_0) + 8 <= ch_Jiki1_1_Py + 50 Then
                    ch_Item1_1_Active2(I1_1_0, J1_1_0) = 1
                End If

                ' Leaving the frame by more than 100 px, or being parked after collection, frees
                ' the slot. Active2 is left as it is; spawning resets it to 0.
                If ch_Item1_1_x(I1_1_0, J1_1_0) <= -100 Or ch_Item1_1_x(I1_1_0, J1_1_0) >= B1280 + 100 Or ch_Item1_1_y(I1_1_0, J1_1_0) <= -100 Or ch_Item1_1_y(I1_1_0, J1_1_0) >= B720 + 100 Then
                    'フレーム外に出ると消える
                    ch_Item1_1_x(I1_1_0, J1_1_0) = -5550
                    ch_Item1_1_y(I1_1_0, J1_1_0) = 5550
                    ch_Item1_1_dx(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_dy(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_cnt1_1(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_cn1_1(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_acnt(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_acn(I1_1_0, J1_1_0) = 0
                    ch_Item1_1_Active(I1_1_0, J1_1_0) = 0
                End If
            Next

        Next

    End Sub

    'Item1_1_アイテムを表示する
    Private Sub DisplayItem1_1_1(ByVal CanvasWork As Bitmap)
        Dim I1_1_0 As Integer
        Dim J1_1_0 As Integer

        Dim g As Graphics
        Dim m As Matrix


        ' Items are drawn only for m_Back_No 1-7, with items enabled and m_GameTime at least 201.
        ' Both moving and collecting items are drawn.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If m_Itemu_On = 1 Then
                If m_GameTime >= 0 + 201 Then

                    'Item1_1_アイテムを表示する
                    For I1_1_0 = 0 To ch_Teki1_1_MAX
                        For J1_1_0 = 0 To 8
                            If ch_Item1_1_Active(I1_1_0, J1_1_0) = 1 Or ch_Item1_1_Active2(I1_1_0, J1_1_0) = 1 Then

                                If m_Back_No >= 1 Then

                                    ' The rotation angle is 0, so the matrix leaves the 32x16
                                    ' sprite upright at the item's position.
                                    m = New Matrix()
                                    '回転中心を指定する
                                    m.RotateAt(0, New Point(ch_Item1_1_x(I1_1_0, J1_1_0) + 16, ch_Item1_1_y(I1_1_0, J1_1_0) + 8))


                                    g = Graphics.FromImage(CanvasWork)

                                    'Matrixオブジェクトを設定する
                                    g.Transform = m

                                    g.DrawImage(PicItem1_1.Image, New Rectangle((New Point(ch_Item1_1_x(I1_1_0, J1_1_0), ch_Item1_1_y(I1_1_0, J1_1_0))), New Size(32, 16)), New Rectangle(New Point(0, 0), New Size(32, 16)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                    m.Dispose()
                                End If

                            End If

                        Next

                    Next

                End If
            End If
        End If


    End Sub

    'Teki1_1_の初期化
    Private Sub InitTeki1_1()
        ' Resets every Teki1_1 entry to the position (5550, 345), inactive, with all motion,
        ' rotation, timer and counter fields zeroed. A zero ch_Teki1_1_BonBon_Cnt means that
        ' entry's items cannot spawn until the counter reaches 18 again.
        Dim I1_1_0 As Integer

        For I1_1_0 = 0 To ch_Teki1_1_MAX
            ch_Teki1_1_Px(I1_1_0) = 5550
            ch_Teki1_1_Py(I1_1_0) = 345
            ch_Teki1_1_Dx(I1_1_0) = 0
            ch_Teki1_1_Dy(I1_1_0) = 0
            ch_Teki1_1_BonBon(I1_1_0) = 0
            ch_Teki1_1_BonBon_Cnt(I1_1_0) = 0
            ch_Teki1_1_Active(I1_1_0) = 0
            ch_Teki1_1_Mrt1_1(I1_1_0) = 0
            ch_Teki1_1_Mr1_1(I1_1_0) = 0
            ch_Teki1_1_Drt1_1(I1_1_0) = 0
            ch_Teki1_1_Dr1_1(I1_1_0) = 0
            ch_Teki1_1_Drt1_1(I1_1_0) = 0
            ch_Teki1_1_Dr1_1(I1_1_0) = 0
            ch_Teki1_1_Rt1_1(I1_1_0) = 0
            ch_Teki1_1_Rot1_1(I1_1_0) = 0
            ch_Teki1_1_Rt1_2(I1_1_0) = 0
            ch_Teki1_1_Rot1_2(I1_1_0) = 0
            ch_Teki1_1_Rt1_3(I1_1_0) = 0
            ch_Teki1_1_Rot1_3(I1_1_0) = 0
            ch_Teki1_1_Rt1_4(I1_1_0) = 0
            ch_Teki1_1_Rt1_5(I1_1_0) = 0
            ch_Teki1_1_Rt1_6(I1_1_0) = 0
            ch_Teki1_1_Rt1_7(I1_1_0) = 0
            ch_Teki1_1_Rt1_8(I1_1_0) = 0
            ch_Teki1_1_Rt1_9(I1_1_0) = 0
            ch_Teki1_1_Rt1_10(I1_1_0) = 0
            ch_Teki1_1_Rt1_11(I1_1_0) = 0
            ch_Teki1_1_Rt1_12(I1_1_0) = 0
            ch_Teki1_1_Rt1_13(I1_1_0) = 0
            ch_Teki1_1_Rt1_14(I1_1_0) = 0
            ch_Teki1_1_Rt1_15(I1_1_0) = 0
            ch_Teki1_1_Rt1_16(I1_1_0) = 0
            ch_Teki1_1_Rt1_17(I1_1_0) = 0
            ch_Teki1_1_Rt1_18(I1_1_0) = 0
            ch_Teki1_1_Rtk1_1(I1_1_0) = 0
            ch_Teki1_1_Rtk1_2(I1_1_0) = 0
            ch_Teki1_1_Rtk1_3(I1_1_0) = 0
            ch_Teki1_1_Rtk1_4(I1_1_0) = 0
            ch_Teki1_1_Rtk1_5(I1_1_0) = 0
            ch_Teki1_1_Rtk1_6(I1_1_0) = 0
            ch_Teki1_1_Rtk1_7(I1_1_0) = 0
            ch_Teki1_1_Rtk1_8(I1_1_0) = 0
            ch_Teki1_1_Sxyt1_1(I1_1_0) = 0
            ch_Teki1_1_Sx1_1(I1_1_0) = 0
            ch_Teki1_1_Sx1_2(I1_1_0) = 0
            ch_Teki1_1_Sy1_1(I1_1_0) = 0
            ch_Teki1_1_Sy1_2(I1_1_0) = 0
            ch_Teki1_1_BkfCt1_1(I1_1_0) = 0
            ch_Teki1_1_BkfCnt1_1(I1_1_0) = 0
        Next

    End Sub

End Class
