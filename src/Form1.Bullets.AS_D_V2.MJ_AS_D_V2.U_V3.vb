' Runs three families of enemy projectiles as parallel two-dimensional arrays indexed by enemy
' number and slot. Each slot holds a position, a per-axis speed, a heading in radians, a tick
' counter and an active flag. For the MJ family, Set counts ticks per enemy and calls Put to
' launch slots in pairs. Move then steers each active slot through a timed turning schedule,
' advances it along its heading, retires it once it leaves the play area and raises the player's
' hit flag on contact, and Draw renders each active slot as a rotated sprite. The AS_D_V2 family
' uses the same Move and Draw logic on its own arrays, and U_V3 is only reset here. m_Back_No
' picks the enemy indices involved: index 46 alone when it is 1, indices 42 to 46 when it is 2.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '########## 自機

    '----------
    ' 0 がけ   0
    ' 1 ふつ-1 1段面
    ' 2 ふつ-2 2段面
    ' 3 ふつ-3 3段面
    ' 4 ふつ-4 4段面
    ' 5 なし   0
    '----------

    '########## 敵

    '----------
    ' 敵の情報
    '----------
#Region "Variables_Teki1_1_AS_D_V2_Val0_0_0"

#End Region
#Region "Variables_Teki1_1_MJ_AS_D_V2_Val0_0_0"

    '----------
    ' 飛ばす玉（小 or 中 or 大）
    '----------

    '----------
#End Region
#Region "Variables_Teki1_1_U_V3_Val0_0_0"
    '耳

    '----------
    ' 飛ばす耳（方向ごとに動きが異なる！）
    '----------

    '----------
