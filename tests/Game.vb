Imports System.IO
Imports System.Reflection
Imports CombatFXVB01

' Every test drives Windows Forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a Form1 the way the running program does: Form1_Load once, then the timer, key, mouse
''' and menu handlers. Form1's members are Private, so they are reached through reflection.
''' </summary>
Module Game

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>
    ''' Makes a Form1 and runs its Load handler from the given folder, by default the output
    ''' folder, where the build puts the images and sounds. The timer that Load enables is switched
    ''' off again, so only the test's own Tick calls move the game.
    ''' </summary>
    Function Start(Optional folder As String = Nothing) As Form1
        Directory.SetCurrentDirectory(If(folder, AppDomain.CurrentDomain.BaseDirectory))
        Dim f As New Form1()
        Run(f, "Form1_Load", f, EventArgs.Empty)
        Control(Of Timer)(f, "Timer1").Enabled = False
        Return f
    End Function

    ''' <summary>Enter jumps to stage 1; two ticks later play is open, at m_GameTime 201.</summary>
    Function Play() As Form1
        Dim f = Start()
        KeyDown(f, Keys.Enter)
        Tick(f, 2)
        Return f
    End Function

    Function Run(f As Form, name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, Members).Invoke(f, args)
    End Function

    Function Field(f As Form, name As String) As Object
        Return f.GetType().GetField(name, Members).GetValue(f)
    End Function

    ''' <summary>A number field, or one element of an array field, rounded to an Integer.</summary>
    Function Number(f As Form, name As String, ParamArray index() As Integer) As Integer
        Dim value = Field(f, name)
        If index.Length > 0 Then value = CType(value, Array).GetValue(index)
        Return CInt(value)
    End Function

    Sub SetField(f As Form, name As String, value As Object)
        f.GetType().GetField(name, Members).SetValue(f, value)
    End Sub

    Sub SetAt(f As Form, name As String, value As Object, ParamArray index() As Integer)
        Dim items = CType(Field(f, name), Array)
        items.SetValue(Convert.ChangeType(value, items.GetType().GetElementType()), index)
    End Sub

    ''' <summary>A designer control; WithEvents fields are properties.</summary>
    Function Control(Of T)(f As Form, name As String) As T
        Return CType(f.GetType().GetProperty(name, Members).GetValue(f), T)
    End Function

    Sub Tick(f As Form1, Optional times As Integer = 1)
        For i As Integer = 1 To times
            Run(f, "Timer1_Tick", f, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Ticks until the condition holds, failing after the given number of ticks.</summary>
    Sub TickUntil(f As Form1, condition As Func(Of Boolean), limit As Integer)
        For i As Integer = 1 To limit
            Tick(f)
            If condition() Then Return
        Next
        Assert.Fail("not reached in " & limit & " ticks")
    End Sub

    Sub KeyDown(f As Form1, key As Keys)
        Run(f, "Form1_KeyDown", f, New KeyEventArgs(key))
    End Sub

    Sub KeyUp(f As Form1, key As Keys)
        Run(f, "Form1_KeyUp", f, New KeyEventArgs(key))
    End Sub

    Function Menu(f As Form1, name As String) As ToolStripMenuItem
        Dim item = Control(Of ToolStripMenuItem)(f, name)
        item.PerformClick()
        Return item
    End Function

    ''' <summary>
    ''' How many points of a 10-pixel grid on the canvas show the colour of a picture, which the
    ''' placeholder art draws in one colour.
    ''' </summary>
    Function Shown(f As Form1, picture As String) As Integer
        Dim colour = CType(Control(Of PictureBox)(f, picture).Image, Bitmap).GetPixel(0, 0).ToArgb()
        Dim canvas = CType(Field(f, "CanvasWork"), Bitmap)
        Dim count = 0
        For x As Integer = 0 To canvas.Width - 1 Step 10
            For y As Integer = 0 To canvas.Height - 1 Step 10
                If canvas.GetPixel(x, y).ToArgb() = colour Then count += 1
            Next
        Next
        Return count
    End Function

End Module
