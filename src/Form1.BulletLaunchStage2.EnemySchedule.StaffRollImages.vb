' Handles two stages of enemy timing and movement, and draws three staff-roll image columns.
' PutGameNo01 and PutGameNo02 compare the shared frame counter m_GameTime against fixed frame
' numbers. On a match they call PutTeki1_1p to place an enemy slot at a start position, and
' m_Back_No decides which of the two schedules runs. For stage 2, Put_Teki1_1_Tama_No2 scans
' groups of those slots. Each slot that is inside a time window and a position box gets a Set
' routine, and each group is followed by its matching Move routine, so the order of the Set and
' Move pairs is the order they take effect within a frame. The three Draw_Kz_Stf routines paint
' thirteen stacked copies of an image onto a canvas bitmap and shake whichever row lies in a fixed
' vertical band.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs only while m_Back_No is 2. Every block tests the same frame window, 600 to 9400
    ''' inclusive, plus a position box for each slot. The box's right edge varies (1180, 1480 or
    ''' 1580), and the Bw blocks widen the vertical range. A slot at x = 1400, for example, passes
    ''' the 1480 and 1580 boxes but fails the 1180 ones.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No2()
        If m_Back_No = 2 Then

            Dim i As Integer
            For i = 0 To 5
                ' VB's And does not short-circuit, so Px and Py are read for every index in the
                ' loop even when m_GameTime is outside the window. Every index up to
                ' ch_Teki1_1_MAX must therefore be valid in both arrays.
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_C_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            ' The Move call is made once per frame after its Set loop, whether or not any slot
            ' passed the test, because it sits outside the If.
            Call MoveTeki1_1_C_V1_Val0_0_0()

            ' If ch_Teki1_1_MAX is below 56, this loop body never runs. Otherwise its last pass
            ' reaches ch_Teki1_1_MAX, the slot both stage schedules place at frame 7100.
            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            ' MoveTeki1_1_D_V1_Val0_0_0 is called here and again after the slot 0–5 loop further
            ' down, so it runs twice on every call of this method.
            Call MoveTeki1_1_D_V1_Val0_0_0()

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_D_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_D_V1_Val0_0_0()

            ' Slots 42–45 use the 1180 box here. The later 42–46 groups use 1580, so a slot
            ' between x 1181 and 1580 is skipped by this pattern but still reaches those.
            For i = 42 To 45
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_U_V5_Val0_0_0(i)
                End If
            Next
            Call MoveTeki1_1_MJ_U_V5_Val0_0_0()

            ' C_V7 is set across three groups before a single Move call: 16–19 with a 1480 right
            ' edge, then 42–46 and 56–MAX with 1580.
            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_C_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 42 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_C_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_C_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_C_V7_Val0_0_0()

            ' The range 46 To 46 is a one-pass loop that applies D_V7 to slot 46 alone, with the
            ' 1480 box.
            For i = 46 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then

                    SetTeki1_1_D_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_D_V7_Val0_0_0()

            ' MJ_U_V7 follows the same pattern as D_V7 just above: slot 46 alone, then 56–MAX,
            ' then one Move.
            For i = 46 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_U_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then

                    SetTeki1_1_MJ_U_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_U_V7_Val0_0_0()

            For i = 42 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_C_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then

                    SetTeki1_1_MJ_C_V7_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_C_V7_Val0_0_0()


            ' This is the second D_V1 pass, now for slots 0–5. Its Move call also handles whatever
            ' the earlier 56–MAX pass prepared, since both feed the same Move routine.
            For i = 0 To 5
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_D_V1_Val0_0_0()

            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V2_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_D_V2_Val0_0_0()

            ' D_V3 is set for slots 16–19 with the 1180 box, and for 42–46 and 56–MAX with 1580,
            ' then moved once.
            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 42 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_D_V3_Val0_0_0()

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_D_V3_Val0_0_0()


            ' Slots 16–19 go through D_V2, D_V3, U_V1, U_V3 and D_V5 in turn within one frame,
            ' each with its own Move call right after.
            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_U_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_U_V1_Val0_0_0()


            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_U_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_U_V3_Val0_0_0()


            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V5_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            For i = 42 To 45
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_D_V5_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_D_V5_Val0_0_0()

            ' Slots 6–15 are the only group that reaches the three Hou patterns, applied in the
            ' order D, U, C.
            For i = 6 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_Hou_D_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Hou_D_V1_Val0_0_0()

            For i = 6 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then

                    SetTeki1_1_Hou_U_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Hou_U_V1_Val0_0_0()


            For i = 6 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then

                    SetTeki1_1_Hou_C_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Hou_C_V1_Val0_0_0()


            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_V18_108_En_U_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_V18_108_En_U_Val0_0_0()

            ' En_C covers slots 0–19, unlike its U and D neighbours, which cover only 16–19.
            For i = 0 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_V18_108_En_C_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()


            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_V18_108_En_D_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_V18_108_En_D_Val0_0_0()


            For i = 42 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_AS_D_V2_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_AS_D_V2_Val0_0_0()

            For i = 42 To 46
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_AS_D_V2_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_AS_D_V2_Val0_0_0()


            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_AS_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_AS_D_V3_Val0_0_0()

            For i = 56 To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then
                    SetTeki1_1_MJ_AS_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_MJ_AS_D_V3_Val0_0_0()


            ' From here on, the Bw blocks accept y from -60 to 780. That is 120 beyond each end of
            ' the 60..660 band the other blocks use, so slots can be picked up while still above
            ' or below that band.
            For i = 0 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_U_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Bw_U_V1_Val0_0_0()

            ' Slots 9–15 were already passed to the Val0 variant in the loop above. This loop also
            ' gives them the Val1 variant, so those seven slots receive both within the same
            ' frame.
            For i = 9 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_U_V1_Val1_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Bw_U_V1_Val1_0_0()

            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_U_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next

            Call MoveTeki1_1_Bw_U_V3_Val0_0_0()

            For i = 0 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_D_V1_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Bw_D_V1_Val0_0_0()

            ' The down-side Bw blocks mirror the up-side ones: slots 0–15 get Val0, slots 9–15
            ' also get Val1, and slots 16–19 get V3.
            For i = 9 To 15
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_D_V1_Val1_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Bw_D_V1_Val1_0_0()


            For i = 16 To 19
                If m_GameTime >= 600 And m_GameTime <= 9400 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780 Then
                    SetTeki1_1_Bw_D_V3_Val0_0_0(i)  '見やすい移動パターンを抽出
                End If
            Next
            Call MoveTeki1_1_Bw_D_V3_Val0_0_0()


        End If
    End Sub

    ''' <summary>
    ''' Stage 1 schedule, active only while m_Back_No is 1. Every test is exact equality, so a slot
    ''' is placed only on the single frame where m_GameTime equals its number. If the counter ever
    ''' steps past that value, the slot is never placed.
    ''' </summary>
    Private Sub PutGameNo01()

        If m_Back_No = 1 Then

            ' Most slots start at x 1380 with y near 345. Later waves start farther right, at
            ' 1490, 1680, 1730 and 1780.
            If m_GameTime = 601 Then Call PutTeki1_1p(0, 1380, 345, 6, 6)

            If m_GameTime = 651 Then Call PutTeki1_1p(1, 1380, 145, 6, 6)
            If m_GameTime = 661 Then Call PutTeki1_1p(2, 1380, 545, 6, 6)

            ' Slots 3–5 start at y 750, below the band, while slots 6–8 start at the same frames
            ' and x values at y -30, above it. They enter in top and bottom pairs 200 px apart
            ' horizontally, at 680, 880 and 1080.
            If m_GameTime = 860 Then Call PutTeki1_1p(3, 680 + 0, 750, 8, 8)
            If m_GameTime = 910 Then Call PutTeki1_1p(4, 880 + 0, 750, 8, 8)
            If m_GameTime = 960 Then Call PutTeki1_1p(5, 1080 + 0, 750, 8, 8)

            If m_GameTime = 860 Then Call PutTeki1_1p(6, 680 + 0, -30, 8, 8)
            If m_GameTime = 910 Then Call PutTeki1_1p(7, 880 + 0, -30, 8, 8)
            If m_GameTime = 960 Then Call PutTeki1_1p(8, 1080 + 0, -30, 8, 8)

            If m_GameTime = 1020 Then Call PutTeki1_1p(9, 1380, 345, 6, 6)

            ' Slots 12 and 15 share frame 1050 at 345 ∓ 92 (253 and 437). Slot numbers are not in
            ' time order here: slot 10 comes later, at 1120.
            If m_GameTime = 1050 Then Call PutTeki1_1p(12, 1380, 253, 6, 6)
            If m_GameTime = 1050 Then Call PutTeki1_1p(15, 1380, 437, 6, 6)

            If m_GameTime = 1120 Then Call PutTeki1_1p(10, 1380, 445, 6, 6)
            If m_GameTime = 1150 Then Call PutTeki1_1p(13, 1380, 353, 6, 6)
            If m_GameTime = 1150 Then Call PutTeki1_1p(16, 1380, 537, 6, 6)

            If m_GameTime = 1220 Then Call PutTeki1_1p(11, 1380, 245, 6, 6)
            If m_GameTime = 1250 Then Call PutTeki1_1p(14, 1380, 153, 6, 6)
            If m_GameTime = 1250 Then Call PutTeki1_1p(17, 1380, 337, 6, 6)

            If m_GameTime = 1310 Then Call PutTeki1_1p(18, 1380, 415, 6, 6)
            If m_GameTime = 1340 Then Call PutTeki1_1p(19, 1380, 363, 6, 6)
            If m_GameTime = 1350 Then Call PutTeki1_1p(20, 1380, 467, 6, 6)

            If m_GameTime = 1390 Then Call PutTeki1_1p(21, 1380, 345, 6, 6)
            If m_GameTime = 1420 Then Call PutTeki1_1p(22, 1380, 253, 6, 6)
            If m_GameTime = 1430 Then Call PutTeki1_1p(23, 1380, 437, 6, 6)

            If m_GameTime = 1460 Then Call PutTeki1_1p(24, 1380, 345, 6, 6)

            If m_GameTime = 1520 Then Call PutTeki1_1p(25, 1380, 345, 6, 6)
            If m_GameTime = 1560 Then Call PutTeki1_1p(26, 1380, 245, 6, 6)
            If m_GameTime = 1570 Then Call PutTeki1_1p(27, 1380, 445, 6, 6)

            If m_GameTime = 1610 Then Call PutTeki1_1p(28, 1380, 345, 6, 6)

            If m_GameTime = 1690 Then Call PutTeki1_1p(29, 1490, 345, 3, 3)

            ' Slots 30–33 start at y 820 and slots 34–37 at y -100 on the same four frames, 50
            ' frames apart. That gives four top and bottom pairs at x 1180.
            If m_GameTime = 1900 Then Call PutTeki1_1p(30, 1180, 820, 4, 4)
            If m_GameTime = 1950 Then Call PutTeki1_1p(31, 1180, 820, 4, 4)
            If m_GameTime = 2000 Then Call PutTeki1_1p(32, 1180, 820, 4, 4)
            If m_GameTime = 2050 Then Call PutTeki1_1p(33, 1180, 820, 4, 4)

            If m_GameTime = 1900 Then Call PutTeki1_1p(34, 1180, -100, 4, 4)
            If m_GameTime = 1950 Then Call PutTeki1_1p(35, 1180, -100, 4, 4)
            If m_GameTime = 2000 Then Call PutTeki1_1p(36, 1180, -100, 4, 4)
            If m_GameTime = 2050 Then Call PutTeki1_1p(37, 1180, -100, 4, 4)

            ' Slots 38–41 arrive 500 frames apart at y 345, 265, 425 and 345.
            If m_GameTime = 2150 Then Call PutTeki1_1p(38, 1680, 345, 3, 3)
            If m_GameTime = 2650 Then Call PutTeki1_1p(39, 1680, 345 - 80, 3, 3)
            If m_GameTime = 3150 Then Call PutTeki1_1p(40, 1680, 345 + 80, 3, 3)
            If m_GameTime = 3650 Then Call PutTeki1_1p(41, 1680, 345, 3, 3)

            ' Slots 42–46 are spaced 600 frames apart, starting at frame 4150 at x 1730, with y
            ' offsets 0, -50, +50, -70 and 0 from 345.
            If m_GameTime = 4150 Then Call PutTeki1_1p(42, 1730, 345 + 0, 6, 2)
            If m_GameTime = 4750 Then Call PutTeki1_1p(43, 1730, 345 - 50, 6, 2)
            If m_GameTime = 5350 Then Call PutTeki1_1p(44, 1730, 345 + 50, 6, 2)
            If m_GameTime = 5950 Then Call PutTeki1_1p(45, 1730, 345 - 70, 6, 2)
            If m_GameTime = 6550 Then Call PutTeki1_1p(46, 1730, 345 + 0, 6, 2)


            '最後の物

            If m_GameTime = 7100 Then Call PutTeki1_1p(ch_Teki1_1_MAX, 1780, 345, 3, 2)

        End If
    End Sub

    ''' <summary>
    ''' Stage 2 schedule, active only while m_Back_No is 2. Slots 0–15 arrive in threes 100 frames
    ''' apart. Each three starts with a centre spawn at 345, followed 50 and 60 frames later by a
    ''' pair above and below the centre.
    ''' </summary>
    Private Sub PutGameNo02()

        If m_Back_No = 2 Then

            If m_GameTime = 601 Then Call PutTeki1_1p(0, 1380, 345, 6, 6)

            If m_GameTime = 651 Then Call PutTeki1_1p(1, 1380, 145, 6, 6)
            If m_GameTime = 661 Then Call PutTeki1_1p(2, 1380, 545, 6, 6)

            If m_GameTime = 701 Then Call PutTeki1_1p(3, 1380, 345, 6, 6)
            If m_GameTime = 751 Then Call PutTeki1_1p(4, 1380, 85, 6, 6)
            If m_GameTime = 761 Then Call PutTeki1_1p(5, 1380, 605, 6, 6)

            If m_GameTime = 801 Then Call PutTeki1_1p(6, 1380, 345, 6, 6)
            If m_GameTime = 851 Then Call PutTeki1_1p(7, 1380, 145, 6, 6)
            If m_GameTime = 861 Then Call PutTeki1_1p(8, 1380, 545, 6, 6)

            If m_GameTime = 901 Then Call PutTeki1_1p(9, 1380, 345, 6, 6)
            If m_GameTime = 951 Then Call PutTeki1_1p(10, 1380, 85, 6, 6)
            If m_GameTime = 961 Then Call PutTeki1_1p(11, 1380, 605, 6, 6)

            If m_GameTime = 1001 Then Call PutTeki1_1p(12, 1380, 345, 6, 6)
            If m_GameTime = 1051 Then Call PutTeki1_1p(13, 1380, 185, 6, 6)
            If m_GameTime = 1061 Then Call PutTeki1_1p(14, 1380, 505, 6, 6)

            If m_GameTime = 1101 Then Call PutTeki1_1p(15, 1380, 345, 6, 6)

            ' Slots 16–19 start at x 1780. Slots 17 and 18 start at 345 + 220 = 565 and 345 - 220
            ' = 125, 20 frames apart.
            If m_GameTime = 1201 Then Call PutTeki1_1p(16, 1780, 345, 5, 5)
            If m_GameTime = 1451 Then Call PutTeki1_1p(17, 1780, 345 + 220, 5, 5)
            If m_GameTime = 1471 Then Call PutTeki1_1p(18, 1780, 345 - 220, 5, 5)
            If m_GameTime = 1721 Then Call PutTeki1_1p(19, 1780, 345, 5, 5)

            '最後の物
            If m_GameTime = 1761 Then m_GameTime = 3650


            ' Frame 1761 sets m_GameTime to 3650, so frames 1762 to 3649 never occur here. Slots
            ' 20–41 are therefore never placed in stage 2, leaving slots 0–19, 42–46 and
            ' ch_Teki1_1_MAX, which are the groups Put_Teki1_1_Tama_No2 scans. The checks after
            ' the jump in that same call see 3650, and none of them match.
            If m_GameTime = 4150 Then Call PutTeki1_1p(42, 1730, 345 + 0, 6, 2)
            If m_GameTime = 4750 Then Call PutTeki1_1p(43, 1730, 345 - 50, 6, 2)
            If m_GameTime = 5350 Then Call PutTeki1_1p(44, 1730, 345 + 50, 6, 2)
            If m_GameTime = 5950 Then Call PutTeki1_1p(45, 1730, 345 - 70, 6, 2)
            If m_GameTime = 6550 Then Call PutTeki1_1p(46, 1730, 345 + 0, 6, 2)


            '最後の物

            If m_GameTime = 7100 Then Call PutTeki1_1p(ch_Teki1_1_MAX, 1780, 345, 3, 2)

        End If
    End Sub


    ''' <summary>
    ''' Draws only while m_Kz_Staff_Roll_On is 1. Row i sits at ch_StaffRoll1_1_Py + 160*i, so the
    ''' 13 rows span 160 × 12 = 1920 px below the first one.
    ''' </summary>
    Private Sub Draw_Kz_Stf1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then

            Dim i As Integer

            For i = 0 To 12

                ' The test rearranges to 160 <= Py + 160*i <= 320. For example, Py = -200 picks i
                ' = 3, because -200 + 480 = 280. Both ends are inclusive, so when a row is exactly
                ' at 320 the row above it is at 160, and both shake in that frame. No row shakes
                ' if Py is above 320 or below -1760.
                If ch_StaffRoll1_1_Py >= 160 - 160 * i And ch_StaffRoll1_1_Py <= 320 - 160 * i Then
                    ' Each row makes a new Graphics on CanvasWork, and Using disposes it after
                    ' that single draw.
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        ' Rnd.Next(20) returns 0 to 19, so the difference of two calls moves the
                        ' row by -19 to 19 px on each axis, chosen again on every call. The shaken
                        ' row is drawn at 360 by 120, while the still rows use 422 by 114.
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177) - 31 + 34 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * i + (-54 + 6 + 3) + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    End Using
                Else
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        ' The fixed offsets work out to x = Px - 174 and y = Py + 160*i - 45.
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177) - 31 + 34, ch_StaffRoll1_1_Py + 160 * i + (-54 + 6 + 3), 422, 120 - 6)
                    End Using

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Uses the same band test and jitter as Draw_Kz_Stf1_0, with offsets x = Px - 177 and y = Py +
    ''' 160*i - 48. Shaken and still rows are both drawn at 360 by 120, so entering the band changes
    ''' only a row's position.
    ''' </summary>
    Private Sub Draw_Kz_Stf2_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then

            Dim i As Integer

            For i = 0 To 12

                ' A row is in the band when Py + 160*i is between 160 and 320 inclusive, as in
                ' Draw_Kz_Stf1_0, so all three columns shake the same row index on the same frame.
                If ch_StaffRoll1_1_Py >= 160 - 160 * i And ch_StaffRoll1_1_Py <= 320 - 160 * i Then
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177) + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * i + (-54 + 6) + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    End Using
                Else
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177), ch_StaffRoll1_1_Py + 160 * i + (-54 + 6), 360 + 0, 120 - 0)
                    End Using


                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Same as Draw_Kz_Stf2_0, but 8 px further left, with x = Px - 185 and the same y offset of
    ''' -48 and 360 by 120 size.
    ''' </summary>
    Private Sub Draw_Kz_Stf3_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then

            Dim i As Integer

            For i = 0 To 12

                If ch_StaffRoll1_1_Py >= 160 - 160 * i And ch_StaffRoll1_1_Py <= 320 - 160 * i Then
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        ' The jitter here comes from separate Rnd draws, so this column shakes
                        ' independently of the other two columns' offsets, even on the same row.
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177) - 8 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + 160 * i + (-54 + 6) + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    End Using
                Else
                    Using g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawImage(ImageCg1, ch_StaffRoll1_1_Px + (-177) - 8, ch_StaffRoll1_1_Py + 160 * i + (-54 + 6), 360 + 0, 120)
                    End Using

                End If
            Next

        End If

    End Sub


End Class
