' Keeps several enemy bullet families as fixed pools of parallel 2-D arrays, indexed by enemy row
' and bullet slot, and gated by the stage number in m_Back_No and by ranges of rows. Init parks
' every slot at (3830, 355) with zero motion, marks it inactive and zeroes each row's counter. Set
' advances that per-row counter through a 200-count cycle and fires slots on a schedule through
' Put, which claims only inactive slots and places them relative to the enemy's Px/Py. Move steers
' each active bullet by a timed heading program, steps it 12 pixels along that heading, parks it
' once it leaves the field, and sets ch_Jiki1_1_BonBon when it lies in a box near the player. Draw
' paints each active bullet as a sprite centred on its position and turned by its heading onto the
' bitmap it is given.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the Val1 family, and the stage in m_Back_No picks which rows are drawn and with which
    ''' sprite: stage 1 draws row 29 and rows 38 to 41, stage 2 draws rows 9 to 15, and inactive
    ''' slots are skipped.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 1) Then
            For Kazu0 As Integer = 29 To 29
                For Kazu1 As Integer = 0 To 19
                    If (ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1) Then
                        ' The rotation is 180 degrees plus the heading dr in degrees, rounded to a
                        ' whole degree by CInt, and it pivots on the bullet's own (x, y), so a
                        ' bullet heading along +x (dr = 0) is drawn with its image turned a half
                        ' turn.
                        Dim Matrix1 As New System.Drawing.Drawing2D.Matrix
                        '座標変換
                        Matrix1.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))
                        '描画先とするImageオブジェクトからGraphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        ' The transform must be set before DrawImage so that the destination
                        ' rectangle, centred on (x, y) by the offsets 21 and 6 (half of 42 by 12),
                        ' turns about that same point.
                        g.Transform = Matrix1
                        '画像を描く
                        g.DrawImage(PicBoss1_Val06.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 21, ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 6), New System.Drawing.Size(42, 12)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 12)), GraphicsUnit.Pixel)
                        ' A Graphics and a Matrix are built and disposed for each bullet, so no
                        ' transform carries over from one bullet to the next.
                        g.Dispose()
                        Matrix1.Dispose()
                    End If
                Next
            Next
        End If
        ' Rows 38 to 41 use a larger 68 by 24 sprite, offset by half its size (34, 12) so that it
        ' stays centred on (x, y).
        If (m_Back_No = 1) Then
            For Kazu0 As Integer = 38 To 41
                For Kazu1 As Integer = 0 To 19
                    If (ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim Matrix1 As New System.Drawing.Drawing2D.Matrix
                        '座標変換
                        Matrix1.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))
                        '描画先とするImageオブジェクトからGraphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix1
                        '画像を描く
                        g.DrawImage(PicBoss1_2_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 34, ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 12), New System.Drawing.Size(68, 24)), New Rectangle(New Point(0, 0), New System.Drawing.Size(68, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix1.Dispose()
                    End If
                Next
            Next
        End If
        ' Stage 2 uses rows 9 to 15 with a 42 by 18 sprite, centred by the offsets 21 and 9.
        If (m_Back_No = 2) Then
            For Kazu0 As Integer = 9 To 15
                For Kazu1 As Integer = 0 To 19
                    If (ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim Matrix1 As New System.Drawing.Drawing2D.Matrix
                        '座標変換
                        Matrix1.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1)))
                        '描画先とするImageオブジェクトからGraphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix1
                        '画像を描く
                        g.DrawImage(PicZak1_1_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 21, ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 9), New System.Drawing.Size(42, 18)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix1.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the Val2 pool for rows 0 to ch_Teki1_1_MAX and slots 0 to 19, which are the same
    ''' bounds that Move walks.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V1_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = 0 + 355
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The fire counter belongs to the row, so it is cleared once, after all 20 of the
            ' row's slots.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Claims the slot only if it is inactive, so a bullet still in flight is never restarted when
    ''' its turn in the schedule comes round again.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            ' Only stage 1 rows 38 to 41 get a spawn position; any other slot keeps the x and y it
            ' had, which after Init or a cull is the parked point.
            If (m_Back_No = 1) Then
                If (Kazu0 >= 38 And Kazu0 <= 41) Then
                    ' The spawn point is offset from the enemy, and y also shifts by twice Rt1_10;
                    ' for example Px = 100, Py = 300 and Rt1_10 = 5 give x = 100 - 235 + 480 = 345
                    ' and y = 300 - 284 - 10 + 120 = 126.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235 + 480
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 - 2 * ch_Teki1_1_Rt1_10(Kazu0) + 120
                End If
            End If
            ' dx and dy act as a speed rather than as components: Move multiplies them by the
            ' cosine and sine of dr, so the bullet travels 12 pixels per tick along its heading.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires slot ie1 when the row counter equals 5 + 5 * ie1, so slot 0 fires at count 5, slot 1
    ''' at 10 and slot 19 at 100, and each slot matches at most once per cycle.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_Bw_U_V1_Val2_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Called for one enemy row per tick, and counts only for stage 1 rows 38 to 41. The counter
    ''' rises before the slots are checked, so it runs 1 to 200 and gives a volley of up to 20
    ''' bullets five ticks apart over counts 5 to 100, then a quiet stretch.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 1) Then
            If (Kazu0 >= 38 And Kazu0 <= 41) Then
                ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) += 1
                For Kazu1 As Integer = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(Kazu0, Kazu1)
                Next
                ' The wrap comes after the slot loop, so count 200 is still passed to the schedule
                ' once; no slot matches it, and the next call sees 1.
                If (ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances every active Val2 bullet, but only stage 1 rows 38 to 41 run the heading program;
    ''' any other active slot keeps its current dr.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V1_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                If (ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1) Then
                    If (m_Back_No = 1) Then
                        If (Kazu0 >= 38 And Kazu0 <= 41) Then
                            ' drt counts ticks since launch or since the last wrap, and for ticks
                            ' 1 to 3 the heading is held at 2π, which is along +x.
                            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) += 1
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = Math.PI * 2
                            End If
                            ' Over ticks 4 to 33 the 30 equal steps total π, so the heading swings
                            ' from +x through -y (up the screen, since y grows downward) to -x.
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 33) Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) -= 0.10471975511965977 '6
                            End If
                            ' Ticks 34 to 400 keep turning the same way by a step 30 times
                            ' smaller, which gives a slow curl after the half turn.
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 34 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) -= 0.003490658503988659 * 1
                            End If
                            ' At 401 drt wraps to 0, so on the next tick it reads 1, the heading
                            ' snaps back to 2π and the program repeats while the bullet is still
                            ' alive.
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    ' At tick 4 the heading is 2π minus π/30, so the step is about (+11.93,
                    ' -1.25): mostly right and slightly up.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1))
                    ' Leaving the box x in (-60, 1340) or y in (-600, 1320) parks the bullet and
                    ' clears active, which frees the slot for Put.
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) >= 480 + 640 + 220 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) >= 480 + 640 + 200) Then
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = 0 + 355
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The hit test needs x > 0 and either ch_Jiki1_1_Active = 1 or
                    ' ch_Jiki1_1_BonBon = 0, then an inclusive box Px+30 to Px+70 by Py+20 to
                    ' Py+40; a hit sets BonBon = 1 and changes nothing on the bullet.
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40) Then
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
    ''' Draws stage 1 rows 38 to 41 of Val2 with a 54 by 28 sprite, centred by the offsets 27 and
    ''' 14, and rotated 180 degrees plus the heading as in the Val1 draw.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 1) Then
            For Kazu0 As Integer = 38 To 41
                For Kazu1 As Integer = 0 To 19
                    If (ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim Matrix1 As New System.Drawing.Drawing2D.Matrix
                        '座標変換
                        Matrix1.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1)))
                        '描画先とするImageオブジェクトからGraphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix1
                        '画像を描く
                        g.DrawImage(PicBoss1_2_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) - 27, ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) - 14), New System.Drawing.Size(54, 28)), New Rectangle(New Point(0, 0), New System.Drawing.Size(54, 28)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix1.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same reset as Val2, but each row has 60 slots (0 to 59), matching the three groups of 20
    ''' that Set_Put1 fills.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V3_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 59
                ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) = 0 + 355
                ch_Teki1_1_Bw_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' For stage 2 rows 16 to 19 the spawn works out to x = Px + 206 - 2.2 * Rt1_2 and y = Py - 154
    ''' + 4.8 * Rt1_3; for example Px = 100, Rt1_2 = 10, Py = 300 and Rt1_3 = 10 give (284, 194).
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No = 2) Then
                If (Kazu0 >= 16 And Kazu0 <= 19) Then
                    ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 196 - 2.2 * ch_Teki1_1_Rt1_2(Kazu0) + 193
                    ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 - 108 + 4.8 * ch_Teki1_1_Rt1_3(Kazu0) - 3
                End If
            End If
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Each match at count 5 + 5 * ie1 fires three slots, ie1, ie1 + 20 and ie1 + 40, one from each
    ''' group. All three share the spawn point, and Move gives each group its own starting heading.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_U_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1) Then
            PutTeki1_1_Bw_U_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_Bw_U_V3_Val0_0_0(Kazu0, ie1 + 20 * 1)
            PutTeki1_1_Bw_U_V3_Val0_0_0(Kazu0, ie1 + 20 * 2)
        End If
    End Sub
    ''' <summary>
    ''' Runs the same 200-count cycle as the Val2 Set, for stage 2 rows 16 to 19; the loop stops at
    ''' 19 because Set_Put1 reaches the upper groups by offset.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_U_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No = 2) Then
            If (Kazu0 >= 16 And Kazu0 <= 19) Then
                ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(Kazu0) += 1
                For Kazu1 As Integer = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V3_Val0_0_0(Kazu0, Kazu1)
                Next
                If (ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs a heading program with its angles given in degrees and converted to radians: ticks 1 to
    ''' 3 set the heading to KakuDo0, ticks 4 to 23 add KakuDo1 per tick (20 steps), ticks 24 to 400
    ''' add KakuDo2 per tick, and 401 wraps drt so the program restarts.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_Bw_U_V3_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) += 1
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        If (ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Walks all 60 slots per row, so each of the three groups is moved, culled and hit-tested.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V3_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 59
                If (ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                    If (m_Back_No = 2) Then
                        If (Kazu0 >= 16 And Kazu0 <= 19) Then
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                ' The groups start 8 degrees apart (312, 320, 328), so each volley
                                ' fans out. With -7 degrees per tick for 20 ticks (-140 in all),
                                ' group 0 goes from 312, right and up, to 172 after tick 23, left
                                ' and slightly down, then drifts by -0.8 per tick.
                                Move_Ptn_No1_Teki1_1_Bw_U_V3_Val0_0_0(Kazu0, Kazu1, 312, -7, -0.8)
                            End If
                            If (Kazu1 >= 20 And Kazu1 <= 39) Then
                                Move_Ptn_No1_Teki1_1_Bw_U_V3_Val0_0_0(Kazu0, Kazu1, 312 + 8, -7, -0.8)
                            End If
                            If (Kazu1 >= 40 And Kazu1 <= 59) Then
                                Move_Ptn_No1_Teki1_1_Bw_U_V3_Val0_0_0(Kazu0, Kazu1, 312 + 16, -7, -0.8)
                            End If
                        End If
                    End If
                    ' Steps 12 pixels along the heading, as in the Val2 Move, since Put set dx =
                    ' dy = 12.
                    ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V3_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V3_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(Kazu0, Kazu1))
                    ' Uses the same cull box as Val2, parking the bullet and freeing its slot.
                    If (ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) >= 480 + 640 + 220 Or ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) >= 480 + 640 + 200) Then
                        ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) = 0 + 355
                        ch_Teki1_1_Bw_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Uses the same player hit box and the same rule on ch_Jiki1_1_Active and
                    ' BonBon as Val2.
                    If (ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40) Then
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
    ''' Draws stage 2 rows 16 to 19 across all 60 slots with a 42 by 14 sprite, centred by the
    ''' offsets 21 and 7.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 2) Then
            For Kazu0 As Integer = 16 To 19
                For Kazu1 As Integer = 0 To 59
                    If (ch_Teki1_1_Bw_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim Matrix1 As New System.Drawing.Drawing2D.Matrix
                        '座標変換
                        Matrix1.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New System.Drawing.Point(ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1)))
                        '描画先とするImageオブジェクトからGraphicsオブジェクトを作成する
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Matrix1
                        '画像を描く
                        g.DrawImage(PicSt2_Sfs0_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_Bw_U_V3_Val0_0_0_x(Kazu0, Kazu1) - 21, ch_Teki1_1_Bw_U_V3_Val0_0_0_y(Kazu0, Kazu1) - 7), New System.Drawing.Size(42, 14)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 14)), GraphicsUnit.Pixel)
                        g.Dispose()
                        Matrix1.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the D_V1 pool the same way as Val2: 20 slots per row are parked at (3830, 355),
    ''' stilled and marked inactive, and each row's counter goes to 0.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 19
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 0 + 355
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
End Class
