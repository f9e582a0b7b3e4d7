' Spawns, steers, hit-tests and draws enemy bullet streams, and draws shrinking explosion
' particles, all onto a caller-supplied Bitmap using Form1's shared per-enemy, per-slot arrays
' (first index the enemy, second the slot). Init clears every slot and counter. On each call, Set
' advances an enemy's counter, and SetPtn5 hands slot i to Put when the counter reaches 5*i; Put
' places and arms the slot only if it is inactive. Move then turns, advances, parks off-screen
' bullets and raises the player hit flag, and Draw renders each active bullet rotated to its
' heading. m_Back_No chooses which enemy indices, spawn offsets and sprites apply.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each active particle is drawn as an 80x80 cell from a horizontal sprite strip, scaled to a
    ''' size set by its slot band; ch_Teki1_1_BonBon_Cnt(i) picks the phase: 1..11 draws full size,
    ''' 12..22 shrinks toward zero, and any other count draws nothing.
    ''' </summary>
    Private Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)

        ' One Graphics serves the whole pass and is disposed only after both loops finish.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        ' The loops cover every enemy and slot, including any enemy not currently exploding; the
        ' counter check below filters those out.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    If i >= 0 And i <= ch_Teki1_1_MAX Then
                        ' Full-size phase: the destination is centred on (x, y) by subtracting
                        ' half its size, so a 40x40 particle starts at (x-20, y-20).
                        If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 11 Then
                            If j >= 0 And j <= 15 Then
                                ' Slots 0..15 use cell 1 (source x = 80), drawn at 20x20.
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10), _
                                 New Size(20, 20)), _
                                 New Rectangle(New Point(1 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            ' Slots 16..31 use cell 2 (source x = 160), drawn at 40x40.
                            If j >= 16 And j <= 31 Then
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20), _
                                 New Size(40, 40)), _
                                 New Rectangle(New Point(2 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            ' Slots 32..47 use cell 3 (source x = 240) from PicZbak5b instead of
                            ' the _y image, drawn at 60x60.
                            If j >= 32 And j <= 47 Then
                                g.DrawImage(PicZbak5b.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30), _
                                 New Size(60, 60)), _
                                 New Rectangle(New Point(3 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            ' Slots 48..55 use cell 5 (source x = 400), drawn at 80x80.
                            If j >= 48 And j <= 55 Then
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), _
                                 New Size(80, 80)), _
                                 New Rectangle(New Point(5 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            ' This band's bounds come from two variables rather than constants,
                            ' and each band is tested separately, so a slot that also falls in a
                            ' fixed band above is drawn once for each band it matches.
                            If j >= ch_Teki1_1_MAX And j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                g.DrawImage(PicZbak5b.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), _
                                 New Size(80, 80)), _
                                 New Rectangle(New Point(5 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                        End If
                        ' Shrink phase: with k = count - 12 (0..10), a band of base size S is
                        ' drawn at S*(10-k)/10 and moved right and down by half the shrink, so it
                        ' stays centred. For example, count 17 gives k = 5, and a 20x20 particle
                        ' becomes 10x10 at (x-5, y-5); at count 22 every band reaches size 0.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 12 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                            If j >= 0 And j <= 15 Then
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12), _
                                                         ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12)), _
                                               New Size(20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), _
                                 New Rectangle(New Point(1 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            If j >= 16 And j <= 31 Then
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), _
                                                         ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), _
                                               New Size(40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 40 - 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), _
                                 New Rectangle(New Point(2 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            If j >= 32 And j <= 47 Then
                                g.DrawImage(PicZbak5b.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12), _
                                                         ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), _
                                               New Size(60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 60 - 6 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), _
                                 New Rectangle(New Point(3 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            If j >= 48 And j <= 55 Then
                                g.DrawImage(PicZbak5b_y.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), _
                                                         ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), _
                                               New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), _
                                 New Rectangle(New Point(5 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                            If j >= ch_Teki1_1_MAX And j <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                g.DrawImage(PicZbak5b.Image, _
                                 New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12), _
                                                         ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), _
                                               New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), _
                                 New Rectangle(New Point(5 * 80, 0), _
                                 New Size(80, 80)), _
                                 GraphicsUnit.Pixel)
                            End If
                        End If
                    End If
                End If
            Next
        Next
        ' Dispose releases the GDI+ handle on the canvas; the Bitmap itself stays owned by the
        ' caller.
        g.Dispose()

    End Sub
    ''' <summary>
    ''' Resets all 20 slots of every enemy to inactive, parks them at (3830, 355) with zero speed,
    ''' and zeroes each enemy's spawn counter so the spawn cycle restarts.
    ''' </summary>
    Private Sub InitTeki1_1_U_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 19
                ch_Teki1_1_U_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_U_V1_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_U_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_U_V1_Val0_0_0_active(i, j) = 0
            Next
            ' The counter is per enemy rather than per slot; Set compares it against 5*slot to
            ' decide when a slot spawns.
            ch_Teki1_1_U_V1_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0 as a bullet heading left at speed 9; a slot that is still
    ''' active is left untouched, so a spawn that comes due during a live bullet is skipped.
    ''' </summary>
    Private Sub PutTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Spawn points are fixed offsets from the enemy position, chosen by stage and
                ' enemy index; for example, enemies 25..28 on stage 1 fire from (Px - 11, Py -
                ' 13).
                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 26
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 28
                End If
                ' Enemy 29 fires from (Px - 112, Py - 22).
                If Kazu0 = 29 Then
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 127
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 37
                End If
            End If
            If m_Back_No = 2 Then
                ' On stage 2, enemies 16..19 fire from (Px - 57, Py - 29). Any enemy or stage
                ' combination not listed here keeps the slot's previous x and y.
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 126
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 14
                End If
            End If
            ' dx and dy are speeds along the heading, not velocity components: Move multiplies
            ' them by cos and sin of dr.
            ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ' dr is a heading in radians; pi gives cos = -1 and sin close to 0, so the bullet
            ' moves 9 pixels left per Move call.
            ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180.0#
            ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' drt restarts at 0 so that Move's turning phases begin from phase 1 again.
            ch_Teki1_1_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Spawns slot i only when the enemy's counter equals exactly 5*i, which spaces the 20 slots
    ''' five counter steps apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_U_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Drives one enemy's spawn cycle and is meant to be called once per update for that enemy;
    ''' only enemies 25..29 on stage 1 and 16..19 on stage 2 fire. For other enemies the counter is
    ''' still incremented but is not wrapped here.
    ''' </summary>
    Private Sub SetTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 Then
            ' The increment comes before the slot checks. Starting from Init's 0, the loop sees
            ' counts 1..95, so slots 1..19 spawn at counts 5..95, and slot 0 (count 0) is not
            ' reached by this cycle.
            ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 >= 25 And Kazu0 <= 29 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_U_V1_Val0_0_0(Kazu0, i)
                Next
                ' Wrapping at 95 (20*5 - 5) happens after slot 19 has had its chance at count 95,
                ' so the cycle repeats every 95 calls.
                If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) >= 20 * 5 - 5 Then
                    ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 >= 16 And Kazu0 <= 19 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_U_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) >= 20 * 5 - 5 Then
                    ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steers one bullet from its age drt, which the caller increments beforehand. Ages 1..3 set
    ''' the heading to KakuDo0 degrees outright; ages 4..13 add KakuDo1 degrees per call; ages
    ''' 14..400 add KakuDo2 degrees per call.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                           ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        If ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_U_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180.0#
        End If
        If ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180.0#
        End If
        If ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180.0#
        End If
        ' Past age 400 the age drops to 3, so the caller's next increment gives 4 and turning
        ' continues at the KakuDo1 rate. Because ages 1..3 are not revisited, the heading is not
        ' reset to KakuDo0.
        If ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_U_V1_Val0_0_0_drt(ie0, ie1) = 3
        End If

    End Sub

    ''' <summary>
    ''' Advances every active bullet by one step: it turns the bullet if its enemy and stage have a
    ''' steering pattern, moves it along dr, retires it when it leaves the play area, and tests it
    ''' against the player's box.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 19
                If ch_Teki1_1_U_V1_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i >= 25 And i <= 28 Then
                            ' Only the listed enemies age and steer; any other active bullet keeps
                            ' its spawn heading and flies straight.
                            ch_Teki1_1_U_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' With (180, 0.5, 0.5), a bullet heads left for its first three
                                ' steps and then its heading grows by 0.5 degrees per call.
                                ' Because sin goes negative just above 180 degrees, y falls and
                                ' the bullet curves upward on the y-down bitmap.
                                MoveTeki1_1_U_V1_Val0_0_0_Ptn1(i, j, 180, 0.5, 0.5)
                            End If
                        End If
                        If i = 29 Then
                            ch_Teki1_1_U_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MoveTeki1_1_U_V1_Val0_0_0_Ptn1(i, j, 180, 0.6, 0.6)
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If i >= 16 And i <= 19 Then
                            ch_Teki1_1_U_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MoveTeki1_1_U_V1_Val0_0_0_Ptn1(i, j, 180, 0.6, 0.6)
                            End If
                        End If
                    End If

                    ' Position changes by speed times cos and sin of the heading. At dr = pi with
                    ' speed 9, x drops by 9 and y is unchanged.
                    ch_Teki1_1_U_V1_Val0_0_0_x(i, j) += ch_Teki1_1_U_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_U_V1_Val0_0_0_dr(i, j))
                    ch_Teki1_1_U_V1_Val0_0_0_y(i, j) += ch_Teki1_1_U_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_U_V1_Val0_0_0_dr(i, j))

                    ' The play area runs from -130 to 1410 (480*3 - 30) in x and from -60 to 780
                    ' (480 - 60 + 360) in y; touching or crossing any edge retires the bullet.
                    If ch_Teki1_1_U_V1_Val0_0_0_x(i, j) <= -(0 + 130) Or _
                     ch_Teki1_1_U_V1_Val0_0_0_x(i, j) >= (480 * 3 - 30) Or _
                     ch_Teki1_1_U_V1_Val0_0_0_y(i, j) <= -(0 + 60) Or _
                     ch_Teki1_1_U_V1_Val0_0_0_y(i, j) >= (480 - 60 + 360) Then

                        ' A retired bullet is returned to Init's parked state and deactivated,
                        ' which frees the slot for Put's next spawn.
                        ch_Teki1_1_U_V1_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_U_V1_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_U_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit test still runs on a bullet retired in this same pass, but its
                    ' parked x of 3830 lies far to the right of the play area.
                    If ch_Teki1_1_U_V1_Val0_0_0_x(i, j) > 0 Then
                        ' This guard passes when the player is active or its hit flag is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_U_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And _
                            ch_Teki1_1_U_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_U_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And _
                                ch_Teki1_1_U_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ' A hit is only flagged here. The bullet stays active, and
                                    ' nothing else in this method responds to the flag.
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
    ''' Renders each active bullet of the firing enemies, rotated about its own centre to match its
    ''' heading; stage 1 covers enemies 25..29 and stage 2 covers 16..19.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For i As Integer = 25 To 29
                For j As Integer = 0 To 19
                    If ch_Teki1_1_U_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics

                        Dim m As New System.Drawing.Drawing2D.Matrix
                        ' The rotation angle in degrees is 180 plus the heading, rounded to an
                        ' integer by CInt. At the spawn heading pi this gives 360, so the sprite
                        ' is drawn as stored.
                        m.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(i, j) * 180.0# / Math.PI), _
                        New Point(ch_Teki1_1_U_V1_Val0_0_0_x(i, j), ch_Teki1_1_U_V1_Val0_0_0_y(i, j)))

                        ' A new Graphics is made for each bullet because its Transform carries
                        ' that bullet's own rotation; it is disposed along with the Matrix at the
                        ' end of this iteration.
                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        ' Each sprite is copied 1:1 from the top-left of its sheet and centred on
                        ' (x, y); for example, 32x12 is placed at (x-16, y-6).
                        If i >= 25 And i <= 28 Then
                            g.DrawImage(PicZak12_Val03.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_U_V1_Val0_0_0_x(i, j) - 16, ch_Teki1_1_U_V1_Val0_0_0_y(i, j) - 6), _
                                     New Size(32, 12)), _
                                     New Rectangle(New Point(0 * 32, 0), _
                                     New Size(32, 12)), _
                                     GraphicsUnit.Pixel)
                        End If

                        ' Enemy 29 uses a larger 42x16 sprite from a different sheet.
                        If i = 29 Then
                            g.DrawImage(PicBoss1_Val03.Image, _
                                     New Rectangle(New Point(ch_Teki1_1_U_V1_Val0_0_0_x(i, j) - 21, ch_Teki1_1_U_V1_Val0_0_0_y(i, j) - 8), _
                                     New Size(42, 16)), _
                                     New Rectangle(New Point(0 * 42, 0), _
                                     New Size(42, 16)), _
                                     GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 2 Then
            For i As Integer = 16 To 19
                For j As Integer = 0 To 19
                    If ch_Teki1_1_U_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics

                        Dim m As New System.Drawing.Drawing2D.Matrix
                        m.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(i, j) * 180.0# / Math.PI), _
                        New Point(ch_Teki1_1_U_V1_Val0_0_0_x(i, j), ch_Teki1_1_U_V1_Val0_0_0_y(i, j)))

                        g = Graphics.FromImage(CanvasWork)

                        g.Transform = m

                        ' Stage 2 bullets all share one 40x14 sprite, centred at (x-20, y-7).
                        g.DrawImage(PicSt2_Sfs0_0_Val02.Image, _
                                    New Rectangle(New Point(ch_Teki1_1_U_V1_Val0_0_0_x(i, j) - 20, ch_Teki1_1_U_V1_Val0_0_0_y(i, j) - 7), _
                                    New Size(40, 14)), _
                                    New Rectangle(New Point(0 * 40, 0), _
                                    New Size(40, 14)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Resets the second bullet family in the same way as the first: all 20 slots per enemy are
    ''' parked at (3830, 355) and made inactive, and each enemy's counter is set to 0.
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 19
                ch_Teki1_1_C_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_C_V1_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_C_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_C_V1_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_C_V1_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of enemy Kazu0 in the second bullet family, provided the slot is inactive.
    ''' The spawn point lies 30 pixels from an anchor on the enemy, and the heading points along
    ''' that same angle, outward from the anchor.
    ''' </summary>
    Private Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If (Kazu0 >= 0 And Kazu0 <= 2) Or (Kazu0 >= 12 And Kazu0 <= 17) Then
                    ' At 180 degrees, cos is -1 and sin is effectively 0, so the bullet starts at
                    ' (Px - 15, Py + 15) and heads left.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30.0# * Math.Cos(180 * Math.PI / 180.0#)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30.0# * Math.Sin(180 * Math.PI / 180.0#)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180.0#
                    End If
                End If
                If Kazu0 >= 3 And Kazu0 <= 5 Then
                    ' The anchor is (Px+30, Py+25) and the angle is 270 degrees plus the enemy's
                    ' ch_Teki1_1_Mr1_1 value. With that value at 0, the bullet starts at (Px+30,
                    ' Py-5) and moves upward on the y-down bitmap.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 30.0# * Math.Cos((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 25 + 30.0# * Math.Sin((270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (270 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#
                    End If
                End If
                If Kazu0 >= 6 And Kazu0 <= 8 Then
                    ' The angle is 90 degrees plus ch_Teki1_1_Mr1_1, the opposite side from
                    ' enemies 3..5. With that value at 0, the bullet starts at (Px+30, Py+55) and
                    ' moves down.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 30.0# * Math.Cos((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 25 + 30.0# * Math.Sin((90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (90 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180.0#
                    End If
                End If
                ' On stage 1, enemies 12..17 fire at speed 20 and every other enemy at 9. Enemies
                ' 9..11 get a speed, but their position and heading are left unchanged.
                If Kazu0 >= 12 And Kazu0 <= 17 Then
                    ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 20
                    ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 20
                Else
                    ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                    ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                End If
            End If
            ' On stage 2 every bullet gets speed 9, but only enemies 0..5 get a new position and
            ' heading.
            If m_Back_No = 2 Then
                ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                If Kazu0 >= 0 And Kazu0 <= 5 Then
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30.0# * Math.Cos(180 * Math.PI / 180.0#)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30.0# * Math.Sin(180 * Math.PI / 180.0#)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180.0#
                    End If
                End If
            End If
            ' The state reset and activation below apply on every stage, including combinations
            ' whose position was not set above.
            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Spawns slot i of the second family when the enemy's counter equals exactly 5*i, the same
    ''' timing rule used by the first family.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Runs the second family's spawn cycle for one enemy. It works like the first family, with a
    ''' different set of firing enemies, and the counter wraps at 95.
    ''' </summary>
    Private Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 Then
            ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) += 1
            ' On stage 1, enemies 0..8 and 12..17 fire, and 9..11 do not.
            If (Kazu0 >= 0 And Kazu0 <= 8) Or (Kazu0 >= 12 And Kazu0 <= 17) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next
                ' Slot 19 (count 95) is checked before the wrap, so starting from Init's 0, slots
                ' 1..19 each spawn once per 95 calls.
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 20 * 5 - 5 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) += 1
            ' On stage 2, only enemies 0..5 fire from this family.
            If Kazu0 >= 0 And Kazu0 <= 5 Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 20 * 5 - 5 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

End Class
