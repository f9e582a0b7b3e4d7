' Advances, hit-tests and draws enemy bullets held in two families of parallel two-dimensional
' arrays, indexed by shooter (0 to ch_Teki1_1_MAX) and bullet slot (0 to 59), with behaviour
' chosen per stage by m_Back_No. For the MJ family, a per-shooter counter in
' SetTeki1_1_MJ_D_V3_Val0_0_0 fires volleys through the Set_Put helpers and
' PutTeki1_1_MJ_D_V3_Val0_0_0. MoveTeki1_1_MJ_D_V3_Val0_0_0 then steers each bullet by its step
' timer, moves it along its heading, parks it once it leaves the screen and flags a hit on the
' player. The D family is moved by MoveTeki1_1_D_V3_Val0_0_0 with the same position, removal and
' hit rules, and is drawn by DrawTeki1_1_D_V3_Val0_0_0, which picks a sprite by shooter range.
' InitTeki1_1_MJ_D_V3_Val0_0_0 returns every MJ slot to the parked, inactive state and zeroes the
' spawn counters.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form "

    ''' <summary>
    ''' On each call, every active D-family bullet whose shooter index falls in a range handled for
    ''' the current stage has its step timer drt advanced. It is then passed to the D-family pattern
    ''' routine with a base heading in degrees and a per-step value, both chosen by slot group.
    ''' After that, every active bullet moves, is parked if off screen, and is tested against the
    ''' player. Bullets of shooters outside the listed ranges still move but keep their current
    ''' heading.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V3_Val0_0_0()

        Dim i, j As Integer

        ' ch_Teki1_1_MAX is both the loop bound and the index of the last shooter, which gets its
        ' own steering below.
        For i = 0 To ch_Teki1_1_MAX
            ' Slots are split into three groups of 20 (0-19, 20-39, 40-59), and each group gets
            ' its own base heading, so bullets in different groups start in different directions.
            For j = 0 To 59
                If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then

                    If m_Back_No = 1 Then

                        ' Stage 1, shooters 9 to 11: headings of 180, 172 and 164 degrees with
                        ' -0.6 per step. 180 is straight left on screen, and because y grows
                        ' downward, smaller angles such as 172 tilt the path downward.
                        If i >= 9 And i <= 11 Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 172, -0.6)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 164, -0.6)
                            End If
                        End If

                        ' Shooters 34 to 41 use a symmetric spread: 188 degrees has a negative
                        ' sine, so that group climbs while the 172 group descends.
                        If i >= 34 And i <= 41 Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 188, -0.6)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 172, -0.6)
                            End If
                        End If

                        ' Shooters 42 to 46 use a narrower spread of 4 degrees either side of 180.
                        If i >= 42 And i <= 46 Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 184, -0.6)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 176, -0.6)
                            End If
                        End If

                        ' The last shooter uses the wider 8-degree spread with a per-step value of
                        ' -0.8, the same settings the MJ family uses for this shooter.
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 188, -0.8)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 172, -0.8)
                            End If
                        End If

                    End If

                    ' Stage 2 reuses the three-group layout. Shooters 16 to 19 and the last
                    ' shooter get 8 degrees either side of 180 at -0.8 per step, and shooters 42
                    ' to 46 get 4 degrees either side at -0.6.
                    If m_Back_No = 2 Then

                        If i >= 16 And i <= 19 Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 188, -0.8)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 172, -0.8)
                            End If
                        End If

                        If i >= 42 And i <= 46 Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.6)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 184, -0.6)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 176, -0.6)
                            End If
                        End If

                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 180, -0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 188, -0.8)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_D_V3_Val0_0_0_n56(i, j, 172, -0.8)
                            End If
                        End If

                    End If

                    ' The heading dr is in radians, and dx and dy act as speeds along x and y.
                    ' With dx = dy = 14, as the MJ spawn sets them, a heading of 180 degrees moves
                    ' the bullet 14 pixels left and 0 vertically per step; 172 degrees moves it
                    ' about 13.9 left and 1.9 down.
                    ch_Teki1_1_D_V3_Val0_0_0_x(i, j) += ch_Teki1_1_D_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_D_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_D_V3_Val0_0_0_y(i, j) += ch_Teki1_1_D_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_D_V3_Val0_0_0_dr(i, j))

                    ' A bullet leaving the box from -60 to 1340 horizontally or -200 to 740
                    ' vertically (bounds included) is parked at (3830, 355) with zero speed and
                    ' its active flag cleared, so its slot reads as free again.
                    If ch_Teki1_1_D_V3_Val0_0_0_x(i, j) <= -60.0 Or ch_Teki1_1_D_V3_Val0_0_0_x(i, j) >= 1340.0 Or
                       ch_Teki1_1_D_V3_Val0_0_0_y(i, j) <= -200.0 Or ch_Teki1_1_D_V3_Val0_0_0_y(i, j) >= 740.0 Then
                        ch_Teki1_1_D_V3_Val0_0_0_x(i, j) = 3830.0
                        ch_Teki1_1_D_V3_Val0_0_0_y(i, j) = 355.0
                        ch_Teki1_1_D_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_D_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 0
                    End If

                    ' Only bullets with positive x are tested. The test runs while the player's
                    ' active flag is 1 or its hit flag ch_Jiki1_1_BonBon is still 0.
                    If ch_Teki1_1_D_V3_Val0_0_0_x(i, j) > 0.0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20 pixels, offset from the player's origin.
                            ' With Px = 100 and Py = 200, a bullet at x 130 to 170 and y 220 to
                            ' 240 sets ch_Jiki1_1_BonBon to 1; nothing in this file clears that
                            ' flag.
                            If ch_Teki1_1_D_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_D_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_D_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_D_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws every active D-family bullet of the shooters handled for the current stage onto
    ''' CanvasWork. Each bullet is rotated about its own centre to match its heading and sized from
    ''' a fixed source rectangle of its sprite image.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim i, j As Integer

        ' Stage 1 draws shooters 9 to 11, 34 to 46 and the last shooter, the same ranges
        ' MoveTeki1_1_D_V3_Val0_0_0 steers for that stage, so a bullet from any other shooter is
        ' moved but not drawn.
        If m_Back_No = 1 Then

            '-------------------------------------------------------------------
            ' 種類
            ' 1-1-D-V3-Val0-0-0(0,0,0 Default) 下方向(vertical)に等速(velocity)
            ' ザコ⑩
            '-------------------------------------------------------------------
            For i = 9 To 11
                ' Each bullet gets its own Matrix and Graphics, both disposed right after drawing,
                ' so no transform carries over to the next bullet.
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        ' The rotation is 180 degrees plus the heading in degrees, rounded to a
                        ' whole degree by CInt. A heading of 180 degrees gives 360, leaving the
                        ' sprite unturned, and 172 degrees gives 352. The pivot is the bullet's
                        ' position rounded to whole pixels.
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        ' The destination rectangle is offset by half the sprite size (17 and 6
                        ' for a 34 by 12 image), so the sprite's centre sits on the pivot. The
                        ' source rectangle takes the same size from the image's top-left corner,
                        ' so no scaling occurs.
                        g.DrawImage(PicZak4_Val00.Image, _
                            New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 17, Integer), _
                                                    CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 6, Integer)), _
                                          New Size(34, 12)), _
                            New Rectangle(0, 0, 34, 12), _
                            GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定

                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            ' Shooters 34 to 46 share one loop and pick a sprite by sub-range: 34-37, 38-41 and
            ' 42-46 each use a different image and size, each centred by half its width and
            ' height.
            For i = 34 To 46
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        'ザコ④
                        If i >= 34 And i <= 37 Then
                            g.DrawImage(PicZak4_Val00.Image, _
                                New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 17, Integer), _
                                                        CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 6, Integer)), _
                                              New Size(34, 12)), _
                                New Rectangle(0, 0, 34, 12), _
                                GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定
                        End If
                        '中❶
                        If i >= 38 And i <= 41 Then
                            g.DrawImage(PicBoss1_2_1_Val00.Image, _
                                New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 27, Integer), _
                                                        CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 10, Integer)), _
                                              New Size(54, 20)), _
                                New Rectangle(0, 0, 54, 20), _
                                GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定
                        End If
                        'EL-Z5(5mm)
                        If i >= 42 And i <= 46 Then
                            g.DrawImage(PicZak4_Robo0_0_Val02.Image, _
                                New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 21, Integer), _
                                                        CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 7, Integer)), _
                                              New Size(42, 14)), _
                                New Rectangle(0, 0, 42, 14), _
                                GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            ' This loop runs once, for the last shooter only, with a 54 by 22 sprite centred at
            ' offsets 27 and 11.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        g.DrawImage(PicZak4_Robo0_6_Val00.Image, _
                            New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 27, Integer), _
                                                    CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 11, Integer)), _
                                          New Size(54, 22)), _
                            New Rectangle(0, 0, 54, 22), _
                            GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定

                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

        End If


        ' Stage 2 draws shooters 16 to 19 with a 42 by 16 sprite, shooters 42 to 46 with the same
        ' 42 by 14 sprite as stage 1, and the last shooter with the 54 by 22 sprite.
        If m_Back_No = 2 Then

            '-------------------------------------------------------------------
            ' 種類
            ' 1-1-D-V3-Val0-0-0(0,0,0 Default) 下方向(vertical)に等速(velocity)
            ' 中②
            '-------------------------------------------------------------------
            For i = 16 To 19
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        'ザコ①
                        g.DrawImage(PicSt2_Sfs0_2_Val02.Image, _
                            New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 21, Integer), _
                                                    CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 8, Integer)), _
                                          New Size(42, 16)), _
                            New Rectangle(0, 0, 42, 16), _
                            GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            '-------------------------------------------------------------------
            ' 種類
            ' 1-1-D-V3-Val0-0-0(0,0,0 Default) 下方向(vertical)に等速(velocity)
            ' ザコ④
            '-------------------------------------------------------------------
            For i = 42 To 46
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        'EL-Z5(5mm)
                        If i >= 42 And i <= 46 Then
                            g.DrawImage(PicZak4_Robo0_0_Val02.Image, _
                                New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 21, Integer), _
                                                        CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 7, Integer)), _
                                              New Size(42, 14)), _
                                New Rectangle(0, 0, 42, 14), _
                                GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定
                        End If

                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            '-------------------------------------------------------------------
            ' 種類
            ' 1-1-D-V3-Val0-0-0(0,0,0 Default) 下方向(vertical)に等速(velocity)
            ' 中❶
            '-------------------------------------------------------------------
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To 59
                    If ch_Teki1_1_D_V3_Val0_0_0_active(i, j) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim m As System.Drawing.Drawing2D.Matrix
                        m = New System.Drawing.Drawing2D.Matrix
                        ' 回転させる角度を指定する
                        m.RotateAt(CType(CInt(180 + ch_Teki1_1_D_V3_Val0_0_0_dr(i, j) * 180 / Math.PI), Single), _
                                   New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j), Integer), _
                                             CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j), Integer)))
                        '描き込むImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '作成したMatrixオブジェクトをGraphicsオブジェクトに適用する
                        g.Transform = m
                        g.DrawImage(PicZak4_Robo0_6_Val00.Image, _
                            New Rectangle(New Point(CType(ch_Teki1_1_D_V3_Val0_0_0_x(i, j) - 27, Integer), _
                                                    CType(ch_Teki1_1_D_V3_Val0_0_0_y(i, j) - 11, Integer)), _
                                          New Size(54, 22)), _
                            New Rectangle(0, 0, 54, 22), _
                            GraphicsUnit.Pixel) 'GraphicsUnit.Pixel:ピクセル単位の座標で指定

                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

        End If

    End Sub

    'Put
    Private Sub InitTeki1_1_MJ_D_V3_Val0_0_0()

        ' Resets every MJ slot of every shooter to the same parked state used after leaving the
        ' screen: position (3830, 355), zero speed, heading and timers, and inactive. It then
        ' zeroes each shooter's spawn counter.
        Dim i, j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 59
                ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) = 3830.0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) = 355.0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(i, j) = 0.0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_D_V3_Val0_0_0_active(i, j) = 0
            Next
            ' The counter reset sits outside the slot loop because there is one spawn counter per
            ' shooter, not per slot.
            ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' Spawns MJ bullet (Kazu0, Kazu1) only if that slot is inactive, so a bullet still in flight
    ''' is never restarted. The position is set only for the last shooter, by the same formula in
    ''' stages 1 and 2. Speeds, timers and flags are reset and the slot is activated for any
    ''' shooter.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants reduce to x = Px - 4 + 350·cos(180 - R) and y = Py + 141 - 3R
                    ' + 350·sin(180 - R), where R is ch_Teki1_1_Rtk1_2 in degrees. With R = 0 the
                    ' bullet starts at (Px - 354, Py + 141); with R = 10, cos 170 ≈ -0.985 and sin
                    ' 170 ≈ 0.174 give about (Px - 349, Py + 172).
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 350.0 * Math.Cos((180 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 350.0 * Math.Sin((180 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 350.0 * Math.Cos((180 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 350.0 * Math.Sin((180 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            ' Equal speeds of 14 make each step 14 pixels long along heading dr.
            ch_Teki1_1_MJ_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ' drt starts at 0, so the first move step raises it to 1 and the pattern routine sets
            ' dr to the group's base heading before the bullet first moves. The heading left from
            ' the slot's previous flight is therefore never used, even though dr is not reset
            ' here.
            ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Fires slot ie1 alone on counter tick 5 + 5·ie1: slot 0 on tick 5, slot 19 on tick 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then Call PutTeki1_1_MJ_D_V3_Val0_0_0(Kazu0, ie1)

    End Sub

    ''' <summary>
    ''' Uses the same timing but fires slot ie1 together with 20 + ie1 and 40 + ie1, one bullet in
    ''' each of the three heading groups, so each volley is a three-way spread.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_MJ_D_V3_Val0_0_0(Kazu0, ie1)
            Call PutTeki1_1_MJ_D_V3_Val0_0_0(Kazu0, 20 + ie1)
            Call PutTeki1_1_MJ_D_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Only the last shooter in stages 1 and 2 does anything here. The counter rises before the
    ''' test, so ticks run 1 to 200. Volleys of three fire on ticks 5, 10, ..., 100 (20 volleys, 60
    ''' slots), and ticks 101 to 200 are quiet. At 200 the counter returns to 0, so the next call
    ''' starts at 1 again.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_D_V3_Val0_0_0(ByVal Kazu0 As Integer)

        Dim i As Integer

        '中❶
        If m_Back_No = 1 And Kazu0 = ch_Teki1_1_MAX Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) += 1
            ' Looping ie1 over 0 to 19 checks all 20 volley times on every tick; at most one
            ' matches a given counter value.
            For i = 0 To 19
                Call Set_Put3_Teki1_1_MJ_D_V3_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) = 0
        End If

        '中❶
        If m_Back_No = 2 And Kazu0 = ch_Teki1_1_MAX Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) += 1
            For i = 0 To 19
                Call Set_Put3_Teki1_1_MJ_D_V3_Val0_0_0(Kazu0, i)
            Next
            If ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub

    ''' <summary>
    ''' Holds a fixed heading: while drt is 1 to 300, dr is set to Suuji1 degrees converted to
    ''' radians.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' Resetting to 0 means the caller's next increment brings drt back to 1, so the cycle is
        ' 301 steps long.
        If ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Steers with a turn. For timer steps 1 to 5, dr is set to Suuji1 degrees; from step 6 to 300
    ''' it changes by Suuji2 degrees per step; after step 301 the next step snaps it back to Suuji1.
    ''' With Suuji1 = 180 and Suuji2 = -0.8, the heading reaches 89.6 degrees (about straight down
    ''' on screen) after 113 turning steps, at step 118, and -56 degrees by step 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)

        If ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Moves the MJ bullets. Only the last shooter is steered, in both stages with the 8-degree
    ''' spread and -0.8 per step. The move, off-screen parking and player hit test match the D
    ''' family.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_D_V3_Val0_0_0()

        Dim i, j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 59
                If ch_Teki1_1_MJ_D_V3_Val0_0_0_active(i, j) = 1 Then

                    '中❶
                    If m_Back_No = 1 Then
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(i, j) += 1
                            ' The slot groups line up with Set_Put3's ie1, 20 + ie1 and 40 + ie1,
                            ' so each volley's three bullets leave at 180, 188 and 172 degrees:
                            ' straight left, slightly up and slightly down.
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 180, -0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 188, -0.8)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 172, -0.8)
                            End If
                        End If
                    End If

                    '中❶
                    If m_Back_No = 2 Then
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 180, -0.8)
                            End If
                            If j >= 20 And j <= 39 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 188, -0.8)
                            End If
                            If j >= 40 And j <= 59 Then
                                Call MovePtnTeki1_1_MJ_D_V3_Val0_0_0_n56(i, j, 172, -0.8)
                            End If
                        End If
                    End If

                    ' On the first move of a slot-20 bullet the heading is 188 degrees, so x
                    ' changes by 14·cos 188 ≈ -13.9 and y by 14·sin 188 ≈ -1.9, moving left and
                    ' up.
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) += ch_Teki1_1_MJ_D_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) += ch_Teki1_1_MJ_D_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(i, j))

                    ' Parking at the coordinates InitTeki1_1_MJ_D_V3_Val0_0_0 uses and clearing
                    ' active lets PutTeki1_1_MJ_D_V3_Val0_0_0 refill this slot on a later volley.
                    If ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) <= -60.0 Or ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) >= 1340.0 Or
                       ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) <= -200.0 Or ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) >= 740.0 Then
                        ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) = 3830.0
                        ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) = 355.0
                        ch_Teki1_1_MJ_D_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_D_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_D_V3_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit box is the same as for the D family and is checked against
                    ' ch_Jiki1_1_Px and ch_Jiki1_1_Py after the move, so a hit uses this step's
                    ' new position.
                    If ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) > 0.0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_D_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_D_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next

    End Sub

#End Region

End Class
