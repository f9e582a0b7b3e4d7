' Runs enemy bullet groups as parallel two-dimensional arrays, with one row per enemy index from 0
' to ch_Teki1_1_MAX and 40 bullet slots per row; each slot holds position x/y, speeds dx/dy,
' heading dr in radians, tick counter drt and an active flag. A Set routine, called with an enemy
' index, advances a per-enemy counter and fires slot pairs through Put. A Move routine ticks drt,
' lets a MovePtn routine steer dr, advances the position, parks bullets that leave the field and
' tests the player hit box. A Draw routine renders each active bullet rotated to its heading.
' m_Back_No selects which enemy indices and sprites take part.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps every active bullet of the D group by one tick; the enemy index range decides which
    ''' steering routine applies, and m_Back_No decides whether any steering happens at all.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                If ch_Teki1_1_D_V2_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        ' With m_Back_No 1, indices 18 to 24 tick drt and then steer, giving slots
                        ' 0-19 and slots 20-39 different pattern arguments so the two halves
                        ' spread apart.
                        If i >= 18 And i <= 24 Then
                            ch_Teki1_1_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56(i, j, 180, -0.6#)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56(i, j, 172, -0.6#)
                            End If

                        End If
                        ' The last enemy index uses the same curving pattern and arguments as
                        ' MoveTeki1_1_MJ_D_V2_Val0_0_0.
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56_2(i, j, 20, 16.0#, 0.2)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56_2(i, j, 25, 16.0#, 0.2)
                            End If

                        End If

                    End If
                    If m_Back_No = 2 Then
                        If i >= 16 And i <= 19 Then
                            ch_Teki1_1_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56(i, j, 180, -0.9#)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_D_V2_Val0_0_0_n56(i, j, 172, -0.9#)
                            End If
                        End If
                    End If

                    ' dr is used in radians, and each axis has its own speed; for example, with dx
                    ' = dy = 14 and dr at 20 degrees, x grows by about 13.16 and y by about 4.79
                    ' in one tick.
                    ch_Teki1_1_D_V2_Val0_0_0_x(i, j) += ch_Teki1_1_D_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_D_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_D_V2_Val0_0_0_y(i, j) += ch_Teki1_1_D_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_D_V2_Val0_0_0_dr(i, j))

                    ' A bullet whose x is at most -60 or at least 1340, or whose y is at most -200
                    ' or at least 740, is parked at (3830, 355) with zero speed and freed, so a
                    ' later Put can reuse its slot.
                    If ch_Teki1_1_D_V2_Val0_0_0_x(i, j) <= -60.0# Or ch_Teki1_1_D_V2_Val0_0_0_x(i, j) >= 1340.0# Or ch_Teki1_1_D_V2_Val0_0_0_y(i, j) <= -200.0# Or ch_Teki1_1_D_V2_Val0_0_0_y(i, j) >= 740.0# Then
                        ch_Teki1_1_D_V2_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_D_V2_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_D_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_D_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_D_V2_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_D_V2_Val0_0_0_x(i, j) > 0.0# Then
                        ' The hit test runs when the player's active flag is 1 or BonBon is still
                        ' 0; the test only ever sets BonBon to 1 and never clears it.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20, offset from the player's position; with the
                            ' player at (100, 200), a bullet at (150, 230) is inside because 130 ≤
                            ' 150 ≤ 170 and 220 ≤ 230 ≤ 240.
                            If ch_Teki1_1_D_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_D_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_D_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_D_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws the D group using the enemy index ranges that MoveTeki1_1_D_V2_Val0_0_0 steers, with
    ''' one sprite size per range: 28x14 for indices 18-24, 58x20 for the last index, and 42x18 for
    ''' indices 16-19 when m_Back_No is 2.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V2_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For i As Integer = 18 To 24
                For j As Integer = 0 To 39
                    If ch_Teki1_1_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        ' dr is converted to degrees and 180 is added before CInt rounds it;
                        ' rotating about the bullet's own point turns the sprite in place to face
                        ' its travel.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix
                        ' The destination is offset by half the sprite size, so the image is
                        ' centred on the bullet's position and on the rotation point.
                        g2.DrawImage(PicZak7_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j) - 14), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j) - 7)), New Size(28, 14)), New Rectangle(0, 0, 28, 14), GraphicsUnit.Pixel)
                        ' A new Graphics object is created and disposed for each bullet, so every
                        ' bullet gets a fresh transform.
                        g2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
            For i As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j As Integer = 0 To 39
                    If ch_Teki1_1_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix
                        g2.DrawImage(PicZak4_Robo0_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j) - 29), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j) - 10)), New Size(58, 20)), New Rectangle(0, 0, 58, 20), GraphicsUnit.Pixel)
                        g2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If
        If m_Back_No = 2 Then
            For i As Integer = 16 To 19
                For j As Integer = 0 To 39
                    If ch_Teki1_1_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix
                        g2.DrawImage(PicSt2_Sfs0_2_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_D_V2_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_D_V2_Val0_0_0_y(i, j) - 9)), New Size(42, 18)), New Rectangle(0, 0, 42, 18), GraphicsUnit.Pixel)
                        g2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Resets every MJ slot of every enemy to the parked, inactive state at (3830, 355), and clears
    ''' each per-enemy spawn counter, so the first Set call after this starts a fresh cycle.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_MJ_D_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_D_V2_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Fires MJ slot Kazu1 of enemy Kazu0, but only if that slot is free; a bullet still in flight
    ''' keeps its slot and is not restarted.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The spawn point lies 36 px from an offset of the enemy position, in the
                    ' direction (80 - Rtk1_2) degrees; the constants sum to Px - 4 and Py + 141 -
                    ' 3*Rtk1_2. For Rtk1_2 = 0, the spawn point is (Px + 2.25, Py + 176.45).
                    ch_Teki1_1_MJ_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 80 - 209 + 350 + 36.0# * Math.Cos((80 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_MJ_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(Kazu0) + 50 + 36.0# * Math.Sin((80 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If

            ' Position is set only for m_Back_No 1 and the last index; in any other case the slot
            ' keeps the x/y it already held (the parked point after Init or after it left the
            ' field), and it still becomes active at speed 14.
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_MJ_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Matches exactly one counter value per slot: slot 0 at a count of 5, slot 1 at 10, and so
        ' on.
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_D_V2_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same trigger as Set_Put1, but fires slot ie1 and its partner 20 + ie1 together, so ie1 in
    ''' 0..19 covers all 40 slots.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_D_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_D_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Call once per frame for an enemy. The counter rises by 1 per call; at counts 5, 10, …, 100
    ''' it fires a slot pair, for example slots 6 and 26 at a count of 35. Counts 101-199 fire
    ''' nothing.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_D_V2_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        If m_Back_No = 1 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) + 1
                For i = 0 To 19
                    Set_Put3_Teki1_1_MJ_D_V2_Val0_0_0(Kazu0, i)
                Next i
                ' Resetting at 200 makes the cycle 200 calls long: 100 calls of firing followed by
                ' 100 calls of pause.
                If ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the heading fixed at Suuji1 degrees for ticks 1-300, then sends drt back to 0 so the
    ''' cycle restarts.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_D_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' The caller increments drt before this routine runs, so after a reset the next tick is 1
        ' again.
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Sets a base heading of Suuji1 degrees during ticks 1-5, then turns by Suuji2 degrees per
    ''' tick over ticks 6-300. With 180 and -0.6, the bullet turns 295 × -0.6 = -177 degrees, ending
    ''' at 3 degrees.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_D_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Has three phases: base heading Suuji1 for ticks 1-3, a fast turn of Suuji2 per tick for
    ''' ticks 4-13, and a slow drift of Suuji3 per tick for ticks 14-300. With 20, 16 and 0.2, the
    ''' heading reaches 20 + 10 × 16 = 180 degrees after tick 13, and 180 + 287 × 0.2 = 237.4
    ''' degrees by tick 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_D_V2_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 13 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 14 And ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Moves only the last enemy's MJ bullets along a curving path; at other indices, or with other
    ''' m_Back_No values, the heading is not steered and bullets travel straight on their current
    ''' dr.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_D_V2_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                If ch_Teki1_1_MJ_D_V2_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i = ch_Teki1_1_MAX Then
                            ' drt must rise before steering, so that the first tick after Put (drt
                            ' 0 to 1) sets the base heading before the position is advanced.
                            ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_MJ_D_V2_Val0_0_0_n56_2(i, j, 20, 16.0#, 0.2)
                            End If
                            ' Slots 20-39 start 5 degrees further round than slots 0-19, so each
                            ' pair fired together separates into two streams.
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_MJ_D_V2_Val0_0_0_n56_2(i, j, 25, 16.0#, 0.2)
                            End If

                        End If

                    End If

                    ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) += ch_Teki1_1_MJ_D_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) += ch_Teki1_1_MJ_D_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(i, j))

                    ' Bounds and parking rules are the same as in the D group; parking happens
                    ' before the hit test, so a bullet freed this tick is tested at its parked
                    ' position.
                    If ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) <= -60.0# Or ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) >= 1340.0# Or ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) <= -200.0# Or ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) >= 740.0# Then
                        ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_MJ_D_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_D_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_D_V2_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) > 0.0# Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws only the last enemy's MJ bullets, with the 58x20 sprite, under m_Back_No 1, which are
    ''' the bullets the Move routine steers.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_D_V2_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            For i As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j As Integer = 0 To 39
                    If ch_Teki1_1_MJ_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix As New Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix
                        g2.DrawImage(PicZak4_Robo0_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_D_V2_Val0_0_0_x(i, j) - 29), CInt(ch_Teki1_1_MJ_D_V2_Val0_0_0_y(i, j) - 10)), New Size(58, 20)), New Rectangle(0, 0, 58, 20), GraphicsUnit.Pixel)
                        g2.Dispose()
                        matrix.Dispose()
                    End If
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Resets every AS slot and per-enemy counter to the same parked, inactive state used by the MJ
    ''' group.
    ''' </summary>
    Private Sub InitTeki1_1_AS_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_AS_D_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_AS_D_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_AS_D_V2_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Like PutTeki1_1_MJ_D_V2_Val0_0_0, but the eligible enemies are index 46 for m_Back_No 1 and
    ''' indices 42-46 for m_Back_No 2.
    ''' </summary>
    Private Sub PutTeki1_1_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_AS_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 46 Then
                    ' The spawn point lies 360 px from (Px + 108, Py + 38) at -Rtk1_2 degrees. For
                    ' Rtk1_2 = 0 it is (Px + 468, Py + 38); for Rtk1_2 = 10 it is about (Px +
                    ' 462.5, Py - 24.5).
                    ch_Teki1_1_AS_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360.0# * Math.Cos((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_AS_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360.0# * Math.Sin((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 42 And Kazu0 <= 46 Then
                    ch_Teki1_1_AS_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360.0# * Math.Cos((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_AS_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360.0# * Math.Sin((0 - ch_Teki1_1_Rtk1_2(Kazu0)) * Math.PI / 180)
                End If
            End If

            ' Outside the enemy indices handled above, the slot keeps its old x/y, which is the
            ' parked point for a freed slot.
            ch_Teki1_1_AS_D_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_AS_D_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_AS_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_AS_D_V2_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    Private Sub Set_Put3_Teki1_1_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_AS_D_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_AS_D_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 200-call cycle and the same slot-pair firing as SetTeki1_1_MJ_D_V2_Val0_0_0.
    ''' Each eligible enemy has its own counter, so several enemies under m_Back_No 2 can fire out
    ''' of step.
    ''' </summary>
    Private Sub SetTeki1_1_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i, j As Integer

        If m_Back_No = 1 Then
            If Kazu0 = 46 Then
                ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) + 1
                For i = 0 To 19
                    Set_Put3_Teki1_1_AS_D_V2_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
        If m_Back_No = 2 Then
            If (Kazu0 >= 42 And Kazu0 <= 46) Then
                ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) + 1
                For j = 0 To 19
                    Set_Put3_Teki1_1_AS_D_V2_Val0_0_0(Kazu0, j)
                Next j
                If ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same fixed-heading rule as the MJ version, applied to the AS arrays.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same two-phase turn as the MJ n56 routine, applied to the AS arrays: base heading for ticks
    ''' 1-5, then a constant turn per tick up to 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
