' Draws one layered, jointed robot sprite onto a shared bitmap for the enemy slot picked by ti1_1,
' reading that slot's position, angle and flame-counter arrays. Each part is drawn through its own
' Graphics, whose Transform is a fresh Matrix rotated about a joint pivot, and both are disposed
' before the next part starts. Rear copies of the limbs are drawn first, then the unrotated main
' body, then front copies with opposite angles, so later draws cover earlier ones and the order
' sets depth. The caller must pass a bitmap that Graphics.FromImage accepts and an index valid in
' every per-slot array.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 also gates extra parts: the slot equal to ch_Teki1_1_MAX gets the Robo0_3/Robo0_4
    ''' attachments, and slot 46 gets the Bd00 piece. With Rtk1_2 at zero and the Rt1_4..Rt1_7 terms
    ''' cancelling, every layer is drawn unrotated.
    ''' </summary>
    Private Sub DisplayTeki1_1_StNo2_n56_1(CanvasWork As Bitmap, ti1_1 As Integer)
        Dim atg As Drawing2D.Matrix '追加
        Dim CanvasG2D1 As Graphics '追加
        'PicZak4_Robo0_5_Bkf, PicSt2_Zak12_Robo0_5
        atg = New Drawing2D.Matrix
        ' The pivot x works out to Px-4 (-225+80-209+350), the right edge of the 350x100 Robo0_6
        ' piece, whose left is Px-354; its y is that piece's middle row. Pieces 5 and 6 therefore
        ' hinge on the same joint.
        atg.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209 + 350, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1) + 50))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        ' Flame width loses a tenth of 210 per BkfCnt1_1 step: count 0 gives 210, count 5 gives
        ' 105, and count 10 gives zero width. Flames are drawn before their piece so the piece
        ' covers their base.
        CanvasG2D1.DrawImage(PicZak4_Robo0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 + 355, ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1) + 139, 210 - 21 * ch_Teki1_1_BkfCnt1_1(ti1_1), 36)
        ' The y offset grows by 5.5 per step, half of the 11 lost from the height, so the flame
        ' shrinks about its centre line. For example, count 4 gives height 66 with y moved down
        ' 22. CInt rounds the fractional offset to a whole pixel.
        CanvasG2D1.DrawImage(PicZak4_Robo0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 + 446, CInt(ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1) + 203 + 5.5 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 310 - 31 * ch_Teki1_1_BkfCnt1_1(ti1_1), 110 - 11 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_5.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80, ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1), 500, 300)
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        ' Negated angle about the same pivot, so this rear copy of piece 6 bends opposite to piece
        ' 5. The front pass at the end swaps both signs.
        atg.RotateAt(0 - ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209 + 350, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1) + 50))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_6.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1), 350, 100)
        'PicSt2_Zak12_Robo0_3, PicZak4_Robo0_2, ch_Teki1_1_Bakuhatuen1_1_0_MAX
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        ' The angle is -2*(Rt1_4 - Rt1_5 - Rt1_6 + Rt1_7). The pivot lies 526 px right of and 87
        ' px below the top-left of the 700x100 Robo0_2 piece. Piece and pivot slide 9 px left per
        ' Rt1_2 unit, and further left by ch_Jiki1_1_Shot1_1_MAX.
        atg.RotateAt(-2 * ch_Teki1_1_Rt1_4(ti1_1) + 2 * ch_Teki1_1_Rt1_5(ti1_1) + 2 * ch_Teki1_1_Rt1_6(ti1_1) - 2 * ch_Teki1_1_Rt1_7(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 526, ch_Teki1_1_Py(ti1_1) - 127 - 15 + 87))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 127 - 15, 700, 100)
        ' Only the last slot draws these attachments. They are raised by
        ' ch_Teki1_1_Bakuhatuen1_1_0_MAX and share piece 2's rotation because they use the same
        ' Graphics.
        If ti1_1 = ch_Teki1_1_MAX Then
            CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_3.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
            CanvasG2D1.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 371, ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(ti1_1), 46)
            ' Same centring as the other flames: 4.9 is half of 9.8. Height 98 at count 0 becomes
            ' 49 at count 5, with y moved down 24.5 before rounding.
            CanvasG2D1.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 468, CInt(ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 350 - 35 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(98 - 9.8 * ch_Teki1_1_BkfCnt1_1(ti1_1)))
            CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_4.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 10, ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
        End If
        'PicZak4_Robo0_1_Bkf, PicSt2_Zak12_Robo0_1
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        ' The pivot sits on the left edge of the 380x150 Robo0_1 piece, 42 px below its top, at
        ' (Px+108, Py+38).
        atg.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 333, ch_Teki1_1_Py(ti1_1) - 127 + 123 + 42))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 + 333 + 343, ch_Teki1_1_Py(ti1_1) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1), 50)
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - 225 + 333, ch_Teki1_1_Py(ti1_1) - 127 + 123, 380, 150)
        ' The Graphics and Matrix made above are replaced inside this block. The Dispose after End
        ' If then frees whichever pair is current, so each pair is disposed once on either path.
        If ti1_1 = 46 Then
            'PicZak4_Robo0_0_Bd, PicSt2_Zak12_Robo0_0
            CanvasG2D1.Dispose()
            atg.Dispose()
            atg = New Drawing2D.Matrix
            atg.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 47, ch_Teki1_1_Py(ti1_1) - 127 + 225))
            CanvasG2D1 = Graphics.FromImage(CanvasWork)
            CanvasG2D1.Transform = atg
            ' x moves right by 50 per step while the width loses 50, so the right edge stays at
            ' Px-178, the pivot's x. y moves down 7.4, half of the 14.8 height loss, which keeps
            ' the piece vertically centred. At count 10 both width and height reach zero.
            CanvasG2D1.DrawImage(PicZak4_Robo0_0_Bd00.Image, ch_Teki1_1_Px(ti1_1) - 225 + 47 - 500 + 50 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(ch_Teki1_1_Py(ti1_1) - 127 + 225 - 74 + 7.4 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 500 - 50 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(148 - 14.8 * ch_Teki1_1_BkfCnt1_1(ti1_1)))
        End If
        ' A separate Graphics with no transform, so the main body is never rotated. Using releases
        ' it independently of CanvasG2D1.
        Using CanvasG2D2 As Graphics = Graphics.FromImage(CanvasWork)
            CanvasG2D2.DrawImage(PicSt2_Zak12_Robo0_0.Image, ch_Teki1_1_Px(ti1_1) - 225, ch_Teki1_1_Py(ti1_1) - 127, 480, 284)
        End Using
        'PicZak4_Robo0_1_Bkf, PicSt2_Zak12_Robo0_1
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        ' The front pass begins here. It draws the same pieces as the rear pass with each angle's
        ' sign flipped, on top of the body.
        atg.RotateAt(0 - ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 333, ch_Teki1_1_Py(ti1_1) - 127 + 123 + 42))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicZak4_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 + 333 + 343, ch_Teki1_1_Py(ti1_1) - 127 + 123 + 26, 170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1), 50)
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - 225 + 333, ch_Teki1_1_Py(ti1_1) - 127 + 123, 380, 150)
        'PicSt2_Zak12_Robo0_3, PicZak4_Robo0_2, ch_Teki1_1_Bakuhatuen1_1_0_MAX
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        ' This is the negated rear piece-2 angle about the same pivot.
        atg.RotateAt(2 * ch_Teki1_1_Rt1_4(ti1_1) - 2 * ch_Teki1_1_Rt1_5(ti1_1) - 2 * ch_Teki1_1_Rt1_6(ti1_1) + 2 * ch_Teki1_1_Rt1_7(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 526, ch_Teki1_1_Py(ti1_1) - 127 - 15 + 87))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicZak4_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 127 - 15, 700, 100)
        If ti1_1 = ch_Teki1_1_MAX Then
            CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_3.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1), ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX, 700, 200)
            CanvasG2D1.DrawImage(PicZak4_Robo0_4_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 371, ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 127, 260 - 26 * ch_Teki1_1_BkfCnt1_1(ti1_1), 46)
            CanvasG2D1.DrawImage(PicZak4_Robo0_4_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 468, CInt(ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154 + 2 + 4.9 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 350 - 35 * ch_Teki1_1_BkfCnt1_1(ti1_1), CInt(98 - 9.8 * ch_Teki1_1_BkfCnt1_1(ti1_1)))
            CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_4.Image, ch_Teki1_1_Px(ti1_1) - 225 - ch_Jiki1_1_Shot1_1_MAX + 90 - 9 * ch_Teki1_1_Rt1_2(ti1_1) + 299 + 10, ch_Teki1_1_Py(ti1_1) - 127 - ch_Teki1_1_Bakuhatuen1_1_0_MAX - 154, 500, 300)
        End If
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        atg.RotateAt(0 - ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209 + 350, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1) + 50))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicZak4_Robo0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 + 355, ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1) + 139, 210 - 21 * ch_Teki1_1_BkfCnt1_1(ti1_1), 36)
        CanvasG2D1.DrawImage(PicZak4_Robo0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 + 446, CInt(ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1) + 203 + 5.5 * ch_Teki1_1_BkfCnt1_1(ti1_1)), 310 - 31 * ch_Teki1_1_BkfCnt1_1(ti1_1), 110 - 11 * ch_Teki1_1_BkfCnt1_1(ti1_1))
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_5.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80, ch_Teki1_1_Py(ti1_1) - 127 + 146 - 41 - 4 * ch_Teki1_1_Rtk1_2(ti1_1), 500, 300)
        CanvasG2D1.Dispose()
        atg.Dispose()
        atg = New Drawing2D.Matrix
        atg.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209 + 350, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1) + 50))
        CanvasG2D1 = Graphics.FromImage(CanvasWork)
        CanvasG2D1.Transform = atg
        CanvasG2D1.DrawImage(PicSt2_Zak12_Robo0_6.Image, ch_Teki1_1_Px(ti1_1) - 225 + 80 - 209, ch_Teki1_1_Py(ti1_1) - 127 + 146 + 113 - 41 - 3 * ch_Teki1_1_Rtk1_2(ti1_1), 350, 100)
        CanvasG2D1.Dispose()
        ' The final pair is disposed here. Every earlier pair was disposed before being replaced,
        ' so no Graphics or Matrix stays open on return.
        atg.Dispose()
    End Sub

End Class
