' Menu click handlers copy each menu item's check state into form-level fields, and one handler
' pauses or resumes Timer1. Shot items 5 to 12 and the three back-scroll items act as radio
' groups: the clicked item writes its zero-based index into a shared field, then clears every
' sibling's check mark. The other items are independent toggles, each mirrored into a 0/1 integer
' flag, and one opens Version1. The values are written only on the click, so other code sees a
' change only after the matching handler runs. Dispose releases the designer's components
' container before the base form is disposed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form





    'Windows フォーム デザイナーで必要です。


    Private Sub ShotNo5ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo5ToolStripMenuItem.Click

        ' The index is written only if the item is checked when the handler runs; otherwise the
        ' field keeps its earlier value. Item N stores N-1, so ShotNo5 stores 4. The flag
        ' ch_Jiki1_1_Shot1_1_Py_Ft is set to 1 along with the index, in the same way in every shot
        ' handler.
        If (ShotNo5ToolStripMenuItem.Checked = True) Then
            ch_Jiki1_1_Shot1_1_No = 4 : ch_Jiki1_1_Shot1_1_Py_Ft = 1
        End If

        ' The siblings are cleared whether or not the clicked item is checked. If the item ends up
        ' unchecked, no shot item shows a check, but the field still holds the last index stored.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the ShotNo5 handler. Item 6 stores index 5 and clears the other
    ''' eleven shot items.
    ''' </summary>
    Private Sub ShotNo6ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo6ToolStripMenuItem.Click

        If (ShotNo6ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 5 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If


        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 7 stores index 6. When adding a new shot item, every existing handler's clearing list
    ''' also needs the new item, or two items can stay checked at once.
    ''' </summary>
    Private Sub ShotNo7ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo7ToolStripMenuItem.Click

        If (ShotNo7ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 6 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 8 stores index 7. Each handler clears every shot item except itself, which is what
    ''' keeps at most one item checked.
    ''' </summary>
    Private Sub ShotNo8ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo8ToolStripMenuItem.Click

        If (ShotNo8ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 7 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 9 maps to index 8 by the same N-1 rule.
    ''' </summary>
    Private Sub ShotNo9ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo9ToolStripMenuItem.Click

        If (ShotNo9ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 8 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 10 maps to index 9. Its clearing list skips only ShotNo10 itself.
    ''' </summary>
    Private Sub ShotNo10ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo10ToolStripMenuItem.Click

        If (ShotNo10ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 9 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False

        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 11 maps to index 10.
    ''' </summary>
    Private Sub ShotNo11ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo11ToolStripMenuItem.Click

        If (ShotNo11ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 10 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False

        ShotNo12ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 12 maps to index 11, the highest index these handlers write.
    ''' </summary>
    Private Sub ShotNo12ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotNo12ToolStripMenuItem.Click

        If (ShotNo12ToolStripMenuItem.Checked = True) Then

            ch_Jiki1_1_Shot1_1_No = 11 : ch_Jiki1_1_Shot1_1_Py_Ft = 1

        End If

        ShotNo1ToolStripMenuItem.Checked = False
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

    End Sub

    ''' <summary>
    ''' The check mark maps to the opposite timer state: checked disables Timer1 and unchecked
    ''' enables it. The two conditions are mutually exclusive, so exactly one branch runs on each
    ''' click.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles StopToolStripMenuItem.Click

        If (StopToolStripMenuItem.Checked = True) Then

            Timer1.Enabled = False

        End If

        If (StopToolStripMenuItem.Checked = False) Then

            Timer1.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Writes 1 to m_Kz_Staff_Roll_On when checked and 0 when unchecked, so the flag tracks the
    ''' menu state after every click.
    ''' </summary>
    Private Sub StaffRollFrameToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles StaffRollFrameToolStripMenuItem.Click

        If (StaffRollFrameToolStripMenuItem.Checked = True) Then

            m_Kz_Staff_Roll_On = 1

        End If

        If (StaffRollFrameToolStripMenuItem.Checked = False) Then

            m_Kz_Staff_Roll_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Mirrors this item into m_Teki_Bakuen_On as 1 or 0. Code reading the flag should test for 1
    ''' or 0 rather than for a Boolean.
    ''' </summary>
    Private Sub ShotHahenenToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles ShotHahenenToolStripMenuItem.Click

        If (ShotHahenenToolStripMenuItem.Checked = True) Then

            m_Teki_Bakuen_On = 1

        End If

        If (ShotHahenenToolStripMenuItem.Checked = False) Then

            m_Teki_Bakuen_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Muteki_On. The value changes only when this item is clicked,
    ''' not when the check state is set in code elsewhere.
    ''' </summary>
    Private Sub MutekiModeToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles MutekiModeToolStripMenuItem.Click

        If (MutekiModeToolStripMenuItem.Checked = True) Then

            m_Muteki_On = 1

        End If

        If (MutekiModeToolStripMenuItem.Checked = False) Then

            m_Muteki_On = 0

        End If

    End Sub

    ''' <summary>
    ''' Sets m_SpeedUp_On to 1 while the item is checked and to 0 after it is unchecked.
    ''' </summary>
    Private Sub JikiSpeedUpToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles JikiSpeedUpToolStripMenuItem.Click

        If (JikiSpeedUpToolStripMenuItem.Checked = True) Then

            m_SpeedUp_On = 1

        End If

        If (JikiSpeedUpToolStripMenuItem.Checked = False) Then

            m_SpeedUp_On = 0

        End If

    End Sub

    ''' <summary>
    ''' The back-scroll group maps item N to m_Back_Scroll_No = N-1, giving values 0 to 2. Item 1
    ''' stores 0.
    ''' </summary>
    Private Sub BackScrollNo1ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles BackScrollNo1ToolStripMenuItem.Click

        If (BackScrollNo1ToolStripMenuItem.Checked = True) Then

            m_Back_Scroll_No = 0

        End If

        ' Clears the other two scroll items even if this one ended unchecked, which leaves the
        ' previous index in m_Back_Scroll_No.
        BackScrollNo2ToolStripMenuItem.Checked = False
        BackScrollNo3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 2 stores 1 and clears items 1 and 3.
    ''' </summary>
    Private Sub BackScrollNo2ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles BackScrollNo2ToolStripMenuItem.Click

        If (BackScrollNo2ToolStripMenuItem.Checked = True) Then

            m_Back_Scroll_No = 1

        End If

        BackScrollNo1ToolStripMenuItem.Checked = False
        BackScrollNo3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Item 3 stores 2, the largest value this group produces.
    ''' </summary>
    Private Sub BackScrollNo3ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles BackScrollNo3ToolStripMenuItem.Click

        If (BackScrollNo3ToolStripMenuItem.Checked = True) Then

            m_Back_Scroll_No = 2

        End If

        BackScrollNo1ToolStripMenuItem.Checked = False
        BackScrollNo2ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Calls Show on Version1 each time the item is clicked. No check state is involved.
    ''' </summary>
    Private Sub VersionNoToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles VersionNoToolStripMenuItem.Click

        Version1.Show()

    End Sub

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that MyBase.Dispose runs even if disposing the components
        ' throws.
        Try
            ' The components are released only when disposing is True, and only if the container
            ' was created. When disposing is False, only the base form's cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
