' Moves, draws and launches two families of rotated enemy bullet sprites kept in parallel arrays
' (the C and D sets), indexed by a row ie0 and a slot ie1 from 0 to 139. Each frame,
' MoveTeki1_1_C_V7_Val0_0_0 advances every active C slot's timer drt, passes a per-band angle to a
' steering helper that sets the heading dr, steps x and y along dr, parks slots that leave the
' play box and flags a hit on the player. DrawTeki1_1_C_V7_Val0_0_0 then paints the same active
' slots rotated by dr. For the D set, InitTeki1_1_D_V7_Val0_0_0 clears everything,
' SetTeki1_1_D_V7_Val0_0_0 counts calls per row and, through the Set_Put helpers, calls
' PutTeki1_1_D_V7_Val0_0_0 at fixed counts, while the _n25_28 and _n56 helpers steer a slot from
' its drt. Which rows are handled, and with which images, depends on the shared m_Back_No, and
' only the values 1 and 2 have branches.
Partial Public Class Form1
    Inherits Form


    '<< Moving >>
    '
    '1(Sta=0)    1:             (SinT4)・V7_Val0    :中
    '2(Sta=1)    2:             (Ch4)      :縦  
    '3(Sta=2)    3:             (Ch4)      :斜 
    '4(Sta=3)    4:             (Ch4)      :斜 
    '5(Sta=4)    5:             (Ch4)      :斜 
    '
    '6(Sta=5)    6:             (Ch3)      :縦
    '7(Sta=6)    7:             (Ch3)      :斜 
    '8(Sta=7)    8:             (Ch3)      :斜 
    '9(Sta=8)    9:             (Ch3)      :斜 
    '
    '10(Sta=9)   10:            (Ch2)      :縦  
    '11(Sta=10)  11:            (Ch2)      :斜  
    '12(Sta=11)  12:            (Ch2)      :斜 
    '13(Sta=12)  13:            (Ch2)      :斜 
    '
    '14(Sta=13)  14:            (Ch1)      :縦 
    '15(Sta=14)  15:            (Ch1)      :斜 
    '16(Sta=15)  16:            (Ch1)      :斜 
    '17(Sta=16)  17:            (Ch1)      :斜  
    '
    '18(Sta=17)  18:            (Sfs)      :中
    '19(Sta=18)  19:            (Sfs)      :下
    '20(Sta=19)  20:            (Sfs)      :中
    '
    '21(Sta=20)  21:            (SubLzr3)  :中
    '22(Sta=21)  22:            (SubLzr3)  :下
    '23(Sta=22)  23:            (SubLzr3)  :中
    '24(Sta=23)  24:            (SubLzr3)  :中
    '25(Sta=24)   
    '26(Sta=25)  
    '27(Sta=26)
    '
    '28(Sta=27)  
    '29(Sta=28)  
    '30(Sta=29)  上部Feathers    :V7_Val0
    '31(Sta=30)  
    '32(Sta=31)  
    '
    '33(Sta=32)  
    '34(Sta=33)  
    '35(Sta=34)  
    '
    '36(Sta=35)  (SubLsr3)      :中
    '37(Sta=36)  (SubLsr3)      :下
    '38(Sta=37)  (SubLsr3)      :中
    '39(Sta=38)  (SubLsr3)      :中
    '40(Sta=39)  
    '41(Sta=40)  
    '42(Sta=41)  
    '
    '43(Sta=42)  上部Fire1       :V7_Val5
    '44(Sta=43)  下部Fire1       :V7_Val5
    '45(Sta=44)  中部Fire1       :V7_Val5
    '46(Sta=45)  左の翼  　     :V7_Val5
    '47(Sta=46)  右の翼  　     :V7_Val5
    '
    '補足6:縦移動
    '48(Sta=)    1:    (SinT0)(Ptn2)            :
    '
    '補足7:横移動
    '補足A:縦・横移動のパターン記入
    '
    Private Sub MovePtnTeki1_1_C_V7_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Double)

        ' On timer ticks 1 to 5 the heading is pinned to Suuji1 degrees. It is converted to
        ' radians because the move step feeds dr straight into Cos and Sin. Repeating the
        ' assignment each tick is harmless, since the value does not change.
        If ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 5 Then         'Move6
            ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If
        ' From tick 6 to 300 the heading turns by Suuji2 degrees per call, bending the path into a
        ' curve. For example, Suuji1 = 180 and Suuji2 = 1.5 give 180 + 295 × 1.5 = 622.5 degrees
        ' after tick 300. A negative Suuji2 turns the other way.
        If ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then         'Move6
            ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0#
        End If
        '' 999 --------- Move10 Reset 
        If ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ' Past tick 300 the timer returns to 0. Once drt is next raised to 1, the heading is
            ' pinned to Suuji1 again, so the same curve repeats; until then dr keeps its last
            ' value.
            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    '
    Private Sub MoveTeki1_1_C_V7_Val0_0_0()

        ' Each frame visits every row from 0 to ch_Teki1_1_MAX and slots 0 to 139. Steering runs
        ' before the position step, so an angle set this frame is already used for this frame's
        ' move.
        Dim ie0, ie1 As Integer
        '------------------------------------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            '------------------------------------------------------
            For ie1 = 0 To 139

                ' Inactive slots are skipped entirely, so they are neither moved nor tested
                ' against the player.
                If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                    '1--  Move1 Pattern
                    '1.1  ------------------------------------- 
                    If m_Back_No = 1 Then
                        ' In background 1, rows 29 and 38 to 41 fly straight. drt is raised before
                        ' the helper call, so a slot whose timer was 0 sees 1 on its first call
                        ' and gets its angle at once. Active rows outside every steered group
                        ' still move, using whatever dr they already hold.
                        If ie0 = 29 Or (ie0 >= 38 And ie0 <= 41) Then
                            '
                            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) += 1
                            ' The slot index picks the degree value in bands of 20: 0–19 → 180,
                            ' 20–39 → 188, 40–59 → 172, 60–79 → 196, 80–99 → 164, 100–119 → 204
                            ' and 120–139 → 156. Filling one slot per band therefore spreads a fan
                            ' around 180; for example, slot 45 falls in 40–59 and gets 172.
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Jゼロ方向       0.0
                                ' J1方向          0.0
                                ' J2方向       203.625
                                ' J3方向       176.625
                                '右 180
                                '上 188
                                '左 172 
                                '下 196
                                '右上 164
                                '右下 204
                                '左上 156
                                '
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 180)         'Move2 Pattern
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 188)         'Move2 Pattern
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 172)         'Move2 Pattern
                            End If
                            If ie1 >= 60 And ie1 <= 79 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 196)         'Move2 Pattern
                            End If
                            If ie1 >= 80 And ie1 <= 99 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 164)         'Move2 Pattern
                            End If
                            If ie1 >= 100 And ie1 <= 119 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 204)         'Move2 Pattern
                            End If
                            If ie1 >= 120 And ie1 <= 139 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 156)         'Move2 Pattern
                            End If
                        End If


                        'Move5X
                        If (ie0 >= 42 And ie0 <= 46) Or ie0 = ch_Teki1_1_MAX Then
                            '
                            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) += 1
                            ' Rows 42 to 46 and row ch_Teki1_1_MAX add 2 × (Rt1_4 − Rt1_5 − Rt1_6
                            ' + Rt1_7) degrees to every band, read from that row. For example,
                            ' Rt1_4 = 3 with the other three at 0 turns band 0–19 from 180 to 186
                            ' and band 120–139 from 156 to 162.
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 180 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))            'Move2 Pattern
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 188 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 172 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 60 And ie1 <= 79 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 196 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 80 And ie1 <= 99 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 164 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 100 And ie1 <= 119 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 204 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 120 And ie1 <= 139 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 156 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                        End If


                    End If
                    '1.2  ------------------------------------- 
                    If m_Back_No = 2 Then

                        '上部Feathers
                        If (ie0 >= 16 And ie0 <= 19) Then
                            '
                            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) += 1
                            ' In background 2, rows 16 to 19 are steered with the same
                            ' band-to-angle table that rows 29 and 38 to 41 use in background 1.
                            ' Rows 29 and 38 to 41 get no steering here.
                            If ie1 >= 0 And ie1 <= 19 Then
                                '
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 180)          'Move2 Pattern
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 188)          'Move2 Pattern
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 172)          'Move2 Pattern
                            End If
                            If ie1 >= 60 And ie1 <= 79 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 196)          'Move2 Pattern
                            End If
                            If ie1 >= 80 And ie1 <= 99 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 164)          'Move2 Pattern
                            End If
                            If ie1 >= 100 And ie1 <= 119 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 204)          'Move2 Pattern
                            End If
                            If ie1 >= 120 And ie1 <= 139 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 156)          'Move2 Pattern
                            End If
                        End If


                        'Move5X
                        If (ie0 >= 42 And ie0 <= 46) Or ie0 = ch_Teki1_1_MAX Then
                            '
                            ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) += 1
                            ' This block is identical to the background 1 block for rows 42 to 46
                            ' and ch_Teki1_1_MAX, so a change to one fan needs the same change in
                            ' the other to keep the two backgrounds alike.
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 180 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))           'Move2 Pattern
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 188 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 172 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 60 And ie1 <= 79 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 196 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 80 And ie1 <= 99 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 164 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 100 And ie1 <= 119 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 204 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                            If ie1 >= 120 And ie1 <= 139 Then
                                MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ie0, ie1, 156 + (2 * ch_Teki1_1_Rt1_4(ie0) - 2 * ch_Teki1_1_Rt1_5(ie0) - 2 * ch_Teki1_1_Rt1_6(ie0) + 2 * ch_Teki1_1_Rt1_7(ie0)))
                            End If
                        End If

                    End If


                    '補足A
                    ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_V7_Val0_0_0_dx(ie0, ie1) * System.Math.Cos(ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1))
                    ' Together with the x step above, this moves the slot along dr with separate
                    ' speeds: x uses dx × Cos and y uses dy × Sin, so unequal dx and dy stretch
                    ' the path. With dr = 188 degrees and dx = dy = 14, x changes by about −13.86
                    ' and y by about −1.95 per frame; because screen y grows downward, a negative
                    ' Sin moves the slot up.
                    ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_V7_Val0_0_0_dy(ie0, ie1) * System.Math.Sin(ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1))

                    '---------------------------------------
                    'Teki Reset 
                    '---------------------------------------
                    If ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) <= -(60) Or ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) >= (1340) Or ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) <= -(200) Or ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) >= (740) Then
                        ' A slot that ends the step outside x −60..1340 or y −200..740 is parked
                        ' at 3830,355 with zero speed and active = 0. That leaves it ready to be
                        ' launched again. The test uses the position after this frame's step.
                        ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_C_V7_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V7_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    ' The hit test runs after the bounds check. A slot hits when its point lies in
                    ' x Px+30..Px+70 and y Py+20..Py+40, a 40 by 20 box offset from the player's
                    ' origin. For example, with Px = 100 and Py = 300, a slot at 120,325 misses
                    ' because x is below 130, while one at 150,325 sets BonBon to 1.
                    If ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) > 0.0# Then
                        ' The test runs while the player is active or not yet hit. Setting BonBon
                        ' does not clear the slot, so the same slot can keep matching on later
                        ' frames.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub

    Private Sub DrawTeki1_1_C_V7_Val0_0_0(ByVal CanvasWork As Bitmap)


        ' Every active slot gets its own Graphics on CanvasWork and its own rotation matrix about
        ' its centre, so one slot's transform never carries over to the next.
        Dim ie0, ie1 As Integer
        '-----------------------------------------------------
        '1        Move2 Dr
        If m_Back_No = 1 Then
            ' Background 1 paints row 29 with a 40 by 12 image; the −20,−6 offset centres it on
            ' x,y.
            For ie0 = 29 To 29
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        '1.回転
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        ' RotateAt works in degrees, so dr is turned back from radians, 180 is
                        ' added, and CInt rounds the result. For dr = 188 degrees the sprite turns
                        ' 368, which looks the same as 8. The pivot is the rounded x,y, which is
                        ' also the centre of the destination rectangle, so the sprite spins in
                        ' place.
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        '
                        ' 1 Teki1_1 Draw
                        g.DrawImage(PicBoss1_Val01.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 20), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 6)),
                                    New Size(40, 12)),
                                New Rectangle(New Point(0, 0),
                                    New Size(40, 12)),
                                GraphicsUnit.Pixel)
                        ' The Graphics and the matrix are released after each slot. Up to 140 of
                        ' each can be created per row per frame.
                        g.Dispose()
                        matrixr1.Dispose()
                    End If
                Next
            Next
            '2        Move3 Down
            '3        Move4 Up
            '
            '4        Move5X Hastang
            For ie0 = 38 To 46
                ' Rows 38 to 46 share one loop and one rotation setup; the row number then chooses
                ' the image and size.
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' 1-1  Feather L1
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        '
                        ' 1 Teki1_1 Draw  40,22
                        If ie0 >= 38 And ie0 <= 41 Then
                            ' For rows 38 to 41, both source and destination width are
                            ' ch_Teki1_1_MAX pixels, so the drawn width follows that value, while
                            ' the −28,−11 offset fixes where the pivot falls on the sprite.
                            g.DrawImage(PicBoss1_2_4_Val00.Image,
                                New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 28), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 11)),
                                    New Size(ch_Teki1_1_MAX, 22)),
                                New Rectangle(New Point(0, 0),
                                    New Size(ch_Teki1_1_MAX, 22)),
                                GraphicsUnit.Pixel)
                        End If
                        ' 1 Teki1_1 Draw 52,20
                        If ie0 >= 42 And ie0 <= 45 Then
                            ' Rows 42 to 45 draw a 54 by 18 area of the same image, centred by
                            ' −27,−9. The source and destination sizes match, so nothing is
                            ' scaled.
                            g.DrawImage(PicBoss1_2_4_Val00.Image,
                                    New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 9)),
                                        New Size(54, 18)),
                                    New Rectangle(New Point(0, 0),
                                        New Size(54, 18)),
                                    GraphicsUnit.Pixel)
                        End If
                        If ie0 = 46 Then
                            ' Row 46 draws a larger 80 by 32 sprite from a different image,
                            ' centred by −40,−16.
                            g.DrawImage(PicZak4_Robo0_3_Val00.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 40), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 16)),
                                                 New Size(80, 32)),
                                         New Rectangle(New Point(0, 0),
                                                New Size(80, 32)),
                                         GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrixr1.Dispose()
                    End If
                Next
            Next
            '----------------------------------------
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                ' Row ch_Teki1_1_MAX is drawn in its own loop, using a 54 by 20 image centred by
                ' −27,−10.
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' XXX  Llead2
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        ' 1 Teki1_1 Draw 52,22
                        g.DrawImage(PicZak4_Robo0_3_Val04.Image,
                                    New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 10)),
                                             New Size(54, 20)),
                                     New Rectangle(New Point(0, 0),
                                            New Size(54, 20)),
                                     GraphicsUnit.Pixel)
                        g.Dispose()
                        matrixr1.Dispose()
                    End If
                Next
            Next
        End If
        '
        '-----------------------------------------------------
        '2        Move2 Dr
        If m_Back_No = 2 Then

            ' Feather L1
            For ie0 = 16 To 19
                ' Background 2 paints rows 16 to 19, the rows its move branch steers with the
                ' fixed fan, using a 50 by 20 image centred by −25,−10.
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        '2.回転

                        ' 2-1 Jキャラクタ方向*回転方向 Move2
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        ' 1 Teki1_1 Draw 50,20
                        g.DrawImage(PicSt2_Sfs0_0_Val01.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 25), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 10)),
                                                 New Size(50, 20)),
                                         New Rectangle(New Point(0, 0),
                                                    New Size(50, 20)),
                                         GraphicsUnit.Pixel)
                        g.Dispose()
                        matrixr1.Dispose()

                    End If
                Next
            Next

            ' Feather L1
            For ie0 = 42 To 46
                ' Rows 42 to 46 reuse background 1's images and offsets. Rows 29 and 38 to 41 are
                ' not painted in this background.
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        '2.回転

                        ' 2-1 Jキャラクタ方向*回転方向 Move2
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        ' 2 Teki1_2 Draw 52,20
                        If ie0 >= 42 And ie0 <= 45 Then
                            g.DrawImage(PicBoss1_2_4_Val00.Image,
                                    New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 9)),
                                             New Size(54, 18)),
                                     New Rectangle(New Point(0, 0),
                                            New Size(54, 18)),
                                     GraphicsUnit.Pixel)
                        End If
                        If ie0 = 46 Then
                            g.DrawImage(PicZak4_Robo0_3_Val00.Image,
                                        New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 40), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 16)),
                                                 New Size(80, 32)),
                                         New Rectangle(New Point(0, 0),
                                                New Size(80, 32)),
                                         GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrixr1.Dispose()
                    End If
                Next
            Next
            '----------------------------------------
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                ' The last row uses the same sprite and offset as in background 1.
                For ie1 = 0 To 139
                    If ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' 2-3  Llead2
                        Dim matrixr1 As New System.Drawing.Drawing2D.Matrix()
                        matrixr1.RotateAt(CInt(180 + ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrixr1
                        ' 1 Teki1_1 Draw 52,22
                        g.DrawImage(PicZak4_Robo0_3_Val04.Image,
                                    New Rectangle(New Point(CInt(ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) - 10)),
                                             New Size(54, 20)),
                                     New Rectangle(New Point(0, 0),
                                            New Size(54, 20)),
                                     GraphicsUnit.Pixel)
                        g.Dispose()
                        matrixr1.Dispose()
                    End If
                Next
            Next

        End If

    End Sub

    Private Sub InitTeki1_1_D_V7_Val0_0_0()
        ' Every D slot of every row is parked at 3830,355, past the x limit of 1340 used when
        ' moving C slots. Its speeds, heading, timer and flags are zeroed and active is set to 0,
        ' so PutTeki1_1_D_V7_Val0_0_0 will accept it. Each row's launch counter cnt is also
        ' cleared, so the first volley comes on the fifth SetTeki1_1_D_V7_Val0_0_0 call.
        Dim ie0, ie1 As Integer
        '-----------------------------------------------------
        For ie0 = 0 To ch_Teki1_1_MAX
            '-----------------------------------------------------
            For ie1 = 0 To 139
                '1--  Move1 Pattern
                ch_Teki1_1_D_V7_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_D_V7_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_D_V7_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_D_V7_Val0_0_0_active(ie0, ie1) = 0
            Next
            '2--  Move2 Drnv
            '3--  Move3 Drn2v
            ch_Teki1_1_D_V7_Val0_0_0_cnt(ie0) = 0

        Next
    End Sub

    Private Sub PutTeki1_1_D_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot is launched only if it is free. An active slot is left untouched, so a timed call
        ' that lands on a slot still in flight does nothing.
        If ch_Teki1_1_D_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' 1-0 --------------------------------
            ' 1--  Move1 Pattern
            If m_Back_No = 1 Then
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' Only rows 46 and ch_Teki1_1_MAX get a spawn point, offset from that row's
                    ' Px,Py by −180 in x and +98 in y. For Px = 600 and Py = 200 the slot starts
                    ' at 420,298. Other rows keep their previous x,y, such as the parked 3830,355.
                    ch_Teki1_1_D_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 195
                    ch_Teki1_1_D_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 83
                End If
            End If
            '
            If m_Back_No = 2 Then
                If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' Background 2 uses the same spawn offset. For any other m_Back_No value no
                    ' position is set.
                    ch_Teki1_1_D_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 195
                    ch_Teki1_1_D_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 83
                End If
            End If
            ' The speed is 14 on both axes. dr is not reset here, so it keeps its old value until
            ' a steering helper sets it, which the helpers do once drt reaches 1.
            ch_Teki1_1_D_V7_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V7_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_D_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    '
    Private Sub Set_Put1_Teki1_1_D_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        ' Slot ie1 fires when the row's counter equals 5 + 5·ie1, spacing slots 5 counts apart.
        ' Slot 0 fires at 5, slot 3 at 20 and slot 19 at 100.
        If ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    '
    Private Sub Set_Put3_Teki1_1_D_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        ' The timing is the same, but seven slots fire together, ie1 plus 0, 20, …, 120, one in
        ' each 20-wide band. For ie1 = 2 at count 15 these are slots 2, 22, 42, 62, 82, 102 and
        ' 122. ie1 must stay within 0–19 so that 120 + ie1 stays within 0–139.
        If ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_D_V7_Val0_0_0(Kazu0, 120 + ie1)
        End If

    End Sub
    '
    Private Sub SetTeki1_1_D_V7_Val0_0_0(ByVal Kazu0 As Integer)
        '
        If m_Back_No = 1 Then
            ' For rows 46 and ch_Teki1_1_MAX, each call first advances the counter and then offers
            ' every ie1 from 0 to 19 to Set_Put3. At counts 5, 10, …, 100 a seven-slot volley goes
            ' out, 20 volleys in all.
            If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then

                '
                ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) += 1
                '
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_D_V7_Val0_0_0(Kazu0, ie1)
                Next
                ' The counter wraps at 200. It reads 200 once, matches no volley because the last
                ' is at 100, and is set to 0, so the next call sees 1. A full cycle is 200 calls,
                ' with counts 101 to 200 quiet.
                If ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
                '
            End If
        End If
        '
        If m_Back_No = 2 Then
            ' Background 2 runs the identical schedule. Other rows and other m_Back_No values
            ' leave the counter unchanged.
            If Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX Then

                '
                ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) += 1
                '
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_D_V7_Val0_0_0(Kazu0, ie1)
                Next

                If ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_D_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
                '
            End If
        End If
        '
    End Sub
    '
    Private Sub MovePtnTeki1_1_D_V7_Val0_0_0_n25_28(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        ' While the timer is in 1..300, the heading is set to Suuji1 degrees in radians on every
        ' call, giving a straight path; a timer of 0 leaves dr alone. With the Cos/Sin step used
        ' for C slots, 180 gives cos = −1 and sin ≈ 0, so x falls by dx each frame and y barely
        ' moves.
        If ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then        'MoveDT∞
            ch_Teki1_1_D_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If
        '' 999 --------- Move10 Reset 
        If ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ' Past tick 300 the timer returns to 0, so the count starts over.
            ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    '
    Private Sub MovePtnTeki1_1_D_V7_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Double)

        ' The hold here is shorter than in the C variant: the heading is pinned to Suuji1 on ticks
        ' 1 to 3 only. On ticks 4 to 300 it turns by Suuji2 degrees per call, 297 turns in all.
        ' With Suuji2 = 2 the path has turned 594 degrees by tick 300, more than a full circle.
        If ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) <= 3 Then         'Move6
            ch_Teki1_1_D_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If
        If ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then         'Move6
            ch_Teki1_1_D_V7_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0#
        End If
        '' 999 --------- Move10 Reset 
        If ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ' The reset to 0 lets the cycle repeat, and the heading snaps back to Suuji1 on the
            ' next tick 1.
            ch_Teki1_1_D_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ' =================== < Kanryou > ===================
    '=======================================================
    '=======================================================


End Class
