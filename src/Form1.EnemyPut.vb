' Places an enemy into one indexed slot of parallel per-slot arrays held as fields of the form. It
' writes the start position and the two offset values, zeroes the slot's other state arrays, and
' only then flags the slot active.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '以下、PGを記述する

    Private Sub PutTeki1_1p(ti1_1 As Integer, PUT_PX As Integer, PUT_PY As Integer, ADD_DX As Integer, ADD_DY As Integer)
        'ti1_1にtk1対象を置く土台
        If ch_Teki1_1_Active(ti1_1) = 0 Then
            ' Placement happens only when the slot's Active flag is 0; a call for an occupied slot
            ' changes nothing and reports nothing, so the caller must supply a free index.
            ch_Teki1_1_Px(ti1_1) = PUT_PX
            ch_Teki1_1_Py(ti1_1) = PUT_PY
            ' The offsets are stored exactly as passed, for example 3 and -2, with no range check.
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY
            ' Zeroing each remaining value keeps state left by the slot's previous occupant from
            ' carrying over to the new one.
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Rt1_10(ti1_1) = 0
            ch_Teki1_1_Rt1_11(ti1_1) = 0
            ch_Teki1_1_Rt1_12(ti1_1) = 0
            ch_Teki1_1_Rt1_13(ti1_1) = 0
            ch_Teki1_1_Rt1_14(ti1_1) = 0
            ch_Teki1_1_Rt1_15(ti1_1) = 0
            ch_Teki1_1_Rt1_16(ti1_1) = 0
            ch_Teki1_1_Rt1_17(ti1_1) = 0
            ch_Teki1_1_Rt1_18(ti1_1) = 0
            ch_Teki1_1_Rtk1_1(ti1_1) = 0
            ch_Teki1_1_Rtk1_2(ti1_1) = 0
            ch_Teki1_1_Rtk1_3(ti1_1) = 0
            ch_Teki1_1_Rtk1_4(ti1_1) = 0
            ch_Teki1_1_Rtk1_5(ti1_1) = 0
            ch_Teki1_1_Rtk1_6(ti1_1) = 0
            ch_Teki1_1_Rtk1_7(ti1_1) = 0
            ch_Teki1_1_Rtk1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ' Active is set last, so the slot is marked occupied only after all its fields hold
            ' fresh values.
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub

End Class
