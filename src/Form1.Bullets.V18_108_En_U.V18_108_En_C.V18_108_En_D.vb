' Moves, hit-tests and draws rotated bullet sprites for the U and C groups, and resets the C and D
' groups, all kept in form-level arrays indexed by shooter row (0 to ch_Teki1_1_MAX) and one of
' 108 bullet slots. The C group has the full cycle. Init parks every slot, and each Set call
' advances a per-row counter and, at six fixed counts, has Put arm an 18-slot ring. Move steps
' active slots along their angle, retires any that leave the play area and tests the rest against
' a box around ch_Jiki1_1_Px/Py. Draw renders active slots with a sprite chosen by m_Back_No and
' row; Put only arms an inactive slot and Move is what frees one.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Advances every active U slot by one step, retires it once it leaves the play area, then
    ''' tests it against the box around the player position.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_U_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 107
                If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(i, j) = 1 Then
                    ' dx and dy scale cos and sin of dr, so a slot with dr = π moves 16 × cos(π) =
                    ' −16 in x and about 0 in y per call when dx = dy = 16.
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(i, j))
                    ' A slot is outside once x ≤ −60 or x ≥ 1340, or y ≤ −60 or y ≥ 780. The
                    ' 60-pixel margin lets a sprite leave the screen fully before it is freed.
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) >= 1340 Or _
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) >= 780 Then
                        ' A retired slot is parked at (3830, 355) with zero speed and active = 0,
                        ' so Move skips it and Put may reuse it.
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_U_Val0_0_0_active(i, j) = 0
                    End If
                    ' A slot retired just above still has x = 3830 > 0, so it also goes through
                    ' the hit test in this same pass, using the parked coordinates.
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) > 0 Then
                        ' The test is skipped only when ch_Jiki1_1_Active is not 1 and
                        ' ch_Jiki1_1_BonBon is not 0 at the same time.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is x from Px+20 to Px+50 and y from Py+30 to Py+70,
                            ' inclusive. With Px = 100 and Py = 200, a slot at (130, 250) sets
                            ' BonBon to 1 and one at (151, 250) does not.
                            If ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) <= (ch_Jiki1_1_Px + 50) Then
                                If ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) <= (ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Draws active U slots onto CanvasWork. Only rows 38–41 and 46 are drawn on background 1, and
    ''' only rows 16–19 on background 2; active slots in other rows still move but are not drawn
    ''' here.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_U_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim TempMat As System.Drawing.Drawing2D.Matrix
        Dim g As Graphics
        Dim gp As Point
        Dim gs As Size
        Dim i, j As Integer

        '敵の表示 .DrawImage(image, 表示位置, 表示する領域, GraphicsUnitの値)
        '敵の表示 .DrawImage(image, Rectangle型 , Rectangle型 , GraphicsUnitの値)
        If m_Back_No = 1 Then
            For i = 38 To 41
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(i, j) = 1 Then       '38<= i <=41 , active=1
                        TempMat = New Drawing2D.Matrix
                        ' The rotation pivot is the slot's own position, so the sprite turns in
                        ' place. The angle passed to RotateAt is (135 + dr) × 180 / π, rounded by
                        ' CInt.
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j))))
                        ' A fresh Graphics is made for each slot and given that slot's transform.
                        ' Disposing it after the draw keeps one slot's rotation from reaching the
                        ' next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        ' \ binds tighter than -, so this is x − 24 and y − 12. That centres the
                        ' 48×24 destination rectangle on (x, y), and the source rectangle takes
                        ' the top-left 48×24 pixels of the image.
                        gp = New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) - 48 \ 2, ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) - 24 \ 2)
                        gs = New Size(48, 24)
                        g.DrawImage(PicBoss1_2_1_Val01.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
            ' Row 46 uses its own 44×18 sprite, placed at x − 22 and y − 9.
            For i = 46 To 46
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(i, j) = 1 Then
                        TempMat = New Drawing2D.Matrix
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        gp = New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) - 44 \ 2, ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) - 18 \ 2)
                        gs = New Size(44, 18)
                        g.DrawImage(PicZak4_Robo0_4_Val02.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
        End If

        ' On background 2 the four rows 16–19 use a 46×16 sprite, centred at x − 23 and y − 8.
        If m_Back_No = 2 Then
            For i = 16 To 19
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_U_Val0_0_0_active(i, j) = 1 Then       '16<= i <=19 , active=1
                        TempMat = New Drawing2D.Matrix
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        gp = New Point(ch_Teki1_1_V18_108_En_U_Val0_0_0_x(i, j) - 46 \ 2, ch_Teki1_1_V18_108_En_U_Val0_0_0_y(i, j) - 16 \ 2)
                        gs = New Size(46, 16)
                        g.DrawImage(PicSt2_Sfs0_1_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Returns every C slot in rows 0 to ch_Teki1_1_MAX to an inactive state, parked at (3830, 360)
    ''' with all motion and state values at zero. It also clears each row's volley counter, so the
    ''' next Set call for a row starts its cycle from count 1.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_C_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 107
                ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of shooter row Kazu0: it places the slot near the shooter, gives it speed
    ''' and direction, and marks it active.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still active is left untouched, so a repeated call on a live slot does
        ' nothing.
        If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0 Then       '敵にカウント番号と移動量、向きを与える
            If m_Back_No = 1 Then
                If Kazu0 >= 0 And Kazu0 <= 37 Then
                    ' Small shooters (rows 0–37 on background 1, rows 0–15 on background 2) fire
                    ' from their own position offset by (15, 15).
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    ' For rows 38–41 the x offset is −418 − 2 × ch_Teki1_1_Rt1_10 and the y offset
                    ' is +15. With Rt1_10 = 3, x = Px − 424.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 - 235 - 2 * ch_Teki1_1_Rt1_10(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 129 + 144
                End If
                If Kazu0 = 46 Then
                    ' Row 46 fires from a point on a circle of radius 526. The angle is 180 + 2 ×
                    ' (Rt1_4 − Rt1_5 − Rt1_6 + Rt1_7) degrees. With all Rt values at 0 the angle
                    ' is 180°, cos = −1 and sin ≈ 0, giving x = Px − 135 − ch_Jiki1_1_Shot1_1_MAX
                    ' and y = Py − 100.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 526 + 526 * Math.Cos(((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI) / 180)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - 15 + 42 + 526 * Math.Sin(((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * Math.PI) / 180)
                End If
            End If

            If m_Back_No = 2 Then
                If Kazu0 >= 0 And Kazu0 <= 15 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 >= 16 And Kazu0 <= 19 Then
                    ' Rows 16–19 on background 2 fire from (Px − 183, Py + 15). A row outside
                    ' every listed range keeps whatever x and y the slot last held.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 58
                End If
            End If

            ' Every valid slot gets speed 16 on both axes. Move multiplies this by cos and sin of
            ' dr, so each step is 16 pixels long.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each block of 18 slots forms a full ring spaced 20° apart, starting at π. For
            ' example, slot 20 gets 20 × 2 = 40°, which gives 40π/180 + π ≈ 3.84 rad, while slot
            ' 27 (offset 9) gets 180° + π = 2π and moves straight right.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 0)) * Math.PI / 180) + Math.PI  'd_rad
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 18)) * Math.PI / 180) + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 36)) * Math.PI / 180) + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 54)) * Math.PI / 180) + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 72)) * Math.PI / 180) + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = ((20 * (Kazu1 - 90)) * Math.PI / 180) + Math.PI
            ' drt, acnt, stf and the bonbon fields are reset so a reused slot carries nothing over
            ' from its earlier flight.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Active is set last, after every other field has been written.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Advances the volley timer for shooter row Kazu0 and fires one 18-slot ring at each of the
    ''' counts 10, 15, 30, 35, 50 and 55.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer)
        ' Only rows that have a firing position in Put are accepted: rows 0–41 and 46 on
        ' background 1, and rows 0–19 on background 2. For any other row the counter does not
        ' advance.
        If (m_Back_No = 1 And ((Kazu0 >= 0 And Kazu0 <= 41) Or Kazu0 = 46)) Or (m_Back_No = 2 And (Kazu0 >= 0 And Kazu0 <= 19)) Then
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) += 1
            ' At count 10 slots 0–17 are armed, at 15 slots 18–35, and so on. Because Put skips
            ' active slots, a ring whose earlier shots are still on screen is only partly
            ' refilled.
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 10 Then
                For jj = 0 To 17
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 15 Then
                For jj = 18 To 35
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 30 Then
                For jj = 36 To 53
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 35 Then
                For jj = 54 To 71
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 50 Then
                For jj = 72 To 89
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 55 Then
                For jj = 90 To 107
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, jj)
                Next jj
            End If
            ' The counter goes back to 0 once it reaches 200, so the next call makes it 1 again
            ' and the six volleys repeat every 200 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the U move step, but on the C arrays: it steps each active slot, parks
    ''' it at (3830, 355) when it leaves −60..1340 by −60..780, and sets ch_Jiki1_1_BonBon on a hit.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_C_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 107
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j))
                    ' Any one of the four bounds is enough to retire the slot, because the
                    ' conditions are joined with Or.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) >= 1340 Or _
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) >= 780 Then
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit test needs x > 0, so a slot whose x is 0 or less is not tested.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) <= (ch_Jiki1_1_Px + 50) Then
                                If ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) <= (ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Draws active C slots onto CanvasWork, with the sprite chosen by background and shooter row.
    ''' The rotation, the per-slot Graphics and the centring work as in the U draw.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_C_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim TempMat As System.Drawing.Drawing2D.Matrix
        Dim g As Graphics
        Dim gp As Point
        Dim gs As Size
        Dim i, j As Integer

        '敵の表示 .DrawImage(image, 表示位置, 表示する領域, GraphicsUnitの値)
        '敵の表示 .DrawImage(image, Rectangle型 , Rectangle型 , GraphicsUnitの値)
        If m_Back_No = 1 Then      '現在の背景No...Mode-1,t<(Time A.)
            ' The row ranges below do not overlap, so at most one sprite is drawn for each slot.
            For i = 0 To 41
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        TempMat = New Drawing2D.Matrix
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        ' Rows 0–17 use a 32×10 sprite, centred at x − 16 and y − 5.
                        If i >= 0 And i <= 17 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 32 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 10 \ 2)
                            gs = New Size(32, 10)
                            g.DrawImage(PicZak1_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '0<= i <= 17 , active=1
                        If i >= 18 And i <= 24 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 34 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 12 \ 2)
                            gs = New Size(34, 12)
                            g.DrawImage(PicZak7_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '18<= i <= 24, active=1
                        If i >= 25 And i <= 28 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 34 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 14 \ 2)
                            gs = New Size(34, 14)
                            g.DrawImage(PicZak12_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '25<= i <= 28 , active=1
                        If i = 29 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 40 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 14 \ 2)
                            gs = New Size(40, 14)
                            g.DrawImage(PicBoss1_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    'i = 29 , active=1
                        If i >= 30 And i <= 37 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 34 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 14 \ 2)
                            gs = New Size(34, 14)
                            g.DrawImage(PicZak12_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '30<= i <= 37 , active=1
                        ' Rows 38–41 use a 50×22 sprite, centred at x − 25 and y − 11.
                        If i >= 38 And i <= 41 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 50 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 22 \ 2)
                            gs = New Size(50, 22)
                            g.DrawImage(PicBoss1_2_4_Val01.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '38<= i <=41 , active=1
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
            ' Row 46 gets its own loop with a 52×20 sprite. Rows 42–45 are not drawn on background
            ' 1.
            For i = 46 To 46
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        TempMat = New Drawing2D.Matrix
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 52 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 20 \ 2)
                        gs = New Size(52, 20)
                        g.DrawImage(PicZak4_Robo0_3_Val02.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
        End If

        ' On background 2 only rows 0–19 are drawn. These are the same rows that Set accepts on
        ' that background.
        If m_Back_No = 2 Then
            For i = 0 To 19
                For j = 0 To 107
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        TempMat = New Drawing2D.Matrix
                        TempMat.RotateAt(CInt(((180 - 45) + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = TempMat
                        ' Rows 0–15 use 34×12 and rows 16–19 use 44×16. Each is centred by
                        ' subtracting half its width and height from the slot position.
                        If i >= 0 And i <= 15 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 34 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 12 \ 2)
                            gs = New Size(34, 12)
                            g.DrawImage(PicZak1_1_0_Val01.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If    '0<= i <= 15 , active=1
                        If i >= 16 And i <= 19 Then
                            gp = New Point(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 44 \ 2, ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 16 \ 2)
                            gs = New Size(44, 16)
                            g.DrawImage(PicSt2_Sfs0_0_Val00.Image, New Rectangle(gp, gs), New Rectangle(New Point(0, 0), gs), GraphicsUnit.Pixel)
                        End If     '16<= i <= 19 , active=1
                        g.Dispose()
                        TempMat.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Resets all D slots and per-row counters in the same way the C init does, parking each slot
    ''' inactive at (3830, 360).
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_D_Val0_0_0()
        Dim i, j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 107
                ch_Teki1_1_V18_108_En_D_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_D_Val0_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_D_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

End Class
