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
    ''' Makes a Form1 and runs its Load handler from the output folder, where the build puts the
    ''' images and sounds. The timer that Load enables is switched off again, so only the test's
    ''' own Tick calls move the game.
    ''' </summary>
    Function Start() As Form1
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Dim f As New Form1()
        Run(f, "Form1_Load", f, EventArgs.Empty)
        Control(Of Timer)(f, "Timer1").Enabled = False
        Return f
    End Function

    Function Run(f As Form, name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, Members).Invoke(f, args)
    End Function

    Function Field(f As Form, name As String) As Object
        Return f.GetType().GetField(name, Members).GetValue(f)
    End Function

    Function Number(f As Form, name As String) As Integer
        Return CInt(Field(f, name))
    End Function

    Sub SetField(f As Form, name As String, value As Object)
        f.GetType().GetField(name, Members).SetValue(f, value)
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

    Sub KeyDown(f As Form1, key As Keys)
        Run(f, "Form1_KeyDown", f, New KeyEventArgs(key))
    End Sub

    Sub KeyUp(f As Form1, key As Keys)
        Run(f, "Form1_KeyUp", f, New KeyEventArgs(key))
    End Sub

    Sub Menu(f As Form1, name As String)
        Control(Of ToolStripMenuItem)(f, name).PerformClick()
    End Sub

End Module
