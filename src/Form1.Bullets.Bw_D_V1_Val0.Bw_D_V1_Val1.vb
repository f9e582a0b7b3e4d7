' Spawns, steers, moves, hit-tests and draws bullets from the emitter group Val0_0_0, stored as
' parallel 2-D arrays indexed by emitter Kazu0/ie0 and slot 0 to 19, and also resets and spawns a
' second group, Val1_0_0, kept in arrays of the same shape. SetTeki1 advances a per-emitter tick
' counter; Set_Put1 fires slot ie1 when that counter reaches 5+5*ie1; PutTeki1 then places the
' bullet relative to ch_Teki1_1_Px/Py and marks it active. MoveTeki1 turns each active bullet's
' angle dr through timed phases, steps it by dx/dy along that angle, parks it when it leaves the
' field and sets ch_Jiki1_1_BonBon on contact. DrawTeki1 paints each active bullet rotated about
' its own position, and m_Back_No picks the emitter ranges, offsets and sprites throughout.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PutTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot still in flight is never respawned; its firing tick simply passes and the bullet
        ' keeps moving.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) <> 0 Then Exit Sub

        ' Spawn points are offsets from emitter Kazu0's position; when m_Back_No or Kazu0 matches
        ' no branch, x and y keep their old values, such as the parked 3830,355 written at
        ' despawn.
        If m_Back_No = 1 Then
            If Kazu0 >= 0 And Kazu0 <= 2 Then
                ' Emitters 0 to 2 fire from a fixed offset, Px+34 and Py+44.
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 19
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 29
            End If
            If Kazu0 = 29 Then
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 199
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 48
            End If
            If Kazu0 >= 38 And Kazu0 <= 41 Then
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 186 + 500
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 27
            End If
            If Kazu0 >= 42 And Kazu0 <= 45 Then
                ' A point on a 360-unit circle centred at Px+108, Py+38, at angle -Rtk1_2 degrees;
                ' for Rtk1_2 = 0 the bullet starts at Px+468, Py+38.
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos((-ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin((-ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 >= 0 And Kazu0 <= 5 Then
                ' Offsets sum to Px+38 and Py+53, shifted linearly by Rt1_2 to Rt1_5; for example
                ' Rt1_4 = 10 with the rest 0 gives Px+74, Py+53.
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 13 + 11 - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0) + 40
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 25 - 1.2 * ch_Teki1_1_Rt1_5(Kazu0) + 28
            End If
            If Kazu0 >= 6 And Kazu0 <= 8 Then
                ' A point on a 52-unit circle around Px+15, Py+15, whose angle starts at 70
                ' degrees and moves 3 degrees per unit of Rt1_2-Rt1_3-Rt1_4+Rt1_5.
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 52 * Math.Cos((70 + (3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 3 * ch_Teki1_1_Rt1_4(Kazu0) + 3 * ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 40 + 52 * Math.Sin((70 + (3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 3 * ch_Teki1_1_Rt1_4(Kazu0) + 3 * ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
            End If
            If Kazu0 >= 9 And Kazu0 <= 15 Then
                ' A 28-unit circle around Px+45, Py+40, with angle 108 degrees plus
                ' -Rt1_2-Rt1_3+Rt1_4+Rt1_5.
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60 + 28 * Math.Cos((108 + (-(ch_Teki1_1_Rt1_2(Kazu0)) - ch_Teki1_1_Rt1_3(Kazu0) + ch_Teki1_1_Rt1_4(Kazu0) + ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 35 + 50 + 25 + 28 * Math.Sin((108 + (-(ch_Teki1_1_Rt1_2(Kazu0)) - ch_Teki1_1_Rt1_3(Kazu0) + ch_Teki1_1_Rt1_4(Kazu0) + ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
            End If
        End If

        ' Every spawn starts at speed 12 on both axes; dr and drt are zeroed so MoveTeki1's first
        ' tick (drt = 1) loads the emitter's start angle before the bullet moves.
        ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
        ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
        ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ' Only active = 1 slots are moved, hit-tested and drawn.
        ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
    End Sub
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer _
                                                , ByVal ie1 As Integer)

        ' Slot ie1 fires only on counter value 5+5*ie1, so slot 0 fires on tick 5, slot 1 on tick
        ' 10 and slot 19 on tick 100, one shot every 5 ticks.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) <> 5 + 5 * ie1 Then Exit Sub

        Call PutTeki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)

    End Sub
    Private Sub SetTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)

        ' Only emitters that PutTeki1 positions for this m_Back_No advance their counter, so other
        ' emitters never fire.
        If m_Back_No = 1 And ((Kazu0 >= 0 And Kazu0 <= 2) Or Kazu0 = 29 Or (Kazu0 >= 38 And Kazu0 <= 45)) Then

            ' The counter rises once per call and is tested against all 20 slot thresholds in the
            ' loop below.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) + 1

            Dim ie1 As Integer
            For ie1 = 0 To 19
                Call Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
            Next ie1

            ' Counting resets after 200, so each cycle is 100 ticks of firing and then 100 quiet
            ' ticks; the next call after the reset reads 1.
            If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0

        End If
        If m_Back_No = 2 And (Kazu0 >= 0 And Kazu0 <= 15) Then
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) + 1

            Dim ie1 As Integer
            For ie1 = 0 To 19
                Call Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
            Next ie1

            If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub
    ''' <summary>
    ''' Steers one bullet with a three-phase angle schedule driven by the per-bullet tick drt: start
    ''' angle KakuDo0, then KakuDo1 degrees per tick for 20 ticks, then KakuDo2 degrees per tick
    ''' until the cycle restarts.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_Bw_D_V1_Val0_0_0(ByVal ie0 As Integer _
                                              , ByVal ie1 As Integer _
                                                  , ByVal KakuDo0 As Integer _
                                                , ByVal KakuDo1 As Double _
                                                , ByVal KakuDo2 As Double)

        ' drt is incremented before testing, so after PutTeki1 zeroes it the first call sees 1.
        ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) + 1

        ' For ticks 1 to 3 the angle is held at KakuDo0 degrees converted to radians.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        ' Twenty ticks of turning; with the values MoveTeki1 passes (40, 7, 0.8) the heading
        ' reaches 40 + 20*7 = 180 degrees at tick 23.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + KakuDo1 * Math.PI / 180
        End If
        ' A slow curve of KakuDo2 per tick for 377 ticks, which is 301.6 degrees more with KakuDo2
        ' = 0.8.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + KakuDo2 * Math.PI / 180
        End If

        ' After tick 400 drt returns to 0, so the next call resets dr to KakuDo0 and the pattern
        ' repeats.
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    Private Sub MoveTeki1_1_Bw_D_V1_Val0_0_0()

        Dim ie0 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            Dim ie1 As Integer
            For ie1 = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No = 1 Then

                        ' Same three-phase scheme written inline with radian literals: start at
                        ' 340 degrees, turn -5 degrees per tick for ticks 4 to 31 (down to 200
                        ' degrees), then -0.8 degrees per tick.
                        If ie0 = 4100 Then

                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) + 1

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = 5.934119456780721
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 31 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) - 0.08726646259971647
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 32 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) - 0.013962634015954637
                            End If

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = 0

                        End If

                        ' The literals equal 40, 7 and 0.8 degrees in radians, so these emitters
                        ' follow the same path as the m_Back_No = 2 call to Move_Ptn_No1.
                        If (ie0 >= 0 And ie0 <= 2) Or ie0 = 29 Then

                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) + 1

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = 0.6981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 23 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + 0.12217304763960307
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + 0.013962634015954637
                            End If

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = 0

                        End If

                        ' Start at 0 degrees, turn 4.5 degrees per tick for 40 ticks (to 180
                        ' degrees), then 0.2 degrees per tick.
                        If (ie0 >= 38 And ie0 <= 41) Or (ie0 >= 42 And ie0 <= 45) Then

                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) + 1

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = 0
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 43 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + 4.5 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) + 0.2 * Math.PI / 180
                            End If

                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ie0, ie1) = 0

                        End If

                    End If

                    If m_Back_No = 2 Then
                        If ie0 >= 0 And ie0 <= 15 Then
                            ' Emitters 0 to 15 share the 40, 7, 0.8 degree schedule.
                            Call Move_Ptn_No1_Teki1_1_Bw_D_V1_Val0_0_0(ie0, ie1, 40, 7.0#, 0.8)
                        End If
                    End If

                    ' Steering runs before this step, so each move already uses the angle updated
                    ' this tick; at dr = 40 degrees and speed 12 the bullet moves about +9.19 in x
                    ' and +7.71 in y.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) _
                                                            + ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1))

                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) = ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) _
                                                            + ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1))

                    ' The allowed area is wider than tall on the upper side: x from -60 to 1340, y
                    ' from -600 to 1320.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) <= -60 _
                    Or ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) >= 1340 _
                Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) <= -600 _
                        Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ' A despawned bullet is parked off-field with zero speed and freed for its
                        ' next firing tick.
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    ' The hit check runs only while ch_Jiki1_1_Active is 1 or no hit is already
                    ' recorded in ch_Jiki1_1_BonBon.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20, from Px+30 to Px+70 and Py+20 to Py+40
                            ' relative to ch_Jiki1_1_Px/Py; the flag is only set here, never
                            ' cleared.
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 _
                        And ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 _
                        And ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next ie1
        Next ie0

    End Sub
    ''' <summary>
    ''' Draws each active bullet, choosing its sprite from its emitter range and m_Back_No; it must
    ''' run after MoveTeki1 so the rotation matches the current heading.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix

        If m_Back_No = 1 Then

            Dim ie0 As Integer
            Dim ie1 As Integer
            For ie0 = 0 To 2
                For ie1 = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New System.Drawing.Drawing2D.Matrix
                        ' The rotation is dr in degrees plus 180, rounded to a whole degree by
                        ' CInt, pivoting on the bullet's own point, so the sprite points along its
                        ' flight path.
                        myMatrix.RotateAt _
                            (CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                             New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        ' A fresh Graphics is made for each bullet so its transform never carries
                        ' over to the next one; both objects are disposed right after drawing.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' The destination is centred on the bullet, 32 by 14 with top-left at
                        ' x-16, y-7, and matches the source size so the sprite is not scaled.
                        g.DrawImage(PicZak1_Val04.Image _
                        , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 16), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 7)), New Size(32, 14)) _
                        , New System.Drawing.Rectangle(0, 0, 32, 14) _
                        , GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

            ie0 = 29
            For ie1 = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                    myMatrix = New System.Drawing.Drawing2D.Matrix
                    myMatrix.RotateAt _
                        (CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                         New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = myMatrix
                    g.DrawImage(PicBoss1_Val07.Image _
                            , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 23), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 7)), New Size(46, 14)) _
                            , New System.Drawing.Rectangle(0, 0, 46, 14) _
                            , GraphicsUnit.Pixel)
                    g.Dispose()
                    myMatrix.Dispose()
                End If
            Next ie1
            For ie0 = 38 To 45
                For ie1 = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New System.Drawing.Drawing2D.Matrix
                        myMatrix.RotateAt _
                            (CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                             New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' Emitters 38 to 41 and 42 to 45 share this loop but draw different
                        ' sprites; 42 to 45 are drawn 42 by 16 centred on the bullet.
                        If ie0 >= 38 And ie0 <= 41 Then
                            g.DrawImage(PicBoss1_2_3_Val00.Image _
                            , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 28), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 14)), New Size(ch_Teki1_1_MAX, 28)) _
                            , New System.Drawing.Rectangle(0, 0, ch_Teki1_1_MAX, 28) _
                            , GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 42 And ie0 <= 45 Then
                            g.DrawImage(PicZak4_Robo0_1_Val00.Image _
                            , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 21), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 8)), New Size(42, 16)) _
                            , New System.Drawing.Rectangle(0, 0, 42, 16) _
                            , GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

        End If

        If m_Back_No = 2 Then

            For ie0 As Integer = 0 To 15
                For ie1 As Integer = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New System.Drawing.Drawing2D.Matrix
                        myMatrix.RotateAt _
                            (CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), _
                             New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' On m_Back_No = 2, emitters 0 to 5 use a 34 by 16 sprite and 6 to 15 use
                        ' a 40 by 16 one, each centred on the bullet.
                        If ie0 >= 0 And ie0 <= 5 Then
                            g.DrawImage(PicZak1_1_1_Val01.Image _
                            , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 17), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 8)), New Size(34, 16)) _
                            , New System.Drawing.Rectangle(0, 0, 34, 16) _
                            , GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 6 And ie0 <= 15 Then
                            g.DrawImage(PicZak1_1_3_Val01.Image _
                            , New System.Drawing.Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 20), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 8)), New Size(40, 16)) _
                            , New System.Drawing.Rectangle(0, 0, 40, 16) _
                            , GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

        End If

    End Sub
    ''' <summary>
    ''' Resets every Val1_0_0 slot of every emitter up to ch_Teki1_1_MAX to parked and inactive, and
    ''' zeroes each emitter's tick counter so firing restarts from tick 0.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val1_0_0()

        Dim ie0 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            Dim ie1 As Integer
            For ie1 = 0 To 19
                ' 3830,355 matches the park position used at despawn, outside the field bounds
                ' checked in MoveTeki1.
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(ie0, ie1) = 0

                ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(ie0, ie1) = 0

                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(ie0, ie1) = 0

                ch_Teki1_1_Bw_D_V1_Val1_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(ie0) = 0
        Next ie0

    End Sub
    Private Sub PutTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer _
                                          , ByVal Kazu1 As Integer)

        ' Same guard as the Val0 spawn: an active slot is left untouched.
        If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) <> 0 Then Exit Sub

        If m_Back_No = 1 Then
            If Kazu0 = 29 Then
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 117
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 150
            End If
            If Kazu0 >= 38 And Kazu0 <= 41 Then
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 297 + 334
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 159
            End If
            If Kazu0 = 46 Then
                ' These two ranges together cover Rt1_1 from 1 to 271; for any other value the
                ' slot keeps its previous coordinates but is still activated below.
                If (ch_Teki1_1_Rt1_1(Kazu0) >= 1 And ch_Teki1_1_Rt1_1(Kazu0) <= 271) _
                Or (ch_Teki1_1_Rt1_1(Kazu0) >= 241 And ch_Teki1_1_Rt1_1(Kazu0) <= 270) Then
                    ' A 497-unit circle whose centre is shifted by -9 per unit of Rt1_2 and by
                    ' ch_Jiki1_1_Shot1_1_MAX and ch_Teki1_1_Bakuhatuen1_1_0_MAX, with angle 22
                    ' degrees plus 2*(Rt1_4-Rt1_5-Rt1_6+Rt1_7).
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 299 + 10 + 497 * Math.Cos((22 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 497 * Math.Sin((22 + 2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180)
                End If
            End If
        End If
        If m_Back_No = 2 Then
            If Kazu0 >= 9 And Kazu0 <= 15 Then
                ' A 26-unit circle around Px+47, Py+15 at angle 45+1.5*Rt1_10 degrees; for example
                ' Rt1_10 = 30 gives 90 degrees, so the bullet starts at Px+47, Py+41.
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 35 + 27 + 26 * Math.Cos((45 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 9 + 24 + 26 * Math.Sin((45 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
            End If
        End If

        ' Initial motion state is the same as for Val0 spawns: speed 12, angle and tick zeroed,
        ' stf set to 1.
        ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
        ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
        ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
        ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
        ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

        ' Activating last means a slot is marked live only after all of its fields are set.
        ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
    End Sub

End Class
