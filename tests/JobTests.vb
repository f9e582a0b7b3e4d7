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
        Dim canvas = CType(f.BackgroundImage, Bitmap)
        Assert.NotEqual(Color.Black.ToArgb(), canvas.GetPixel(640, 360).ToArgb())

        Game.SetField(f, "m_GameTime", -902)
        Game.Tick(f)
        Assert.Equal(0, Game.Number(f, "m_Back_No"))
        Game.Tick(f)
        Assert.Equal(1, Game.Number(f, "m_Back_No"))
        Assert.Equal(199, Game.Number(f, "m_GameTime"))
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

End Class
