' Advances one enemy of the Teki1_1 group by one step and settles what happens to it afterwards.
' Every per-enemy value lives in parallel arrays indexed by the same slot number. Counters such as
' BkfCt1_1, Sxyt1_1 and Mrt1_1 keep their values between calls, so each call moves a pattern one
' tick forward and the pattern's speed follows how often the caller invokes it. The slot number
' together with m_Back_No picks the movement pattern, and D2_1D enables a small oscillation for
' slots 0 to 4. The enemy is then retired if it has left the field, and finally tested against the
' player's box while m_GameTime is in range.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Does nothing unless slot ti1_1 has its Active flag at 1. ti1_1 must be a valid index into
	''' every ch_Teki1_1 array, because no bounds check is made before indexing.
	''' </summary>
	Private Sub MoveTeki1_1(ByVal ti1_1 As Integer)
		
		If ch_Teki1_1_Active(ti1_1) = 1 Then
			' This is a 21-call cycle: the counter runs 1 to 21 and is set back to 0 at 21.
			' BkfCnt1_1 therefore climbs for 10 calls, falls for 10, and is unchanged on the 21st,
			' a net change of zero per cycle. A counter below 0 or above 21 is never advanced.
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 21 Then
				ch_Teki1_1_BkfCt1_1(ti1_1) = ch_Teki1_1_BkfCt1_1(ti1_1) + 1
			End If
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
				ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) + 1
			End If
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
				ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) - 1
			End If
			' The reset comes after both adjustments, so the value 21 is seen once with no
			' BkfCnt1_1 change. From 20, for example, the next call gives 21 and then 0.
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 21 Then ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			
			' This runs only when D2_1D is 1 and only for slots 0 to 4. It moves the point pairs
			' (Sx1_1, Sy1_1) and (Sx1_2, Sy1_2) by 2 per call in opposite directions, independent
			' of Px and Py.
			If D2_1D = 1 Then
				If ti1_1 >= 0 And ti1_1 <= 4 Then
					' The counter runs 1 to 40 per cycle. At 40 the 31–40 step is still applied
					' before the reset at the end of the block.
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) = ch_Teki1_1_Sxyt1_1(ti1_1) + 1
					' Trace of one cycle for Sx1_1 starting at 0: it is +20 after call 10, back to
					' 0 after 20, −20 after 30 and 0 again after 40. The second pair traces the
					' mirror image, so the two stay symmetric about their common start.
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
						ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
						ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
						ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
						ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
					End If
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
						ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
						ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
						ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
						ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
					End If
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
						ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
						ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
						ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
						ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
					End If
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
						ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
						ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
						ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
						ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
					End If
					If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) = 0
				End If
			End If
			
			' Stage 1 wave pattern. Mr1_1 is an angle in degrees added to a base heading of π, so
			' at Mr1_1 = 0 Px falls by Dx each call.
			If m_Back_No = 1 Then
				' Slots 12 to 24 also fall in the straight-line group handled further down. In one
				' call they therefore receive this wave step and that straight step as well.
				If (ti1_1 >= 0 And ti1_1 <= 2) Or (ti1_1 >= 12 And ti1_1 <= 24) Or (ti1_1 >= 42 And ti1_1 <= 46) Or ti1_1 = ch_Teki1_1_MAX Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					' Over the 201-call cycle, Mr1_1 goes 0 → 90 → 0 → −90 → 0 three times, in
					' 10-call ramps of 9 degrees, during calls 1–120. It then sweeps a full +360
					' over calls 121–160 and −360 over calls 161–200, ending where it started.
					' Call 201 changes no angle and resets the counter to 0.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
					' Per-call displacement: at Mr1_1 = 0 the step is (−Dx, 0). At 90 the angle is
					' 3π/2, giving (0, −Dy), and at −90 it is π/2, giving (0, +Dy). Dx and Dy
					' scale each axis separately, so the path is stretched unless they are equal.
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 1 Then
				' Stage 1, slots 3 to 5. After a lead-in, the counter loops back to 31 instead of
				' 0, so calls 1–30 run only the first time through.
				If ti1_1 >= 3 And ti1_1 <= 5 Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					' First pass traced from a counter of 0. Mr1_1 is held at 0 for calls 1–10,
					' then eases to −45 and −90 in half steps over calls 11–30. It reaches −180 by
					' call 40 and swings to −90 and then 0. It returns to −90 and holds there for
					' calls 71–80, which no branch covers. It then continues to −180, −90, 0 and
					' −90 by call 120.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
					' Option Strict Off at the top lets the 4.5 steps, and the Double results of
					' Cos and Sin below, be assigned back without explicit conversion.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					' The call that reaches 121 changes no angle and sets the counter to 31. The
					' next call increments it to 32, so each later loop covers 32 to 121 and step
					' 31 is not repeated.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31
					' With a base direction of 3π/2, Mr1_1 = 0 gives a step of (0, −Dy), −90 gives
					' (−Dx, 0) and −180 gives (0, +Dy).
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos((3 * System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin((3 * System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 1 Then
				' Slots 6 to 8 mirror slots 3 to 5. The angle changes have the opposite sign and
				' the base direction is π/2, so Mr1_1 = 0 steps (0, +Dy), +90 steps (−Dx, 0) and
				' +180 steps (0, −Dy). The result is the same path reflected in y.
				If ti1_1 >= 6 And ti1_1 <= 8 Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos((System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin((System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 1 Then
				' Slots 30 to 33 repeat the slot 3–5 sequence exactly, including the loop back to
				' 31 and the 3π/2 base direction.
				If ti1_1 >= 30 And ti1_1 <= 33 Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos((3 * System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin((3 * System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 1 Then
				' Slots 34 to 37 repeat the mirrored slot 6–8 sequence with the π/2 base
				' direction.
				If ti1_1 >= 34 And ti1_1 <= 37 Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4.5
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos((System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin((System.Math.PI / 2) + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 1 Then
				' Straight movement uses no counter. cos(π) is −1, so Px falls by Dx every call.
				If (ti1_1 >= 9 And ti1_1 <= 29) Or (ti1_1 >= 38 And ti1_1 <= 41) Then
					'-----------移動----------
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI)
					' In floating point, sin(π) is about 1.2e-16 rather than exactly 0, so Py
					' changes only by a negligible amount proportional to Dy.
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI)
				End If
			End If
			
			' Stage 2 reuses the 201-call wave of stage 1 for slots 0–8 and 12–20. Here the
			' straight group is only slots 9–11, so none of these slots also takes a straight
			' step.
			If m_Back_No = 2 Then
				If (ti1_1 >= 0 And ti1_1 <= 8) Or (ti1_1 >= 12 And ti1_1 <= 20) Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					' The wrap rule is the same as in stage 1: the counter reaches 201 with no
					' angle change, then returns to 0.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			If m_Back_No = 2 Then
				If ti1_1 >= 9 And ti1_1 <= 11 Then
					'-----------移動----------
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI)
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI)
				End If
			End If
			
			If m_Back_No = 2 Then
				' This is identical to the stage 2 wave above, applied to slots 42 to 46 and to
				' the slot whose index equals ch_Teki1_1_MAX.
				If (ti1_1 >= 42 And ti1_1 <= 46) Or ti1_1 = ch_Teki1_1_MAX Then
					'-----------移動----------
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 9
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * System.Math.Cos(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * System.Math.Sin(System.Math.PI + (ch_Teki1_1_Mr1_1(ti1_1) * System.Math.PI / 180))
				End If
			End If
			
			' This check runs for every active slot, whatever the stage. The bounds are inclusive,
			' so an enemy at exactly Px = −800 is already out. An out-of-range slot is parked at
			' (3550, 345) and its Active flag is cleared, so later calls skip it.
			If ch_Teki1_1_Px(ti1_1) <= -800 Or ch_Teki1_1_Px(ti1_1) >= 7280 Or ch_Teki1_1_Py(ti1_1) <= -1500 Or ch_Teki1_1_Py(ti1_1) >= 2190 Then
				ch_Teki1_1_Px(ti1_1) = 3550
				ch_Teki1_1_Py(ti1_1) = 345
				ch_Teki1_1_Active(ti1_1) = 0
			End If
			
			' The hit test runs only for game times 201 to 8300 inclusive. It runs in the same
			' call even if the slot was just deactivated above, in which case it uses the parked
			' position.
			If m_GameTime >= 201 And m_GameTime <= 8300 Then
				' The enemy's reference point is offset by 15 on each axis and must lie inside a
				' 120 by 50 box whose top-left corner is the player's position, edges included.
				' Example: with the player at (1000, 300) and the enemy at (1050, 320), the point
				' is (1065, 335). That is inside both ranges, so both hit flags are set.
				If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 120 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 50 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 0 Then
					' Whichever branch runs, the enemy's BonBon flag becomes 1. The slot equal to
					' ch_Teki1_1_MAX after game time 8000 therefore ends with the same flag value
					' as any other hit.
					If ti1_1 = ch_Teki1_1_MAX And m_GameTime >= 8000 Then
						ch_Teki1_1_BonBon(ti1_1) = 1
					Else
						ch_Teki1_1_BonBon(ti1_1) = 1
					End If
					' The player's flag is set on any hit and is never cleared in this method.
					ch_Jiki1_1_BonBon = 1
				End If
			End If
			
		End If
		
	End Sub
End Class
