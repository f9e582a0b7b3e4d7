' Spawns, moves, hit-tests and draws rings of bullets fired from chosen ch_Teki1_1 slots, with all
' state held in Form1 arrays indexed by slot and bullet number. Each Set routine is called with a
' slot, advances that slot's counter, and at fixed counts calls Put to arm one ring of 18 bullets.
' Move then steps every active bullet along its angle, parks bullets that leave the area, and
' raises ch_Jiki1_1_BonBon when a bullet enters a box around ch_Jiki1_1_Px/Py. Draw paints each
' active bullet rotated onto the canvas bitmap, with the image chosen by m_Back_No and slot. The
' V18_108_En_D and MJ_V18_108_En_U sets follow the same pattern, and the last routine resets the
' Gw_U_V1 arrays.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Media
Imports System.Windows.Forms.Design


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Arms bullet Kazu1 of slot Kazu0 only while its active flag is 0, so calling it for a bullet
    ''' still in flight changes nothing. The start point is the slot's ch_Teki1_1_Px/Py plus offsets
    ''' chosen by m_Back_No and slot. For any other combination x and y keep their previous values,
    ''' such as the parked 3830/355.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_D_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_D_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If (Kazu0 >= 38 And Kazu0 <= 41) Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235
                    ' The y offsets sum to +162. With Py = 100 and Rt1_10 = 5 the bullet starts at
                    ' y = 100 + 162 + 10 = 272, and x is Px - 235.
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(Kazu0) + 147
                End If

                If (Kazu0 = 46) Then
                    ' The offsets reduce to x = Px - 180 and y = Py + 98.
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 195
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 83
                End If

            End If

            If m_Back_No = 2 Then
                If (Kazu0 >= 16 And Kazu0 <= 19) Then
                    ' The constants reduce to x = Px + 153 + 0.5·Rt1_2 and y = Py + 147 -
                    ' 4.9·Rt1_3, so the start point shifts with those two values.
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 88 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 248
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 112 - 4.9 * ch_Teki1_1_Rt1_3(Kazu0) + 78
                End If
            End If

            ' Every index from 0 to 107 gets a speed of 16 pixels per Move call on both axes. An
            ' index outside that range would keep its old dx/dy.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            ' Each block of 18 indices maps to angles 180°, 200° … 520°, which makes a full ring
            ' in 20° steps beginning at π. For example, index 20 gives 20·(20-18) = 40°, so dr =
            ' 40π/180 + π ≈ 3.84 rad, or 220°. All six blocks produce the same ring.
            If Kazu1 >= 0 And Kazu1 <= 17 Then

                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then

                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then

                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            End If

            ' Clears this bullet's per-bullet counters and flags from any earlier use. Setting
            ' active to 1 makes Move and Draw pick it up on their next pass.
            ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_D_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Counts calls only for slots 38–41 and 46 on background 1, or 16–19 on background 2. Any
    ''' other slot leaves its counter untouched. At counts 10, 15, 30, 35, 50 and 55 one ring of 18
    ''' bullets is armed, giving six rings per 200-call cycle in pairs five calls apart. Because Put
    ''' skips active bullets, a ring whose bullets are still flying from the previous cycle is
    ''' refired only in part.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_D_Val0_0_0(ByVal Kazu0 As Integer)
        Dim r1 As Integer
        If (m_Back_No = 1 And ((Kazu0 >= 38 And Kazu0 <= 41) Or (Kazu0 = 46))) _
        Or (m_Back_No = 2 And (Kazu0 >= 16 And Kazu0 <= 19)) Then
            ' The increment happens before the checks, so the first call after a reset reads 1 and
            ' the first ring fires on the tenth call.
            ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) += 1

            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 10) Then
                For r1 = 0 To 17
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 15) Then
                For r1 = 18 To 35
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 30) Then
                For r1 = 36 To 53
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 35) Then
                For r1 = 54 To 71
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 50) Then
                For r1 = 72 To 89
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 55) Then
                For r1 = 90 To 107
                    PutTeki1_1_V18_108_En_D_Val0_0_0(Kazu0, r1)
                Next
            End If
            ' Once the count reaches 200 it goes back to 0, so the next call reads 1 and the
            ' firing schedule repeats.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every slot from 0 to ch_Teki1_1_MAX and every bullet from 0 to 107 is visited, and active
    ''' bullets step by (dx·cos dr, dy·sin dr). Index 0 has dr = π, so x drops by 16 per call while
    ''' y barely moves. Index 9 has dr = 360°, so x rises by 16.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_D_Val0_0_0()
        Dim r1 As Integer
        For r0 As Integer = 0 To ch_Teki1_1_MAX '最大数-1まで
            For r1 = 0 To 107
                If ch_Teki1_1_V18_108_En_D_Val0_0_0_active(r0, r1) = 1 Then
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) += ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(r0, r1) * Math.Cos(ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(r0, r1))   'ｘ軸
                    ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) += ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(r0, r1) * Math.Sin(ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(r0, r1))
                    ' The allowed area runs from -60 to 1340 in x and from -60 to 780 in y. A
                    ' bullet outside it is parked at (3830, 355) with zero speed and marked
                    ' inactive, which frees it for Put to reuse.
                    If ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) <= -60 Or
                       ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) >= 1340 Or
                       ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) <= -60 Or
                       ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) >= 780 Then
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) = 3830
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) = 355
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(r0, r1) = 0
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(r0, r1) = 0
                        ch_Teki1_1_V18_108_En_D_Val0_0_0_active(r0, r1) = 0
                    End If
                    ' The hit test runs on the same pass, after the bounds check. It only sets the
                    ' flag and leaves the bullet unchanged, so the bullet keeps flying.
                    If ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The box is 30 wide by 40 tall. With Px = 400 and Py = 300, a hit
                            ' needs x between 420 and 450 and y between 330 and 370.
                            If ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Only slots fired under the current m_Back_No are drawn: 38–41 and 46 on background 1, and
    ''' 16–19 on background 2. Each active bullet is rotated about its own (x, y).
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_D_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim r1 As Integer  '// 個数用
        Dim r0 As Integer  '// 個数用


        If m_Back_No = 1 Then
            '// 地上敵
            For r0 = 38 To 41
                For r1 = 0 To 107
                    If ch_Teki1_1_V18_108_En_D_Val0_0_0_active(r0, r1) = 1 Then
                        Dim mat As Matrix = New Matrix()    ' 上書きすると回転NG

                        ' The degree value is CInt((135 + dr)·180/π), which adds 135 to dr before
                        ' converting. For dr = π it is CInt(138.14·57.30) = 7915, which lands at
                        ' 355° after whole turns.
                        mat.RotateAt(
                            CInt(((135) + ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(r0, r1)) * 180 / Math.PI),  ' 0～360
                            New Point(CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1)),
                            CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1))))
                        ' A fresh Graphics and Matrix are built for each bullet and disposed after
                        ' its draw, so no transform carries over to the next bullet.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The destination is centred on the bullet: a 48×24 rectangle whose
                        ' top-left is (x-24, y-12). The source is the image's top-left 48×24
                        ' pixels, so the image is drawn at 1:1 scale.
                        g.DrawImage(
                            PicBoss1_2_1_Val01.Image,
                            New Rectangle(
                                New Point(CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) - 48 / 2),
                                CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) - 24 / 2)),
                                New Size(48, 24)),
                            New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' Slot 46 uses a separate image, cut and centred as 46×20 at (x-23, y-10).
            For r0 = 46 To 46
                For r1 = 0 To 107
                    If ch_Teki1_1_V18_108_En_D_Val0_0_0_active(r0, r1) = 1 Then
                        Dim mat As Matrix = New Matrix()    ' 上書きすると回転NG

                        mat.RotateAt(
                            CInt(((135) + ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(r0, r1)) * 180 / Math.PI),  ' 0～360
                            New Point(CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1)),
                            CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The same centred 1:1 copy as above, but taken from the image's top-left
                        ' 46×20 pixels.
                        g.DrawImage(
                            PicZak4_Robo0_0_Val03.Image,
                           New Rectangle(
                           New Point(
                           CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) - 46 / 2),
                           CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) - 20 / 2)),
                           New Size(46, 20)),
                           New Rectangle(New Point(0, 0), New Size(46, 20)),
                            GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If

        ' On background 2, slots 16–19 draw a 46×16 cut centred at (x-23, y-8).
        If m_Back_No = 2 Then
            '// 地上敵
            For r0 = 16 To 19
                For r1 = 0 To 107
                    If ch_Teki1_1_V18_108_En_D_Val0_0_0_active(r0, r1) = 1 Then
                        Dim mat As Matrix = New Matrix()    ' 上書きすると回転NG

                        mat.RotateAt(
                            CInt(((135) + ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(r0, r1)) * 180 / Math.PI),  ' 0～360
                            New Point(CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1)),
                            CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(
                            PicSt2_Sfs0_2_Val00.Image,
                               New Rectangle(
                               New Point(
                               CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_x(r0, r1) - 46 / 2),
                               CInt(ch_Teki1_1_V18_108_En_D_Val0_0_0_y(r0, r1) - 16 / 2)),
                               New Size(46, 16)),
                               New Rectangle(New Point(0, 0), New Size(46, 16)),
                                GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If


    End Sub
    ''' <summary>
    ''' Puts every slot from 0 to ch_Teki1_1_MAX and all 108 bullets into the parked state: x =
    ''' 3830, y = 360, no speed, inactive, with the slot counters at 0. x = 3830 lies beyond Move's
    ''' 1340 bound.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_V18_108_En_U_Val0_0_0()

        For r0 As Integer = 0 To ch_Teki1_1_MAX
            For r1 As Integer = 0 To 107
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) = 3830
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) = 36 * 10
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dx(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dy(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_drt(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_acnt(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_stf(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon_cnt(r0, r1) = 0
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(r0, r1) = 0
            Next
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(r0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Follows the same arming steps as the V18_108_En_D Put. Only slot 46 on background 1 gets a
    ''' fresh start point; any other call keeps the previous x and y.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                If (Kazu0 = 46) Then
                    ' The offsets reduce to x = Px + 255 and y = Py - 127. With Px = 500 and Py =
                    ' 300 the ring starts at (755, 173).
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 240
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 142
                End If

            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ' The angles are the same as in the other set: index 5 gives 100° + 180° = 280°.
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            End If

            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Counts only for slot 46 on background 1 and uses the same 10/15/30/35/50/55 schedule within
    ''' a 200-call cycle.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_V18_108_En_U_Val0_0_0(ByVal Kazu0 As Integer)
        Dim r1 As Integer
        If (m_Back_No = 1 And Kazu0 = 46) Then
            ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) += 1

            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 10) Then
                For r1 = 0 To 17
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 15) Then
                For r1 = 18 To 35
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 30) Then
                For r1 = 36 To 53
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 35) Then
                For r1 = 54 To 71
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 50) Then
                For r1 = 72 To 89
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 55) Then
                For r1 = 90 To 107
                    PutTeki1_1_MJ_V18_108_En_U_Val0_0_0(Kazu0, r1)
                Next
            End If
            ' The count is reset to 0 at 200, so the next call reads 1 and the schedule restarts.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves and bounds-checks these bullets exactly as the other set does. It tests the same box
    ''' and sets the same ch_Jiki1_1_BonBon flag, so a bullet from either set can raise it.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_V18_108_En_U_Val0_0_0()
        Dim r1 As Integer
        For r0 As Integer = 0 To ch_Teki1_1_MAX '最大数-1まで
            For r1 = 0 To 107
                If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(r0, r1) = 1 Then
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) += ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dx(r0, r1) * Math.Cos(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(r0, r1))   'ｘ軸
                    ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) += ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dy(r0, r1) * Math.Sin(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(r0, r1))
                    If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) <= -60 Or
                       ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) >= 1340 Or
                       ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) <= -60 Or 'キャンバスからでた
                       ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) >= 780 Then 'キャンバスからでた
                        ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) = 3830     'X座標初期位置復帰
                        ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) = 355
                        ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dx(r0, r1) = 0
                        ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dy(r0, r1) = 0
                        ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(r0, r1) = 0
                    End If
                    ' As in the other set, a hit only sets the flag and the bullet carries on.
                    If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws only slot 46 on background 1, using a 48×20 cut centred at (x-24, y-10) with the same
    ''' rotation formula as above.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_V18_108_En_U_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim r1 As Integer  '// 個数用
        Dim r0 As Integer  '// 個数用


        If m_Back_No = 1 Then
            '// 地上敵
            For r0 = 46 To 46
                For r1 = 0 To 107
                    If ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(r0, r1) = 1 Then
                        Dim mat As Matrix = New Matrix()    ' 上書きすると回転NG

                        mat.RotateAt(
                            CInt(((135) + ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(r0, r1)) * 180 / Math.PI),  ' 0～360
                            New Point(CInt(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1)),
                            CInt(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1))))
                        ' A new Graphics and Matrix are made per bullet and disposed after
                        ' drawing, so each bullet's rotation stands alone.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(
                            PicZak4_Robo0_0_Val06.Image,
                            New Rectangle(
                            New Point(
                            CInt(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(r0, r1) - 48 / 2), '縮小比率で変化
                            CInt(ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(r0, r1) - 20 / 2)), '縮小比率で変化
                            New Size(48, 20)), '縮小比率で変化
                            New Rectangle(New Point(0, 0), New Size(48, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If


    End Sub
    ''' <summary>
    ''' Parks the Gw_U_V1 arrays, 20 bullets (0–19) for every slot, at (3830, 355), the same point
    ''' Move uses, and clears their flags and slot counters.
    ''' </summary>
    Private Sub InitTeki1_1_Gw_U_V1_Val0_0_0()

        For r0 As Integer = 0 To ch_Teki1_1_MAX
            For r1 As Integer = 0 To 19
                ch_Teki1_1_Gw_U_V1_Val0_0_0_x(r0, r1) = 3830
                ch_Teki1_1_Gw_U_V1_Val0_0_0_y(r0, r1) = 355
                ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_acnt(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_stf(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon_cnt(r0, r1) = 0
                ch_Teki1_1_Gw_U_V1_Val0_0_0_active(r0, r1) = 0
            Next
            ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(r0) = 0
        Next
    End Sub

End Class
