' Handles three groups of enemy shots (D, U and C), each kept in parallel arrays indexed by enemy
' slot and shot slot 0 to 19. Init parks every shot off screen at (3830, 355), stopped and
' inactive, and zeroes the per-enemy counters. Set adds 1 to an enemy's counter on each call.
' Through SetPtn5, Put then launches shot slot i when that counter equals 5*i, placing it on a
' circle around the enemy and aiming it outward. Move advances each active shot along its heading
' dr, can bend that heading over time through Ptn1, retires shots that leave the play area, and
' raises ch_Jiki1_1_BonBon when a shot enters the player's hit box. Draw paints active shots
' rotated to their heading, and m_Back_No selects which enemy slots take part and with which
' geometry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '###############################################################################################
    '                        敵キャラクタの移動処理 1-1 逃げ弾 Val0
    '###############################################################################################

    Private Sub MoveTeki1_1_Hou_D_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double) '1:ホームへ帰る
        ' Steers one shot by its phase counter drt, which the caller increments just before each
        ' call, so the first call sees 1. For drt 1 to 3 the heading is fixed at KakuDo0 degrees.
        ' For drt 4 to 13 it turns by KakuDo1 degrees per call, and for drt 14 to 400 by KakuDo2
        ' degrees per call. Example with 180, -0.8, -0.8: calls 1 to 3 point the shot at 180
        ' degrees, and after call 13 it points at 172 degrees.
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ' Degrees are converted to radians because Move passes dr straight to Math.Cos and
            ' Math.Sin.
            ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' This test runs after the range tests, so the call that reaches 401 applies no turn.
        ' Setting drt to 3 rather than 0 means the caller's next increment gives 4, so the cycle
        ' resumes turning and does not snap back to KakuDo0.
        If ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(ie0, ie1) = 3
    End Sub

    '敵キャラ移動　すべての移動処理を定期的に管理する
    Private Sub MoveTeki1_1_Hou_D_V1_Val0_0_0()

        Dim Kazu0 As Integer
        ' Visits every enemy slot from 0 to ch_Teki1_1_MAX and all 20 shot slots, so each per-shot
        ' array must have at least these bounds.
        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To 19

                If ch_Teki1_1_Hou_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    '0:モノトーン背景シーン
                    If m_Back_No = 1 Then
                        ' In scene 1 only enemy slots 6 to 8 bend their shots. Every other slot
                        ' keeps the heading it was given at launch.
                        If Kazu0 >= 6 And Kazu0 <= 8 Then
                            '敵の動き
                            ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                ' Passing a negative turn makes dr shrink each call, which rotates
                                ' the path the opposite way from the U group's +0.8.
                                MoveTeki1_1_Hou_D_V1_Val0_0_0_Ptn1(Kazu0, Kazu1, 180, -0.8, -0.8)
                            End If
                        End If
                    End If

                    '共通
                    '移動の設定と移動範囲
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Hou_D_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' x and y use their own speeds with a shared heading. With dx = dy = 9 and dr
                    ' = pi, a shot moves 9 px left per call and its y barely changes. Because
                    ' screen y grows downward, a positive sine moves the shot down.
                    ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Hou_D_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    '敵キャラが画面範囲外に出ると初期化（無効にする）
                    If ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1410 Or ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then
                        ' A shot at or past x -130 or 1410, or y -60 or 780, is reset to the same
                        ' parked state Init uses. Clearing active to 0 lets Put reuse the slot.
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '敵のバレットと味方の当たり判定
                    If ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The hit test runs when the player's active flag is 1 or no hit has been
                        ' registered yet (BonBon is 0).
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px+20 to Px+50 in x and Py+30 to Py+70 in y,
                            ' bounds included. Example: with Px = 100 and Py = 200, a shot at
                            ' (130, 250) is inside and sets BonBon to 1.
                            If ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    'あたった
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next Kazu1
        Next Kazu0

    End Sub

    '敵キャラ表示　すべての移動処理を定期的に描画する
    Private Sub DrawTeki1_1_Hou_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' Drawing happens only in scene 2 and only for enemy slots 6 to 15. Active shots outside
        ' those conditions are still moved but are not painted here.
        Dim Kazu0 As Integer

        '2:高層ビル特殊シーン
        If m_Back_No = 2 Then
            For Kazu0 = 6 To 15
                Dim Kazu1 As Integer
                For Kazu1 = 0 To 19
                    If ch_Teki1_1_Hou_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        'ZAK
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is 180 plus the heading in degrees, rounded to whole
                        ' degrees, around the shot's own point. Example: dr = pi gives 360, so the
                        ' sprite is drawn unrotated while the shot flies left.
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        ' A new Graphics is made for each shot and disposed, together with the
                        ' matrix, after one draw, so one shot's transform never carries over to
                        ' the next.
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = mtx

                        ' Places the 36x20 destination rectangle so that it is centred on (x, y),
                        ' offset by half its width (18) and half its height (10).
                        Dim p As New System.Drawing.Point(CType(ch_Teki1_1_Hou_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 18, Integer), CType(ch_Teki1_1_Hou_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 10, Integer))
                        Dim sz As New System.Drawing.Size(36, 20)
                        Dim rcDest As New System.Drawing.Rectangle(p, sz)
                        Dim pt0 As New System.Drawing.Point(0, 0)
                        Dim sz0 As New System.Drawing.Size(36, 20)
                        ' Copies the top-left 36x20 pixels of the sprite image at the same size,
                        ' so nothing is scaled.
                        Dim rcSrc As New System.Drawing.Rectangle(pt0, sz0)
                        gr.DrawImage(PicZak1_1_3_Val00.Image, rcDest, rcSrc, GraphicsUnit.Pixel)
                        gr.Dispose()
                        mtx.Dispose()
                    End If
                Next Kazu1
            Next Kazu0
        End If

    End Sub

    '###############################################################################################
    '                        敵キャラクタの移動処理 1-UP　上にある　Val0
    '###############################################################################################

    Private Sub InitTeki1_1_Hou_U_V1_Val0_0_0()

        ' Returns every U shot to the parked, stopped and inactive state and clears each enemy's
        ' launch counter.
        Dim Kazu0 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To 19
                ' The park point x = 3830 lies far beyond the x >= 1410 bound that Move uses to
                ' retire shots.
                ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Hou_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            'cnt(Hyoji)を0にする
            ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

    '敵キャラ設定
    Private Sub PutTeki1_1_Hou_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is filled, so a shot still in flight is not restarted when its
        ' turn comes around again.
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '2:高層ビル特殊シーン
            If m_Back_No = 2 Then
                'キャラ設定
                'Initでfalse(0)にしているので現時点でのconnectはずっと0であることに注意
                If Kazu0 >= 6 And Kazu0 <= 8 Then
                    'ZAK
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 32 * Math.Cos((210 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180)
                    ' Shots from slots 6 to 8 use the angle 210 + 3*(Rt1_2 - Rt1_3 - Rt1_4 +
                    ' Rt1_5) degrees. They spawn 32 px from (Px+15, Py+15) along that angle and
                    ' take the same angle as their heading, so they fly straight outward. Example
                    ' with all Rt values at 0: the angle is 210 degrees, so the shot spawns at
                    ' about (Px-12.7, Py-1) and moves left and up.
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 40 + 32 * Math.Sin((210 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = (210 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180
                    End If
                End If
                ' EDA slots use 180 + (Rt1_2 + Rt1_3 - Rt1_4 - Rt1_5) with no factor of 3, on a 60
                ' px radius around (Px+45, Py-10). Example with all Rt values at 0: the shot
                ' spawns at (Px-15, Py-10) heading left.
                If Kazu0 >= 9 And Kazu0 <= 15 Then
                    'EDA
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60 + 60 * Math.Cos((180 + (ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) - ch_Teki1_1_Rt1_4(Kazu0) - ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 35 + 25 + 60 * Math.Sin((180 + (ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) - ch_Teki1_1_Rt1_4(Kazu0) - ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + (ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) - ch_Teki1_1_Rt1_4(Kazu0) - ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180
                    End If
                End If
                ' In scene 2 every launched shot gets speed 9 on both axes.
                ch_Teki1_1_Hou_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_Hou_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            End If


            '共通
            'bkは田舎シーンでは描画する際にfalse(0)の場合に有効   
            'connectについてはInitでfalse(0)にしているので現時点でのconnectはずっと0であることに注意
            ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0                                                          '移動タイプ
            ch_Teki1_1_Hou_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0                                                         'アクションカウンター1
            ' The active flag is set last, after all the other per-shot fields are ready.
            ch_Teki1_1_Hou_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1                                                          '敵キャラの当たったかのフラグ stf:1で有効 0で無効
            ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0                                                       '爆発数
            ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0                                                   '爆発フレームカウント
            ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1                                                       '有効：１　無効：０

        End If

    End Sub

    '５回に一度発射する
    Private Sub SetPtn5Teki1_1_Hou_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        ' Shot slot i launches on the call where the enemy's counter equals 5*i, so slots leave
        ' one every 5 calls. Example: slot 3 launches at a count of 15, and slot 19 at 95.
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_U_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    '敵キャラ設定
    Private Sub SetTeki1_1_Hou_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        '2:高層ビル特殊シーン
        If m_Back_No = 2 Then

            'キャラカウンタに1追加
            ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(Kazu0) += 1

            ' Only enemy slots 6 to 15 launch shots or have their counter wrapped here.
            If Kazu0 >= 6 And Kazu0 <= 15 Then

                Dim Kazu1 As Integer
                For Kazu1 = 0 To 19
                    '５回に一度発射する
                    SetPtn5Teki1_1_Hou_U_V1_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1

                'キャラカウンタが95以上になったら0に戻す
                If ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ' The reset comes after the loop, so slot 19 can still launch at 95 before the
                    ' counter returns to 0. This gives a 95-call cycle.
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Follows the same drt phase rules as the D group's Ptn1, but updates the U arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_U_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double) '1:ホームへ帰る
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Returning to 3 skips the fixed-heading phase on every later cycle.
        If ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(ie0, ie1) = 3
    End Sub

    '敵キャラ移動　すべての移動処理を定期的に管理する
    Private Sub MoveTeki1_1_Hou_U_V1_Val0_0_0()

        Dim Kazu0 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To 19

                If ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    '2:高層ビル特殊シーン
                    If m_Back_No = 2 Then
                        ' In scene 2, shots from enemy slots 6 to 8 first snap to 180 degrees and
                        ' then turn +0.8 degrees per call. Example: after call 13 the heading is
                        ' 188 degrees, whatever it was at launch.
                        If Kazu0 >= 6 And Kazu0 <= 8 Then
                            '敵の動き
                            ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                MoveTeki1_1_Hou_U_V1_Val0_0_0_Ptn1(Kazu0, Kazu1, 180, 0.8, 0.8)
                            End If
                        End If
                    End If

                    '共通
                    '移動の設定と移動範囲
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Hou_U_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' Same motion rule as the D group: the speed on each axis is scaled by the
                    ' cosine or sine of dr.
                    ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Hou_U_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    '敵キャラが画面範囲外に出ると初期化（無効にする）
                    If ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130 Or ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1410 Or ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then
                        ' Parking the shot and clearing active frees the slot for the next launch
                        ' from Put.
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '敵のバレットと味方の当たり判定
                    If ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' Uses the same 30x40 player hit box as the D group.
                            If ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    'あたった
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next Kazu1
        Next Kazu0

    End Sub

    '敵キャラ表示　すべての移動処理を定期的に描画する
    Private Sub DrawTeki1_1_Hou_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim Kazu0 As Integer

        '2:高層ビル特殊シーン
        If m_Back_No = 2 Then
            ' Paints shots from enemy slots 6 to 15 only, and only in scene 2.
            For Kazu0 = 6 To 15
                Dim Kazu1 As Integer
                For Kazu1 = 0 To 19
                    If ch_Teki1_1_Hou_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                        'ZAK
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        ' The sprite is rotated by 180 plus the heading in degrees, about the
                        ' shot's centre.
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        Dim gr As Graphics = Graphics.FromImage(CanvasWork)
                        gr.Transform = mtx

                        Dim p As New System.Drawing.Point(CType(ch_Teki1_1_Hou_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 18, Integer), CType(ch_Teki1_1_Hou_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10, Integer))
                        Dim sz As New System.Drawing.Size(36, 20)
                        Dim rcDest As New System.Drawing.Rectangle(p, sz)
                        Dim pt0 As New System.Drawing.Point(0, 0)
                        Dim sz0 As New System.Drawing.Size(36, 20)
                        Dim rcSrc As New System.Drawing.Rectangle(pt0, sz0)
                        ' Uses the same sprite and 36x20 rectangles as the D group.
                        gr.DrawImage(PicZak1_1_3_Val00.Image, rcDest, rcSrc, GraphicsUnit.Pixel)
                        gr.Dispose()
                        mtx.Dispose()
                    End If
                Next Kazu1
            Next Kazu0
        End If

    End Sub

    '###############################################################################################
    '                        敵キャラクタの移動処理 1-CENTER　真ん中　Val0
    '###############################################################################################

    Private Sub InitTeki1_1_Hou_C_V1_Val0_0_0()

        ' Resets every C shot to its parked, inactive state and clears the counters, just as the U
        ' Init does.
        Dim Kazu0 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            Dim Kazu1 As Integer
            For Kazu1 = 0 To 19
                ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            'cnt(Hyoji)を0にする
            ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

    '敵キャラ設定
    Private Sub PutTeki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A shot is placed only in an empty slot, and scenes 1 and 2 each use their own geometry.
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            '0:モノトーン背景シーン
            If m_Back_No = 1 Then

                ' In scene 1, enemy slots 38 to 41 use the angle 180 + 1.5*Rt1_10 degrees on a 280
                ' px radius around (Px+97, Py+15). Example: with Rt1_10 = 0 the shot spawns at
                ' (Px-183, Py+15) heading left.
                If Kazu0 >= 38 And Kazu0 <= 41 Then
                    'ZAK
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 280 + 280 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 280 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If

                ' In scene 1, slots 12 to 17 get speed 20 and all other slots get speed 9.
                If Kazu0 >= 12 And Kazu0 <= 17 Then
                    'ボス
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 20
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 20
                Else
                    'ボス以外
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                End If
            End If

            '2:高層ビル特殊シーン
            If m_Back_No = 2 Then
                'キャラ設定
                'Initでfalse(0)にしているので現時点でのconnectはずっと0であることに注意
                If Kazu0 >= 6 And Kazu0 <= 8 Then
                    'ZAK
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 30 * Math.Cos((180 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180)
                    ' In scene 2, slots 6 to 8 use the U formula with a base of 180 degrees
                    ' instead of 210 and a 30 px radius around (Px+15, Py+15).
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 40 + 30 * Math.Sin((180 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + (ch_Teki1_1_Rt1_2(Kazu0) * 3 - ch_Teki1_1_Rt1_3(Kazu0) * 3 - ch_Teki1_1_Rt1_4(Kazu0) * 3 + ch_Teki1_1_Rt1_5(Kazu0) * 3)) * Math.PI / 180
                    End If
                End If
                ' EDA slots use the angle 180 + 1.5*Rt1_10 on a 27 px radius around (Px+47,
                ' Py+15). Example: with Rt1_10 = 20 the angle is 210 degrees, so the shot spawns
                ' at about (Px+23.6, Py+1.5).
                If Kazu0 >= 9 And Kazu0 <= 15 Then
                    'EDA
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 35 + 27 + 27 * Math.Cos((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 9 + 24 + 27 * Math.Sin((180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + 1.5 * ch_Teki1_1_Rt1_10(Kazu0)) * Math.PI / 180
                    End If
                End If
                ' Scene 2 shots always get speed 9 on both axes, overriding any value set earlier.
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            End If


            '共通
            'bkは田舎シーンでは描画する際にfalse(0)の場合に有効   
            'connectについてはInitでfalse(0)にしているので現時点でのconnectはずっと0であることに注意
            ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0                                                          '移動タイプ
            ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0                                                         'アクションカウンター1
            ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1                                                          '敵キャラの当たったかのフラグ stf:1で有効 0で無効
            ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0                                                       '爆発数
            ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0                                                   '爆発フレームカウント
            ' The slot is marked active only after its position, heading and speed are set.
            ch_Teki1_1_Hou_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1                                                       '有効：１　無効：０

        End If

    End Sub

    '５回に一度発射する
    Private Sub SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        ' Launches slot i at a counter value of 5*i, just as the U group does.
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_Hou_C_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    '敵キャラ設定
    Private Sub SetTeki1_1_Hou_C_V1_Val0_0_0(ByVal Kazu0 As Integer)

        '0:モノトーン背景シーン
        If m_Back_No = 1 Then

            'キャラカウンタに1追加
            ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) += 1

            ' In scene 1 only enemy slots 38 to 41 launch C shots.
            If Kazu0 >= 38 And Kazu0 <= 41 Then

                Dim Kazu1 As Integer
                For Kazu1 = 0 To 19
                    '５回に一度発射する
                    SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1

                'キャラカウンタが95以上になったら0に戻す
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ' The counter wraps after the loop so the last slot still fires at 95.
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If


        '2:高層ビル特殊シーン
        If m_Back_No = 2 Then
            'キャラカウンタに1追加
            ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) += 1

            ' In scene 2, enemy slots 6 to 15 launch C shots on the same 5-call spacing.
            If Kazu0 >= 6 And Kazu0 <= 15 Then

                Dim Kazu1 As Integer
                For Kazu1 = 0 To 19
                    '５回に一度発射する
                    SetPtn5Teki1_1_Hou_C_V1_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1

                'キャラカウンタが95以上になったら0に戻す
                If ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ' Same wrap rule as in scene 1, giving a 95-call cycle.
                    ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same three heading phases to the C arrays: a fixed angle, then KakuDo1 turns,
    ''' then KakuDo2 turns.
    ''' </summary>
    Private Sub MoveTeki1_1_Hou_C_V1_Val0_0_0_Ptn1(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double) '1:ホームへ帰る
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Wrapping to 3 makes the next increment resume the KakuDo1 turning phase.
        If ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(ie0, ie1) = 3
    End Sub

End Class
