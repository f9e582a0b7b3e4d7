' Draws a timed ending sequence onto a bitmap canvas. Every step is keyed to the shared counter
' m_GameTime and runs only while m_Back_No is 3. DisplayText_CdCg01 splits ticks 201 to 2200 into
' 200-tick windows and gives each window an image pair and a base tick for DisplayCdCg1_1_1, which
' spins one image in, slides it off and then shrinks a second image away. DrawStaffRoll1_1_1
' resets the scroll fields ch_StaffRoll1_1_Px and ch_StaffRoll1_1_Py at tick 410. On each later
' call up to tick 3200 it has Draw_Ptn_StaffRoll1_1_1 paint the credits and then moves them up one
' pixel.
Partial Public Class Form1

    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Paints thirteen credit lines in the given colour, stacked 160 pixels apart below the scroll
    ''' origin. A line is shaken by a random offset only while its drawn y lies between 160 and 320.
    ''' For the line at offset 160*k, its test on Py (between 160*(1-k) and 160*(2-k)) is that same
    ''' band rewritten in terms of Py.
    ''' </summary>
    Private Sub Draw_Ptn_StaffRoll1_1_1( _
ByVal CanvasWork As System.Drawing.Bitmap, ByVal YMC_Color As Color)
        Dim ch_StaffRoll1_1_Pos As Point

        ' Fonts, brush and Graphics are created on every call and disposed at the end, so nothing
        ' outlives one frame.
        Dim StrFont As New Font("Geneva", 11, FontStyle.Bold)
        Dim StrFont2 As New Font("Geneva", 12, FontStyle.Bold)

        Dim StrBrush As New SolidBrush(YMC_Color)
        Dim StrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)


        ' Example: with Py = 200 the title is drawn near y 200 with jitter, while the second line
        ' sits steady at y 360. Both ends of each range are inclusive, so at Py = 160 the title
        ' and the second line both shake.
        If (160 <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (160 * 2)) Then
            ' Each axis offset is the difference of two Rnd.Next(10) draws, so the shake changes
            ' on every call rather than being stored.
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
        End If

        StrGraphics.DrawString( _
            "STAFF ROLL", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        ' The same pattern repeats for each line: a range test on Py, then a position shifted down
        ' by that line's offset.
        If (0 <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (160 * 1)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 1) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 1))
        End If

        StrGraphics.DrawString( _
            "Programing   T. Norsatix", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 1) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= 0) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 2) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 2))
        End If

        StrGraphics.DrawString( _
            "CG   Weltevik Norsatix", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 2) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 1)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 3) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 3))
        End If

        StrGraphics.DrawString( _
            "BGM  Obrerel Mute", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 3) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 2)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 4) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 4))
        End If

        StrGraphics.DrawString( _
            "Produce  Talsarix Ray", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 4) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 3)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 5) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 5))
        End If

        StrGraphics.DrawString( _
            "Text  Zalnetor", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 5) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 4)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 6) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 6))
        End If

        StrGraphics.DrawString( _
            "Test Play   Pat Rowe", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 6) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 5)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 7) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 7))
        End If

        StrGraphics.DrawString( _
            "Hp  FENNEFEN GAME WORLD", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 7) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 6)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + B1280 + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + B1280)
        End If

        StrGraphics.DrawString( _
            "Hp  FENNEFEN STG COM", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 8) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 7)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 9) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 9))
        End If

        StrGraphics.DrawString( _
            "Hp  SAMPLE BEAT PAGE", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 9) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 8)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 10) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 10))
        End If

        StrGraphics.DrawString( _
            "Blog  FENNEFEN BLOG", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 10) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 9)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 11) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 11))
        End If

        StrGraphics.DrawString( _
            "Ci-en  FENNEFEN", StrFont, StrBrush, ch_StaffRoll1_1_Pos)


        If ((-160 * 11) <= ch_StaffRoll1_1_Py) And (ch_StaffRoll1_1_Py <= (-160 * 10)) Then
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + (160 * 12) + Rnd.Next(10) - Rnd.Next(10))
        Else
            ch_StaffRoll1_1_Pos = New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + (160 * 12))
        End If

        ' This last line sits 1920 pixels below the origin, so it is the last to pass through the
        ' jitter band.
        StrGraphics.DrawString( _
            "(c)2026  FENNEFEN", StrFont, StrBrush, ch_StaffRoll1_1_Pos)

        ' Disposal covers the Graphics, the brush and both fonts created above.
        StrGraphics.Dispose()
        StrBrush.Dispose()
        StrFont2.Dispose()
        StrFont.Dispose()
    End Sub

    ''' <summary>
    ''' Drives the credit scroll from m_GameTime: it initialises the position at tick 410, draws and
    ''' scrolls from 411 to 3200, and layers three text images over ticks 2201 to 2800.
    ''' </summary>
    Private Sub DrawStaffRoll1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No = 3) Then
            ' Resetting exactly at tick 410 means the scroll always restarts from the same place,
            ' whatever was left in the fields before.
            If (m_GameTime = 410) Then
                ch_StaffRoll1_1_Px = 160
                ch_StaffRoll1_1_Py = 820

                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If

            ' Example: at tick t the credits are drawn with Py = 820 - (t - 411). The title enters
            ' the jitter band at tick 911 (Py 320). The last line shakes from tick 2831 to 2991.
            ' At tick 3200 Py is -1969, so the last line is at y -49.
            If ((m_GameTime >= (410 + 1)) And (m_GameTime <= (3200))) Then
                ' Only the drawing depends on m_Jiki_No. The scroll below still advances, so the
                ' position stays tied to m_GameTime in every case.
                If (m_Jiki_No = 1) Then
                    Draw_Kz_Stf1_0(CanvasWork, PicKz_Stf_1_0.Image)

                    Draw_Ptn_StaffRoll1_1_1(CanvasWork, System.Drawing.Color.Yellow)
                End If

                ch_StaffRoll1_1_Px += 0
                ' Py falls by one per call inside the window, so the scroll speed is one pixel per
                ' call.
                ch_StaffRoll1_1_Py -= 1
            End If

            ' Each 200-tick overlay passes its window start as the base tick for
            ' Draw_2DTextCg1_1_1.
            If ((m_GameTime >= (2200 + 1)) And (m_GameTime <= (2400))) Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGOA00.Image, 2200)
            End If

            If ((m_GameTime >= (2400 + 1)) And (m_GameTime <= (2600))) Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGCA00.Image, 2400)
            End If

            If ((m_GameTime >= (2600 + 1)) And (m_GameTime <= (2800))) Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GoodLuck00.Image, 2600)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Animates an image pair over local ticks t = m_GameTime - Suu200, from 1 to 200. ImageCg1
    ''' spins and grows in, holds, then slides off in the direction chosen by M_St. ImageCg2 shows
    ''' beneath it and finally spins and shrinks away. The 600x600 rest frame at (340, 60) is
    ''' centred on (640, 360), the pivot of both rotations.
    ''' </summary>
    Private Sub DisplayCdCg1_1_1(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ImageCg1 As System.Drawing.Image, ByVal ImageCg2 As System.Drawing.Image, ByVal Suu200 As Integer, ByVal M_St As Integer)
        ' This Graphics never gets a Transform, so its straight draws are unaffected by the
        ' rotations below.
        Dim CgGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        ' ImageCg2 is painted first in the call, so the ImageCg1 draws that follow cover it until
        ' ImageCg1 slides away.
        If ((m_GameTime >= (37 + Suu200)) And (m_GameTime <= (164 + Suu200))) Then
            CgGraphics.DrawImage( _
                ImageCg2, 340, 60, 600, 600)
        End If

        ' Example: over t 164 to 200 the offset d = t - 164 rotates the image by -10*d degrees and
        ' shrinks it by 16.6*d while its centre stays fixed. At d = 36 this gives -360 degrees and
        ' a 2-pixel square at (639, 639). At t 164 this draw matches the static one above.
        If ((m_GameTime >= (164 + Suu200)) And (m_GameTime <= (200 + Suu200))) Then
            Dim M_Mx2 As New System.Drawing.Drawing2D.Matrix
            M_Mx2.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))

            ' A separate Graphics carries the rotation, so the Transform is discarded with it and
            ' does not reach CgGraphics.
            With System.Drawing.Graphics.FromImage(CanvasWork)
                .Transform = M_Mx2

                .DrawImage(ImageCg2, _
                    CInt(340 + (8.3 * (m_GameTime - (164 + Suu200)))), _
                    CInt(60 + (8.3 * (m_GameTime - (164 + Suu200)))), _
                    CInt(600 - (16.6 * (m_GameTime - (164 + Suu200)))), _
                    CInt(600 - (16.6 * (m_GameTime - (164 + Suu200)))) _
                )
                .Dispose()
            End With
            M_Mx2.Dispose()
        End If

        ' Example: over t 1 to 36 the offset d = t - 1 rotates the image by 10*d degrees and grows
        ' it to 16.6*d square about (640, 360). At d = 35 it is 581 pixels at 350 degrees, just
        ' short of the 600-pixel hold drawn from t 37.
        If ((m_GameTime >= (1 + Suu200)) And (m_GameTime <= (36 + Suu200))) Then
            Dim M_Mx2 As New System.Drawing.Drawing2D.Matrix
            M_Mx2.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))

            With System.Drawing.Graphics.FromImage(CanvasWork)
                .Transform = M_Mx2

                .DrawImage( _
                    ImageCg1, _
                    CInt(640 - (8.3 * (m_GameTime - (1 + Suu200)))), _
                    CInt(360 - (8.3 * (m_GameTime - (1 + Suu200)))), _
                    CInt(16.6 * (m_GameTime - (1 + Suu200))), _
                    CInt(16.6 * (m_GameTime - (1 + Suu200))) _
                )
                .Dispose()
            End With
            M_Mx2.Dispose()
        End If

        If ((m_GameTime >= (37 + Suu200)) And (m_GameTime <= (50 + Suu200))) Then
            CgGraphics.DrawImage( _
                ImageCg1, 340, 60, 600, 600)
        End If

        ' The slide runs 20 ticks. M_St 0 moves left and M_St 2 moves right at 70 pixels per tick;
        ' M_St 1 moves up and M_St 3 moves down at 50. Any other M_St draws nothing in this phase.
        ' At t 70, M_St 0 puts x at 340 - 19*70 = -990.
        If ((m_GameTime >= (51 + Suu200)) And (m_GameTime <= (70 + Suu200))) Then
            If (M_St = 0) Then
                CgGraphics.DrawImage( _
                    ImageCg1, 340 - (70 * (m_GameTime - (51 + Suu200))), 60, 600, 600)
            End If

            If (M_St = 1) Then
                CgGraphics.DrawImage( _
                    ImageCg1, 340, 60 - (50 * (m_GameTime - (51 + Suu200))), 600, 600)
            End If

            If (M_St = 2) Then
                CgGraphics.DrawImage( _
                    ImageCg1, 340 + (70 * (m_GameTime - (51 + Suu200))), 60, 600, 600)
            End If

            If (M_St = 3) Then
                CgGraphics.DrawImage( _
                    ImageCg1, 340, 60 + (50 * (m_GameTime - (51 + Suu200))), 600, 600)
            End If
        End If

        ' Only CgGraphics is disposed here; the rotating draws dispose their own Graphics inside
        ' their With blocks.
        CgGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Schedules the image sequence from ticks 201 to 2200: an opening text image, eight image
    ''' pairs of 200 ticks each, then a closing text image.
    ''' </summary>
    Private Sub DisplayText_CdCg01(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No = 3) Then
            ' Each window passes its start minus one as the base, so local ticks run 1 to 200
            ' inside the callee.
            If ((m_GameTime >= (201)) And (m_GameTime <= (400))) Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CdCg00.Image, 200)
            End If

            If ((m_GameTime >= (401)) And (m_GameTime <= (600))) Then
                ' M_St cycles 0, 1, 2, 3 across the pairs, so the slide-off direction rotates
                ' left, up, right, down and then repeats.
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 400, 0)
            End If

            If ((m_GameTime >= (601)) And (m_GameTime <= (800))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 600, 1)
            End If

            If ((m_GameTime >= (801)) And (m_GameTime <= (1000))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 800, 2)
            End If

            If ((m_GameTime >= (1001)) And (m_GameTime <= (1200))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 1000, 3)
            End If

            If ((m_GameTime >= (1201)) And (m_GameTime <= (1400))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 1200, 0)
            End If

            If ((m_GameTime >= (1401)) And (m_GameTime <= (1600))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 1400, 1)
            End If

            If ((m_GameTime >= (1601)) And (m_GameTime <= (1800))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12.Image, PicCdCg15.Image, 1600, 2)
            End If

            If ((m_GameTime >= (1801)) And (m_GameTime <= (2000))) Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14.Image, PicCdCg13.Image, 1800, 3)
            End If

            ' After tick 2200 the text overlays in DrawStaffRoll1_1_1 take over from tick 2201.
            If ((m_GameTime >= (2001)) And (m_GameTime <= (2200))) Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_EndCd00.Image, 2000)
            End If
        End If
    End Sub
End Class
