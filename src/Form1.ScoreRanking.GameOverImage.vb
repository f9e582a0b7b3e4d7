Partial Public Class Form1
    Inherits Form

#Region "Draw_Score_Ranking(キャンバス)"

    ''' <summary>
    ''' Draw_Score_Ranking(キャンバス)
    ''' </summary>
    Private Sub Draw_Score_Ranking(CanvasWork As Bitmap)

        '次の時期のカウント処理
        If m_Jiki_No = 1 Then
            ' The board is shown only while m_Jiki_No is 1, for frames 8500 through 9000 inclusive
            ' (501 frames), with all thirty entries in yellow.
            DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, Color.Yellow)
        End If

    End Sub

#End Region

#Region "DisplayScoreRanking(キャンバス,カウント開始Suu,カウント終了Suu,テキストの色)"


    ''' <summary>
    ''' DisplayScoreRanking(キャンバス,カウント開始Suu,カウント終了Suu,テキストの色)
    ''' </summary>
    Private Sub DisplayScoreRanking1_1_1(
        CanvasWork As Bitmap,
        ByVal Suu7001 As Integer,
        ByVal Suu7500 As Integer,
        ByVal Color_Y As Color)
        ' The board is drawn only on backgrounds 1 and 2, even while the frame window is open.
        If m_Back_No >= 1 And m_Back_No <= 2 Then

            '処理が開始されたらカウント開始
            If (m_GameTime >= Suu7001 And m_GameTime <= Suu7500) Then
                ' Every piece of the board is placed from k = m_GameTime - Suu7001, with the first
                ' column's left edge at 1389 - 6k, so the whole board slides 6 px left per frame.
                ' With the window 8500 to 9000 passed by Draw_Score_Ranking, k runs 0 to 500. At
                ' frame 8700 (k = 200) the first column is at x 189. At k = 500 it is at -1611, so
                ' even the third column's right edge (-1611 + 800 + 300 = -511) and the header's
                ' (-1611 + 300 + 500 = -811) lie left of x 0. This Graphics is disposed at the end
                ' of the same block.
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                '空リーダーボード|横長
                g. _
                    DrawImage(PicScoreBana0_0.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 300, 60), New Size(500, 50)),
                        New Rectangle(New Point(0, 0), New Size(500, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 110), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 160), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 210), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 260), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 310), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 360), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 410), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 460), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 510), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001), 560), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)


                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 110), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 160), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 210), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 260), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 310), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 360), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 410), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 460), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 510), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 400, 560), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)


                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 110), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 160), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 210), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 260), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 310), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 360), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 410), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 460), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 510), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                '空リーダーボード|左端縦
                g. _
                    DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800, 560), New Size(300, 50)),
                        New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)


                ' The font and brush are made on every frame the board is visible.
                Dim ScoreDotFont As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
                ' The caller passes the text colour so the same board can be drawn in another
                ' colour.
                Dim BrushS As New SolidBrush(Color_Y)
                '1    横行のスコアボード
                Dim Point1 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 129)
                ' Text sits 61 px right of and 19 px below its 50 px row (129 against 110), so it
                ' stays inside the row image as the board slides. Str puts a leading space before
                ' a non-negative number, so two spaces follow the colon.
                g.DrawString("Sc-No-01" & " : " & Str(m_Score), ScoreDotFont, BrushS, Point1)
                ' Rows are 50 px apart, so the text of entry n within a column is at y 129 + 50 *
                ' (n - 1). Entry 2 gives 179, which is 19 px into the row image drawn at 160.
                Dim Point2 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 179)
                ' Each entry shows m_Score less a fixed step of 500 per rank. Entry 10 is m_Score
                ' - 4500 and goes negative whenever m_Score is below 4500; Str then shows a minus
                ' sign instead of the leading space.
                g.DrawString("Sc-No-02" & " : " & Str(m_Score - 500), ScoreDotFont, BrushS, Point2)
                ' Entry n shows m_Score - 500 * (n - 1), so entry 3 subtracts 1000. With m_Score
                ' 12000 this entry reads "Sc-No-03 :  11000", the second space coming from Str.
                Dim Point3 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 229)
                g.DrawString("Sc-No-03" & " : " & Str(m_Score - 1000), ScoreDotFont, BrushS, Point3)
                Dim Point4 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 279)
                g.DrawString("Sc-No-04" & " : " & Str(m_Score - 1500), ScoreDotFont, BrushS, Point4)
                Dim Point5 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 329)
                g.DrawString("Sc-No-05" & " : " & Str(m_Score - 2000), ScoreDotFont, BrushS, Point5)
                Dim Point6 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 379)
                g.DrawString("Sc-No-06" & " : " & Str(m_Score - 2500), ScoreDotFont, BrushS, Point6)
                ' With m_Score 3000, entry 7 is the first to reach zero and shows " 0". Entry 8
                ' below it then shows "-500".
                Dim Point7 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 429)
                g.DrawString("Sc-No-07" & " : " & Str(m_Score - 3000), ScoreDotFont, BrushS, Point7)
                Dim Point8 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 479)
                g.DrawString("Sc-No-08" & " : " & Str(m_Score - 3500), ScoreDotFont, BrushS, Point8)
                Dim Point9 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 529)
                g.DrawString("Sc-No-09" & " : " & Str(m_Score - 4000), ScoreDotFont, BrushS, Point9)
                ' Entry 10 is the bottom of the first column at y 579, 19 px into the last row
                ' image at 560.
                Dim Point10 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 61, 579)
                g.DrawString("Sc-No-10" & " : " & Str(m_Score - 4500), ScoreDotFont, BrushS, Point10)

                '2    横行のスコアボード
                Dim Point11 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 129)
                ' The second column is offset 400 px right of the first, and its entries continue
                ' the 500-per-rank steps from 5000 to 9500.
                g.DrawString("Sc-No-11" & " : " & Str(m_Score - 5000), ScoreDotFont, BrushS, Point11)
                ' Column 2 reuses the y values 129 to 579 of column 1, and only x moves by 400.
                ' Entry 12 therefore sits level with entry 2.
                Dim Point12 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 179)
                g.DrawString("Sc-No-12" & " : " & Str(m_Score - 5500), ScoreDotFont, BrushS, Point12)
                Dim Point13 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 229)
                g.DrawString("Sc-No-13" & " : " & Str(m_Score - 6000), ScoreDotFont, BrushS, Point13)
                Dim Point14 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 279)
                g.DrawString("Sc-No-14" & " : " & Str(m_Score - 6500), ScoreDotFont, BrushS, Point14)
                Dim Point15 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 329)
                g.DrawString("Sc-No-15" & " : " & Str(m_Score - 7000), ScoreDotFont, BrushS, Point15)
                ' The rule m_Score - 500 * (n - 1) still holds here, so entry 16 is m_Score -
                ' 7500. With m_Score 20000 it shows " 12500".
                Dim Point16 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 379)
                g.DrawString("Sc-No-16" & " : " & Str(m_Score - 7500), ScoreDotFont, BrushS, Point16)
                Dim Point17 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 429)
                g.DrawString("Sc-No-17" & " : " & Str(m_Score - 8000), ScoreDotFont, BrushS, Point17)
                Dim Point18 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 479)
                g.DrawString("Sc-No-18" & " : " & Str(m_Score - 8500), ScoreDotFont, BrushS, Point18)
                Dim Point19 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 529)
                g.DrawString("Sc-No-19" & " : " & Str(m_Score - 9000), ScoreDotFont, BrushS, Point19)
                ' Entry 20 closes column 2 at y 579 with m_Score - 9500, which is negative for any
                ' m_Score below 9500.
                Dim Point20 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61, 579)
                g.DrawString("Sc-No-20" & " : " & Str(m_Score - 9500), ScoreDotFont, BrushS, Point20)

                '3    横行のスコアボード
                Dim Point21 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 129)
                ' The third column is offset 800 px right of the first, with the same row and text
                ' offsets as the other columns, and its entries continue from 10000 to 14500.
                g.DrawString("Sc-No-21" & " : " & Str(m_Score - 10000), ScoreDotFont, BrushS, Point21)
                ' Column 3 is built from the same k-based x as the other columns and the header,
                ' so the spacing between them stays fixed while they slide. Entry 22 sits 400 px
                ' right of entry 12.
                Dim Point22 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 179)
                g.DrawString("Sc-No-22" & " : " & Str(m_Score - 10500), ScoreDotFont, BrushS, Point22)
                Dim Point23 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 229)
                g.DrawString("Sc-No-23" & " : " & Str(m_Score - 11000), ScoreDotFont, BrushS, Point23)
                Dim Point24 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 279)
                g.DrawString("Sc-No-24" & " : " & Str(m_Score - 11500), ScoreDotFont, BrushS, Point24)
                Dim Point25 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 329)
                g.DrawString("Sc-No-25" & " : " & Str(m_Score - 12000), ScoreDotFont, BrushS, Point25)
                ' With m_Score 12000, entry 25 shows " 0" and entries 26 to 30 show negatives from
                ' "-500" down to "-2500".
                Dim Point26 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 379)
                g.DrawString("Sc-No-26" & " : " & Str(m_Score - 12500), ScoreDotFont, BrushS, Point26)
                Dim Point27 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 429)
                g.DrawString("Sc-No-27" & " : " & Str(m_Score - 13000), ScoreDotFont, BrushS, Point27)
                Dim Point28 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 479)
                g.DrawString("Sc-No-28" & " : " & Str(m_Score - 13500), ScoreDotFont, BrushS, Point28)
                Dim Point29 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 529)
                g.DrawString("Sc-No-29" & " : " & Str(m_Score - 14000), ScoreDotFont, BrushS, Point29)
                ' Entry 30, at m_Score - 14500, is the lowest value shown, so every entry on the
                ' board is non-negative only when m_Score is at least 14500.
                Dim Point30 = New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61, 579)
                g.DrawString("Sc-No-30" & " : " & Str(m_Score - 14500), ScoreDotFont, BrushS, Point30)

                'スココアボード|スポットライト
                g. _
                    DrawImage(PicLayerCg14_1.Image,
                              New Rectangle(New Point(1389 - 6 * (m_GameTime - Suu7001) + 800 + 400 + 135 - 0.27 * (m_GameTime - Suu7001), 360 - 0.6 * (m_GameTime - Suu7001)), New Size(0.54 * (m_GameTime - Suu7001), 1.2 * (m_GameTime - Suu7001))),
                        New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)

                ' The spotlight drawn just above scales its 270x600 source by k / 500: its width
                ' is 0.54k and its height 1.2k. Its left edge is shifted back by half the width
                ' and its top by half the height, so it grows about a centre at (2724 - 6k, 360)
                ' that slides with the board. At k = 500 it reaches the full 270x600 with its top
                ' at 60. Its fractional values are converted to Integer when the Point and Size
                ' are built. The brush, font and Graphics exist only inside the frame window and
                ' are released here.
                BrushS.Dispose()
                ScoreDotFont.Dispose()
                g.Dispose()
            End If
        End If
    End Sub

