' Runs two groups of enemy bullets, Val1 and Val2. Each group keeps parallel Form arrays indexed
' by the firing enemy (0 to ch_Teki1_1_MAX) and one of 20 bullet slots. A Set routine is called
' per enemy and steps a 200-call counter; slot j is spawned through Set_Put1 and Put when the
' counter equals 5 + 5*j. The Move routine steers each live slot's heading on a per-slot tick
' schedule, advances its position, parks and deactivates it once it leaves the field, and sets
' ch_Jiki1_1_BonBon when it enters the player's hit box. Draw renders live Val1 slots as rotated
' sprites, and m_Back_No decides which enemy indexes take part in every step.
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Runtime.CompilerServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    '=========================================================
    '改総当たり
    '=========================================================
    '=========================================================
    '数直呼び出し
    '=========================================================
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer) '外0内1
        ' Slot ie1 spawns only on its own count: slot 0 at 5, slot 19 at 100. Counts 101 to 200
        ' match no slot, so each cycle fires a burst of 20 bullets spaced 5 calls apart, then
        ' pauses for 100 calls.
        If ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_Bw_D_V1_Val1_0_0(Kazu0, ie1)
    End Sub
    '=========================================================
    '数直グループ[数直の数字を増やす時はここに追加]
    '=========================================================
    Private Sub SetTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' Only these enemy indexes fire Val1 bullets when m_Back_No is 1; any other index leaves
        ' its counter untouched.
        If m_Back_No = 1 And (Kazu0 = 29 Or (38 <= Kazu0 And Kazu0 <= 41) Or Kazu0 = 46) Then
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) += 1 '参照カウンター進行
            For i = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(Kazu0, i) '外0内1 
            Next
            ' The reset comes after the spawn loop, so count 200 is still offered to the slots but
            ' matches none. The next call then starts again at 1, giving a cycle of exactly 200
            ' calls.
            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) < 200 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 0  'リセット
        End If
        ' When m_Back_No is 2 the firing indexes are 9 to 15, with the same counter rules as
        ' above.
        If m_Back_No = 2 And (9 <= Kazu0 And Kazu0 <= 15) Then
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) += 1 '参照カウンター進行
            For i = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(Kazu0, i) '外0内1 
            Next
            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) < 200 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 0  'リセット
        End If
    End Sub
    '=========================================================
    '動き呼び出し
    '=========================================================
    '=========================================================
    '動きパターングループ[動きの種類を増やす時ここに追加]
    '=========================================================
    Private Sub Move_Ptn_No01_Teki1_1_Bw_D_V1_Val1_0_0(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal KakuDo0 As Integer, ByVal KakuDo1 As Double, ByVal KakuDo2 As Double)
        ' drt counts ticks for this one slot. Put is expected to zero it, so the first Move after
        ' a spawn sees tick 1.
        ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) += 1
        ' Ticks 1 to 3 set the heading absolutely, in radians, so any earlier drift is discarded.
        ' From tick 4 on the heading only accumulates.
        If 1 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie0, ie1) = KakuDo0 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
        If 4 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) <= 23 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie0, ie1) += KakuDo1 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
        ' Example with the arguments 40, 7, 0.8: 20 turning ticks (4 to 23) add 140 degrees, so
        ' the heading is 180 after tick 23. The 377 ticks from 24 to 400 then add 301.6 degrees
        ' more.
        If 24 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ie0, ie1) += KakuDo2 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
        ' At tick 401 no range applies, so the heading holds for that tick. drt then returns to 0,
        ' and the next tick restarts at 1, which snaps the heading back to KakuDo0.
        If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) < 401 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ie0, ie1) = 0
    End Sub
    '=========================================================
    '動きグループ[動かしたい時ここに追加]
    '=========================================================
    Private Sub MoveTeki1_1_Bw_D_V1_Val1_0_0()
        ' Scans every enemy index and all 20 slots. Inactive slots are skipped entirely, so their
        ' parked coordinates never change here.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        ' This case runs only when ch_Teki1_1_MAX is at least 4100. The heading
                        ' starts at 340 degrees; 28 ticks of -5 (ticks 4 to 31) bring it to 200
                        ' degrees, after which it falls 0.8 per tick.
                        If i = 4100 Then
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) = +(180 + 160) * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 31 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) -= 5 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 32 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) -= 0.8 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) = 0
                        End If
                        ' This schedule matches Move_Ptn_No01 called with 40, 7 and 0.8, so the
                        ' heading reaches 180 degrees after tick 23.
                        If i = 29 Then
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) = +40 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 23 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 7 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 24 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 0.8 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) = 0
                        End If
                        ' The heading starts at 0 degrees; 30 ticks of +6 give 180 degrees by tick
                        ' 33, then it creeps up 0.2 per tick.
                        If 38 <= i And i <= 41 Then
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) = 0 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 33 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 6 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 34 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 0.2 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) = 0
                        End If
                        ' The heading starts at 22 degrees; 40 ticks of +4 give 182 degrees by
                        ' tick 43, then it adds 0.2 per tick.
                        If i = 46 Then
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) = +22 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 43 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 4 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 44 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) += 0.2 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(i, j) = 0
                        End If
                    End If
                    If m_Back_No = 2 Then
                        ' Val1 indexes 9 to 15 share the reusable pattern, with a start angle of
                        ' 40, a turn of 7 and a drift of 0.8.
                        If 9 <= i And i <= 15 Then Move_Ptn_No01_Teki1_1_Bw_D_V1_Val1_0_0(i, j, 40, 7, 0.8) '動きパターングループ[下0内1角度2角度3、動きパターン]
                    End If
                    ' dx and dy are separate per-axis speeds, applied through cos and sin of the
                    ' heading. If they differ, the path is stretched along one axis rather than
                    ' following dr exactly.
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j))
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j))
                    ' The field bounds are x from -60 to 1340 and y from -600 to 1320, both
                    ' exclusive. Reaching either limit retires the slot.
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) <= -60 Or
                       1340 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) Or
                       ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) <= -600 Or
                       1320 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) Then
                        ' A retired slot is parked at x 3830, y 355 with zero speed, the same
                        ' state that Init sets. This is the position Put leaves in place when it
                        ' has no spawn point for an enemy.
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) = 3830 : ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) = 1000 - 645 : ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 0
                    End If
                    ' The hit test runs in the same tick as the bounds check, so it uses the
                    ' position just computed, including the parked one.
                    If 0 < ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) Then
                        ' The test goes ahead when the player is active, or when BonBon is still
                        ' 0; only an inactive player already flagged is skipped.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is a 40 by 20 window: x from Px+30 to Px+70 and y from
                            ' Py+20 to Py+40, both inclusive. A bullet inside it only sets the
                            ' flag and stays active.
                            If ch_Jiki1_1_Px + 30 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Jiki1_1_Py + 20 <= ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) And ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    '=========================================================
    '描画呼び出し
    '=========================================================
    '=========================================================
    '描画グループ[動かしたい時ここに追加]
    '=========================================================
    Private Sub DrawTeki1_1_Bw_D_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        ' Each enemy range below has its own sprite and size, so the loops are split by index even
        ' though their bodies are otherwise the same.
        If m_Back_No = 1 Then
            For i = 29 To 29
                For j = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 1 Then
                        ' A new Matrix and Graphics are made for each bullet and disposed right
                        ' after drawing, so one bullet's rotation never carries over to the next.
                        Dim Canvas_myMatrix As New Matrix
                        ' The sprite turns about the bullet's own position by its heading in
                        ' degrees plus 180. CInt rounds the angle and the pivot to whole numbers,
                        ' so rotation moves in 1-degree steps.
                        Canvas_myMatrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork) : g.Transform = Canvas_myMatrix
                        ' The destination is offset by half its size, which centres the 44 by 16
                        ' sprite on the bullet. The source rectangle has the same size, so the
                        ' top-left region of the image is drawn at 1:1 scale.
                        g.DrawImage(PicBoss1_Val08.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) - 22), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) - 8)), New Size(22 * 2, 8 * 2)), New Rectangle(New Point(0, 0), New Size(22 * 2, 8 * 2)), GraphicsUnit.Pixel)
                        g.Dispose() : Canvas_myMatrix.Dispose()
                    End If
                Next
            Next
            ' Indexes 38 to 41 use a 68 by 24 sprite, centred by offsets of 34 and 12.
            For i = 38 To 41
                For j = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim Canvas_myMatrix As New Matrix
                        Canvas_myMatrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork) : g.Transform = Canvas_myMatrix
                        g.DrawImage(PicBoss1_2_3_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) - 34), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) - 12)), New Size(34 * 2, 12 * 2)), New Rectangle(New Point(0, 0), New Size(34 * 2, 12 * 2)), GraphicsUnit.Pixel)
                        g.Dispose() : Canvas_myMatrix.Dispose()
                    End If
                Next
            Next
            ' Index 46 uses a 52 by 20 sprite, centred by offsets of 26 and 10.
            For i = 46 To 46
                For j = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim Canvas_myMatrix As New Matrix
                        Canvas_myMatrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork) : g.Transform = Canvas_myMatrix
                        g.DrawImage(PicZak4_Robo0_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) - 26), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) - 10)), New Size(26 * 2, 10 * 2)), New Rectangle(New Point(0, 0), New Size(26 * 2, 10 * 2)), GraphicsUnit.Pixel)
                        g.Dispose() : Canvas_myMatrix.Dispose()
                    End If
                Next
            Next
        End If
        ' When m_Back_No is 2, indexes 9 to 15 draw a 42 by 18 sprite, centred by offsets of 21
        ' and 9.
        If m_Back_No = 2 Then
            For i = 9 To 15
                For j = 0 To 19
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(i, j) = 1 Then
                        Dim Canvas_myMatrix As New Matrix
                        Canvas_myMatrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j))))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork) : g.Transform = Canvas_myMatrix
                        g.DrawImage(PicZak1_1_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(i, j) - 21), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(i, j) - 9)), New Size(21 * 2, 9 * 2)), New Rectangle(New Point(0, 0), New Size(21 * 2, 9 * 2)), GraphicsUnit.Pixel)
                        g.Dispose() : Canvas_myMatrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    '=========================================================
    '初期化
    '=========================================================
    Private Sub InitTeki1_1_Bw_D_V1_Val2_0_0()
        ' Puts every Val2 slot into the parked, inactive state and zeroes each enemy's spawn
        ' counter. It must run before the first Set or Move, because Put only fills slots whose
        ' active flag is 0.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) = 3830 : ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) = 1000 - 645 : ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_active(i, j) = 0
            Next
            ' The counter is per enemy rather than per slot, so it is reset once for each index,
            ' after its 20 slots are cleared.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(i) = 0
        Next
    End Sub
    '=========================================================
    '個別設定
    '=========================================================
    Private Sub PutTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' An active slot is never overwritten. If a slot is still flying when its count comes
        ' round again, that spawn is skipped.
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 1 Then
                If 38 <= Kazu0 And Kazu0 <= 41 Then
                    ' This works out to Px + 245 and Py + 194 + 2 * Rt1_10. For example, with Px
                    ' 100, Py 50 and Rt1_10 3, the bullet starts at x 345, y 250.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 235 + 480
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 284 + 299 + 2 * ch_Teki1_1_Rt1_10(Kazu0) + 179
                End If
                If Kazu0 = 46 Then
                    ' The second range lies inside the first, so a spawn point is set exactly when
                    ' Rt1_1 is from 1 to 271.
                    If (1 <= ch_Teki1_1_Rt1_1(Kazu0) And ch_Teki1_1_Rt1_1(Kazu0) <= 271) Or (241 <= ch_Teki1_1_Rt1_1(Kazu0) And ch_Teki1_1_Rt1_1(Kazu0) <= 270) Then
                        ' The spawn point lies on a circle of radius 395 about an offset from the
                        ' enemy position. The angle is 2*(Rt1_4 - Rt1_5 - Rt1_6 + Rt1_7) degrees,
                        ' and the same angle drives the y line below.
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(Kazu0) + 299 + 10 + 395 * Math.Cos(((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180))
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 300 + 395 * Math.Sin(((2 * ch_Teki1_1_Rt1_4(Kazu0) - 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0) + 2 * ch_Teki1_1_Rt1_7(Kazu0)) * Math.PI / 180))
                    End If
                End If
            End If
            ' When no position branch matched, the slot keeps its parked x of 3830. With dr at 0,
            ' the first Move adds 12 to reach 3842, past 1340, so the slot is retired on that
            ' tick.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ' stf and the bonbon fields are only written in this file, never read here.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Activating last means Move and the hit test pick the slot up from the next frame on.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    '=========================================================
    '数直呼び出し
    '=========================================================
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer) '外0内1
        ' Uses the same slot timing as Val1: slot ie1 fires at count 5 + 5*ie1, from 5 to 100
        ' within a 200-call cycle.
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_Bw_D_V1_Val2_0_0(Kazu0, ie1)
    End Sub
    '=========================================================
    '数直グループ[数直の数字を増やす時はここに追加]
    '=========================================================
    Private Sub SetTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer)
        ' Index 46 passes this test whatever m_Back_No is, while 38 to 41 need m_Back_No to be 1.
        ' When m_Back_No is not 1, 46 still counts and spawns, but Put gives it no position.
        If (m_Back_No = 1 And (38 <= Kazu0 And Kazu0 <= 41)) Or Kazu0 = 46 Then
            ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) += 1 '参照カウンター進行
            For i = 0 To 19
                Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(Kazu0, i) '外0内1 
            Next
            ' As in Val1, count 200 wraps to 0 after the spawn loop, so the cycle is exactly 200
            ' calls.
            If Not ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) < 200 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = 0  'リセット
        End If
    End Sub
    '=========================================================
    '動きグループ[動かしたい時ここに追加]
    '=========================================================
    Private Sub MoveTeki1_1_Bw_D_V1_Val2_0_0()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(i, j) = 1 Then
                    If m_Back_No = 1 Then
                        ' Same schedule as the Val1 bullets of these enemies: 0 degrees, then 30
                        ' ticks of +6 up to 180, then +0.2 per tick.
                        If 38 <= i And i <= 41 Then
                            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) = 0 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 33 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) += +6 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 34 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) += 0.2 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) = 0
                        End If
                        ' The heading starts at 40 degrees; 40 ticks of +3.5 (ticks 4 to 43) bring
                        ' it to 180, then it adds 0.2 per tick.
                        If i = 46 Then
                            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) += 1
                            If 1 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 3 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) = +40 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            ' With the speed of 12 from Put, each tick during this turn moves the
                            ' bullet 12 pixels along a heading 3.5 degrees further round.
                            If 4 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 43 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) += 3.5 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If 44 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) <= 400 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j) += +0.2 * Math.PI / 180 '角度[偶数はＵＰ/奇数はＤＯＷＮ]
                            If Not ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) < 401 Then ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' If m_Back_No is not 1, no schedule runs and dr stays at Put's 0, so the
                    ' bullet moves straight along +x at speed dx.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j))
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(i, j))
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) <= -60 Or
                       1340 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) Or
                       ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) <= -600 Or
                       1320 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) Then
                        ' Parking here gives the same state as Init, so Put can later reuse the
                        ' slot.
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) = 3830 : ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) = 1000 - 645 : ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(i, j) = 0 : ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(i, j) = 0
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_active(i, j) = 0
                    End If
                    ' The hit rules match Val1 exactly: the same 40 by 20 window, and only the
                    ' player's BonBon flag is set.
                    If 0 < ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Jiki1_1_Px + 30 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Jiki1_1_Py + 20 <= ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) And ch_Teki1_1_Bw_D_V1_Val2_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
End Class
