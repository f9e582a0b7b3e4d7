' Moves, launches and draws three families of enemy bullets. Each family keeps its state in
' parallel 2-D arrays indexed by enemy number and bullet slot: position, speed, heading in
' radians, a tick counter and an active flag. A family runs through four stages. Init parks every
' slot off-screen. Set runs a per-enemy counter that calls Put to launch volleys. Move raises each
' slot's tick counter, lets a MovePtn routine steer the heading, steps along it, retires
' off-screen bullets and tests the player's box. Draw paints a rotated sprite for each active
' slot. Which enemies take part and which sprite is used depend on m_Back_No (1 or 2); here the
' D_V5 family is moved and drawn, and the MJ_U_V7 family is only reset, over 140 slots per enemy
' instead of 100.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Advances every active D_V5 bullet by one tick. Only enemy 29 and enemies 42–46 (m_Back_No
    ''' 1), or enemies 16–19 and 42–46 (m_Back_No 2), are steered; other active slots are still
    ''' stepped with their current heading. Each slot's drt counter is raised before steering, so
    ''' the steering routine first sees 1.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V5_Val0_0_0()

        Dim i As Integer
        Dim i2 As Integer

        For i = 0 To ch_Teki1_1_MAX

            For i2 = 0 To 99

                If ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 1 Then

                    If m_Back_No = 1 Then
                        ' The 100 slots form five blocks of 20, each with its own start angle in
                        ' degrees: 180, 188, 172, 196 and 164. This fans the bullets ±8° and ±16°
                        ' around 180, and every block shares the turn value -1.1. For example,
                        ' slot 45 lies in 40–59 and gets 172.
                        If i = 29 Or (i >= 42 And i <= 46) Then
                            ch_Teki1_1_D_V5_Val0_0_0_drt(i, i2) += 1
                            If i2 >= 0 And i2 <= 19 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 180, -1.1)
                            If i2 >= 20 And i2 <= 39 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 188, -1.1)
                            If i2 >= 40 And i2 <= 59 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 172, -1.1)
                            If i2 >= 60 And i2 <= 79 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 196, -1.1)
                            If i2 >= 80 And i2 <= 99 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 164, -1.1)
                        End If
                    End If

                    ' Background 2 steers two enemy ranges, 16–19 and 42–46, with the same fan of
                    ' angles and turn value.
                    If m_Back_No = 2 Then
                        If i >= 16 And i <= 19 Then
                            ch_Teki1_1_D_V5_Val0_0_0_drt(i, i2) += 1
                            If i2 >= 0 And i2 <= 19 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 180, -1.1)
                            If i2 >= 20 And i2 <= 39 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 188, -1.1)
                            If i2 >= 40 And i2 <= 59 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 172, -1.1)
                            If i2 >= 60 And i2 <= 79 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 196, -1.1)
                            If i2 >= 80 And i2 <= 99 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 164, -1.1)
                        End If

                        If i >= 42 And i <= 46 Then
                            ch_Teki1_1_D_V5_Val0_0_0_drt(i, i2) += 1
                            If i2 >= 0 And i2 <= 19 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 180, -1.1)
                            If i2 >= 20 And i2 <= 39 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 188, -1.1)
                            If i2 >= 40 And i2 <= 59 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 172, -1.1)
                            If i2 >= 60 And i2 <= 79 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 196, -1.1)
                            If i2 >= 80 And i2 <= 99 Then MovePtnTeki1_1_D_V5_Val0_0_0_n56(i, i2, 164, -1.1)
                        End If
                    End If

                    ' Steps along heading dr in radians: x moves by dx·cos and y by dy·sin. Screen
                    ' y grows downward, so a negative sine moves the bullet up. At dr = π (180°),
                    ' cos = -1 and sin ≈ 0, so the bullet moves straight left by dx per tick.
                    ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) += ch_Teki1_1_D_V5_Val0_0_0_dx(i, i2) * Math.Cos(ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2))
                    ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) += ch_Teki1_1_D_V5_Val0_0_0_dy(i, i2) * Math.Sin(ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2))

                    ' Leaving the box from -60 to 1340 in x, or from -200 to 740 in y, retires the
                    ' slot. The bullet is parked far right at (3830, 355), stilled and marked
                    ' free, so a later launch can reuse it.
                    If ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) <= -60 Or
                       ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) >= 1340 Or
                       ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) <= -200 Or
                       ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) >= 740 Then
                        ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) = 3830
                        ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) = 355
                        ch_Teki1_1_D_V5_Val0_0_0_dx(i, i2) = 0
                        ch_Teki1_1_D_V5_Val0_0_0_dy(i, i2) = 0
                        ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 0
                    End If

                    ' Hit test against the player's 40×20 box: x from Px+30 to Px+70 and y from
                    ' Py+20 to Py+40, skipped for bullets at x ≤ 0. It runs when ch_Jiki1_1_Active
                    ' is 1 or ch_Jiki1_1_BonBon is 0, and it can only set BonBon to 1; nothing
                    ' here clears it. With the player at (600, 300), a bullet at (640, 325) hits
                    ' and one at (675, 325) misses.
                    If ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If (ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) >= ch_Jiki1_1_Px + 30) And
                               (ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) >= ch_Jiki1_1_Py + 20) And
                                   (ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) <= ch_Jiki1_1_Py + 40) Then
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
    ''' Draws active D_V5 bullets for the same enemy ranges Move steers, with one sprite per range.
    ''' Background 1 covers enemy 29 and 42–46; background 2 covers 16–19 and 42–46.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V5_Val0_0_0(CanvasWork As Bitmap)

        Dim i As Integer
        Dim i2 As Integer

        If m_Back_No = 1 Then
            For i = 29 To 29
                For i2 = 0 To 99
                    If ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the heading converted from radians to degrees plus 180,
                        ' rounded to a whole degree by CInt, and it turns about the bullet's own
                        ' centre. For dr = π the angle is 360, so the sprite is not turned; for dr
                        ' = 172° it is 352, a tilt of 8° the other way.
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2) * 180 / Math.PI), New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2), ch_Teki1_1_D_V5_Val0_0_0_y(i, i2)))
                        Dim g As Graphics
                        ' A fresh Graphics per bullet carries only that bullet's transform.
                        ' Disposing it and the Matrix each time keeps rotations from piling up and
                        ' releases their GDI+ resources.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        ' The destination is a 32×12 rectangle centred on (x, y) by the -16/-6
                        ' offsets. The source is the same size at the image's top-left, so the
                        ' sprite is drawn unscaled.
                        g.DrawImage(PicBoss1_Val02.Image,
                                    New Rectangle(New Point(
                                    ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) - 16,
                                    ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) - 6), New Size(32, 12)),
                                    New Rectangle(New Point(0, 0), New Size(32, 12)),
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next

            For i = 42 To 46
                For i2 = 0 To 99
                    If ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2) * 180 / Math.PI), New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2), ch_Teki1_1_D_V5_Val0_0_0_y(i, i2)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        ' The same pattern with a 50×20 frame (100\2 by 40\2, integer division),
                        ' centred by the -25/-10 offsets.
                        g.DrawImage(PicZak4_Robo0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) - 25, ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) - 10), New Size(100 \ 2, 40 \ 2)), New Rectangle(New Point(0, 0), New Size(100 \ 2, 40 \ 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 2 Then
            For i = 16 To 19
                For i2 = 0 To 99
                    If ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2) * 180 / Math.PI), New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2), ch_Teki1_1_D_V5_Val0_0_0_y(i, i2)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        ' A 44×14 frame (88\2 by 28\2), centred by the -22/-7 offsets.
                        g.DrawImage(PicSt2_Sfs0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) - 22, ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) - 7), New Size(88 \ 2, 28 \ 2)), New Rectangle(New Point(0, 0), New Size(88 \ 2, 28 \ 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next

            ' Enemies 42–46 use the same sprite and frame on both backgrounds.
            For i = 42 To 46
                For i2 = 0 To 99
                    If ch_Teki1_1_D_V5_Val0_0_0_active(i, i2) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V5_Val0_0_0_dr(i, i2) * 180 / Math.PI), New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2), ch_Teki1_1_D_V5_Val0_0_0_y(i, i2)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        g.DrawImage(PicZak4_Robo0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_D_V5_Val0_0_0_x(i, i2) - 25, ch_Teki1_1_D_V5_Val0_0_0_y(i, i2) - 10), New Size(100 \ 2, 40 \ 2)), New Rectangle(New Point(0, 0), New Size(100 \ 2, 40 \ 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next
        End If

    End Sub


    ''' <summary>
    ''' Resets MJ_U_V5 state for every enemy. Each of the 100 slots is parked at (3830, 355), past
    ''' Move's x ≥ 1340 bound, with speeds, heading, counters and flags zeroed and the slot marked
    ''' free.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_U_V5_Val0_0_0()

        Dim i1, i2 As Integer

        For i1 = 0 To ch_Teki1_1_MAX
            For i2 = 0 To 99
                ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) = 3830
                ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) = 355
                ch_Teki1_1_MJ_U_V5_Val0_0_0_dx(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_dy(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_acnt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_stf(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon_cnt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V5_Val0_0_0_active(i1, i2) = 0
            Next
            ' cnt belongs to the enemy, not to a slot, so it is cleared once after that enemy's
            ' slots.
            ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(i1) = 0
        Next

    End Sub

    ''' <summary>
    ''' Launches one MJ_U_V5 bullet into slot Kazu1 of enemy Kazu0, but only if that slot is free. A
    ''' slot still in flight is left untouched, so a volley that comes round again while its bullet
    ''' lives skips that slot.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then
                ' The spawn point is offset from the enemy by +255 in x and -127 in y; an enemy at
                ' (800, 300) launches from (1055, 173). For other enemies the slot keeps its
                ' previous position, which after Init is (3830, 355). Both background branches use
                ' the same offsets.
                If Kazu0 >= 42 And Kazu0 <= 45 Then
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (2 * 120)
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 142
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 42 And Kazu0 <= 45 Then
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + (2 * 120)
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 142
                End If
            End If

            ' Speed is 14 on both axes. drt starts at 0 so the first Move raises it to 1, and the
            ' steering routine then sets the start angle.
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V5_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


    ''' <summary>
    ''' Fires the single slot ie1 on the tick where the enemy's counter equals 5 + 5·ie1; for
    ''' example, ie1 = 3 fires at count 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_U_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same timing but fires five slots, one in each 20-slot block, so each volley gets
    ''' the five start angles Move gives those blocks. For ie1 = 0, at count 5 it fills slots 0, 20,
    ''' 40, 60 and 80.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_U_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_U_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Per-frame launcher for enemies 42–45 on background 1 or 2; both branches are identical. Each
    ''' call raises cnt and offers all 20 volley indexes, but only the one whose time matches fires.
    ''' Volleys 0–19 go out at counts 5, 10, … 100, then the enemy stays quiet until cnt reaches 200
    ''' and wraps to 0, giving a 200-call cycle.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_U_V5_Val0_0_0(Kazu0 As Integer)

        If m_Back_No = 1 And (Kazu0 >= 42 And Kazu0 <= 45) Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 19 Step 1
                Set_Put3_Teki1_1_MJ_U_V5_Val0_0_0(Kazu0, i)
            Next
            ' The wrap comes after the launch check, so count 200 itself fires nothing and the
            ' next call starts again at 1.
            If ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        If m_Back_No = 2 And (Kazu0 >= 42 And Kazu0 <= 45) Then
            Dim i As Integer
            ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) += 1

            For i = 0 To 19 Step 1
                Set_Put3_Teki1_1_MJ_U_V5_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub


    ''' <summary>
    ''' Holds the heading at Suuji1 degrees while drt is 1–300. At 301 the heading is left alone and
    ''' drt goes back to 0, so with Move's pre-increment the cycle is 301 ticks long.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n25_28(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Three phases keyed on drt. Ticks 1–3 set the heading to Suuji1 degrees, and ticks 4–300 add
    ''' Suuji2 degrees per tick. From 301, drt resets so the next cycle snaps back to Suuji1. For
    ''' example, Suuji1 = 180 with Suuji2 = -1.1 reaches 180 - 297·1.1 = -146.7° by tick 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Double)

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Like n56 but with two turn rates: Suuji2 degrees per tick over ticks 4–23 (20 ticks), then
    ''' Suuji3 per tick over ticks 24–400. drt resets from 401.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Double, Suuji3 As Double)

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If

        If ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Moves MJ_U_V5 bullets. Enemies 42–45 on either background are steered by n56_2 with start
    ''' angles 320, 328, 312, 336 and 304 for the five slot blocks, a sharp -7° turn and then a
    ''' -0.2° drift.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_U_V5_Val0_0_0()

        Dim i1, i2 As Integer

        For i1 = 0 To ch_Teki1_1_MAX
            For i2 = 0 To 99
                If ch_Teki1_1_MJ_U_V5_Val0_0_0_active(i1, i2) = 1 Then

                    If m_Back_No = 1 Then
                        If i1 >= 42 And i1 <= 45 Then
                            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(i1, i2) += 1
                            ' Worked case for block 0 at speed 14. A heading of 320° gives cos ≈
                            ' 0.766 and sin ≈ -0.643, about +10.7 in x and -9.0 in y per tick, so
                            ' the bullet moves right and up. Twenty turns of -7° take it to 320 -
                            ' 140 = 180° by tick 23, passing 270° (straight up), so it arcs over
                            ' to travel left and then bends by -0.2° per tick.
                            If i2 >= 0 And i2 <= 19 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 320, -7.0, -0.2)
                            If i2 >= 20 And i2 <= 39 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 328, -7.0, -0.2)
                            If i2 >= 40 And i2 <= 59 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 312, -7.0, -0.2)
                            If i2 >= 60 And i2 <= 79 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 336, -7.0, -0.2)
                            If i2 >= 80 And i2 <= 99 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 304, -7.0, -0.2)
                        End If
                    End If

                    If m_Back_No = 2 Then
                        If i1 >= 42 And i1 <= 45 Then
                            ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(i1, i2) += 1
                            If i2 >= 0 And i2 <= 19 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 320, -7.0, -0.2)
                            If i2 >= 20 And i2 <= 39 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 328, -7.0, -0.2)
                            If i2 >= 40 And i2 <= 59 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 312, -7.0, -0.2)
                            If i2 >= 60 And i2 <= 79 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 336, -7.0, -0.2)
                            If i2 >= 80 And i2 <= 99 Then MovePtnTeki1_1_MJ_U_V5_Val0_0_0_n56_2(i1, i2, 304, -7.0, -0.2)
                        End If
                    End If

                    ' Stepping, off-screen retirement and the player hit test use the same rules
                    ' and numbers as MoveTeki1_1_D_V5_Val0_0_0.
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) += ch_Teki1_1_MJ_U_V5_Val0_0_0_dx(i1, i2) * Math.Cos(ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(i1, i2))
                    ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) += ch_Teki1_1_MJ_U_V5_Val0_0_0_dy(i1, i2) * Math.Sin(ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(i1, i2))


                    If ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) <= -60 Or
                       ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) >= 1340 Or
                       ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) <= -200 Or
                       ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) >= 740 Then
                        ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) = 3830
                        ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) = 355
                        ch_Teki1_1_MJ_U_V5_Val0_0_0_dx(i1, i2) = 0
                        ch_Teki1_1_MJ_U_V5_Val0_0_0_dy(i1, i2) = 0
                        ch_Teki1_1_MJ_U_V5_Val0_0_0_active(i1, i2) = 0
                    End If

                    If ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If (ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) >= ch_Jiki1_1_Px + 30) And
                               (ch_Teki1_1_MJ_U_V5_Val0_0_0_x(i1, i2) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) >= ch_Jiki1_1_Py + 20) And
                                   (ch_Teki1_1_MJ_U_V5_Val0_0_0_y(i1, i2) <= ch_Jiki1_1_Py + 40) Then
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
    ''' Draws MJ_U_V5 bullets of enemies 42–45 with a 46×18 frame (92\2 by 36\2) centred by the
    ''' -23/-9 offsets; both background branches are identical. Rotation works as in the D_V5
    ''' drawer: a heading of 320° gives 500°, the same as 140°.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_U_V5_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For k2 As Integer = 42 To 45
                For k5 As Integer = 0 To 99
                    If ch_Teki1_1_MJ_U_V5_Val0_0_0_active(k2, k5) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(k2, k5) * 180 / Math.PI), New Point(ch_Teki1_1_MJ_U_V5_Val0_0_0_x(k2, k5), ch_Teki1_1_MJ_U_V5_Val0_0_0_y(k2, k5)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        g.DrawImage(PicZak4_Robo0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V5_Val0_0_0_x(k2, k5) - 23, ch_Teki1_1_MJ_U_V5_Val0_0_0_y(k2, k5) - 9), New Size(92 \ 2, 36 \ 2)), New Rectangle(New Point(0, 0), New Size(92 \ 2, 36 \ 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next
        End If

        If m_Back_No = 2 Then
            For k2 As Integer = 42 To 45
                For k5 As Integer = 0 To 99
                    If ch_Teki1_1_MJ_U_V5_Val0_0_0_active(k2, k5) = 1 Then
                        Dim Matrix As New System.Drawing.Drawing2D.Matrix()
                        Matrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(k2, k5) * 180 / Math.PI), New Point(ch_Teki1_1_MJ_U_V5_Val0_0_0_x(k2, k5), ch_Teki1_1_MJ_U_V5_Val0_0_0_y(k2, k5)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix
                        g.DrawImage(PicZak4_Robo0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V5_Val0_0_0_x(k2, k5) - 23, ch_Teki1_1_MJ_U_V5_Val0_0_0_y(k2, k5) - 9), New Size(92 \ 2, 36 \ 2)), New Rectangle(New Point(0, 0), New Size(92 \ 2, 36 \ 2)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix.Dispose()
                    End If
                Next
            Next
        End If

    End Sub


    ''' <summary>
    ''' Resets the MJ_U_V7 family like its MJ_U_V5 counterpart but over 140 slots per enemy, indexes
    ''' 0–139, so its arrays need at least that many entries in the second dimension.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_U_V7_Val0_0_0()

        Dim i1, i2 As Integer

        For i1 = 0 To ch_Teki1_1_MAX
            For i2 = 0 To 139
                ch_Teki1_1_MJ_U_V7_Val0_0_0_x(i1, i2) = 3830
                ch_Teki1_1_MJ_U_V7_Val0_0_0_y(i1, i2) = 355
                ch_Teki1_1_MJ_U_V7_Val0_0_0_dx(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_dy(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_acnt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_stf(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon_cnt(i1, i2) = 0
                ch_Teki1_1_MJ_U_V7_Val0_0_0_active(i1, i2) = 0
            Next
            ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(i1) = 0
        Next

    End Sub


End Class
