' Draws and scrolls a black-backed background made of eight horizontally scrolling strip layers,
' and resets one ship's state. MoveBack2_0_0_O_B01 updates the shared ch_Back1_0_0_O_B00_* arrays
' (Px, Py, Dx, Dy) each frame, and DisplayBack2_0_0_O_B01 paints from whatever Px, Py and Rt1_2
' values are current, so a frame shows the offsets from the last move. Both methods do nothing
' unless m_Back_No is 2 and m_GameTime is between 201 and 20000 inclusive. Layers are painted in
' index order, so higher indexes cover lower ones and also scroll faster. InitJiki1_1 separately
' restores the ch_Jiki1_1_* fields to their starting values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '2-0-0-O-B01
    Private Sub DisplayBack2_0_0_O_B01(ByVal CanvasWork As Bitmap)
        ' Only background number 2 is painted here; any other value leaves CanvasWork untouched.
        If m_Back_No <> 2 Then Exit Sub
        ' The time window is inclusive at both ends, 201 through 20000, and matches the check in
        ' MoveBack2_0_0_O_B01, so drawing and movement start and stop on the same frame.
        If m_GameTime < 201 Or 20000 < m_GameTime Then Exit Sub
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        ' The whole B1280 by B720 canvas is cleared to black first, so any rows the strips below
        ' do not cover stay black.
        g.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
        '小背景パーツ(壁)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0), ch_Back1_0_0_O_B00_Py(0) + 340), New Size(B1280, 40)),
            New Rectangle(New Point(0, 0), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        ' Every strip is drawn twice, at Px and at Px + B1280, so the pair tiles horizontally;
        ' with Px = -300 the copies span -300 to 980 and 980 to 2260, filling the visible 0 to
        ' B1280 range while Px stays above -B1280.
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(0) + B1280, ch_Back1_0_0_O_B00_Py(0) + 340), New Size(B1280, 40)),
            New Rectangle(New Point(0, 0), New Size(B1280, 40)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁) 部分
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 340 - 40), New Size(B1280, 40)),
            New Rectangle(New Point(0, 40), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        ' Layers 1 to 4 follow one pattern: layer k takes the 40-row source band starting at row
        ' 40k and places it at y = 340 - 40k and again at 340 + 40k, so the bands spread outward
        ' evenly from 340; layer 2, for example, lands at 260 and 420.
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 340 - 40), New Size(B1280, 40)),
            New Rectangle(New Point(0, 40), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        ' The lower copy uses the same source band without flipping, so it is not a mirror image
        ' of the upper one.
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1), ch_Back1_0_0_O_B00_Py(1) + 340 + 40), New Size(B1280, 40)),
            New Rectangle(New Point(0, 40), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(1) + B1280, ch_Back1_0_0_O_B00_Py(1) + 340 + 40), New Size(B1280, 40)),
            New Rectangle(New Point(0, 40), New Size(B1280, 40)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁) 部分
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 340 - 80), New Size(B1280, 40)),
            New Rectangle(New Point(0, 80), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 340 - 80), New Size(B1280, 40)),
            New Rectangle(New Point(0, 80), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2), ch_Back1_0_0_O_B00_Py(2) + 340 + 80), New Size(B1280, 40)),
            New Rectangle(New Point(0, 80), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(2) + B1280, ch_Back1_0_0_O_B00_Py(2) + 340 + 80), New Size(B1280, 40)),
            New Rectangle(New Point(0, 80), New Size(B1280, 40)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁) 部分
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(3), ch_Back1_0_0_O_B00_Py(3) + 340 - 120), New Size(B1280, 40)),
            New Rectangle(New Point(0, 120), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        ' Layer 3's upper copy sits at 340 - 120 = 220, reaching up toward the top edge of the
        ' centre region.
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(3) + B1280, ch_Back1_0_0_O_B00_Py(3) + 340 - 120), New Size(B1280, 40)),
            New Rectangle(New Point(0, 120), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(3), ch_Back1_0_0_O_B00_Py(3) + 340 + 120), New Size(B1280, 40)),
            New Rectangle(New Point(0, 120), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(3) + B1280, ch_Back1_0_0_O_B00_Py(3) + 340 + 120), New Size(B1280, 40)),
            New Rectangle(New Point(0, 120), New Size(B1280, 40)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁) 部分
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(4), ch_Back1_0_0_O_B00_Py(4) + 340 - 160), New Size(B1280, 40)),
            New Rectangle(New Point(0, 160), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(4) + B1280, ch_Back1_0_0_O_B00_Py(4) + 340 - 160), New Size(B1280, 40)),
            New Rectangle(New Point(0, 160), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(4), ch_Back1_0_0_O_B00_Py(4) + 340 + 160), New Size(B1280, 40)),
            New Rectangle(New Point(0, 160), New Size(B1280, 40)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Line1_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(4) + B1280, ch_Back1_0_0_O_B00_Py(4) + 340 + 160), New Size(B1280, 40)),
            New Rectangle(New Point(0, 160), New Size(B1280, 40)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), CInt(ch_Back1_0_0_O_B00_Py(5) + 360 - 194 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        ' Layer 5 stacks two 97-row bands taken from PicBack_Bou0_1 (source rows 0 and 98) above y
        ' = 360, and repeats them below. Adding 0.6 * Rt1_2(5) pushes the upper pair up and the
        ' lower pair down; with Rt1_2(5) = 100 the upper stack starts at 360 - 194 - 60 + 1 = 107
        ' and the lower at 360 + 60 - 1 = 419.
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, CInt(ch_Back1_0_0_O_B00_Py(5) + 360 - 194 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        ' Second band of the upper stack, taken from source row 98. CInt rounds the fractional
        ' position to the nearest integer, with ties going to the even number.
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), CInt(ch_Back1_0_0_O_B00_Py(5) + 360 - 97 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, CInt(ch_Back1_0_0_O_B00_Py(5) + 360 - 97 - 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        ' The lower pair starts 1 pixel above the computed edge while the upper pair ends 1 pixel
        ' below it; at Rt1_2 = 0 the upper stack ends at row 361 and the lower one starts at 359,
        ' so the halves overlap by two rows.
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), CInt(ch_Back1_0_0_O_B00_Py(5) + 360 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, CInt(ch_Back1_0_0_O_B00_Py(5) + 360 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5), CInt(ch_Back1_0_0_O_B00_Py(5) + 360 + 97 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(5) + B1280, CInt(ch_Back1_0_0_O_B00_Py(5) + 360 + 97 + 0.6 * ch_Back1_0_0_O_B00_Rt1_2(5) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6), CInt(ch_Back1_0_0_O_B00_Py(6) + 360 - 194 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        ' Layer 6 repeats layer 5 with a factor of 0.9, so for an equal Rt1_2 value its halves
        ' open 1.5 times as far apart as layer 5's.
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6) + B1280, CInt(ch_Back1_0_0_O_B00_Py(6) + 360 - 194 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6), CInt(ch_Back1_0_0_O_B00_Py(6) + 360 - 97 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6) + B1280, CInt(ch_Back1_0_0_O_B00_Py(6) + 360 - 97 - 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) + 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6), CInt(ch_Back1_0_0_O_B00_Py(6) + 360 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6) + B1280, CInt(ch_Back1_0_0_O_B00_Py(6) + 360 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 0), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6), CInt(ch_Back1_0_0_O_B00_Py(6) + 360 + 97 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_1.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(6) + B1280, CInt(ch_Back1_0_0_O_B00_Py(6) + 360 + 97 + 0.9 * ch_Back1_0_0_O_B00_Rt1_2(6) - 1)), New Size(B1280, 97)),
            New Rectangle(New Point(0, 98), New Size(B1280, 97)),
            GraphicsUnit.Pixel)

        '小背景パーツ(壁)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7), ch_Back1_0_0_O_B00_Py(7) + 360 - 338 - ch_Back1_0_0_O_B00_Rt1_2(7) + 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 0), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        ' Layer 7 uses 169-row bands of PicBack_Bou0_2 (source rows 0 and 170) and applies
        ' Rt1_2(7) at full scale in integer arithmetic, so no CInt is needed. Being drawn last, it
        ' covers everything painted before it.
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7) + B1280, ch_Back1_0_0_O_B00_Py(7) + 360 - 338 - ch_Back1_0_0_O_B00_Rt1_2(7) + 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 0), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7), ch_Back1_0_0_O_B00_Py(7) + 360 - 169 - ch_Back1_0_0_O_B00_Rt1_2(7) + 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 170), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7) + B1280, ch_Back1_0_0_O_B00_Py(7) + 360 - 169 - ch_Back1_0_0_O_B00_Rt1_2(7) + 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 170), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7), ch_Back1_0_0_O_B00_Py(7) + 360 + ch_Back1_0_0_O_B00_Rt1_2(7) - 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 0), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7) + B1280, ch_Back1_0_0_O_B00_Py(7) + 360 + ch_Back1_0_0_O_B00_Rt1_2(7) - 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 0), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7), ch_Back1_0_0_O_B00_Py(7) + 360 + 169 + ch_Back1_0_0_O_B00_Rt1_2(7) - 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 170), New Size(B1280, 169)),
            GraphicsUnit.Pixel)
        g.DrawImage(PicBack_Bou0_2.Image,
            New Rectangle(New Point(ch_Back1_0_0_O_B00_Px(7) + B1280, ch_Back1_0_0_O_B00_Py(7) + 360 + 169 + ch_Back1_0_0_O_B00_Rt1_2(7) - 1), New Size(B1280, 169)),
            New Rectangle(New Point(0, 170), New Size(B1280, 169)),
            GraphicsUnit.Pixel)

        ' The Graphics object is created on every call, so it is released here; CanvasWork itself
        ' belongs to the caller.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Advances the layer positions for one frame; the rendering method reads the results.
    ''' </summary>
    Private Sub MoveBack2_0_0_O_B01()
        Dim i As Integer

        If m_Back_No <> 2 Then Exit Sub
        If m_GameTime < 201 Or 20000 < m_GameTime Then Exit Sub

        ' Runs over nine entries, 0 to 8, although only entries 0 to 7 receive a speed below and
        ' are drawn by DisplayBack2_0_0_O_B01.
        For i = 0 To 8
            ' KaiheiBack1_0_0_O_B01 is called for each index before that index's position changes
            ' in this frame.
            KaiheiBack1_0_0_O_B01(i)

            ' Speed grows with time and with the layer index, for parallax: at m_GameTime = 1000,
            ' layer 0 gets -(5 + 1) = -6 and layer 7 gets -(5 + 8) = -13 pixels per frame. At the
            ' earliest active time of 201, layer 0 gets CInt(-2.005) = -2.
            If i = 0 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 1))
            If i = 1 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 2))
            If i = 2 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 3))
            If i = 3 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 4))
            If i = 4 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 5))
            If i = 5 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 6))
            If i = 6 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 7))
            If i = 7 Then ch_Back1_0_0_O_B00_Dx(i) = CInt(-(0.005 * m_GameTime + 8))

            ' Vertical speed is fixed at zero.
            ch_Back1_0_0_O_B00_Dy(i) = 0

            ch_Back1_0_0_O_B00_Px(i) += ch_Back1_0_0_O_B00_Dx(i)
            ' Py is assigned rather than accumulated, so it is reset to Dy, which is 0, on every
            ' frame.
            ch_Back1_0_0_O_B00_Py(i) = ch_Back1_0_0_O_B00_Dy(i)
            ' Once a layer has scrolled a full image width it wraps back to 0. Any overshoot is
            ' discarded rather than carried over, so with Px = -1275 and Dx = -13 the value
            ' becomes 0 instead of -8.
            If ch_Back1_0_0_O_B00_Px(i) <= -B1280 Then
                ch_Back1_0_0_O_B00_Px(i) = 0
            End If
        Next
    End Sub


    ''' <summary>
    ''' Puts the ship back in its starting state: at x = -800, to the left of the canvas origin, and
    ''' at y = 330, with no motion and every counter cleared.
    ''' </summary>
    Private Sub InitJiki1_1()
        ch_Jiki1_1_Px = -800
        ch_Jiki1_1_Py = 330
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BkfCt1_2 = 0
        ch_Jiki1_1_BkfCnt1_2 = 0
        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0
        ch_Jiki1_1_BonBon2 = 0
        ch_Jiki1_1_BonBon2_Cnt = 0
        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_Bmnt = 0
        ch_Jiki1_1_Bmn = 0
        ' Active is set to 1 after all the other fields have been cleared, so the ship is marked
        ' active with fresh counters.
        ch_Jiki1_1_Active = 1
    End Sub


End Class
