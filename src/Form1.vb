' Declares part of a Windows Forms window class as a set of compile-time limits, integer state
' fields and picture-box controls, with no methods of its own here. The Private Integer fields
' hold per-instance values that start at zero until other parts of the partial class assign them,
' while the Const values are fixed and substituted wherever they are referenced. The picture boxes
' are declared WithEvents, so any method in the class that names one of them in a Handles clause
' is wired to that control's events whenever the field is assigned. Because the class is Partial,
' this declaration merges with the class's other parts into one type, so every member here is
' state shared by all of them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Private constants are fixed at 1280 and 720. Being Const, they cannot be reassigned at
    ''' run time, and each use is replaced by the literal value when compiled.
    ''' </summary>
    Private Const B1280 As Integer = 1280
    Private Const B720 As Integer = 720
    Private Const ch_Back1_0_0_O_B00_MAX As Integer = 8
    ''' <summary>
    ''' Every field in this run is a plain Integer with no initializer, so each new form instance
    ''' starts with all of them at 0. Nothing in the declaration limits their range beyond the
    ''' Integer type.
    ''' </summary>
    Private ch_Jiki1_1_Px As Integer
    Private ch_Jiki1_1_Py As Integer
    Private ch_Jiki1_1_Dx As Integer
    Private ch_Jiki1_1_Dy As Integer
    Private ch_Jiki1_1_Sx1_1 As Integer
    Private ch_Jiki1_1_Sx1_2 As Integer
    Private ch_Jiki1_1_Sy1_1 As Integer
    Private ch_Jiki1_1_Sy1_2 As Integer
    Private ch_Jiki1_1_BkfCt1_1 As Integer
    Private ch_Jiki1_1_BkfCnt1_1 As Integer
    Private ch_Jiki1_1_BkfCt1_2 As Integer
    Private ch_Jiki1_1_BkfCnt1_2 As Integer
    Private ch_Jiki1_1_BonBon As Integer
    Private ch_Jiki1_1_BonBon_Cnt As Integer
    Private ch_Jiki1_1_BonBon2 As Integer
    Private ch_Jiki1_1_BonBon2_Cnt As Integer
    Private ch_Jiki1_1_Acnt As Integer
    Private ch_Jiki1_1_Acn As Integer
    Private ch_Jiki1_1_Bmnt As Integer
    Private ch_Jiki1_1_Bmn As Integer
    Private ch_Jiki1_1_Active As Integer
    Private ch_Jiki1_1_Shot1_1_Py_Ft As Integer
    Private ch_Jiki1_1_Shot1_1_Py_St As Integer
    ''' <summary>
    ''' The limits named _MAX are Private Const Integers, so changing one affects only code inside
    ''' this class, which picks up the new value on the next build.
    ''' </summary>
    Private Const ch_Jiki1_1_Shot1_1_MAX As Integer = 349
    Private Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 7
    Private Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128
    Private ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    Private Const ch_Teki1_1_MAX As Integer = 56
    Private Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    ''' <summary>
    ''' Most limits in this group come in a few repeated sizes, each one less than a multiple of 20.
    ''' For example, 39 is 2 times 20 minus 1, and 139 is 7 times 20 minus 1.
    ''' </summary>
    Private Const ch_Teki1_1_U_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_C_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_MJ_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_U_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_MJ_U_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_D_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_MJ_D_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_AS_D_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_MJ_AS_D_V2_Val0_0_0_MAX As Integer = 39
    Private Const ch_Teki1_1_U_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_C_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_D_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_MJ_U_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_MJ_D_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_AS_D_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_MJ_AS_D_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_C_V5_Val0_0_0_MAX As Integer = 99
    Private Const ch_Teki1_1_D_V5_Val0_0_0_MAX As Integer = 99
    Private Const ch_Teki1_1_MJ_U_V5_Val0_0_0_MAX As Integer = 99
    Private Const ch_Teki1_1_C_V7_Val0_0_0_MAX As Integer = 139
    Private Const ch_Teki1_1_D_V7_Val0_0_0_MAX As Integer = 139
    Private Const ch_Teki1_1_MJ_U_V7_Val0_0_0_MAX As Integer = 139
    Private Const ch_Teki1_1_MJ_C_V7_Val0_0_0_MAX As Integer = 139
    Private Const ch_Teki1_1_Hou_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Hou_U_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Hou_C_V1_Val0_0_0_MAX As Integer = 19
    ''' <summary>
    ''' The 107 and 35 limits follow a different step: 107 is 108 minus 1, and 35 is 36 minus 1.
    ''' </summary>
    Private Const ch_Teki1_1_Hou_En_C_V18_108_Val0_0_0_MAX As Integer = 107
    Private Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35
    Private Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35
    Private Const ch_Teki1_1_V18_108_En_U_Val0_0_0_MAX As Integer = 107
    Private Const ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX As Integer = 107
    Private Const ch_Teki1_1_V18_108_En_D_Val0_0_0_MAX As Integer = 107
    Private Const ch_Teki1_1_MJ_V18_108_En_U_Val0_0_0_MAX As Integer = 107
    Private Const ch_Teki1_1_Gw_U_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Gw_U_V1_Val1_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Gw_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Gw_D_V1_Val1_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_U_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_D_V1_Val3_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_Bw_D_V3_Val0_0_0_MAX As Integer = 59
    Private Const ch_Teki1_1_MJ_Bw_D_V1_Val0_0_0_MAX As Integer = 19
    Private Const ch_Teki1_1_BLA_L_V1_Val0_0_0_MAX As Integer = 2
    Private Const ch_Item1_1_MAX As Integer = 8
    ''' <summary>
    ''' These four Integer fields are separate from the earlier block of state and likewise start at
    ''' 0.
    ''' </summary>
    Private ch_StaffRoll1_1_Px As Integer
    Private ch_StaffRoll1_1_Py As Integer
    Private ch_StaffRoll1_1_Dx As Integer
    Private ch_StaffRoll1_1_Dy As Integer
    ''' <summary>
    ''' This field holds Nothing until it is assigned. Because it is typed as the IContainer
    ''' interface, any container implementation can be stored in it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets code anywhere in the same assembly read or replace these controls.
    ''' Because each field is WithEvents, replacing a control detaches the Handles-based handlers
    ''' from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PicZak1_1_0_Val02 As PictureBox
    Friend WithEvents PicZak1_1_1_Val01 As PictureBox
    Friend WithEvents PicZak1_1_4_Val00 As PictureBox
    Friend WithEvents PicZak1_1_3_Val00 As PictureBox
    Friend WithEvents PicZak1_1_3_Val01 As PictureBox
    Friend WithEvents PicZak1_1_4_Val01 As PictureBox
    Friend WithEvents PicSt2_Sfs0_0 As PictureBox
    Friend WithEvents PicSt2_Sfs0_1 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2 As PictureBox
    Friend WithEvents PicSt2_Sfs0_3 As PictureBox
    Friend WithEvents PicSt2_Sfs0_1_Bkf00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2_Bkf00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_0_Val00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_1_Val00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2_Val00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_0_Val01 As PictureBox
    Friend WithEvents PicSt2_Sfs0_0_Val02 As PictureBox
    Friend WithEvents PicSt2_Sfs0_1_Val01 As PictureBox
    Friend WithEvents PicSt2_Sfs0_1_Val02 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2_Val01 As PictureBox
    Friend WithEvents PicSt2_Sfs0_3_Val00 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2_Val02 As PictureBox
    Friend WithEvents PicSt2_Sfs0_2_Val03 As PictureBox
    ''' <summary>
    ''' The seven picture boxes numbered 0 to 6 are separate fields rather than an array, so code
    ''' must name each one directly to reach it.
    ''' </summary>
    Friend WithEvents PicSt2_Zak12_Robo0_0 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_1 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_2 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_3 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_4 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_5 As PictureBox
    Friend WithEvents PicSt2_Zak12_Robo0_6 As PictureBox

End Class
