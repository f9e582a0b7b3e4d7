' Spawns, steers, draws and hit-tests pools of enemy bullets fired from the ch_Teki1_1 enemy, each
' pool kept in parallel 2-D arrays indexed by enemy row and slot 0 to 59. Each frame, a Set
' routine advances a per-row counter, and on every fifth count up to 100 Put activates three slots
' (ie1, 20+ie1, 40+ie1) 360 pixels from the enemy along the angle ch_Teki1_1_Rtk1_2; the counter
' wraps at 200. The AS Move routine ticks each active slot's drt timer, lets a MovePtn routine
' turn the heading dr, and steps the position 14 pixels along dr. It also parks slots that leave
' the field and sets ch_Jiki1_1_BonBon when a bullet lies in the player's box. Draw routines
' render active slots rotated to their heading, and nearly all per-frame work runs only for row
' ch_Teki1_1_MAX while m_Back_No is 1 or 2, whose two branches are identical. Init must run before
' the first Set so every slot starts inactive at the parked position.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '==================================================================
    'Teki1_1_MJ_D_V3_Val0_0_0
    Private Sub DrawTeki1_1_MJ_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' Scenes 1 and 2 draw the same way; for any other m_Back_No value nothing is drawn.
        If m_Back_No = 1 Then
            ' The loop covers a single row, ch_Teki1_1_MAX, because only that row is ever spawned.
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_MJ_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' A fresh matrix and Graphics are made for each bullet and disposed right
                        ' after, so no transform carries over to the next bullet or to other
                        ' drawing on CanvasWork.
                        Dim mat_rot As System.Drawing.Drawing2D.Matrix = _
                                       New System.Drawing.Drawing2D.Matrix()
                        ' dr is in radians and is converted to degrees here; the extra 180 turns
                        ' the sprite half a turn relative to the heading, and CInt rounds the
                        ' angle to whole degrees. The pivot is the bullet's own position, so the
                        ' sprite spins in place.
                        mat_rot.RotateAt(CInt(180 + ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                         New Point(CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat_rot
                        ' The 54x22 source is placed so its center sits on (x, y): 27 and 11 are
                        ' half the width and height, which keeps the rotation pivot at the
                        ' sprite's middle.
                        g.DrawImage(PicZak4_Robo0_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_y(ie0, ie1) - 11)), New Size(54, 22)), New Rectangle(New Point(0, 0), New Size(54, 22)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat_rot.Dispose()
                    End If
                Next
            Next
        End If

        ' Same drawing as the scene 1 branch.
        If m_Back_No = 2 Then
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_MJ_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim mat_rot As System.Drawing.Drawing2D.Matrix = _
                                       New System.Drawing.Drawing2D.Matrix()
                        mat_rot.RotateAt(CInt(180 + ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                         New Point(CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat_rot
                        g.DrawImage(PicZak4_Robo0_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_MJ_D_V3_Val0_0_0_y(ie0, ie1) - 11)), New Size(54, 22)), New Rectangle(New Point(0, 0), New Size(54, 22)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat_rot.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    '==================================================================
    'Teki1_1_AS_D_V3_Val0_0_0
    Private Sub InitTeki1_1_AS_D_V3_Val0_0_0()
        ' Clears every row, not only ch_Teki1_1_MAX, so stale state from an earlier run cannot
        ' leak into any row.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 59
                ' 3830,355 is the parked position used for inactive slots; the bounds test in the
                ' Move routine treats it as outside the field.
                ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_AS_D_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_AS_D_V3_Val0_0_0_active(ie0, ie1) = 0
            Next
            ' The per-row spawn counter restarts at 0, so the first volley comes on count 5.
            ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Activates one slot; an already active slot is left untouched, so a bullet still in flight is
    ''' never respawned over.
    ''' </summary>
    Private Sub PutTeki1_1_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_AS_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Position is set only for row ch_Teki1_1_MAX in scene 1 or 2; otherwise the slot
                ' keeps whatever coordinates it had, the parked ones after Init.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Spawn point is the enemy position shifted by 108 (-225+333), plus 360 pixels
                    ' along the negated angle Rtk1_2 in degrees. Example: Px 500, angle 0 gives x
                    ' = 500 + 108 + 360 = 968.
                    ch_Teki1_1_AS_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ' Vertical offset is +38 (-127+123+42); negating the angle flips the sine, so
                    ' a positive Rtk1_2 of 90 places the bullet 360 pixels above the point rather
                    ' than below.
                    ch_Teki1_1_AS_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_AS_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_AS_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If

            ' Equal dx and dy give a constant speed of 14 pixels per frame in whatever direction
            ' dr points.
            ch_Teki1_1_AS_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_AS_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ' drt restarts at 0 so the first Move tick makes it 1, which is when the pattern
            ' routine sets the start heading; dr itself is not cleared here.
            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, after all fields are ready, because the Move and Draw routines act only on
            ' slots flagged active.
            ch_Teki1_1_AS_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-slot variant of the spawn trigger: when the counter equals 5+5*ie1, slot ie1 alone is
    ''' activated.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' The counter hits 5+5*ie1 for exactly one ie1 per count, so at most one slot group fires
        ' per frame.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_AS_D_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Fires three slots at once, one from each 20-slot group; the groups later get different start
    ''' headings in the Move routine.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_AS_D_V3_Val0_0_0(Kazu0, ie1)
            ' Example: counter 15 matches ie1 = 2, so slots 2, 22 and 42 are activated together.
            PutTeki1_1_AS_D_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_AS_D_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Call once per frame per enemy row; any row other than ch_Teki1_1_MAX, or any scene other
    ''' than 1 or 2, is ignored.
    ''' </summary>
    Private Sub SetTeki1_1_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 1) And (Kazu0 = ch_Teki1_1_MAX) Then
            ' Incremented before the checks, so the first matching count is 5, not 0.
            ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) += 1
            ' ie1 0 to 19 covers counts 5, 10, ..., 100: twenty triplets over 100 frames, then a
            ' gap until the counter wraps.
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_AS_D_V3_Val0_0_0(Kazu0, ie1)
            Next
            ' Wrapping at 200 makes the volley repeat every 200 calls; counts 101 to 199 spawn
            ' nothing.
            If ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If (m_Back_No = 2) And (Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_AS_D_V3_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds a fixed heading of Suuji1 degrees for timer values 1 to 300; the caller must increment
    ''' drt before calling.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' Past 300 the timer restarts at 0, so the next tick sets the heading again and the cycle
        ' repeats.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Two-phase turn: heading fixed at Suuji1 degrees for drt 1 to 5, then Suuji2 degrees added
    ''' every tick through drt 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                          ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' Example: Suuji1 0, Suuji2 2 gives dr of 0 at tick 5 and 20 degrees (in radians) by tick
        ' 15.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Three-phase turn: start heading Suuji1 for drt 1 to 3, a turn of Suuji2 degrees per tick for
    ''' the 40 ticks 4 to 43, then Suuji3 per tick until 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                          ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' With Suuji2 = 4.5, as used by the AS Move routine, the 40 ticks of this phase add 180
        ' degrees, so a bullet starting at 0 degrees heads at 180 by tick 43.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 43 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        ' The later, smaller rate bends the path slowly; at 0.2 a further 51.4 degrees builds up
        ' over ticks 44 to 300.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        ' Reset to 0 makes the next tick reapply the start heading, snapping dr back to Suuji1.
        If ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Per-frame update for every row and slot, but steering only happens for row ch_Teki1_1_MAX in
    ''' scene 1 or 2; other active slots move in a straight line along their current dr.
    ''' </summary>
    Private Sub MoveTeki1_1_AS_D_V3_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 59
                If ch_Teki1_1_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No = 1 Then
                        If ie0 = ch_Teki1_1_MAX Then
                            ' Timer tick comes before the pattern call, so on the first frame
                            ' after Put drt is 1 and the start heading is applied before the move
                            ' below.
                            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Group 0-19 starts at 0 degrees, group 20-39 at 5 and group 40-59
                                ' at 10, so each spawned triplet fans out 5 degrees apart while
                                ' sharing the same turn rates.
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 0, 4.5, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 5, 4.5, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 10, 4.5, 0.2)
                            End If
                        End If
                    End If

                    ' Identical to the scene 1 branch.
                    If m_Back_No = 2 Then
                        If ie0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_AS_D_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 0, 4.5, 0.2)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 5, 4.5, 0.2)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 10, 4.5, 0.2)
                            End If
                        End If
                    End If

                    ' dx and dy scale cos and sin of the same angle, so with both at 14 the step
                    ' length is always 14 pixels. Example: dr of pi/2 moves y by +14, x by 0.
                    ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_AS_D_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_AS_D_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1))
                    ' The field box is x -60 to 1340 and y -200 to 740; reaching any edge parks
                    ' the slot at 3830,355 and frees it for Put to reuse.
                    If ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) >= (1400 - 60) Or _
                    ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) <= -(600 - 400) Or ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) >= (200 + 400 + 140) Then
                        ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_AS_D_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_AS_D_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_AS_D_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit test runs after the bounds test in the same pass, using whatever
                    ' coordinates the slot now holds.
                    If ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Hits are tested when the player is active, or when BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' Player hit box is x from Px+30 to Px+70 and y from Py+20 to Py+40, a
                            ' 40 by 20 area offset from the player's origin.
                            If ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) >= (ch_Jiki1_1_Px + 1 * 30) And _
                            ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) <= (ch_Jiki1_1_Px + 1 * 70) Then
                                If ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) >= (ch_Jiki1_1_Py + 1 * 20) And _
                                ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) <= (ch_Jiki1_1_Py + 2 * 20) Then
                                    ' Only the player's flag is set; the bullet stays active and
                                    ' keeps moving after a hit.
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
    ''' Same drawing scheme as the MJ_D routine above, with a 50x18 sprite.
    ''' </summary>
    Private Sub DrawTeki1_1_AS_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim mat_rot As System.Drawing.Drawing2D.Matrix = _
                                       New System.Drawing.Drawing2D.Matrix()
                        ' Converts radian heading to whole degrees, plus a half turn, pivoting at
                        ' the bullet's position.
                        mat_rot.RotateAt(CInt(180 + ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                         New Point(CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat_rot
                        ' Offsets 25 and 9 are half of 50 and 18, centering the sprite on the
                        ' pivot so it rotates about its middle.
                        g.DrawImage(PicZak4_Robo0_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) - 25), CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat_rot.Dispose()
                    End If
                Next
            Next
        End If

        ' Same drawing as the scene 1 branch.
        If m_Back_No = 2 Then
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 59
                    If ch_Teki1_1_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim mat_rot As System.Drawing.Drawing2D.Matrix = _
                                       New System.Drawing.Drawing2D.Matrix()
                        mat_rot.RotateAt(CInt(180 + ch_Teki1_1_AS_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                                         New Point(CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mat_rot
                        g.DrawImage(PicZak4_Robo0_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_x(ie0, ie1) - 25), CInt(ch_Teki1_1_AS_D_V3_Val0_0_0_y(ie0, ie1) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mat_rot.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    '==================================================================
    'Teki1_1_MJ_AS_D_V3_Val0_0_0
    Private Sub InitTeki1_1_MJ_AS_D_V3_Val0_0_0()
        ' Same reset as the AS pool, applied to this pool's own arrays and counter.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 59
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same spawn rules as the AS Put, except the angle is not negated, so the spawn point mirrors
    ''' the AS pool's across the horizontal line through the offset point.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Example: Rtk1_2 of 90 puts this bullet 360 pixels below the offset point,
                    ' where the AS pool would put it 360 above.
                    ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If

            ' Same starting speed, timer and flag values as the AS pool.
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-slot trigger on counter 5+5*ie1, as in the AS pool.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Activates slots ie1, 20+ie1 and 40+ie1 together when the counter reaches 5+5*ie1.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same 200-count cycle as the AS pool: triplets on counts 5 to 100, nothing from 101 to 199,
    ''' then wrap.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_AS_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 1) And (Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If (m_Back_No = 2) And (Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_MJ_AS_D_V3_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed heading of Suuji1 degrees for drt 1 to 300, restarting the timer past 300, on this
    ''' pool's arrays.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Heading Suuji1 for drt 1 to 5, then Suuji2 degrees added per tick through drt 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                          ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same three-phase turn as the AS version: set for ticks 1 to 3, Suuji2 per tick for ticks 4
    ''' to 43, Suuji3 per tick through 300, then restart.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                          ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 43 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
