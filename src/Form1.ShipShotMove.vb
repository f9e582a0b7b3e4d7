' Advances the player's shots each frame. For every active shot, a pattern number and the shot's
' 50-slot index block choose a steering routine. The shot then moves along its heading, is retired
' once it leaves the play area, and is tested against every enemy. The Dr2 and Dr3 helpers bend a
' shot's heading Dr by degree steps, converted to radians, chosen by the shot's own frame counter
' Drt; only the caller advances that counter. Positions, speeds, headings, counters and the hit
' table Stb are per-slot arrays that are fields of the form, and scoring hits add to m_Score and
' raise BonBon flags on enemies.
Partial Public Class Form1
    Inherits Form





    ''' <summary>
    ''' Two-phase turn driven by Drt, which the caller increments before each call. While Drt is 1
    ''' to 10 the heading turns Suuji1*9 degrees per frame, and from 11 to 200 it turns Suuji1*0.5
    ''' degrees per frame. With Suuji1 = 2 that is 18 degrees for 10 frames (180 in total), then 1
    ''' degree for 190 frames; a negative Suuji1 mirrors the turn.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_1(ByVal Jst001 As Integer _
                                        , ByVal Suuji1 As Integer)


        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 10 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(Suuji1 * 9) * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 11 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(Suuji1 * 0.5) * Math.PI / 180
        End If
        ' At count 201 no turn is applied. Drt drops to 0, so the caller's next increment makes it
        ' 1 and the sharp phase starts again, giving a repeating 201-frame cycle.
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0

        End If
    End Sub


    ''' <summary>
    ''' Same scheme as Dr2_1 with a longer, gentler opening: Suuji1*6 degrees per frame for counts 1
    ''' to 15, then Suuji1*0.5 degrees up to 200. With Suuji1 = 2 the opening is 15 frames of 12
    ''' degrees, again 180 degrees in total.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_2(ByVal Jst001 As Integer _
                                        , ByVal Suuji1 As Integer)


        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 15 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(Suuji1 * 6) * Math.PI / 180
        End If

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 16 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(Suuji1 * 0.5) * Math.PI / 180
        End If
        ' Restarts the cycle as in Dr2_1; the frame with count 201 itself gets no turn.
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0

        End If
    End Sub

    ''' <summary>
    ''' General two-phase turn: KakuDo1 degrees per frame while Drt is 1 to 5+Hasuu1, then KakuDo2
    ''' degrees per frame from 6+Hasuu1 to 200. Hasuu1 lengthens the opening, so the pairs used in
    ''' this file (36 with 0, 18 with 5, 12 with 10) each turn exactly 180 degrees in the opening:
    ''' 5x36, 10x18, 15x12.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr3_1(ByVal Jst001 As Integer _
                                            , ByVal KakuDo1 As Integer _
                                            , ByVal KakuDo2 As Double _
                                            , ByVal Hasuu1 As Integer)

        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 5 + Hasuu1 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(KakuDo1) * Math.PI / 180
        End If

        ' Example, pattern 7 shots 50-99 with (36, 0.6, 0): counts 6 to 200 are 195 frames at 0.6
        ' degrees, adding 117 degrees of slow curl after the half turn.
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 6 + Hasuu1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += CDbl(KakuDo2) * Math.PI / 180
        End If
        ' Counts of 201 and above fall outside both ranges, so no turn happens that frame.
        ' Resetting to 0 lets the next increment restart the opening burst.
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
        End If
    End Sub


    ''' <summary>
    ''' Per-frame update of all player shot slots. Slots whose Active is not 1 are skipped entirely,
    ''' including their collision tests.
    ''' </summary>
    Private Sub MoveJiki1_1Shot1_1()


        For i As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX

            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then

                ' Steering only happens when m_Jiki_No is 1. Otherwise shots keep their current
                ' heading and only move and collide.
                If m_Jiki_No = 1 Then

                    ' Scr1_1 runs for every active slot, but in pattern 0 only slots 0-149 get a
                    ' Dr1_1 call, one value per 50-slot block. Higher slots are left unsteered.
                    If ch_Jiki1_1_Shot1_1_No = 0 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 350)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 10)

                    End If

                    ' Patterns 1 and 3 share this layout, and patterns 2 and 4 share the next.
                    ' They differ only in how many 50-slot blocks get a Dr1_1 value: five here,
                    ' seven there, with the last block running to ch_Jiki1_1_Shot1_1_MAX.
                    If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 354)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 6)
                        If i >= 150 And i <= 199 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 345)
                        If i >= 200 And i <= 249 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 15)

                    End If

                    If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 32)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 354)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 6)
                        If i >= 150 And i <= 199 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 345)
                        If i >= 200 And i <= 249 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 15)
                        If i >= 250 And i <= 299 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 330)
                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 30)

                    End If

                    ' From pattern 5 on, Scr1_1 receives 34 instead of 32, and blocks 150-249
                    ' switch to counter-driven curving. Drt is advanced here before Dr2_1 runs;
                    ' the helpers never advance it themselves, and their ranges start at 1.
                    If ch_Jiki1_1_Shot1_1_No = 5 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_1(i, 2)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_1(i, -2)
                        End If
                    End If

                    ' Pattern 6 extends pattern 5 with slots 250 and above using Dr2_2, whose
                    ' 15-frame opening is gentler than Dr2_1's 10 frames. Each pair of blocks
                    ' passes +2 and -2, so the two groups curl in opposite directions.
                    If ch_Jiki1_1_Shot1_1_No = 6 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)
                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_1(i, 2)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_1(i, -2)
                        End If

                        If i >= 250 And i <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_2(i, 2)
                        End If

                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr2_2(i, -2)
                        End If

                    End If

                    ' Pattern 7 steers block 0 with Dr1_1 and every later pair of blocks with
                    ' mirrored Dr3_1 calls. The openings are 36, 18 and 12 degrees (Hasuu1 0, 5,
                    ' 10), and the slow rates 0.6, 1.2 and 1.8 keep turning the same way.
                    If ch_Jiki1_1_Shot1_1_No = 7 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)


                        If i >= 50 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.6, 0)
                        End If

                        If i >= 100 And i <= 149 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.6, 0)
                        End If

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 1.2, 5)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -1.2, 5)
                        End If

                        If i >= 250 And i <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 1.8, 10)
                        End If

                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -1.8, 10)
                        End If

                    End If

                    ' Pattern 8 uses the same layout with pattern 7's slow rates halved: 0.3, 0.6
                    ' and 0.9.
                    If ch_Jiki1_1_Shot1_1_No = 8 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)


                        If i >= 50 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.3, 0)
                        End If

                        If i >= 100 And i <= 149 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.3, 0)
                        End If

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.6, 5)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.6, 5)
                        End If

                        If i >= 250 And i <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 0.9, 10)
                        End If

                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -0.9, 10)
                        End If

                    End If

                    ' Pattern 9 follows pattern 5's layout but uses Dr3_1 for slots 150-249: 10
                    ' frames of 18 degrees, then only 0.2 degrees per frame.
                    If ch_Jiki1_1_Shot1_1_No = 9 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        If i >= 50 And i <= 99 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 355)
                        If i >= 100 And i <= 149 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 5)

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.2, 5)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.2, 5)
                        End If

                    End If

                    ' Pattern 10 keeps pattern 7's openings with slow rates of 0.3, 0.4 and 0.5.
                    If ch_Jiki1_1_Shot1_1_No = 10 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)


                        If i >= 50 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, 0.3, 0)
                        End If

                        If i >= 100 And i <= 149 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, -0.3, 0)
                        End If

                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, 0.4, 5)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, -0.4, 5)
                        End If

                        If i >= 250 And i <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, 0.5, 10)
                        End If

                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, -0.5, 10)
                        End If

                    End If

                    ' Pattern 11 gives the slow phase the opposite sign to the opening, for
                    ' example +36 for 5 frames then -0.3 per frame. After the half turn the shot
                    ' bends back the other way instead of continuing to curl.
                    If ch_Jiki1_1_Shot1_1_No = 11 Then
                        Call MovePtnJiki1_1Shot1_1_Scr1_1(i, 34)
                        If i >= 0 And i <= 49 Then Call MovePtnJiki1_1Shot1_1_Dr1_1(i, 0)

                        If i >= 50 And i <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 36, -0.3, 0)
                        End If

                        If i >= 100 And i <= 149 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -36, 0.3, 0)
                        End If


                        If i >= 150 And i <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 18, -0.4, 5)
                        End If

                        If i >= 200 And i <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -18, 0.4, 5)
                        End If

                        If i >= 250 And i <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, 12, -0.5, 10)
                        End If

                        If i >= 300 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(i) += 1
                            Call MovePtnJiki1_1Shot1_1_Dr3_1(i, -12, 0.5, 10)
                        End If
                    End If
                End If

                ' Dr is in radians, since the helpers convert from degrees. Dx and Dy are separate
                ' per-axis speeds, so unequal values stretch the path. Example: Dr = 0 moves Dx
                ' along x and nothing along y, while Dr = PI moves -Dx.
                ch_Jiki1_1_Shot1_1_Px(i) += ch_Jiki1_1_Shot1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(i))
                ch_Jiki1_1_Shot1_1_Py(i) += ch_Jiki1_1_Shot1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(i))


                ' Bounds are inclusive, so a shot exactly at -120 or 1288 horizontally, or at -120
                ' or 840 vertically, is retired.
                If ch_Jiki1_1_Shot1_1_Px(i) <= -120 _
                Or ch_Jiki1_1_Shot1_1_Px(i) >= 1288 _
                Or ch_Jiki1_1_Shot1_1_Py(i) <= -120 _
                Or ch_Jiki1_1_Shot1_1_Py(i) >= 840 Then
                    ' Retired shots are parked at -5550. The collision loop below still runs this
                    ' frame using those coordinates.
                    ch_Jiki1_1_Shot1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_Py(i) = -5550
                    ch_Jiki1_1_Shot1_1_Active(i) = 0
                End If

                ' Each active shot is tested against every enemy slot. The loop continues after a
                ' hit with the shot's position unchanged, so one shot can register on several
                ' enemies in the same frame.
                For j As Integer = 0 To ch_Teki1_1_MAX
                    ' Scoring test, only for enemies with Px of at most 580. The shot box spans x
                    ' Px..Px+90 and y Py..Py+30, and the enemy box spans x Px-10..Px+30 and y
                    ' Py..Py+30; touching edges count. Example: an enemy at x 500 is hit by a shot
                    ' at x 400, because 400+90 = 490 reaches 500-10.
                    If ch_Teki1_1_Px(j) <= 580 And ch_Jiki1_1_Shot1_1_Px(i) + 90 >= ch_Teki1_1_Px(j) - 10 _
                    And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                    And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) _
                    And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 30 Then


                        ' Each scoring overlap adds 2, once per enemy per frame.
                        m_Score += 2


                        ' BonBon is set for enemies 0-49 and 57-245 at once, 53 always, 54 once
                        ' m_GameTime reaches 4500, and ch_Teki1_1_MAX once it reaches 8000. Other
                        ' indices still add score and stop the shot but are not flagged here.
                        If j >= 0 And j <= 12 Then ch_Teki1_1_BonBon(j) = 1

                        If j >= 13 And j <= 29 Then ch_Teki1_1_BonBon(j) = 1

                        If j >= 30 And j <= 49 Then ch_Teki1_1_BonBon(j) = 1

                        If j = 53 Then ch_Teki1_1_BonBon(j) = 1

                        If j = 54 And m_GameTime >= 4500 Then ch_Teki1_1_BonBon(j) = 1

                        If j = 55 And m_GameTime >= 4600 Then

                        End If

                        If j = ch_Teki1_1_MAX And m_GameTime >= 8000 Then
                            ch_Teki1_1_BonBon(j) = 1

                        End If


                        If j >= 57 And j <= 245 Then
                            ch_Teki1_1_BonBon(j) = 1

                        End If


                        ' Clearing Active ends the shot after this frame. It is not moved away
                        ' here, and the remaining enemies are still tested in this pass.
                        ch_Jiki1_1_Shot1_1_Active(i) = 0


                        ' Stb records that shot i touched enemy j. It is set to 1 here and below
                        ' but never cleared in this routine.
                        ch_Jiki1_1_Shot1_1_Stb(i, j) = 1


                    End If


                    ' Non-scoring contact test for enemies with Px up to 1310, using a 30-wide
                    ' shot box instead of 90. It only marks Stb, so it neither adds score nor
                    ' retires the shot.
                    If ch_Teki1_1_Px(j) <= 1310 And ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) - 10 _
                    And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                    And ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) _
                    And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 30 Then


                        ch_Jiki1_1_Shot1_1_Stb(i, j) = 1


                    End If

                Next j

            End If

        Next i



    End Sub

End Class
