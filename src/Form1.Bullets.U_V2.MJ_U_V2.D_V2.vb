' Runs enemy bullet streams for the U_V2, MJ_U_V2 and D_V2 array sets. Each set keeps parallel
' two-dimensional arrays indexed by emitter row (0 to ch_Teki1_1_MAX) and slot (0 to 39), with an
' active flag marking the slots in flight. The Init routines park every slot off-screen at (3830,
' 355) and zero each row's wave counter. A SetTeki routine advances one row's counter and, at
' fixed ticks, calls Put to launch slot pairs from a point derived from that emitter's Px/Py and
' angle values. Move steers each live bullet through a MovePtn turning schedule, advances it by
' speed times cosine and sine of its heading, retires it when it leaves the play area, and sets
' ch_Jiki1_1_BonBon when it enters the player's box; Draw then stamps live bullets onto the work
' bitmap, rotated to their heading. Spawning, steering and drawing are gated on m_Back_No, which
' selects the rows that fire and where they spawn.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "TekiN"
    '####################################################
    '####### TekiN(U)
    '####################################################
    Private Sub MoveTeki1_1_U_V2_Val0_0_0()
        '-------------------------
        Dim ie0 As Integer
        ' Each call advances every live U_V2 bullet by one step, sweeping rows 0 to ch_Teki1_1_MAX
        ' inclusive and 40 slots per row, so every array here must hold indices up to
        ' (ch_Teki1_1_MAX, 39).
        Dim ie1 As Integer
        '-------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 39
                ' Slots whose active flag is 0 are skipped entirely, so parked bullets neither
                ' move nor collide.
                If ch_Teki1_1_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    '-------------------------------------------
                    '[move]
                    '-------------------------------------------
                    If m_Back_No = 1 Then
                        ' Only rows 46 and ch_Teki1_1_MAX get a steering step; live bullets in any
                        ' other row keep their current heading dr and fly straight.
                        If ie0 = 46 Or ie0 = ch_Teki1_1_MAX Then
                            ' drt counts frames since launch and is what the pattern routine reads
                            ' to pick its turning phase; it is bumped before the call, so the
                            ' first frame after a launch sees 1.
                            ch_Teki1_1_U_V2_Val0_0_0_drt(ie0, ie1) += 1
                            ' The lower twenty slots and the upper twenty slots get different
                            ' first arguments, 182 and 178, and the same second argument, 0.8.
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_U_V2_Val0_0_0_n56(ie0, ie1, 182, 0.8)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_U_V2_Val0_0_0_n56(ie0, ie1, 178, 0.8)
                        End If
                    End If
                    ' The heading dr is in radians, and x and y advance with their own speeds, dx
                    ' and dy.
                    ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_U_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_U_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1))
                    '-------------------------------------------
                    '[lost]
                    '-------------------------------------------
                    If ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) <= -60 Or
                        ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) >= 1340 Or
                        ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) <= -200 Or
                        ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) >= 740 Then

                        ' A bullet past the margins (x ≤ -60 or ≥ 1340, y ≤ -200 or ≥ 740) is
                        ' parked at the same off-screen point the Init routines use, with zero
                        ' speed and active 0, which frees the slot for a later launch.
                        ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_U_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_U_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_U_V2_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    '-------------------------------------------
                    '[hit]
                    '-------------------------------------------
                    If ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The player box is x from Px+30 to Px+70 and y from Py+20 to Py+40, which
                        ' is 40 by 20 pixels. Only bullets with x > 0 are tested.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' Only the player flag changes on a hit; the bullet stays
                                    ' active and keeps flying.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '-------------------------------------------
                End If
            Next
        Next
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub DrawTeki1_1_U_V2_Val0_0_0(CanvasWork As Bitmap)
        '-------------------------
        Dim ie0 As Integer
        ' Draws only rows 46 and ch_Teki1_1_MAX, and only while m_Back_No is 1; live bullets in
        ' other rows are moved by Move but never drawn here.
        Dim ie1 As Integer
        Dim gra1 As System.Drawing.Graphics
        Dim myMatrix1 As System.Drawing.Drawing2D.Matrix
        '-------------------------
        If m_Back_No = 1 Then
            '------------------------------------
            For ie0 = 46 To 46
                For ie1 = 0 To 39
                    '-------------------------------------------
                    If ch_Teki1_1_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        '-------------------------------------------
                        myMatrix1 = New System.Drawing.Drawing2D.Matrix
                        ' The sprite is rotated about the bullet's own position by 180 plus the
                        ' heading in degrees, rounded to a whole degree by CInt; a heading of 182
                        ' degrees gives 362, which draws the same as 2.
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1)))
                        ' A new Graphics is opened on the work bitmap for each bullet so each draw
                        ' gets its own transform, and it is disposed with the Matrix right after
                        ' the draw, so no transform carries into the next bullet.
                        gra1 = Graphics.FromImage(CanvasWork)
                        ' The 46×18 destination is offset by half its size (-23, -9) so the sprite
                        ' is centred on the rotation point; source and destination sizes match, so
                        ' the image is not scaled.
                        gra1.Transform = myMatrix1
                        '-------------------------
                        gra1.DrawImage( _
                            PicZak4_Robo0_4_Val03.Image, _
                            New Rectangle(New Point(ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) - 23, ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) - 9), New Size(46, 18)), _
                            New Rectangle(New Point(0, 0), New Size(46, 18)), GraphicsUnit.Pixel)
                        gra1.Dispose()
                        myMatrix1.Dispose()
                        '-------------------------------------------
                    End If
                Next
            Next
            '------------------------------------
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                ' The ch_Teki1_1_MAX row uses a different sprite, placed at (x-28, y-10), 20
                ' pixels tall and ch_Teki1_1_MAX pixels wide in both source and destination.
                For ie1 = 0 To 39
                    '-------------------------------------------
                    If ch_Teki1_1_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        '-------------------------------------------
                        myMatrix1 = New System.Drawing.Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_U_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1)))
                        gra1 = Graphics.FromImage(CanvasWork)
                        gra1.Transform = myMatrix1
                        gra1.DrawImage( _
                            PicZak4_Robo0_4_Val05.Image, _
                            New Rectangle(New Point(ch_Teki1_1_U_V2_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_U_V2_Val0_0_0_y(ie0, ie1) - 10), New Size(ch_Teki1_1_MAX, 20)), _
                            New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 20)), GraphicsUnit.Pixel)
                        gra1.Dispose()
                        myMatrix1.Dispose()
                        '-------------------------------------------
                    End If
                Next
            Next
        End If
        '------------------------------------
    End Sub
