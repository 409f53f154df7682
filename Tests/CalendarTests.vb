Imports System.Reflection
Imports HViceMinister

''' <summary>
''' Each test shows frmCalender and calls Application.DoEvents after steps that change the form, so
''' its handlers have run before the asserts read labels, buttons and values.
''' </summary>
Public Class CalendarTests

    ''' <summary>表示した月の日付（2024年2月：木曜始まり、29日まで）</summary>
    Private Shared Function FebDates(ParamArray days As Integer()) As Date()
        Return days.Select(Function(d) New Date(2024, 2, d)).ToArray()
    End Function

    ''' <summary>
    ''' ProcessDialogKey is not public, so reflection feeds it arrow keys as if they were typed on
    ''' the form.
    ''' </summary>
    Private Shared Sub PressKey(cal As frmCalender, key As Keys)
        GetType(frmCalender).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cal, New Object() {key})
    End Sub

    ''' <summary>
    ''' Raises Click through the protected OnClick method, so a date cell can be clicked without
    ''' going through PerformClick.
    ''' </summary>
    Private Shared Sub Click(ctl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SingleModeReturnsTheClickedDate()
        Using cal As New frmCalender(Nothing)
            cal.Show()
            Application.DoEvents()
            ' The form opens on the current month, so the label is checked against Now before a
            ' fixed month is set.
            Assert.Equal(String.Format("{0}年{1}月", Now.Year, Now.Month), cal.lblMonthView.Text)
            cal.CurrentMonth = #2/1/2024#
            ' 2024年2月1日は木曜（4列目）なので、15日は DateButton19
            Assert.Equal("15", cal.DateButton19.Text)
            ' The cell for day d is DateButton(c + d), where c is the zero-based column of the 1st
            ' counting from Sunday: Thursday gives 4 + 15 = 19. In single mode a click hides the
            ' form and stores that date.
            Click(cal.DateButton19)
            Application.DoEvents()
            Assert.False(cal.Visible)
            Assert.Equal(#2/15/2024#, cal.CalenderValue)
        End Using
    End Sub

    <Fact>
    Public Sub MultiModeButtonsSelectOnlyTheShownMonth()
        Using cal As New frmCalender(Nothing)
            cal.MultiSelect = True
            cal.Show()
            Application.DoEvents()
            ' 3月（金曜始まり、31日）から2月へ：3月の29〜31日のセルは隠れて残る
            cal.CurrentMonth = #3/1/2024#
            ' March starts on a Friday (c = 5), so its 29th and 30th sat in DateButton34 and 35,
            ' the last cells of row five. February fills that row only up to DateButton33 (4 +
            ' 29), so the exact match shows that hidden cells are not selected.
            cal.PrevMonthButton.PerformClick()
            Assert.Equal("2024年2月", cal.lblMonthView.Text)

            cal.WeekButton5.PerformClick()
            Assert.Equal(FebDates(25, 26, 27, 28, 29), cal.SelectDate.OrderBy(Function(d) d).ToArray())

            cal.btnClear.PerformClick()
            ' DayOfWeekButton7 is the seventh column, Saturday, and in February 2024 the Saturdays
            ' are the 3rd, 10th, 17th and 24th.
            cal.DayOfWeekButton7.PerformClick()
            Assert.Equal(FebDates(3, 10, 17, 24), cal.SelectDate.OrderBy(Function(d) d).ToArray())

            cal.btnClear.PerformClick()
            cal.AllSelectButton.PerformClick()
            Assert.Equal(Enumerable.Range(1, 29).Select(Function(d) New Date(2024, 2, d)).ToArray(), cal.SelectDate.OrderBy(Function(d) d).ToArray())

            cal.btnClose.PerformClick()
            ' After closing in multi mode, CalenderValue holds the first of the shown month rather
            ' than any selected date.
            Assert.Equal(#2/1/2024#, cal.CalenderValue)
        End Using
    End Sub

    <Fact>
    Public Sub MonthAndYearKeysMoveTheMonth()
        Using cal As New frmCalender(Nothing)
            cal.Show()
            Application.DoEvents()
            ' Starting on the 31st checks that Right still lands in February. Right and Left step
            ' one month and Up and Down one year: Jan 2024, Feb 2024, Feb 2025, Jan 2025, Jan
            ' 2024.
            cal.CurrentMonth = #1/31/2024#
            PressKey(cal, Keys.Right)
            Assert.Equal("2024年2月", cal.lblMonthView.Text)
            PressKey(cal, Keys.Up)
            Assert.Equal("2025年2月", cal.lblMonthView.Text)
            PressKey(cal, Keys.Left)
            PressKey(cal, Keys.Down)
            Assert.Equal("2024年1月", cal.lblMonthView.Text)
            ' 2024年1月は月曜始まりの31日：最後の日は DateButton32、次のセルから隠れる
            Assert.Equal("31", cal.DateButton32.Text)
            ' January starts on a Monday (c = 1), so the 31st is DateButton32 and every cell after
            ' it is hidden.
            Assert.False(cal.DateButton33.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WaitDisplayCoversAShownFormUntilStopped()
        Using frm As New Form
            frm.ClientSize = New Size(400, 300)
            frm.Show()
            Application.DoEvents()
            Using wait As New WaitDisplay(frm)
                ' With IsAllCovered set, the cover must match the client rectangle captured before
                ' Start.
                wait.IsAllCovered = True
                wait.ShowMessageAndWaitObject = True
                wait.WaitString = "処理中"
                Dim client As Rectangle = frm.ClientRectangle
                wait.Start()
                Application.DoEvents()
                ' The new form has no controls of its own, so the first control is the cover that
                ' Start added.
                Dim cover As Control = frm.Controls(0)
                Assert.IsType(Of PictureBox)(cover)
                Assert.True(cover.Visible)
                Assert.Equal(client, cover.Bounds)
                ' Start turns off the control box and Stop turns it back on.
                Assert.False(frm.ControlBox)
                wait.Stop()
                Assert.False(cover.Visible)
                Assert.True(frm.ControlBox)
                ' もう一度 Start しても覆いは一枚
                wait.Start()
                Application.DoEvents()
                ' A count of one shows that the second Start reuses the hidden PictureBox instead
                ' of adding another.
                Assert.Equal(1, frm.Controls.Count)
                Assert.True(frm.Controls(0).Visible)
                wait.Stop()
            End Using
        End Using
    End Sub

End Class
