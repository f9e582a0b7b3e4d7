' Spawns the ship's shots into parallel per-slot arrays (position, heading, flags) and lets script
' handlers change them later. SetJiki1_1Shot1_1_J1 advances a phase counter on each call and, on
' matching counts, one of the Set_Ptn helpers fires a volley of 3, 5 or 7 shots into slots spaced
' 50 apart, chosen by the shot kind in ch_Jiki1_1_Shot1_1_No. PutJiki1_1Shot1_1 fills one inactive
' slot. While the BonBon counter is in 11..110 it places the shot on a circle around the ship;
' otherwise it places it at a fixed offset from the ship. It then gives the shot a heading based
' on 0 or π, chosen by slot range, and marks the slot active. The two MovePtn routines overwrite a
' slot's Dx/Dy or heading from a script value. All routines share the Form1 fields for ship
' position, game time, m_Back_No and the BonBon counter.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	

	'Bomb1_1

	'Shot1_1の座標とか

#Region "Jiki1_1Shot1_1_J1"


	'=================================================
	'自機1_1_Shot1_1_J1 設定
	'=================================================
	Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)

		'自機の種類が1の場合
		If m_Jiki_No = 1 Then

			'まずは向き（左）
			If m_Back_No >= 0 And m_Back_No <= 7 Then
				'GameTimeが範囲内の場合
				If m_GameTime >= -1199 And m_GameTime <= 8600 Then

					'自機弾の種類が0～4の場合
					If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 4 Then

						'自機が発射されていない場合
						If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

							'ボンボンカウンタが範囲内だった場合
							If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then

								' The ring angle in degrees is 3.6*(cnt-11), so the 100 counter
								' values 11..110 sweep one full turn (11 gives 0°, 110 gives
								' 356.4°), and π/180 converts it to radians. The centre is ship
								' Px+40, Py+30 and the radius is 48. Example: cnt=36 gives 90°,
								' cos=0, so the shot's Px is ship Px+40.
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
								' The Y coordinate uses the same angle. At cnt=36, sin=1, so Py is
								' ship Py+30+48 = Py+78.
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48

							Else

								'座標設定
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
								' Outside the BonBon window, every slot of kinds 0..4 starts at
								' the same point, 88 right and 30 down from the ship's Px/Py. This
								' block has no slot-range test.
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30


							End If

							'情報設定
							ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1


							' Drt is cleared on each launch, so a reused slot does not keep the
							' value from its previous shot.
							ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
							' The heading equals the angle used for placement, so it matches the
							' shot's angular position on the ring. For example, cnt=36 gives
							' Dr=π/2. Kinds 0..4 use base 0 for every slot.
							If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							Else
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
							End If

							' Active is set last. The Active=0 test above keeps an occupied slot
							' from being overwritten. The later blocks test Active again, but
							' their kind values (5/9, 6, 7/8/10/11) do not overlap with 0..4, so
							' at most one block launches per call.
							ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

						End If

					End If

				End If

			End If

			'次は向き（下）
			If m_Back_No >= 0 And m_Back_No <= 7 Then
				'GameTimeが範囲内の場合
				If m_GameTime >= -1199 And m_GameTime <= 8600 Then

					'自機弾の種類が 5,9 の場合
					If ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then
						'自機が発射されていない場合
						If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

							'ボンボンカウンタが範囲内だった場合
							If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then

								' For kinds 5 and 9, the slot range picks the heading base: slots
								' 0..149 keep the ring angle, and slots 150 and above add π to
								' point the opposite way. With Set_Ptn_Jiki1_1Shot1_1_J1_n5, slots
								' si, 50+si and 100+si get base 0, while 150+si and 200+si get π.
								' An index that matches no range keeps its old Px, Py and Dr, but
								' is still flagged below.
								If m_Suu >= 0 And m_Suu <= 149 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 150 And m_Suu <= 199 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									' Example: cnt=36 gives Dr = π + π/2 = 3π/2, the opposite of a
									' slot in 0..149 at the same count.
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 200 And m_Suu <= 249 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 250 And m_Suu <= 299 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 48
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If

							Else

								'座標設定
								If m_Suu >= 0 And m_Suu <= 149 Then
									' In the fixed branch, all ranges share the point Px+88,
									' Py+30, and only Dr differs: 0 for slots 0..149, π for the
									' rest.
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
								End If
								If m_Suu >= 150 And m_Suu <= 199 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 200 And m_Suu <= 249 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 250 And m_Suu <= 299 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 80 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If

							End If

							'情報設定
							ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
							' Stf=1 and Drt=0 are set for every launched shot of kinds 5 and 9,
							' whichever branch placed it.
							ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

							' Marking the slot active here blocks relaunch into it until something
							' clears Active back to 0.
							ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

						End If

					End If

				End If

			End If

			'次は向き（右）
			If m_Back_No >= 0 And m_Back_No <= 7 Then
				'GameTimeが範囲内の場合
				If m_GameTime >= -1199 And m_GameTime <= 8600 Then

					'自機弾の種類が  6の場合
					If ch_Jiki1_1_Shot1_1_No = 6 Then
						'自機が発射されていない場合
						If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

							'ボンボンカウンタが範囲内だった場合
							If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then

								' Kind 6 uses a ring of radius 88 instead of 48. The base-0 /
								' base-π split still falls at slot 150, so in a seven-shot volley
								' slots si, 50+si and 100+si keep the ring angle and the four
								' slots from 150+si get π.
								If m_Suu >= 0 And m_Suu <= 149 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 150 And m_Suu <= 199 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									' Example: cnt=11 puts the shot at Px+128, Py+30 with Dr=π.
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 200 And m_Suu <= 249 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 250 And m_Suu <= 299 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If
								If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
								End If

							Else

								'座標設定
								If m_Suu >= 0 And m_Suu <= 149 Then
									' The fixed offset for kind 6 is 128 (120+8), 40 further right
									' than kinds 0..5 and 9.
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
								End If
								If m_Suu >= 150 And m_Suu <= 199 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 200 And m_Suu <= 249 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 250 And m_Suu <= 299 Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If
								If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
									ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
									ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
									ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
								End If

							End If


							'情報設定
							ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
							' Stf=1 and Drt=0 are set for every launched kind-6 shot, as in the
							' other blocks.
							ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

							' The kind-6 launch ends by marking the slot active.
							ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

						End If

					End If

				End If

			End If

		End If

		'次は向き（上）
		If m_Back_No >= 0 And m_Back_No <= 7 Then
			'GameTimeが範囲内の場合
			If m_GameTime >= -1199 And m_GameTime <= 8600 Then

				'自機弾の種類が  7,8,10,11 の場合
				If ch_Jiki1_1_Shot1_1_No = 7 Or ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or ch_Jiki1_1_Shot1_1_No = 11 Then
					'自機が発射されていない場合
					If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then

						'ボンボンカウンタが範囲内だった場合
						If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then

							' This block is outside the m_Jiki_No = 1 test, so it runs for any
							' ship type whose shot kind is 7, 8, 10 or 11. The split falls at slot
							' 50: only slots 0..49 keep base 0, and all higher slots add π. In a
							' Set_Ptn_Jiki1_1Shot1_1_J1_n7 volley, one shot (slot si) uses base 0
							' and six shots use π. The ring radius is 88.
							If m_Suu >= 0 And m_Suu <= 49 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 50 And m_Suu <= 99 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								' Example: cnt=61 gives 180°, so the shot sits at Px+40-88, Py+30
								' with Dr = π + π = 2π.
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 100 And m_Suu <= 149 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 150 And m_Suu <= 199 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 200 And m_Suu <= 249 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 250 And m_Suu <= 299 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If
							If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 40 + Math.Cos(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30 + Math.Sin(3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180) * 88
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
							End If

						Else

							'座標設定
							If m_Suu >= 0 And m_Suu <= 49 Then
								' The fixed placement is 128 right and 30 down, the same as kind
								' 6. The heading is 0 only for slots 0..49.
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
							End If
							If m_Suu >= 50 And m_Suu <= 99 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If
							If m_Suu >= 100 And m_Suu <= 149 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If
							If m_Suu >= 150 And m_Suu <= 199 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If
							If m_Suu >= 200 And m_Suu <= 249 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If
							If m_Suu >= 250 And m_Suu <= 299 Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If
							If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
								ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
								ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
								ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 3.141592653589793
							End If

						End If


						'情報設定
						ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
						' Stf and Drt are set as in the other blocks; they apply to a launch of
						' kind 7, 8, 10 or 11 for any ship type.
						ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0

						' Marking the slot active ends the launch for kinds 7, 8, 10 and 11.
						ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

					End If

				End If

			End If

		End If


	End Sub


	'=================================================
	'Set_Ptn_Jiki1_1Shot1_1_J1_n 設定
	'=================================================
	Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n3(ByVal si As Integer)

		' This helper fires only when the phase counter equals 2*si. The caller loops si over
		' 0..MAX, so at most one si matches per call, and odd counter values fire nothing. It
		' fires three slots spaced 50 apart, and PutJiki1_1Shot1_1 uses the band a slot falls in
		' to choose its heading.
		If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then

			PutJiki1_1Shot1_1(0 + si)
			PutJiki1_1Shot1_1(50 + si)
			PutJiki1_1Shot1_1(100 + si)

		End If

	End Sub
	''' <summary>
	''' Fires five slots, si to 200+si, on the same even-count rule. For kinds 5 and 9 the last two
	''' take the π heading.
	''' </summary>
	Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n5(ByVal si As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then

			PutJiki1_1Shot1_1(0 + si)
			PutJiki1_1Shot1_1(50 + si)
			PutJiki1_1Shot1_1(100 + si)
			PutJiki1_1Shot1_1(150 + si)
			PutJiki1_1Shot1_1(200 + si)

		End If

	End Sub
	''' <summary>
	''' Fires seven slots, si to 300+si. With si up to 49, the highest index is 349;
	''' PutJiki1_1Shot1_1 positions indexes from 300 only when they are within
	''' ch_Jiki1_1_Shot1_1_MAX.
	''' </summary>
	Private Sub Set_Ptn_Jiki1_1Shot1_1_J1_n7(ByVal si As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then

			PutJiki1_1Shot1_1(0 + si)
			PutJiki1_1Shot1_1(50 + si)
			PutJiki1_1Shot1_1(100 + si)
			PutJiki1_1Shot1_1(150 + si)
			PutJiki1_1Shot1_1(200 + si)
			PutJiki1_1Shot1_1(250 + si)
			PutJiki1_1Shot1_1(300 + si)

		End If

	End Sub





	'=================================================
	'SetJiki1_1Shot1_1_J1 設定
	'=================================================
	Private Sub SetJiki1_1Shot1_1_J1()

		' Nothing fires and the counter does not advance unless Py_Ft is 1.
		If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then

			'自機の種類が1の場合
			If m_Jiki_No = 1 Then

				' The counter is incremented before the loops. After a reset to 0, the loops see
				' values 1..98, so the even values 2..98 fire si=1..49: 49 volleys every 98 calls,
				' one each second call.
				ch_Jiki1_1_Shot1_1_Py_St += 1

				' Kind 0 fires the three-shot volley.
				If ch_Jiki1_1_Shot1_1_No = 0 Then
					For A As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
						Set_Ptn_Jiki1_1Shot1_1_J1_n3(A)
					Next
					' The reset happens only after the volley for 98 (si=49) has fired. The next
					' call then starts again at 1, which fires nothing.
					If ch_Jiki1_1_Shot1_1_Py_St >= 98 Then ch_Jiki1_1_Shot1_1_Py_St = 0
				End If

				' Kinds 1, 3, 5 and 9 fire five shots. PutJiki1_1Shot1_1 places 1 and 3 with its
				' kind 0..4 block, and 5 and 9 with its kind 5/9 block.
				If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Or ch_Jiki1_1_Shot1_1_No = 5 Or ch_Jiki1_1_Shot1_1_No = 9 Then
					For A As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
						Set_Ptn_Jiki1_1Shot1_1_J1_n5(A)
					Next
					If ch_Jiki1_1_Shot1_1_Py_St >= 98 Then ch_Jiki1_1_Shot1_1_Py_St = 0
				End If

				' Kinds 2, 4, 6, 7, 8, 10 and 11 fire seven shots. A kind outside 0..11 fires
				' nothing, yet the counter still advances and wraps.
				If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Or ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 10 Or ch_Jiki1_1_Shot1_1_No = 11 Then
					For A As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
						Set_Ptn_Jiki1_1Shot1_1_J1_n7(A)
					Next
					If ch_Jiki1_1_Shot1_1_Py_St >= 98 Then ch_Jiki1_1_Shot1_1_Py_St = 0
				End If

			End If

		End If

	End Sub


	'=================================================
	'MovePtnJiki1_1Shot1_1_Scr1_1 設定
	'ScriptJiki1の 移動パターン スクリプト
	'[JiscriptJiki1_1_Shot1の ID=0] 処理
	'=================================================
	Private Sub MovePtnJiki1_1Shot1_1_Scr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

		' The script value is written to both Dx and Dy, so the two components are always equal
		' after this handler.
		ch_Jiki1_1_Shot1_1_Dx(Jst001) = Suuji1
		ch_Jiki1_1_Shot1_1_Dy(Jst001) = Suuji1

	End Sub

	'=================================================
	'MovePtnJiki1_1Shot1_1_Dr1_1 設定
	'ScriptJiki1の 移動パターン スクリプト
	'[JiscriptJiki1_1_Shot1の ID=1] 処理
	'=================================================
	Private Sub MovePtnJiki1_1Shot1_1_Dr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

		'ボンボンカウンタが範囲内だった場合
		If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 110 Then

			' The script gives the angle in degrees; the BonBon ring rotation is added while the
			' counter is in 11..110. Example: Suuji1=90 and cnt=36 give π/2 + π/2 = π. This
			' replaces the 0/π base that PutJiki1_1Shot1_1 chose by slot range.
			ch_Jiki1_1_Shot1_1_Dr(Jst001) = Suuji1 * Math.PI / 180 + 3.6 * (ch_Jiki1_1_BonBon_Cnt - 11) * 3.141592653589793 / 180
		Else

			' Outside the window, the heading is just the script angle. For example, Suuji1=180
			' gives π for every slot, whatever band it is in.
			ch_Jiki1_1_Shot1_1_Dr(Jst001) = Suuji1 * Math.PI / 180

		End If


	End Sub


#End Region


End Class
