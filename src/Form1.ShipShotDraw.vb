' Draws the player's shots onto a work bitmap, checks each drawn shot against the enemies it is
' flagged for, and runs the small fragment particles that burst out of those enemies. The flag
' matrix ch_Jiki1_1_Shot1_1_Stb(shot, enemy) is shared state: the shot drawer clears a pair's flag
' on overlap, and the fragment mover spawns fragments for flagged pairs and clears the flag again
' once a fragment leaves the screen. Fragment arrays are indexed (enemy, shot, slot 0..7), the
' reverse of the flag matrix's first two indices. InitJiki1_1_Stb1_1_Shot1_1 parks all fragments,
' MoveJiki1_1_Stb1_1_Shot1_1 advances them, and DisplayJiki1_1_Shot1_1_1_Stb1_1_1 paints them onto
' the same bitmap.
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '
    '-----
    '
    '

    Private Sub DisplayJiki1_1Shot1_1_1(ByVal CanvasWork As Bitmap)
        ' Nothing is drawn or hit-tested until the game time has reached -1199.
        If m_GameTime >= -1199 Then
            ' Both loop bounds are inclusive, so every per-shot array must hold
            ' ch_Jiki1_1_Shot1_1_MAX + 1 entries.
            For b As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                If ch_Jiki1_1_Shot1_1_Active(b) = 1 Then
                    If m_Jiki_No = 1 Then
                        ' The Stf flag is cleared for any pattern number from 0 to 11; the drawing
                        ' below does not read it.
                        If ch_Jiki1_1_Shot1_1_Stf(b) = 1 Then
                            If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                                ch_Jiki1_1_Shot1_1_Stf(b) = 0
                            End If
                        End If
                        If b >= 0 And b <= ch_Jiki1_1_Shot1_1_MAX Then
                            Dim i As Graphics
                            ' The shot's angle Dr is in radians and RotateAt wants degrees, so Dr
                            ' = PI/2 becomes 90. The pivot is the shot's own position, so each
                            ' sprite centred on (Px, Py) spins in place.
                            Dim j As New System.Drawing.Drawing2D.Matrix()
                            j.RotateAt(CSng(ch_Jiki1_1_Shot1_1_Dr(b) * 180 / PI), New Point(ch_Jiki1_1_Shot1_1_Px(b), ch_Jiki1_1_Shot1_1_Py(b)))
                            ' A fresh Graphics is made for each active shot, because its rotation
                            ' differs per shot; it and the matrix are disposed after the hit
                            ' check.
                            i = Graphics.FromImage(CanvasWork)
                            ' The transform also applies to the hit-effect images drawn further
                            ' down, so those rotate with the shot.
                            i.Transform = j
                            ' Sprites are drawn only for background numbers 0 to 2; for other
                            ' backgrounds the hit check below still runs, but the shot is
                            ' invisible.
                            If m_Back_No >= 0 And m_Back_No <= 2 Then
                                ' Pattern 0 picks the image by 50-wide index bands: 0-49, 50-99
                                ' and 100-149 use the three images in turn. Higher indices are not
                                ' drawn in this pattern. The source rectangle is the image's
                                ' top-left 60x60, so a larger image is cropped, not scaled.
                                If ch_Jiki1_1_Shot1_1_No = 0 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                ' Pattern 1 widens the range to index 249, alternating the second
                                ' and third images over the two extra bands.
                                If ch_Jiki1_1_Shot1_1_No = 1 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                ' Pattern 2 keeps alternating up to ch_Jiki1_1_Shot1_1_MAX. If MAX
                                ' is below 300, the last band is empty.
                                If ch_Jiki1_1_Shot1_1_No = 2 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMYLZ1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 250 And b <= 299 Then i.DrawImage(PicMYLZ2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                    If b >= 300 And b <= ch_Jiki1_1_Shot1_1_MAX Then i.DrawImage(PicMYLZ3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 30), New Size(60, 60)), New Rectangle(New Point(0, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                                End If
                                ' Patterns 3 and 4 use a 60x30 sprite centred with the -30/-15
                                ' offsets. Pattern 3 stops at 249; for example, b = 120 falls in
                                ' 100-149 and draws PicMyShot1_2.
                                If ch_Jiki1_1_Shot1_1_No = 3 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMyShot1_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMyShot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMyShot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                ' Pattern 4 goes past 249 by reusing PicMyShot1_3 for 250-299 and
                                ' PicMyShot1_4 for 300 up to MAX.
                                If ch_Jiki1_1_Shot1_1_No = 4 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMyShot1_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMyShot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMyShot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 250 And b <= 299 Then i.DrawImage(PicMyShot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                    If b >= 300 And b <= ch_Jiki1_1_Shot1_1_MAX Then i.DrawImage(PicMyShot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 15), New Size(60, 30)), New Rectangle(New Point(0, 0), New Size(60, 30)), GraphicsUnit.Pixel)
                                End If
                                ' Patterns 5 and 9 draw a 60x40 sprite centred with -30/-20, for
                                ' indices up to 249 only.
                                If ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMyShot2_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMyShot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMyShot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                                ' Patterns 6, 7, 8, 10 and 11 use the same five images but extend
                                ' to MAX, repeating the last two images for the two final bands.
                                If ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Or ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or ch_Jiki1_1_Shot1_1_No = 11 Then
                                    If b >= 0 And b <= 49 Then i.DrawImage(PicMyShot2_0.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 50 And b <= 99 Then i.DrawImage(PicMyShot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 100 And b <= 149 Then i.DrawImage(PicMyShot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 150 And b <= 199 Then i.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 200 And b <= 249 Then i.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 250 And b <= 299 Then i.DrawImage(PicMyShot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                    If b >= 300 And b <= ch_Jiki1_1_Shot1_1_MAX Then i.DrawImage(PicMyShot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(b) - 30, ch_Jiki1_1_Shot1_1_Py(b) - 20), New Size(60, 40)), New Rectangle(New Point(0, 0), New Size(60, 40)), GraphicsUnit.Pixel)
                                End If
                            End If
                            ' The hit test runs for every enemy this shot is flagged against. It
                            ' runs regardless of the background check above.
                            For bf As Integer = 0 To ch_Teki1_1_MAX
                                If ch_Jiki1_1_Shot1_1_Stb(b, bf) = 1 Then
                                    ' The enemy must be at x >= -120 and have BonBon at 0. The
                                    ' shot's box spans Px..Px+50 by Py..Py+30, and the enemy's
                                    ' spans 30x30 from its corner. Example: an enemy at (400,200)
                                    ' and a shot at (360,180) give 410>=400, 360<=430, 210>=200
                                    ' and 180<=230, which is a hit. A shot at x=345 misses, since
                                    ' 395<400.
                                    If ch_Teki1_1_Px(bf) >= -120 And ch_Teki1_1_BonBon(bf) = 0 And ch_Jiki1_1_Shot1_1_Px(b) + 50 >= ch_Teki1_1_Px(bf) And ch_Jiki1_1_Shot1_1_Px(b) <= ch_Teki1_1_Px(bf) + 30 And ch_Jiki1_1_Shot1_1_Py(b) + 30 >= ch_Teki1_1_Py(bf) And ch_Jiki1_1_Shot1_1_Py(b) <= ch_Teki1_1_Py(bf) + 30 Then
                                        ' Four 38x30 effect images are placed relative to the
                                        ' shot: two at Px with tops 30 above and level with Py,
                                        ' and two at Px-10 with tops 45 above and 15 below Py.
                                        i.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(b), ch_Jiki1_1_Shot1_1_Py(b) - 15 - 15, 38, 30)
                                        i.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(b), ch_Jiki1_1_Shot1_1_Py(b) - 15 + 15, 38, 30)
                                        i.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(b) - 10, ch_Jiki1_1_Shot1_1_Py(b) - 15 - 30, 38, 30)
                                        i.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(b) - 10, ch_Jiki1_1_Shot1_1_Py(b) - 15 + 30, 38, 30)
                                        ' The shot is deactivated and only this pair's flag is
                                        ' cleared. The enemy loop keeps going, so the same shot
                                        ' can still show effects on other flagged enemies it
                                        ' overlaps this frame.
                                        ch_Jiki1_1_Shot1_1_Active(b) = 0
                                        ch_Jiki1_1_Shot1_1_Stb(b, bf) = 0
                                    End If
                                End If
                            Next
                            i.Dispose()
                            j.Dispose()
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every fragment slot (8 per enemy/shot pair) is parked far off-screen with zero speed and
    ''' Active 0, so the mover can respawn it. The arrays need bounds of at least (ch_Teki1_1_MAX,
    ''' ch_Jiki1_1_Shot1_1_MAX, 7).
    ''' </summary>
    Private Sub InitJiki1_1_Stb1_1_Shot1_1()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                For c As Integer = 0 To 7
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) = -3550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(a, b, c) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(a, b, c) = 0
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Each frame, an idle slot respawns while its pair is flagged, and an active slot moves until
    ''' it leaves the play area.
    ''' </summary>
    Private Sub MoveJiki1_1_Stb1_1_Shot1_1()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                For c As Integer = 0 To 7
                    ' The flag is read as Stb(shot, enemy) while the fragment arrays are (enemy,
                    ' shot, slot), hence the swapped b and a.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(a, b, c) = 0 And ch_Jiki1_1_Shot1_1_Stb(b, a) = 1 Then
                        ' The +15 puts the spawn point at the centre of the 30x30 enemy box used
                        ' by the hit test.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) = ch_Teki1_1_Px(a) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) = ch_Teki1_1_Py(a) + 15
                        ' With Random.Next(20) giving 0 to 19, the speed ranges over -23 to 15;
                        ' for example, 7 - 12 - 4 = -9.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ' Sxyct is reset on spawn but is not read in this file.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(a, b, c) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(a, b, c) = 0
                    End If
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(a, b, c) = 1 Then
                        ' Position advances with the current speed before any speed correction, so
                        ' a slow start is still used for one frame.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c)
                        ' Speeds from -4 to 0 are replaced by 20, so such a fragment moves 20 per
                        ' frame to the right from then on. For example, Dx = -2 moves -2 once,
                        ' then +20. Other speeds never change, so this applies at most once.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c) <= 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dx(a, b, c) = 20
                        ' The same rule applies vertically, turning a stalled or slow upward drift
                        ' into a steady 20 per frame downward.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c) <= 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dy(a, b, c) = 20
                        ' The play area runs from -100 to 1380 in x and -100 to 820 in y, both
                        ' ends exclusive. A fragment reaching either bound is parked and freed,
                        ' and the pair's flag is cleared. That stops further respawns for the
                        ' pair's slots, while its other active fragments keep moving until they
                        ' too leave.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) >= 1380 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) >= 820 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(a, b, c) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(a, b, c) = -3550
                            ch_Jiki1_1_Shot1_1_Stb(b, a) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(a, b, c) = 0
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fragments are drawn only while m_Teki_Bakuen_On is 1. One untransformed Graphics serves all
    ''' of them, since they are not rotated.
    ''' </summary>
    Private Sub DisplayJiki1_1_Shot1_1_1_Stb1_1_1(ByVal CanvasWork As Bitmap)
        If m_Teki_Bakuen_On = 1 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            For b As Integer = 0 To ch_Teki1_1_MAX
                For c As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                    For d As Integer = 0 To 7
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Active(b, c, d) = 1 Then
                            ' Slot d takes the 8x8 cell at x = 8*d of the PicHahenen_0_7 strip and
                            ' scales it to a (16-2d) square offset by -8+d, which keeps it centred
                            ' on the fragment. Slot 0 is 16x16 at Px-8, and slot 7 is 2x2 at Px-1;
                            ' both are centred on Px.
                            g.DrawImage(PicHahenen_0_7.Image, New Rectangle(New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(b, c, d) - 8 + d, ch_Jiki1_1_Stb1_1_Shot1_1_Py(b, c, d) - 8 + d), New Size(16 - 2 * d, 16 - 2 * d)), New Rectangle(New Point(8 * d, 0), New Size(8, 8)), GraphicsUnit.Pixel)
                        End If
                    Next
                Next
            Next
            g.Dispose()
        End If
    End Sub
End Class
