Imports System.Reflection
Imports CombatFXVB01

''' <summary>
''' The rules the jobs rest on: the high score, restarts, menu groups, firing, lives and music.
''' </summary>
Public Class RuleTests

    ' The high score takes the best score, including points added on the same tick, and stage 1
    ' clearing the score after T leaves it.
    <Fact>
    Sub HighScoreKeepsTheBestScoreAfterARestart()
        Dim f = Game.Play()
        ' An enemy whose explosion ends on the next tick.
        For Each pair In {("ch_Teki1_1_Active", 1), ("ch_Teki1_1_BonBon", 1), ("ch_Teki1_1_BonBon_Cnt", 21),
                          ("ch_Teki1_1_Px", 300), ("ch_Teki1_1_Py", 300)}
            Game.SetAt(f, pair.Item1, pair.Item2, 0)
        Next
        Game.Tick(f)
        Dim best = Game.Number(f, "m_Score")
        Assert.True(best > 0)
        Assert.Equal(best, Game.Number(f, "m_HiScore"))

        Game.KeyDown(f, Keys.T)
        Game.SetField(f, "m_GameTime", -901)
        Game.Tick(f, 3)
        Assert.Equal(201, Game.Number(f, "m_GameTime"))
        Assert.Equal(0, Game.Number(f, "m_Score"))
        Assert.Equal(best, Game.Number(f, "m_HiScore"))

        Game.SetField(f, "m_Score", best - 1)
        Game.Tick(f)
        Assert.Equal(best, Game.Number(f, "m_HiScore"))
    End Sub

    ' A restart clears every enemy, enemy bullet and item still in flight.
    <Fact>
    Sub RestartClearsEveryEnemyBulletPool()
        Dim f = Game.Play()
        Dim pools = GetType(Form1).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
            Where(Function(p) (p.Name.StartsWith("ch_Teki1_1_") AndAlso p.Name.EndsWith("_active")) OrElse
                              p.Name = "ch_Teki1_1_Active" OrElse p.Name = "ch_Item1_1_Active").
            Select(Function(p) p.Name).ToList()
        Assert.True(pools.Count > 40)
        For Each pool In pools
            Dim slots = CType(Game.Field(f, pool), Array)
            Game.SetAt(f, pool, 1, New Integer(slots.Rank - 1) {})
        Next

        Game.KeyDown(f, Keys.T)
        For Each pool In pools
            Assert.True(CType(Game.Field(f, pool), Array).Cast(Of Integer)().All(Function(a) a = 0), pool)
        Next
    End Sub

    ' Each menu group keeps at most one item checked; clicking the checked item again clears it
    ' and keeps the setting.
    <Fact>
    Sub MenuGroupsKeepOneItemChecked()
        Dim f = Game.Play()
        Dim groups As String()() = {
            New String() {"Stage2", "StageEiro", "StageAll", "Stage1"},
            New String() {"TitleBarOff", "TitleBarOn"},
            New String() {"MousePlayOff", "MousePlayOn"},
            New String() {"Timer5", "Timer10", "Timer15", "Timer20", "Timer25", "Timer30", "Timer35", "Timer40",
             "Timer45", "Timer50", "Timer60", "Timer70", "Timer80", "Timer90", "Timer100"},
            New String() {"JikiSuu1", "JikiSuu2", "JikiSuu3", "JikiSuu4", "JikiSuu5", "JikiSuu6", "JikiSuu7",
             "JikiSuu8", "JikiSuu9", "JikiSuu10", "JikiSuu20", "JikiSuu50", "JikiSuu100", "JikiSuu1000"},
            New String() {"ShotNo1", "ShotNo2", "ShotNo3", "ShotNo4", "ShotNo5", "ShotNo6", "ShotNo7", "ShotNo8",
             "ShotNo9", "ShotNo10", "ShotNo11", "ShotNo12"},
            New String() {"BackScrollNo1", "BackScrollNo2", "BackScrollNo3"}}
        For Each group In groups
            For Each clicked In group
                Game.Menu(f, clicked & "ToolStripMenuItem")
                For Each item In group
                    Assert.Equal(item = clicked, Game.Control(Of ToolStripMenuItem)(f, item & "ToolStripMenuItem").Checked)
                Next
            Next
        Next

        Game.Menu(f, "Timer40ToolStripMenuItem")
        Assert.False(Game.Menu(f, "Timer40ToolStripMenuItem").Checked)
        Assert.Equal(40, Game.Control(Of Timer)(f, "Timer1").Interval)
        Assert.False(Game.Menu(f, "JikiSuu1000ToolStripMenuItem").Checked)
        Assert.Equal(1000, Game.Number(f, "m_Jiki_Suu"))
    End Sub

    ' Each shot key picks its shot while held; no shot leaves once it is released.
    <Fact>
    Sub ShotsFireOnlyWhileTheKeyIsHeld()
        Dim f = Game.Play()
        Game.SetField(f, "m_GameTime", 300)
        Dim shotKeys = {Keys.Space, Keys.V, Keys.B, Keys.N, Keys.M, Keys.D, Keys.F, Keys.G, Keys.H, Keys.J, Keys.K, Keys.L}
        For shot As Integer = 0 To 11
            Game.KeyDown(f, shotKeys(shot))
            Assert.Equal(shot, Game.Number(f, "ch_Jiki1_1_Shot1_1_No"))
            Assert.Equal(1, Game.Number(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
            Game.KeyUp(f, shotKeys(shot))
            Assert.Equal(0, Game.Number(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        Next

        Game.KeyDown(f, Keys.Space)
        Game.Tick(f, 60)
        Assert.Contains(1, CType(Game.Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()))
        Game.KeyUp(f, Keys.Space)
        Game.Tick(f, 60)
        Assert.DoesNotContain(1, CType(Game.Field(f, "ch_Jiki1_1_Shot1_1_Active"), Integer()))
    End Sub

    ' With Muteki on a hit costs no life; with it off the same hit costs one.
    <Fact>
    Sub MutekiKeepsTheLives()
        Dim f = Game.Play()
        Game.KeyDown(f, Keys.O)
        Game.SetField(f, "ch_Jiki1_1_BonBon", 1)
        Game.Tick(f, 30)
        Assert.Equal(10, Game.Number(f, "m_Jiki_Suu"))
        Game.KeyDown(f, Keys.P)
        Game.Tick(f, 30)
        Assert.Equal(9, Game.Number(f, "m_Jiki_Suu"))
    End Sub

    ' Losing the last life shows GAME OVER, then the lives refill to 10 and the ship comes back.
    <Fact>
    Sub LivesRefillAfterGameOver()
        Dim f = Game.Play()
        Game.Menu(f, "JikiSuu1ToolStripMenuItem")
        Game.SetField(f, "ch_Jiki1_1_BonBon", 1)
        Game.TickUntil(f, Function() Game.Number(f, "m_Jiki_Suu") = 0, 30)
        Assert.Equal(2, Game.Number(f, "ch_Jiki1_1_Active"))
        Game.Tick(f, 100)
        Assert.True(Game.Shown(f, "PicTx1_GameOver00") > 0)
        Game.TickUntil(f, Function() Game.Number(f, "m_Jiki_Suu") = 10, 100)
        Assert.Equal(1, Game.Number(f, "ch_Jiki1_1_Active"))
    End Sub

    ' Each stage starts its own track, looping, at m_GameTime 203.
    <Fact>
    Sub StageMusicStartsAtTick203()
        Dim f = Game.Play()
        Dim tracks = {
            New With {.Item = "Stage2ToolStripMenuItem", .Track = "sound/SoundBgm02.wav"},
            New With {.Item = "StageEiroToolStripMenuItem", .Track = "sound/SoundBgm04.wav"},
            New With {.Item = "Stage1ToolStripMenuItem", .Track = "sound/SoundBgm01.wav"}}
        For Each stage In tracks
            Game.Menu(f, stage.Item)
            Game.Tick(f, 3)
            Assert.Equal(202, Game.Number(f, "m_GameTime"))
            Assert.NotEqual(stage.Track, Playing())
            Game.Tick(f)
            Assert.Equal(stage.Track, Playing())
        Next
    End Sub

    ''' <summary>The file that the game's My.Computer.Audio was last asked to play.</summary>
    Private Shared Function Playing() As String
        Dim project = GetType(Form1).Assembly.GetType("CombatFXVB01.My.MyProject")
        Dim computer = project.GetProperty("Computer", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim audio As Object = CType(computer, Microsoft.VisualBasic.Devices.Computer).Audio
        Dim player = audio.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
            Single(Function(p) p.FieldType Is GetType(Media.SoundPlayer)).GetValue(audio)
        Return CType(player, Media.SoundPlayer)?.SoundLocation
    End Function

End Class
