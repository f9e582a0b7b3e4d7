' Draws the enemies for background 2 onto a shared canvas bitmap and runs the spark particles
' thrown out when one of them is destroyed. DisplayTeki1_1_StNo2 walks the enemy slots, and the
' slot index alone decides which update helpers run and which sprite layers are drawn. Each
' rotating part gets its own Graphics object, so its transform stays local to that part. When a
' slot's BonBon flag is set, the same method holds the enemy still, counts frames, and after 22
' frames deactivates it and adds to the score. MoveTeki1_1_Bakuhatuen1_1_0 spawns particles only
' while that counter is between 1 and 22, so the 23 written at the end of an explosion also stops
' spawning; InitTeki1_1_Bakuhatuen1_1_0 parks every particle.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------------
    '背景No
    '----------------

    '----------------
    '自機No
    '----------------

    '----------------
    '乱数
    '----------------

    '----------------
    'キャラクター 自機No1弾1
    '----------------

    '----------------
    'キャラクター 敵機号
    '----------------

    '炎揺れ

    '爆発


    '----------------
    'キャラクタ－　敵機号1爆発1
    '----------------

#Region "キャラクター表示#2"

#Region "キャラクタ－　敵機号#2"


#Region "キャラクタ－　敵機号1　段階x"

    '表示
    Private Sub DisplayTeki1_1_StNo2(ByVal CanvasWork As Bitmap)

        '1-1
        If m_Back_No = 2 Then
            ' Untransformed Graphics for the layers drawn without rotation (slots 16-19 and the
            ' robot body); it lives for the whole loop and is disposed once at the end.
            Dim g0 As Graphics = Graphics.FromImage(CanvasWork)

            Dim iRoop As Integer

            ' The loop bound is inclusive, so the per-slot arrays need ch_Teki1_1_MAX + 1 entries.
            ' A slot that falls in none of the ranges below and is not the last slot draws nothing
            ' here, but it still goes through the explosion bookkeeping.
            For iRoop = 0 To ch_Teki1_1_MAX


                If ch_Teki1_1_Active(iRoop) = 1 Then

                    ' Zero means the enemy is alive and drawn. A positive value is handled by the
                    ' explosion branch further down; a negative value matches neither branch.
                    If ch_Teki1_1_BonBon(iRoop) = 0 Then

                        '段階1-6
                        If iRoop >= 0 And iRoop <= 5 Then
                            ' The helper is called before any drawing, so whatever state it
                            ' changes is already in effect for this frame's positions and angles.
                            Teki1_1_Kaihei2_6(iRoop)

                            'ジグザグ
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            Dim g As Graphics
                            ' An angle of 0 leaves the matrix as identity, so this group draws
                            ' unrotated around (Px+15, Py+15).
                            mtx.RotateAt(0, New Point(ch_Teki1_1_Px(iRoop) + 15, ch_Teki1_1_Py(iRoop) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            ' The transform belongs only to g. The exhaust strip drawn next grows
                            ' by 10 pixels per step of BkfCnt1_1, e.g. 40 wide at a count of 4,
                            ' with a fixed height of 9.
                            g.Transform = mtx

                            '爆発
                            g.DrawImage(Me.PicZak1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 15 + 45, ch_Teki1_1_Py(iRoop) - 10 + 28, 10 * ch_Teki1_1_BkfCnt1_1(iRoop), 9)


                            'ザコ１
                            g.DrawImage(Me.PicZak1_1_0.Image, ch_Teki1_1_Px(iRoop) - 13, ch_Teki1_1_Py(iRoop), ch_Teki1_1_MAX, 30)

                            '回転
                            g.DrawImage(Me.PicZak1_1_1.Image, ch_Teki1_1_Px(iRoop) - 13 + 11 - 1.5F * ch_Teki1_1_Rt1_2(iRoop) - 1.5F * ch_Teki1_1_Rt1_3(iRoop) + 3.6F * ch_Teki1_1_Rt1_4(iRoop), ch_Teki1_1_Py(iRoop) + 25 - 1.2F * ch_Teki1_1_Rt1_5(iRoop), 52, 28)
                            ' A new Graphics/Matrix pair is created for every slot on every frame,
                            ' so each block disposes its own pair when it finishes.
                            g.Dispose()
                            mtx.Dispose()

                        End If

                        '段階7-9
                        If iRoop >= 6 And iRoop <= 8 Then
                            Teki1_1_Kaihei2_6(iRoop)

                            'ジグザグ
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            Dim g As Graphics
                            ' The pivot (Px+15, Py+15) is the centre of the 60x80 sprite drawn at
                            ' (Px-15, Py-25). The angle in degrees is 3*(Rt1_2 - Rt1_3 - Rt1_4 +
                            ' Rt1_5); for example, Rt1_2 = 2 with the rest at 0 gives 6. The
                            ' sprite and both strips share the transform, so they tilt together.
                            mtx.RotateAt(3 * ch_Teki1_1_Rt1_2(iRoop) - 3 * ch_Teki1_1_Rt1_3(iRoop) - 3 * ch_Teki1_1_Rt1_4(iRoop) + 3 * ch_Teki1_1_Rt1_5(iRoop), New Point(ch_Teki1_1_Px(iRoop) - 15 + 30, ch_Teki1_1_Py(iRoop) - 25 + 40))

                            '回転
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mtx

                            '爆発
                            g.DrawImage(Me.PicZak1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 15 + 51, ch_Teki1_1_Py(iRoop) - 25 + 30, 10 * ch_Teki1_1_BkfCnt1_1(iRoop), 9)
                            ' The second strip sits 12 pixels below the first and has the same
                            ' growing length.
                            g.DrawImage(Me.PicZak1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 15 + 51, ch_Teki1_1_Py(iRoop) - 25 + 30 + 12, 10 * ch_Teki1_1_BkfCnt1_1(iRoop), 9)

                            'ザコ１
                            g.DrawImage(Me.PicZak1_1_2.Image, ch_Teki1_1_Px(iRoop) - 15, ch_Teki1_1_Py(iRoop) - 25, 60, 80)
                            g.Dispose()
                            mtx.Dispose()


                        End If

                        '段階10-16
                        If iRoop >= 9 And iRoop <= 15 Then

                            Teki1_1_Kaihei2_6(iRoop)
                            Teki1_1_Kaihei9_10(iRoop)


                            '回転
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            Dim g As Graphics
                            ' The top half of PicZak1_1_3 turns by Rt1_2+Rt1_3-Rt1_4-Rt1_5 around
                            ' (Px+45, Py-10), the midpoint of the right edge of its 60x50
                            ' destination at (Px-15, Py-35).
                            mtx.RotateAt(ch_Teki1_1_Rt1_2(iRoop) + ch_Teki1_1_Rt1_3(iRoop) - ch_Teki1_1_Rt1_4(iRoop) - ch_Teki1_1_Rt1_5(iRoop),
                                         New Point(ch_Teki1_1_Px(iRoop) - 15 + 60, ch_Teki1_1_Py(iRoop) - 35 + 25))

                            '切り取る位置とサイズ(1個目)
                            Const Left1 As Integer = 0
                            ' The source rectangles split the image into rows 0-49 and rows 50-99.
                            ' Each band is drawn 1:1 into a 60x50 destination, and the two
                            ' destinations are stacked so they meet at Py+15.
                            Const Top1 As Integer = 0
                            Const Width1 As Integer = 60
                            Const Height1 As Integer = 50
                            '貼り付け位置とサイズ(1個目)
                            Dim DestRect1 As New Rectangle(
                                New Point(ch_Teki1_1_Px(iRoop) - 15, ch_Teki1_1_Py(iRoop) - 35),
                                New Size(60, 50))
                            '切り取り元の画像の範囲(1個目)
                            Dim SrcRect1 As New Rectangle(
                                New Point(Left1, Top1),
                                New Size(Width1, Height1))

                            '回転
                            g = Graphics.FromImage(CanvasWork)

                            ' Separate Graphics objects are used because each half needs its own
                            ' transform; one shared transform would turn both halves the same way.
                            g.Transform = mtx
                            '(貼り付け対象 , 切り取り, 切り取り元の範囲, 単位)
                            g.DrawImage(Me.PicZak1_1_3.Image, DestRect1, SrcRect1, GraphicsUnit.Pixel)


                            '回転
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix
                            Dim g2 As Graphics
                            ' The bottom half uses the negated angle around (Px+45, Py+40), the
                            ' midpoint of its own right edge. With an angle sum of 10, the top
                            ' turns +10 degrees and the bottom turns -10.
                            mtx2.RotateAt(-ch_Teki1_1_Rt1_2(iRoop) - ch_Teki1_1_Rt1_3(iRoop) + ch_Teki1_1_Rt1_4(iRoop) + ch_Teki1_1_Rt1_5(iRoop),
                                         New Point(ch_Teki1_1_Px(iRoop) - 15 + 60, ch_Teki1_1_Py(iRoop) - 35 + 50 + 25))

                            '切り取る位置とサイズ(2個目)
                            Const Left2 As Integer = 0
                            Const Top2 As Integer = 50
                            Const Width2 As Integer = 60
                            Const Height2 As Integer = 50
                            '貼り付け位置とサイズ(2個目)
                            Dim DestRect2 As New Rectangle(
                                New Point(ch_Teki1_1_Px(iRoop) - 15, ch_Teki1_1_Py(iRoop) - 35 + 50),
                                New Size(60, 50))
                            '切り取り元の画像の範囲(2個目)
                            Dim SrcRect2 As New Rectangle(
                                New Point(Left2, Top2),
                                New Size(Width2, Height2))

                            '回転
                            g2 = Graphics.FromImage(CanvasWork)

                            g2.Transform = mtx2
                            '(貼り付け対象 , 切り取り, 切り取り元の範囲, 単位)
                            g2.DrawImage(Me.PicZak1_1_3.Image, DestRect2, SrcRect2, GraphicsUnit.Pixel)


                            '回転
                            Dim mtx4 As New System.Drawing.Drawing2D.Matrix
                            Dim g4 As Graphics
                            ' PicZak1_1_4 is drawn at (Px+20, Py-9) at 54x48, so the pivot (Px+47,
                            ' Py+15) is its centre. The angle is 1.5 * Rt1_10, e.g. 12 degrees
                            ' when Rt1_10 is 8.
                            mtx4.RotateAt(1.5 * ch_Teki1_1_Rt1_10(iRoop), New Point(ch_Teki1_1_Px(iRoop) - 15 + 35 + 27, ch_Teki1_1_Py(iRoop) - 9 + 24))

                            '回転
                            g4 = Graphics.FromImage(CanvasWork)

                            g4.Transform = mtx4

                            '爆発
                            g4.DrawImage(Me.PicZak1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 15 + 35 + 42, ch_Teki1_1_Py(iRoop) - 9 + 11, 100 - 10 * ch_Teki1_1_BkfCnt1_1(iRoop), 9)
                            ' These strips shrink as the count rises: 100 - 10*BkfCnt1_1 gives 70
                            ' at a count of 3 and zero at 10.
                            g4.DrawImage(Me.PicZak1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 15 + 35 + 42, ch_Teki1_1_Py(iRoop) - 9 + 29, 100 - 10 * ch_Teki1_1_BkfCnt1_1(iRoop), 9)

                            'ザコ１
                            g4.DrawImage(Me.PicZak1_1_4.Image, ch_Teki1_1_Px(iRoop) - 15 + 35, ch_Teki1_1_Py(iRoop) - 9, 54, 48)
                            ' All three pairs are disposed only after the third part is drawn,
                            ' because each one is still in use until then.
                            g.Dispose()
                            mtx.Dispose()
                            g2.Dispose()
                            mtx2.Dispose()
                            g4.Dispose()
                            mtx4.Dispose()

                        End If


                        '段階17-20
                        If iRoop >= 16 And iRoop <= 19 Then
                            Teki1_1_Kaihei2_6(iRoop)
                            Teki1_1_Kaihei9_10(iRoop)

                            ' Slots 16-19 are drawn through g0 with no rotation; their parts slide
                            ' instead. This piece moves right 2.8 px per unit of Rt1_2 and up 1.4
                            ' px per unit of Rt1_3. It is drawn first so the 396x116 body on the
                            ' next line covers it.
                            g0.DrawImage(Me.PicSt2_Sfs0_3.Image, ch_Teki1_1_Px(iRoop) - 183 + 19 + 2.8F * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 43 + 78 - 1.4F * ch_Teki1_1_Rt1_3(iRoop), 90, 30)
                            g0.DrawImage(Me.PicSt2_Sfs0_0.Image, ch_Teki1_1_Px(iRoop) - 183, ch_Teki1_1_Py(iRoop) - 43, 396, 116)

                            ' The width 190-19c and height 48-4.8c both scale by (1 - c/10), where
                            ' c is BkfCnt1_1. The y shift of 2.4c is half the height lost, so the
                            ' strip keeps its vertical centre; for example, c = 5 gives 95x24
                            ' moved down 12.
                            g0.DrawImage(Me.PicSt2_Sfs0_2_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 183 + 88 + 0.5F * ch_Teki1_1_Rt1_2(iRoop) + 202, ch_Teki1_1_Py(iRoop) - 43 + 112 - 4.9F * ch_Teki1_1_Rt1_3(iRoop) + 34 + 2.4F * ch_Teki1_1_BkfCnt1_1(iRoop), 190 - 19 * ch_Teki1_1_BkfCnt1_1(iRoop), 48 - 4.8F * ch_Teki1_1_BkfCnt1_1(iRoop))
                            ' This piece uses the same sliding offsets as its strip (+0.5*Rt1_2 in
                            ' x, -4.9*Rt1_3 in y), so the strip 202 px right and 34 px lower
                            ' follows it. The strip is drawn first and lies underneath.
                            g0.DrawImage(Me.PicSt2_Sfs0_2.Image, ch_Teki1_1_Px(iRoop) - 183 + 88 + 0.5F * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 43 + 112 - 4.9F * ch_Teki1_1_Rt1_3(iRoop), 248, 78) 'Width248Height78
                            ' This uses the same centring rule: 2.9c is half of the 5.8c height
                            ' loss. The strip stays attached 183 px right and 47 px below the
                            ' piece drawn on the next line.
                            g0.DrawImage(Me.PicSt2_Sfs0_1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 183 + 196 - 2.2F * ch_Teki1_1_Rt1_2(iRoop) + 183, ch_Teki1_1_Py(iRoop) - 43 - 108 + 4.8F * ch_Teki1_1_Rt1_3(iRoop) + 47 + 2.9F * ch_Teki1_1_BkfCnt1_1(iRoop), 200 - 20 * ch_Teki1_1_BkfCnt1_1(iRoop), 58 - 5.8F * ch_Teki1_1_BkfCnt1_1(iRoop))
                            g0.DrawImage(Me.PicSt2_Sfs0_1.Image, ch_Teki1_1_Px(iRoop) - 183 + 196 - 2.2F * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 43 - 108 + 4.8F * ch_Teki1_1_Rt1_3(iRoop), 202, 148) 'Width=202Height=148

                        End If

                        '段階43-47
                        If iRoop >= 42 And iRoop <= 46 Then

                            ' The robot slots 42-46 use this different helper pair before drawing.
                            Teki1_1_Kaihei2_8(iRoop)
                            RoboFoot1_1_KakuDo2(iRoop)

                            '爆発
                            Dim mtx As New System.Drawing.Drawing2D.Matrix
                            Dim g5 As Graphics
                            ' This is the back copy of the 700x100 arm, drawn before the body so
                            ' the body covers it. The angle is 2*(-Rt1_4+Rt1_5+Rt1_6-Rt1_7). The
                            ' pivot sits 526 px right of and 87 px below the arm's top-left
                            ' corner, which is offset by ch_Jiki1_1_Shot1_1_MAX and slides left 9
                            ' px per unit of Rt1_2.
                            mtx.RotateAt(-2 * ch_Teki1_1_Rt1_4(iRoop) + 2 * ch_Teki1_1_Rt1_5(iRoop) + 2 * ch_Teki1_1_Rt1_6(iRoop) - 2 * ch_Teki1_1_Rt1_7(iRoop),
                                         New Point(ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 526, ch_Teki1_1_Py(iRoop) - 127 - 15 + 87))

                            '回転
                            g5 = Graphics.FromImage(CanvasWork)

                            g5.Transform = mtx

                            'PicSt2_Zak12_Robo0_2
                            g5.DrawImage(Me.PicSt2_Zak12_Robo0_2.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 127 - 15, 700, 100)

                            ' Only slot 46 adds these layers. Their vertical placement subtracts
                            ' ch_Teki1_1_Bakuhatuen1_1_0_MAX, the same value that bounds the
                            ' particle arrays.
                            If iRoop = 46 Then
                                g5.DrawImage(Me.PicSt2_Zak12_Robo0_3.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
                                g5.DrawImage(Me.PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 371, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(iRoop), 46)
                                ' This strip scales both sides by (1 - c/10) and moves down 4.9c,
                                ' which is half of its 9.8c height loss, so it stays centred
                                ' vertically. The Bkf01 strip above only narrows and keeps a
                                ' height of 46.
                                g5.DrawImage(Me.PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 468, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9F * ch_Teki1_1_BkfCnt1_1(iRoop), 350 - 35 * ch_Teki1_1_BkfCnt1_1(iRoop), 98 - 9.8F * ch_Teki1_1_BkfCnt1_1(iRoop))
                                g5.DrawImage(Me.PicSt2_Zak12_Robo0_4.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 10, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
                            End If

                            '炎揺れ
                            Dim mtx2 As New System.Drawing.Drawing2D.Matrix
                            ' The flame sway turns by Rtk1_2 around (Px+108, Py+38), which is the
                            ' left edge of the 380x150 flame drawn at (Px+108, Py-4), 42 px below
                            ' its top.
                            mtx2.RotateAt(ch_Teki1_1_Rtk1_2(iRoop), New Point(ch_Teki1_1_Px(iRoop) - 225 + 333, ch_Teki1_1_Py(iRoop) - 127 + 123 + 42))

                            Dim g2 As Graphics
                            '回転
                            g2 = Graphics.FromImage(CanvasWork)

                            g2.Transform = mtx2


                            g2.DrawImage(Me.PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 225 + 333 + 343, ch_Teki1_1_Py(iRoop) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(iRoop), 50)
                            ' The flame is drawn before the body so the body covers its root.
                            g2.DrawImage(Me.PicSt2_Zak12_Robo0_1.Image, ch_Teki1_1_Px(iRoop) - 225 + 333, ch_Teki1_1_Py(iRoop) - 127 + 123, 380, 150) 'Width=380Height=150

                            If iRoop = 46 Then
                                '炎揺れ
                                Dim mtx6 As New System.Drawing.Drawing2D.Matrix
                                Dim g6 As Graphics
                                ' This burner pivot is (Px-178, Py+98) and it sways by the same
                                ' Rtk1_2 as the flame.
                                mtx6.RotateAt(ch_Teki1_1_Rtk1_2(iRoop), New Point(ch_Teki1_1_Px(iRoop) - 225 + 47, ch_Teki1_1_Py(iRoop) - 127 + 225))

                                '回転
                                g6 = Graphics.FromImage(CanvasWork)

                                g6.Transform = mtx6

                                ' The right edge is pivot x - 500 + 50c + (500 - 50c), which
                                ' equals the pivot x, so the image shrinks toward the pivot. Its
                                ' top of pivot y - 74 + 7.4c keeps it centred on the pivot y. For
                                ' example, c = 4 gives 300x88.8.
                                g6.DrawImage(Me.PicZak4_Robo0_0_Bd00.Image, ch_Teki1_1_Px(iRoop) - 225 + 47 - 500 + 50 * ch_Teki1_1_BkfCnt1_1(iRoop), ch_Teki1_1_Py(iRoop) - 127 + 225 - 74 + 7.4F * ch_Teki1_1_BkfCnt1_1(iRoop), 500 - 50 * ch_Teki1_1_BkfCnt1_1(iRoop), 148 - 14.8F * ch_Teki1_1_BkfCnt1_1(iRoop))
                                g6.Dispose()
                                mtx6.Dispose()
                            End If

                            '本体
                            g0.DrawImage(Me.PicSt2_Zak12_Robo0_0.Image, ch_Teki1_1_Px(iRoop) - 225, ch_Teki1_1_Py(iRoop) - 127, 480, 284)

                            ' The body has already been drawn through g0. This second flame uses
                            ' -Rtk1_2 around the same pivot, so the two copies sway in opposite
                            ' directions and this one lands on top of the body.
                            Dim mtx3 As New System.Drawing.Drawing2D.Matrix
                            mtx3.RotateAt(-ch_Teki1_1_Rtk1_2(iRoop), New Point(ch_Teki1_1_Px(iRoop) - 225 + 333, ch_Teki1_1_Py(iRoop) - 127 + 123 + 42))

                            Dim g3 As Graphics
                            '回転
                            g3 = Graphics.FromImage(CanvasWork)

                            g3.Transform = mtx3

                            '炎揺れ
                            g3.DrawImage(Me.PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 225 + 333 + 343, ch_Teki1_1_Py(iRoop) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(iRoop), 50)
                            g3.DrawImage(Me.PicSt2_Zak12_Robo0_1.Image, ch_Teki1_1_Px(iRoop) - 225 + 333, ch_Teki1_1_Py(iRoop) - 127 + 123, 380, 150) 'Width=380Height=150

                            '爆発
                            Dim mtx4 As New System.Drawing.Drawing2D.Matrix
                            Dim g4 As Graphics
                            ' This is the front copy of the arm: the same image and pivot as the
                            ' back copy but with the negated angle. It is drawn after the body so
                            ' it appears in front. For slot 46, the extra layers are repeated in
                            ' the same places.
                            mtx4.RotateAt(2 * ch_Teki1_1_Rt1_4(iRoop) - 2 * ch_Teki1_1_Rt1_5(iRoop) - 2 * ch_Teki1_1_Rt1_6(iRoop) + 2 * ch_Teki1_1_Rt1_7(iRoop),
                                         New Point(ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 526, ch_Teki1_1_Py(iRoop) - 127 - 15 + 87))

                            '回転
                            g4 = Graphics.FromImage(CanvasWork)

                            g4.Transform = mtx4

                            'PicSt2_Zak12_Robo0_2
                            g4.DrawImage(Me.PicSt2_Zak12_Robo0_2.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 127 - 15, 700, 100)

                            If iRoop = 46 Then
                                g4.DrawImage(Me.PicSt2_Zak12_Robo0_3.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop), ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
                                g4.DrawImage(Me.PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 371, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(iRoop), 46)
                                g4.DrawImage(Me.PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 468, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9F * ch_Teki1_1_BkfCnt1_1(iRoop), 350 - 35 * ch_Teki1_1_BkfCnt1_1(iRoop), 98 - 9.8F * ch_Teki1_1_BkfCnt1_1(iRoop))
                                g4.DrawImage(Me.PicSt2_Zak12_Robo0_4.Image, ch_Teki1_1_Px(iRoop) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(iRoop) + 299 + 10, ch_Teki1_1_Py(iRoop) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
                            End If
                            ' The four pairs created in this block are disposed together; g6 and
                            ' mtx6 were already released inside their own block.
                            g5.Dispose()
                            mtx.Dispose()
                            g2.Dispose()
                            mtx2.Dispose()
                            g3.Dispose()
                            mtx3.Dispose()
                            g4.Dispose()
                            mtx4.Dispose()


                        End If

                        ' This test is separate from the range checks. The last slot runs the
                        ' robot helper pair and then hands drawing to DisplayTeki1_1_StNo2_n56_1
                        ' with the canvas and the index.
                        If iRoop = ch_Teki1_1_MAX Then

                            Teki1_1_Kaihei2_8(iRoop)
                            RoboFoot1_1_KakuDo2(iRoop)

                            DisplayTeki1_1_StNo2_n56_1(CanvasWork, iRoop)


                        End If '--If iRoop = ch_Teki1_1_MAX Then

                    End If  'If ch_Teki1_1_BonBon(iRoop) = 0 Then

                    ' During an explosion the enemy sprite is not drawn by this method. Zeroing Dx
                    ' and Dy holds the slot in place while the counter advances by one per call.
                    If ch_Teki1_1_BonBon(iRoop) > 0 Then
                        ch_Teki1_1_Dx(iRoop) = 0
                        ch_Teki1_1_Dy(iRoop) = 0

                        ch_Teki1_1_BonBon_Cnt(iRoop) += 1

                        ' When the counter reaches 22 the slot is retired. Counting from 0, that
                        ' happens on the 22nd call after the explosion starts.
                        If ch_Teki1_1_BonBon_Cnt(iRoop) >= 22 Then

                            '初期化
                            ch_Teki1_1_Px(iRoop) = 3550
                            ch_Teki1_1_Py(iRoop) = 345
                            ' Px 3550 parks the slot far to the right. The value 23 is one past
                            ' the 1..22 window that MoveTeki1_1_Bakuhatuen1_1_0 checks, so no new
                            ' particles spawn for this slot.
                            ch_Teki1_1_BonBon_Cnt(iRoop) = 23
                            ch_Teki1_1_BonBon(iRoop) = 0
                            ch_Teki1_1_Active(iRoop) = 0

                            '得点
                            m_Score += (32 + (2 + iRoop) * 2) * m_Jiki_No * m_Back_No
                            ' The score added above grows with the slot index and is multiplied by
                            ' m_Jiki_No and m_Back_No. For example, slot 0 with m_Jiki_No 1 on
                            ' background 2 gives (32+4)*1*2 = 72, and slot 46 gives (32+96)*2 =
                            ' 256. The kill is counted once because Active is already 0 on the
                            ' next call.
                            m_Gekituisuu += 1

                        End If

                    End If

                End If '--If ch_Teki1_1_Active(iRoop) = 1 Then

            Next '--For iRoop = 0 To ch_Teki1_1_MAX

            ' g0 is disposed only after every slot, because the unrotated layers of all groups
            ' share it.
            g0.Dispose()
        End If '--If m_Back_No = 2 Then

    End Sub


#End Region

#End Region

#Region "キャラクタ－　敵機号#2"

    '-------------
    '爆発初期化
    '-------------
    Private Sub InitTeki1_1_Bakuhatuen1_1_0()

        Dim iRoop1 As Integer


        ' For each enemy, every particle slot from 0 to ch_Teki1_1_Bakuhatuen1_1_0_MAX inclusive
        ' is parked at (-2550, -3550) with zero velocity and marked free.
        For iRoop1 = 0 To ch_Teki1_1_MAX

            Dim iRoop2 As Integer

            For iRoop2 = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(iRoop1, iRoop2) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(iRoop1, iRoop2) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(iRoop1, iRoop2) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(iRoop1, iRoop2) = 0

            Next

            ' The enemy's particle counter is cleared together with its particles.
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(iRoop1) = 0

        Next

    End Sub

    '-------------
    '爆発更新
    '-------------
    Private Sub MoveTeki1_1_Bakuhatuen1_1_0()

        Dim iRoop1 As Integer


        For iRoop1 = 0 To ch_Teki1_1_MAX

            Dim iRoop2 As Integer

            For iRoop2 = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX

                ' This spawn window matches the explosion counter advanced in
                ' DisplayTeki1_1_StNo2, and the 23 written when the explosion ends closes it.
                If ch_Teki1_1_BonBon_Cnt(iRoop1) >= 1 And ch_Teki1_1_BonBon_Cnt(iRoop1) <= 22 Then

                    ' Only free particle slots of a still-active enemy are filled. A slot frees
                    ' itself when it leaves the bounds, so the spray keeps refilling for the whole
                    ' window.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(iRoop1, iRoop2) = 0 And ch_Teki1_1_Active(iRoop1) = 1 Then

                        ' Particles start 15 px right of and below the enemy's position.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) = ch_Teki1_1_Px(iRoop1) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) = ch_Teki1_1_Py(iRoop1) + 15

                        ' If Rnd.Next(n) returns 0 to n-1, as System.Random does, dx ranges from
                        ' -10 to ch_Teki1_1_Bakuhatuen1_1_0_MAX, and dy on the next line ranges
                        ' from -24 to 22.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(iRoop1, iRoop2) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - Rnd.Next(12) + 1
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(iRoop1, iRoop2) = Rnd.Next(24) - Rnd.Next(24) - 1
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(iRoop1, iRoop2) = 0
                        ch_Teki1_1_Bakuhatuen1_1_0_active(iRoop1, iRoop2) = 1

                    End If
                End If

                ' A particle spawned in this call also moves in this call.
                If ch_Teki1_1_Bakuhatuen1_1_0_active(iRoop1, iRoop2) = 1 Then

                    '移動
                    ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) += ch_Teki1_1_Bakuhatuen1_1_0_dx(iRoop1, iRoop2)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) += ch_Teki1_1_Bakuhatuen1_1_0_dy(iRoop1, iRoop2)


                    ' The zero check comes after the move, so a particle with zero speed stays
                    ' still for one call and then moves 20 px per call right or up. It can then
                    ' still reach the bounds and free its slot.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(iRoop1, iRoop2) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(iRoop1, iRoop2) = 20

                    End If

                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(iRoop1, iRoop2) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(iRoop1, iRoop2) = 0 - 20

                    End If

                    ' The limits are x from -100 to 1380 and y from -100 to 820; touching a limit
                    ' counts as out. An out particle is parked and freed, and it can respawn on
                    ' the next call while its enemy is still exploding.
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) >= 1380 Or ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) <= 0 - 100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) >= 820 Then
                        '初期化
                        ch_Teki1_1_Bakuhatuen1_1_0_x(iRoop1, iRoop2) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(iRoop1, iRoop2) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(iRoop1, iRoop2) = 0
                    End If

                End If

            Next

        Next

    End Sub

#End Region

#End Region

End Class
