Imports CombatFXVB01

''' <summary>
''' One test for each job of ../shared/JOBS.md, each driving the game through Form1's own handlers.
''' </summary>
Public Class JobTests

    ' Job 1: the title zooms in and out and stage 1 begins on its own at m_GameTime -900.
    <Fact>
    Sub TitlePlaysAndStageOneBegins()
        Dim f = Game.Start()
        Game.Tick(f, 101)
        Assert.Equal(0, Game.Number(f, "m_Back_No"))
        Assert.Same(Game.Field(f, "CanvasWork"), f.BackgroundImage)
        Assert.True(Game.Shown(f, "PicTitleCg01") > 0)

        Game.SetField(f, "m_GameTime", -902)
        Game.Tick(f)
        Assert.Equal(0, Game.Number(f, "m_Back_No"))
        Game.Tick(f)
        Assert.Equal(1, Game.Number(f, "m_Back_No"))
        Assert.Equal(199, Game.Number(f, "m_GameTime"))

        ' Started from another folder, as from a shortcut, Load still reads every picture.
        Dim elsewhere = Game.Start(IO.Path.GetTempPath())
        Assert.NotNull(Game.Control(Of PictureBox)(elsewhere, "PicCdCg15").Image)
    End Sub

    ' Job 2: from m_GameTime -1200 to 200 the arrow keys choose the ship.
    <Fact>
    Sub ArrowKeysChooseTheShipOnTheTitle()
        Dim f = Game.Start()
        Game.KeyDown(f, Keys.Right)
        Assert.Equal(1, Game.Number(f, "m_Jiki_No"))

        Game.SetField(f, "m_GameTime", -1200)
        Game.KeyDown(f, Keys.Right)
        Assert.Equal(2, Game.Number(f, "m_Jiki_No"))
        Game.KeyDown(f, Keys.Up)
        Assert.Equal(3, Game.Number(f, "m_Jiki_No"))
        Game.KeyDown(f, Keys.Left)
        Assert.Equal(1, Game.Number(f, "m_Jiki_No"))
        Game.SetField(f, "m_GameTime", 200)
        Game.KeyDown(f, Keys.Down)
        Assert.Equal(3, Game.Number(f, "m_Jiki_No"))

        Game.SetField(f, "m_GameTime", 201)
        Game.KeyDown(f, Keys.Left)
        Assert.Equal(3, Game.Number(f, "m_Jiki_No"))
    End Sub

    ' Job 3: in play the arrow keys move the ship 20 a tick, and it stays inside the play area.
    <Fact>
    Sub ArrowKeysFlyTheShipInsideThePlayArea()
        Dim f = ShipAt(300, 100, 330)

        Game.KeyDown(f, Keys.Right)
        Game.KeyDown(f, Keys.Up)
        Game.Tick(f)
        Assert.Equal(120, Game.Number(f, "ch_Jiki1_1_Px"))
        Assert.Equal(310, Game.Number(f, "ch_Jiki1_1_Py"))
        Game.KeyUp(f, Keys.Right)
        Game.KeyUp(f, Keys.Up)
        Game.Tick(f)
        Assert.Equal(120, Game.Number(f, "ch_Jiki1_1_Px"))
        Assert.Equal(310, Game.Number(f, "ch_Jiki1_1_Py"))

        Game.KeyDown(f, Keys.Right)
        Game.KeyDown(f, Keys.Down)
        Game.Tick(f, 40)
        Assert.Equal(800, Game.Number(f, "ch_Jiki1_1_Px"))
        Assert.Equal(670, Game.Number(f, "ch_Jiki1_1_Py"))
        Game.KeyUp(f, Keys.Right)
        Game.KeyUp(f, Keys.Down)
        Game.KeyDown(f, Keys.Left)
        Game.KeyDown(f, Keys.Up)
        Game.Tick(f, 60)
        Assert.Equal(0, Game.Number(f, "ch_Jiki1_1_Px"))
        Assert.Equal(0, Game.Number(f, "ch_Jiki1_1_Py"))
    End Sub

    ' Job 4: a held shot key fires; a shot that meets an enemy blows it up and scores.
    <Fact>
    Sub HeldShotKeyFiresAndShotsDestroyEnemies()
        Dim f = FiringAtAnEnemy(300)
        Game.Tick(f, 2)
        Assert.Contains(1, CType(Game.Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()))

        Game.TickUntil(f, Function() Game.Number(f, "ch_Teki1_1_BonBon", 0) = 1, 20)
        Assert.True(Game.Number(f, "m_Score") > 0)
        Game.TickUntil(f, Function() Game.Number(f, "ch_Teki1_1_Active", 0) = 0, 30)
        Assert.Equal(1, Game.Number(f, "m_Gekituisuu"))
    End Sub

    ' Job 5: a stage 1 enemy flies in and fires; its hit blows the ship up and costs a life.
    <Fact>
    Sub EnemiesAndTheirBulletsHitTheShip()
        Dim f = ShipAt(1519, 100, 320)

        Game.Tick(f)
        Assert.Equal(1, Game.Number(f, "ch_Teki1_1_Active", 25))
        Dim entry = Game.Number(f, "ch_Teki1_1_Px", 25)
        Game.TickUntil(f, Function() Game.Number(f, "ch_Teki1_1_U_V1_Val0_0_0_active", 25, 1) = 1, 60)
        Dim bullet = Game.Number(f, "ch_Teki1_1_U_V1_Val0_0_0_x", 25, 1)
        Game.Tick(f)
        Assert.True(Game.Number(f, "ch_Teki1_1_Px", 25) < entry)
        Assert.True(Game.Number(f, "ch_Teki1_1_U_V1_Val0_0_0_x", 25, 1) < bullet)

        Game.TickUntil(f, Function() Game.Number(f, "ch_Jiki1_1_BonBon") = 1, 300)
        Game.TickUntil(f, Function() Game.Number(f, "m_Jiki_Suu") = 9, 30)
    End Sub

    ' Job 6: stage 1 -> 2 -> 3 -> title, each with its music, banners, ranking board and credits.
    <Fact>
    Sub StagesFollowEachOtherWithTheirBannersMusicAndCredits()
        Dim f = Game.Play()
        Game.Tick(f, 2)
        Dim banners = {
            New With {.Time = 400, .Picture = "PicTx1_GameStart00"},
            New With {.Time = 5900, .Picture = "PicTx1_GameWarning00"},
            New With {.Time = 7890, .Picture = "PicTx1_GameClear00"},
            New With {.Time = 8100, .Picture = "PicTx1_ThankYou00"},
            New With {.Time = 8700, .Picture = "PicScoreBana0_1"}}
        For Each banner In banners
            Assert.Equal(0, Game.Shown(f, banner.Picture))
            Game.SetField(f, "m_GameTime", banner.Time - 1)
            Game.Tick(f)
            Assert.True(Game.Shown(f, banner.Picture) > 0, banner.Picture)
        Next

        ' Ranks 21 to 30 go on 500 a rank below rank 20: rank 21 under a score draws what rank 11
        ' draws under a score 5000 lower, so the two lines differ only in the rank's digit.
        Dim rank21 = RankingLine(f, 20000, 750)
        Dim rank11 = RankingLine(f, 15000, 350)
        Dim differ = Enumerable.Range(0, rank21.Width).Where(
            Function(x) Enumerable.Range(0, rank21.Height).Any(
                Function(y) rank21.GetPixel(x, y) <> rank11.GetPixel(x, y))).ToList()
        Assert.InRange(differ.Max() - differ.Min(), 1, 12)

        For stage As Integer = 2 To 3
            Game.SetField(f, "m_GameTime", 9198)
            Game.Tick(f)
            Assert.Equal(stage - 1, Game.Number(f, "m_Back_No"))
            Game.Tick(f)
            Assert.Equal(stage, Game.Number(f, "m_Back_No"))
            Game.Tick(f, 4)
            Assert.Equal(203, Game.Number(f, "m_GameTime"))
        Next

        ' The staff roll starts from the bottom at 410 and climbs one pixel a tick.
        Game.SetField(f, "m_GameTime", 409)
        Game.Tick(f)
        Assert.Equal(820, Game.Number(f, "ch_StaffRoll1_1_Py"))
        Game.Tick(f, 100)
        Assert.Equal(720, Game.Number(f, "ch_StaffRoll1_1_Py"))
        Assert.True(Game.Shown(f, "PicKz_Stf_1_0") > 0)

        Game.SetField(f, "m_GameTime", 3998)
        Game.Tick(f)
        Assert.Equal(3, Game.Number(f, "m_Back_No"))
        Game.Tick(f)
        Assert.Equal(0, Game.Number(f, "m_Back_No"))
        Assert.Equal(-1600, Game.Number(f, "m_GameTime"))
    End Sub

    ' Job 7: "1P SCORE" and "1P HISCORE" are drawn in yellow during play; F5 hides them.
    <Fact>
    Sub ScoreAndHighScoreAreDrawnDuringPlay()
        Dim f = Game.Play()
        Game.Tick(f)
        Assert.True(YellowInScoreLines(f) > 0)
        Game.KeyDown(f, Keys.F5)
        Game.Tick(f)
        Assert.Equal(0, YellowInScoreLines(f))
    End Sub

    ' Job 8: a destroyed enemy drops items that fly to the ship; each pickup scores and, with
    ' speed-up on, adds to the ship's step. With speed-up off a pickup drops the bonus again.
    <Fact>
    Sub ItemsFromDestroyedEnemiesScoreAndSpeedUpTheShip()
        Dim f = FiringAtAnEnemy(1500)
        Game.TickUntil(f, Function() Game.Number(f, "ch_Teki1_1_Active", 0) = 0, 40)
        Game.KeyUp(f, Keys.Space)
        Dim score = Game.Number(f, "m_Score")

        ' Slot 0 on stage 1 with ship 1: each item scores 24 * 1 * 2 * 1 * 1.
        Game.TickUntil(f, Function() Game.Number(f, "m_Itemusuu") > 0, 200)
        Dim items = Game.Number(f, "m_Itemusuu")
        Assert.Equal(score + 48 * items, Game.Number(f, "m_Score"))
        Assert.Equal(items, Game.Number(f, "ch_Item1_1_Jiki1_1_Speed"))
        Dim x = Game.Number(f, "ch_Jiki1_1_Px")
        Game.KeyDown(f, Keys.Right)
        Game.Tick(f)
        Game.KeyUp(f, Keys.Right)
        Assert.Equal(x + 20 + items, Game.Number(f, "ch_Jiki1_1_Px"))

        Game.KeyDown(f, Keys.I)
        Game.TickUntil(f, Function() Game.Number(f, "m_Itemusuu") > items, 200)
        Assert.Equal(0, Game.Number(f, "ch_Item1_1_Jiki1_1_Speed"))
    End Sub

    ' Job 9: with Mouse Play on, the mouse places the ship and each click picks the next shot
    ' and fires.
    <Fact>
    Sub MousePlacesTheShipAndClicksFire()
        Dim f = Game.Play()
        Dim x = Game.Number(f, "ch_Jiki1_1_Px")
        Game.Menu(f, "MousePlayOffToolStripMenuItem")
        MouseMove(f, 500, 300)
        Assert.Equal(x, Game.Number(f, "ch_Jiki1_1_Px"))
        Game.Menu(f, "MousePlayOnToolStripMenuItem")
        MouseMove(f, 500, 300)
        Assert.Equal(410, Game.Number(f, "ch_Jiki1_1_Px"))
        Assert.Equal(280, Game.Number(f, "ch_Jiki1_1_Py"))

        For shot As Integer = 0 To 12
            Game.Run(f, "Form1_Click", f, EventArgs.Empty)
            Assert.Equal(shot Mod 12, Game.Number(f, "ch_Jiki1_1_Shot1_1_No"))
        Next
        Assert.Equal(1, Game.Number(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        Game.Tick(f, 2)
        Assert.Contains(1, CType(Game.Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()))
    End Sub

    ' Job 10: the keyboard commands.
    <Fact>
    Sub KeyboardCommands()
        Dim f = Game.Play()
        Game.KeyDown(f, Keys.T)
        Assert.Equal(0, Game.Number(f, "m_Back_No"))
        Assert.Equal(-1600, Game.Number(f, "m_GameTime"))
        Game.KeyDown(f, Keys.Enter)
        Assert.Equal(1, Game.Number(f, "m_Back_No"))
        Assert.Equal(199, Game.Number(f, "m_GameTime"))

        Dim timer = Game.Control(Of Timer)(f, "Timer1")
        Game.KeyDown(f, Keys.A)
        Assert.True(timer.Enabled)
        Game.KeyDown(f, Keys.S)
        Assert.False(timer.Enabled)

        Dim switches = {
            New With {.Field = "m_SpeedUp_On", .Off = Keys.I, .[On] = Keys.U},
            New With {.Field = "m_Muteki_On", .Off = Keys.P, .[On] = Keys.O},
            New With {.Field = "m_Jiki_Suu_Gage_On", .Off = Keys.F3, .[On] = Keys.F4},
            New With {.Field = "m_Score_On", .Off = Keys.F5, .[On] = Keys.F6},
            New With {.Field = "Tenmetu", .Off = Keys.F9, .[On] = Keys.F10}}
        For Each switch In switches
            Game.KeyDown(f, switch.Off)
            Assert.Equal(0, Game.Number(f, switch.Field))
            Game.KeyDown(f, switch.On)
            Assert.Equal(1, Game.Number(f, switch.Field))
        Next

        Game.KeyDown(f, Keys.F12)
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        Game.KeyDown(f, Keys.F11)
        Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Game.KeyDown(f, Keys.Escape)
        Assert.True(f.IsDisposed)
    End Sub

    ' Job 11: every item of the right-click menu.
    <Fact>
    Sub RightClickMenu()
        Dim f = Game.Play()
        Dim stages = {
            New With {.Item = "Stage2ToolStripMenuItem", .Back = 2, .Time = 199},
            New With {.Item = "StageEiroToolStripMenuItem", .Back = 3, .Time = 199},
            New With {.Item = "StageAllToolStripMenuItem", .Back = 0, .Time = -1600},
            New With {.Item = "Stage1ToolStripMenuItem", .Back = 1, .Time = 199}}
        For Each stage In stages
            Game.Menu(f, stage.Item)
            Assert.Equal(stage.Back, Game.Number(f, "m_Back_No"))
            Assert.Equal(stage.Time, Game.Number(f, "m_GameTime"))
        Next

        Game.Menu(f, "TitleBarOffToolStripMenuItem")
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        Game.Menu(f, "TitleBarOnToolStripMenuItem")
        Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Game.Menu(f, "MousePlayOffToolStripMenuItem")
        Assert.Equal(0, Game.Number(f, "m_Mouse_Play_On"))
        Game.Menu(f, "MousePlayOnToolStripMenuItem")
        Assert.Equal(1, Game.Number(f, "m_Mouse_Play_On"))

        For Each interval In {5, 10, 15, 20, 25, 30, 35, 40, 45, 50, 60, 70, 80, 90, 100}
            Game.Menu(f, "Timer" & interval & "ToolStripMenuItem")
            Assert.Equal(interval, Game.Control(Of Timer)(f, "Timer1").Interval)
        Next
        For Each lives In {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 20, 50, 100, 1000}
            Game.Menu(f, "JikiSuu" & lives & "ToolStripMenuItem")
            Assert.Equal(lives, Game.Number(f, "m_Jiki_Suu"))
        Next
        For shot As Integer = 1 To 12
            Game.SetField(f, "ch_Jiki1_1_Shot1_1_Py_Ft", 0)
            Game.Menu(f, "ShotNo" & shot & "ToolStripMenuItem")
            Assert.Equal(shot - 1, Game.Number(f, "ch_Jiki1_1_Shot1_1_No"))
            Assert.Equal(1, Game.Number(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        Next
        For scroll As Integer = 1 To 3
            Game.Menu(f, "BackScrollNo" & scroll & "ToolStripMenuItem")
            Assert.Equal(scroll - 1, Game.Number(f, "m_Back_Scroll_No"))
        Next

        ' The check boxes start unchecked: the first click checks and sets 1, the next clears.
        Dim toggles = {
            New With {.Item = "ScoreToolStripMenuItem", .Field = "m_Score_On"},
            New With {.Item = "LineGageToolStripMenuItem", .Field = "m_Gage_On"},
            New With {.Item = "JikiSuuGageToolStripMenuItem", .Field = "m_Jiki_Suu_Gage_On"},
            New With {.Item = "StaffRollFrameToolStripMenuItem", .Field = "m_Kz_Staff_Roll_On"},
            New With {.Item = "ShotHahenenToolStripMenuItem", .Field = "m_Teki_Bakuen_On"},
            New With {.Item = "MutekiModeToolStripMenuItem", .Field = "m_Muteki_On"},
            New With {.Item = "JikiSpeedUpToolStripMenuItem", .Field = "m_SpeedUp_On"}}
        For Each toggle In toggles
            Game.SetField(f, toggle.Field, 0)
            Game.Menu(f, toggle.Item)
            Assert.Equal(1, Game.Number(f, toggle.Field))
            Game.Menu(f, toggle.Item)
            Assert.Equal(0, Game.Number(f, toggle.Field))
        Next
        Game.Menu(f, "StopToolStripMenuItem")
        Assert.False(Game.Control(Of Timer)(f, "Timer1").Enabled)
        Game.Menu(f, "StopToolStripMenuItem")
        Assert.True(Game.Control(Of Timer)(f, "Timer1").Enabled)

        Game.Menu(f, "ExitToolStripMenuItem")
        Assert.True(f.IsDisposed)
    End Sub

    ' Job 12: About -> Version No opens the Version1 window with the program's name and version.
    <Fact>
    Sub VersionNoOpensTheVersionWindow()
        Dim f = Game.Start()
        Game.Menu(f, "VersionNoToolStripMenuItem")
        Dim shown = Application.OpenForms.OfType(Of Version1)().Single()
        Dim texts = String.Join(" ", shown.Controls.Cast(Of Control)().Select(Function(c) c.Text))
        Dim info = GetType(Form1).Assembly.GetName()
        Assert.Contains(info.Name, texts)
        Assert.Contains(info.Version.ToString(), texts)
        Game.Control(Of Button)(shown, "ButtonOK").PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Version1)())
    End Sub

    ''' <summary>
    ''' Stage 1 at the given time, the ship at (100, 300) holding Space, and enemy slot 0 standing
    ''' still in its line of fire at (400, 330).
    ''' </summary>
    Private Shared Function FiringAtAnEnemy(time As Integer) As Form1
        Dim f = ShipAt(time, 100, 300)
        Game.SetAt(f, "ch_Teki1_1_Px", 400, 0)
        Game.SetAt(f, "ch_Teki1_1_Py", 330, 0)
        Game.SetAt(f, "ch_Teki1_1_Dx", 0, 0)
        Game.SetAt(f, "ch_Teki1_1_Dy", 0, 0)
        Game.SetAt(f, "ch_Teki1_1_Active", 1, 0)
        Game.KeyDown(f, Keys.Space)
        Return f
    End Function

    ''' <summary>Stage 1 in play at the given time, with the ship at (x, y).</summary>
    Private Shared Function ShipAt(time As Integer, x As Integer, y As Integer) As Form1
        Dim f = Game.Play()
        Game.SetField(f, "m_GameTime", time)
        Game.SetField(f, "ch_Jiki1_1_Px", x)
        Game.SetField(f, "ch_Jiki1_1_Py", y)
        Return f
    End Function

    Private Shared Sub MouseMove(f As Form1, x As Integer, y As Integer)
        Game.Run(f, "Form1_MouseMove", f, New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
    End Sub

    ''' <summary>
    ''' The first line of a ranking board column that starts at x once the board has slid in for
    ''' 250 ticks.
    ''' </summary>
    Private Shared Function RankingLine(f As Form1, score As Integer, x As Integer) As Bitmap
        Game.SetField(f, "m_Score", score)
        Game.SetField(f, "m_GameTime", 8750)
        Dim canvas As New Bitmap(1280, 720)
        Game.Run(f, "Draw_Score_Ranking", canvas)
        Return canvas.Clone(New Rectangle(x, 129, 200, 20), canvas.PixelFormat)
    End Function

    ''' <summary>Pure yellow pixels where DisplayScore1_1_1 writes its two lines.</summary>
    Private Shared Function YellowInScoreLines(f As Form1) As Integer
        Dim canvas = CType(Game.Field(f, "CanvasWork"), Bitmap)
        Dim count = 0
        For x As Integer = 52 To 200
            For y As Integer = 13 To 32
                If canvas.GetPixel(x, y).ToArgb() = Color.Yellow.ToArgb() Then count += 1
            Next
        Next
        Return count
    End Function

End Class
