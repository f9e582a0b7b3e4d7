' Runs several families of enemy projectiles, each kept in parallel two-dimensional arrays indexed
' by owning enemy number (0 to ch_Teki1_1_MAX) and by slot. For each family, Init parks every slot
' and zeroes the owner's counter. A per-frame Set call advances that counter and, at fixed counts,
' asks Put to launch a slot from a point on a circle around the owner's position ch_Teki1_1_Px/Py.
' Move advances live slots along their heading dr, retires those that leave the field and flags
' the player hit through ch_Jiki1_1_BonBon. Draw renders each live slot as a sprite rotated to its
' heading. m_Back_No picks which stage's owners and formulas apply, so Init must run before the
' first Set for the counters and free flags to be meaningful.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Draws the MJ_C_V7 objects for owners 42 to 46 and for the last owner index, slots 0 to 139.
    ''' Stages 1 and 2 draw identically, and any other m_Back_No value draws nothing. Each object
    ''' gets its own rotation about its own (x, y), so the transform never carries over from one
    ''' sprite to the next.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_C_V7_Val0_0_0(CanvasWork As Bitmap) '西洋カブト
        If m_Back_No = 1 Then
            '敵・１－１・雑魚３（西洋カブト）・V7
            Dim i, cnt As Integer
            Dim gg As Graphics
            Dim myMatrix As System.Drawing.Drawing2D.Matrix
            ' Owners 42 to 45 use a 54x18 sprite and owner 46 an 80x32 one. Each destination
            ' offset is half the size, for example -27 and -9 for 54x18, so the sprite is centred
            ' on (x, y), which is also the rotation pivot.
            For cnt = 42 To 46
                For i = 0 To 139
                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(cnt, i) = 1 Then
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        ' dr is in radians. It is converted to degrees and 180 is added, so dr =
                        ' π/2 gives 180 + 90 = 270 degrees. CInt rounds the angle to a whole
                        ' degree.
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(cnt, i) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(cnt, i)), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(cnt, i))))
                        ' A new Graphics is made per object because its Transform is set per
                        ' object. It and the matrix are disposed straight after the draw, so a
                        ' bitmap with many live slots does not pile up undisposed GDI+ objects.
                        gg = Graphics.FromImage(CanvasWork)
                        gg.Transform = myMatrix
                        If cnt >= 42 And cnt <= 45 Then
                            gg.DrawImage(PicBoss1_2_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(cnt, i) - 27), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(cnt, i) - 9)), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
                        End If
                        If cnt = 46 Then
                            gg.DrawImage(PicZak4_Robo0_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(cnt, i) - 40), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(cnt, i) - 16)), New Size(80, 32)), New Rectangle(New Point(0, 0), New Size(80, 32)), GraphicsUnit.Pixel)
                        End If
                        gg.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            ' This loop runs exactly once, for index ch_Teki1_1_MAX only, and draws a 54x20 sprite
            ' centred with offsets -27 and -10.
            For cnt = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For i = 0 To 139
                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(cnt, i) = 1 Then
                        Dim myMatrix2 As System.Drawing.Drawing2D.Matrix
                        myMatrix2 = New System.Drawing.Drawing2D.Matrix()
                        myMatrix2.RotateAt(CInt(180 + ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(cnt, i) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(cnt, i)), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(cnt, i))))
                        Dim gg2 As Graphics = Graphics.FromImage(CanvasWork)
                        gg2.Transform = myMatrix2
                        gg2.DrawImage(PicZak4_Robo0_3_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(cnt, i) - 27), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(cnt, i) - 10)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        gg2.Dispose()
                        myMatrix2.Dispose()
                    End If
                Next
            Next
        End If

        ' Repeats the stage 1 drawing step for step, with renamed loop variables. A change to one
        ' branch has to be copied to the other to keep both stages looking the same.
        If m_Back_No = 2 Then
            '敵・１－１・雑魚３（西洋カブト）・V7
            Dim j, kazu0 As Integer
            Dim gg As Graphics
            Dim myMatrix As System.Drawing.Drawing2D.Matrix
            For kazu0 = 42 To 46
                For j = 0 To 139
                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(kazu0, j) = 1 Then
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(kazu0, j) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(kazu0, j)), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(kazu0, j))))
                        gg = Graphics.FromImage(CanvasWork)
                        gg.Transform = myMatrix
                        If kazu0 >= 42 And kazu0 <= 45 Then
                            gg.DrawImage(PicBoss1_2_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(kazu0, j) - 27), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(kazu0, j) - 9)), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
                        End If
                        If kazu0 = 46 Then
                            gg.DrawImage(PicZak4_Robo0_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(kazu0, j) - 40), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(kazu0, j) - 16)), New Size(80, 32)), New Rectangle(New Point(0, 0), New Size(80, 32)), GraphicsUnit.Pixel)
                        End If
                        gg.Dispose()
                        myMatrix.Dispose()
                    End If
                Next
            Next
            For kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX

                For j = 0 To 139
                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(kazu0, j) = 1 Then
                        Dim myMatrix2 As System.Drawing.Drawing2D.Matrix
                        myMatrix2 = New System.Drawing.Drawing2D.Matrix()
                        myMatrix2.RotateAt(CInt(180 + ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(kazu0, j) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(kazu0, j)), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(kazu0, j))))
                        Dim gg2 As Graphics = Graphics.FromImage(CanvasWork)
                        gg2.Transform = myMatrix2
                        gg2.DrawImage(PicZak4_Robo0_3_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_x(kazu0, j) - 27), CInt(ch_Teki1_1_MJ_C_V7_Val0_0_0_y(kazu0, j) - 10)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        gg2.Dispose()
                        myMatrix2.Dispose()
                    End If
                Next
            Next
        End If

    End Sub



    ''' <summary>
    ''' Puts every slot of the first V36 family into its parked state: position (3830, 355), no
    ''' speed or heading, and inactive. The owner's emission counter is zeroed. Move writes the same
    ''' parked position and speeds when a shot leaves the field.
    ''' </summary>
    Private Sub InitTeki1_1_V36_Val0_0_0()
        Dim j, kazu0 As Integer
        For kazu0 = 0 To ch_Teki1_1_MAX

            For j = 0 To 35
                ch_Teki1_1_V36_Val0_0_0_x(kazu0, j) = 3830
                ch_Teki1_1_V36_Val0_0_0_y(kazu0, j) = 355
                ch_Teki1_1_V36_Val0_0_0_dx(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_dy(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_dr(kazu0, j) = 0.0
                ch_Teki1_1_V36_Val0_0_0_drt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_acnt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_0_active(kazu0, j) = 0
            Next
            ch_Teki1_1_V36_Val0_0_0_cnt(kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches one shot of the first V36 family, and only when the slot is free, so a slot still
    ''' in flight is skipped. In stage 1, for owners 38 to 41, the shot starts on a circle of radius
    ''' 130 around (Px + 97, Py + 15) at 270 + 1.5·Rt1_10 degrees. Its heading is that angle minus
    ''' 10 degrees per slot index. Example: with Rt1_10 = 0, slot 3 starts at (Px + 97, Py - 115)
    ''' with heading 240 degrees. In other cases the stored position, speed and heading stay as they
    ''' were, but the slot is still marked active.
    ''' </summary>
    Private Sub PutTeki1_1_V36_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer) '一般雑魚１ V36
        If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '雑魚・１－１・V36
            If m_Back_No = 1 Then
                '城１
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 280 + 130 * Math.Cos((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 130 * Math.Sin((270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ' A speed of 15 in both axes makes Move step exactly 15 pixels per call
                        ' along dr.
                        ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 15
                        ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 15
                        ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = -10 * Kazu1 * Math.PI / 180 + (270 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ' These resets and the active flag apply whatever the stage branch did, so every
            ' launch starts with clean hit state.
            ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Fires slot ie1 of both V36 families on the same frame, when the owner's counter equals 2 +
    ''' 2·ie1. Slot 0 fires at count 2, slot 1 at 4 and slot 35 at 72, so one pair leaves every
    ''' second frame.
    ''' </summary>
    Private Sub Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0 As Integer, ie1 As Integer) '一般雑魚 V36

        '＜散弾＞
        If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 + ie1 * 2 Then
            Call PutTeki1_1_V36_Val0_0_0(Kazu0, ie1)
            ' The second family starts on the opposite side of the same circle, at 90 rather than
            ' 270 degrees. It turns +10 degrees per slot where the first turns -10, so the two
            ' streams sweep in opposite directions.
            Call PutTeki1_1_V36_Val0_0_1(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Per-frame driver for the V36 families, active only for stage 1 owners 38 to 41. The counter
    ''' is raised before the slot checks, so the counts seen run from 1 to 72. With 36 slots, each
    ''' due two counts apart, the full cycle is 72 frames. Over one cycle the per-slot offset turns
    ''' the heading through 0 to 350 degrees.
    ''' </summary>
    Private Sub SetTeki1_1_V36_Val0_0_0(Kazu0 As Integer) '一般雑魚 V36

        If m_Back_No = 1 Then
            '城１
            If Kazu0 >= 38 And Kazu0 <= 41 Then
                ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
                Dim ie1 As Integer
                For ie1 = 0 To 35
                    Call Put_Ptn_Teki1_1_V36_Val0_0_0(Kazu0, ie1)
                Next
                ' Wrapping at 72 comes after slot 35 has had its turn at count 72. On the next
                ' frame the increment brings the count back to 1.
                If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) >= 72 Then
                    ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Advances every live slot of the first V36 family, for all owners. The step is dx·cos(dr) and
    ''' dy·sin(dr), so with dx = dy = 15 and dr = 0 a shot gains 15 in x each call.
    ''' </summary>
    Private Sub MoveTeki1_1_V36_Val0_0_0()
        Dim kazu0, ie1 As Integer
        For kazu0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 35
                If ch_Teki1_1_V36_Val0_0_0_active(kazu0, ie1) = 1 Then

                    ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) += ch_Teki1_1_V36_Val0_0_0_dx(kazu0, ie1) * Math.Cos(ch_Teki1_1_V36_Val0_0_0_dr(kazu0, ie1))
                    ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) += ch_Teki1_1_V36_Val0_0_0_dy(kazu0, ie1) * Math.Sin(ch_Teki1_1_V36_Val0_0_0_dr(kazu0, ie1))

                    ' The test uses inclusive bounds: reaching -60 or 1340 in x, or -60 or 780 in
                    ' y, retires the shot by parking it and clearing active. The slot can then be
                    ' relaunched by Put.
                    If ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) <= -60 Or ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) >= 1340 Or ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) >= 780 Then
                        ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) = 3830
                        ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) = 355
                        ch_Teki1_1_V36_Val0_0_0_dx(kazu0, ie1) = 0
                        ch_Teki1_1_V36_Val0_0_0_dy(kazu0, ie1) = 0
                        ch_Teki1_1_V36_Val0_0_0_active(kazu0, ie1) = 0
                    End If


                    ' The hit test still runs on the frame a shot is retired, using its parked
                    ' position. The test proceeds when the player is active or not yet hit. A shot
                    ' counts as a hit when it lies inside a 10x40 box spanning x from Px + 20 to
                    ' Px + 30 and y from Py + 30 to Py + 70. A hit only sets ch_Jiki1_1_BonBon to
                    ' 1; the shot itself keeps flying.
                    If ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(kazu0, ie1) <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(kazu0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Same parking reset as the first V36 family, applied to the second family's arrays and
    ''' counter.
    ''' </summary>
    Private Sub InitTeki1_1_V36_Val0_0_1()
        Dim j, kazu0 As Integer
        For kazu0 = 0 To ch_Teki1_1_MAX

            For j = 0 To 35
                ch_Teki1_1_V36_Val0_0_1_x(kazu0, j) = 3830
                ch_Teki1_1_V36_Val0_0_1_y(kazu0, j) = 355
                ch_Teki1_1_V36_Val0_0_1_dx(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dy(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_dr(kazu0, j) = 0.0
                ch_Teki1_1_V36_Val0_0_1_drt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_acnt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(kazu0, j) = 0
                ch_Teki1_1_V36_Val0_0_1_active(kazu0, j) = 0
            Next
            ch_Teki1_1_V36_Val0_0_1_cnt(kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches a shot of the second V36 family from 90 + 1.5·Rt1_10 degrees on the same radius-130
    ''' circle, with heading that angle plus 10 degrees per slot. Example: with Rt1_10 = 0, slot 3
    ''' starts at (Px + 97, Py + 145) with heading 120 degrees. The free-slot check and the handling
    ''' outside stage 1 match the first family.
    ''' </summary>
    Private Sub PutTeki1_1_V36_Val0_0_1(Kazu0 As Integer, Kazu1 As Integer) '一般雑魚１ V36
        If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            '雑魚・１－１・V36
            If m_Back_No = 1 Then
                '城１
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 280 + 130 * Math.Cos((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 130 * Math.Sin((90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 35 Then
                        ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 15
                        ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 15
                        ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 10 * Kazu1 * Math.PI / 180 + (90 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
            End If

            ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Moves, retires and hit-tests the second V36 family with the same rules and bounds as the
    ''' first family's Move.
    ''' </summary>
    Private Sub MoveTeki1_1_V36_Val0_0_1()
        Dim kazu0, ie1 As Integer
        For kazu0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 35
                If ch_Teki1_1_V36_Val0_0_1_active(kazu0, ie1) = 1 Then

                    ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) += ch_Teki1_1_V36_Val0_0_1_dx(kazu0, ie1) * Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(kazu0, ie1))
                    ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) += ch_Teki1_1_V36_Val0_0_1_dy(kazu0, ie1) * Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(kazu0, ie1))

                    If ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) <= -60 Or ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) >= 1340 Or ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) <= -60 Or ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) >= 780 Then
                        ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) = 3830
                        ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) = 355
                        ch_Teki1_1_V36_Val0_0_1_dx(kazu0, ie1) = 0
                        ch_Teki1_1_V36_Val0_0_1_dy(kazu0, ie1) = 0
                        ch_Teki1_1_V36_Val0_0_1_active(kazu0, ie1) = 0
                    End If


                    If ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_1_x(kazu0, ie1) <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_1_y(kazu0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws live shots of the first V36 family, but only in stage 1 and only for owners 38 to 41,
    ''' the same owners Set launches for. Each sprite is rotated by 180 degrees plus dr about the
    ''' shot's position. It is offset by -28 and -13 to centre its 26-pixel height on that point.
    ''' </summary>
    Private Sub DrawTeki1_1_V36_Val0_0_0(CanvasWork As Bitmap) '一般雑魚１ V36

        If m_Back_No = 1 Then
            '城１
            Dim i As Integer
            Dim kazu0 As Integer
            For kazu0 = 38 To 41
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_0_active(kazu0, i) = 1 Then
                        Dim gg As Graphics
                        Dim myMatrix As System.Drawing.Drawing2D.Matrix
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_0_dr(kazu0, i) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(kazu0, i)), CInt(ch_Teki1_1_V36_Val0_0_0_y(kazu0, i))))
                        gg = Graphics.FromImage(CanvasWork)

                        gg.Transform = myMatrix
                        gg.DrawImage(PicBoss1_2_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_0_x(kazu0, i) - 28), CInt(ch_Teki1_1_V36_Val0_0_0_y(kazu0, i) - 13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
                        gg.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Draws the second V36 family with the same sprite, owners and rotation rule as
    ''' DrawTeki1_1_V36_Val0_0_0.
    ''' </summary>
    Private Sub DrawTeki1_1_V36_Val0_0_1(CanvasWork As Bitmap) '一般雑魚１ V36

        If m_Back_No = 1 Then
            '城１
            Dim i As Integer
            Dim kazu0 As Integer
            For kazu0 = 38 To 41
                For i = 0 To 35
                    If ch_Teki1_1_V36_Val0_0_1_active(kazu0, i) = 1 Then
                        Dim gg As Graphics
                        Dim myMatrix As System.Drawing.Drawing2D.Matrix
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_V36_Val0_0_1_dr(kazu0, i) * 180.0 / Math.PI), New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(kazu0, i)), CInt(ch_Teki1_1_V36_Val0_0_1_y(kazu0, i))))
                        gg = Graphics.FromImage(CanvasWork)

                        gg.Transform = myMatrix
                        gg.DrawImage(PicBoss1_2_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V36_Val0_0_1_x(kazu0, i) - 28), CInt(ch_Teki1_1_V36_Val0_0_1_y(kazu0, i) - 13)), New Size(ch_Teki1_1_MAX, 26)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)
                        gg.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Parks all 20 slots per owner of the Hou_D family, in the same way as the V36 init. It also
    ''' clears stf, which Put sets to 1 on launch.
    ''' </summary>
    Private Sub InitTeki1_1_Hou_D_V1_Val0_0_0()
        Dim j, kazu0 As Integer
        For kazu0 = 0 To ch_Teki1_1_MAX

            For j = 0 To 19
                ch_Teki1_1_Hou_D_V1_Val0_0_0_x(kazu0, j) = 3830
                ch_Teki1_1_Hou_D_V1_Val0_0_0_y(kazu0, j) = 355
                ch_Teki1_1_Hou_D_V1_Val0_0_0_dx(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_dy(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(kazu0, j) = 0.0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_acnt(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_stf(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon_cnt(kazu0, j) = 0
                ch_Teki1_1_Hou_D_V1_Val0_0_0_active(kazu0, j) = 0
            Next
            ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches a Hou_D shot in a free slot. In stage 2, owners 6 to 8 start on a radius-32 circle
    ''' around (Px + 15, Py + 15) at 150 + 3·(Rt1_2 - Rt1_3 - Rt1_4 + Rt1_5) degrees. Owners 9 to 15
    ''' start on a radius-60 circle around (Px + 45, Py + 40) at 180 - Rt1_2 - Rt1_3 + Rt1_4 + Rt1_5
    ''' degrees. In both cases the heading equals the start angle, so shots leave radially outward.
    ''' Example: for owner 9 with all Rt values 0, the shot starts at (Px - 15, Py + 40) heading 180
    ''' degrees.
    ''' </summary>
    Private Sub PutTeki1_1_Hou_D_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 2 Then
                '木１
                If Kazu0 >= 6 And Kazu0 <= 8 Then
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 32 * Math.Cos((150 + (3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 3 * ch_Teki1_1_Rt1_4(Kazu0) + 3 * ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 40 + 32 * Math.Sin((150 + (3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 3 * ch_Teki1_1_Rt1_4(Kazu0) + 3 * ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = (150 + (3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) - 3 * ch_Teki1_1_Rt1_4(Kazu0) + 3 * ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180
                    End If
                End If
                If Kazu0 >= 9 And Kazu0 <= 15 Then
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60 + 60 * Math.Cos((180 + (0 - ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) + ch_Teki1_1_Rt1_4(Kazu0) + ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 35 + 50 + 25 + 60 * Math.Sin((180 + (0 - ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) + ch_Teki1_1_Rt1_4(Kazu0) + ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + (0 - ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) + ch_Teki1_1_Rt1_4(Kazu0) + ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180
                    End If
                End If
                ' Speed 9 is set for every owner in stage 2, including those outside both ranges.
                ' In other stages the stored speeds are left unchanged.
                ch_Teki1_1_Hou_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_Hou_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            End If
            ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' Launch marks stf as 1. Init is the only other place here that writes it, setting it
            ' back to 0.
            ch_Teki1_1_Hou_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Hou_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Launches slot i when the owner's counter equals 5·i, so slots are due five counts apart.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_Hou_D_V1_Val0_0_0(Kazu0 As Integer, i As Integer)

        '＜散弾＞
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_Hou_D_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Per-frame driver for Hou_D in stage 2. The counter is raised for any owner passed in, but
    ''' slots are tried only for owners 6 to 15. Because the increment comes first, the counts seen
    ''' here run from 1 to 95. Matches therefore occur for i from 1 to 19, at counts 5 through 95.
    ''' </summary>
    Private Sub SetTeki1_1_Hou_D_V1_Val0_0_0(Kazu0 As Integer)

        If m_Back_No = 2 Then
            ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(Kazu0) += 1
            '木
            If Kazu0 >= 6 And Kazu0 <= 15 Then
                Dim i As Integer
                For i = 0 To 19
                    Call SetPtn5Teki1_1_Hou_D_V1_Val0_0_0(Kazu0, i)
                Next
                ' The wrap at 95 happens after slot 19's turn at count 95, giving a 95-frame
                ' cycle. For owners outside 6 to 15 the counter is never wrapped here.
                If ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

End Class
