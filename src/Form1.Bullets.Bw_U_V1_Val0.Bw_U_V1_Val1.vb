' Curving shots tied to ch_Teki1_1 entries are stored in parallel 2-D arrays indexed by entry
' (ie0) and one of 20 slots (ie1), and m_Back_No selects which entry ranges and flight curves
' apply. For the Val1 family, SetTeki1_1_Bw_U_V1_Val1_0_0 advances a per-entry counter and,
' through Set_Put1, has PutTeki1_1_Bw_U_V1_Val1_0_0 spawn slots at fixed counter values. Each Move
' routine is a per-tick step for its family: it bends the heading dr by the timer drt, then moves
' the shot. It parks and deactivates shots that leave the range, and raises ch_Jiki1_1_BonBon when
' a shot enters the box around ch_Jiki1_1_Px/Py. DrawTeki1_1_Bw_U_V1_Val0_0_0 paints the active
' Val0 shots onto a bitmap, each rotated to its heading.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '   Ëá™Ê©ü
    '   WAN    "\Images\ch_Jiki2_1_1\Jikis\"
    '   PNG    "ch_jiki1_1_"
    '   WAV
    '   WAN    "\Images\ch_Teki1_1\"
    '   PNG    "PicZak1_", "PicBoss1_"
    '   Bw_U_V1_Val0_0_0 Ëá™Ê©ü‰∏ä‰∏ãÂ∑¶Âè≥Êâì„Å°Âêà„ÅÑ1
    '   Bw_U_V1_Val1_0_0 Ëá™Ê©ü‰∏ä‰∏ãÂ∑¶Âè≥Êâì„Å°Âêà„ÅÑ1

    '   Bw_U_V1_Val0_0_0 Ëá™Ê©ü‰∏ä‰∏ãÂ∑¶Âè≥Êâì„Å°Âêà„ÅÑ1
    '   MoveTeki1_1_Bw_U_V1_Val0_0_0
    Private Sub MoveTeki1_1_Bw_U_V1_Val0_0_0()
        ' One call is one tick: every entry from 0 to ch_Teki1_1_MAX and each of its 20 slots is
        ' visited, and inactive slots are skipped entirely.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 20 - 1
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                    '     MV Move
                    If m_Back_No = 1 Then
                        ' In this curve the heading is held at 340° for ticks 1–3. It then drops
                        ' 5° a tick for ticks 4–31, which is 28 ticks and 140°, ending at 200°.
                        ' After that it drops 0.8° a tick.
                        If ie0 = 4100 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) = (360 - 20) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 31 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 5 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 32 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 0.8 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            ' Resetting drt to 0 at 401 makes the next tick count 1 again, so the
                            ' heading snaps back to its start angle and the curve repeats every
                            ' 401 ticks.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) = 0
                        End If
                        ' For entries 0–2 and 29 the heading is held at 320°, then drops 7° a tick
                        ' for ticks 4–23. That is 20 × 7 = 140°, so the shot points at 180° by
                        ' tick 23 before the slow 0.8° drift begins.
                        If (ie0 >= 0 And ie0 <= 2) Or ie0 = 29 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) = (360 - 40) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 7 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 0.8 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) = 0
                        End If
                        ' For entries 38–41 the heading starts at 360°, which is the same as 0°.
                        ' It then drops 4.5° a tick for ticks 4–43 (40 × 4.5 = 180°), also
                        ' reaching 180° at the end of the fast turn, and afterwards drifts 0.2° a
                        ' tick.
                        If ie0 >= 38 And ie0 <= 41 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) = (360 + 0) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 43 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 4.5 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) -= 0.2 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) = 0
                        End If
                    End If
                    '   Á¨¨2Èù¢
                    If m_Back_No = 2 Then
                        ' In the second stage, entries 0–15 hand their heading update to the
                        ' pattern routine with start angle 320 and turn rates −7 and −0.8.
                        If ie0 >= 0 And ie0 <= 15 Then Move_Ptn_No1_Teki1_1_Bw_U_V1_Val0_0_0(ie0, ie1, 320, -7, -0.8)
                    End If
                    ' Position advances by dx·cos(dr) and dy·sin(dr). Since screen y grows
                    ' downward, a heading of 320° with dx = dy = 12 moves about +9.2 in x and −7.7
                    ' in y per tick, which is up and to the right; lowering dr turns the path
                    ' counter-clockwise on screen.
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1))
                    '     TEÁØÑÂõ≤ÂÜÖÂ§ñÂà§ÂÆö
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) >= (B1280 + 60) Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) >= (1260 + 60) Then
                        ' Once past the limits (x ≤ −60, x ≥ B1280+60, y ≤ −600 or y ≥ 1320), the
                        ' shot is parked at (3830, 355) with zero speed and marked inactive, which
                        ' frees its slot for the next spawn.
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    '     TEËá™Ê©üÂà§ÂÆö
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The hit test runs only while the player is active or not already
                        ' flagged, and only for shots with x > 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px+30 to Px+70 horizontally and Py+20 to Py+40
                            ' vertically. A hit sets ch_Jiki1_1_BonBon to 1 but leaves the shot
                            ' active.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    '   DrawTeki1_1_Bw_U_V1_Val0_0_0
    Private Sub DrawTeki1_1_Bw_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' The entry ranges drawn here match the ranges steered in the move routine, with one
        ' sprite per range: 0–2, 29 and 38–41 in the first stage, and 0–15 in the second.
        If m_Back_No = 1 Then
            For ie0 As Integer = 0 To 2
                For ie1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' The rotation is 180° plus the heading in degrees, taken about the shot's
                        ' own position, and CInt rounds it to whole degrees. A shot heading 180°
                        ' gets 360°, so its sprite is drawn unrotated.
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        '   20110706Âé≥„Åó„ÅÑËæ∫
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                   New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1)))
                        ' A new Graphics and Matrix are made for each shot and disposed right
                        ' after drawing, so one shot's transform never carries over to the next.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The destination rectangle is centred on the shot by subtracting half its
                        ' size (17, 5), and the source is the top-left 34×10 pixels of the image.
                        g.DrawImage(PicZak1_Val03.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) - 34 / 2, ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) - 10 / 2), New Size(34, 10)), New Rectangle(New Point(0, 0), New Size(34, 10)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
            For ie0 As Integer = 29 To 29
                For ie1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        '   20110706Âé≥„Åó„ÅÑËæ∫
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                   New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Entry 29 uses a 42×16 sprite, centred by offsets of 21 and 8.
                        g.DrawImage(PicBoss1_Val05.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) - 42 / 2, ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) - 16 / 2), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
            For ie0 As Integer = 38 To 41
                For ie1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        '   20110706Âé≥„Åó„ÅÑËæ∫
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                   New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' Entries 38–41 use a 56×28 sprite, centred by offsets of 28 and 14.
                        g.DrawImage(PicBoss1_2_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) - 56 / 2, ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) - 28 / 2), New Size(56, 28)), New Rectangle(New Point(0, 0), New Size(56, 28)), GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
        '   Á¨¨2Èù¢
        If m_Back_No = 2 Then
            For ie0 As Integer = 0 To 15
                For ie1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        '   ÂõûËª¢
                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' Same rotation rule as the first stage, a turn of 180° plus the heading
                        ' about the shot's centre.
                        m.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                   New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        If ie0 >= 0 And ie0 <= 5 Then
                            ' Entries 0–5 draw a 32×12 sprite, centred by subtracting 16 and 6.
                            g.DrawImage(PicZak1_1_0_Val02.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) - 16, ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) - 6), New Size(16 * 2, 6 * 2)), New Rectangle(New Point(0, 0), New Size(16 * 2, 6 * 2)), GraphicsUnit.Pixel)
                        End If

                        If ie0 >= 6 And ie0 <= 15 Then
                            ' Entries 6–15 draw a 40×16 sprite, centred by offsets of 20 and 8.
                            g.DrawImage(PicZak1_1_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) - 40 / 2, ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) - 16 / 2), New Size(40, 16)), New Rectangle(New Point(0, 0), New Size(40, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

    End Sub

    '   Bw_U_V1_Val1_0_0 Ëá™Ê©ü‰∏ä‰∏ãÂ∑¶Âè≥Êâì„Å°Âêà„ÅÑ1
    '   InitTeki1_1_Bw_U_V1_Val1_0_0
    Private Sub InitTeki1_1_Bw_U_V1_Val1_0_0()

        ' Every Val1 slot of every entry is returned to the parked state at (3830, 355), with zero
        ' speed, zero timers and inactive. Each entry's spawn counter is zeroed as well.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 19
                ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(ie0) = 0
        Next
    End Sub
    '   PutTeki1_1_Bw_U_V1_Val1_0_0
    Private Sub PutTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still in flight is left alone, so a spawn that comes due while the
        ' previous shot in that slot has not yet left the range is skipped for that cycle.
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 29 Then
                    ' Entry 29 spawns at a fixed offset from its owner, (Px+151, Py−132).
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 100 + 36
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 147
                End If
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ' Entries 38–41 spawn at (Px+448, Py−144), since −183 + 297 + 334 = 448.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 297 + 334
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 159
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 9 And Kazu0 <= 15 Then
                    ' In the second stage, the spawn point lies on a circle of radius 26 around
                    ' (Px+47, Py+15), at angle 315° + 1.5·ch_Teki1_1_Rt1_10. For example, Rt1_10 =
                    ' 30 gives 360°, placing the shot at (Px+73, Py+15).
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 35 + 27 + 26 * Math.Cos((360 - 45 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 9 + 24 + 26 * Math.Sin((360 - 45 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                End If
            End If
            ' For any other entry or stage, x and y keep whatever values they last held, such as
            ' the parked position. The speed is then set to 12 on both axes, and the heading and
            ' timer start at 0 so that the first move tick sets the start angle.
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '   Set_Put_Teki1_1_Bw_U_V1_Val1_0_0
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot ie1 is due when the counter equals 5 + 5·ie1. Slot 0 spawns at count 5 and slot 19
        ' at count 100, giving 20 shots spaced 5 ticks apart.
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    '   SetTeki1_1_Bw_U_V1_Val1_0_0
    Private Sub SetTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' Only entries 29 and 38–41 in the first stage, and 9–15 in the second, advance their
        ' counter and spawn. Calls for any other entry do nothing.
        If m_Back_No = 1 Then
            If Kazu0 = 29 Or (Kazu0 >= 38 And Kazu0 <= 41) Then
                ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) += 1
                For ie1 As Integer = 0 To 20 - 1
                    Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
                Next
                ' At 200 the counter wraps to 0, and the next call makes it 1. Each cycle is
                ' therefore 200 calls: a volley during counts 5–100, then a quiet gap.
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 >= 9 And Kazu0 <= 15 Then
                ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) += 1
                For ie1 As Integer = 0 To 20 - 1
                    Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
                Next
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    '   Move_Ptn_No_Teki1_1_Bw_U_V1_Val1_0_0
    Private Sub Move_Ptn_No1_Teki1_1_Bw_U_V1_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ' The timer rises each tick. Ticks 1–3 pin the heading to KakuDo0 degrees, and ticks 4–23
        ' add KakuDo1 each. With (320, −7, −0.8) the heading falls from 320° to 180° by tick 23.
        ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180    '    ‰∏äÊú´ÊµÅ
        ' Ticks 24–400 add KakuDo2 each. With −0.8 that is 377 ticks, a further 301.6° of turn.
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180    '   ‰∏äÊú´ÊµÅ
        ' At 401 the timer returns to 0, so the next call restarts the pattern from KakuDo0.
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) = 0
    End Sub
    '   MoveTeki1_1_Bw_U_V1_Val1_0_0
    Private Sub MoveTeki1_1_Bw_U_V1_Val1_0_0()
        ' This per-tick step handles the Val1 family. It follows the same steer, move, range-check
        ' and hit-test order as the Val0 routine, but with its own arrays and turn rates.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 20 - 1
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(ie0, ie1) = 1 Then
                    '     MV Move
                    If m_Back_No = 1 Then
                        If ie0 = 4100 Then
                            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) = (360 - 20) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 31 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 5 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 32 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 0.8 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) = 0
                        End If
                        ' For entry 29 the heading is held at 320°, then turns 7° a tick for ticks
                        ' 4–23 to reach 180°, then drifts 0.8° a tick, which is the same curve as
                        ' the (320, −7, −0.8) pattern.
                        If ie0 = 29 Then
                            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) = (360 - 40) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 7 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 0.8 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) = 0
                        End If

                        ' For entries 38–41 the heading starts at 360° and turns 6° a tick for
                        ' ticks 4–33. That is 30 × 6 = 180°, facing 180° at tick 33, followed by a
                        ' 0.2° drift.
                        If ie0 >= 38 And ie0 <= 41 Then
                            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) = (360 + 0) * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 33 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 6 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 34 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1) -= 0.2 / 180 * Math.PI    '   ‰∏äÊú´ÊµÅ
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ie0, ie1) = 0

                        End If
                    End If
                    '   Á¨¨2Èù¢
                    If m_Back_No = 2 Then
                        ' Only entries 9–15, the ones that spawn in the second stage, are steered
                        ' here. Other active slots keep their current heading.
                        If ie0 >= 9 And ie0 <= 15 Then Move_Ptn_No1_Teki1_1_Bw_U_V1_Val1_0_0(ie0, ie1, 320, -7, -0.8)
                    End If
                    ' With dx = dy = 12 from the spawn routine, each tick moves the shot 12 pixels
                    ' along dr.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ie0, ie1))
                    '     TEÁØÑÂõ≤ÂÜÖÂ§ñÂà§ÂÆö
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) >= (B1280 + 60) Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) >= (1260 + 60) Then
                        ' A shot that leaves the range goes back to the same parked state used by
                        ' the init routine, so the spawn routine can reuse its slot.
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_active(ie0, ie1) = 0
                    End If
                    '     TEËá™Ê©üÂà§ÂÆö
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) > 0 Then
                        ' The same player hit box applies as for the Val0 family: x from Px+30 to
                        ' Px+70 and y from Py+20 to Py+40, tested only when x > 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
End Class