#End Region

    ''' <summary>
    ''' Turns a slot's heading by its tick counter drt, which the caller increments before each
    ''' call: ticks 1 to 3 fix the heading at Suuji1 degrees, ticks 4 to 43 add Suuji2 degrees per
    ''' tick, and ticks 44 to 300 add Suuji3 degrees per tick. With the values Move passes (0, 4.5,
    ''' 0.2), the 40 fast ticks add 40 × 4.5 = 180 degrees, so a slot leaving heading right is
    ''' heading left by tick 43 and then drifts 0.2 degrees per tick.
    ''' </summary>
    Private Sub MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        ' Assigning rather than adding overwrites any heading left over from a slot's earlier
        ' flight, so a relaunched slot always starts its turn from Suuji1.
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 43 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        ' Only the counter is reset; the heading keeps its accumulated value until tick 1 of the
        ' next cycle snaps it back to Suuji1.
        If ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    Private Sub MoveTeki1_1_AS_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                If ch_Teki1_1_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i = 46 Then
                            ' The counter is bumped before the pattern call, so the first tick
                            ' after launch sees drt = 1 and takes the fixed-heading branch.
                            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(i, j) += 1
                            ' Slots 0 to 19 start at 0 degrees and slots 20 to 39 at 5 degrees, so
                            ' a pair launched together keeps a 5-degree spread through the same
                            ' turn.
                            If j >= 0 And j <= 19 Then MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56_2(i, j, 0, 4.5, 0.2)
                            If j >= 20 And j <= 39 Then MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56_2(i, j, 5, 4.5, 0.2)
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If i >= 42 And i <= 46 Then
                            ch_Teki1_1_AS_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56_2(i, j, 0, 4.5, 0.2)
                            If j >= 20 And j <= 39 Then MovePtnTeki1_1_AS_D_V2_Val0_0_0_n56_2(i, j, 5, 4.5, 0.2)
                        End If
                    End If
                    ' Screen y grows downward, so a heading of 0 moves right, 90 degrees moves
                    ' down, and a growing heading curves clockwise on screen.
                    ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) += ch_Teki1_1_AS_D_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_AS_D_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) += ch_Teki1_1_AS_D_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_AS_D_V2_Val0_0_0_dr(i, j))
                    ' Leaving the box from -60 to 1340 horizontally or -200 to 740 vertically
                    ' retires the slot: it is parked at (3830, 355) with zero speed and marked
                    ' inactive, which lets Put launch it again.
                    If ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) <= -200 Or ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) >= 740 Then
                        ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_AS_D_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_AS_D_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_AS_D_V2_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) > 0 Then
                        ' The contact test runs while the player is active or has no hit recorded;
                        ' this file only ever sets BonBon to 1.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' A hit needs the projectile point inside a 40 by 20 box offset from
                            ' the player's position. For example, with Px = 100 and Py = 200, a
                            ' projectile at (150, 225) lies within 130 to 170 and 220 to 240, so
                            ' BonBon becomes 1.
                            If ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws each active slot of the enemies chosen by m_Back_No as a 42 by 16 pixel sprite centred
    ''' on its position and rotated to follow its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_AS_D_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For i As Integer = 46 To 46
                For j As Integer = 0 To 39
                    If ch_Teki1_1_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New Matrix
                        ' The heading is converted to degrees, offset by 180 and rounded to a
                        ' whole degree by CInt; for dr = π/2 the sprite turns 270 degrees.
                        ' Rotating about the projectile's own point keeps the sprite centred there
                        ' at any angle.
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_AS_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j))))
                        ' A new Graphics per sprite confines the rotation to that one sprite; both
                        ' it and the matrix are disposed right after drawing.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        ' The destination starts 21 pixels left of and 8 above the point, half the
                        ' 42 by 16 source region, which centres the sprite on the point.
                        g.DrawImage(PicZak4_Robo0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) - 8)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
        ' Same drawing for the wider enemy range 42 to 46.
        If m_Back_No = 2 Then
            For i As Integer = 42 To 46
                For j As Integer = 0 To 39
                    If ch_Teki1_1_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_AS_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicZak4_Robo0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_AS_D_V2_Val0_0_0_y(i, j) - 8)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns all 40 slots of every enemy to the parked, inactive state and zeroes each enemy's
    ''' launch counter, so Set's schedule begins again from its first launch.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_AS_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of enemy Kazu0 only when that slot is inactive; a request for a slot
    ''' still in flight is dropped and its flight continues unchanged.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If Kazu0 = 46 Then
                    ' The start point lies 360 pixels from the enemy position offset by (108, 38),
                    ' at angle Rtk1_2 degrees: Rtk1_2 = 0 gives (Px + 468, Py + 38), and 90 gives
                    ' (Px + 108, Py + 398).
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            If m_Back_No = 2 Then
                If Kazu0 >= 42 And Kazu0 <= 46 Then
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 + 333 + 360 * Math.Cos(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 + 123 + 42 + 360 * Math.Sin(ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            ' Position is set only inside the m_Back_No ranges above; otherwise the slot keeps its
            ' previous coordinates. The heading is not touched here, because the first steered
            ' tick in Move assigns it, and drt = 0 makes that tick count as 1.
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches the single slot ie1 when the enemy's counter equals 5 + 5 × ie1, so slot 0 fires at
    ''' count 5, slot 1 at 10, and so on.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_AS_D_V2_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same timing as Set_Put1, but it launches slot ie1 together with its partner 20 + ie1, the
    ''' slot Move starts 5 degrees further round.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_AS_D_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_AS_D_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Advances the enemy's launch counter once per call and fires at most one pair per call. For j
    ''' = 0 to 19 the pairs go out at counts 5, 10, … 100; nothing more launches until the counter
    ''' reaches 200 and wraps to 0, so each 200-call cycle holds 20 pairs.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_AS_D_V2_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 And Kazu0 = 46 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) += 1
            For j As Integer = 0 To 19
                Set_Put3_Teki1_1_MJ_AS_D_V2_Val0_0_0(Kazu0, j)
            Next
            ' Wrapping at 200 rather than 100 leaves counts 101 to 199 as a quiet gap between
            ' volleys.
            If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
        If m_Back_No = 2 And (Kazu0 >= 42 And Kazu0 <= 46) Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) += 1
            For j As Integer = 0 To 19
                Set_Put3_Teki1_1_MJ_AS_D_V2_Val0_0_0(Kazu0, j)
            Next
            If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the heading fixed at Suuji1 degrees for ticks 1 to 300 and resets the counter at 301,
    ''' giving a straight path.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Fixes the heading at Suuji1 degrees for ticks 1 to 5, then turns it by Suuji2 degrees each
    ''' tick through tick 300, and resets the counter at 301. For example, Suuji2 = 2 adds 295 × 2 =
    ''' 590 degrees, more than one and a half full circles.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same three-stage schedule as the AS_D_V2 version, on the MJ arrays: a fixed heading for
    ''' ticks 1 to 3, Suuji2 per tick for ticks 4 to 43, and Suuji3 per tick for ticks 44 to 300.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 43 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 44 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    Private Sub MoveTeki1_1_MJ_AS_D_V2_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 39
                If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        If i = 46 Then
                            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(i, j) += 1
                            ' With Put's speed of 14, the 180-degree turn covers 40 × 14 = 560
                            ' pixels of arc, a radius of roughly 178 pixels. A slot leaving
                            ' rightward therefore comes back heading left about 356 pixels lower.
                            If j >= 0 And j <= 19 Then MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56_2(i, j, 0, 4.5, 0.2)
                            If j >= 20 And j <= 39 Then MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56_2(i, j, 5, 4.5, 0.2)
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If i >= 42 And i <= 46 Then
                            ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56_2(i, j, 0, 4.5, 0.2)
                            If j >= 20 And j <= 39 Then MovePtnTeki1_1_MJ_AS_D_V2_Val0_0_0_n56_2(i, j, 5, 4.5, 0.2)
                        End If
                    End If
                    ' x pairs dx with Cos and y pairs dy with Sin; because Put sets both to 14,
                    ' each tick is a step of 14 pixels along the heading.
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) += ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(i, j))
                    ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) += ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(i, j))
                    ' Same retirement as the AS_D_V2 family: the slot is parked at (3830, 355),
                    ' stopped and freed for Put.
                    If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) <= -200 Or ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) >= 740 Then
                        ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Renders the MJ slots with the same sprite region, centring and rotation as the AS_D_V2 draw.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_AS_D_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No = 1 Then
            For i As Integer = 46 To 46
                For j As Integer = 0 To 39
                    If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicZak4_Robo0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) - 8)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
        If m_Back_No = 2 Then
            For i As Integer = 42 To 46
                For j As Integer = 0 To 39
                    If ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim mtx As New Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        g.DrawImage(PicZak4_Robo0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(i, j) - 8)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks and deactivates all 60 slots per enemy of the U_V3 family and zeroes each enemy's
    ''' counter; loops over these arrays run to slot 59, not the 39 used by the other two families.
    ''' </summary>
    Private Sub InitTeki1_1_U_V3_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 59
                ch_Teki1_1_U_V3_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_U_V3_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_U_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_U_V3_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_U_V3_Val0_0_0_cnt(i) = 0
        Next
    End Sub

End Class
