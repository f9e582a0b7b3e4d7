' Runs three families of enemy shots, each stored as parallel 2-D arrays indexed by enemy number
' and one of 20 shot slots per enemy. Each family has a per-enemy counter. A Set routine advances
' it by one per call, and a Put routine launches slot n when the counter reaches 5 + 5n. Launching
' happens only while m_Back_No is 1 and the enemy number lies in that family's ranges. Move
' routines steer each live shot with a per-shot step timer, advance it along its angle, retire it
' once it leaves the play bounds and flag a hit on the player. Draw routines render live shots
' rotated to their heading, and Init routines park every slot at (3830, 355) and clear the
' counters.
Imports System.Drawing.Drawing2D

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launches one shot for enemy Kazu0 in slot Kazu1, but only if that slot is free. A slot still
    ''' in flight is left untouched, so its launch for this cycle is skipped rather than restarted.
    ''' The start point is the enemy's Px/Py plus 15, plus an offset chosen by the enemy's number
    ''' range.
    ''' </summary>
    Private Sub PutTeki1_1_Gw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' If m_Back_No is not 1, or Kazu0 falls in none of the ranges below, x and y are not
            ' set. The shot then starts wherever the slot was last left, which after Init or
            ' retirement is the parked point (3830, 355).
            If m_Back_No = 1 Then
                If Kazu0 >= 9 And Kazu0 <= 11 Then
                    ' Example: an enemy at Px = 200, Py = 300 in range 9 to 11 launches from (256,
                    ' 278).
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 41
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 37
                End If
                If Kazu0 >= 12 And Kazu0 <= 14 Then
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 22
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 26
                End If
                If Kazu0 >= 18 And Kazu0 <= 24 Then
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 36
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 26
                End If
                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 66
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 37
                End If
            End If
            ' Step 12 at angle 0 moves a shot 12 pixels right per Move call. For the enemy ranges
            ' that Move steers, the first Move call replaces these values before moving, so they
            ' only govern shots that Move does not steer.
            ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ' drt is the steering timer that Move advances; starting it at 0 means the first Move
            ' call puts the shot into its opening heading.
            ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf becomes 1 for a live shot, against the 0 that Init gives a parked one.
            ch_Teki1_1_Gw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last means Move and Draw pick up the shot on their next pass.
            ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Slot ie1 fires at counter value 5 + 5 × ie1, so slot 0 fires at 5, slot 1 at 10 and slot 19
    ''' at 100. Each counter value matches at most one slot, so one Set call launches at most one
    ''' shot per enemy.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Gw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            Call PutTeki1_1_Gw_U_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Called with one enemy number; advances that enemy's counter by one and lets every slot test
    ''' whether this is its launch step. Enemies outside 9–14 and 18–28, or any enemy while
    ''' m_Back_No is not 1, get no counter advance and so fire nothing.
    ''' </summary>
    Private Sub SetTeki1_1_Gw_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 And ((Kazu0 >= 9 And Kazu0 <= 14) Or (Kazu0 >= 18 And Kazu0 <= 28)) Then

            ' The increment comes before the slot checks, so a counter at 0 first reaches 1 and
            ' the earliest launch comes on the fifth call.
            ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 20 - 1
                Call Set_Put1_Teki1_1_Gw_U_V1_Val0_0_0(Kazu0, i)
            Next

            ' Wrapping at 200 makes a repeating cycle: launches at counts 5 through 100, then a
            ' quiet stretch from 101 to 199, then the count returns to 0 and the next volley
            ' begins.
            If ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Advances every live shot of this family by one step. It updates heading and speed from the
    ''' timer, moves the shot, retires it outside the bounds and flags a hit when it lies in the
    ''' player's box. The outer loop runs to ch_Teki1_1_MAX inclusive, so each array's first
    ''' dimension must hold ch_Teki1_1_MAX + 1 enemies.
    ''' </summary>
    Private Sub MoveTeki1_1_Gw_U_V1_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 20 - 1

                If ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    If m_Back_No = 1 Then

                        ' Enemies 9–14 and 18–24 get a 10-step opening phase, and 25–28 below get
                        ' 20 steps. Any other enemy is not steered and keeps its launch speed and
                        ' angle.
                        If (Kazu0 >= 9 And Kazu0 <= 14) Or (Kazu0 >= 18 And Kazu0 <= 24) Then

                            ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            ' Opening phase: speed 16 at 4.8869 rad, about 280 degrees. With
                            ' screen y pointing down, cos is about 0.174 and sin about -0.985, so
                            ' each step moves about 2.8 right and 15.8 up.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 4.886921905584122
                            End If
                            ' Cruise phase, steps 11 to 400: speed 24 at 2.9671 rad, about 170
                            ' degrees. That gives roughly 23.6 left and 4.2 down per step, so the
                            ' shot climbs briefly and then sweeps left.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= (0 + 11) And ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= (350 + 50) Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 2.9670597283903604
                            End If
                            ' At step 401 the timer returns to 0, and the next call restarts the
                            ' opening phase. At about 23.6 pixels left per step, a shot normally
                            ' crosses the left bound long before this.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= (350 + 51) Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If

                        End If

                        If Kazu0 >= 25 And Kazu0 <= 28 Then

                            ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            ' The same two phases as above, but the climb lasts 20 steps, so these
                            ' shots rise about 315 pixels instead of about 158 before turning.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 20 Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 4.886921905584122
                            End If
                            ' 300 + (50 + 50) is 400 and the reset below is at 401, the same
                            ' bounds as the other range, written differently.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= (0 + 21) And ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 300 + (50 + 50) Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 2.9670597283903604
                            End If
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 300 + (50 + 51) Then
                                ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If

                        End If

                    End If

                    ' Position advances by speed times the cosine and sine of dr; dx and dy are
                    ' always set equal here, so they act as one speed. Example: a shot at (256,
                    ' 278) moves on its first step to about (258.8, 262.2).
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1))

                    ' A shot is retired once x is at most -60 or at least 1340, or y is at most
                    ' -600 or at least 1320. It is parked at (3830, 355) with zero speed and made
                    ' inactive, which frees the slot for its next launch step.
                    If ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    If ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The test is made while the player is active or not yet flagged. A hit
                        ' only sets ch_Jiki1_1_BonBon to 1 and leaves the shot flying, so the same
                        ' shot is tested again on later steps.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 pixels wide and 20 tall, offset from the player's
                            ' Px/Py. For a player at (100, 200) it covers x 130 to 170 and y 220
                            ' to 240, edges included.
                            If ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + (15 * 2) And ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + (15 * 4 + 10) Then
                                If ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + (10 * 2) And ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + (10 * 4) Then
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
    ''' Renders live shots of this family onto CanvasWork, for enemies 9–14 and 18–28 only, each
    ''' rotated about its own position. Nothing is drawn unless m_Back_No is 1.
    ''' </summary>
    Private Sub DrawTeki1_1_Gw_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then

            'Gwozori1
            For Kazu0 As Integer = 9 To 14

                For Kazu1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim myMatrix3 As New Matrix
                        ' The rotation is 180 degrees plus the heading in degrees, rounded by
                        ' CInt. The opening heading gives 180 + 280 = 460, which turns the same as
                        ' 100, and the cruise heading gives 180 + 170 = 350. The pivot is rounded
                        ' to whole pixels.
                        myMatrix3.RotateAt(CInt(180 + (ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1)))) 'キャンバスを移動する

                        ' A fresh Graphics is made for each shot so the rotation applies to that
                        ' shot alone, and it is disposed together with the Matrix right after the
                        ' draw.
                        Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                        g3.Transform = myMatrix3
                        ' The 34 by 10 source region is placed 17 left of x and 5 above y, so the
                        ' sprite is centred on the shot and rotates about its middle.
                        g3.DrawImage(PicZak2_Val01.Image, _
                                        New Rectangle(New Point(CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 17), CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 5)), New Size(34, 10)), _
                                        New Rectangle(New Point(0, 0), New Size(34, 10)), GraphicsUnit.Pixel) '描画
                        g3.Dispose()
                        myMatrix3.Dispose()

                    End If
                Next

            Next

            'Grasshopper1
            For Kazu0 As Integer = 18 To 28

                For Kazu1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Gw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim myMatrix3 As New Matrix
                        ' Same rotation rule as the group above.
                        myMatrix3.RotateAt(CInt(180 + (ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1)))) 'キャンバスを移動する
                        Dim g3 As Graphics = Graphics.FromImage(CanvasWork)

                        g3.Transform = myMatrix3

                        ' Enemies 18–24 use a 34 by 14 sprite and 25–28 a 38 by 14 one, each
                        ' offset by half its size so it stays centred on the shot.
                        If Kazu0 >= 18 And Kazu0 <= 24 Then

                            g3.DrawImage(PicZak7_Val03.Image, _
                                            New Rectangle(New Point(CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 17), CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 7)), New Size(34, 14)), _
                                            New Rectangle(New Point(0, 0), New Size(34, 14)), GraphicsUnit.Pixel) '描画

                        End If

                        If Kazu0 >= 25 And Kazu0 <= 28 Then

                            g3.DrawImage(PicZak12_Val04.Image, _
                                            New Rectangle(New Point(CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 19), CInt(ch_Teki1_1_Gw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 7)), New Size(38, 14)), _
                                            New Rectangle(New Point(0, 0), New Size(38, 14)), GraphicsUnit.Pixel) '描画

                        End If

                        g3.Dispose()
                        myMatrix3.Dispose()

                    End If
                Next

            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets every slot of the second family for all enemies: parks it at (3830, 355) with zero
    ''' motion, marks it inactive and clears each enemy's launch counter, so the next Set call
    ''' starts a fresh cycle.
    ''' </summary>
    Private Sub InitTeki1_1_Gw_U_V1_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 20 - 1
                ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Same launch rule as the first family, but only enemies 25–28 get a start point, at Px + 42,
    ''' Py - 35. For Px = 200, Py = 300 that is (242, 265).
    ''' </summary>
    Private Sub PutTeki1_1_Gw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 27
                    ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 50
                End If
            End If
            ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Gw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Same 5 + 5 × ie1 schedule: the 20 slots fire at counts 5 to 100 of each 200-count cycle.
        If ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            Call PutTeki1_1_Gw_U_V1_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Only enemies 25–28 advance this family's counter. Those enemies also run the first family's
    ''' volley, each family keeping its own counter.
    ''' </summary>
    Private Sub SetTeki1_1_Gw_U_V1_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 And ((Kazu0 >= 25 And Kazu0 <= 28)) Then

            ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 20 - 1
                Call Set_Put1_Teki1_1_Gw_U_V1_Val1_0_0(Kazu0, i)
            Next

            If ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same movement, retirement and hit rules as the first family. Here enemies 25–28 get the
    ''' 10-step climb, whereas the first family gives the same enemies a 20-step climb, so the two
    ''' families' shots follow different paths.
    ''' </summary>
    Private Sub MoveTeki1_1_Gw_U_V1_Val1_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 20 - 1

                If ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then

                    If m_Back_No = 1 Then

                        If Kazu0 >= 25 And Kazu0 <= 28 Then

                            ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 10 Then
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 16
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 4.886921905584122
                            End If
                            If ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= (0 + 11) And ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= (350 + 50) Then
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 24
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 2.9670597283903604
                            End If
                            If ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= (350 + 51) Then
                                ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If

                        End If

                    End If

                    ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1))

                    ' Same bounds and parking point as the first family, so a retired slot can be
                    ' relaunched by Put.
                    If ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    If ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + (15 * 2) And ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + (15 * 4 + 10) Then
                                If ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + (10 * 2) And ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + (10 * 4) Then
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
    ''' Draws enemies 25–28 with a 36 by 14 sprite centred on the shot and rotated as in the first
    ''' family. Inside this loop the inner range check always holds.
    ''' </summary>
    Private Sub DrawTeki1_1_Gw_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then

            For Kazu0 As Integer = 25 To 28

                For Kazu1 As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Gw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then

                        Dim myMatrix3 As New Matrix
                        myMatrix3.RotateAt(CInt(180 + (ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI)), New Point(CInt(ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))) 'キャンバスを移動する
                        Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                        g3.Transform = myMatrix3

                        If Kazu0 >= 25 And Kazu0 <= 28 Then

                            g3.DrawImage(PicZak12_Val05.Image, _
                                            New Rectangle(New Point(CInt(ch_Teki1_1_Gw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 18), CInt(ch_Teki1_1_Gw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 7)), New Size(36, 14)), _
                                            New Rectangle(New Point(0, 0), New Size(36, 14)), GraphicsUnit.Pixel) '描画

                        End If

                        g3.Dispose()
                        myMatrix3.Dispose()

                    End If
                Next

            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets the third family the same way as the second: every slot is parked at (3830, 355),
    ''' inactive and motionless, and each enemy's counter is zeroed.
    ''' </summary>
    Private Sub InitTeki1_1_Gw_D_V1_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 20 - 1
                ch_Teki1_1_Gw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Gw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Gw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Launch for the third family mirrors the first, but the offsets are added to y instead of
    ''' subtracted, and enemies 15–17 take the place of 12–14. Example: Px = 200, Py = 300 in range
    ''' 9–11 gives (256, 352).
    ''' </summary>
    Private Sub PutTeki1_1_Gw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Gw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 9 And Kazu0 <= 11 Then
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 41
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 37
                End If
                If Kazu0 >= 15 And Kazu0 <= 17 Then
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 22
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 26
                End If
                If Kazu0 >= 18 And Kazu0 <= 24 Then
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 36
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 26
                End If
                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ' For 25–28 the x offset is 43, against 66 in the first family and 27 in the
                    ' second.
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 43
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 50
                End If
            End If
            ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Gw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Same schedule as the other families: slot ie1 launches at count 5 + 5 × ie1.
        If ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(Kazu0) = (5 + (5 * ie1)) Then
            Call PutTeki1_1_Gw_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Set covers 9–11 and 15–28, exactly the ranges for which Put assigns start points, so every
    ''' launch from here gets a position near its enemy.
    ''' </summary>
    Private Sub SetTeki1_1_Gw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 And ((Kazu0 >= 9 And Kazu0 <= 11) Or (Kazu0 >= 15 And Kazu0 <= 28)) Then

            ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 20 - 1
                Call Set_Put1_Teki1_1_Gw_D_V1_Val0_0_0(Kazu0, i)
            Next

            If ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

End Class