#End Region

#Region "ゲームオーバー画像拡大縮小(キャンバス,画像)"

    ''' <summary>
    ''' The image is drawn scaled to the destination size, so any image size fits the 400x200 hold
    ''' box.
    ''' </summary>
    Private Sub DisplayGameOverCG_Ptn1_1_1(CanvasWork As Bitmap, ByVal Img As Image)
        ' This Graphics is created on every call, even when the count is outside 41 to 180 and
        ' nothing is drawn, and it is disposed at the end. The zoom and shrink pass Single
        ' coordinates, so fractional sizes such as 13.3 * k reach DrawImage without rounding. At
        ' count 55 (k = 14) the zoom draws 186.2 x 92.4 at (546.9, 313.8), whose centre is (640,
        ' 360).
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        ' The game-over image is centred on (640, 360) in every phase, and the three count ranges
        ' do not overlap, so at most one draw happens per call. Outside 41 to 180 nothing is
        ' drawn.
        If (ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 70) Then
            ' Zoom in: with k = count - 41, the width grows 13.3 px and the height 6.6 px per
            ' count, about 2:1 like the held 400x200. At count 41 the size is 0. At count 70 (k =
            ' 29) it is 385.7 x 191.4 at (447.15, 264.3), so count 71 steps up to the full size.
            g.DrawImage(Img,
                                                     640 - 6.65F * (ch_GameOver_Scnt - 41),
                                                     360 - 3.3F * (ch_GameOver_Scnt - 41),
                                                     13.3F * (ch_GameOver_Scnt - 41),
                                                     6.6F * (ch_GameOver_Scnt - 41))
        End If
        ' Hold: left 440 + 200 and top 260 + 100 keep the same centre (640, 360) as the zoom.
        If (ch_GameOver_Scnt >= 71 And ch_GameOver_Scnt <= 150) Then
            ' Counts 71 to 150 give 80 calls at the exact held size, drawn with the Integer
            ' overload.
            g.DrawImage(Img, 440, 260, 400, 200)
        End If
        ' At count 151 (k = 0) the shrink draws the same rectangle as the hold, so there is no
        ' jump between the two phases. At count 165 (k = 14) it draws 213.8 x 107.6 at (533.1,
        ' 306.2), and the centre stays at (640, 360). After count 180 no branch matches, so the
        ' image disappears rather than shrinking to zero.
        If (ch_GameOver_Scnt >= 151 And ch_GameOver_Scnt <= 180) Then
            ' Shrink mirrors the zoom: with k = count - 151 the size falls from 400x200 at count
            ' 151 to 14.3 x 8.6 at count 180 (k = 29). Adding half of each shrink step to left and
            ' top keeps the centre at (640, 360).
            g.DrawImage(Img, 440 + 6.65F * (ch_GameOver_Scnt - 151), 260 + 3.3F * (ch_GameOver_Scnt - 151), 400 - 13.3F * (ch_GameOver_Scnt - 151), 200 - 6.6F * (ch_GameOver_Scnt - 151))
        End If
        ' Only the Graphics is disposed here, and Img is left to the caller, who can pass it again
        ' on later counts.
        g.Dispose()
    End Sub

#End Region

End Class
