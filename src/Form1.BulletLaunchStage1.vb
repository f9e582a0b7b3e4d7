' Runs one pass of a fixed sequence of paired routines over the ch_Teki1_1 slots, and only when
' m_Back_No is 1. For each routine family, one or more loops walk chosen slot indexes. Each loop
' calls that family's SetTeki1_1_... routine with the index when m_GameTime is between 600 and
' 9400 inclusive and the slot's ch_Teki1_1_Px and ch_Teki1_1_Py fall inside a rectangle chosen for
' that block. After those loops, the matching MoveTeki1_1_... routine is called once with no
' arguments. The method only reads m_Back_No, m_GameTime, the two position arrays and
' ch_Teki1_1_MAX. Slot ranges overlap within and across families, so one slot can reach several
' Set routines in a single pass, in the order the blocks appear.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effect is the sequence of Set and Move
    ''' calls, driven by Form1 fields. Every test uses VB's And, which does not short-circuit, so
    ''' both arrays are read for each tested index even when the time check fails. Both arrays
    ''' therefore need valid slots 0 to 46 and ch_Teki1_1_MAX. If either array is too short, an
    ''' IndexOutOfRangeException stops the pass partway and skips every later Move call.
    ''' </summary>
    Private Sub Put_Teki1_1_Tama_No1()

        ' One counter is shared by every block; each For sets it afresh, so no block depends on
        ' the value a previous loop left behind.
        Dim i As Integer

        ' Every Set and Move call below sits inside this test, so for any other m_Back_No value
        ' the method does nothing, including the Move calls that are otherwise unconditional.
        If (m_Back_No = 1) Then

            ' U_V1 is fed by slots 25 to 29 with the default rectangle used by most blocks: Px 100
            ' to 1180 and Py 60 to 660, all bounds inclusive.
            For i = 25 To 29
                ' Worked example: with m_GameTime = 600 and slot 27 at (1180, 660), every
                ' comparison holds, so SetTeki1_1_U_V1 gets 27. At m_GameTime = 599 or 9401, or at
                ' Px = 1181, the test fails and no call is made for that slot. The time check is
                ' the same in every block, so outside 600 to 9400 no Set routine in this method is
                ' reached.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク１
                    Call SetTeki1_1_U_V1_Val0_0_0(i)

                End If
            Next i
            ' Called once per pass after the U_V1 loop, whether or not any slot passed. It
            ' receives no index, so its only link to the loop above is call order and shared Form1
            ' state.
            Call MoveTeki1_1_U_V1_Val0_0_0()

            ' C_V1 uses two loops, 0 to 8 and then 12 to 17, with the same rectangle. Splitting
            ' them only leaves slots 9 to 11 out of this family.
            For i = 0 To 8
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ１
                    Call SetTeki1_1_C_V1_Val0_0_0(i)

                End If
            Next i
            For i = 12 To 17
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ１
                    Call SetTeki1_1_C_V1_Val0_0_0(i)

                End If
            Next i
            ' Runs after both C_V1 loops, so a slot that passed in either range has already had
            ' its Set call by this point.
            Call MoveTeki1_1_C_V1_Val0_0_0()

            ' D_V1 takes slots 0 to 2, 25 to 28 and ch_Teki1_1_MAX. Slots 25 to 28 also went to
            ' U_V1, so one slot can reach both families in the same pass.
            For i = 0 To 2
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲１
                    Call SetTeki1_1_D_V1_Val0_0_0(i)

                End If
            Next i
            For i = 25 To 28
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲１
                    Call SetTeki1_1_D_V1_Val0_0_0(i)

                End If
            Next i
            ' A For whose start and end are both ch_Teki1_1_MAX runs its body exactly once, with i
            ' equal to that value. Every later block that adds that single slot uses the same
            ' pattern.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲１
                    Call SetTeki1_1_D_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_D_V1_Val0_0_0()

            ' MJ_D_V1 is fed only by slot ch_Teki1_1_MAX, with the same default rectangle as D_V1.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・大砲１
                    Call SetTeki1_1_MJ_D_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_D_V1_Val0_0_0()

            ' Here the right edge widens: slot 46 and ch_Teki1_1_MAX pass up to Px = 1580. For
            ' example, slot 46 at Px = 1500 passes this block but would fail any block with the
            ' default 1180 edge.
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク２
                    Call SetTeki1_1_U_V2_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク２
                    Call SetTeki1_1_U_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_U_V2_Val0_0_0()

            ' MJ_U_V2 uses the same two slots and widened rectangle as U_V2. Its Set calls come
            ' after MoveTeki1_1_U_V2_Val0_0_0 has already run in this pass.
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク２
                    Call SetTeki1_1_MJ_U_V2_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク２
                    Call SetTeki1_1_MJ_U_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_U_V2_Val0_0_0()

            ' D_V2 takes slots 18 to 24 plus ch_Teki1_1_MAX, all with the default 1180 edge.
            For i = 18 To 24
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲２
                    Call SetTeki1_1_D_V2_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲２
                    Call SetTeki1_1_D_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_D_V2_Val0_0_0()

            ' MJ_D_V2 is reached only through ch_Teki1_1_MAX.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・大砲２
                    Call SetTeki1_1_MJ_D_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_D_V2_Val0_0_0()

            ' U_V3 gathers five ranges. Slots 9 to 11, 29 to 33 and 38 to 41 use the 1180 edge;
            ' slot 46 and ch_Teki1_1_MAX use 1580. Slot 29 also feeds U_V1, so it can reach both
            ' U_V1 and U_V3 Set routines in one pass.
            For i = 9 To 11
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク３
                    Call SetTeki1_1_U_V3_Val0_0_0(i)

                End If
            Next i
            For i = 29 To 33
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク３
                    Call SetTeki1_1_U_V3_Val0_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク３
                    Call SetTeki1_1_U_V3_Val0_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク３
                    Call SetTeki1_1_U_V3_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ユニーク３
                    Call SetTeki1_1_U_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_U_V3_Val0_0_0()

            ' MJ_U_V3 mirrors the last two U_V3 loops: slot 46 and ch_Teki1_1_MAX with the 1580
            ' edge.
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク３
                    Call SetTeki1_1_MJ_U_V3_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク３
                    Call SetTeki1_1_MJ_U_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_U_V3_Val0_0_0()

            ' C_V3 uses slots 18 to 24, the same slots as D_V2. Those seven slots can reach both
            ' families in one pass.
            For i = 18 To 24
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ３
                    Call SetTeki1_1_C_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_C_V3_Val0_0_0()

            For i = 9 To 11
                ' D_V3 has the narrowest right edge: slots 9 to 11 here and 34 to 37 below pass
                ' only up to Px = 1080. For example, slot 10 at (1100, 300) passes U_V3 above,
                ' whose limit is 1180, but fails this block.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲３
                    Call SetTeki1_1_D_V3_Val0_0_0(i)

                End If
            Next i
            For i = 34 To 37
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲３
                    Call SetTeki1_1_D_V3_Val0_0_0(i)

                End If
            Next i
            ' Within D_V3, slots 38 to 41 use the default 1180 edge instead of the 1080 limit of
            ' the two loops before.
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲３
                    Call SetTeki1_1_D_V3_Val0_0_0(i)

                End If
            Next i
            ' Slots 42 to 46, and then ch_Teki1_1_MAX, get the widest 1580 edge. So D_V3 tests
            ' against three different right edges depending on the slot.
            For i = 42 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲３
                    Call SetTeki1_1_D_V3_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲３
                    Call SetTeki1_1_D_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_D_V3_Val0_0_0()

            ' MJ_D_V3 is fed only by ch_Teki1_1_MAX, with the 1580 edge.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・大砲３
                    Call SetTeki1_1_MJ_D_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_D_V3_Val0_0_0()

            ' C_V5 takes slots 25 to 28 with the default rectangle.
            For i = 25 To 28
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ５
                    Call SetTeki1_1_C_V5_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_C_V5_Val0_0_0()

            ' D_V5 takes slot 29 and slots 42 to 45; slot 46 is not part of this family.
            For i = 29 To 29
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲５
                    Call SetTeki1_1_D_V5_Val0_0_0(i)

                End If
            Next i
            For i = 42 To 45
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲５
                    Call SetTeki1_1_D_V5_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_D_V5_Val0_0_0()

            ' MJ_U_V5 uses slots 42 to 45 with the same rectangle as D_V5's second loop. Any of
            ' those slots that passes there also passes here.
            For i = 42 To 45
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク５
                    Call SetTeki1_1_MJ_U_V5_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_U_V5_Val0_0_0()

            ' C_V7 uses two right edges: slot 29 passes up to 1380, while slots 38 to 46 and
            ' ch_Teki1_1_MAX pass up to 1580. For example, slot 29 at Px = 1300 passes here but
            ' failed D_V5 above, whose limit is 1180.
            For i = 29 To 29
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ７
                    Call SetTeki1_1_C_V7_Val0_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ７
                    Call SetTeki1_1_C_V7_Val0_0_0(i)

                End If
            Next i
            For i = 42 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ７
                    Call SetTeki1_1_C_V7_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・キャラ７
                    Call SetTeki1_1_C_V7_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_C_V7_Val0_0_0()

            For i = 46 To 46
                ' D_V7 uses a 1480 edge for slot 46 and ch_Teki1_1_MAX. For example, slot 46 at Px
                ' = 1500 passes C_V7, whose limit is 1580, but fails here.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲７
                    Call SetTeki1_1_D_V7_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・大砲７
                    Call SetTeki1_1_D_V7_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_D_V7_Val0_0_0()

            For i = 46 To 46
                ' MJ_U_V7 uses the same two slots and the 1480 edge as D_V7.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク７
                    Call SetTeki1_1_MJ_U_V7_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・ユニーク７
                    Call SetTeki1_1_MJ_U_V7_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_U_V7_Val0_0_0()

            For i = 42 To 46
                ' MJ_C_V7 takes slots 42 to 46 and ch_Teki1_1_MAX with the 1580 edge, matching
                ' C_V7's last two loops.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・キャラ７
                    Call SetTeki1_1_MJ_C_V7_Val0_0_0(i)

                End If
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・キャラ７
                    Call SetTeki1_1_MJ_C_V7_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_C_V7_Val0_0_0()

            For i = 38 To 41
                ' V36 is the only family that widens the vertical band, to Py 10 to 710, which is
                ' 50 beyond the default on each side. It also has a 1480 right edge and takes
                ' slots 38 to 41. A slot at Py = 30 passes here but fails every block limited to
                ' 60 to 660.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 10 And ch_Teki1_1_Py(i) <= 710) Then

                    ' 敵弾１－１・Ｖ３６
                    Call SetTeki1_1_V36_Val0_0_0(i)

                End If
            Next i
            ' V36 has one Set routine but two Move routines. They are called in this order,
            ' Val0_0_0 then Val0_0_1, each once per pass regardless of the loop result.
            Call MoveTeki1_1_V36_Val0_0_0()

            Call MoveTeki1_1_V36_Val0_0_1()

            For i = 38 To 41
                ' Hou_C_V1 takes slots 38 to 41 with the default rectangle.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・奉キャラ１
                    Call SetTeki1_1_Hou_C_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Hou_C_V1_Val0_0_0()

            For i = 38 To 41
                ' Hou_En_C_V18_108 takes the same slots and rectangle. So slots 38 to 41 can reach
                ' V36, Hou_C_V1 and this family in one pass.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・奉円キャラ１８・１０８
                    Call SetTeki1_1_Hou_En_C_V18_108_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Hou_En_C_V18_108_Val0_0_0()

            For i = 38 To 41
                ' En_U takes slots 38 to 41 with the 1180 edge, then slot 46 with the 1580 edge.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・ユニーク１８・１０８
                    Call SetTeki1_1_V18_108_En_U_Val0_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・ユニーク１８・１０８
                    Call SetTeki1_1_V18_108_En_U_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_V18_108_En_U_Val0_0_0()

            ' En_C has the widest single range: slots 0 to 37 with the default edge, then 38 to 41
            ' and 46 with the 1580 edge. Slots 42 to 45 never reach this family.
            For i = 0 To 37
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・キャラ１８・１０８
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・キャラ１８・１０８
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1580 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・キャラ１８・１０８
                    Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_V18_108_En_C_Val0_0_0()

            For i = 38 To 41
                ' En_D takes slots 38 to 41 and 46, both with the 1180 edge, unlike En_U and En_C
                ' where slot 46 gets 1580. For example, slot 46 at Px = 1300 passes En_U and En_C
                ' but not En_D.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・大砲１８・１０８
                    Call SetTeki1_1_V18_108_En_D_Val0_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・円・大砲１８・１０８
                    Call SetTeki1_1_V18_108_En_D_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_V18_108_En_D_Val0_0_0()

            For i = 46 To 46
                ' MJ_V18_108_En_U is fed only by slot 46, with the 1480 edge.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・円・ユニーク１８・１０８
                    Call SetTeki1_1_MJ_V18_108_En_U_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_V18_108_En_U_Val0_0_0()

            For i = 9 To 14
                ' The Gw families use the tallest band, Py -60 to 780, so negative Py is accepted,
                ' and a 1380 right edge. For example, slot 12 at (200, -30) passes here but fails
                ' every 60 to 660 block. Gw_U Val0 takes slots 9 to 14 and 18 to 28.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物ユニーク１
                    Call SetTeki1_1_Gw_U_V1_Val0_0_0(i)

                End If
            Next i
            For i = 18 To 28
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物ユニーク１
                    Call SetTeki1_1_Gw_U_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Gw_U_V1_Val0_0_0()

            For i = 25 To 28
                ' The Val1 stage is a separate Set and Move pair fed by slots 25 to 28, a subset
                ' of the Val0 slots. A slot there that passes reaches the Val0 Set, the Val0 Move
                ' and the Val1 Set in that order.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物ユニーク１
                    Call SetTeki1_1_Gw_U_V1_Val1_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Gw_U_V1_Val1_0_0()

            For i = 9 To 11
                ' Gw_D Val0 takes slots 9 to 11 and 15 to 28. Compared with Gw_U, slots 12 to 14
                ' are left out and 15 to 17 are added.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物大砲１
                    Call SetTeki1_1_Gw_D_V1_Val0_0_0(i)

                End If
            Next i
            For i = 15 To 28
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物大砲１
                    Call SetTeki1_1_Gw_D_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Gw_D_V1_Val0_0_0()

            For i = 25 To 28
                ' Gw_D Val1 again narrows to slots 25 to 28, with the same tall band and 1380
                ' edge.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・巻物大砲１
                    Call SetTeki1_1_Gw_D_V1_Val1_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Gw_D_V1_Val1_0_0()

            For i = 46 To 46
                ' AS_D_V2, and its MJ counterpart below, are fed only by slot 46 with the default
                ' rectangle.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・アサルト大砲２
                    Call SetTeki1_1_AS_D_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_AS_D_V2_Val0_0_0()

            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・アサルト大砲２
                    Call SetTeki1_1_MJ_AS_D_V2_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_AS_D_V2_Val0_0_0()

            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                ' AS_D_V3 and its MJ counterpart are fed only by ch_Teki1_1_MAX with the default
                ' rectangle.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・アサルト大砲３
                    Call SetTeki1_1_AS_D_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_AS_D_V3_Val0_0_0()

            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then

                    ' 敵弾１－１・ＭＪ・アサルト大砲３
                    Call SetTeki1_1_MJ_AS_D_V3_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_MJ_AS_D_V3_Val0_0_0()

            For i = 0 To 2
                ' The Bw families keep the tall Py band of -60 to 780 but return to the 1180 right
                ' edge. Bw_U Val0 takes slots 0 to 2, 29 and 38 to 41.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)

                End If
            Next i
            For i = 29 To 29
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_U_V1_Val0_0_0()

            For i = 29 To 29
                ' Each later Bw_U stage takes a subset of the previous one: Val1 takes 29 and 38
                ' to 41, and Val2 takes only 38 to 41. For example, slot 40 passing all three
                ' tests reaches three Bw_U Set routines, each followed by its own Move.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_U_V1_Val1_0_0()

            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸ユニーク１
                    Call SetTeki1_1_Bw_U_V1_Val2_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_U_V1_Val2_0_0()

            For i = 0 To 2
                ' Bw_D Val0 takes slots 0 to 2, 29 and 38 to 46. Its last loop includes 42 to 45,
                ' which none of the later Bw_D stages use.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)

                End If
            Next i
            For i = 29 To 29
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)

                End If
            Next i
            For i = 38 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_D_V1_Val0_0_0()

            For i = 29 To 29
                ' Bw_D narrows in four stages: Val1 takes 29, 38 to 41 and 46; Val2 takes 38 to 41
                ' and 46; Val3 takes only 46. For example, with m_GameTime = 1000 and slot 46 at
                ' (500, 700), all four tests pass. The call order is Set Val0, Move Val0, Set
                ' Val1, Move Val1, Set Val2, Move Val2, Set Val3, Move Val3.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val1_0_0(i)

                End If
            Next i
            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val1_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val1_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_D_V1_Val1_0_0()

            For i = 38 To 41
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val2_0_0(i)

                End If
            Next i
            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val2_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_D_V1_Val2_0_0()

            For i = 46 To 46
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・襤褸大砲１
                    Call SetTeki1_1_Bw_D_V1_Val3_0_0(i)

                End If
            Next i
            Call MoveTeki1_1_Bw_D_V1_Val3_0_0()

            For i = 42 To 45
                ' MJ_Bw_D_V1 takes slots 42 to 45, which in the Bw_D family reach only the Val0
                ' stage. It uses the same tall band and 1180 edge.
                If (m_GameTime >= 600 And m_GameTime <= 9400) And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then

                    ' 敵弾１－１・ＭＪ・襤褸大砲１
                    Call SetTeki1_1_MJ_Bw_D_V1_Val0_0_0(i)

                End If
            Next i
            ' Last call of the pass. The order of Set and Move calls across the whole method
            ' follows block order, so moving a block changes which routines have already run when
            ' each later routine is called.
            Call MoveTeki1_1_MJ_Bw_D_V1_Val0_0_0()

        End If

    End Sub

End Class