#End Region

#Region "TekiN1"
    '####################################################
    '####### TekiN1
    '####################################################
    Private Sub InitTeki1_1_MJ_U_V2_Val0_0_0()
        '-------------------------
        Dim ie0 As Integer
        ' Resets every MJ_U_V2 slot to the parked state and zeroes each row's wave counter, so the
        ' next SetTeki call restarts that row's launch schedule from tick 1.
        Dim ie1 As Integer
        '-------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 39
                ' 3830 lies well beyond the 1340 right margin that Move uses. Put rewrites x and y
                ' only for rows 46 and ch_Teki1_1_MAX under m_Back_No 1, so any other launch would
                ' start from this point.
                ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_MJ_U_V2_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ' Put launches into a slot only while this flag is 0.
                ch_Teki1_1_MJ_U_V2_Val0_0_0_active(ie0, ie1) = 0
            Next
            ' The counter belongs to the row, not the slot; SetTeki compares it against each
            ' slot's launch tick.
            ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(ie0) = 0
        Next
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub PutTeki1_1_MJ_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '------------------------------------
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' A request for a slot that is still flying is dropped, not queued.
            If m_Back_No = 1 Then
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The spawn x lies on a circle of radius 202. The constants fold to -225 + 90
                    ' + 526 = 391, and the angle in degrees is 240 - 2·Rt1_4 + 2·Rt1_5 + 2·Rt1_6 -
                    ' 2·Rt1_7. With all Rt values 0, cos 240° = -0.5, so x = Px -
                    ' ch_Jiki1_1_Shot1_1_MAX + 391 - 101.
                    ch_Teki1_1_MJ_U_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 202 * Math.Cos((240 - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    ' Uses the same angle as x, so the point stays on that circle. The constants
                    ' give -127 - 15 + 87 = -55; at 240°, sin ≈ -0.866, so y ≈ Py - 55 - 174.9.
                    ch_Teki1_1_MJ_U_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 202 * Math.Sin((240 - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                End If
            End If
            ' dr is not set here. Move replaces it before the first step, because drt goes from 0
            ' to 1 before the pattern call.
            ch_Teki1_1_MJ_U_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ' drt restarts at 0, so the turning pattern begins again at its first phase.
            ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub Set_Put1_Teki1_1_MJ_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        '------------------------------------
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_MJ_U_V2_Val0_0_0(Kazu0, ie1)
    End Sub
    '---------------------------
    Private Sub Set_Put3_Teki1_1_MJ_U_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        '------------------------------------
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            ' Slot ie1 and its partner 20 + ie1 launch on the same tick from the same point.
            ' Set_Put1 above uses the same tick formula but launches only slot ie1.
            PutTeki1_1_MJ_U_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_U_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub SetTeki1_1_MJ_U_V2_Val0_0_0(ByVal Kazu0 As Integer)
        '------------------------------------
        '基本wave制
        '------------------------------------
        Dim ie1 As Integer
        ' The counter runs only for rows 46 and ch_Teki1_1_MAX while m_Back_No is 1; for any other
        ' row or stage this call does nothing.
        If m_Back_No = 1 And (Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(Kazu0) += 1
            ' Slot ie1 fires at tick 5 + 5·ie1, so pairs launch at ticks 5, 10, …, 100; ticks 101
            ' to 200 launch nothing, which gives a 100-tick volley followed by a 100-tick pause.
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_MJ_U_V2_Val0_0_0(Kazu0, ie1)
            Next
            ' The counter wraps to 0 after the launch checks, so the next call sees 1 and the
            ' cycle repeats every 200 calls. A slot still in flight at its tick misses that cycle.
            If ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(Kazu0) = 0
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub MovePtnTeki1_1_MJ_U_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        '------------------------------------
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        ' From drt 1 to 300 the heading is pinned at Suuji1 degrees, giving a straight path. At
        ' 301 drt is reset here, and Move's next increment makes it 1 again.
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) = 0
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub MovePtnTeki1_1_MJ_U_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        '------------------------------------
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        ' Frames 1 to 5 pin the heading at Suuji1; frames 6 to 300 then turn it by Suuji2 degrees
        ' per call. With Move's 0.8 that is 295 × 0.8 = 236 degrees of turn, so a start of 182
        ' ends near 418, which is 58 degrees.
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        ' On the frame drt reaches 301 the heading is left unchanged; the next frame sees 1 and
        ' snaps back to Suuji1, so a bullet still on screen restarts its curve.
        If ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) = 0
        '------------------------------------
    End Sub
#End Region

#Region "TekiN"
    '####################################################
    '####### TekiN
    '####################################################
    Private Sub MoveTeki1_1_MJ_U_V2_Val0_0_0()
        '-------------------------
        Dim ie0 As Integer
        ' Applies the same step as the U_V2 mover to the MJ_U_V2 arrays: steer, advance, retire
        ' bullets that leave the area, then test for a player hit.
        Dim ie1 As Integer
        '-------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 39
                If ch_Teki1_1_MJ_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                    '-------------------------------------------
                    '[move]
                    '-------------------------------------------
                    If m_Back_No = 1 Then
                        If ie0 = 46 Or ie0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_U_V2_Val0_0_0_n56(ie0, ie1, 182, 0.8)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_U_V2_Val0_0_0_n56(ie0, ie1, 178, 0.8)
                        End If
                    End If
                    ' Example for the first frame of a lower-half slot: dr is 182°, so x changes
                    ' by 14 × cos 182° ≈ -13.99 and y by 14 × sin 182° ≈ -0.49. Its partner at
                    ' 178° gets +0.49 instead, so the pair start out about one pixel apart per
                    ' frame.
                    ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_U_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_U_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1))
                    '-------------------------------------------
                    '[lost]
                    '-------------------------------------------
                    If ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) <= -60 Or
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) >= 1340 Or
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) <= -200 Or
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) >= 740 Then

                        ' Retiring zeroes the speeds and clears active, so PutTeki can reuse the
                        ' slot on a later tick.
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V2_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    '-------------------------------------------
                    '[hit]
                    '-------------------------------------------
                    If ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Example: with the player at (100, 300), a bullet at (150, 330) lies
                        ' inside x 130 to 170 and y 320 to 340, so ch_Jiki1_1_BonBon becomes 1.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                    '-------------------------------------------
                End If
            Next
        Next
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub DrawTeki1_1_MJ_U_V2_Val0_0_0(CanvasWork As Bitmap)
        '-------------------------
        Dim ie0 As Integer
        ' Draws the MJ_U_V2 arrays the same way as the U_V2 drawer: only rows 46 and
        ' ch_Teki1_1_MAX, only under m_Back_No 1, and each sprite rotated about its own bullet.
        Dim ie1 As Integer
        Dim gra1 As System.Drawing.Graphics
        Dim myMatrix1 As System.Drawing.Drawing2D.Matrix
        '-------------------------
        If m_Back_No = 1 Then
            '------------------------------------
            For ie0 = 46 To 46
                For ie1 = 0 To 39
                    '-------------------------------------------
                    If ch_Teki1_1_MJ_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        '-------------------------------------------
                        myMatrix1 = New System.Drawing.Drawing2D.Matrix
                        ' CInt rounds the angle to whole degrees, so headings less than half a
                        ' degree apart draw identically.
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1)))
                        gra1 = Graphics.FromImage(CanvasWork)
                        gra1.Transform = myMatrix1
                        '-------------------------
                        gra1.DrawImage( _
                            PicZak4_Robo0_4_Val03.Image, _
                            New Rectangle(New Point(ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) - 23, ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) - 9), New Size(46, 18)), _
                            New Rectangle(New Point(0, 0), New Size(46, 18)), GraphicsUnit.Pixel)
                        gra1.Dispose()
                        myMatrix1.Dispose()
                        '-------------------------------------------
                    End If
                Next
            Next
            '------------------------------------
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 = 0 To 39
                    '-------------------------------------------
                    If ch_Teki1_1_MJ_U_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        '-------------------------------------------
                        myMatrix1 = New System.Drawing.Drawing2D.Matrix
                        myMatrix1.RotateAt(CInt(180 + ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1)))
                        gra1 = Graphics.FromImage(CanvasWork)
                        gra1.Transform = myMatrix1
                        gra1.DrawImage( _
                            PicZak4_Robo0_4_Val05.Image, _
                            New Rectangle(New Point(ch_Teki1_1_MJ_U_V2_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_MJ_U_V2_Val0_0_0_y(ie0, ie1) - 10), New Size(ch_Teki1_1_MAX, 20)), _
                            New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 20)), GraphicsUnit.Pixel)
                        gra1.Dispose()
                        myMatrix1.Dispose()
                        '-------------------------------------------
                    End If
                Next
            Next
        End If
        '------------------------------------
    End Sub
