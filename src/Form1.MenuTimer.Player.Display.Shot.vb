' Keeps several form fields in step with checkable menu items: Timer1's tick interval, the count
' in m_Jiki_Suu, three on/off display flags, and the shot index in ch_Jiki1_1_Shot1_1_No. The
' grouped handlers read the clicked item's Checked state and copy a fixed value into the matching
' field only when that item is checked. They then clear Checked on the other items of the group,
' so each group acts like a set of radio buttons. The display toggles have no group and just turn
' Checked into a 1 or 0 flag. The handlers share only these form fields, so the last checked item
' of a group decides the value in use.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Timerイベント





    Private Sub Timer15ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer15ToolStripMenuItem.Click
        ' The handler tests Checked instead of assuming the click selected the item, so a click
        ' that leaves the item unchecked does not change Timer1. With 15 the timer fires about
        ' every 15 milliseconds, roughly 1000 / 15 ≈ 66.7 ticks per second.
        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If

        ' The other fourteen interval items are cleared even when the clicked item ended up
        ' unchecked. In that case no interval item stays checked, while Timer1 keeps its previous
        ' interval. Setting Checked in code does not raise Click, so these assignments never run
        ' the other handlers.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Same pattern as the 15 handler, but for 20. The value written to Interval is the number in
    ''' the item's name, and the item is left out of its own clear list.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked = True Then
            ' 20 gives 1000 / 20 = 50 ticks per second, if Timer1 keeps up with the interval.
            Timer1.Interval = 20
        End If

        ' This list must name every interval item except Timer20. An item added to the menu has to
        ' be added here and to every sibling handler, or two items could show as checked at once.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Selecting 25 sets Timer1 to 40 ticks per second (1000 / 25).
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If

        ' As in the other interval handlers, Checked is cleared on the remaining items whether or
        ' not the item for 25 is still checked.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' At 30 the rate is about 33.3 ticks per second, half the rate of the 15 setting.
    ''' </summary>
    Private Sub Timer30ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If

        ' Items with a smaller and a larger interval are both cleared, so the rule is one checked
        ' item per group, not any order between values.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 35, Timer1 ticks about 28.6 times per second (1000 / 35).
    ''' </summary>
    Private Sub Timer35ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If

        ' The clear list skips only Timer35, which keeps whatever Checked state the click left it
        ' in.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 40, Timer1 ticks 25 times per second.
    ''' </summary>
    Private Sub Timer40ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If

        ' Fourteen items are cleared here, matching the list in each other interval handler shown.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 45, Timer1 ticks about 22.2 times per second (1000 / 45).
    ''' </summary>
    Private Sub Timer45ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If

        ' Only the clicked item's own Checked state is read; the states being cleared are not
        ' checked first.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 50, Timer1 ticks 20 times per second, a third of the rate of the 15 setting.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If

        ' Clearing an item that is already unchecked leaves it unchanged, so this step does the
        ' same work whichever item was checked before.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The step between choices widens here, from 5 to 10. With 60, Timer1 ticks about 16.7 times
    ''' per second.
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer60ToolStripMenuItem.Click
        If Timer60ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 60
        End If

        ' Timer60 is the only interval item not named in this list.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 70, Timer1 ticks about 14.3 times per second (1000 / 70).
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer70ToolStripMenuItem.Click
        If Timer70ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 70
        End If

        ' Every sibling except Timer70 is set unchecked, keeping at most one interval item
        ' checked.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 80, Timer1 ticks 12.5 times per second.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer80ToolStripMenuItem.Click
        If Timer80ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 80
        End If

        ' Same clear list as the sibling handlers, minus Timer80.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' With 90, Timer1 ticks about 11.1 times per second (1000 / 90).
    ''' </summary>
    Private Sub Timer90ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer90ToolStripMenuItem.Click
        If Timer90ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 90
        End If

        ' Timer90 is left out so the click's own Checked state survives this step.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 100 is the largest interval these handlers set, giving 10 ticks per second, so the game is
    ''' at its slowest here.
    ''' </summary>
    Private Sub Timer100ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Timer100ToolStripMenuItem.Click
        If Timer100ToolStripMenuItem.Checked = True Then
            ' Interval is only assigned when the item is checked, so unchecking 100 keeps Timer1
            ' running at 100.
            Timer1.Interval = 100
        End If

        ' The clear list covers all the other interval items, from 5 through 90, keeping the group
        ' down to one checked item.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
    End Sub





    ''' <summary>
    ''' Chooses the value stored in m_Jiki_Suu from a fixed set: 1 to 10, 20, 50, 100 and 1000. As
    ''' with the interval menu, the field is written only when the clicked item is checked.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        If JikiSuu1ToolStripMenuItem.Checked = True Then
            ' 1 is the smallest value any of these handlers stores in m_Jiki_Suu.
            m_Jiki_Suu = 1
        End If

        ' The other twelve items of this group are unchecked. If the click left this item
        ' unchecked too, no item shows as checked and m_Jiki_Suu keeps its old value.
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 2 in m_Jiki_Suu when its item is checked; otherwise the field is left as it was.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 2
        End If

        ' Clears every item of the group except JikiSuu2, including the jumps to 20, 50, 100 and
        ' 1000.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 3 only when the item is checked after the click, so repeated clicks that toggle it
    ''' off do nothing to the field.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 3
        End If

        ' Same twelve-item clear list as the sibling handlers, without JikiSuu3.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 4 when checked; the value written always equals the number in the item's name.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 4
        End If

        ' Keeps at most one JikiSuu item checked by clearing all the others.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 5 in m_Jiki_Suu when its item is checked.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5
        End If

        ' A new item in this group must be added to this list and to every other JikiSuu handler
        ' to keep the one-checked rule.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 6 when checked; nothing else reads or changes m_Jiki_Suu in this code.
    ''' </summary>
    Private Sub JikiSuu6ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu6ToolStripMenuItem.Click
        If JikiSuu6ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 6
        End If

        ' Clears JikiSuu1 to 5 and 7 upward, leaving JikiSuu6's state as the click left it.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 7 in m_Jiki_Suu when its item is checked.
    ''' </summary>
    Private Sub JikiSuu7ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu7ToolStripMenuItem.Click
        If JikiSuu7ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 7
        End If

        ' All twelve other items are cleared whether or not JikiSuu7 ended up checked.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 8 when checked.
    ''' </summary>
    Private Sub JikiSuu8ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu8ToolStripMenuItem.Click
        If JikiSuu8ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 8
        End If

        ' Setting Checked in code does not raise Click, so clearing these items cannot overwrite
        ' m_Jiki_Suu through their handlers.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 9 when checked, the last value in the run of consecutive numbers.
    ''' </summary>
    Private Sub JikiSuu9ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu9ToolStripMenuItem.Click
        If JikiSuu9ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 9
        End If

        ' Same clear list without JikiSuu9.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 10 when checked; after this value the choices grow in larger steps.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If

        ' Clears the single-digit items and the larger values 20, 50, 100 and 1000.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 20 when checked, double the 10 setting.
    ''' </summary>
    Private Sub JikiSuu20ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu20ToolStripMenuItem.Click
        If JikiSuu20ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 20
        End If

        ' Every item except JikiSuu20 is unchecked.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 50 when checked.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If

        ' Clears the twelve other JikiSuu items.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 100 when checked.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If

        ' Same clear pattern, leaving only JikiSuu100 untouched.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Stores 1000, the largest value in the group, when the item is checked.
    ''' </summary>
    Private Sub JikiSuu1000ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        If JikiSuu1000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1000
        End If

        ' Clears JikiSuu1 through JikiSuu100, so 1000 cannot show as checked alongside any of
        ' them.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' An independent toggle with no group to clear. m_Score_On follows the item's Checked state as
    ''' 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub ScoreToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScoreToolStripMenuItem.Click
        If ScoreToolStripMenuItem.Checked = True Then
            m_Score_On = 1
        End If
        ' The two tests cover both Boolean states, so every click writes exactly one of 1 or 0 and
        ' the flag always matches the menu after a click.
        If ScoreToolStripMenuItem.Checked = False Then
            m_Score_On = 0
        End If
    End Sub
    ''' <summary>
    ''' Turns LineGage's Checked state into m_Gage_On, 1 when checked and 0 when not, using the same
    ''' two-test pattern as the score toggle.
    ''' </summary>
    Private Sub LineGageToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LineGageToolStripMenuItem.Click
        If LineGageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
        End If
        If LineGageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If
    End Sub
    ''' <summary>
    ''' Turns JikiSuuGage's Checked state into m_Jiki_Suu_Gage_On as 1 or 0. Like the other toggles,
    ''' it changes nothing else in the menu.
    ''' </summary>
    Private Sub JikiSuuGageToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles JikiSuuGageToolStripMenuItem.Click
        If JikiSuuGageToolStripMenuItem.Checked = True Then
            m_Jiki_Suu_Gage_On = 1
        End If
        If JikiSuuGageToolStripMenuItem.Checked = False Then
            m_Jiki_Suu_Gage_On = 0
        End If
    End Sub

    ''' <summary>
    ''' Selects the shot kind. The value stored in ch_Jiki1_1_Shot1_1_No is the item's number minus
    ''' one, so ShotNo1 stores 0.
    ''' </summary>
    Private Sub ShotNo1ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ShotNo1ToolStripMenuItem.Click
        If ShotNo1ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 0
            ' ch_Jiki1_1_Shot1_1_Py_Ft is set to 1 together with the index on every checked
            ' selection; these handlers never set it back to 0.
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If
        ' Clears the other eleven shot items, ShotNo2 through ShotNo12, so at most one shot item
        ' stays checked. Clearing them in code does not fire their Click handlers.
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' ShotNo2 stores index 1, following the number-minus-one rule, and sets
    ''' ch_Jiki1_1_Shot1_1_Py_Ft to 1.
    ''' </summary>
    Private Sub ShotNo2ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ShotNo2ToolStripMenuItem.Click
        If ShotNo2ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 1
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If
        ' Same eleven-item clear, skipping ShotNo2.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' ShotNo3 stores index 2. If the click leaves the item unchecked, neither field changes but
    ''' the other items are still cleared.
    ''' </summary>
    Private Sub ShotNo3ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ShotNo3ToolStripMenuItem.Click
        If ShotNo3ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 2
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If
        ' Every shot item except ShotNo3 is set unchecked.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' ShotNo4 stores index 3 (4 − 1) and sets ch_Jiki1_1_Shot1_1_Py_Ft to 1, like the three
    ''' handlers above it.
    ''' </summary>
    Private Sub ShotNo4ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ShotNo4ToolStripMenuItem.Click
        If ShotNo4ToolStripMenuItem.Checked = True Then
            ch_Jiki1_1_Shot1_1_No = 3
            ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If
        ' Clears ShotNo1 to ShotNo3 and ShotNo5 to ShotNo12, leaving ShotNo4 as the click left it.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False
    End Sub

End Class
