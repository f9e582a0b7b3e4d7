' Keeps several fixed-size pools of moving sprites, each stored as parallel two-dimensional arrays
' indexed by emitter (Kazu0) and slot (Kazu1), and draws them onto a bitmap. A pool runs through
' Init to clear every slot, then Set once per call to advance a per-emitter counter that hands
' slots to Put on a fixed schedule. Move steers each live slot, advances it along its heading,
' frees it when it leaves a bounding box and raises ch_Jiki1_1_BonBon when it overlaps a box
' around ch_Jiki1_1_Px/Py. Draw renders live slots rotated to their heading. m_Back_No gates which
' emitters spawn, steer and draw, so the same arrays serve different emitter ranges per value.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "クラス定義（Form1で使用）"
    'Teki1_1
    Private Sub DrawTeki1_1_Bw_D_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        ' Nothing is drawn unless m_Back_No is 1, even if slots are active.
        If m_Back_No = 1 Then
            Dim Kazu0 As Integer
            Dim Kazu1 As Integer

            ' Emitters 38 to 41 share one 54x28 image; the -27/-14 offsets are half its size, so
            ' the sprite is centred on (x, y).
            For Kazu0 = 38 To 41
                For Kazu1 = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians and is converted to degrees plus 180, then rounded by
                        ' CInt to a whole degree; for example dr = π/2 gives 270. Rotating about
                        ' (x, y), the sprite centre, turns it in place instead of swinging it
                        ' across the canvas.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1))))
                        ' A new Graphics per sprite keeps each rotation from carrying over to the
                        ' next sprite; it and the matrix are disposed right after the single
                        ' DrawImage.
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicBoss1_2_1_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) - 27), CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) - 14)), New Size(54, 28)), New Rectangle(New Point(0, 0), New Size(54, 28)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

            ' Emitter 46 uses a 54x20 image, so its vertical centring offset is 10 instead of 14.
            For Kazu0 = 46 To 46
                For Kazu1 = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicZak4_Robo0_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) - 27), CInt(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) - 10)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

        End If
    End Sub
    ''' <summary>
    ''' Every emitter from 0 to ch_Teki1_1_MAX gets 20 slots cleared and parked at (3830, 355), and
    ''' its schedule counter is set to 0 so the first Set call counts from 1.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val3_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Bw_D_V1_Val3_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub
    ''' <summary>
    ''' Only an idle slot is taken; if the slot is still flying, the call does nothing, so a
    ''' schedule tick cannot restart a live shot.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_D_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 46 Then
                    ' Taken together, the two ranges accept Rt1_1 from 1 to 271; outside them no
                    ' spawn position is written.
                    If (ch_Teki1_1_Rt1_1(Kazu0) >= 1 And ch_Teki1_1_Rt1_1(Kazu0) <= 270 + 1) Or (ch_Teki1_1_Rt1_1(Kazu0) >= 270 - 29 And ch_Teki1_1_Rt1_1(Kazu0) <= 270) Then
                        '1-1
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 553 - 30 + 40 * Math.Cos((45 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX + 200 - 30 + 40 * Math.Sin((45 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    End If
                End If
            End If
            ' These lines run even when no spawn position was written above, so the slot goes live
            ' at whatever x, y it held. A parked slot at x = 3830 is past the 1340 limit and is
            ' freed on the next Move. dx = dy = 12 means 12 pixels per Move along the heading.
            ch_Teki1_1_Bw_D_V1_Val3_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val3_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Slot ie1 is placed when the counter equals 5 + 5*ie1: slot 0 at count 5 and slot 19 at count
    ''' 100. Each slot is tried at most once per counter cycle.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V1_Val3_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Only emitter 46 with m_Back_No = 1 advances its counter. The counter is incremented before
    ''' the slot checks, so the first call sees 1.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V1_Val3_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 And Kazu0 = 46 Then
            Dim Kazu1 As Integer

            ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(Kazu0) += 1
            For Kazu1 = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val3_0_0(Kazu0, Kazu1)
            Next Kazu1
            ' Resetting at 200 gives a 200-call cycle: up to 20 shots spaced 5 calls apart over
            ' counts 5 to 100, then 100 quiet calls.
            If ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every emitter's live slots move, but only emitter 46 on m_Back_No 1 is steered; any other
    ''' live slot keeps flying straight along its current dr.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_D_V1_Val3_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No = 1 Then
                        If Kazu0 = 46 Then
                            'ptn1
                            ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) += 1
                            ' Ticks 1–3 fix the heading at 20°. Ticks 4–43 add 4° each, reaching
                            ' 20 + 40*4 = 180° by tick 43. Ticks 44–400 add 0.2° each, a further
                            ' 71.4°.
                            If ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) <= 2 + 1 Then
                                ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) = 20 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) >= 3 + 1 And ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) <= 42 + 1 Then
                                ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) += 4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) >= 43 + 1 And ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) += 0.2 * Math.PI / 180
                            End If
                            ' At 401 the tick count wraps to 0, so the next Move sets the heading
                            ' back to 20° and the whole turn repeats.
                            If ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    ' Because dx and dy are equal, the step is a constant 12 pixels along dr. With
                    ' y growing downward on the bitmap, a rising dr turns the path clockwise on
                    ' screen.
                    ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val3_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val3_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1))
                    ' Leaving the box x -60..1340, y -600..1320 frees the slot and parks it at
                    ' (3830, 355) with zero speed, making it available to Put again.
                    If ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' This test runs after the bounds check, so a slot freed this call still
                    ' reaches it with x = 3830; the box test below decides the outcome.
                    If ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The overlap box is x from Px+30 to Px+70 and y from Py+20 to Py+40. A
                        ' hit only sets ch_Jiki1_1_BonBon to 1. The shot stays live, so it can hit
                        ' again on later calls, each time writing the same value.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0

    End Sub
    ''' <summary>
    ''' Only emitter 46 is drawn from this pool, with a 50x18 image centred by the -25/-9 offsets.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val3_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            Dim Kazu0 As Integer
            Dim Kazu1 As Integer

            For Kazu0 = 46 To 46
                For Kazu1 = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicZak4_Robo0_3_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val3_0_0_x(Kazu0, Kazu1) - 25), CInt(ch_Teki1_1_Bw_D_V1_Val3_0_0_y(Kazu0, Kazu1) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

        End If
    End Sub
    'Teki1_1
    Private Sub InitTeki1_1_Bw_D_V3_Val0_0_0()
        ' This pool holds 60 slots per emitter, used as three groups of 20 (0–19, 20–39, 40–59)
        ' that Set fills together.
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 59
                ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Bw_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub
    ''' <summary>
    ''' As in the other pools, an active slot is left untouched and the speed and flags are written
    ''' even when the position branch is skipped.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' The constants combine to Px + 153 + 0.5*Rt1_2 and Py + 147 - 4.9*Rt1_3; for
                    ' example Rt1_3 = 10 puts the shot at Py + 98.
                    ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 88 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 248
                    ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 112 - 4.9 * ch_Teki1_1_Rt1_3(Kazu0) + 78
                End If
            End If
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' One matching count places three slots at once, one in each group of 20, all from the same
    ''' spawn point; only their starting headings, set in Move, differ. With ie1 from 0 to 19 the
    ''' indices stay within 0..59.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_Bw_D_V3_Val0_0_0(Kazu0, ie1 + 20)
            PutTeki1_1_Bw_D_V3_Val0_0_0(Kazu0, ie1 + 40)
        End If
    End Sub
    ''' <summary>
    ''' Each of emitters 16–19 keeps its own counter on the same 200-call cycle as the first pool,
    ''' but it applies only when m_Back_No is 2.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 2 And (Kazu0 >= 16 And Kazu0 <= 19) Then
            Dim Kazu1 As Integer

            ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(Kazu0) += 1
            For Kazu1 = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V3_Val0_0_0(Kazu0, Kazu1)
            Next Kazu1
            If ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared steering for this pool: ticks 1–3 set the heading to KakuDo0 degrees, ticks 4–23 add
    ''' KakuDo1 each, ticks 24–400 add KakuDo2 each, and at 401 the count wraps. With 32, 7 and 0.8
    ''' the heading is 32 + 20*7 = 172° at tick 23, then rises by 377*0.8 = 301.6° more by tick 400.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_Bw_D_V3_Val0_0_0( _
            ByVal ie0 As Integer, ByVal ie1 As Integer, _
            ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) += 1
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) <= 20 + 3 Then
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    Private Sub MoveTeki1_1_Bw_D_V3_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 59
                If ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No = 2 Then
                        If Kazu0 >= 16 And Kazu0 <= 19 Then
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                ' The three groups differ only in their starting angle (32°, 40°,
                                ' 48°) and then turn by identical amounts. The three shots placed
                                ' together therefore fan out 8° apart and keep that spread.
                                Move_Ptn_No1_Teki1_1_Bw_D_V3_Val0_0_0(Kazu0, Kazu1, 32, 7, 0.8)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Move_Ptn_No1_Teki1_1_Bw_D_V3_Val0_0_0(Kazu0, Kazu1, 40, 7, 0.8)
                            End If
                            If Kazu1 >= 40 And Kazu1 <= 59 Then
                                Move_Ptn_No1_Teki1_1_Bw_D_V3_Val0_0_0(Kazu0, Kazu1, 48, 7, 0.8)
                            End If
                        End If
                    End If
                    ' Same straight-line step, bounds box and overlap box as the first pool,
                    ' applied to all 60 slots of every emitter.
                    ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V3_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V3_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    If ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Bw_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    If ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0

    End Sub
    ''' <summary>
    ''' Draws emitters 16–19 across all 60 slots when m_Back_No is 2, using a 48x16 image centred by
    ''' the -24/-8 offsets.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 2 Then
            Dim Kazu0 As Integer
            Dim Kazu1 As Integer

            For Kazu0 = 16 To 19
                For Kazu1 = 0 To 59
                    If ch_Teki1_1_Bw_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        g.DrawImage(PicSt2_Sfs0_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V3_Val0_0_0_x(Kazu0, Kazu1) - 24), CInt(ch_Teki1_1_Bw_D_V3_Val0_0_0_y(Kazu0, Kazu1) - 8)), New Size(48, 16)), New Rectangle(New Point(0, 0), New Size(48, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next Kazu1
            Next Kazu0

        End If
    End Sub
    'Teki1_1
    Private Sub InitTeki1_1_MJ_Bw_D_V1_Val0_0_0()
        ' Clears 20 slots per emitter for this pool and zeroes each emitter's counter, matching
        ' the first pool's layout.
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 19
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub
    ''' <summary>
    ''' Only an idle slot is placed; as elsewhere, the speed and flags below are written even when
    ''' the position branch is skipped.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 42 And Kazu0 <= 45 Then
                    ' The spawn point lies on a circle of radius 360 (180*2) around (Px + 108, Py
                    ' + 38), at Rtk1_2 degrees. For example Rtk1_2 = 90 gives (Px + 108, Py +
                    ' 398).
                    ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 180 * 2 * Math.Cos(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 180 * 2 * Math.Sin(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_MJ_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Uses the same spacing as the other pools: slot ie1 at count 5 + 5*ie1, covering counts 5
        ' to 100.
        If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_Bw_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    Private Sub SetTeki1_1_MJ_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        ' Applies to emitters 42–45 with m_Back_No = 1, each advancing its own counter and
        ' resetting it at 200.
        If m_Back_No = 1 And (Kazu0 >= 42 And Kazu0 <= 45) Then
            Dim Kazu1 As Integer

            ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(Kazu0) += 1
            For Kazu1 = 0 To 19
                Set_Put1_Teki1_1_MJ_Bw_D_V1_Val0_0_0(Kazu0, Kazu1)
            Next Kazu1
            If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

#End Region

End Class