#End Region

#Region "TekiN1"
    '####################################################
    '####### TekiN1
    '####################################################
    Private Sub InitTeki1_1_D_V2_Val0_0_0()
        '-------------------------
        Dim ie0 As Integer
        ' Clears every D_V2 slot and row counter in the same way as the MJ_U_V2 Init.
        Dim ie1 As Integer
        '-------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 39
                ch_Teki1_1_D_V2_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_D_V2_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_D_V2_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_D_V2_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_D_V2_Val0_0_0_cnt(ie0) = 0
        Next
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub PutTeki1_1_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The spawn point depends on both the stage (m_Back_No) and the emitter row; a row
            ' that no branch below matches keeps its parked or last position.
            If m_Back_No = 1 Then
                If Kazu0 >= 18 And Kazu0 <= 24 Then
                    ' Rows 18 to 24 launch from a fixed offset of the emitter, which folds to x =
                    ' Px - 12 and y = Py + 29.
                    ch_Teki1_1_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 27
                    ch_Teki1_1_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 14
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Row ch_Teki1_1_MAX spawns on a circle of radius 36 at angle 80 + Rtk1_2
                    ' degrees. The constants fold to Px - 4 and Py + 141 - 3·Rtk1_2. Example:
                    ' Rtk1_2 = 10 gives 90°, so x = Px - 4 and y = Py + 141 - 30 + 36 = Py + 147.
                    ch_Teki1_1_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 36 * Math.Cos((80 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 36 * Math.Sin((80 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' Stage 2 rows 16 to 19 use linear offsets, x = Px - 21 + 0.5·Rt1_2 and y = Py
                    ' + 115 - 4.9·Rt1_3; Rt1_2 = 10 and Rt1_3 = 10 give (Px - 16, Py + 66).
                    ch_Teki1_1_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 88 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 74
                    ch_Teki1_1_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 112 - 4.9 * ch_Teki1_1_Rt1_3(Kazu0) + 46
                End If
            End If
            ' Launch state matches the MJ_U_V2 Put: speed 14 on both axes and drt back to 0, with
            ' dr left for the movement pattern to set.
            ch_Teki1_1_D_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub Set_Put1_Teki1_1_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_D_V2_Val0_0_0(Kazu0, ie1)
    End Sub
    '---------------------------
    Private Sub Set_Put3_Teki1_1_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_D_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_D_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub SetTeki1_1_D_V2_Val0_0_0(ByVal Kazu0 As Integer)
        '------------------------------------
        '基本wave制
        '------------------------------------
        Dim ie1 As Integer
        ' VB's And binds tighter than Or, so the inner test reads (18 ≤ Kazu0 ≤ 24) Or Kazu0 =
        ' ch_Teki1_1_MAX, and the outer parentheses keep the m_Back_No test applied to both parts.
        If m_Back_No = 1 And (Kazu0 >= 18 And Kazu0 <= 24 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_D_V2_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) = 0
        End If
        ' m_Back_No holds one value, so this block and the one above exclude each other, and a
        ' row's counter advances at most once per call.
        If m_Back_No = 2 And (Kazu0 >= 16 And Kazu0 <= 19) Then
            ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_D_V2_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_D_V2_Val0_0_0_cnt(Kazu0) = 0
        End If
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub MovePtnTeki1_1_D_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        ' Frames 1 to 300 pin the heading at Suuji1 degrees for a straight flight; 301 wraps drt
        ' to 0, so the next frame pins it again.
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub MovePtnTeki1_1_D_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        ' After Suuji1 is set on frames 1 to 5, frames 6 to 300 add Suuji2 degrees per call,
        ' bending the path at a steady rate.
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        '------------------------------------
    End Sub
    '---------------------------
    Private Sub MovePtnTeki1_1_D_V2_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        '------------------------------------
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        ' There are three phases: frames 1 to 3 set the start heading, frames 4 to 13 turn Suuji2
        ' degrees per call, and frames 14 to 300 turn Suuji3. Example with 180, 2 and 0.5: the
        ' heading reaches 200 by frame 13 and 200 + 287 × 0.5 = 343.5 by frame 300.
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 13 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        ' As in the other patterns, 301 wraps drt to 0 and the following frame restarts from the
        ' first phase.
        If ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        '------------------------------------
    End Sub
#End Region

End Class
