' Draws and scrolls a three-layer mountain backdrop while m_Back_No is 1 or 3 and m_GameTime is
' from 201 through 20000. MoveBack1_0_0_O_B01 advances the per-layer offsets held in the
' ch_Back1_0_0_O_B00 arrays, and DisplayBack1_0_0_O_B01 reads the same offsets to paint the layers
' onto a bitmap, so calling Move before Display each frame shows the newest positions. Each layer
' is split into an upper and a lower pair of image strips, and Rt1_2 pushes the two pairs apart
' from the screen's middle row 360. Each strip is painted twice, B1280 apart, so horizontal
' scrolling wraps with no visible edge.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Paints the canvas from scratch, back to front, so layer 2 (drawn last) covers layers 1 and 0
    ''' where they overlap.
    ''' </summary>
    Private Sub DisplayBack1_0_0_O_B01(ByVal CanvasWork As Bitmap)

        ' Outside these background numbers or this time window nothing is drawn, and the canvas
        ' keeps its earlier contents.
        If m_Back_No = 1 Or m_Back_No = 3 Then
            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Clearing to black first means any gap opened between the upper and lower strips
                ' shows as black.
                g.FillRectangle(Brushes.Black, 0, 0, B1280, B720)

                '---背後山群_0
                '橘色山遠
                '第一行山群
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0), ch_Back1_0_0_O_B00_Py(0) + 360 - 194 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                ' The second copy sits one width to the right, so with Px between -B1280 and 0 the
                ' two copies together span the full width. With Option Strict Off, the Double sums
                ' in these coordinates are implicitly rounded to Integer for Point.
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0) + B1280, ch_Back1_0_0_O_B00_Py(0) + 360 - 194 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                ' Source row 98 selects the image's second 97-pixel strip, placed directly below
                ' the first, so the upper pair ends at 361 - 0.6*Rt1_2. With Rt1_2 = 10, the upper
                ' strips start at y 161 and 258 and end at 355.
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0), ch_Back1_0_0_O_B00_Py(0) + 360 - 97 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0) + B1280, ch_Back1_0_0_O_B00_Py(0) + 360 - 97 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                '第二行山群
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0), ch_Back1_0_0_O_B00_Py(0) + 360 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                ' The lower pair mirrors the upper one, starting at 359 + 0.6*Rt1_2. With Rt1_2 =
                ' 10 its strips start at 365 and 462, leaving a 10-row black gap after 355. With
                ' Rt1_2 = 0 the pairs overlap by two rows instead.
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0) + B1280, ch_Back1_0_0_O_B00_Py(0) + 360 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0), ch_Back1_0_0_O_B00_Py(0) + 360 + 97 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0) + B1280, ch_Back1_0_0_O_B00_Py(0) + 360 + 97 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(0) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)

                '---背後山群_1
                'カーキ色山中
                '第一行山群
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 360 - 194 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                ' Layer 1 uses the same image and strip layout with factor 0.9, so for the same
                ' Rt1_2 it spreads farther from the middle than layer 0.
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 360 - 194 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 360 - 97 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 360 - 97 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) + 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                '第二行山群
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 360 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 360 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 0), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 360 + 97 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_1.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 360 + 97 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(1) - 1), New Size(B1280, 97)), New Rectangle(New Point(0, 98), New Size(B1280, 97)), GraphicsUnit.Pixel)

                '---背後山群_2
                'カーキ色山五合目
                '第一行山群
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 360 - 338 - ch_Back1_0_0_O_B00_Rt1_2(2) + 1), New Size(B1280, 169)), New Rectangle(New Point(0, 0), New Size(B1280, 169)), GraphicsUnit.Pixel)
                ' Layer 2 uses taller 169-pixel strips from PicBack_Bou0_2 and applies Rt1_2 at
                ' full scale. Its upper pair starts near y 22 and its lower pair ends near 698
                ' plus the spread.
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 360 - 338 - ch_Back1_0_0_O_B00_Rt1_2(2) + 1), New Size(B1280, 169)), New Rectangle(New Point(0, 0), New Size(B1280, 169)), GraphicsUnit.Pixel)
                ' The second strip starts at source row 170, one row past the first 169-pixel
                ' strip.
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 360 - 169 - ch_Back1_0_0_O_B00_Rt1_2(2) + 1), New Size(B1280, 169)), New Rectangle(New Point(0, 170), New Size(B1280, 169)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 360 - 169 - ch_Back1_0_0_O_B00_Rt1_2(2) + 1), New Size(B1280, 169)), New Rectangle(New Point(0, 170), New Size(B1280, 169)), GraphicsUnit.Pixel)
                '第二行山群
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 360 + ch_Back1_0_0_O_B00_Rt1_2(2) - 1), New Size(B1280, 169)), New Rectangle(New Point(0, 0), New Size(B1280, 169)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 360 + ch_Back1_0_0_O_B00_Rt1_2(2) - 1), New Size(B1280, 169)), New Rectangle(New Point(0, 0), New Size(B1280, 169)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 360 + 169 + ch_Back1_0_0_O_B00_Rt1_2(2) - 1), New Size(B1280, 169)), New Rectangle(New Point(0, 170), New Size(B1280, 169)), GraphicsUnit.Pixel)
                g.DrawImage(PicBack_Bou0_2.Image, New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 360 + 169 + ch_Back1_0_0_O_B00_Rt1_2(2) - 1), New Size(B1280, 169)), New Rectangle(New Point(0, 170), New Size(B1280, 169)), GraphicsUnit.Pixel)

                ' Releases the Graphics created from CanvasWork after all three layers are drawn.
                g.Dispose()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Updates the offsets DisplayBack1_0_0_O_B01 draws from, under the same background and time
    ''' window.
    ''' </summary>
    Private Sub MoveBack1_0_0_O_B01()
        Dim i As Integer

        'カーキ色山中群移動と戻し
        'カーキ色山遠群移動と戻し

        If m_Back_No = 1 Or m_Back_No = 3 Then
            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                ' Walks nine entries, but only entries 0 to 2 get a speed set here, and only those
                ' three are drawn; the others keep whatever Dx they already hold.
                For i = 0 To 8
                    ' Called for each entry before that entry's velocity and position are updated.
                    KaiheiBack1_0_0_O_B01(i)
                    ' Speed grows with game time and is larger for later layers, which gives the
                    ' parallax. At m_GameTime 1000, 0.005*1000 = 5, so Dx is -7, -8 and -9 for
                    ' entries 0, 1 and 2.
                    If i = 0 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 1)
                    If i = 1 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 2)
                    If i = 2 Then ch_Back1_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 3)
                    ' This test repeats the outer one, so it always holds here and vertical
                    ' velocity is zero.
                    If m_Back_No = 1 Or m_Back_No = 3 Then ch_Back1_0_0_O_B00_Dy(i) = 0     '平行移動なし
                    ch_Back1_0_0_O_B00_Px(i) += ch_Back1_0_0_O_B00_Dx(i) '横移動
                    ' Py is assigned rather than accumulated, so each frame it equals Dy (zero)
                    ' instead of drifting.
                    ch_Back1_0_0_O_B00_Py(i) = ch_Back1_0_0_O_B00_Dy(i) '縦移動
                    ' After a full width of scrolling, the second drawn copy sits exactly where
                    ' the first began, so resetting to 0 continues the loop seamlessly.
                    If ch_Back1_0_0_O_B00_Px(i) <= -B1280 Then ch_Back1_0_0_O_B00_Px(i) = 0 '戻り
                Next
            End If
        End If
    End Sub

End Class
