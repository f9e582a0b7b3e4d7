' Draws each active entry of the ch_Teki1_1 arrays onto a caller-supplied bitmap when m_Back_No is
' 1, picking the sprite images by index range, and advances the counter that retires entries whose
' BonBon value is above zero. Positions come from ch_Teki1_1_Px and ch_Teki1_1_Py, and layering
' comes from draw order alone: strips scaled by ch_Teki1_1_BkfCnt1_1 go down first and the main
' image goes on top. One shared Graphics, g0, does all unrotated drawing, and each rotated part
' gets its own Graphics with its own RotateAt matrix, so g0's transform never changes. The higher
' index groups call Teki1_1_Kaihei2_8, Teki1_1_Kaihei9_10 and RoboFoot1_1_KakuDo2 before drawing,
' and the index equal to ch_Teki1_1_MAX is drawn by DisplayTeki1_1_StNo1_n56_1. Retiring an entry
' adds to m_Score and m_Gekituisuu.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' These boxes only supply images here. Every draw reads their Image property and rescales it
    ''' to explicit sizes, so the size of the box on the form has no effect on what is drawn.
    ''' </summary>
    Friend WithEvents PicZak1 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak2 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak3 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak1_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Bkf01 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak7 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak12 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak7_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak12_Bkf00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PicBoss1 with its two strips is used for index 29. The PicBoss1_2_* images are composited
    ''' into one figure for indexes 38 to 41.
    ''' </summary>
    Friend WithEvents PicBoss1 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_Bkf01 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_0 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_1 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_2 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBoss1_2_4 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_5 As System.Windows.Forms.PictureBox : Friend WithEvents PicBoss1_2_0_Bkf00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The PicZak4_Robo0_* images are combined for indexes 42 to 46, and the parts with _3, _4 and
    ''' _Bd00 are drawn only for index 46.
    ''' </summary>
    Friend WithEvents PicZak4_Robo0_0 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_1 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_2 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_1_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_3 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_4 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_4_Bkf00 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_4_Bkf01 As System.Windows.Forms.PictureBox : Friend WithEvents PicZak4_Robo0_0_Bd00 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Draws on CanvasWork in place and returns nothing. The caller keeps ownership of the bitmap.
    ''' </summary>
    Private Sub DisplayTeki1_1_StNo1(ByVal CanvasWork As Bitmap)
        ' Everything, including the BonBon countdown further down, sits inside this test. For any
        ' other m_Back_No value the call draws nothing and changes no state.
        If m_Back_No = 1 Then
            ' g0 is created once per call and never gets a transform, so everything drawn through
            ' it is axis-aligned. It is disposed after the loop.
            Dim g0 As Graphics = Graphics.FromImage(CanvasWork)
            ' The bound is inclusive, so index ch_Teki1_1_MAX is visited as well.
            For i = 0 To ch_Teki1_1_MAX
                ' Inactive entries are skipped entirely: they are not drawn and their BonBon
                ' counters do not advance.
                If ch_Teki1_1_Active(i) = 1 Then
                    If ch_Teki1_1_BonBon(i) = 0 Then  '0ならまだボンボンしてない
                        ' The range tests are separate Ifs rather than ElseIf, so an index that
                        ' matches more than one test runs every matching block.
                        If i >= 0 And i <= 2 Then
                            ' Angle 0 gives an identity rotation. Indexes 0 to 2 still go through
                            ' their own Graphics, in the same pattern as the rotated groups below.
                            Dim mat As New Drawing2D.Matrix
                            ' The pivot (Px+15, Py+15) is the centre of the 60x50 sprite drawn at
                            ' (Px-15, Py-10), because -15+30 = 15 and -10+25 = 15.
                            mat.RotateAt(0, New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mat
                            ' The strip sits 30 right and 18 down from the sprite's top-left, is 9
                            ' high and is 10*BkfCnt1_1 wide. For example, a count of 3 gives width
                            ' 30, and a count of 0 gives zero width, so nothing shows. It is drawn
                            ' before the sprite, so the sprite covers any overlap.
                            g.DrawImage(PicZak1_Bkf00.Image, ch_Teki1_1_Px(i) - 15 + 45, ch_Teki1_1_Py(i) - 10 + 28, 10 * ch_Teki1_1_BkfCnt1_1(i), 9)
                            g.DrawImage(PicZak1.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            g.Dispose()
                            mat.Dispose()
                        End If
                        If i >= 3 And i <= 5 Then
                            Dim mat As New Drawing2D.Matrix
                            ' The sprite is turned 90 degrees plus ch_Teki1_1_Mr1_1(i) about its
                            ' own centre. For example, Mr1_1 = 10 gives 100 degrees.
                            mat.RotateAt(90 + ch_Teki1_1_Mr1_1(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mat
                            g.DrawImage(PicZak1_Bkf00.Image, ch_Teki1_1_Px(i) - 15 + 45, ch_Teki1_1_Py(i) - 10 + 28, 10 * ch_Teki1_1_BkfCnt1_1(i), 9)
                            g.DrawImage(PicZak3.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            g.Dispose()
                            mat.Dispose()
                        End If
                        If i >= 6 And i <= 8 Then
                            Dim mat As New Drawing2D.Matrix
                            ' Same as the previous group but starting from -90 degrees. For
                            ' example, Mr1_1 = 10 gives -80 degrees.
                            mat.RotateAt(-90 + ch_Teki1_1_Mr1_1(i), New Point(ch_Teki1_1_Px(i) + 15, ch_Teki1_1_Py(i) + 15))
                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.Transform = mat
                            g.DrawImage(PicZak1_Bkf00.Image, ch_Teki1_1_Px(i) - 15 + 45, ch_Teki1_1_Py(i) - 10 + 28, 10 * ch_Teki1_1_BkfCnt1_1(i), 9)
                            g.DrawImage(PicZak2.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                            g.Dispose()
                            mat.Dispose()
                        End If
                        If i >= 9 And i <= 11 Then
                            ' Two strips sit right of the 90x70 sprite. Their widths are 7 and 9
                            ' times BkfCnt1_1 and their heights are fixed at 10 and 14.
                            g0.DrawImage(PicZak4_Bkf01.Image, ch_Teki1_1_Px(i) - 30 + 70, ch_Teki1_1_Py(i) - 35 + 43, 7 * ch_Teki1_1_BkfCnt1_1(i), 10)
                            g0.DrawImage(PicZak4_Bkf00.Image, ch_Teki1_1_Px(i) - 30 + 75, ch_Teki1_1_Py(i) - 35 + 7, 9 * ch_Teki1_1_BkfCnt1_1(i), 14)
                            g0.DrawImage(PicZak4.Image, ch_Teki1_1_Px(i) - 30, ch_Teki1_1_Py(i) - 35, 90, 70)
                        End If
                        If i >= 12 And i <= 17 Then
                            g0.DrawImage(PicZak1_Bkf00.Image, ch_Teki1_1_Px(i) - 15 + 45, ch_Teki1_1_Py(i) - 10 + 28, 10 * ch_Teki1_1_BkfCnt1_1(i), 9)
                            g0.DrawImage(PicZak2.Image, ch_Teki1_1_Px(i) - 15, ch_Teki1_1_Py(i) - 10, 60, 50)
                        End If
                        If i >= 18 And i <= 24 Then
                            ' This strip grows by 90 pixels of width per BkfCnt1_1 step, far more
                            ' than the other groups.
                            g0.DrawImage(PicZak7_Bkf00.Image, ch_Teki1_1_Px(i) - 25 + 67, ch_Teki1_1_Py(i) - 15 + 17, 90 * ch_Teki1_1_BkfCnt1_1(i), 38)
                            g0.DrawImage(PicZak7.Image, ch_Teki1_1_Px(i) - 25, ch_Teki1_1_Py(i) - 15, 80, 60)
                        End If
                        If i >= 25 And i <= 28 Then
                            g0.DrawImage(PicZak12_Bkf00.Image, ch_Teki1_1_Px(i) - 55 + 127, ch_Teki1_1_Py(i) - 35 + 33, 11 * ch_Teki1_1_BkfCnt1_1(i), ch_Teki1_1_MAX)
                            g0.DrawImage(PicZak12.Image, ch_Teki1_1_Px(i) - 55, ch_Teki1_1_Py(i) - 35, 140, 100)
                        End If
                        If i = 29 Then
                            ' Index 29 alone uses the 400x300 image, placed with its top-left at
                            ' (Px-185, Py-135). Its two strips sit near the right edge at offsets
                            ' 328 and 371.
                            g0.DrawImage(PicBoss1_Bkf01.Image, ch_Teki1_1_Px(i) - 185 + 328, ch_Teki1_1_Py(i) - 135 + 109, 21 * ch_Teki1_1_BkfCnt1_1(i), 38)
                            g0.DrawImage(PicBoss1_Bkf00.Image, ch_Teki1_1_Px(i) - 185 + 371, ch_Teki1_1_Py(i) - 135 + 31, 24 * ch_Teki1_1_BkfCnt1_1(i), 42)
                            g0.DrawImage(PicBoss1.Image, ch_Teki1_1_Px(i) - 185, ch_Teki1_1_Py(i) - 135, 400, 300)
                        End If
                        If i >= 30 And i <= 37 Then
                            g0.DrawImage(PicZak12_Bkf00.Image, ch_Teki1_1_Px(i) - 55 + 127, ch_Teki1_1_Py(i) - 35 + 33, 90 * ch_Teki1_1_BkfCnt1_1(i), ch_Teki1_1_MAX)
                            g0.DrawImage(PicZak12.Image, ch_Teki1_1_Px(i) - 55, ch_Teki1_1_Py(i) - 35, 140, 100)

                        End If
                        If i >= 38 And i <= 41 Then
                            ' Both calls take the index and run before anything is drawn for this
                            ' entry, once per call of this method for each index from 38 to 41.
                            Call Teki1_1_Kaihei2_8(i)
                            Call Teki1_1_Kaihei9_10(i)
                            ' Two copies of the 608x147 image are drawn at native size, one
                            ' directly below the other. As Rt1_10 grows they slide horizontally in
                            ' opposite directions: Rt1_10 = 5 moves the upper copy 10 pixels left
                            ' and the lower copy 10 pixels right.
                            g0.DrawImage(PicBoss1_2_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 183 + 222 - 2 * ch_Teki1_1_Rt1_10(i), ch_Teki1_1_Py(i) - 132), New Size(608, 147)), New Rectangle(New Point(0, 0), New Size(608, 147)), GraphicsUnit.Pixel)
                            g0.DrawImage(PicBoss1_2_5.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 183 + 222 + 2 * ch_Teki1_1_Rt1_10(i), ch_Teki1_1_Py(i) - 132 + 147), New Size(608, 147)), New Rectangle(New Point(0, 0), New Size(608, 147)), GraphicsUnit.Pixel)
                            ' Only this layer moves with Rt1_10, shifting left by 2*Rt1_10. The
                            ' two layers after it stay fixed relative to (Px, Py).
                            g0.DrawImage(PicBoss1_2_4.Image, ch_Teki1_1_Px(i) - 183 - 235 - 2 * ch_Teki1_1_Rt1_10(i), ch_Teki1_1_Py(i) - 129, 700, 288)
                            g0.DrawImage(PicBoss1_2_3.Image, ch_Teki1_1_Px(i) - 183 + 297, ch_Teki1_1_Py(i) - 152, 334, 334)
                            g0.DrawImage(PicBoss1_2_2.Image, ch_Teki1_1_Px(i) - 183 + 186, ch_Teki1_1_Py(i) - 125, 500, 280)
                            ' The source rectangle is the image's full 176x40, and the destination
                            ' width of 24*BkfCnt1_1 stretches or squeezes it.
                            g0.DrawImage(PicBoss1_2_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 - 2 * ch_Teki1_1_Rt1_10(i) + 31), New Size(24 * ch_Teki1_1_BkfCnt1_1(i), 40)), New Rectangle(New Point(0, 0), New Size(176, 40)), GraphicsUnit.Pixel)
                            Dim mat1 As New Drawing2D.Matrix
                            ' The pivot is 20 pixels below the strip's top, which is the vertical
                            ' centre of its 40-pixel height. The narrower copy drawn through g1 is
                            ' therefore tilted by -20 degrees about the same left-edge midpoint.
                            mat1.RotateAt(-20, New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 - 2 * ch_Teki1_1_Rt1_10(i) + 31 + 20))
                            Dim g1 As Graphics = Graphics.FromImage(CanvasWork)
                            g1.Transform = mat1
                            g1.DrawImage(PicBoss1_2_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 - 2 * ch_Teki1_1_Rt1_10(i) + 31), New Size(19 * ch_Teki1_1_BkfCnt1_1(i), 40)), New Rectangle(New Point(0, 0), New Size(176, 40)), GraphicsUnit.Pixel)
                            g0.DrawImage(PicBoss1_2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235, ch_Teki1_1_Py(i) - 284 - 2 * ch_Teki1_1_Rt1_10(i)), New Size(500, 299)), New Rectangle(New Point(0, 0), New Size(500, 299)), GraphicsUnit.Pixel)
                            g0.DrawImage(PicBoss1_2_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(i) + 228), New Size(24 * ch_Teki1_1_BkfCnt1_1(i), 40)), New Rectangle(New Point(0, 0), New Size(176, 40)), GraphicsUnit.Pixel)
                            Dim mat2 As New Drawing2D.Matrix
                            ' This mirrors the upper strip pair: the pivot is again 20 below the
                            ' strip's top, but the tilt is +20 degrees.
                            mat2.RotateAt(20, New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(i) + 228 + 20))
                            Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                            g2.Transform = mat2
                            g2.DrawImage(PicBoss1_2_0_Bkf00.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235 + 480, ch_Teki1_1_Py(i) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(i) + 228), New Size(19 * ch_Teki1_1_BkfCnt1_1(i), 40)), New Rectangle(New Point(0, 0), New Size(176, 40)), GraphicsUnit.Pixel)
                            g0.DrawImage(PicBoss1_2_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(i) - 235, ch_Teki1_1_Py(i) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(i)), New Size(500, 299)), New Rectangle(New Point(0, 299), New Size(500, 299)), GraphicsUnit.Pixel)
                            Dim mat3 As New Drawing2D.Matrix
                            ' The rotation of 1.5*Rt1_10 degrees applies to everything drawn
                            ' through g3. The two strips placed 96 pixels above and below, and the
                            ' PicBoss1_2_0 body, therefore turn together about (Px+97, Py+15). For
                            ' example, Rt1_10 = 4 gives 6 degrees.
                            mat3.RotateAt(1.5 * ch_Teki1_1_Rt1_10(i), New Point(ch_Teki1_1_Px(i) - 183 + 280, ch_Teki1_1_Py(i) + 15))
                            Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                            g3.Transform = mat3
                            g3.DrawImage(PicBoss1_2_0_Bkf00.Image, ch_Teki1_1_Px(i) - 183 + 370, ch_Teki1_1_Py(i) - 5 - 96, 19 * ch_Teki1_1_BkfCnt1_1(i), 40)
                            g3.DrawImage(PicBoss1_2_0_Bkf00.Image, ch_Teki1_1_Px(i) - 183 + 370, ch_Teki1_1_Py(i) - 5 + 96, 19 * ch_Teki1_1_BkfCnt1_1(i), 40)
                            g3.DrawImage(PicBoss1_2_0.Image, ch_Teki1_1_Px(i) - 183, ch_Teki1_1_Py(i) - 129, 396, 288)
                            ' Every extra Graphics and Matrix made for this entry is disposed
                            ' here, once all drawing for the entry is finished.
                            g1.Dispose()
                            mat1.Dispose()
                            g2.Dispose()
                            mat2.Dispose()
                            g3.Dispose()
                            mat3.Dispose()
                        End If
                        If i >= 42 And i <= 46 Then
                            Call Teki1_1_Kaihei2_8(i)
                            Call RoboFoot1_1_KakuDo2(i)
                            Dim mat3 As New Drawing2D.Matrix
                            ' Let X0 = Px - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9*Rt1_2, the left
                            ' edge shared by every Robo0_2, _3 and _4 draw in this block. The
                            ' pivot is (X0+526, Py-55). The angle here is the exact negation of
                            ' the one at mat6. For example, Rt1_4 = 3 with the other terms at 0
                            ' gives -6 degrees here and +6 there.
                            mat3.RotateAt(-2 * ch_Teki1_1_Rt1_4(i) + 2 * ch_Teki1_1_Rt1_5(i) + 2 * ch_Teki1_1_Rt1_6(i) - 2 * ch_Teki1_1_Rt1_7(i), New Point(ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 526, ch_Teki1_1_Py(i) - 127 - 15 + 87))
                            Dim g3 As Graphics = Graphics.FromImage(CanvasWork)
                            g3.Transform = mat3
                            ' This copy is drawn before the body at the PicZak4_Robo0_0 line, so
                            ' the body covers it. The g6 copy is drawn after the body and lies on
                            ' top.
                            g3.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 127 - 15, 700, 100)
                            If i = 46 Then
                                g3.DrawImage(PicZak4_Robo0_3.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
                                g3.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 371, ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(i), 46)

                                ' The y position rises by 4.9 per BkfCnt1_1 step while the height
                                ' shrinks by 9.8, so the strip stays centred on the same line as
                                ' it shrinks. For example, a count of 2 gives width 280 and height
                                ' CInt(78.4) = 78.
                                g3.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 468, CInt(ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9 * ch_Teki1_1_BkfCnt1_1(i)), 350 - 35 * ch_Teki1_1_BkfCnt1_1(i), CInt(98 - 9.8 * ch_Teki1_1_BkfCnt1_1(i)))
                                g3.DrawImage(PicZak4_Robo0_4.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 10, ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
                            End If

                            Dim mat4 As New Drawing2D.Matrix
                            ' g4 and g5 draw the same Robo0_1 part about the same pivot, (Px+108,
                            ' Py+38), at opposite angles Rtk1_2 and -Rtk1_2. g4 is drawn before
                            ' the body, so the body hides it; g5 is drawn after, so it shows in
                            ' front.
                            mat4.RotateAt(ch_Teki1_1_Rtk1_2(i), New Point(ch_Teki1_1_Px(i) - 225 + 333, ch_Teki1_1_Py(i) - 127 + 123 + 42))
                            Dim g4 As Graphics = Graphics.FromImage(CanvasWork)
                            g4.Transform = mat4
                            ' The strip width shrinks from 170 by 17 per BkfCnt1_1 step. For
                            ' example, a count of 4 gives 102.
                            g4.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(i) - 225 + 333 + 343, ch_Teki1_1_Py(i) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(i), 50)
                            g4.DrawImage(PicZak4_Robo0_1.Image, ch_Teki1_1_Px(i) - 225 + 333, ch_Teki1_1_Py(i) - 127 + 123, 380, 150)
                            If i = 46 Then
                                Dim mat7 As New Drawing2D.Matrix
                                ' The pivot is (Px-178, Py+98), and it uses the same Rtk1_2 angle
                                ' as g4.
                                mat7.RotateAt(ch_Teki1_1_Rtk1_2(i), New Point(ch_Teki1_1_Px(i) - 225 + 47, ch_Teki1_1_Py(i) - 127 + 225))
                                Dim g7 As Graphics = Graphics.FromImage(CanvasWork)
                                g7.Transform = mat7
                                ' The right edge stays at the pivot x, because x + width = Px-178
                                ' for any count, and the vertical centre stays at Py+98. The part
                                ' therefore shrinks toward the pivot. For example, a count of 5
                                ' gives a 250x74 rectangle ending at Px-178.
                                g7.DrawImage(PicZak4_Robo0_0_Bd00.Image, ch_Teki1_1_Px(i) - 225 + 47 - 500 + 50 * ch_Teki1_1_BkfCnt1_1(i), CInt(ch_Teki1_1_Py(i) - 127 + 225 - 74 + 7.4 * ch_Teki1_1_BkfCnt1_1(i)), 500 - 50 * ch_Teki1_1_BkfCnt1_1(i), CInt(148 - 14.8 * ch_Teki1_1_BkfCnt1_1(i)))
                                g7.Dispose()
                                mat7.Dispose()
                            End If
                            ' The 480x284 body is drawn unrotated through g0 between the two
                            ' groups of rotated parts, and that placement decides which parts
                            ' appear behind it and which in front.
                            g0.DrawImage(PicZak4_Robo0_0.Image, ch_Teki1_1_Px(i) - 225, ch_Teki1_1_Py(i) - 127, 480, 284)
                            Dim mat5 As New Drawing2D.Matrix
                            mat5.RotateAt(0 - ch_Teki1_1_Rtk1_2(i), New Point(ch_Teki1_1_Px(i) - 225 + 333, ch_Teki1_1_Py(i) - 127 + 123 + 42))
                            Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                            g5.Transform = mat5
                            g5.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(i) - 225 + 333 + 343, ch_Teki1_1_Py(i) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(i), 50)
                            g5.DrawImage(PicZak4_Robo0_1.Image, ch_Teki1_1_Px(i) - 225 + 333, ch_Teki1_1_Py(i) - 127 + 123, 380, 150)

                            Dim mat6 As New Drawing2D.Matrix
                            ' This is the mirror of mat3: the same pivot and every term with its
                            ' sign flipped, so the two copies of Robo0_2 spread apart
                            ' symmetrically.
                            mat6.RotateAt(2 * ch_Teki1_1_Rt1_4(i) - 2 * ch_Teki1_1_Rt1_5(i) - 2 * ch_Teki1_1_Rt1_6(i) + 2 * ch_Teki1_1_Rt1_7(i), New Point(ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 526, ch_Teki1_1_Py(i) - 127 - 15 + 87))
                            Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                            g6.Transform = mat6
                            g6.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 127 - 15, 700, 100)
                            If i = 46 Then
                                g6.DrawImage(PicZak4_Robo0_3.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i), ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
                                g6.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 371, ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(i), 46)

                                g6.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 468, CInt(ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9 * ch_Teki1_1_BkfCnt1_1(i)), 350 - 35 * ch_Teki1_1_BkfCnt1_1(i), CInt(98 - 9.8 * ch_Teki1_1_BkfCnt1_1(i)))
                                g6.DrawImage(PicZak4_Robo0_4.Image, ch_Teki1_1_Px(i) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(i) + 299 + 10, ch_Teki1_1_Py(i) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
                            End If
                            g3.Dispose()
                            mat3.Dispose()
                            g4.Dispose()
                            mat4.Dispose()
                            g5.Dispose()
                            mat5.Dispose()
                            g6.Dispose()
                            mat6.Dispose()
                        End If
                        ' The index equal to ch_Teki1_1_MAX gets the same two update calls as 42
                        ' to 46, and its drawing is handed to DisplayTeki1_1_StNo1_n56_1 on the
                        ' same bitmap.
                        If i = ch_Teki1_1_MAX Then
                            Call Teki1_1_Kaihei2_8(i)
                            Call RoboFoot1_1_KakuDo2(i)
                            Call DisplayTeki1_1_StNo1_n56_1(CanvasWork, i)
                        End If
                    End If
                    ' Any positive BonBon value skips all the drawing above for that entry, and
                    ' from then on only this countdown runs for it.
                    If ch_Teki1_1_BonBon(i) > 0 Then
                        ' Zeroing Dx and Dy keeps the entry in place while the counter runs.
                        ch_Teki1_1_Dx(i) = 0
                        ch_Teki1_1_Dy(i) = 0
                        ch_Teki1_1_BonBon_Cnt(i) += 1
                        ' The entry is retired once the counter reaches 22, counting one step per
                        ' call of this method in which it is active.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 22 Then
                            '退場
                            ch_Teki1_1_Px(i) = 3550
                            ' Parking the entry at (3550, 345), clearing BonBon and clearing
                            ' Active together stop it from being drawn or counted again until
                            ' those fields are set once more.
                            ch_Teki1_1_Py(i) = 345
                            ch_Teki1_1_BonBon_Cnt(i) = 23
                            ch_Teki1_1_BonBon(i) = 0
                            ch_Teki1_1_Active(i) = 0
                            ' m_Back_No is always 1 at this point, so the gain is (32 + 2*(2+i)) *
                            ' m_Jiki_No. For example, i = 5 with m_Jiki_No = 1 adds 46, and i = 29
                            ' adds 94.
                            m_Score += (32 + 2 * (2 + i)) * (m_Jiki_No) * m_Back_No
                            m_Gekituisuu += 1
                        End If
                    End If
                End If
            Next i
            ' g0 is disposed only after the loop, because every index uses it.
            g0.Dispose()
        End If
    End Sub

End Class
