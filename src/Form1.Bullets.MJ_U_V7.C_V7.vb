' Spawns, steers, hit-tests and draws two families of pooled projectiles, each kept in parallel
' 2-D arrays indexed by an emitter row (Kazu0/ie0, 0 to ch_Teki1_1_MAX) and a slot (0 to 139).
' Each call to a Set routine advances that row's counter and, at fixed counter values, calls Put
' to activate idle slots at offsets from ch_Teki1_1_Px/Py. MoveTeki1_1_MJ_U_V7_Val0_0_0 then
' advances every active MJ_U_V7 slot along a timed angle schedule, retires slots that leave the
' bounds and raises ch_Jiki1_1_BonBon on overlap. DrawTeki1_1_MJ_U_V7_Val0_0_0 renders active
' slots rotated to their heading. m_Back_No selects which rows fire and which offsets apply.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Windows

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Module Teki1_1_MJ_U_V7_Val0_0_0"

    ''' <summary>
    ''' Activates one MJ_U_V7 slot; a slot that is already active is left untouched, so repeated
    ''' calls for the same slot are harmless. dr is not reset here, but
    ''' MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2 overwrites it on the first three ticks after drt
    ''' restarts at 0.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_U_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only idle slots are reused; when no position branch below matches the row, x and y keep
        ' their old values (3830, 355 after a slot was retired by the move routine).
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then

                If Kazu0 = 29 Then

                    ch_Teki1_1_MJ_U_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) - (82)
                    ch_Teki1_1_MJ_U_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) + (96)

                End If

                ' In background 1, rows 42 to 46 and the last row all spawn 240 px right of and
                ' 142 px above the emitter point Px+15, Py+15.
                If (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_MJ_U_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) + (240)
                    ch_Teki1_1_MJ_U_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) - (142)

                End If

            End If

            If m_Back_No = 2 Then

                ' In background 2 every row up to 46 uses the same offset as rows 42 to 46 in
                ' background 1.
                If Kazu0 <= 46 Or Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_MJ_U_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) + (240)
                    ch_Teki1_1_MJ_U_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) - (142)

                End If

            End If

            ' A speed of 14 on both axes gives a step length of exactly 14 px per move call
            ' whatever the heading, since the move step multiplies these by Cos and Sin of the
            ' same angle.
            ch_Teki1_1_MJ_U_V7_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V7_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last marks the slot live only after all its fields are initialised.
            ch_Teki1_1_MJ_U_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Launches slot ie1 alone when the row counter equals 5 + 5*ie1, e.g. slot 3 at count 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_U_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) = (5) + (5) * ie1 Then

            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, ie1)

        End If


    End Sub
    ''' <summary>
    ''' Same timing test as the single-slot variant, but each match launches seven slots spaced 20
    ''' apart (ie1, ie1+20, ... ie1+120), filling the 140-slot row in seven parallel streams.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_U_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) = (5) + (5) * ie1 Then

            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, ie1)

            ' With ie1 limited to 0..19 by the caller, these indices reach at most 139, the last
            ' slot the move and draw loops scan.
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (20) + ie1)
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (40) + ie1)
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (60) + ie1)
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (80) + ie1)
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (100) + ie1)
            PutTeki1_1_MJ_U_V7_Val0_0_0(Kazu0, (120) + ie1)

        End If

    End Sub
    ''' <summary>
    ''' Advances the row's spawn counter and tests every launch time. Within a 200-call cycle, slot
    ''' group 0 fires at count 5 and group 19 at count 100, so counts 101 to 200 launch nothing.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_U_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer

        If m_Back_No = 1 And (Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then

            ' The counter is incremented before the launch checks, so the first possible launch
            ' occurs on the fifth call after a reset, not the sixth.
            ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) += 1

            For ie1 = 0 To 19 Step 1

                Set_Put3_Teki1_1_MJ_U_V7_Val0_0_0(Kazu0, ie1)

            Next ie1

            ' Wrapping at 200 makes the next call see count 1, giving a 200-call period; slots
            ' still flying when their time comes again are skipped by Put's active check.
            If ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) = 0

        End If

        ' The background-2 branch repeats the same row filter and timing as background 1.
        If m_Back_No = 2 And (Kazu0 = 46 Or Kazu0 = ch_Teki1_1_MAX) Then

            ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) += 1

            For ie1 = 0 To 19 Step 1

                Set_Put3_Teki1_1_MJ_U_V7_Val0_0_0(Kazu0, ie1)

            Next ie1

            If ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(Kazu0) = 0

        End If

    End Sub
    ''' <summary>
    ''' Holds a fixed heading of Suuji1 degrees while drt is 1 to 300, then restarts drt at 0.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n25_28(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Sets the heading to Suuji1 degrees for ticks 1 to 3, then turns it by Suuji2 degrees per
    ''' tick up to tick 300 before restarting drt.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)

        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Three-phase turn driven by drt: fixed start heading, fast turn for 20 ticks, then slow
    ''' drift. With 320, -7, -0.2 the heading is 320 deg for ticks 1-3, reaches 320 - 20*7 = 180 deg
    ''' at tick 23, then drifts a further 377 * 0.2 = 75.4 deg to about 104.6 deg by tick 400.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double, ByVal Suuji3 As Double)

        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) += Suuji3 * PI / 180
        ' At tick 401 drt returns to 0, so the next increment restarts the schedule and snaps the
        ' heading back to Suuji1.
        If ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) = 0

    End Sub
    ''' <summary>
    ''' Advances every active MJ_U_V7 slot by one step. Only rows 46 and ch_Teki1_1_MAX have their
    ''' heading changed here; active slots in other rows keep moving along their last dr.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_U_V7_Val0_0_0()
        Dim ie1 As Integer

        ' Scans every row from 0 to ch_Teki1_1_MAX and all 140 slots, whether or not the current
        ' background spawns in that row.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX Step 1

            For ie1 = 0 To 139 Step 1

                If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No = 1 Then

                        If ie0 = 46 Or ie0 = ch_Teki1_1_MAX Then

                            ' drt counts ticks since launch; it is incremented before the turn
                            ' pattern runs, so the pattern first sees 1.
                            ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) += 1

                            ' Each 20-slot group starts at a different heading (320, 328, 312,
                            ' 336, 304, 344, 296 deg), fanning the seven streams 8 deg apart
                            ' around 320 deg, while sharing the same turn rates.
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 320, -7, -0.2)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 328, -7, -0.2)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 312, -7, -0.2)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 336, -7, -0.2)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 304, -7, -0.2)
                            If ie1 >= 100 And ie1 <= 119 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 344, -7, -0.2)
                            If ie1 >= 120 And ie1 <= 139 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 296, -7, -0.2)

                        End If

                    End If

                    ' Background 2 applies the same turn schedule to the same rows.
                    If m_Back_No = 2 Then

                        If ie0 = 46 Or ie0 = ch_Teki1_1_MAX Then

                            ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(ie0, ie1) += 1

                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 320, -7, -0.2)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 328, -7, -0.2)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 312, -7, -0.2)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 336, -7, -0.2)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 304, -7, -0.2)
                            If ie1 >= 100 And ie1 <= 119 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 344, -7, -0.2)
                            If ie1 >= 120 And ie1 <= 139 Then MovePtnTeki1_1_MJ_U_V7_Val0_0_0_n56_2(ie0, ie1, 296, -7, -0.2)

                        End If

                    End If

                    ' Polar step: with dr = 320 deg, Cos is about 0.766 and Sin about -0.643, so
                    ' the slot moves about +10.7 px in x and -9.0 px in y per call.
                    ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_U_V7_Val0_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_U_V7_Val0_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1))

                    ' Leaving the box x in (-60, 1340), y in (-200, 740) retires the slot: it is
                    ' parked at 3830, 355, outside that box, its speed is zeroed and it is freed
                    ' for Put.
                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) >= 740 Then

                        ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_U_V7_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V7_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 0

                    End If

                    ' The position was just updated, so the hit test runs against the post-move
                    ' position; parked slots (x = 3830) can still pass this check but are no
                    ' longer active on the next call.
                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) > 0 Then

                        ' The overlap is tested while ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon
                        ' is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' The hit box is 40 px wide (Px+30 to Px+70) and 20 px tall (Py+20 to
                            ' Py+40), both ends inclusive; a hit only sets the flag and does not
                            ' retire the slot.
                            If ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + (30) And ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + (70) Then
                                If ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + (20) And ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + (40) Then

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
    ''' Draws active MJ_U_V7 slots of row 46 with the 50x18 image and of row ch_Teki1_1_MAX with the
    ''' 62x24 image, each rotated about its own centre; both backgrounds use identical drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_U_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0 As Integer
        Dim ie1 As Integer
        Dim g As Graphics
        Dim pao As Drawing2D.Matrix

        If m_Back_No = 1 Then

            ' This loop runs exactly once, for row 46 only; other rows are moved but not drawn.
            For ie0 = (46) To (46) Step 1

                For ie1 = 0 To 139 Step 1

                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 1 Then

                        pao = New Drawing2D.Matrix
                        ' Rotation is 180 deg plus the heading in degrees, rounded by CInt,
                        ' pivoting on the slot position; e.g. a heading of 320 deg gives a 500 deg
                        ' rotation, the same as 140 deg.
                        pao.RotateAt(CInt((180) + (ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) * 180 / PI)), New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1)))

                        ' A new Graphics and Matrix are created per slot and disposed at once, so
                        ' no transform carries over between slots.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = pao
                        ' The destination rectangle is centred on x, y (offset by half of 50x18)
                        ' so the rotation pivot is the sprite centre.
                        g.DrawImage(PicZak4_Robo0_0_Val05.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) - (25), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) - (9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        pao.Dispose()

                    End If

                Next ie1

            Next ie0

            ' The last row uses a larger 62x24 sprite, centred by offsets 31 and 12.
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1

                For ie1 = 0 To 139 Step 1

                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 1 Then

                        Dim g2 As Graphics
                        Dim pao2 As New Drawing2D.Matrix

                        pao2.RotateAt(CInt((180) + (ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) * 180 / PI)), New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1)))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = pao2
                        g2.DrawImage(PicZak4_Robo0_0_Val07.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) - (31), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) - (12)), New Size(62, 24)), New Rectangle(New Point(0, 0), New Size(62, 24)), GraphicsUnit.Pixel)
                        g2.Dispose()
                        pao2.Dispose()

                    End If

                Next ie1

            Next ie0

        End If

        ' Background 2 draws the same rows with the same images and offsets as background 1.
        If m_Back_No = 2 Then

            For ie0 = (46) To (46) Step 1

                For ie1 = 0 To 139 Step 1

                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 1 Then

                        pao = New Drawing2D.Matrix
                        pao.RotateAt(CInt((180) + (ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) * 180 / PI)), New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1)))

                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = pao
                        g.DrawImage(PicZak4_Robo0_0_Val05.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) - (25), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) - (9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        pao.Dispose()

                    End If

                Next ie1

            Next ie0

            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1

                For ie1 = 0 To 139 Step 1

                    If ch_Teki1_1_MJ_U_V7_Val0_0_0_active(ie0, ie1) = 1 Then

                        Dim g2 As Graphics
                        Dim pao2 As New Drawing2D.Matrix

                        pao2.RotateAt(CInt((180) + (ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(ie0, ie1) * 180 / PI)), New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1)))

                        g2 = Graphics.FromImage(CanvasWork)
                        g2.Transform = pao2
                        g2.DrawImage(PicZak4_Robo0_0_Val07.Image, New Rectangle(New Point(ch_Teki1_1_MJ_U_V7_Val0_0_0_x(ie0, ie1) - (31), ch_Teki1_1_MJ_U_V7_Val0_0_0_y(ie0, ie1) - (12)), New Size(62, 24)), New Rectangle(New Point(0, 0), New Size(62, 24)), GraphicsUnit.Pixel)
                        g2.Dispose()
                        pao2.Dispose()

                    End If

                Next ie1

            Next ie0

        End If

    End Sub

#End Region

#Region "Module Teki1_1_C_V7_Val0_0_0"

    ''' <summary>
    ''' Resets every C_V7 slot of every row to the parked, inactive state at 3830, 355 with zero
    ''' speed, heading and timers, and clears each row's spawn counter.
    ''' </summary>
    Private Sub InitTeki1_1_C_V7_Val0_0_0()

        For ie0 As Integer = 0 To ch_Teki1_1_MAX Step 1

            For ie1 As Integer = 0 To 139 Step 1

                ch_Teki1_1_C_V7_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_C_V7_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_C_V7_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_V7_Val0_0_0_active(ie0, ie1) = 0

            Next ie1

            ' Clearing the counter restarts the row's 200-call spawn cycle from the beginning.
            ch_Teki1_1_C_V7_Val0_0_0_cnt(ie0) = 0

        Next ie0

    End Sub
    ''' <summary>
    ''' Activates one C_V7 slot if it is idle; the spawn offsets differ by row and by m_Back_No, and
    ''' unmatched rows keep their previous x, y.
    ''' </summary>
    Private Sub PutTeki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 1 Then

                If Kazu0 = 29 Then

                    ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (15) - (203)
                    ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (15) + (3)

                End If

                If Kazu0 >= 38 And Kazu0 <= 41 Then

                    ' The x offset also moves 2 px left per unit of ch_Teki1_1_Rt1_10 for this
                    ' row.
                    ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (183) - (235) - (2 * ch_Teki1_1_Rt1_10(Kazu0))
                    ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (129) + (144)

                End If

                If (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then

                    ' The angle is 180 + 2*(Rt1_4 - Rt1_5 - Rt1_6 + Rt1_7) degrees on a radius of
                    ' 526. When those four values are all 0 the angle is 180 deg, Cos is -1, so
                    ' 526 + 526*Cos is 0 and Sin is 0, giving x = Px - 225 -
                    ' ch_Jiki1_1_Shot1_1_MAX + 90 and y = Py - 100 (before the Rt1_2 term, which
                    ' shifts x 9 px left per unit).
                    ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (225) - ch_Jiki1_1_Shot1_1_MAX + 90 - (9 * ch_Teki1_1_Rt1_2(Kazu0)) + (526) + (526) * Cos((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0)) - (2 * ch_Teki1_1_Rt1_5(Kazu0)) - (2 * ch_Teki1_1_Rt1_6(Kazu0)) + (2 * ch_Teki1_1_Rt1_7(Kazu0))) * PI / 180)
                    ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (127) - (15) + (42) + (526) * Sin((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0)) - (2 * ch_Teki1_1_Rt1_5(Kazu0)) - (2 * ch_Teki1_1_Rt1_6(Kazu0)) + (2 * ch_Teki1_1_Rt1_7(Kazu0))) * PI / 180)

                End If

            End If

            If m_Back_No = 2 Then

                If Kazu0 >= 16 And Kazu0 <= 19 Then

                    ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (183)
                    ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (43) + (65)

                End If

                If (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_C_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (225) - ch_Jiki1_1_Shot1_1_MAX + 90 - (9 * ch_Teki1_1_Rt1_2(Kazu0)) + (526) + (526) * Cos((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0)) - (2 * ch_Teki1_1_Rt1_5(Kazu0)) - (2 * ch_Teki1_1_Rt1_6(Kazu0)) + (2 * ch_Teki1_1_Rt1_7(Kazu0))) * PI / 180)
                    ' Same circle placement as background 1 except y is 4 px lower.
                    ch_Teki1_1_C_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (127) - (15) + (42) + (4) + (526) * Sin((180 + (2 * ch_Teki1_1_Rt1_4(Kazu0)) - (2 * ch_Teki1_1_Rt1_5(Kazu0)) - (2 * ch_Teki1_1_Rt1_6(Kazu0)) + (2 * ch_Teki1_1_Rt1_7(Kazu0))) * PI / 180)

                End If

            End If

            ' As with MJ_U_V7, step speed is 14 and active is set last, after the remaining fields
            ' are reset.
            ch_Teki1_1_C_V7_Val0_0_0_dx(Kazu0, Kazu1) = 14
            ch_Teki1_1_C_V7_Val0_0_0_dy(Kazu0, Kazu1) = 14
            ch_Teki1_1_C_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Launches slot ie1 alone when the counter equals 5 + 5*ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = (5) + (5) * ie1 Then

            PutTeki1_1_C_V7_Val0_0_0(Kazu0, ie1)

        End If


    End Sub
    ''' <summary>
    ''' Launches seven slots 20 apart when the counter equals 5 + 5*ie1, so group 0 fires at count 5
    ''' and group 19 at count 100.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = (5) + (5) * ie1 Then

            PutTeki1_1_C_V7_Val0_0_0(Kazu0, ie1)

            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (20) + ie1)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (40) + ie1)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (60) + ie1)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (80) + ie1)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (100) + ie1)
            PutTeki1_1_C_V7_Val0_0_0(Kazu0, (120) + ie1)

        End If

    End Sub
    ''' <summary>
    ''' Same 200-call spawn cycle as the MJ_U_V7 set routine, but more rows are eligible and the
    ''' eligible rows depend on m_Back_No.
    ''' </summary>
    Private Sub SetTeki1_1_C_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer

        ' Background 1 fires rows 29, 38 to 46 and the last row; these match the position branches
        ' in PutTeki1_1_C_V7_Val0_0_0.
        If m_Back_No = 1 And (Kazu0 = 29 Or (Kazu0 >= 38 And Kazu0 <= 41) Or (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX) Then

            ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) += 1

            For ie1 = 0 To 19 Step 1

                Set_Put3_Teki1_1_C_V7_Val0_0_0(Kazu0, ie1)

            Next ie1

            If ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = 0

        End If

        ' Background 2 fires rows 16 to 19, 42 to 46 and the last row.
        If m_Back_No = 2 And ((Kazu0 >= 16 And Kazu0 <= 19) Or (Kazu0 >= 42 And Kazu0 <= 46) Or Kazu0 = ch_Teki1_1_MAX) Then

            ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) += 1

            For ie1 = 0 To 19 Step 1

                Set_Put3_Teki1_1_C_V7_Val0_0_0(Kazu0, ie1)

            Next ie1

            ' Wrapping at 200 means the next call sees count 1 and the cycle repeats.
            If ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_C_V7_Val0_0_0_cnt(Kazu0) = 0

        End If

    End Sub
    ''' <summary>
    ''' Keeps the heading fixed at Suuji1 degrees for drt 1 to 300, then restarts drt at 0 so the
    ''' same heading is applied again.
    ''' </summary>
    Private Sub MovePtnTeki1_1_C_V7_Val0_0_0_n25_28(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_C_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        If ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_C_V7_Val0_0_0_drt(ie0, ie1) = 0

    End Sub

#End Region


End Class
