' Updates and draws a steering bullet type and draws a laser effect, both stored in per-frame 2D
' arrays indexed by enemy number and slot and both only active on background 1 (m_Back_No = 1).
' The move routine changes bullet heading and position, parks and deactivates bullets that leave
' the field, and sets the player's hit flag ch_Jiki1_1_BonBon on contact. The bullet draw routine
' then renders each active bullet rotated to the heading that the move routine left. The laser's
' position and animation frame advance inside its own draw routine, so they advance once per draw
' call after the init routine has reset them.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once per frame over every enemy and all 20 bullet slots, acting only on slots whose
    ''' active flag is 1.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_Bw_D_V1_Val0_0_0()

		Dim aa As Integer
		Dim bb As Integer

		For aa = 0 To ch_Teki1_1_MAX
			For bb = 0 To 19
				If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(aa, bb) = 1 Then


					' Heading changes only for enemies 42 to 45 on background 1, driven by the
					' per-bullet tick counter drt. Ticks 1–3 hold the heading at 0 (rightward).
					' Ticks 4–43 turn it by 4.5° each, which adds up to 180° over 40 ticks. Ticks
					' 44–400 turn it by 0.2° each, which adds about 71.4° over 357 ticks.
					If m_Back_No = 1 Then
						If aa >= 42 And aa <= 45 Then
							ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) += 1
							If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) >= 1 And ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) <= 3 Then
								ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb) = 0
							End If
							If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) >= 4 And ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) <= 43 Then
                                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb) += 4.5 * Math.PI / 180
                            End If
							If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) >= 44 And ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) <= 400 Then
                                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb) += 0.2 * Math.PI / 180
                            End If
                            ' At tick 401 the heading is left alone and the counter drops to 0, so
                            ' the next frame's tick 1 snaps the heading back to 0 and the cycle
                            ' repeats.
                            If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) >= 401 Then
                                ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(aa, bb) = 0
                            End If
						End If
					End If

                    ' dx and dy scale the cosine and sine separately, so unequal values give
                    ' different speeds along x and y for the same heading. With dx = dy = 0 the
                    ' bullet stays where it is.
                    ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) += ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dx(aa, bb) * Math.Cos(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb))
                    ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) += ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dy(aa, bb) * Math.Sin(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb))

                    ' Bullets outside x -60..1340 or y -600..1320 are moved to a fixed off-screen
                    ' spot, given zero speed and deactivated. This frees the slot for reuse.
                    If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) <= -60 Or ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) >= 1340 Or ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) <= -600 Or ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) >= 1320 Then
                        ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) = 3830
                        ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) = 355
                        ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dx(aa, bb) = 0
                        ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dy(aa, bb) = 0
                        ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(aa, bb) = 0
                    End If


                    If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20 pixels, from Px+30 to Px+70 horizontally and
                            ' from Py+20 to Py+40 vertically, relative to the player position. A
                            ' hit only sets the flag; the bullet stays active.
                            If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

				End If
			Next bb
		Next aa
	End Sub
	''' <summary>
	''' Draws only enemies 42 to 45 on background 1, so it must use the same enemy range as the
	''' heading logic in the move routine.
	''' </summary>
	Private Sub DrawTeki1_1_MJ_Bw_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

		Dim aa As Integer
		Dim bb As Integer

		Dim g As Graphics

		If m_Back_No = 1 Then


            For aa = 42 To 45
                For bb = 0 To 19
                    If ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(aa, bb) = 1 Then


                        Dim autoRotateMatrix As New System.Drawing.Drawing2D.Matrix()
                        ' The heading is converted to degrees and offset by 180, then rounded to a
                        ' whole degree by CInt, and the canvas is rotated about the bullet centre.
                        ' For example, a heading of π/2 (90°) gives a 270° rotation.
                        autoRotateMatrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(aa, bb) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb)), CInt(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb))))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = autoRotateMatrix

                        If aa >= 42 And aa <= 45 Then
                            ' The 42×16 sprite is centred on (x, y) through the -21 and -8
                            ' offsets, so the rotation pivot is the sprite's centre.
                            g.DrawImage(PicZak4_Robo0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(aa, bb) - 21), CInt(ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(aa, bb) - 8)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        End If
                        ' A new Graphics and Matrix are created and disposed for every bullet, so
                        ' each bullet's transform never carries over to the next.
                        g.Dispose()
                        autoRotateMatrix.Dispose()

                    End If
                Next bb
            Next aa


        End If

    End Sub
    ''' <summary>
    ''' Resets all three laser slots of every enemy to an off-screen position with zero speed,
    ''' zeroed animation counters and the inactive flag.
    ''' </summary>
    Private Sub InitTeki1_1_BLA_C_V1_Val0_0_0()

        Dim aa As Integer
        Dim bb As Integer


        For aa = 0 To ch_Teki1_1_MAX
            For bb = 0 To 2
                ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb) = -3000
                ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) = -3000
                ch_Teki1_1_BLA_C_V1_Val0_0_0_dx(aa, bb) = 0
                ch_Teki1_1_BLA_C_V1_Val0_0_0_dy(aa, bb) = 0
                ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) = 0
                ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb) = 0
                ch_Teki1_1_BLA_C_V1_Val0_0_0_active(aa, bb) = 0
            Next bb
        Next aa

    End Sub
    ''' <summary>
    ''' Acts only for enemy 29 while its x lies within 300..980, and only for slots whose active
    ''' flag is still 0. Each of the three slots computes the same position and frame, so they draw
    ''' over one another.
    ''' </summary>
    Private Sub DrawTeki1_1_BLA_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        Dim aa As Integer
        Dim bb As Integer

        If m_Back_No = 1 Then

            For aa = 0 To ch_Teki1_1_MAX
                For bb = 0 To 2

                    If aa = 29 Then

                        If ch_Teki1_1_Px(aa) >= 300 And ch_Teki1_1_Px(aa) <= 980 Then
                            If ch_Teki1_1_BLA_C_V1_Val0_0_0_active(aa, bb) = 0 Then

                                ' The 1200-pixel-wide beam's right edge sits at Px-185, so it
                                ' extends to the left of the enemy. The vertical centre is at
                                ' Py+18.
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb) = ch_Teki1_1_Px(aa) - 185 - 1200
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) = ch_Teki1_1_Py(aa) - 135 + 153
                                ' acnt counts 1 through 5 while acn follows it. At 5 both reset,
                                ' so the frames drawn use acn 1, 2, 3, 4, 0 and then repeat. These
                                ' select the 80- or 90-pixel rows of the sprite strips.
                                ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) += 1
                                If ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) >= 0 And ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) <= 5 Then
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb) += 1
                                End If
                                If ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) >= 5 Then
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb) = 0
                                    ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(aa, bb) = 0
                                End If
                                ' While the enemy's BonBon_Cnt is 0 to 2, both beam layers are
                                ' drawn at full height, centred on y.
                                If ch_Teki1_1_BonBon_Cnt(aa) >= 0 And ch_Teki1_1_BonBon_Cnt(aa) <= 2 Then
                                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBoss1_La00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) - 40)), New Size(1200, 80)), New Rectangle(New Point(0, CInt(80 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb))), New Size(1200, 80)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                    g = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBoss1_La01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) - 45)), New Size(1200, 90)), New Rectangle(New Point(0, CInt(90 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb))), New Size(1200, 90)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                End If
                                ' For counts 3 to 22 the destination height shrinks while the
                                ' source row stays full, so the beam is squashed vertically about
                                ' its centre. At count 22 the inner layer is 80-76 = 4 pixels
                                ' tall, and the outer layer is 90-85.5 = 4.5, which CInt rounds to
                                ' 4. Beyond 22 nothing is drawn.
                                If ch_Teki1_1_BonBon_Cnt(aa) >= 3 And ch_Teki1_1_BonBon_Cnt(aa) <= 22 Then
                                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBoss1_La00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) - 40 + (2 * (ch_Teki1_1_BonBon_Cnt(aa) - 3)))), New Size(1200, 80 - (4 * (ch_Teki1_1_BonBon_Cnt(aa) - 3)))), New Rectangle(New Point(0, CInt(80 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb))), New Size(1200, 80)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                    g = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicBoss1_La01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_x(aa, bb)), CInt(ch_Teki1_1_BLA_C_V1_Val0_0_0_y(aa, bb) - 45 + (9 / 4 * (ch_Teki1_1_BonBon_Cnt(aa) - 3)))), New Size(1200, CInt(90 - ((9 / 2) * (ch_Teki1_1_BonBon_Cnt(aa) - 3))))), New Rectangle(New Point(0, CInt(90 * ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(aa, bb))), New Size(1200, 90)), GraphicsUnit.Pixel)
                                    g.Dispose()
                                End If

                            End If
                        End If

                    End If

                Next bb
            Next aa

        End If

    End Sub
End Class
