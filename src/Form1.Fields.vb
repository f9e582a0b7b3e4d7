' Holds the state of the game form as private class-level fields: `Dim` at class level makes each
' one Private to Form1 and its partial parts. The scalars cover score, lives, counters, input and
' 0/1-style switches. The arrays come in groups of parallel arrays, where one index taken across a
' group picks one object's columns. Every enemy, explosion, bullet-family and item array has a
' first dimension with upper bound 56, so one slot number from 0 to 56 fits all of them, and the
' second dimension sets how many entries each slot can hold. All arrays are allocated and
' zero-filled by their declarations, so the storage exists before the constructor body calls
' InitializeComponent.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built as a field initializer, so the bitmap exists before the constructor body runs; its
    ''' size comes from B1280 and B720, and a Bitmap made with only a width and height uses the
    ''' 32bppArgb pixel format.
    ''' </summary>
    Dim CanvasWork As Bitmap = New Bitmap(B1280, B720)

    '背景
    Dim m_Back_No As Integer = 0


    'ゲーム時間カウント
    Dim m_GameTime As Integer = -1600
    ''' <summary>
    ''' Score and high score are 32-bit Integers, so they top out at 2,147,483,647; VB checks
    ''' integer overflow by default, so an addition past that limit raises OverflowException rather
    ''' than wrapping to a negative score.
    ''' </summary>
    Dim m_Score As Integer = 0
    ''' <summary>
    ''' A separate field from m_Score with the same starting value, so it changes only when code
    ''' assigns it; nothing in these declarations ties the two together.
    ''' </summary>
    Dim m_HiScore As Integer = 0
    ''' <summary>
    ''' Starts at 1, while the score and high score start at 0; like the other `_On` fields it is an
    ''' Integer rather than a Boolean, so any nonzero value is possible and code that compares it
    ''' with 1 differs from code that tests for nonzero.
    ''' </summary>
    Dim m_Score_On As Integer = 1

    '弾がスクロールアウト画面した時、倒されなかった敵を数え逃亡させる
    Dim m_Gekituisuu As Integer = 0

    'アイテム取得数
    Dim m_Itemusuu As Integer = 0
    ''' <summary>
    ''' Coin and blade counts are kept in their own fields next to m_Itemusuu above, and all three
    ''' start at 0.
    ''' </summary>
    Dim m_CoinItemusuu As Integer = 0
    Dim m_Bladesuu As Integer = 0

    ''' <summary>
    ''' A stored field, not a computed property, so reading it gives the last value written to it,
    ''' not a live sum of the item counters above.
    ''' </summary>
    Dim m_Totalsuu As Integer = 0

    '背景のスクロール
    Dim m_Back_Scroll_No As Integer = 1

    '機体種類
    Dim m_Jiki_No As Integer = 1

    '自機残り数
    Dim m_Jiki_Suu As Integer = 10
    ''' <summary>
    ''' Paired with m_Jiki_Suu above, which starts at 10 spare ships; this flag starts at 1 in the
    ''' same way as m_Gage_On below.
    ''' </summary>
    Dim m_Jiki_Suu_Gage_On As Integer = 1

    'エネルギーゲージの表示
    Dim m_Gage_On As Integer = 1

    'キーボード入力
    Dim Keys_Up As Integer = 0
    ''' <summary>
    ''' Keys_Up above and these three are four independent Integers rather than one bitmask, so
    ''' opposing directions such as Keys_Left and Keys_Right can both be nonzero at the same moment,
    ''' and any code that combines them has to decide which one wins.
    ''' </summary>
    Dim Keys_Down As Integer = 0
    Dim Keys_Left As Integer = 0
    Dim Keys_Right As Integer = 0

    '点滅
    Dim Tenmetu As Integer = 0

    '高速移動ON/OFF
    Dim m_SpeedUp_On As Integer = 1

    'ショット爆発
    Dim m_Shot_Bakuen_On As Integer = 1

    '敵爆発
    Dim m_Teki_Bakuen_On As Integer = 1

    '無敵
    Dim m_Muteki_On As Integer = 0

    'アイテム出現数＝１／５
    Dim m_Itemu_On As Integer = 1
    ''' <summary>
    ''' Starts at 5, next to m_Itemu_On, which starts at 1; both are plain Integers, so the level
    ''' can be set to 0 or to a negative value, and any division or modulo by it must allow for
    ''' that.
    ''' </summary>
    Dim m_Item_Level As Integer = 5

    '上方向(0)、下方向(1)
    Dim D2_1D As Integer = 0

    'スタッフロール
    Dim m_Kz_Staff_Roll_On As Integer = 1

    'ゲームごとに背景色を変える
    Dim m_Haikei_No As Integer = 4

    'マウスでの移動の場合
    Dim m_Mouse_Play_On As Integer = 1

    'クリック／ショット
    Dim Click_Shot_No As Integer = 0

    'バージョン
    Dim m_Version_No As Integer = 0

    ''' <summary>
    ''' One Random instance for the whole form, so successive Next calls continue a single sequence
    ''' instead of building new generators that could share a seed. Inside Form1 the field name Rnd
    ''' hides the Visual Basic runtime function of the same name.
    ''' </summary>
    Dim Rnd As New Random()

    '背景１の最少セット
    'Bb1_0_0_O_B00_Px
    'Bb1_0_0_O_B00_Py
    'Bb1_0_0_O_B00_Dx
    'Bb1_0_0_O_B00_Dy
    'Bb1_0_0_O_B00_Rt1_1(セット数)
    'Bb1_0_0_O_B00_Rt1_2(セット数)


    '背景１
    Dim ch_Back1_0_0_O_B00_Px(8) As Integer
    ''' <summary>
    ''' Like ch_Back1_0_0_O_B00_Px above, each background array has upper bound 8, so it holds nine
    ''' entries at indices 0 to 8. The six arrays share that index, so a new background entry needs
    ''' a value written in all six.
    ''' </summary>
    Dim ch_Back1_0_0_O_B00_Py(8) As Integer
    Dim ch_Back1_0_0_O_B00_Dx(8) As Integer
    Dim ch_Back1_0_0_O_B00_Dy(8) As Integer
    Dim ch_Back1_0_0_O_B00_Rt1_1(8) As Integer
    Dim ch_Back1_0_0_O_B00_Rt1_2(8) As Integer

    ' Jiki_1                                          '機体情報
    ' Jiki1_1_Position                                '位置情報
    ' Jiki1_1_Shot1_1()                               'ショットデータ
    ' Jiki1_1_Stb1_1_Shot1_1()                        'ストーンビットショットデータ

    Dim ch_Jiki1_1_Shot1_1_Px(349) As Integer 'ショット対象座標：Ｘ
    ''' <summary>
    ''' Like Px above, each shot column has 350 entries (indices 0 to 349, because VB array bounds
    ''' are inclusive). Position and delta are whole-pixel Integers here, while the enemy bullet
    ''' arrays further down keep x and y as Double.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Py(349) As Integer 'ショット対象座標：Ｙ
    Dim ch_Jiki1_1_Shot1_1_Dx(349) As Integer '移動量Ｘ
    Dim ch_Jiki1_1_Shot1_1_Dy(349) As Integer '移動量Ｙ
    ''' <summary>
    ''' Starts at 0 in every slot because the runtime zero-fills new Integer arrays, so no shot slot
    ''' begins with a nonzero active value.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Active(349) As Integer 'アクティブ
    Dim ch_Jiki1_1_Shot1_1_Stf(349) As Integer 'ショット段数
    ''' <summary>
    ''' 350 by 57 entries, which is 19,950 Integers. The first size matches the shot arrays and the
    ''' second matches the 0 to 56 slot range of the ch_Teki1_1 arrays, so a shot index and a slot
    ''' number can be used together here.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Stb(349, 56) As Integer  'ストーンビットショットデータ
    ''' <summary>
    ''' A single counter beside the 350-entry shot arrays; used as an index, values from 0 to 349
    ''' are in range, and 350 or more raises IndexOutOfRangeException.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_No As Integer = 0 'ショット対象の弾の数
    Dim ch_Jiki1_1_Shot1_1_Ant(349) As Integer
    Dim ch_Jiki1_1_Shot1_1_Drt(349) As Integer '移動量回転スタック
    ''' <summary>
    ''' The only shot column declared as Double, so fractional rotation survives from step to step,
    ''' while Drt beside it is an Integer.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dr(349) As Double '移動量回転
    '初期に用意されたストーンビットの位置‥ｽﾄｰﾝ・ﾋﾞｯﾄ
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(56, 349, 7) As Integer
    ''' <summary>
    ''' Like Px above, each stone-bit array is 57 by 350 by 8, which is 159,600 Integers or about
    ''' 638 KB; the six arrays in this group together take about 3.8 MB from the moment the form is
    ''' constructed. The middle size matches the shot arrays and the first matches the ch_Teki1_1
    ''' slots.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(56, 349, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(56, 349, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(56, 349, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(56, 349, 7) As Integer
    ''' <summary>
    ''' Same shape as the five stone-bit arrays above, so an entry here lines up with the stone-bit
    ''' position, delta and active values at the same three indices.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(56, 349, 7) As Integer

    '自機の爆発計算
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(128) As Integer
    ''' <summary>
    ''' Like x above, the ship's explosion columns each have 129 entries (0 to 128). Position and
    ''' delta are Integers, and only dr is a Double.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(128) As Double
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(128) As Integer
    ''' <summary>
    ''' This array and bonbon_cnt below are parallel to the position columns, so an explosion
    ''' entry's bonbon data sits at the same index as its x and y.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(128) As Integer '爆発弾
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer '爆発弾の発射数
    ''' <summary>
    ''' Zero-filled at construction, so every one of the 129 explosion entries starts with active
    ''' equal to 0.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(128) As Integer

    'Enemy_1                                         '敵データ
    'Teki1_1_Position                                '位置データ
    'Teki1_1_Bakuhatsu1_1_0()                        'ショットデータ
    'Teki1_1_Shot_V1_1_0()                           'ショットデータ
    'Teki1_1_Move_V1_1_0()                           '動作パターン１
    'Teki1_1_Move_V1_1_1()                           '動作パターン２
    'Teki1_1_Move_V1_1_2()                           '動作パターン３
    'Teki1_1_Hou_En_V36()                            '方向指示付更新‥ﾎｳ・ﾖｳｽ・ｵーぷん
    'Teki1_1_Move_V18_108_En()                       '動作パターン４

    Dim ch_Teki1_1_Px(56) As Integer
    ''' <summary>
    ''' Like Px above, the core enemy columns have 57 entries (0 to 56). That is the same range as
    ''' the first dimension of every ch_Teki1_1 bullet and explosion array and of the item arrays,
    ''' so one slot number reaches an enemy's data in all of them.
    ''' </summary>
    Dim ch_Teki1_1_Py(56) As Integer
    Dim ch_Teki1_1_Dx(56) As Integer
    Dim ch_Teki1_1_Dy(56) As Integer
    '別の条件で得点を与える
    Dim ch_Teki1_1_BonBon(56) As Integer
    ''' <summary>
    ''' Parallel to ch_Teki1_1_BonBon above, one count per enemy slot.
    ''' </summary>
    Dim ch_Teki1_1_BonBon_Cnt(56) As Integer
    ''' <summary>
    ''' Zero-filled at construction, so all 57 enemy slots start with Active equal to 0.
    ''' </summary>
    Dim ch_Teki1_1_Active(56) As Integer
    Dim ch_Teki1_1_Mrt1_1(56) As Integer
    Dim ch_Teki1_1_Mr1_1(56) As Integer
    Dim ch_Teki1_1_Drt1_1(56) As Integer
    ''' <summary>
    ''' Unlike the dr columns of the bullet arrays, which are Double, this array is Integer, so a
    ''' Double assigned to it is rounded on assignment; VB rounds ties to the even number, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim ch_Teki1_1_Dr1_1(56) As Integer
    ''' <summary>
    ''' Rt1_1 to Rt1_18 are eighteen separate one-dimensional arrays rather than one two-dimensional
    ''' array, so no loop can step through them by number; a new Rt column needs its own declaration
    ''' and its own reset wherever the others are reset.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_1(56) As Integer
    ''' <summary>
    ''' Rot arrays exist only for Rt1_1 to Rt1_4, so Rt1_5 to Rt1_18 have no Rot partner.
    ''' </summary>
    Dim ch_Teki1_1_Rot1_1(56) As Integer
    Dim ch_Teki1_1_Rt1_2(56) As Integer
    Dim ch_Teki1_1_Rot1_2(56) As Integer
    Dim ch_Teki1_1_Rt1_3(56) As Integer
    Dim ch_Teki1_1_Rot1_3(56) As Integer
    Dim ch_Teki1_1_Rt1_4(56) As Integer
    Dim ch_Teki1_1_Rot1_4(56) As Integer
    Dim ch_Teki1_1_Rt1_5(56) As Integer
    Dim ch_Teki1_1_Rt1_6(56) As Integer
    Dim ch_Teki1_1_Rt1_7(56) As Integer
    Dim ch_Teki1_1_Rt1_8(56) As Integer

    ''' <summary>
    ''' Continues the Rt series from Rt1_9 to Rt1_18, each with 57 entries indexed by the same enemy
    ''' slot as the arrays above.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_9(56) As Integer
    Dim ch_Teki1_1_Rt1_10(56) As Integer
    Dim ch_Teki1_1_Rt1_11(56) As Integer
    Dim ch_Teki1_1_Rt1_12(56) As Integer
    Dim ch_Teki1_1_Rt1_13(56) As Integer
    Dim ch_Teki1_1_Rt1_14(56) As Integer
    Dim ch_Teki1_1_Rt1_15(56) As Integer
    Dim ch_Teki1_1_Rt1_16(56) As Integer
    Dim ch_Teki1_1_Rt1_17(56) As Integer
    Dim ch_Teki1_1_Rt1_18(56) As Integer

    'Teki1_2_Position                                '位置データ
    Dim ch_Teki1_1_Rtk1_1(56) As Integer
    ''' <summary>
    ''' Like Rtk1_1 above, the eight Rtk arrays run from Rtk1_1 to Rtk1_8, each with 57 entries on
    ''' the enemy-slot index.
    ''' </summary>
    Dim ch_Teki1_1_Rtk1_2(56) As Integer
    Dim ch_Teki1_1_Rtk1_3(56) As Integer
    Dim ch_Teki1_1_Rtk1_4(56) As Integer
    Dim ch_Teki1_1_Rtk1_5(56) As Integer
    Dim ch_Teki1_1_Rtk1_6(56) As Integer
    Dim ch_Teki1_1_Rtk1_7(56) As Integer
    Dim ch_Teki1_1_Rtk1_8(56) As Integer

    ''' <summary>
    ''' Five per-slot Integer columns: one Sxyt value, and two each for x (Sx1_1, Sx1_2) and y
    ''' (Sy1_1, Sy1_2).
    ''' </summary>
    Dim ch_Teki1_1_Sxyt1_1(56) As Integer
    Dim ch_Teki1_1_Sx1_1(56) As Integer
    Dim ch_Teki1_1_Sx1_2(56) As Integer
    Dim ch_Teki1_1_Sy1_1(56) As Integer
    Dim ch_Teki1_1_Sy1_2(56) As Integer

    ''' <summary>
    ''' Four per-slot Integer counters on the enemy index; they are zero-filled at construction, so
    ''' every enemy slot starts with all four at 0.
    ''' </summary>
    Dim ch_Teki1_1_BkfCt1_1(56) As Integer
    Dim ch_Teki1_1_BkfCnt1_1(56) As Integer
    Dim ch_Teki1_1_Acnt1_1(56) As Integer
    Dim ch_Teki1_1_Acn1_1(56) As Integer


    'Teki1_1_Bakuhatuen1_1_0()                        'ショットデータ
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(56, 64) As Integer
    ''' <summary>
    ''' Like x above, each enemy explosion column is 57 by 65 (3,705 entries), giving every enemy
    ''' slot 65 particle entries at indices 0 to 64. Only dr is a Double here; x and y are Integers,
    ''' unlike the bullet families below.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(56, 64) As Double
    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(56, 64) As Integer '爆発弾
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(56, 64) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(56, 64) As Integer

    ''' <summary>
    ''' One value per enemy slot, separate from the 65 particle entries, so a per-slot count kept
    ''' here has to stay between 0 and 64 to be usable as a particle index.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(56) As Integer

    'Teki1_1_U_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_U_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, every column in this group is 57 by 20 (1,140 entries). x, y and dr are Double
    ''' and the rest are Integer, so a Double assigned to dx or dy is rounded, with ties going to
    ''' the even number.
    ''' </summary>
    Dim ch_Teki1_1_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    ''' <summary>
    ''' Zero-filled like all Integer arrays here, so none of the 20 entries in any slot starts
    ''' active.
    ''' </summary>
    Dim ch_Teki1_1_U_V1_Val0_0_0_active(56, 19) As Integer

    ''' <summary>
    ''' One value per enemy slot beside the 57 by 20 arrays above; as an index into them, only 0 to
    ''' 19 is in range.
    ''' </summary>
    Dim ch_Teki1_1_U_V1_Val0_0_0_cnt(56) As Integer


    'Teki1_1_C_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_C_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The C_V1 group repeats the U_V1 column set exactly: eleven arrays of 57 by 20 plus the
    ''' per-slot cnt array at the end.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_C_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_C_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_C_V1_Val0_0_0_active(56, 19) As Integer

    Dim ch_Teki1_1_C_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_D_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The D_V1 group uses the same eleven columns and the same 20-entry capacity per slot as U_V1
    ''' and C_V1.
    ''' </summary>
    Dim ch_Teki1_1_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_D_V1_Val0_0_0_active(56, 19) As Integer

    Dim ch_Teki1_1_D_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_D_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The MJ_D_V1 group is again 57 by 20 per column, so a routine written for one V1 group lines
    ''' up with this one index for index.
    ''' </summary>
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_active(56, 19) As Integer

    Dim ch_Teki1_1_MJ_D_V1_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The V2 groups double the per-slot capacity to 40 (indices 0 to 39), so each column is 57 by
    ''' 40, which is 2,280 entries; the column names and types match the V1 groups.
    ''' </summary>
    Dim ch_Teki1_1_U_V2_Val0_0_0_x(56, 39) As Double
    Dim ch_Teki1_1_U_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_U_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_U_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_U_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_U_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_U_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_U_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_U_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_U_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_U_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_U_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_U_V2_Val0_0_0()                       ﾏｲﾅｽ角態一方通行
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_x(56, 39) As Double
    ''' <summary>
    ''' Like x above, the MJ_U_V2 columns are 57 by 40, the same shape as U_V2, with their own
    ''' per-slot cnt at the end.
    ''' </summary>
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_MJ_U_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_D_V2_Val0_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_D_V2_Val0_0_0_x(56, 39) As Double
    ''' <summary>
    ''' Like x above, the D_V2 columns are 57 by 40 with the standard eleven-column set and a cnt
    ''' array after them.
    ''' </summary>
    Dim ch_Teki1_1_D_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_D_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_D_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_D_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_D_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_D_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_D_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_D_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_D_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_D_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_D_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_D_V2_Val0_0_0()                          '発射ｶｳﾝﾄ受取
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_x(56, 39) As Double
    ''' <summary>
    ''' Like x above, the MJ_D_V2 columns are 57 by 40; like every bullet group, its active column
    ''' is zero-filled, so the group starts with no live entries.
    ''' </summary>
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_MJ_D_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_AS_D_V2_Val0_0_0()                       'Teki1_1_D_V2_Val0_0_0 の外円になる。右の真上へ進行（ｷﾛｯｸ）（UP）
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_x(56, 39) As Double
    ''' <summary>
    ''' Like x above, the AS_D_V2 columns are 57 by 40 with the same eleven columns.
    ''' </summary>
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_AS_D_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_AS_D_V2_Val0_0_0()                       'Teki1_1_D_V2_Val0_0_0 の外円になる。右の真上へ進行（DOWN）
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_x(56, 39) As Double
    ''' <summary>
    ''' Like x above, the MJ_AS_D_V2 columns are 57 by 40; the counter after them is per enemy slot
    ''' and holds 57 values.
    ''' </summary>
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dy(56, 39) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_dr(56, 39) As Double
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_acnt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_stf(56, 39) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon(56, 39) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_active(56, 39) As Integer

    Dim ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_cnt(56) As Integer

    'Teki1_1_U_V3_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_U_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the V3 groups hold 60 entries per slot (0 to 59), so each column is 57 by 60,
    ''' which is 3,420 entries; across the V1, V2, V3, V5 and V7 groups the capacity works out to 20
    ''' times the V number.
    ''' </summary>
    Dim ch_Teki1_1_U_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_U_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_U_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_U_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_U_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_U_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_U_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_U_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_U_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_U_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_U_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_C_V3_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_C_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the C_V3 columns are 57 by 60 with the same column set as U_V3.
    ''' </summary>
    Dim ch_Teki1_1_C_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_C_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_C_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_C_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_C_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_C_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_C_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_C_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_C_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_C_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_D_V3_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_D_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the D_V3 columns are 57 by 60.
    ''' </summary>
    Dim ch_Teki1_1_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_D_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_D_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_D_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_D_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_D_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_D_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_D_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_U_V3_Val0_0_0()                       ﾏｲﾅｽ角態一方通行
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the MJ_U_V3 columns are 57 by 60.
    ''' </summary>
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_MJ_U_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_D_V3_Val0_0_0()                          '発射ｶｳﾝﾄ受取
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the MJ_D_V3 columns are 57 by 60.
    ''' </summary>
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_MJ_D_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_AS_D_V3_Val0_0_0()                       'Teki1_1_D_V3_Val0_0_0 の外円になる。右の真上へ進行（ｷﾛｯｸ）（UP）
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the AS_D_V3 columns are 57 by 60.
    ''' </summary>
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_AS_D_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_AS_D_V3_Val0_0_0()                       'Teki1_1_D_V2_Val0_0_0 の外円になる。右の真上へ進行（DOWN）
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' Like x above, the MJ_AS_D_V3 columns are 57 by 60 even though the comment above names a V2
    ''' group; the shapes here follow the V3 size.
    ''' </summary>
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_active(56, 59) As Integer

    Dim ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_C_V5_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    'Teki1_1_D_V5_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    'Teki1_1_MJ_U_V5_Val0_0_0()                       ﾏｲﾅｽ角態一方通行
    Dim ch_Teki1_1_C_V5_Val0_0_0_x(56, 99) As Double
    ''' <summary>
    ''' Like x above, the V5 groups hold 100 entries per slot, so each column is 57 by 100, which is
    ''' 5,700 entries, and one group of eleven columns holds 62,700 elements. The three V5 groups
    ''' (C, D and MJ_U) follow one after another.
    ''' </summary>
    Dim ch_Teki1_1_C_V5_Val0_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_C_V5_Val0_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_C_V5_Val0_0_0_dy(56, 99) As Integer
    Dim ch_Teki1_1_C_V5_Val0_0_0_dr(56, 99) As Double
    Dim ch_Teki1_1_C_V5_Val0_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_C_V5_Val0_0_0_acnt(56, 99) As Integer
    Dim ch_Teki1_1_C_V5_Val0_0_0_stf(56, 99) As Integer
    Dim ch_Teki1_1_C_V5_Val0_0_0_bonbon(56, 99) As Integer '爆発弾
    Dim ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_C_V5_Val0_0_0_active(56, 99) As Integer

    Dim ch_Teki1_1_C_V5_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The D_V5 group has the same 57 by 100 shape and column list as C_V5 above.
    ''' </summary>
    Dim ch_Teki1_1_D_V5_Val0_0_0_x(56, 99) As Double
    Dim ch_Teki1_1_D_V5_Val0_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_D_V5_Val0_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_D_V5_Val0_0_0_dy(56, 99) As Integer
    Dim ch_Teki1_1_D_V5_Val0_0_0_dr(56, 99) As Double
    Dim ch_Teki1_1_D_V5_Val0_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_D_V5_Val0_0_0_acnt(56, 99) As Integer
    Dim ch_Teki1_1_D_V5_Val0_0_0_stf(56, 99) As Integer
    Dim ch_Teki1_1_D_V5_Val0_0_0_bonbon(56, 99) As Integer '爆発弾
    Dim ch_Teki1_1_D_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_D_V5_Val0_0_0_active(56, 99) As Integer

    Dim ch_Teki1_1_D_V5_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The MJ_U_V5 group has the same 57 by 100 shape and column list as C_V5 above.
    ''' </summary>
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_x(56, 99) As Double
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_dy(56, 99) As Integer
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_dr(56, 99) As Double
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_acnt(56, 99) As Integer
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_stf(56, 99) As Integer
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon(56, 99) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_active(56, 99) As Integer

    Dim ch_Teki1_1_MJ_U_V5_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The V7 groups hold 140 entries per slot, so each column is 57 by 140, which is 7,980
    ''' entries, the largest per-slot capacity among the bullet groups.
    ''' </summary>
    Dim ch_Teki1_1_C_V7_Val0_0_0_x(56, 139) As Double
    Dim ch_Teki1_1_C_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_C_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_C_V7_Val0_0_0_dy(56, 139) As Integer
    Dim ch_Teki1_1_C_V7_Val0_0_0_dr(56, 139) As Double
    Dim ch_Teki1_1_C_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_C_V7_Val0_0_0_acnt(56, 139) As Integer
    '５個の連続はストーンビットタイプ
    Dim ch_Teki1_1_C_V7_Val0_0_0_stf(56, 139) As Integer
    ''' <summary>
    ''' Same 57 by 140 shape as the stf array above, so an entry's bonbon data shares the index of
    ''' its stf value.
    ''' </summary>
    Dim ch_Teki1_1_C_V7_Val0_0_0_bonbon(56, 139) As Integer '爆発弾
    Dim ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_C_V7_Val0_0_0_active(56, 139) As Integer

    Dim ch_Teki1_1_C_V7_Val0_0_0_cnt(56) As Integer

    '5の累乗倍
    Dim ch_Teki1_1_D_V7_Val0_0_0_x(56, 139) As Double
    ''' <summary>
    ''' Like x above, the D_V7 columns are 57 by 140 and match C_V7.
    ''' </summary>
    Dim ch_Teki1_1_D_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_D_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_D_V7_Val0_0_0_dy(56, 139) As Integer
    Dim ch_Teki1_1_D_V7_Val0_0_0_dr(56, 139) As Double
    Dim ch_Teki1_1_D_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_D_V7_Val0_0_0_acnt(56, 139) As Integer
    Dim ch_Teki1_1_D_V7_Val0_0_0_stf(56, 139) As Integer
    Dim ch_Teki1_1_D_V7_Val0_0_0_bonbon(56, 139) As Integer '爆発弾
    Dim ch_Teki1_1_D_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_D_V7_Val0_0_0_active(56, 139) As Integer

    Dim ch_Teki1_1_D_V7_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_U_V7_Val0_0_0()                       ﾏｲﾅｽ角態一方通行
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_x(56, 139) As Double
    ''' <summary>
    ''' Like x above, the MJ_U_V7 columns are 57 by 140.
    ''' </summary>
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_dy(56, 139) As Integer
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_dr(56, 139) As Double
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_acnt(56, 139) As Integer
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_stf(56, 139) As Integer
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon(56, 139) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_active(56, 139) As Integer

    Dim ch_Teki1_1_MJ_U_V7_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_C_V7_Val0_0_0()                       ﾏｲﾅｽ角態一方通行
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_x(56, 139) As Double
    ''' <summary>
    ''' Like x above, the MJ_C_V7 columns are 57 by 140.
    ''' </summary>
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_dy(56, 139) As Integer
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_dr(56, 139) As Double
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_acnt(56, 139) As Integer
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_stf(56, 139) As Integer
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon(56, 139) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_active(56, 139) As Integer

    Dim ch_Teki1_1_MJ_C_V7_Val0_0_0_cnt(56) As Integer


    'Teki1_1_Hou_D_V1_Val0_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the Hou groups use the 20-entry V1 capacity (57 by 20 per column) and the same
    ''' eleven columns.
    ''' </summary>
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_active(56, 19) As Integer
    ''' <summary>
    ''' Declared right after the columns with no blank line, as in every Hou group, but still one
    ''' value per enemy slot, not per entry.
    ''' </summary>
    Dim ch_Teki1_1_Hou_D_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_Hou_U_V1_Val0_0_0()                          'ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the Hou_U_V1 columns are 57 by 20.
    ''' </summary>
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Hou_U_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_Hou_C_V1_Val0_0_0()                          'ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the Hou_C_V1 columns are 57 by 20.
    ''' </summary>
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_Hou_En_C_V18_108_Val0_0_0()                          'ｶｳﾝﾄ無視    中心点回転
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_x(56, 107) As Double
    ''' <summary>
    ''' Like x above, the Hou_En_C_V18_108 columns hold 108 entries per slot (0 to 107), so each is
    ''' 57 by 108, which is 6,156 entries.
    ''' </summary>
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dy(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_dr(56, 107) As Double
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_acnt(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_stf(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon(56, 107) As Integer '爆発弾
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_bonbon_cnt(56, 107) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_cnt(56) As Integer

    'Teki1_1_V36_Val0_0_0()                          'Teki1_1_Hou_En_C_V18_108_Val0_0_0の弾
    'Teki1_1_Move_V36_V1()                           'Teki1_1_Hou_En_C_V18_108_Val0_0_0の弾の動き
    Dim ch_Teki1_1_V36_Val0_0_0_x(56, 35) As Double
    ''' <summary>
    ''' Like x above, the V36 groups hold 36 entries per slot (0 to 35) and have no stf column, so
    ''' code that walks the stf column of the other bullet groups has no counterpart here.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_y(56, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_0_dx(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dy(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dr(56, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_0_drt(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_acnt(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon(56, 35) As Integer '爆発弾
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(56, 35) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_V36_Val0_0_0_active(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_cnt(56) As Integer

    'Teki1_1_V36_Val0_0_1()                          'ﾗﾝﾀﾞﾑ63°
    Dim ch_Teki1_1_V36_Val0_0_1_x(56, 35) As Double
    ''' <summary>
    ''' The V36_Val0_0_1 group has the same ten columns and 57 by 36 shape as V36_Val0_0_0 above.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_1_y(56, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_1_dx(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dy(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dr(56, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_1_drt(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_acnt(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon(56, 35) As Integer '爆発弾
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(56, 35) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_V36_Val0_0_1_active(56, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_cnt(56) As Integer

    ''' <summary>
    ''' The V18_108_En groups share the 108-entry capacity of the Hou_En_C group, each column being
    ''' 57 by 108.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_dy(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_dr(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_acnt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_stf(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon(56, 107) As Integer '爆発弾
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_bonbon_cnt(56, 107) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_U_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The C variant has the same 57 by 108 shape as the U variant above.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(56, 107) As Integer '爆発弾
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(56, 107) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The D variant has the same 57 by 108 shape as the U variant above.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_dy(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_dr(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_acnt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_stf(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon(56, 107) As Integer '爆発弾
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_bonbon_cnt(56, 107) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_D_Val0_0_0_cnt(56) As Integer

    ''' <summary>
    ''' The MJ variant has the same 57 by 108 shape as the other V18_108_En groups.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dy(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_dr(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_acnt(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_stf(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon(56, 107) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_bonbon_cnt(56, 107) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_cnt(56) As Integer

    'Teki1_1_Gw_U_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the Gw groups use the 20-entry capacity, each column being 57 by 20; Val0 and
    ''' Val1 are two separate sets of arrays with identical shapes.
    ''' </summary>
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val0_0_0_cnt(56) As Integer
    'Teki1_1_Gw_U_V1_Val1_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the Val1 columns have the same shape as Val0 above, so the same slot and entry
    ''' indices address both.
    ''' </summary>
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Gw_U_V1_Val1_0_0_cnt(56) As Integer

    'Teki1_1_Gw_D_V1_Val0_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Gw_D_V1 Val0 group has the same 57 by 20 shape as the Gw_U_V1 groups above.
    ''' </summary>
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val0_0_0_cnt(56) As Integer
    'Teki1_1_Gw_D_V1_Val1_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Gw_D_V1 Val1 group has the same 57 by 20 shape as the Val0 group above.
    ''' </summary>
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Gw_D_V1_Val1_0_0_cnt(56) As Integer

    'Teki1_1_Bw_U_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_U_V1 groups run from Val0 to Val2 and the Bw_D_V1 groups from Val0 to Val3, each 57
    ''' by 20 per column; the Bw V3 groups use 60 entries per slot.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(56) As Integer
    'Teki1_1_Bw_U_V1_Val1_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_U_V1 Val1 group has the same 57 by 20 shape as Val0 above.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(56) As Integer
    'Teki1_1_Bw_U_V1_Val2_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_U_V1 Val2 group has the same 57 by 20 shape as Val0 above.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(56) As Integer

    'Teki1_1_Bw_U_V3_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' At 57 by 60 per column, the Bw_U_V3 group holds three times the entries per slot of the
    ''' Bw_U_V1 groups.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_Bw_U_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_Bw_D_V1_Val0_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_D_V1 Val0 group has the standard eleven columns, each 57 by 20.
    ''' </summary>
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(56) As Integer
    'Teki1_1_Bw_D_V1_Val1_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_D_V1 Val1 group has the same 57 by 20 shape as Val0 above.
    ''' </summary>
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(56) As Integer
    'Teki1_1_Bw_D_V1_Val2_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_x(56, 19) As Double
    ''' <summary>
    ''' The Bw_D_V1 Val2 group has the same 57 by 20 shape as Val0 above.
    ''' </summary>
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(56) As Integer
    'Teki1_1_Bw_D_V1_Val3_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Val3 exists only for the D side, so Bw_D_V1 has four Val groups while Bw_U_V1 has three.
    ''' </summary>
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val3_0_0_cnt(56) As Integer
    'Teki1_1_Bw_D_V3_Val0_0_0()                          'ｶｳﾝﾄ受取、ｶｳﾝﾄ無視
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' The Bw_D_V3 group has 60 entries per slot, each column being 57 by 60.
    ''' </summary>
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_dy(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_dr(56, 59) As Double
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_acnt(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_stf(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon(56, 59) As Integer '爆発弾
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_Bw_D_V3_Val0_0_0_cnt(56) As Integer

    'Teki1_1_MJ_Bw_D_V1_Val0_0_0()                          'Teki1_1_D_V2_Val0_0_0 の外円になる。
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Like x above, the MJ_Bw_D_V1 columns are 57 by 20.
    ''' </summary>
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dy(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_dr(56, 19) As Double
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_acnt(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_stf(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon(56, 19) As Integer '爆発弾
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '爆発弾の発射数
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_cnt(56) As Integer

    'Teki1_1_BLA_C_V1_Val0_0_0()                          '発射ｶｳﾝﾄ無視
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_x(56, 2)
    ''' <summary>
    ''' Like x above, these BLA arrays have no As clause, so their elements are Object and start as
    ''' Nothing rather than 0. Numeric use goes through late-bound conversion, where Nothing
    ''' converts to 0. Each slot holds three entries (0 to 2).
    ''' </summary>
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_y(56, 2)
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_dx(56, 2)
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_dy(56, 2)
    ''' <summary>
    ''' Unlike the bullet groups, BLA has acnt and acn columns but no dr, drt, stf or bonbon
    ''' columns.
    ''' </summary>
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_acnt(56, 2)
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_acn(56, 2)
    Dim ch_Teki1_1_BLA_C_V1_Val0_0_0_active(56, 2)

    'Item_1                                          'アイテムデータ
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0

    ''' <summary>
    ''' Like x above, the item columns are 57 by 9 (513 entries), giving each enemy slot nine item
    ''' entries at indices 0 to 8. Positions and deltas are Integers.
    ''' </summary>
    Dim ch_Item1_1_x(56, 8) As Integer
    Dim ch_Item1_1_y(56, 8) As Integer
    Dim ch_Item1_1_dx(56, 8) As Integer
    Dim ch_Item1_1_dy(56, 8) As Integer

    ''' <summary>
    ''' Two counters per item entry, with the same 57 by 9 shape as the position columns.
    ''' </summary>
    Dim ch_Item1_1_cnt1_1(56, 8) As Integer
    Dim ch_Item1_1_cn1_1(56, 8) As Integer

    Dim ch_Item1_1_drt1_1(56, 8) As Integer
    ''' <summary>
    ''' The only Double among the item columns, so fractional rotation is kept while drt beside it
    ''' stays an Integer.
    ''' </summary>
    Dim ch_Item1_1_dr1_1(56, 8) As Double
    Dim ch_Item1_1_acnt(56, 8) As Integer
    Dim ch_Item1_1_acn(56, 8) As Integer

    ''' <summary>
    ''' Zero-filled at construction, so no item entry starts with Active set.
    ''' </summary>
    Dim ch_Item1_1_Active(56, 8) As Integer
    ''' <summary>
    ''' A second flag column with the same shape as Active, separate from it, so one entry can carry
    ''' different values in the two flags.
    ''' </summary>
    Dim ch_Item1_1_Active2(56, 8) As Integer

    ''' <summary>
    ''' Two game-over counters kept separately from m_GameTime, both starting at 0.
    ''' </summary>
    Dim ch_GameOver_Scnt As Integer = 0
    Dim ch_GameOver_Scn As Integer = 0

    ''' <summary>
    ''' VB runs the field initializers above (the bitmap, the Random instance and every array
    ''' allocation) right after the implicit base Form constructor and before InitializeComponent in
    ''' this body, so all of that storage already exists when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
