' Runs pools of bullets for the ch_Teki1_1 shooters, each pool a set of parallel 2-D arrays
' indexed by shooter and slot that hold position, speed, heading dr in radians, step counter drt
' and an active flag. Init parks every slot off-screen and zeroes each shooter's counter, Set
' advances that counter and at fixed counts calls Put to launch a ring of 18 slots spaced 20
' degrees apart, Move steps every active slot along its heading and parks it again once it leaves
' the play box, and Draw renders active slots rotated to their heading. Move also sets
' ch_Jiki1_1_BonBon when a slot lands inside the ch_Jiki1_1 hit box. Which shooter indexes get a
' start position or are drawn depends on m_Back_No. Put only fills inactive slots, so a slot still
' in flight is skipped rather than relaunched.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-step update for the 20-slot Hou_C_V1 pool: steer, move, cull off-screen slots, then test
    ''' for a hit, in that order for each active slot.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_C_V1_Val0_0_0()
        For cnt1 = 0 To ch_Teki1_1_MAX
            For cnt2 = 0 To 19
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(cnt1, cnt2) = 1 Then
                    ' Only the last shooter index on background 1 gets its drt counter advanced
                    ' and its slots handed to the Ptn1 steering routine, with 180, -0.8 and -0.8
                    ' as arguments; every other slot keeps the heading it was given.
                    If m_Back_No = 1 Then
                        If cnt1 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(cnt1, cnt2) += 1
                            If cnt2 >= 0 And cnt2 <= 19 Then Call MoveTeki1_1_Hou_C_V1_Val0_0_0_Ptn1(cnt1, cnt2, 180, -0.8, -0.8)
                        End If
                    End If
                    ' Speed is split per axis: x moves by dx*cos(dr) and y by dy*sin(dr). A
                    ' heading of pi with dx = dy = 12 gives a step of (-12, 0).
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(cnt1, cnt2) * Math.Cos(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(cnt1, cnt2))
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) += ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(cnt1, cnt2) * Math.Sin(ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(cnt1, cnt2))

                    ' The play box is x in (-130, 1410) and y in (-60, 780); touching or crossing
                    ' any edge retires the slot.
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) <= -130 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) >= 1410 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) <= -60 Or ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) >= 780 Then
                        ' Parking at x = 3830 matches the position Init uses, so a retired slot
                        ' sits far outside the box until it is relaunched.
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) = 3830
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) = 355
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(cnt1, cnt2) = 0
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(cnt1, cnt2) = 0
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_active(cnt1, cnt2) = 0
                    End If

                    ' A slot retired just above still reaches this test with x = 3830, so the hit
                    ' box must stay well clear of that x for parked slots to miss.
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) > 0 Then
                        ' The hit test runs when either flag allows it; a hit only sets BonBon to
                        ' 1 and leaves the slot active.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide and 40 tall, offset from the ch_Jiki1_1
                            ' position: with Px = 100 and Py = 200, x must lie in 120..150 and y
                            ' in 230..270, both ends inclusive.
                            If ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws only the shooter ranges tied to each background, 38..41 on background 1 and 6..15 on
    ''' background 2, so active slots of other indexes move and hit but are not drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_C_V1_Val0_0_0(CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For cnt1 = 38 To 41
                For cnt2 = 0 To 19
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        Dim mat As Drawing2D.Matrix = New Drawing2D.Matrix()
                        ' The sprite is turned by 180 degrees plus dr in degrees, about the slot's
                        ' own position. For dr = pi the angle is 360, the same as no turn. CInt
                        ' rounds the angle to whole degrees.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(cnt1, cnt2) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2)), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2))))
                        ' A fresh Graphics gets the rotation and draws the 72x52 sprite centred on
                        ' the slot at 1:1 scale. It is disposed together with the matrix before
                        ' the next slot, so no transform carries over.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork) : g.Transform = mat : g.DrawImage(PicBoss1_2_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) - 36), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) - 26)), New Size(72, 52)), New Rectangle(New Point(0, 0), New Size(72, 52)), GraphicsUnit.Pixel) : g.Dispose() : mat.Dispose()
                    End If
                Next
            Next
        End If
        ' Background 2 uses a smaller 30x26 sprite, centred by the half-size offsets 15 and 13.
        If m_Back_No = 2 Then
            For cnt1 = 6 To 15
                For cnt2 = 0 To 19
                    If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        Dim mat As Drawing2D.Matrix = New Drawing2D.Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(cnt1, cnt2) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2)), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork) : g.Transform = mat : g.DrawImage(PicZak1_1_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_x(cnt1, cnt2) - 15), CInt(ch_Teki1_1_Hou_C_V1_Val0_0_0_y(cnt1, cnt2) - 13)), New Size(30, 26)), New Rectangle(New Point(0, 0), New Size(30, 26)), GraphicsUnit.Pixel) : g.Dispose() : mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets all 108 slots of every shooter and zeroes each shooter's launch counter, so the next
    ''' Set call starts the schedule from count 1.
    ''' </summary>
    Private Sub InitTeki1_1_Hou_En_C_V18_108_Val0_0_0()
        For cnt1 = 0 To ch_Teki1_1_MAX
            For cnt2 = 0 To 107
                ' The rest position (3830, 355) is the same as the one Move parks retired slots
                ' at.
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) = 3830
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) = 355
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dx(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dy(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(cnt1, cnt2) = 0.0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_acnt(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_stf(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon_cnt(cnt1, cnt2) = 0
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(cnt1, cnt2) = 0
            Next
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(cnt1) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches one slot. Kazu0 is the shooter index and Kazu1 the slot; slot k belongs to ring k \
    ''' 18 and takes position k mod 18 inside that ring.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        ' An active slot is left untouched, so launching a ring twice cannot restart bullets that
        ' are still flying.
        If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ' The spawn point lies on a circle of radius 280 whose centre is (Px + 97, Py
                    ' + 15); the angle is 180 + 1.5*Rt1_10 degrees. With Rt1_10 = 0 the point is
                    ' (Px - 183, Py + 15), and with Rt1_10 = 60 the angle is 270 and the point is
                    ' (Px + 97, Py - 265).
                    ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 280 + 280 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 280 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                End If
            End If
            ' Slots outside these shooter ranges or backgrounds keep their earlier x and y,
            ' usually the parked (3830, 355). They still get speed and the active flag, and Move
            ' retires them on their first step because 3830 lies outside the box.
            If Kazu1 >= 0 And Kazu1 <= 107 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dx(Kazu0, Kazu1) = 12
            If Kazu1 >= 0 And Kazu1 <= 107 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ' Each ring covers a full circle in 18 steps of 20 degrees, rotated by pi. For slot 20
            ' (ring 1, position 2) dr = 40 + 180 = 220 degrees, so each step moves about (-9.19,
            ' -7.71) at speed 12.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            ' Resets drt so that steering, where it applies, begins again from its first phase.
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launch schedule for one shooter: every call adds 1 to its counter, and counts 10, 15, 30,
    ''' 35, 50 and 55 each fire the next ring of 18 slots. The result is pairs of rings 5 calls
    ''' apart, with the pairs 20 calls apart.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0 As Integer)

        If m_Back_No = 1 Then
            If Kazu0 >= 38 And Kazu0 <= 41 Then
                ' Only shooters 38..41 on background 1 count or fire; calls for any other index
                ' change nothing.
                ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) += 1
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 10 Then For cnt1 = 0 To 17 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 15 Then For cnt1 = 18 To 35 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 30 Then For cnt1 = 36 To 53 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 35 Then For cnt1 = 54 To 71 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 50 Then For cnt1 = 72 To 89 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 55 Then For cnt1 = 90 To 107 : Call PutTeki1_1_Hou_En_C_V18_108_Val0_0_0(Kazu0, cnt1) : Next
                ' Both branches wrap the counter to 0 once it reaches 200, so the six-ring burst
                ' repeats every 200 calls: rings at counts 10..55, then 145 quiet calls.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 0
                Else
                    If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steers one slot by its drt phase. At drt 1..3 the heading is set outright to KakuDo0
    ''' degrees, at 4..13 it turns by KakuDo1 degrees per call, and at 14..400 it turns by KakuDo2
    ''' degrees per call.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_En_C_V18_108_Val0_0_0_Ptn1(ie0 As Integer, ie1 As Integer, KakuDo0 As Integer, KakuDo1 As Integer, KakuDo2 As Integer)
        If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(ie0, ie1) = (KakuDo0 * Math.PI / 180)
        If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) <= 13 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(ie0, ie1) += (KakuDo1 * Math.PI / 180)
        If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(ie0, ie1) += (KakuDo2 * Math.PI / 180)
        ' Past 400 drt falls back to 3, so the caller's next increment makes it 4. From there the
        ' slot keeps turning through the 4..400 range, and the fixed heading of drt 1..3 is never
        ' set again.
        If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(ie0, ie1) = 3
    End Sub

    ''' <summary>
    ''' Same per-step order as the Hou_C_V1 pool, over 108 slots per shooter instead of 20.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_En_C_V18_108_Val0_0_0()
        For cnt1 = 0 To ch_Teki1_1_MAX
            For cnt2 = 0 To 107
                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(cnt1, cnt2) = 1 Then
                    If m_Back_No = 1 Then
                        ' drt advances for every slot of the last shooter index on background 1,
                        ' but only slots 0..19 are steered. With 180, -1 and -1 they head straight
                        ' left for 3 steps, then turn by -1 degree per step, a full turn every 360
                        ' steps.
                        If cnt1 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(cnt1, cnt2) += 1
                            If cnt2 >= 0 And cnt2 <= 19 Then Call MoveTeki1_1_Hou_En_C_V18_108_Val0_0_0_Ptn1(cnt1, cnt2, 180, -1, -1)
                        End If
                    End If
                    ' Heading and speed combine as in the first pool: a slot launched at 200
                    ' degrees with speed 12 moves about (-11.28, -4.10) per step.
                    ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) += ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dx(cnt1, cnt2) * Math.Cos(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(cnt1, cnt2))
                    ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) += ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dy(cnt1, cnt2) * Math.Sin(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(cnt1, cnt2))

                    ' The same play-box bounds and park position as the Hou_C_V1 pool.
                    If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) <= -130 Or ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) >= 1410 Or ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) <= -60 Or ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) >= 780 Then
                        ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) = 3830
                        ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) = 355
                        ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dx(cnt1, cnt2) = 0
                        ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dy(cnt1, cnt2) = 0
                        ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(cnt1, cnt2) = 0
                    End If

                    ' The same hit box and conditions as the Hou_C_V1 pool, applied to this pool's
                    ' slots.
                    If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws this pool only on background 1, and only for shooters 38..41, which are the same ones
    ''' Set launches from.
    ''' </summary>
    Private Sub DrawTeki1_1_Hou_En_C_V18_108_Val0_0_0(CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For cnt1 = 38 To 41
                For cnt2 = 0 To 107
                    If ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        Dim mat As Drawing2D.Matrix = New Drawing2D.Matrix()
                        ' Rotation about the slot position, as in the other draw routine; rounding
                        ' to whole degrees makes the sprite angle step in 1-degree jumps.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(cnt1, cnt2) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2)), CInt(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2))))
                        ' The 50x26 sprite is centred on the slot by offsets of 25 and 13 and
                        ' drawn without scaling.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork) : g.Transform = mat : g.DrawImage(PicBoss1_2_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(cnt1, cnt2) - 25), CInt(ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(cnt1, cnt2) - 13)), New Size(50, 26)), New Rectangle(New Point(0, 0), New Size(50, 26)), GraphicsUnit.Pixel) : g.Dispose() : mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the En_U pool in the same way, but parks slots at y = 360 rather than the 355 used
    ''' elsewhere in this file.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_U_Val0_0_0()
        For cnt1 = 0 To ch_Teki1_1_MAX
            For cnt2 = 0 To 107
                ch_Teki1_1_V18_108_En_U_Val0_0_0_x(cnt1, cnt2) = 3830
                ch_Teki1_1_V18_108_En_U_Val0_0_0_y(cnt1, cnt2) = 360
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(cnt1, cnt2) = 0.0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(cnt1, cnt2) = 0
                ch_Teki1_1_V18_108_En_U_Val0_0_0_active(cnt1, cnt2) = 0
            Next
            ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(cnt1) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same launch rules as the V18_108 pool (skip active slots, ring of 18 at 20-degree steps),
    ''' but with speed 16 and start points that depend on shooter index and background.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ' Shooters 38..41 start at a fixed x offset; y moves 2 units up for every unit
                    ' of Rt1_10. With Rt1_10 = 10, y = Py - 284 - 20 + 152 = Py - 152.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 - 2 * ch_Teki1_1_Rt1_10(Kazu0) + 152
                End If
                If Kazu0 = 46 Then
                    ' Shooter 46 starts on a circle of radius 262. The angle is 211 + 2*(Rt1_4 -
                    ' Rt1_5 - Rt1_6 + Rt1_7) degrees, and the centre x depends on Rt1_2 and
                    ' ch_Jiki1_1_Shot1_1_MAX. The y constants add up to Py - 55.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 262 * Math.Cos((211 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 262 * Math.Sin((211 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' Background 2 shooters 16..19 start at x = Px + 215 - 2.2*Rt1_2 and y = Py -
                    ' 151 + 4.8*Rt1_3. With Rt1_2 = 10 and Rt1_3 = 5, that gives (Px + 193, Py -
                    ' 127).
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 196 - 2.2 * ch_Teki1_1_Rt1_2(Kazu0) + 202
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 - 108 + 4.8 * ch_Teki1_1_Rt1_3(Kazu0)
                End If
            End If
            ' The higher speed of 16 makes a ring with heading pi move (-16, 0) per step.
            If Kazu1 >= 0 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(Kazu0, Kazu1) = 16
            If Kazu1 >= 0 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(Kazu0, Kazu1) = 16
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_U_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same 200-call schedule as the V18_108 Set routine, open to more shooters.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_U_Val0_0_0(Kazu0 As Integer)
        ' And binds tighter than Or here, so the test reads: background 1 with shooter 38..41 or
        ' 46, or background 2 with shooter 16..19.
        If m_Back_No = 1 And (Kazu0 >= 38 And Kazu0 <= 41 Or Kazu0 = 46) Or m_Back_No = 2 And (Kazu0 >= 16 And Kazu0 <= 19) Then
            ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) += 1
            ' Ring k fires at the counts 10, 15, 30, 35, 50 and 55, each filling slots 18k to 18k
            ' + 17.
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 10 Then For cnt1 = 0 To 17 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 15 Then For cnt1 = 18 To 35 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 30 Then For cnt1 = 36 To 53 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 35 Then For cnt1 = 54 To 71 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 50 Then For cnt1 = 72 To 89 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 55 Then For cnt1 = 90 To 107 : Call PutTeki1_1_V18_108_En_U_Val0_0_0(Kazu0, cnt1) : Next
            ' As in the other schedule, both branches wrap the counter at 200.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

End Class
