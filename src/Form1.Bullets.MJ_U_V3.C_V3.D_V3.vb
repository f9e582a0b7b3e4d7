' Runs three sets of enemy shots (the MJ_U_V3, C_V3 and D_V3 arrays). Each set is stored as
' parallel two-dimensional arrays indexed by emitter (0 to ch_Teki1_1_MAX) and slot (0 to 59).
' Init parks every slot at (3830, 355), clears it and zeroes the emitter counters. Set counts
' frames per emitter and, through Set_Put3 and Put, launches three slots at once from the
' emitter's position at speed 14. Each frame Move advances a per-slot timer, lets a pattern helper
' set or turn the heading dr, steps the position along it, parks slots that leave the field and
' raises ch_Jiki1_1_BonBon on a hit; Draw then paints active slots rotated to their heading.
' m_Back_No gates nearly every branch by stage.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the heading at Suuji1 degrees, in radians, for every timer value from 1 to 300. Past
    ''' 300 the timer is wound back to 0, so Move's next increment lands on 1 and the same heading
    ''' is applied again. At timer 0, dr is left untouched.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Two-phase curve: timer values 1 to 3 set the heading to Suuji1 degrees, and 4 to 300 turn it
    ''' by Suuji2 degrees each frame. With 180 and 0.5, the heading has turned 297 × 0.5 = 148.5
    ''' degrees, to 328.5, by timer 300. At 301 the timer resets and the cycle restarts at the base
    ''' heading.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Visits every emitter and slot, but only slots with active = 1 move or take part in the hit
    ''' test.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                If ch_Teki1_1_MJ_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        ' Only emitters 46 and ch_Teki1_1_MAX on stage 1 are steered here; other
                        ' active slots of this set still move along whatever dr already holds.
                        If ie0 = 46 Or ie0 = ch_Teki1_1_MAX Then
                            ' The timer is bumped before the pattern runs, so a just-launched slot
                            ' (timer 0) is at 1 on its first frame and gets its base heading
                            ' before it moves.
                            ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' The three thirds of the slot range form a spread: slots 0–19
                                ' start at 180 degrees, 20–39 at 184 and 40–59 at 176, and all
                                ' curve by 0.5 degree per frame.
                                MovePtnTeki1_1_MJ_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.5)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_MJ_U_V3_Val0_0_0_n56(ie0, ie1, 180 + 4, 0.5)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_MJ_U_V3_Val0_0_0_n56(ie0, ie1, 180 - 4, 0.5)
                            End If
                        End If
                    End If
                    'Move_1
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) +=
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1))
                    ' With the x step above, the slot moves by its speed times cos and sin of dr;
                    ' at 180 degrees cos is −1 and sin about 0, so a speed-14 shot goes 14 px left
                    ' per frame with no vertical drift.
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) +=
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1))
                    ' Leaving the box x −60..1340, y −200..740 returns the slot to the parked
                    ' state Init uses (3830, 355, zero speed) and clears active, which lets Put
                    ' launch into it again.
                    If ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) >= 1340 _
                    Or ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) >= 740 Then

                        ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    'CheckBonBon
                    If ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Runs while the player is active or not yet hit. A shot point inside
                        ' Px+30..Px+70 by Py+20..Py+40 sets ch_Jiki1_1_BonBon to 1; the shot
                        ' itself stays active. A slot parked earlier in this frame also reaches
                        ' this test, at x = 3830.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If (ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) >= (ch_Jiki1_1_Px + 30)) And (ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) >= (ch_Jiki1_1_Py + 20)) And (ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) <= (ch_Jiki1_1_Py + 40)) Then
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
    ''' Draws only on stage 1 and only for emitters 46 and ch_Teki1_1_MAX, each with its own sprite.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_U_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim f As Drawing2D.Matrix
        Dim ie0 As Integer
        Dim ie1 As Integer

        If m_Back_No = 1 Then
            For ie0 = 46 To 46
                For ie1 = 0 To 59
                    If ch_Teki1_1_MJ_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        f = New Drawing2D.Matrix()
                        ' Rotates about the shot's point by 180 plus the heading in degrees,
                        ' rounded by CInt. A shot heading 180 degrees gets 360 and is drawn
                        ' upright, while one at 184 is tilted 4 degrees.
                        f.RotateAt(CInt(180 + (ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), _
                        New Point(ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1)))
                        ' A fresh Graphics per shot carries that shot's own transform; it and the
                        ' matrix are disposed straight after the single draw.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = f
                        ' The 62×22 source is centred on the shot by moving the destination back
                        ' by half its size, 31 and 11.
                        g.DrawImage(PicZak4_Robo0_3_Val03.Image, _
                        (New Rectangle(New Point(ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) - 31, ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) - 11), New Size(62, 22))), _
                        (New Rectangle(New Point(0, 0), New Size(62, 22))), _
                        GraphicsUnit.Pixel)
                        g.Dispose()
                        f.Dispose()
                    End If
                Next
            Next

            ' Emitter ch_Teki1_1_MAX uses a 50×18 sprite, centred with offsets 25 and 9.
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 = 0 To 59
                    If ch_Teki1_1_MJ_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        f = New Drawing2D.Matrix()
                        f.RotateAt(CInt(180 + (ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), _
                        New Point(ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = f
                        g.DrawImage(PicZak4_Robo0_4_Val04.Image, _
                        (New Rectangle(New Point(ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) - 25, ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) - 9), New Size(50, 18))), _
                        (New Rectangle(New Point(0, 0), New Size(50, 18))), _
                        GraphicsUnit.Pixel)
                        g.Dispose()
                        f.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks and clears every C_V3 slot of every emitter and zeroes each emitter's launch counter,
    ''' so afterwards every slot is free for Put.
    ''' </summary>
    Private Sub InitTeki1_1_C_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_C_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_V3_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_C_V3_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches only into a free slot; if that slot is still in flight, this shot is skipped rather
    ''' than restarting it.
    ''' </summary>
    Private Sub PutTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Only emitters 18–24 on stage 1 set a start point, at (Px−30, Py+5). Otherwise x and
            ' y keep their last values (3830, 355 after Init or a park), so the next Move finds
            ' the slot outside the field and parks it again.
            If m_Back_No = 1 Then
                If Kazu0 >= 18 And Kazu0 <= 24 Then
                    ch_Teki1_1_C_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 45
                    ch_Teki1_1_C_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 10
                End If
            End If
            ' The heading is not set here; Move's pattern assigns dr on the first frame, once the
            ' zeroed timer becomes 1.
            ch_Teki1_1_C_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_C_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_C_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-slot form: launches slot ie1 when the emitter's counter equals 5 + 5·ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_C_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' One volley is three shots, one in each third of the slot range, which Move steers at three
    ''' angles. For ie1 = 2 it fires at count 15 into slots 2, 22 and 42.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_C_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_C_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_C_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Called once per frame per emitter. Each count matches at most one ie1, so volleys fire at
    ''' counts 5, 10, …, 100 (20 volleys, one every 5 frames), followed by a gap.
    ''' </summary>
    Private Sub SetTeki1_1_C_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If m_Back_No = 1 Then
            If Kazu0 >= 18 And Kazu0 <= 24 Then
                ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_C_V3_Val0_0_0(Kazu0, ie1)
                Next
                ' Wrapping at 200 makes the cycle 200 calls long; the next call increments the
                ' counter back to 1.
                If ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_C_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-heading pattern for this set, applied on timer values 1 to 300 with the same wrap at
    ''' 301 as the other sets.
    ''' </summary>
    Private Sub MovePtnTeki1_1_C_V3_Val0_0_0_n18_24(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Holds the base heading for timer values 1 to 5, then turns by a whole Suuji2 degrees per
    ''' frame up to 300. With 180 and 1 the heading reaches 475 degrees, which cos and sin treat as
    ''' 115.
    ''' </summary>
    Private Sub MovePtnTeki1_1_C_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same order of steps as the MJ_U_V3 mover: steer, step, park and hit test, applied to every
    ''' active C_V3 slot.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                If ch_Teki1_1_C_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    'Move_1
                    If m_Back_No = 1 Then
                        ' Emitters 18–24 use fixed headings of 180, 188 and 172 degrees by slot
                        ' third. At 188 degrees and speed 14, cos ≈ −0.990 and sin ≈ −0.139, so
                        ' that shot goes about 13.9 px left and 1.9 px up each frame; the
                        ' 172-degree third drifts down by the same amount.
                        If ie0 >= 18 And ie0 <= 24 Then
                            ch_Teki1_1_C_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_C_V3_Val0_0_0_n18_24(ie0, ie1, 180)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_C_V3_Val0_0_0_n18_24(ie0, ie1, 180 + 8)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_C_V3_Val0_0_0_n18_24(ie0, ie1, 180 - 8)
                            End If
                        End If
                    End If
                    ' Speed 14 with cos and sin of dr gives the per-frame step; the y line below
                    ' uses the same heading.
                    ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) += _
                    ch_Teki1_1_C_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) += _
                    ch_Teki1_1_C_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1))
                    ' Same field box and parked state as the MJ_U_V3 set, so a slot freed here can
                    ' be relaunched on a later volley.
                    If ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) >= 1340 _
                    Or ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) >= 740 Then

                        ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_C_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    'CheckBonBon
                    If ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Same player hit box and flag as the MJ_U_V3 set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If (ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) >= (ch_Jiki1_1_Px + 30)) And (ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) >= (ch_Jiki1_1_Py + 20)) And (ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) <= (ch_Jiki1_1_Py + 40)) Then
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
    ''' Draws only emitters 18–24 on stage 1, rotated about the shot's point by the same
    ''' 180-plus-heading rule.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim f As Drawing2D.Matrix
        Dim ie0 As Integer
        Dim ie1 As Integer

        If m_Back_No = 1 Then
            For ie0 = 18 To 24
                For ie1 = 0 To 59
                    If ch_Teki1_1_C_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        f = New Drawing2D.Matrix()
                        f.RotateAt(CInt(180 + (ch_Teki1_1_C_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), _
                        New Point(ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = f
                        ' The 30×12 sprite is centred on the shot with offsets 15 and 6.
                        g.DrawImage(PicZak7_Val01.Image, _
                        (New Rectangle(New Point(ch_Teki1_1_C_V3_Val0_0_0_x(ie0, ie1) - 15, ch_Teki1_1_C_V3_Val0_0_0_y(ie0, ie1) - 6), New Size(30, 12))), _
                        (New Rectangle(New Point(0, 0), New Size(30, 12))), _
                        GraphicsUnit.Pixel)
                        g.Dispose()
                        f.Dispose()
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Parks and clears every D_V3 slot and zeroes each emitter's counter.
    ''' </summary>
    Private Sub InitTeki1_1_D_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                ch_Teki1_1_D_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_D_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_D_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_D_V3_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_D_V3_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Start points depend on stage and emitter range; an emitter outside every listed range keeps
    ''' its slot's old x and y.
    ''' </summary>
    Private Sub PutTeki1_1_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Emitters 9–11 start at (Px−25, Py+19) on stage 1.
                If Kazu0 >= 9 And Kazu0 <= 11 Then
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 40
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 4
                End If
                If Kazu0 >= 34 And Kazu0 <= 37 Then
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 50
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 6
                End If
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ' Emitters 38–41 start higher by twice their ch_Teki1_1_Rt1_10 value; with
                    ' that value 0 the start is (Px−235, Py−132).
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 - 2 * ch_Teki1_1_Rt1_10(Kazu0) + 152
                End If
                If Kazu0 >= 42 And Kazu0 <= 46 Then
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 240
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 38
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants reduce to x = Px + 346 + 350·cos(180 + Rtk1_2 degrees) and y =
                    ' Py + 141 − 3·Rtk1_2 + 350·sin(same). With Rtk1_2 = 0 the start is (Px−4,
                    ' Py+141), and a larger Rtk1_2 moves it along a 350-px arc.
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 350 * Math.Cos((180 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 350 * Math.Sin((180 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' Stage 2 emitters 16–19 start at (Px − 95 + 0.5·Rt1_2, Py + 89 − 4.9·Rt1_3).
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 88 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 112 - 4.9 * ch_Teki1_1_Rt1_3(Kazu0) + 20
                End If
                ' Emitters 42–46 and ch_Teki1_1_MAX use the same start formulas on both stages.
                If Kazu0 >= 42 And Kazu0 <= 46 Then
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 240
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 38
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 350 * Math.Cos((180 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 350 * Math.Sin((180 + ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            ' Every launch, whatever the stage, restores speed 14, timer 0 and active 1; dr is
            ' left as it was.
            ch_Teki1_1_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-slot form: launches slot ie1 when the counter equals 5 + 5·ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_D_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Three-shot volley into slots ie1, 20+ie1 and 40+ie1 at count 5 + 5·ie1.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_D_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_D_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_D_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' On stage 1, emitters 9–11, 34–46 and ch_Teki1_1_MAX fire; each keeps the same 200-count
    ''' cycle with a volley every 5 counts up to 100.
    ''' </summary>
    Private Sub SetTeki1_1_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If m_Back_No = 1 Then
            If (Kazu0 >= 9 And Kazu0 <= 11) Or (Kazu0 >= 34 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_D_V3_Val0_0_0(Kazu0, ie1)
                Next
                If ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        ' A separate test rather than an else branch; because m_Back_No holds one value, at most
        ' one of the two blocks runs per call. Stage 2 fires from 16–19, 42–46 and ch_Teki1_1_MAX.
        If m_Back_No = 2 Then
            If (Kazu0 >= 16 And Kazu0 <= 19) Or (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_D_V3_Val0_0_0(Kazu0, ie1)
                Next
                If ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_D_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed heading of Suuji1 degrees for D_V3 slots on timer values 1 to 300, wrapping the timer
    ''' at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Holds the base heading for timer values 1 to 5, then turns by a fractional Suuji2 each
    ''' frame. With 0.5 it turns 295 × 0.5 = 147.5 degrees by timer 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
