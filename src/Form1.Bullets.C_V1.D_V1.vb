' Updates and draws two families of enemy bullets, C_V1 and D_V1, each held in parallel arrays
' indexed by enemy number (0 to ch_Teki1_1_MAX) and one of 20 bullet slots. For D_V1,
' InitTeki1_1_D_V1_Val0_0_0 parks every slot, and SetTeki1_1_D_V1_Val0_0_0 is called per enemy to
' advance a firing counter and place bullets through SetPtn5 and PutTeki1_1_D_V1_Val0_0_0.
' MoveTeki1_1_D_V1_Val0_0_0 then steps those bullets. Each move routine bumps a per-bullet drt
' counter and lets its Ptn1 helper turn the heading dr by that counter. It then advances x and y
' along dr, parks bullets that leave the play area and flags a player hit through
' ch_Jiki1_1_BonBon. m_Back_No picks which enemy numbers take part and which sprite
' DrawTeki1_1_C_V1_Val0_0_0 uses.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    
    '---------------------------------------------------------------------------------------}
    'Private variable declared in Ch_Jiki1.ctl(BAS)                                        {
    '---------------------------------------------------------------------------------------}
    'Ch_Jiki1.ctl(BAS)内で定義されたプライベート変数
    'Ch_Jiki1.ctl(BAS)内の定数を定義されたプライベート定数
    '---------------------------------------------------------------------------------------}

    '{
    'Private variable declared in Ch_Teki1.ctl(BAS)                                        {
    '---------------------------------------------------------------------------------------}
    'Ch_Teki1.ctl(BAS)内で定義されたプライベート定数
    'Ch_Teki1.ctl(BAS)内の定数を定義されたプライベート定数
    'キャラクター用変数（配列）の領域を確保(ポインタ)
    '設定されたキャラクター形態に応じて異なる変数が配列定義されます
    'æ™‚é–“(ã‚«ã‚¦ãƒ³ãƒˆ)ï¼œâ€¹
    '---------------------------------------------------------------------------------------}
    'end
    ''' <summary>
    ''' Same stepping as the D version, but the turn rates are whole degrees.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Integer)
        ' drt is bumped by the caller before each call, so the first call sees 1 and snaps the
        ' heading to KakuDo0 degrees. Calls 4 to 13 turn it by KakuDo1 degrees each and 14 to 400
        ' by KakuDo2, and at 401 the counter drops back to 3 so the next call resumes the KakuDo1
        ' phase. With the caller's 180, -1, -1 the heading is 180 at drt 3, 170 at drt 13 and -217
        ' at drt 400. A drt of 0 leaves dr untouched.
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * (Math.PI) / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * (Math.PI) / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * (Math.PI) / 180
        End If
        If ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) = 3
        End If
    End Sub
    ''' <summary>
    ''' Walks every enemy and all 20 slots, and only active bullets are stepped and tested. In stage
    ''' 1 only bullets owned by enemy ch_Teki1_1_MAX are steered. All others, and every bullet under
    ''' any other m_Back_No, keep the heading they already have.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                'アクティブなら
                If ch_Teki1_1_C_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        'キャラクター個別
                        'ch_Teki1_1_C_V1_Val0_0
                        'x,y移動
                        If ie0 = ch_Teki1_1_MAX Then
                            ' The counter is advanced before Ptn1 so the steering phases start at
                            ' 1.
                            ch_Teki1_1_C_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_C_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -1, -1)
                            End If
                        End If
                    End If
                    'x,y移動
                    ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_V1_Val0_0_0_dx(ie0, ie1) * System.Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1))
                    ' Velocity is polar: dx and dy scale the cosine and sine of dr in radians.
                    ' With dr = π and dx = 9 a bullet moves 9 pixels left while y barely changes
                    ' (sin π ≈ 0). A positive sine moves it down, since screen y grows downward.
                    ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_V1_Val0_0_0_dy(ie0, ie1) * System.Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1))
                    '画面外に出たら非アクティブ
                    If ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) >= 1410 Or ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) >= 780 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_C_V1_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(ie0, ie1) = 0 '0=非アクティブ
                    End If
                    '当たりはんてい
                    If ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The test is skipped only when the player is not active and a bomb action
                        ' is already under way (BonBon nonzero).
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1 'ボムアクション中
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub
    ''' <summary>
    ''' Draws every active C_V1 bullet onto CanvasWork, only for m_Back_No 1 or 2, and each draw
    ''' builds its own Graphics and Matrix and disposes both. In stage 1, enemies 0 to 8 use the
    ''' 32x12 PicZak1_Val01 sprite and enemies 12 to 17 use the 32x14 PicZak2_Val00 sprite. In stage
    ''' 2, enemies 0 to 5 use the 38x16 PicZak1_1_0_Val00 sprite. Enemy numbers outside these ranges
    ''' are not drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim i0, i1 As Integer
        If m_Back_No = 1 Then
            'キャラクター個別
            'ch_Teki1_1_C_V1_Val0_0
            For i0 = 0 To 2
                For i1 = 0 To 19
                    'アクティブなら
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i0, i1) = 1 Then
                        Dim g As Graphics
                        Dim graphicsMatrix As New Drawing2D.Matrix
                        ' Rotation about the bullet's own position is 180 degrees plus dr in
                        ' degrees, rounded to whole degrees by CInt. A heading of dr = π gives
                        ' 360, so the sprite is drawn unrotated, while dr = 170° (about 2.967 rad)
                        ' gives 350.
                        graphicsMatrix.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val0_0_0_dr(i0, i1) * 180 / (Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1), ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix
                        ' The destination rectangle is centred on (x, y) by subtracting half the
                        ' 32x12 size, so the sprite spins around its middle. The source is the
                        ' top-left 32x12 of the sprite image.
                        g.DrawImage(PicZak1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1) - 16, ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1) - 6), New Size(32, 12)), New Rectangle(New Point(0, 0), New Size(32, 12)), GraphicsUnit.Pixel)
                        g.Dispose()
                        graphicsMatrix.Dispose()
                    End If
                Next i1
            Next i0
            For i0 = 3 To 8
                For i1 = 0 To 19
                    'アクティブなら
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i0, i1) = 1 Then
                        Dim g As Graphics
                        Dim graphicsMatrix As New Drawing2D.Matrix
                        graphicsMatrix.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val0_0_0_dr(i0, i1) * 180 / (Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1), ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix
                        g.DrawImage(PicZak1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1) - 16, ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1) - 6), New Size(32, 12)), New Rectangle(New Point(0, 0), New Size(32, 12)), GraphicsUnit.Pixel)
                        g.Dispose()
                        graphicsMatrix.Dispose()
                    End If
                Next i1
            Next i0
            For i0 = 12 To 17
                For i1 = 0 To 19
                    'アクティブなら
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i0, i1) = 1 Then
                        Dim g As Graphics
                        Dim graphicsMatrix As New Drawing2D.Matrix
                        graphicsMatrix.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val0_0_0_dr(i0, i1) * 180 / (Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1), ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix
                        ' Same centring for the 14-pixel-tall sprite, so y is offset by 7 instead
                        ' of 6.
                        If i0 >= 12 And i0 <= 17 Then g.DrawImage(PicZak2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1) - 16, ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1) - 7), New Size(32, 14)), New Rectangle(New Point(0, 0), New Size(32, 14)), GraphicsUnit.Pixel)
                        g.Dispose()
                        graphicsMatrix.Dispose()
                    End If
                Next i1
            Next i0
        End If
        If m_Back_No = 2 Then
            For i0 = 0 To 5
                For i1 = 0 To 19
                    'アクティブなら
                    If ch_Teki1_1_C_V1_Val0_0_0_active(i0, i1) = 1 Then
                        Dim g As Graphics
                        Dim graphicsMatrix As New Drawing2D.Matrix
                        graphicsMatrix.RotateAt(CInt(180 + ch_Teki1_1_C_V1_Val0_0_0_dr(i0, i1) * 180 / (Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1), ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = graphicsMatrix
                        ' The larger 38x16 sprite is centred with offsets 19 and 8.
                        g.DrawImage(PicZak1_1_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(i0, i1) - 19, ch_Teki1_1_C_V1_Val0_0_0_y(i0, i1) - 8), New Size(38, 16)), New Rectangle(New Point(0, 0), New Size(38, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        graphicsMatrix.Dispose()
                    End If
                Next i1
            Next i0
        End If
    End Sub

    ''' <summary>
    ''' Puts every slot of every enemy, 0 through ch_Teki1_1_MAX, into the same parked state Move
    ''' uses for off-screen bullets: position (3830, 355), no speed, heading 0, counters cleared and
    ''' inactive. It also zeroes each enemy's firing counter so Set starts a fresh cycle.
    ''' </summary>
    Private Sub InitTeki1_1_D_V1_Val0_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_D_V1_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_D_V1_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_D_V1_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub


    ''' <summary>
    ''' Places bullet Kazu1 of enemy Kazu0 only when that slot is inactive, so a bullet still in
    ''' flight is never overwritten and that firing is simply skipped. The spawn point is an offset
    ''' from the enemy position ch_Teki1_1_Px/Py chosen by stage and enemy number. If Kazu0 matches
    ''' no branch, the slot keeps its previous position but is still activated.
    ''' </summary>
    Private Sub PutTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 >= 0 And Kazu0 <= 2 Then
                    ' Stage 1, enemies 0 to 2: x = Px - 9, y = Py + 27.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) - (24)
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) + (12)
                End If
                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ' Enemies 25 to 28: x = Px - 10, y = Py + 45.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) - (25)
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) + (30)
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' For enemy ch_Teki1_1_MAX the spawn lies on a circle of radius 326 at 174
                    ' degrees plus twice (Rt1_4 - Rt1_5 - Rt1_6 + Rt1_7). The circle's centre is
                    ' offset by the fixed terms (+391 in x, -55 in y) and, in x, by
                    ' ch_Jiki1_1_Shot1_1_MAX and 9 * Rt1_2. With all those terms at 0, cos 174° ≈
                    ' -0.995 and sin 174° ≈ 0.105, giving x ≈ Px + 67 and y ≈ Py - 21.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9 * ch_Teki1_1_Rt1_2(Kazu0)) + (526) + 326 * Math.Cos(((174) + ((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * (Math.PI) / 180))
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (127) - (15) + (87) + 326 * Math.Sin(((174) + ((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * (Math.PI) / 180))
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 0 And Kazu0 <= 5 Then
                    ' Stage 2, enemies 0 to 5: base x = Px - 2 and y = Py + 39, shifted by the
                    ' enemy's Rt1_2, Rt1_3, Rt1_4 and Rt1_5 values. For example, Rt1_4 = 10 with
                    ' the others 0 moves the spawn 36 pixels right.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (13) + (11) - 1.5 * ch_Teki1_1_Rt1_2(Kazu0) - 1.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.6 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (25) - 1.2 * ch_Teki1_1_Rt1_5(Kazu0) + 14
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Identical to the stage 1 formula for ch_Teki1_1_MAX.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9 * ch_Teki1_1_Rt1_2(Kazu0)) + (526) + 326 * Math.Cos(((174) + ((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * (Math.PI) / 180))
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (127) - (15) + (87) + 326 * Math.Sin(((174) + ((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0))) * (Math.PI) / 180))
                End If
            End If
            ' Every new bullet starts at speed 9 on both axes heading π, which is 9 pixels left
            ' per step. drt starts at 0, so Move's first increment gives 1 and Ptn1 begins with
            ' its snap phase.
            ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
            ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 'アクティブ
        End If
    End Sub
    ''' <summary>
    ''' Fires slot i when the enemy's counter equals 5 * i, spacing the slots 5 counts apart; for
    ''' example, slot 3 fires at count 15.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_D_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Advances the firing counter of enemy Kazu0 once per call in stage 1 or 2, then offers every
    ''' slot to SetPtn5 for the enemies that fire in that stage. The counter is incremented before
    ''' the check and reset to 0 once it reaches 95, so it runs 1 to 95 per cycle. Slot 19 fires at
    ''' 95 and the cycle then restarts.
    ''' </summary>
    Private Sub SetTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No = 1 Then
            ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) += 1
            ' And binds tighter than Or, so this reads as enemies 0 to 2, or 25 to 28, or exactly
            ' ch_Teki1_1_MAX.
            If Kazu0 >= 0 And Kazu0 <= 2 Or Kazu0 >= 25 And Kazu0 <= 28 Or Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19
                    SetPtn5Teki1_1_D_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) += 1
            If Kazu0 >= 0 And Kazu0 <= 5 Or Kazu0 = ch_Teki1_1_MAX Then
                For i = 0 To 19
                    SetPtn5Teki1_1_D_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the phase schedule of the C_V1 helper but takes fractional turn rates. At -0.8 the
    ''' heading goes from 180 to 172 by drt 13 and to about -137.6 by drt 400, after which drt wraps
    ''' to 3 and the turning continues.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        If ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * (Math.PI) / 180
        End If
        If ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * (Math.PI) / 180
        End If
        If ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * (Math.PI) / 180
        End If
        If ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) = 3
        End If
    End Sub
    ''' <summary>
    ''' Steps every active D_V1 bullet, with the turn rate set by stage and owning enemy. Stage 1
    ''' turns -0.8 degrees per step for enemies 0 to 2, -0.6 for 25 to 28 and -0.2 for
    ''' ch_Teki1_1_MAX. Stage 2 turns -0.9 for enemies 0 to 5 and -0.2 for ch_Teki1_1_MAX. Enemies
    ''' in no branch keep a straight course.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V1_Val0_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                'アクティブなら
                If ch_Teki1_1_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        'キャラクター個別
                        If ie0 >= 0 And ie0 <= 2 Then
                            'XY軸移動1
                            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -0.8, -0.8)
                            End If
                        End If
                        If ie0 >= 25 And ie0 <= 28 Then
                            'XY軸移動1
                            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -0.6, -0.6)
                            End If
                        End If
                        If ie0 = ch_Teki1_1_MAX Then
                            'XY軸移動1
                            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -0.2, -0.2)
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If ie0 >= 0 And ie0 <= 5 Then
                            'XY軸移動1
                            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -0.9, -0.9)
                            End If
                        End If
                        If ie0 = ch_Teki1_1_MAX Then
                            'XY軸移動1
                            ch_Teki1_1_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MoveTeki1_1_D_V1_Val0_0_0_Ptn1(ie0, ie1, 180, -0.2, -0.2)
                            End If
                        End If
                    End If
                    ' Same polar step as the C_V1 move. A -0.2 rate turns only 2 degrees over drt
                    ' 4 to 13, so those bullets curve far more gently than the -0.9 ones, which
                    ' turn 9 degrees.
                    ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_D_V1_Val0_0_0_dx(ie0, ie1) * System.Math.Cos(ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_D_V1_Val0_0_0_dy(ie0, ie1) * System.Math.Sin(ch_Teki1_1_D_V1_Val0_0_0_dr(ie0, ie1))
                    '画面外に出たら非アクティブ
                    If ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) >= 1410 Or ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) >= 780 Then
                        ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) = 3830 'X
                        ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) = 355 'Y
                        ch_Teki1_1_D_V1_Val0_0_0_dx(ie0, ie1) = 0 'X移動
                        ch_Teki1_1_D_V1_Val0_0_0_dy(ie0, ie1) = 0 'Y移動
                        ch_Teki1_1_D_V1_Val0_0_0_active(ie0, ie1) = 0 '0=非アクティブ
                    End If
                    '当たりはんてい
                    If ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Same player hit test as in the C_V1 move, and the bullet remains active
                        ' after setting the bomb flag.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_D_V1_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_D_V1_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub
End Class
