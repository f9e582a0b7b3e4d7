' Spawns, steers, moves, hit-tests and draws timed bullet volleys for the enemy slots. Every
' bullet lives in parallel Form-level arrays indexed by enemy number and a bullet slot from 0 to
' 59. Each frame SetTeki advances a per-enemy counter, Set_Put3 turns certain counter values into
' spawns, and PutTeki places each spawn at an offset from that enemy's position. MoveTeki then
' curves each live bullet through MovePtn, moves it, retires it off screen and flags a player hit,
' and DrawTeki renders it rotated to its heading. m_Back_No selects which enemy indices take part,
' and the offsets, sprites and turn rates are chosen per index; the MJ family repeats the spawn
' logic with a mirrored spawn angle and has its own reset routine.
Imports System
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activates bullet slot Kazu1 of enemy Kazu0 only when that slot is free, so a bullet still in
    ''' flight is never restarted. The start point is the enemy position plus an index-specific
    ''' offset; if Kazu0 matches no branch for the current m_Back_No, the coordinates are left as
    ''' they were.
    ''' </summary>
    Private Sub PutTeki1_1_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If m_Back_No = 1 Then
                If Kazu0 >= 9 And Kazu0 <= 11 Then
                    ' For indices 9 to 11 the offset folds to x - 30 and y - 1, so an enemy at
                    ' 600,300 starts its bullets at 570,299.
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15 - 45)
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15 - 16)
                End If
                ' For index 29 the offset folds to x + 40 and y - 61.
                If Kazu0 = 29 Then
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15 + 25)
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15 - 76)
                End If
                ' Indices 30 to 33 fold to x - 35 and y + 21.
                If Kazu0 >= 30 And Kazu0 <= 33 Then
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15 - 50)
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15 + 6)
                End If
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235
                    ' The constant terms fold to +162, and the start height also grows by two
                    ' pixels per unit of ch_Teki1_1_Rt1_10.
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(Kazu0) + 147
                End If
                ' The start sits on a circle of radius 262 centred at Px + 391 -
                ' ch_Jiki1_1_Shot1_1_MAX - 9*Rt1_2, Py - 55, at an angle of 211 + 2*(Rt1_4 - Rt1_5
                ' - Rt1_6 + Rt1_7) degrees. With all four angle terms at zero, cosine is about
                ' -0.857 and sine about -0.515, so the start is about 225 less in x and 135 less
                ' in y than the centre.
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 262 * Math.Cos((211 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 262 * Math.Sin((211 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' The constants fold to x + 13 - 2.2*Rt1_2 and y - 69 + 4.8*Rt1_3.
                    ch_Teki1_1_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 196 - 2.2 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 - 108 + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) + 82
                End If
            End If
            ' MoveTeki applies the speed of 14 per frame as 14*cos and 14*sin of the heading.
            ' Restarting drt at 0 makes MovePtn set a fresh starting heading on the first moves.
            ch_Teki1_1_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last marks the slot as taken; MoveTeki and DrawTeki only touch slots
            ' with active = 1.
            ch_Teki1_1_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub

    ''' <summary>
    ''' Spawns one bullet in slot ie1 when the counter reaches 5 + 5*ie1, e.g. slot 3 at count 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_U_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same timing as Set_Put1 but fires three bullets at once, one per heading group in
    ''' MoveTeki. At count 35, ie1 = 6 fills slots 6, 26 and 46.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_U_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_U_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_U_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Called per enemy index each frame. The counter runs 1 to 200 and wraps, and with ie1 from 0
    ''' to 19 volleys fall on counts 5, 10 ... 100. That gives 20 volleys followed by a silent
    ''' stretch from 101 to 200 in each cycle.
    ''' </summary>
    Private Sub SetTeki1_1_U_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer

        ' The index list mirrors the m_Back_No 1 branches in PutTeki, so every counted index also
        ' gets a start point.
        If m_Back_No = 1 And (Kazu0 >= 9 And Kazu0 <= 11 Or Kazu0 = 29 Or Kazu0 >= 30 And Kazu0 <= 33 Or Kazu0 >= 38 And Kazu0 <= 41 Or Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_U_V3_Val0_0_0(Kazu0, ie1)
            Next
            ' Resetting to 0 on reaching 200 makes the next call count 1 again, so the cycle is
            ' exactly 200 calls long.
            If ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        ' When m_Back_No is 2, only indices 16 to 19 fire, on the same 200-call cycle.
        If m_Back_No = 2 And (Kazu0 >= 16 And Kazu0 <= 19) Then
            ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_U_V3_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_U_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the heading fixed at Suuji1 degrees for drt 1 to 300, converted to radians because
    ''' MoveTeki feeds dr to Math.Cos and Math.Sin. At drt 0 dr is left untouched, and past 300 the
    ''' timer restarts.
    ''' </summary>
    Private Sub MovePtnTeki1_1_U_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)

        End If
        If ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) = 0

        End If
    End Sub

    ''' <summary>
    ''' Sets a starting heading of Suuji1 degrees for drt 1 to 3, then turns it by Suuji2 degrees
    ''' per call up to drt 300. The caller increments drt first, so a new bullet's first move
    ''' already uses Suuji1. With 180 and 0.6, drt 10 gives 180 + 7*0.6 = 184.2 degrees, and drt 300
    ''' gives 358.2.
    ''' </summary>
    Private Sub MovePtnTeki1_1_U_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)

        If ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) = (Suuji1 * Math.PI / 180)

        End If
        If ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) += (Suuji2 * Math.PI / 180)

        End If
        ' After the restart, the next tick sets drt to 1 and snaps the heading back to Suuji1, so
        ' a bullet still on screen after 300 ticks begins the same curve again.
        If ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) = 0

        End If
    End Sub

    ''' <summary>
    ''' Updates all 60 slots of every enemy index each frame. For the indices that fire under the
    ''' current m_Back_No, it advances the drt timer and steers through MovePtn n56. Each slot group
    ''' (0-19, 20-39, 40-59) gets its own base heading, so every three-bullet volley spreads into a
    ''' fan. Other indices keep their last heading.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        If ie0 >= 9 And ie0 <= 11 Or ie0 >= 30 And ie0 <= 33 Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Headings of 180, 188 and 196 degrees fan the volley by 8 degrees
                                ' per group, all turning 0.6 degrees per frame.
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.6)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 188, 0.6)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 196, 0.6)
                            End If
                        End If
                        ' Index 29 uses the same fan with a faster 0.9-degree turn.
                        If ie0 = 29 Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.9)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 188, 0.9)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 196, 0.9)
                            End If
                        End If
                        If ie0 >= 38 And ie0 <= 41 Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.6)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 188, 0.6)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                ' Here the third group goes to 172 degrees, so the fan spreads 8
                                ' degrees to either side of the first group.
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 172, 0.6)
                            End If
                        End If
                        ' Indices 46 and ch_Teki1_1_MAX use a narrower fan of 176, 180 and 184
                        ' degrees with a 0.5-degree turn.
                        If ie0 = 46 Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.5)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 184, 0.5)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 176, 0.5)
                            End If
                        End If
                        If ie0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.5)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 184, 0.5)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 176, 0.5)
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If ie0 >= 16 And ie0 <= 19 Then
                            ch_Teki1_1_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 180, 0.6)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 188, 0.6)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_U_V3_Val0_0_0_n56(ie0, ie1, 172, 0.6)
                            End If
                        End If
                    End If

                    ' At dr = 180 degrees, cos is -1 and sin is 0, so x drops by 14 and y is
                    ' unchanged. As the heading rises past 180, sin turns negative and y falls,
                    ' bending the path.
                    ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_U_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_U_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1))
                    ' Leaving the box from -60 to 1340 in x or -200 to 740 in y retires the
                    ' bullet. It is parked at 3830,355 with zero speed and marked free for
                    ' PutTeki.
                    If ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) >= 740 Then
                        ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' This runs even for a bullet retired earlier in this pass, which then tests
                    ' with x = 3830.
                    If ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The hit test runs when the player is active or the player's hit flag is
                        ' still clear.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px + 30 to Px + 70 in x and Py + 20 to Py + 40 in
                            ' y, checked against the bullet's centre. A player at 100,200 is hit
                            ' by a bullet at 150,225.
                            If ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' Only the player's hit flag is set; the bullet stays active
                                    ' and keeps flying.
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
    ''' Draws every active bullet of the firing indices onto CanvasWork, each sprite centred on the
    ''' bullet's x,y. Each sprite is rotated about that point by 180 degrees plus the heading, so at
    ''' a heading of 180 the total is 360 and the sprite is drawn unrotated. The sprite and its size
    ''' depend on the enemy index.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Canvas As Graphics
        Dim ie0 As Integer
        Dim ie1 As Integer
        Dim mat As Drawing2D.Matrix

        If m_Back_No = 1 Then
            For ie0 = 9 To 11
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        ' CInt rounds the angle to whole degrees before the rotation.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        ' A new Graphics per bullet gives each bullet its own Transform; disposing
                        ' it and the matrix after each draw releases their GDI resources.
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        Canvas.DrawImage(PicZak4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 17, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 6), New Size(34, 12)), New Rectangle(New Point(0, 0), New Size(34, 12)), GraphicsUnit.Pixel)
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' Indices 29 to 33 share one loop: 29 gets its own 40x14 sprite, and 30 to 33 use the
            ' same 34x12 sprite as 9 to 11.
            For ie0 = 29 To 33
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        If ie0 = 29 Then
                            Canvas.DrawImage(PicBoss1_Val04.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 20, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 7), New Size(40, 14)), New Rectangle(New Point(0, 0), New Size(40, 14)), GraphicsUnit.Pixel)
                        End If

                        If ie0 >= 30 And ie0 <= 33 Then
                            Canvas.DrawImage(PicZak4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 17, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 6), New Size(34, 12)), New Rectangle(New Point(0, 0), New Size(34, 12)), GraphicsUnit.Pixel)
                        End If
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For ie0 = 38 To 41
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        Canvas.DrawImage(PicBoss1_2_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 27, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 10), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            For ie0 = 46 To 46
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        Canvas.DrawImage(PicZak4_Robo0_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 31, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 11), New Size(62, 22)), New Rectangle(New Point(0, 0), New Size(62, 22)), GraphicsUnit.Pixel)
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
            ' ch_Teki1_1_MAX gets its own 50x18 sprite.
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        Canvas.DrawImage(PicZak4_Robo0_4_Val04.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 25, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 9), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If

        ' When m_Back_No is 2, only indices 16 to 19 are drawn.
        If m_Back_No = 2 Then
            For ie0 = 16 To 19
                For ie1 = 0 To 59
                    If ch_Teki1_1_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(CInt(180 + ch_Teki1_1_U_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1)))
                        Canvas = Graphics.FromImage(CanvasWork)
                        Canvas.Transform = mat
                        Canvas.DrawImage(PicSt2_Sfs0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_U_V3_Val0_0_0_x(ie0, ie1) - 23, ch_Teki1_1_U_V3_Val0_0_0_y(ie0, ie1) - 9), New Size(46, 18)), New Rectangle(New Point(0, 0), New Size(46, 18)), GraphicsUnit.Pixel)
                        Canvas.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Puts every MJ slot of every enemy index into the parked, inactive state and zeroes each
    ''' per-enemy counter. The next SetTeki MJ call therefore starts the volley cycle from count 1.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 59
                ch_Teki1_1_MJ_U_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_MJ_U_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_MJ_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_U_V3_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(ie0) = 0
        Next

    End Sub

    ''' <summary>
    ''' Uses the same start logic as PutTeki, but only indices 46 and ch_Teki1_1_MAX get a start
    ''' point, and only while m_Back_No is 1.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_MJ_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If m_Back_No = 1 Then
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The angle terms carry opposite signs from PutTeki: 211 - 2*(Rt1_4 - Rt1_5 -
                    ' Rt1_6 + Rt1_7). The same Rt values therefore move this start point around
                    ' the 262-radius circle the other way, and with all four at zero both families
                    ' start at 211 degrees.
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 262 * Math.Cos((211 - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_MJ_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 87 + 262 * Math.Sin((211 - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                End If
            End If

            ch_Teki1_1_MJ_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Spawns a single bullet at count 5 + 5*ie1 for the MJ arrays.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If (ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            Call PutTeki1_1_MJ_U_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Fires a three-bullet MJ volley into slots ie1, 20 + ie1 and 40 + ie1.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_U_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_U_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_U_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the same 200-call cadence as SetTeki, limited to indices 46 and ch_Teki1_1_MAX while
    ''' m_Back_No is 1.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_U_V3_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer

        If m_Back_No = 1 And (Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Call Set_Put3_Teki1_1_MJ_U_V3_Val0_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

End Class
