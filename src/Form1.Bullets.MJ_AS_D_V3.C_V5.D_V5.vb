' Runs three pools of enemy bullets, each kept in 2D arrays indexed by emitter and slot: one pool
' of 60 slots per emitter, and two (C_V5, D_V5) of 100 slots each. For C_V5 and D_V5, the Init
' routine parks every slot, and then each frame the Set routine advances an emitter's counter and
' opens inactive slots through Put. Move steers bullets by their tick counter drt, steps them
' along heading dr, retires those that leave the field, and raises ch_Jiki1_1_BonBon when one
' overlaps the player's box. Draw blits a rotated sprite per active bullet, and m_Back_No plus the
' emitter index choose which emitters take part.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Only emitter ch_Teki1_1_MAX has its tick advanced and its heading steered, in stage 1 or 2.
	''' Active bullets of any other emitter still move every frame along whatever dr they already
	''' hold.
	''' </summary>
	Private Sub MoveTeki1_1_MJ_AS_D_V3_Val0_0_0()
		Dim ie0 As Integer
		Dim ie1 As Integer
		For ie0 = 0 To ch_Teki1_1_MAX
			For ie1 = 0 To 59
				If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
					If m_Back_No = 1 Then
						If ie0 = ch_Teki1_1_MAX Then
							ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) += 1
							
							' Slots fall into three bands of 20, and each band passes a different
							' first argument (0, 5 or 10) to the shared pattern routine.
							If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 0, 4.5, 0.2)
							If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 5, 4.5, 0.2)
							If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 10, 4.5, 0.2)
						End If
					End If
					If m_Back_No = 2 Then
						If ie0 = ch_Teki1_1_MAX Then
							ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(ie0, ie1) += 1
							
							If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 0, 4.5, 0.2)
							If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 5, 4.5, 0.2)
							If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_MJ_AS_D_V3_Val0_0_0_n56_2(ie0, ie1, 10, 4.5, 0.2)
						End If
					End If
					
					' dx scales the cosine and dy the sine, so with dx = dy = 14 and dr = π the
					' bullet moves 14 to the left and 0 vertically per frame.
					ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1))
					ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1))
					
					' A bullet leaving the field is parked at (3830, 355) with zero speed and
					' marked inactive, which frees its slot for reuse.
					If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) >= 740 Then
						ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) = 3830
						ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) = 355
						ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dx(ie0, ie1) = 0
						ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dy(ie0, ie1) = 0
						ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(ie0, ie1) = 0
					End If
					
					' The hit test runs even for a bullet retired just above, since it checks the
					' parked x. A hit only sets BonBon to 1 and never clears it, and the bullet
					' itself stays active.
					If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							
							' The player box spans Px+30..Px+70 by Py+20..Py+40. With Px = 100 and
							' Py = 200, a bullet at (150, 230) hits and one at (175, 230) misses.
							If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Draws only the last emitter's bullets, and the stage 1 and stage 2 branches are identical. A
	''' Graphics and a Matrix are created and disposed for each bullet, so the transform of one
	''' never carries over to the next.
	''' </summary>
	Private Sub DrawTeki1_1_MJ_AS_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim ie0 As Integer
		Dim ie1 As Integer
		Dim objGra As Graphics
		Dim objMat As System.Drawing.Drawing2D.Matrix
		
		If m_Back_No = 1 Then
			For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				For ie1 = 0 To 59
					If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
						objMat = New System.Drawing.Drawing2D.Matrix
						' Turns dr from radians to degrees and adds 180, pivoting on the bullet
						' centre. CInt rounds the result, so dr = π gives 360.
						objMat.RotateAt(CInt(180 + ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1))))
						objGra = Graphics.FromImage(CanvasWork)
						objGra.Transform = objMat
						' The 50x18 sprite is offset by half its size so that it is centred on (x,
						' y).
						objGra.DrawImage((PicZak4_Robo0_1_Val01.Image), New Rectangle(New Point(CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) - 25), CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
						objGra.Dispose()
						objMat.Dispose()
					End If
				Next 
			Next 
		End If
		If m_Back_No = 2 Then
			For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				For ie1 = 0 To 59
					If ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
						objMat = New System.Drawing.Drawing2D.Matrix
						objMat.RotateAt(CInt(180 + ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1))))
						objGra = Graphics.FromImage(CanvasWork)
						objGra.Transform = objMat
						objGra.DrawImage((PicZak4_Robo0_1_Val01.Image), New Rectangle(New Point(CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(ie0, ie1) - 25), CInt(ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(ie0, ie1) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
						objGra.Dispose()
						objMat.Dispose()
					End If
				Next 
			Next 
		End If
	End Sub
	
	''' <summary>
	''' Sets every slot of all emitters to the parked, inactive state and zeroes the volley
	''' counters. Put fills only inactive slots, so this must run before any spawning.
	''' </summary>
	Private Sub InitTeki1_1_C_V5_Val0_0_0()
		Dim ie0 As Integer
		Dim ie1 As Integer
		
		For ie0 = 0 To ch_Teki1_1_MAX
			For ie1 = 0 To 99
				ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) = 3830
				ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) = 355
				ch_Teki1_1_C_V5_Val0_0_0_dx(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_dy(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_acnt(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_stf(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_bonbon(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
				ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 0
			Next 
			ch_Teki1_1_C_V5_Val0_0_0_cnt(ie0) = 0
		Next 
	End Sub
	''' <summary>
	''' Calling this on an already active slot does nothing. Only stage 1 emitters 25–28 get a new
	''' spawn point (x offset −55, y offset +19 from the emitter). Any other emitter keeps the
	''' slot's previous position, such as the park spot, which the next Move retires at once because
	''' 3830 ≥ 1340.
	''' </summary>
	Private Sub PutTeki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 >= 25 And Kazu0 <= 28 Then
					ch_Teki1_1_C_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 70
					ch_Teki1_1_C_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 4
				End If
			End If
			
			ch_Teki1_1_C_V5_Val0_0_0_dx(Kazu0, Kazu1) = 14
			ch_Teki1_1_C_V5_Val0_0_0_dy(Kazu0, Kazu1) = 14
			' Resetting drt restarts the slot's steering pattern from its first tick.
			ch_Teki1_1_C_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_C_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_C_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Opens a single slot, ie1, on the frame when the counter equals 5 + 5·ie1.
	''' </summary>
	Private Sub Set_Put1_Teki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_C_V5_Val0_0_0(Kazu0, ie1)
	End Sub
	''' <summary>
	''' Opens one slot in each of the five bands of 20 at the same counter value. For ie1 = 3, this
	''' fires at cnt = 20 into slots 3, 23, 43, 63 and 83.
	''' </summary>
	Private Sub Set_Put3_Teki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_C_V5_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_C_V5_Val0_0_0(Kazu0, 20 + ie1)
			PutTeki1_1_C_V5_Val0_0_0(Kazu0, 40 + ie1)
			PutTeki1_1_C_V5_Val0_0_0(Kazu0, 60 + ie1)
			PutTeki1_1_C_V5_Val0_0_0(Kazu0, 80 + ie1)
		End If
	End Sub
	
	''' <summary>
	''' The counter is raised before the volley checks, so the first volley comes at cnt = 5.
	''' Volleys follow every 5 calls up to cnt = 100, then none come until the reset at 200. Each
	''' 200-call cycle therefore gives 20 volleys of 5 bullets.
	''' </summary>
	Private Sub SetTeki1_1_C_V5_Val0_0_0(ByVal Kazu0 As Integer)
		Dim ie1 As Integer
		
		If m_Back_No = 1 And (Kazu0 >= 25 And Kazu0 <= 28) Then
			ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) += 1
			
			For ie1 = 0 To 19
				Set_Put3_Teki1_1_C_V5_Val0_0_0(Kazu0, ie1)
			Next 
			
			If ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_C_V5_Val0_0_0_cnt(Kazu0) = 0
		End If
		
	End Sub
	
	''' <summary>
	''' Holds the heading fixed at Suuji1 degrees for ticks 1–300. At 301 the tick counter drops to
	''' 0, and the next Move raises it to 1 again, so the heading stays fixed.
	''' </summary>
	Private Sub MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
		If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
	End Sub
	''' <summary>
	''' Sets the heading to Suuji1 for ticks 1–5, then turns it by Suuji2 degrees each tick through
	''' tick 300. With Suuji2 = 2, that is 295 turns, or 590 degrees in all.
	''' </summary>
	Private Sub MovePtnTeki1_1_C_V5_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
		If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
		If ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) = 0
	End Sub
	
	''' <summary>
	''' Steers only stage 1 emitters 25–28, giving the five bands headings of 180, 188, 172, 196 and
	''' 164 degrees. The result is a leftward fan, 8 degrees apart. Movement, retirement and the hit
	''' test follow the same rules as the 60-slot pool.
	''' </summary>
	Private Sub MoveTeki1_1_C_V5_Val0_0_0()
		Dim ie0 As Integer
		Dim ie1 As Integer
		
		For ie0 = 0 To ch_Teki1_1_MAX
			For ie1 = 0 To 99
				If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
					If m_Back_No = 1 Then
						If ie0 >= 25 And ie0 <= 28 Then
							
							ch_Teki1_1_C_V5_Val0_0_0_drt(ie0, ie1) += 1
							If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ie0, ie1, 180)
							If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ie0, ie1, 188)
							If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ie0, ie1, 172)
							If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ie0, ie1, 196)
							If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_C_V5_Val0_0_0_n25_28(ie0, ie1, 164)
						End If
					End If
					
					ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_C_V5_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1))
					ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_C_V5_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1))
					
					If ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) <= -200 Or ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) >= 740 Then
						ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) = 3830
						ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) = 355
						ch_Teki1_1_C_V5_Val0_0_0_dx(ie0, ie1) = 0
						ch_Teki1_1_C_V5_Val0_0_0_dy(ie0, ie1) = 0
						ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 0
					End If
					
					If ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							
							If ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then ch_Jiki1_1_BonBon = 1
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Only stage 1 emitters 25–28 are drawn, each bullet as a 32x14 sprite centred on its position
	''' with the same rotation rule.
	''' </summary>
	Private Sub DrawTeki1_1_C_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim ie0 As Integer
		Dim ie1 As Integer
		Dim objGra As Graphics
		Dim objMat As System.Drawing.Drawing2D.Matrix
		
		If m_Back_No = 1 Then
			For ie0 = 25 To 28
				For ie1 = 0 To 99
					If ch_Teki1_1_C_V5_Val0_0_0_active(ie0, ie1) = 1 Then
						objMat = New System.Drawing.Drawing2D.Matrix
						objMat.RotateAt(CInt(180 + ch_Teki1_1_C_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1))))
						objGra = Graphics.FromImage(CanvasWork)
						objGra.Transform = objMat
						objGra.DrawImage((PicZak12_Val01.Image), New Rectangle(New Point(CInt(ch_Teki1_1_C_V5_Val0_0_0_x(ie0, ie1) - 16), CInt(ch_Teki1_1_C_V5_Val0_0_0_y(ie0, ie1) - 7)), New Size(32, 14)), New Rectangle(New Point(0, 0), New Size(32, 14)), GraphicsUnit.Pixel)
						objGra.Dispose()
						objMat.Dispose()
					End If
				Next 
			Next 
		End If
	End Sub
	
	''' <summary>
	''' Parks every slot and zeroes every counter for the D_V5 pool, matching the C_V5
	''' initialisation; this must run before Put.
	''' </summary>
	Private Sub InitTeki1_1_D_V5_Val0_0_0()
		Dim ie0 As Integer
		Dim ie1 As Integer
		
		For ie0 = 0 To ch_Teki1_1_MAX
			For ie1 = 0 To 99
				ch_Teki1_1_D_V5_Val0_0_0_x(ie0, ie1) = 3830
				ch_Teki1_1_D_V5_Val0_0_0_y(ie0, ie1) = 355
				ch_Teki1_1_D_V5_Val0_0_0_dx(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_dy(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_dr(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_acnt(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_stf(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_bonbon(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
				ch_Teki1_1_D_V5_Val0_0_0_active(ie0, ie1) = 0
			Next 
			ch_Teki1_1_D_V5_Val0_0_0_cnt(ie0) = 0
		Next 
	End Sub
	''' <summary>
	''' The spawn point depends on the stage and the emitter. Emitter 29 in stage 1 spawns at offset
	''' (−67, +111), and emitters 42–46 in either stage at (−180, +98).
	''' </summary>
	Private Sub PutTeki1_1_D_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		If ch_Teki1_1_D_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No = 1 Then
				If Kazu0 = 29 Then
					ch_Teki1_1_D_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 82
					ch_Teki1_1_D_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 96
				End If
				If Kazu0 >= 42 And Kazu0 <= 46 Then
					ch_Teki1_1_D_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 195
					ch_Teki1_1_D_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 83
				End If
			End If
			If m_Back_No = 2 Then
				If Kazu0 >= 16 And Kazu0 <= 19 Then
					' In stage 2, emitters 16–19 spawn at x = Px − 164 + 2.8·Rt1_2 and y = Py + 53
					' − 1.4·Rt1_3. With Rt1_2 = 10, x is Px − 136.
					ch_Teki1_1_D_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 183 + 19 + 2.8 * ch_Teki1_1_Rt1_2(Kazu0)
					ch_Teki1_1_D_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 43 + 78 - 1.4 * ch_Teki1_1_Rt1_3(Kazu0) + 18
				End If
				If Kazu0 >= 42 And Kazu0 <= 46 Then
					ch_Teki1_1_D_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 195
					ch_Teki1_1_D_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 83
				End If
			End If
			
			ch_Teki1_1_D_V5_Val0_0_0_dx(Kazu0, Kazu1) = 14
			ch_Teki1_1_D_V5_Val0_0_0_dy(Kazu0, Kazu1) = 14
			ch_Teki1_1_D_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_D_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	Private Sub Set_Put1_Teki1_1_D_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_D_V5_Val0_0_0(Kazu0, ie1)
	End Sub
	Private Sub Set_Put3_Teki1_1_D_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_D_V5_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_D_V5_Val0_0_0(Kazu0, 20 + ie1)
			PutTeki1_1_D_V5_Val0_0_0(Kazu0, 40 + ie1)
			PutTeki1_1_D_V5_Val0_0_0(Kazu0, 60 + ie1)
			PutTeki1_1_D_V5_Val0_0_0(Kazu0, 80 + ie1)
		End If
	End Sub
	
	''' <summary>
	''' Uses the same 200-call cycle and volley timing as the C_V5 Set. Stage 1 drives emitters 29
	''' and 42–46, and stage 2 drives emitters 16–19 and 42–46.
	''' </summary>
	Private Sub SetTeki1_1_D_V5_Val0_0_0(ByVal Kazu0 As Integer)
		Dim ie1 As Integer
		
		If m_Back_No = 1 And (Kazu0 = 29 Or (Kazu0 >= 42 And Kazu0 <= 46)) Then
			ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) += 1
			
			For ie1 = 0 To 19
				Set_Put3_Teki1_1_D_V5_Val0_0_0(Kazu0, ie1)
			Next 
			
			If ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) = 0
		End If
		If m_Back_No = 2 And ((Kazu0 >= 16 And Kazu0 <= 19) Or (Kazu0 >= 42 And Kazu0 <= 46)) Then
			ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) += 1
			
			For ie1 = 0 To 19
				Set_Put3_Teki1_1_D_V5_Val0_0_0(Kazu0, ie1)
			Next 
			
			If ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_D_V5_Val0_0_0_cnt(Kazu0) = 0
		End If
		
	End Sub
	
	''' <summary>
	''' Holds the heading fixed at Suuji1 degrees for ticks 1–300, and at 301 the tick counter
	''' restarts from 0.
	''' </summary>
	Private Sub MovePtnTeki1_1_D_V5_Val0_0_0_n25_28(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
		If ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_D_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		If ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) = 0
	End Sub
	''' <summary>
	''' Fixes the heading for ticks 1–3, then turns it by Suuji2 degrees per tick through tick 300.
	''' Because Suuji2 is a Double here, fractional turn rates are allowed, so 0.5 gives 148.5
	''' degrees by tick 300.
	''' </summary>
	Private Sub MovePtnTeki1_1_D_V5_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Double)
		If ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_D_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		If ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_D_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
		If ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_D_V5_Val0_0_0_drt(ie0, ie1) = 0
	End Sub
	
End Class
