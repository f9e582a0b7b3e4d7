' Simulates and draws fixed-size pools of enemy bullets. Each pool is held in parallel
' two-dimensional Form arrays, indexed by enemy number and by one of 20 bullet slots per enemy. An
' Init routine parks every slot off screen and marks it inactive. On each call for one enemy, a
' Set routine advances that enemy's counter and, through Set_Put1 and Put, launches one slot every
' five counts from the enemy's position. The Move routines step every active slot by speed and
' heading, retire it when it leaves the play area and flag a hit on ch_Jiki1_1 when it enters that
' box; the Draw routines paint active slots rotated to their heading, with offsets, steering and
' sprites chosen per enemy index and m_Back_No.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steers and advances every active slot of the Val0 pool, then retires off-screen slots and
    ''' tests each slot against the ch_Jiki1_1 box. Steering happens only when m_Back_No is 1 and
    ''' only for enemy indices 9–11, 15–24 and 25–28; other active slots keep the dx, dy and dr they
    ''' were given at launch.
    ''' </summary>
    Private Sub MoveTeki1_1_Gw_D_V1_Val0_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer
        ' ch_Teki1_1_MAX is an inclusive upper index, so every pool array needs at least
        ' ch_Teki1_1_MAX + 1 rows and 20 columns.
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                ' Only slots flagged 1 are processed; parked slots with flag 0 are skipped
                ' entirely.
                If ch_Teki1_1_Gw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                    '　移動パターンNO.0（左回転）
                    If m_Back_No = 1 Then
                        ' drt counts ticks since the start of the steering cycle; for these
                        ' indices the first phase lasts 10 ticks.
                        If (ie0 >= 9 And ie0 <= 11) Or (ie0 >= 15 And ie0 <= 24) Then
                            ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            ' Phase one, ticks 1–10, uses speed 16 at 80 degrees. With screen y
                            ' growing downward this is mostly downward: each tick adds about
                            ' 16·cos80° ≈ 2.8 to x and 16·sin80° ≈ 15.8 to y.
                            If (ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) <= 10) Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) = 80 * Math.PI / 180
                            End If
                            ' Phase two, ticks 11–400, uses speed 24 at 190 degrees. That is about
                            ' −23.6 in x and −4.2 in y per tick, so the bullet sweeps left and
                            ' slightly up.
                            If (ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 11 And ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400) Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) = 190 * Math.PI / 180
                            End If
                            ' At tick 401 neither phase matches, so the previous heading is kept
                            ' for that tick. Resetting to 0 makes the next tick count as 1 and
                            ' restarts phase one.
                            If ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) = 0
                            End If
                        End If
                        ' Same two-phase cycle as above, but the first phase lasts 20 ticks
                        ' instead of 10, so these bullets travel about twice as far downward
                        ' before turning.
                        If (ie0 >= 25 And ie0 <= 28) Then
                            ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) += 1
                            If (ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) <= 20) Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) = 80 * Math.PI / 180
                            End If
                            If (ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 21 And ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) <= 400) Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) = 190 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
                                ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(ie0, ie1) = 0
                            End If
                        End If
                    End If
                    '　速度を反映
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1))
                    ' The x step above and this y step apply polar velocity. dx and dy are
                    ' separate magnitudes for the two axes, multiplied by the cosine and sine of
                    ' the same heading dr in radians. A slot left at dr 0 from launch moves dx
                    ' pixels right per tick.
                    ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1))
                    ' The retirement bounds are asymmetric: −60 to 1340 horizontally and −600 to
                    ' 1320 vertically. Reaching any bound ends the slot.
                    If ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ' Retired slots are parked at the same coordinates Init uses and marked
                        ' inactive, so Put can reuse them. dr and drt are left as they were, and
                        ' Put overwrites both.
                        ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_Gw_D_V1_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit test runs in the same pass even for a slot just parked, using its
                    ' parked coordinates. The x > 0 guard only excludes points at or left of x 0.
                    If ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The test is skipped only while ch_Jiki1_1_Active is not 1 and
                        ' ch_Jiki1_1_BonBon is already nonzero.
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            ' A hit needs the bullet point inside Px+30..Px+70 by Py+20..Py+40,
                            ' both ends inclusive; for example, with Px 100 and Py 300, x must be
                            ' 130–170 and y 320–340. Only the flag is set; the bullet stays active
                            ' and keeps moving.
                            If ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next ie1
        Next ie0

    End Sub
    ''' <summary>
    ''' Paints active Val0 slots onto CanvasWork only when m_Back_No is 1, and only for enemy
    ''' indices 9–11 and 15–28. Other indices are moved by the mover but never drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_Gw_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            Dim CanvasG As Graphics

            Dim ie0 As Integer
            Dim ie1 As Integer
            For ie0 = 9 To 11
                For ie1 = 0 To 19
                    If ch_Teki1_1_Gw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim rp As New System.Drawing.Drawing2D.Matrix
                        ' The sprite is rotated about the bullet's own point by 180 degrees plus
                        ' its heading converted back to degrees, rounded to a whole number by
                        ' CInt. A heading of 80 degrees gives a 260-degree turn.
                        rp.RotateAt(CInt(180 + (ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / System.Math.PI)), New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1))))
                        ' A new Graphics is made for each bullet so its transform applies to that
                        ' sprite alone. It and the matrix are disposed right after drawing.
                        CanvasG = Graphics.FromImage(CanvasWork)
                        CanvasG.Transform = rp
                        ' The 34 by 10 source image is centred on the bullet point by offsetting
                        ' half its width and half its height.
                        CanvasG.DrawImage(PicZak2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) - 17), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) - 5)), New Size(34, 10)), New Rectangle(New Point(0, 0), New Size(34, 10)), GraphicsUnit.Pixel)
                        CanvasG.Dispose()
                        rp.Dispose()
                    End If
                Next ie1
            Next ie0

            ' Indices 15–28 can layer images. PicZak12_Val04 is drawn for all of them after any
            ' first image, so for 15–24 it lies on top of the PicZak2_Val01 or PicZak7_Val03
            ' sprite.
            For ie0 = 15 To 28
                For ie1 = 0 To 19
                    If ch_Teki1_1_Gw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim rp As New System.Drawing.Drawing2D.Matrix
                        rp.RotateAt(CInt(180 + (ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(ie0, ie1) * 180 / System.Math.PI)), New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1))))
                        CanvasG = Graphics.FromImage(CanvasWork)
                        CanvasG.Transform = rp
                        If (ie0 >= 15 And ie0 <= 17) Then
                            CanvasG.DrawImage(PicZak2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) - 17), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) - 5)), New Size(34, 10)), New Rectangle(New Point(0, 0), New Size(34, 10)), GraphicsUnit.Pixel)
                        End If
                        ' PicZak7_Val03 is 34 by 14, so its vertical offset is 7 rather than 5 to
                        ' stay centred.
                        If (ie0 >= 18 And ie0 <= 24) Then
                            CanvasG.DrawImage(PicZak7_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) - 17), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) - 7)), New Size(34, 14)), New Rectangle(New Point(0, 0), New Size(34, 14)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 >= 15 And ie0 <= 28) Then
                            CanvasG.DrawImage(PicZak12_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_x(ie0, ie1) - 19), CInt(ch_Teki1_1_Gw_D_V1_Val0_0_0_y(ie0, ie1) - 7)), New Size(38, 14)), New Rectangle(New Point(0, 0), New Size(38, 14)), GraphicsUnit.Pixel)
                        End If
                        CanvasG.Dispose()
                        rp.Dispose()
                    End If
                Next ie1
            Next ie0
        End If
    End Sub
    ''' <summary>
    ''' Resets the whole Val1 pool: every slot is parked at (3830, 355) with zero motion and marked
    ''' inactive, and every enemy's launch counter returns to 0. Calling it also removes any bullets
    ''' still in flight.
    ''' </summary>
    Private Sub InitTeki1_1_Gw_D_V1_Val1_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_Gw_D_V1_Val1_0_0_active(ie0, ie1) = 0
            Next ie1
            ' Each enemy's counter is cleared once per row, after its 20 slots.
            ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(ie0) = 0
        Next ie0

    End Sub
    ''' <summary>
    ''' Launches slot Kazu1 of enemy Kazu0 in the Val1 pool only if that slot is inactive. A request
    ''' for a slot still in flight is ignored rather than queued.
    ''' </summary>
    Private Sub PutTeki1_1_Gw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Gw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' A start position is set only for enemy indices 25–28 on background 1: 31 right
                ' of Px (15+16) and 60 below Py (15+45). In any other case the slot keeps its last
                ' coordinates, which for an initialised or retired slot are the park position.
                If (Kazu0 >= 25 And Kazu0 <= 28) Then
                    ch_Teki1_1_Gw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 16
                    ch_Teki1_1_Gw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 45
                End If
            End If
            ' Launch velocity is 12 per axis at heading 0. The steering counter is cleared so the
            ' mover starts its cycle at tick 1.
            ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf is set to 1, and acnt, bonbon and bonbon_cnt are cleared; none of these are read
            ' by the code in this file.
            ch_Teki1_1_Gw_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Gw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Fires slot ie1 when the enemy's counter equals 5 + 5·ie1: slot 0 at count 5, slot 1 at 10,
    ''' and slot 19 at 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Gw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_Gw_D_V1_Val1_0_0(Kazu0, ie1)
        End If

    End Sub
    ''' <summary>
    ''' Each call advances one enemy's Val1 counter and offers every slot its turn, but only enemy
    ''' indices 25–28 on background 1 are counted. Counts 5 through 100 fire slots and the counter
    ''' wraps at 200, so every 200 calls give a burst of up to 20 bullets, one per 5 calls, then 100
    ''' quiet calls.
    ''' </summary>
    Private Sub SetTeki1_1_Gw_D_V1_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 1 Then
            If (Kazu0 >= 25 And Kazu0 <= 28) Then
                ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(Kazu0) += 1
                Dim ie1 As Integer
                For ie1 = 0 To 19
                    Set_Put1_Teki1_1_Gw_D_V1_Val1_0_0(Kazu0, ie1)
                Next ie1
                ' The counter wraps to 0 on reaching 200, so count 200 fires nothing and the next
                ' call gives count 1.
                If ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same steering, movement, retirement and hit test as the Val0 mover. Here only enemy indices
    ''' 25–28 on background 1 are steered, with a 10-tick first phase.
    ''' </summary>
    Private Sub MoveTeki1_1_Gw_D_V1_Val1_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                If ch_Teki1_1_Gw_D_V1_Val1_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No = 1 Then
                        '　移動パターンNO.0（左回転）
                        If (ie0 >= 25 And ie0 <= 28) Then
                            ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) += 1
                            If (ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) <= 10) Then
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(ie0, ie1) = 16
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1) = 80 * Math.PI / 180
                            End If
                            If (ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) >= 11 And ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) <= 400) Then
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(ie0, ie1) = 24
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1) = 190 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) >= 401 Then
                                ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(ie0, ie1) = 0
                            End If
                        End If
                    End If
                    '　速度を反映
                    ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1))
                    ' Slots that are not steered keep heading 0 from launch, so they move 12
                    ' pixels right per tick until they pass x 1340.
                    ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1))
                    ' The retirement bounds and park position match the Val0 pool, so Init and
                    ' retirement leave slots in the same state for Put.
                    If ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_Gw_D_V1_Val1_0_0_active(ie0, ie1) = 0
                    End If
                    ' As in the Val0 mover, a hit only sets ch_Jiki1_1_BonBon to 1 and leaves the
                    ' bullet in flight.
                    If ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) > 0 Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0

    End Sub
    ''' <summary>
    ''' Draws Val1 slots of enemies 25–28 only, and only when m_Back_No is 1. Each uses a 36 by 14
    ''' sprite centred on the bullet and rotated by 180 degrees plus its heading.
    ''' </summary>
    Private Sub DrawTeki1_1_Gw_D_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            Dim CanvasG As Graphics

            Dim ie0 As Integer
            Dim ie1 As Integer
            For ie0 = 25 To 28
                For ie1 = 0 To 19
                    If ch_Teki1_1_Gw_D_V1_Val1_0_0_active(ie0, ie1) = 1 Then
                        Dim rp As New System.Drawing.Drawing2D.Matrix
                        rp.RotateAt(CInt(180 + (ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(ie0, ie1) * 180 / System.Math.PI)), New Point(CInt(ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1))))
                        CanvasG = Graphics.FromImage(CanvasWork)
                        CanvasG.Transform = rp
                        If (ie0 >= 25 And ie0 <= 28) Then
                            CanvasG.DrawImage(PicZak12_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Gw_D_V1_Val1_0_0_x(ie0, ie1) - 18), CInt(ch_Teki1_1_Gw_D_V1_Val1_0_0_y(ie0, ie1) - 7)), New Size(36, 14)), New Rectangle(New Point(0, 0), New Size(36, 14)), GraphicsUnit.Pixel)
                        End If
                        CanvasG.Dispose()
                        rp.Dispose()
                    End If
                Next ie1
            Next ie0
        End If

    End Sub
    ''' <summary>
    ''' Resets the Bw_U Val0 pool the same way as the other Init routines: every slot parked at
    ''' (3830, 355), motionless and inactive, with every enemy counter at 0.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V1_Val0_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To 19
                ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(ie0) = 0
        Next ie0

    End Sub
    ''' <summary>
    ''' Launches one Bw_U slot if it is free, placing it relative to the enemy by index ranges that
    ''' differ between background 1 and background 2. Like the other Put routines it sets heading 0
    ''' and speed 12, and it leaves the position untouched for indices no range covers.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ' Background 1 offsets: enemies 0–2 start 37 right of Px and 11 above Py; enemy 29
                ' starts 215 right and 130 above.
                If (Kazu0 >= 0 And Kazu0 <= 2) Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 22
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 26
                End If
                If (Kazu0 = 29) Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 200
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 145
                End If
                If (Kazu0 >= 38 And Kazu0 <= 41) Then
                    ' For enemies 38–41 the terms reduce to Px + 503 and Py − 12.
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 186 + 500
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 27
                End If
            End If
            If m_Back_No = 2 Then
                If (Kazu0 >= 0 And Kazu0 <= 5) Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 28
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 15
                End If
                If (Kazu0 >= 6 And Kazu0 <= 8) Then
                    ' For enemies 6–8 on background 2, the start lies on a circle of radius 52
                    ' around (Px + 15, Py + 15), at 290 degrees plus three times (Rt1_2 − Rt1_3 −
                    ' Rt1_4 + Rt1_5). With all four values 0 that is about (Px + 32.8, Py − 33.9),
                    ' since cos 290° ≈ 0.342 and sin 290° ≈ −0.940.
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 52.0# * Math.Cos((290 + ((3 * ch_Teki1_1_Rt1_2(Kazu0)) - (3 * ch_Teki1_1_Rt1_3(Kazu0)) - (3 * ch_Teki1_1_Rt1_4(Kazu0)) + (3 * ch_Teki1_1_Rt1_5(Kazu0)))) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 40 + 52.0# * Math.Sin((290 + ((3 * ch_Teki1_1_Rt1_2(Kazu0)) - (3 * ch_Teki1_1_Rt1_3(Kazu0)) - (3 * ch_Teki1_1_Rt1_4(Kazu0)) + (3 * ch_Teki1_1_Rt1_5(Kazu0)))) * Math.PI / 180)
                End If
                If (Kazu0 >= 9 And Kazu0 <= 15) Then
                    ' For enemies 9–15 the circle has radius 28 around (Px + 45, Py − 10). Its
                    ' angle is 252 degrees plus Rt1_2 + Rt1_3 − Rt1_4 − Rt1_5, without the factor
                    ' of three used above.
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60 + 28.0# * Math.Cos((252 + (ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) - ch_Teki1_1_Rt1_4(Kazu0) - ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 35 + 25 + 28.0# * Math.Sin((252 + (ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) - ch_Teki1_1_Rt1_4(Kazu0) - ch_Teki1_1_Rt1_5(Kazu0))) * Math.PI / 180)
                End If
            End If
            ' Launch velocity is 12 per axis at heading 0, with the steering counter cleared.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Fires slot ie1 at counter value 5 + 5·ie1, the same schedule as the Val1 pool.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    ''' <summary>
    ''' Advances the counter only for enemies that have a spawn position on the current background:
    ''' 0–2, 29 and 38–41 on background 1, and 0–15 on background 2. For other backgrounds or
    ''' indices nothing changes. The burst cycle is the same 200 counts, firing at 5, 10, … 100.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        Dim ie1 As Integer
        If m_Back_No = 1 Then
            If (Kazu0 >= 0 And Kazu0 <= 2) Or (Kazu0 = 29) Or (Kazu0 >= 38 And Kazu0 <= 41) Then
                ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
                Next ie1
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
        If m_Back_No = 2 Then
            ' The two background blocks are separate checks, so only the one matching m_Back_No
            ' advances the counter.
            If (Kazu0 >= 0 And Kazu0 <= 15) Then
                ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
                Next ie1
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Turns one Bw_U slot's heading in three phases and leaves position to the caller. KakuDo0 is
    ''' an absolute start angle in degrees; KakuDo1 and KakuDo2 are per-tick turn rates in degrees.
    ''' For KakuDo0 90, KakuDo1 2 and KakuDo2 −1, the heading is 90 through tick 3, 130 after tick
    ''' 23, then drops one degree per tick.
    ''' </summary>
    Private Sub Move_Ptn_No1_Teki1_1_Bw_U_V1_Val0_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)

        '敵位置　円運動パターンNO.0

        ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) += 1
        ' Ticks 1–3 overwrite the heading, so whatever dr held before the cycle is discarded.
        If (ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180
        End If
        If (ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 23) Then
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180
        End If
        ' Phase three lasts ticks 24–400. Turns accumulate without wrapping, so dr can grow past
        ' 2π or below zero.
        If (ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180
        End If
        ' Tick 401 leaves dr unchanged. The counter then restarts, so the next call sets KakuDo0
        ' again and the heading snaps back to the start angle.
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
End Class
