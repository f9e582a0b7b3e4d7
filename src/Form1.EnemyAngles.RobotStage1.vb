' Animates and paints a robot enemy built from separate sprites on a bitmap. The tick methods each
' advance a per-enemy step counter in the ch_Teki1_1_ arrays, indexed by ti1_1, and turn it into
' angle or offset values that ramp up and back down. Starting from any value, a full cycle returns
' those values to where they began. They act only while the enemy's X position lies inside a fixed
' window, so an enemy outside it keeps its pose frozen. DisplayTeki1_1_StNo1_n56_1 reads Rtk1_2,
' Rt1_2, Rt1_4 to Rt1_7 and BkfCnt1_1 to rotate, shift and shrink each sprite, so the pose it
' paints is whatever the tick methods last left in those arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '=== チキ =================================================

    '基本セクション---------------------------------------

    Private Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)

        ' Only enemies with X from -660 to 1040 inclusive advance; any other enemy keeps its
        ' counter and angles unchanged until it re-enters that range.
        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ' Rt1_1 is the step counter of a 201-call cycle. Each window below tests the value
            ' just incremented, and the ten-step gaps between windows leave every value still.
            ' Starting from zero, Rt1_2 through Rt1_6 each rise by 10 in turn over steps 1-90.
            ch_Teki1_1_Rt1_1(ti1_1) += 1
            If 1 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            If 21 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            If 41 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            If 61 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If

            If 81 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If

            ' The falling half runs in reverse order, Rt1_6 first and Rt1_2 last, each dropping by
            ' 10, so every value ends the cycle where it began.
            If 101 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If

            If 121 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If

            If 141 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If

            If 161 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If

            If 181 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' The reset sits after all windows, so the call that reaches 201 changes no value and
            ' the next call starts again at 1. Teki1_1_Kaihei2_8 uses this same Rt1_1 counter with
            ' a 281-step cycle, so calling both for one enemy in a tick advances it twice.
            If 201 <= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rt1_9 counts a 41-call cycle and Rt1_10 moves 2 per call in a triangle wave. Example from 0:
    ''' step 10 gives 20, step 20 gives 0, step 30 gives -20 and step 40 gives 0 again.
    ''' </summary>
    Private Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)

        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rt1_9(ti1_1) += 1
            If 1 <= ch_Teki1_1_Rt1_9(ti1_1) And ch_Teki1_1_Rt1_9(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If

            If 11 <= ch_Teki1_1_Rt1_9(ti1_1) And ch_Teki1_1_Rt1_9(ti1_1) <= 20 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2
            End If

            If 21 <= ch_Teki1_1_Rt1_9(ti1_1) And ch_Teki1_1_Rt1_9(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2
            End If

            If 31 <= ch_Teki1_1_Rt1_9(ti1_1) And ch_Teki1_1_Rt1_9(ti1_1) <= 40 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If

            ' No window covers 41, so the reset call leaves Rt1_10 still and the next call lands
            ' on step 1.
            If 41 <= ch_Teki1_1_Rt1_9(ti1_1) Then
                ch_Teki1_1_Rt1_9(ti1_1) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same scheme as Teki1_1_Kaihei2_6 extended to seven values. Rt1_2 through Rt1_8 each rise by
    ''' 10 in turn over steps 1-130 and fall by 10 in reverse order over steps 141-270, with ten
    ''' idle steps between windows, giving a 281-call cycle.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)

        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rt1_1(ti1_1) += 1
            If 1 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            If 21 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If

            If 41 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            If 61 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If

            If 81 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If

            If 101 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_7(ti1_1) += 1
            End If

            If 121 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If

            If 141 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If

            If 161 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_7(ti1_1) -= 1
            End If

            If 181 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If

            If 201 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If

            If 221 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If

            If 241 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If

            If 261 <= ch_Teki1_1_Rt1_1(ti1_1) And ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            If 281 <= ch_Teki1_1_Rt1_1(ti1_1) Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

        End If

    End Sub

    '基本セクション---------------------------------------

    Private Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer)

        ' Rot1_1 counts a 361-call cycle and Rot1_2 moves one unit per call in a triangle wave.
        ' Starting from zero, it rises to 90 at step 90, passes 0 at step 180, bottoms at -90 at
        ' step 270 and is back at 0 at step 360.
        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rot1_1(ti1_1) += 1
            If 1 <= ch_Teki1_1_Rot1_1(ti1_1) And ch_Teki1_1_Rot1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If

            If 91 <= ch_Teki1_1_Rot1_1(ti1_1) And ch_Teki1_1_Rot1_1(ti1_1) <= 180 Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If

            If 181 <= ch_Teki1_1_Rot1_1(ti1_1) And ch_Teki1_1_Rot1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If

            If 271 <= ch_Teki1_1_Rot1_1(ti1_1) And ch_Teki1_1_Rot1_1(ti1_1) <= 360 Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If

            If 361 <= ch_Teki1_1_Rot1_1(ti1_1) Then
                ch_Teki1_1_Rot1_1(ti1_1) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rot1_3 steps through 0 to 359 and wraps at 360, one less than the 361 used above, so 360 is
    ''' never left stored.
    ''' </summary>
    Private Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer)

        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rot1_3(ti1_1) += 1
            If 360 <= ch_Teki1_1_Rot1_3(ti1_1) Then
                ch_Teki1_1_Rot1_3(ti1_1) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' This gate reaches X 1940, wider than the other tick methods, so the leg keeps moving for
    ''' enemies farther right. Rtk1_1 counts an 81-call cycle, and Rtk1_2 swings ±20 around its
    ''' start: 20 at step 20, 0 at 40, -20 at 60 and 0 at 80.
    ''' </summary>
    Private Sub RoboFoot1_1_KakuDo2(ByVal ti1_1 As Integer)

        If -660 <= ch_Teki1_1_Px(ti1_1) And ch_Teki1_1_Px(ti1_1) <= 1940 Then

            ch_Teki1_1_Rtk1_1(ti1_1) += 1
            If 1 <= ch_Teki1_1_Rtk1_1(ti1_1) And ch_Teki1_1_Rtk1_1(ti1_1) <= 20 Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If

            If 21 <= ch_Teki1_1_Rtk1_1(ti1_1) And ch_Teki1_1_Rtk1_1(ti1_1) <= 40 Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If

            If 41 <= ch_Teki1_1_Rtk1_1(ti1_1) And ch_Teki1_1_Rtk1_1(ti1_1) <= 60 Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If

            If 61 <= ch_Teki1_1_Rtk1_1(ti1_1) And ch_Teki1_1_Rtk1_1(ti1_1) <= 80 Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If

            If 81 <= ch_Teki1_1_Rtk1_1(ti1_1) Then
                ch_Teki1_1_Rtk1_1(ti1_1) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Paints one enemy in a fixed back-to-front order. Far-side limbs come first, then the
    ''' unrotated body, then near-side copies of the same limbs with the rotation sign flipped, so
    ''' paired limbs swing in opposite directions. Each layer gets its own Graphics and Matrix, both
    ''' disposed right after it, so no transform carries into the next layer. Positions are measured
    ''' from Px-225, Py-127, the top-left corner of the 480x284 body sprite.
    ''' </summary>
    Private Sub DisplayTeki1_1_StNo1_n56_1(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)

        'キッキングオア三連敵用

        Dim RorBkfMatrix As New System.Drawing.Drawing2D.Matrix
        ' The rear lower group turns by Rtk1_2 degrees about a hip pivot that rises 3 px per
        ' degree. For example, Rtk1_2 = 20 puts the pivot at (Px-4, Py+81), and 0 puts it at
        ' (Px-4, Py+141). The sprites' own top edge rises 4 px per degree, so the group also bobs
        ' as it swings.
        RorBkfMatrix.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209) + 350, ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (50)))
        Dim CanvasBkfGrP As Graphics = Graphics.FromImage(CanvasWork)
        CanvasBkfGrP.Transform = RorBkfMatrix
        ' The width 210 - 21*BkfCnt1_1 loses a tenth per count with the left edge fixed and would
        ' reach 0 at a count of 10; the height stays 36.
        CanvasBkfGrP.DrawImage(PicZak4_Robo0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) + (355), ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (139), 210 - (21) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 36)

        ' The height drops 11 per count while Y moves down 5.5, exactly half of that, so the
        ' sprite shrinks about its vertical centre. At count 4 it is 186x66 and sits 22 px lower.
        CanvasBkfGrP.DrawImage(PicZak4_Robo0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) + (446), (ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (203) + (5.5F) * (ch_Teki1_1_BkfCnt1_1(ti1_1))), 310 - (31) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 110 - (11) * (ch_Teki1_1_BkfCnt1_1(ti1_1)))

        CanvasBkfGrP.DrawImage(PicZak4_Robo0_5.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80), ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)), 500, 300)
        CanvasBkfGrP.Dispose()
        RorBkfMatrix.Dispose()


        Dim RorFootMatrix As New System.Drawing.Drawing2D.Matrix
        ' The far foot turns by -Rtk1_2 about the same pivot, counter-rotating against the group
        ' above it.
        RorFootMatrix.RotateAt(-(ch_Teki1_1_Rtk1_2(ti1_1)), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209) + 350, ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (50)))
        Dim FootGrP As Graphics = Graphics.FromImage(CanvasWork)
        FootGrP.Transform = RorFootMatrix
        FootGrP.DrawImage(PicZak4_Robo0_6.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209), ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)), 350, 100)
        FootGrP.Dispose()
        RorFootMatrix.Dispose()

        Dim NskMatrix As New System.Drawing.Drawing2D.Matrix
        ' The arm angle is 2*(Rt1_5 + Rt1_6 - Rt1_4 - Rt1_7). From zero under Teki1_1_Kaihei2_6 it
        ' goes -20, 0, +20, 0, -20, 0 degrees. Under Teki1_1_Kaihei2_8 it goes -20, 0, +20, 0,
        ' +20, 0, -20, 0. Both the pivot and the sprite shift 9 px left per unit of Rt1_2.
        NskMatrix.RotateAt((-(2) * (ch_Teki1_1_Rt1_4(ti1_1))) + ((2) * (ch_Teki1_1_Rt1_5(ti1_1))) + ((2) * (ch_Teki1_1_Rt1_6(ti1_1))) - ((2) * (ch_Teki1_1_Rt1_7(ti1_1))), New Point(ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + 526, ch_Teki1_1_Py(ti1_1) - (127) - (15) + (87)))
        Dim CanvasNskGrP As Graphics = Graphics.FromImage(CanvasWork)
        CanvasNskGrP.Transform = NskMatrix
        CanvasNskGrP.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - (127) - (15), 700, 100)
        ' Only the enemy whose index equals ch_Teki1_1_MAX gets the extra Robo0_3 and Robo0_4
        ' sprites. They share the arm's transform, so they swing with it.
        If ti1_1 = ch_Teki1_1_MAX Then
            CanvasNskGrP.DrawImage(PicZak4_Robo0_3.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX), 700, 200)

            CanvasNskGrP.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (371), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154) + (127), 260 - (26) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 46)

            ' A Y shift of 4.9 per count is half the height loss of 9.8, so this sprite shrinks
            ' about its vertical centre.
            CanvasNskGrP.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (468), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154) + (2) + (4.9F) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 350 - (35) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 98 - (9.8F) * (ch_Teki1_1_BkfCnt1_1(ti1_1)))

            CanvasNskGrP.DrawImage(PicZak4_Robo0_4.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (10), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154), 500, 300)

        End If
        CanvasNskGrP.Dispose()
        NskMatrix.Dispose()

        Dim BkfMatrix As New System.Drawing.Drawing2D.Matrix
        ' Robo0_1 and its Bkf00 sprite rotate by Rtk1_2 about (Px+108, Py+38), turning the same
        ' way as the rear leg group.
        BkfMatrix.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (333), ch_Teki1_1_Py(ti1_1) - (127) + (123) + (42)))
        Dim CanvasBkfGr As Graphics = Graphics.FromImage(CanvasWork)
        CanvasBkfGr.Transform = BkfMatrix

        CanvasBkfGr.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) + (333) + (343), ch_Teki1_1_Py(ti1_1) - (127) + (123) + (26), 170 - (17) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 50)


        CanvasBkfGr.DrawImage(PicZak4_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - (225) + (333), ch_Teki1_1_Py(ti1_1) - (127) + (123), 380, 150)
        CanvasBkfGr.Dispose()
        BkfMatrix.Dispose()

        ' Only index 46 draws Robo0_0_Bd00. Its x grows by 50 per count while its width shrinks by
        ' 50, so its right edge stays at Px-178. Y moves 7.4 per count, half of the 14.8 height
        ' loss, keeping it vertically centred.
        If ti1_1 = 46 Then

            Dim Bkf0_0_Bd00Matrix As New System.Drawing.Drawing2D.Matrix
            Bkf0_0_Bd00Matrix.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (47), ch_Teki1_1_Py(ti1_1) - (127) + (225)))
            Dim CanvasBkf0_0_Bd00GrP As Graphics = Graphics.FromImage(CanvasWork)
            CanvasBkf0_0_Bd00GrP.Transform = Bkf0_0_Bd00Matrix
            CanvasBkf0_0_Bd00GrP.DrawImage(PicZak4_Robo0_0_Bd00.Image, ch_Teki1_1_Px(ti1_1) - (225) + (47) - (500) + (50) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), (ch_Teki1_1_Py(ti1_1) - (127) + (225) - (74) + (7.4F) * (ch_Teki1_1_BkfCnt1_1(ti1_1))), 500 - (50) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 148 - (14.8F) * (ch_Teki1_1_BkfCnt1_1(ti1_1)))
            CanvasBkf0_0_Bd00GrP.Dispose()
            Bkf0_0_Bd00Matrix.Dispose()

        End If

        ' A fresh Graphics starts with an identity transform, so the body is painted unrotated and
        ' covers the far-side parts already drawn.
        Dim CanvasGr As Graphics = Graphics.FromImage(CanvasWork)
        CanvasGr.DrawImage(PicZak4_Robo0_0.Image, ch_Teki1_1_Px(ti1_1) - (225), ch_Teki1_1_Py(ti1_1) - (127), 480, 284)
        CanvasGr.Dispose()

        '加速0--------------------------------------------------------------

        Dim Bkf0_1_Matrix As New System.Drawing.Drawing2D.Matrix
        ' Near-side copy of the Robo0_1 group: same pivot and rectangles as the far copy, but
        ' turned by -Rtk1_2 and painted over the body.
        Bkf0_1_Matrix.RotateAt(-(ch_Teki1_1_Rtk1_2(ti1_1)), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (333), ch_Teki1_1_Py(ti1_1) - (127) + (123) + (42)))
        Dim CanvasBkf0_1_Gr As Graphics = Graphics.FromImage(CanvasWork)
        CanvasBkf0_1_Gr.Transform = Bkf0_1_Matrix
        CanvasBkf0_1_Gr.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) + (333) + (343), ch_Teki1_1_Py(ti1_1) - (127) + (123) + (26), 170 - (17) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 50)

        CanvasBkf0_1_Gr.DrawImage(PicZak4_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - (225) + (333), ch_Teki1_1_Py(ti1_1) - (127) + (123), 380, 150)
        CanvasBkf0_1_Gr.Dispose()
        Bkf0_1_Matrix.Dispose()

        Dim NskNnmMatrix As New System.Drawing.Drawing2D.Matrix
        ' The near arm uses the exact negation of the far arm's angle about the same pivot, so
        ' when the far arm is at -20 the near arm is at +20.
        NskNnmMatrix.RotateAt(((2) * (ch_Teki1_1_Rt1_4(ti1_1))) - ((2) * (ch_Teki1_1_Rt1_5(ti1_1))) - ((2) * (ch_Teki1_1_Rt1_6(ti1_1))) + ((2) * (ch_Teki1_1_Rt1_7(ti1_1))), New Point(ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + 526, ch_Teki1_1_Py(ti1_1) - (127) - (15) + (87)))
        Dim CanvasNskNnmGrP As Graphics = Graphics.FromImage(CanvasWork)
        CanvasNskNnmGrP.Transform = NskNnmMatrix
        CanvasNskNnmGrP.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - (127) - (15), 700, 100)
        If ti1_1 = ch_Teki1_1_MAX Then
            CanvasNskNnmGrP.DrawImage(PicZak4_Robo0_3.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX), 700, 200)

            CanvasNskNnmGrP.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (371), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154) + (127), 260 - (26) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 46)

            CanvasNskNnmGrP.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (468), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154) + (2) + (4.9F) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 350 - (35) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 98 - (9.8F) * (ch_Teki1_1_BkfCnt1_1(ti1_1)))

            CanvasNskNnmGrP.DrawImage(PicZak4_Robo0_4.Image, ch_Teki1_1_Px(ti1_1) - (225) - (ch_Jiki1_1_Shot1_1_MAX) + (90) - (9) * (ch_Teki1_1_Rt1_2(ti1_1)) + (299) + (10), ch_Teki1_1_Py(ti1_1) - (127) - (ch_Teki1_1_Bakuhatuen1_1_0_MAX) - (154), 500, 300)
        End If
        CanvasNskNnmGrP.Dispose()
        NskNnmMatrix.Dispose()

        Dim RorFootNnmMatrix As New System.Drawing.Drawing2D.Matrix
        ' On the near side the lower group turns by -Rtk1_2 and the foot by +Rtk1_2. This is the
        ' reverse of the far side's pairing, so the two legs alternate.
        RorFootNnmMatrix.RotateAt(-(ch_Teki1_1_Rtk1_2(ti1_1)), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209) + 350, ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (50)))
        Dim CanvasBkfNnmGrP As Graphics = Graphics.FromImage(CanvasWork)
        CanvasBkfNnmGrP.Transform = RorFootNnmMatrix
        CanvasBkfNnmGrP.DrawImage(PicZak4_Robo0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) + (355), ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (139), 210 - (21) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 36)

        CanvasBkfNnmGrP.DrawImage(PicZak4_Robo0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) + (446), (ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (203) + (5.5F) * (ch_Teki1_1_BkfCnt1_1(ti1_1))), 310 - (31) * (ch_Teki1_1_BkfCnt1_1(ti1_1)), 110 - (11) * (ch_Teki1_1_BkfCnt1_1(ti1_1)))

        CanvasBkfNnmGrP.DrawImage(PicZak4_Robo0_5.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80), ch_Teki1_1_Py(ti1_1) - (127) + (146) - (41) - (4) * (ch_Teki1_1_Rtk1_2(ti1_1)), 500, 300)
        CanvasBkfNnmGrP.Dispose()
        RorFootNnmMatrix.Dispose()

        Dim RorFootNnm2Matrix As New System.Drawing.Drawing2D.Matrix
        RorFootNnm2Matrix.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209) + 350, ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)) + (50)))
        Dim Foot2NnmGrP As Graphics = Graphics.FromImage(CanvasWork)
        Foot2NnmGrP.Transform = RorFootNnm2Matrix
        Foot2NnmGrP.DrawImage(PicZak4_Robo0_6.Image, ch_Teki1_1_Px(ti1_1) - (225) + (80) - (209), ch_Teki1_1_Py(ti1_1) - (127) + (146) + (113) - (41) - (3) * (ch_Teki1_1_Rtk1_2(ti1_1)), 350, 100)
        Foot2NnmGrP.Dispose()
        RorFootNnm2Matrix.Dispose()

    End Sub

End Class
