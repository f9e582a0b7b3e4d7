' Fires, moves, retires, hit-tests and draws two families of enemy bullets stored in parallel 2D
' arrays, indexed by enemy row (0 to ch_Teki1_1_MAX) and one of 140 slots. For the MJ_C_V7 family,
' Init parks every slot. Set is then called with a row and advances that row's counter, and
' Set_Put3 arms seven-slot volleys through Put. Move then steers, advances, retires and hit-tests
' each active slot. The D_V7 family follows the same move shape and has a rotated-sprite draw
' routine for rows 46 and ch_Teki1_1_MAX. Spawn positions, steering and drawing apply only when
' m_Back_No is 1 or 2, and a slot is live while its active flag is 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'bitmapイメージ用

    Private Sub MoveTeki1_1_D_V7_Val0_0_0()

        Dim Counter0 As Integer
        Dim Counter1 As Integer

        ' Each active slot in every row is handled in a fixed order: steer (rows 46 and
        ' ch_Teki1_1_MAX only), advance, retire if off screen, then hit-test against the player.
        For Counter0 = 0 To ch_Teki1_1_MAX '最大Teki数
            For Counter1 = 0 To 139
                If ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then
                    ' The m_Back_No 1 and 2 branches are identical. In other rows drt is not
                    ' advanced and dr keeps whatever heading it already holds.
                    If m_Back_No = 1 Then
                        If Counter0 = 46 Or Counter0 = ch_Teki1_1_MAX Then
                            ' drt is bumped before the pattern call, so the pattern always sees
                            ' this frame's advanced timer value.
                            ch_Teki1_1_D_V7_Val0_0_0_drt(Counter0, Counter1) += 1
                            ' The 140 slots form seven groups of 20. Each group gets its own base
                            ' angle in degrees (180, 186, 174, 192, 168, 198, 162, steps of 6
                            ' either side of 180) and the same turn value -1.1.
                            If Counter1 >= 0 And Counter1 <= 19 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 180, -1.1)
                            If Counter1 >= 20 And Counter1 <= 39 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 186, -1.1)
                            If Counter1 >= 40 And Counter1 <= 59 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 174, -1.1)
                            If Counter1 >= 60 And Counter1 <= 79 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 192, -1.1)
                            If Counter1 >= 80 And Counter1 <= 99 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 168, -1.1)
                            If Counter1 >= 100 And Counter1 <= 119 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 198, -1.1)
                            If Counter1 >= 120 And Counter1 <= 139 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 162, -1.1)
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If Counter0 = 46 Or Counter0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_D_V7_Val0_0_0_drt(Counter0, Counter1) += 1
                            If Counter1 >= 0 And Counter1 <= 19 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 180, -1.1)
                            If Counter1 >= 20 And Counter1 <= 39 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 186, -1.1)
                            If Counter1 >= 40 And Counter1 <= 59 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 174, -1.1)
                            If Counter1 >= 60 And Counter1 <= 79 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 192, -1.1)
                            If Counter1 >= 80 And Counter1 <= 99 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 168, -1.1)
                            If Counter1 >= 100 And Counter1 <= 119 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 198, -1.1)
                            If Counter1 >= 120 And Counter1 <= 139 Then MovePtnTeki1_1_D_V7_Val0_0_0_n56(Counter0, Counter1, 162, -1.1)
                        End If
                    End If

                    ' dx and dy scale the cosine and sine of heading dr (radians), so equal values
                    ' give a straight step along dr. Example: dr = π with dx = dy = 14 moves x by
                    ' -14 and y by about 0.
                    ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) += ch_Teki1_1_D_V7_Val0_0_0_dx(Counter0, Counter1) * Math.Cos(ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1))
                    ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) += ch_Teki1_1_D_V7_Val0_0_0_dy(Counter0, Counter1) * Math.Sin(ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1))

                    ' A slot outside x -60..1340 or y -200..740 is parked at (3830, 355) with zero
                    ' speed and marked inactive, so from the next frame the loops skip it.
                    If ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) <= -60 Or ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) >= 1340 Or ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) <= -200 Or ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) >= 740 Then

                        ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) = 3830
                        ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) = 355
                        ch_Teki1_1_D_V7_Val0_0_0_dx(Counter0, Counter1) = 0
                        ch_Teki1_1_D_V7_Val0_0_0_dy(Counter0, Counter1) = 0
                        ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 0
                    End If

                    ' The hit test still runs in the frame a slot is parked. A parked x of 3830
                    ' lands in the box only if ch_Jiki1_1_Px is between 3760 and 3800.
                    If ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) > 0 Then
                        ' The check applies while ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is
                        ' still 0. A hit only sets BonBon to 1 and leaves the bullet active.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20 pixels offset from the player position. With
                            ' the player at (100, 300), bullets with x 130..170 and y 320..340
                            ' hit.
                            If ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws only rows 46 and ch_Teki1_1_MAX, each with its own sprite rotated about the bullet
    ''' point. Both m_Back_No branches draw the same way, and nothing is drawn for other values.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V7_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim Counter0 As Integer
        Dim Counter1 As Integer

        If m_Back_No = 1 Then
            For Counter0 = 46 To 46
                For Counter1 = 0 To 139
                    If ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then

                        '回転をセット
                        Dim Piv_Matrix2 As New Drawing2D.Matrix
                        ' The rotation is heading plus 180 degrees, rounded to whole degrees by
                        ' CInt. dr = π gives 360, so the sprite is unrotated, while dr = 0 turns
                        ' it half a turn.
                        Piv_Matrix2.RotateAt(CInt(180 + (ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1) * 180 / Math.PI)), New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1), ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1)))

                        '描画範囲の作成 
                        Dim ptgr As Graphics = Graphics.FromImage(CanvasWork)
                        ' A separate Graphics per bullet keeps each rotation confined to one
                        ' sprite, and it and the matrix are disposed right after the draw. Since \
                        ' binds tighter than -, y - 18 \ 2 is y - 9, so the 54x18 sprite's
                        ' top-left sits 29 left of and 9 above the pivot.
                        ptgr.Transform = Piv_Matrix2

                        '描画範囲の作成 | image to graphics 
                        ptgr.DrawImage(PicZak4_Robo0_0_Val04.Image, New Rectangle(New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) - 29, ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) - 18 \ 2), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
                        ptgr.Dispose()
                        Piv_Matrix2.Dispose()
                    End If
                Next
            Next

            ' The last row uses the PicZak4_Robo0_0_Val07 sprite instead of Val04.
            For Counter0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Counter1 = 0 To 139
                    If ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then

                        '回転をセット
                        Dim Piv_Matrix2 As New Drawing2D.Matrix
                        Piv_Matrix2.RotateAt(CInt(180 + (ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1) * 180 / Math.PI)), New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1), ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1)))

                        '描画範囲の作成 
                        Dim ptgr As Graphics = Graphics.FromImage(CanvasWork)
                        ' Here the 62x24 sprite is placed at x - 31 and y - 12, centering it on
                        ' the bullet point, which is also the rotation pivot.
                        ptgr.Transform = Piv_Matrix2

                        '描画範囲の作成 | image to graphics 
                        ptgr.DrawImage(PicZak4_Robo0_0_Val07.Image, New Rectangle(New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) - 62 \ 2, ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) - 24 \ 2), New Size(62, 24)), New Rectangle(New Point(0, 0), New Size(62, 24)), GraphicsUnit.Pixel)
                        ptgr.Dispose()
                        Piv_Matrix2.Dispose()
                    End If
                Next
            Next
        End If

        ' Same drawing as the m_Back_No = 1 branch.
        If m_Back_No = 2 Then
            For Counter0 = 46 To 46
                For Counter1 = 0 To 139
                    If ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then

                        '回転をセット
                        Dim Piv_Matrix2 As New Drawing2D.Matrix
                        Piv_Matrix2.RotateAt(CInt(180 + (ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1) * 180 / Math.PI)), New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1), ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1)))

                        '描画範囲の作成 
                        Dim ptgr As Graphics = Graphics.FromImage(CanvasWork)
                        ptgr.Transform = Piv_Matrix2

                        '描画範囲の作成 | image to graphics 
                        ptgr.DrawImage(PicZak4_Robo0_0_Val04.Image, New Rectangle(New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) - 29, ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) - 18 \ 2), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
                        ptgr.Dispose()
                        Piv_Matrix2.Dispose()
                    End If
                Next
            Next

            For Counter0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Counter1 = 0 To 139
                    If ch_Teki1_1_D_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then

                        '回転をセット
                        Dim Piv_Matrix2 As New Drawing2D.Matrix
                        Piv_Matrix2.RotateAt(CInt(180 + (ch_Teki1_1_D_V7_Val0_0_0_dr(Counter0, Counter1) * 180 / Math.PI)), New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1), ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1)))

                        '描画範囲の作成 
                        Dim ptgr As Graphics = Graphics.FromImage(CanvasWork)
                        ptgr.Transform = Piv_Matrix2

                        '描画範囲の作成 | image to graphics 
                        ptgr.DrawImage(PicZak4_Robo0_0_Val07.Image, New Rectangle(New Point(ch_Teki1_1_D_V7_Val0_0_0_x(Counter0, Counter1) - 62 \ 2, ch_Teki1_1_D_V7_Val0_0_0_y(Counter0, Counter1) - 24 \ 2), New Size(62, 24)), New Rectangle(New Point(0, 0), New Size(62, 24)), GraphicsUnit.Pixel)
                        ptgr.Dispose()
                        Piv_Matrix2.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks every slot of every row at (3830, 355) with zero speed, heading and timers, inactive,
    ''' and zeroes each row's volley counter. After it, the first Set call for a row makes that
    ''' counter 1.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_C_V7_Val0_0_0()

        Dim Counter0 As Integer
        Dim Counter1 As Integer

        For Counter0 = 0 To ch_Teki1_1_MAX
            For Counter1 = 0 To 139
                ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) = 3830 '横　Position
                ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) = 355 '縦　Position
                ch_Teki1_1_MJ_C_V7_Val0_0_0_dx(Counter0, Counter1) = 0 '横　移動量
                ch_Teki1_1_MJ_C_V7_Val0_0_0_dy(Counter0, Counter1) = 0 '縦　移動量
                ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(Counter0, Counter1) = 0 '移動角度
                ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(Counter0, Counter1) = 0 '移動角度タイマー
                ch_Teki1_1_MJ_C_V7_Val0_0_0_acnt(Counter0, Counter1) = 0 'アニメカウント
                ch_Teki1_1_MJ_C_V7_Val0_0_0_stf(Counter0, Counter1) = 0 'スタンバイ
                ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon(Counter0, Counter1) = 0 'ボワンボワン
                ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon_cnt(Counter0, Counter1) = 0 'ボワンボワンカウント
                ch_Teki1_1_MJ_C_V7_Val0_0_0_active(Counter0, Counter1) = 0 'アクティブ
            Next

            ' cnt is one counter per row, not per slot; it drives volley timing in Set.
            ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Counter0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Arms one slot only if it is inactive, so calling it again for a live slot does nothing.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Only rows 42–46 and ch_Teki1_1_MAX get a spawn position. For other rows the slot
                ' keeps the x and y it already holds, which after Init or retirement is (3830,
                ' 355).
                If Kazu0 >= 42 And Kazu0 <= 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The spawn point lies 516 pixels from a center derived from the enemy
                    ' position, in the direction 180 + (-2·Rt1_4 + 2·Rt1_5 + 2·Rt1_6 - 2·Rt1_7)
                    ' degrees. Example: with those Rt terms all 0 the angle is 180, cos is -1 and
                    ' sin is 0. That gives x = Px - ch_Jiki1_1_Shot1_1_MAX - 9·Rt1_2 - 125 and y =
                    ' Py - 100.
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 * 45 - ch_Jiki1_1_Shot1_1_MAX + 5 * 18 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 516 * Math.Cos((180 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 42 + 516 * Math.Sin((180 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180)
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 42 And Kazu0 <= 46 Or Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 * 45 - ch_Jiki1_1_Shot1_1_MAX + 5 * 18 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 516 * Math.Cos((180 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180)
                    ' Same formula 4 pixels lower, so the all-zero example gives y = Py - 96.
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 42 + 4 + 516 * Math.Sin((180 + (-2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 2 * ch_Teki1_1_Rt1_6(Kazu0) - 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI / 180)
                End If
            End If

            ' Speed 14 on both axes moves the bullet 14 pixels per frame along the heading Move
            ' sets. drt 0 lets Move's first increment reach 1 and apply that heading.
            ch_Teki1_1_MJ_C_V7_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_C_V7_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_C_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf, acnt and the bonbon fields are set here and in Init, but Move in this file
            ' reads none of them.
            ch_Teki1_1_MJ_C_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Arms the single slot ie1 when the row counter equals 5 + 5·ie1; for ie1 = 3 that is count
    ''' 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Arms seven slots, one per 20-slot group (ie1, 20+ie1 … 120+ie1), at count 5 + 5·ie1. Since
    ''' each group gets its own base angle in Move, each volley spreads as a seven-way fan.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_MJ_C_V7_Val0_0_0(Kazu0, 120 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Advances one row's counter and lets Set_Put3 fire on matches. With ie1 0..19 the volleys
    ''' fall on counts 5, 10 … 100, giving 20 volleys of seven bullets every 5 calls, then nothing
    ''' until the counter wraps at 200.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_C_V7_Val0_0_0(ByVal Kazu0 As Integer)

        Dim Counter0 As Integer

        If m_Back_No = 1 Then
            ' Under m_Back_No 1, rows 29 and 38–41 also count and arm slots, but Put positions
            ' only rows 42–46 and ch_Teki1_1_MAX.
            If Kazu0 = 29 Or (Kazu0 >= 38 And Kazu0 <= 41) Or (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) += 1

                For Counter0 = 0 To 19
                    Set_Put3_Teki1_1_MJ_C_V7_Val0_0_0(Kazu0, Counter0)
                Next

                ' Resetting at 200 keeps the counter in 1..200 so the next call restarts the cycle
                ' at 1; no volley matches 200 itself.
                If ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 2 Then
            ' Under m_Back_No 2, only rows 42–46 and ch_Teki1_1_MAX count and arm slots.
            If Kazu0 >= 42 And Kazu0 <= 46 Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) += 1

                For Counter0 = 0 To 19
                    Set_Put3_Teki1_1_MJ_C_V7_Val0_0_0(Kazu0, Counter0)
                Next

                If ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    'n25_n28の時（打ち消し、左回転）
    Private Sub MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        ' For drt 1..300 dr is set to Suuji1 degrees in radians every frame, so a changing Suuji1
        ' re-aims the bullet each frame. At 301 drt returns to 0 and dr is left unchanged that
        ' frame. Move's next increment makes drt 1 again, so the heading keeps being refreshed.
        If ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

    'n56の時（数字を何回でも指定可能、方向固定）
    Private Sub MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        ' For drt 1..5 the heading is set to Suuji1 degrees; from 6 to 300 Suuji2 degrees are
        ' added each frame, curving the path. At 301 drt returns to 0, so the next cycle snaps
        ' back to Suuji1. Example: Suuji1 180 and Suuji2 -1.1 hold 180 for frames 1–5, then 295
        ' turns of -1.1 reach -144.5 degrees at drt 300.
        If ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        If ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Uses the same per-frame order as the D_V7 mover, but only rows 42–46 and ch_Teki1_1_MAX are
    ''' steered.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_C_V7_Val0_0_0()

        Dim Counter0 As Integer
        Dim Counter1 As Integer

        For Counter0 = 0 To ch_Teki1_1_MAX '最大Teki数
            For Counter1 = 0 To 139
                If ch_Teki1_1_MJ_C_V7_Val0_0_0_active(Counter0, Counter1) = 1 Then
                    If m_Back_No = 1 Then
                        ' Each 20-slot group gets a fixed offset from 180 (0, +8, -8, +16, -16,
                        ' +24, -24 degrees) plus the same Rt term Put uses for the spawn
                        ' direction. The fan therefore follows the current Rt values each frame.
                        ' Example: with an Rt term of 10, group 60..79 heads 206 degrees.
                        If Counter0 >= 42 And Counter0 <= 46 Or Counter0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(Counter0, Counter1) += 1
                            If Counter1 >= 0 And Counter1 <= 19 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 180 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 20 And Counter1 <= 39 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 188 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 40 And Counter1 <= 59 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 172 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 60 And Counter1 <= 79 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 196 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 80 And Counter1 <= 99 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 164 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 100 And Counter1 <= 119 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 204 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 120 And Counter1 <= 139 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 156 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If Counter0 >= 42 And Counter0 <= 46 Or Counter0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(Counter0, Counter1) += 1
                            If Counter1 >= 0 And Counter1 <= 19 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 180 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 20 And Counter1 <= 39 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 188 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 40 And Counter1 <= 59 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 172 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 60 And Counter1 <= 79 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 196 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 80 And Counter1 <= 99 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 164 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 100 And Counter1 <= 119 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 204 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                            If Counter1 >= 120 And Counter1 <= 139 Then MovePtnTeki1_1_MJ_C_V7_Val0_0_0_n25_28(Counter0, Counter1, 156 + (-2 * ch_Teki1_1_Rt1_4(Counter0) + 2 * ch_Teki1_1_Rt1_5(Counter0) + 2 * ch_Teki1_1_Rt1_6(Counter0) - 2 * ch_Teki1_1_Rt1_7(Counter0)))
                        End If
                    End If

                    ' At speed 14 and a heading of 188 degrees, each frame moves x by about -13.86
                    ' and y by about -1.95.
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) += ch_Teki1_1_MJ_C_V7_Val0_0_0_dx(Counter0, Counter1) * Math.Cos(ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(Counter0, Counter1))
                    ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) += ch_Teki1_1_MJ_C_V7_Val0_0_0_dy(Counter0, Counter1) * Math.Sin(ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(Counter0, Counter1))

                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) <= -60 Or ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) >= 1340 Or ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) <= -200 Or ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) >= 740 Then
                        '画面外にきたら、アクティブを偽に設定
                        ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) = 3830
                        ' These parking values match Init, so a retired slot looks the same to Put
                        ' as an untouched one.
                        ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) = 355
                        ch_Teki1_1_MJ_C_V7_Val0_0_0_dx(Counter0, Counter1) = 0
                        ch_Teki1_1_MJ_C_V7_Val0_0_0_dy(Counter0, Counter1) = 0
                        ch_Teki1_1_MJ_C_V7_Val0_0_0_active(Counter0, Counter1) = 0
                    End If

                    If ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_C_V7_Val0_0_0_x(Counter0, Counter1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_C_V7_Val0_0_0_y(Counter0, Counter1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub


End Class
