' A month calendar form that lets the user pick one date or, in multi-select mode, many. Assigning
' CurrentMonth makes SetCalendar lay out a 37-cell grid of check boxes, and each day cell carries
' its date in Tag. Checking or unchecking a cell keeps the SelectDate list in step, and the week,
' weekday and select-all buttons only check cells, so they work through that same handler. On
' closing, the first entry of SelectDate becomes CalenderValue. MultiSelect must be set before the
' form loads, because Load styles the buttons from it and then shows the current month.
Option Explicit On
Option Strict On

Imports System.Globalization

Public Class frmCalender

    ''' <summary>
    ''' Set only in FormClosing, to the first entry of SelectDate, or to Date.MinValue when nothing
    ''' was selected.
    ''' </summary>
    Public Property CalenderValue As Date
    Public Property MultiSelect As Boolean
    ''' <summary>
    ''' Holds the selected dates from every month viewed, in the order they were checked; it is kept
    ''' across navigation, and SetCalendar re-checks cells whose date is in it.
    ''' </summary>
    Public ReadOnly Property SelectDate As New List(Of Date)

    Private _CurrentMonth As Date
    ''' <summary>
    ''' Assigning this redraws the grid, and only its year and month are used, so the day and time
    ''' carried in from Now do not matter.
    ''' </summary>
    Public Property CurrentMonth As Date
        Get
            Return _CurrentMonth
        End Get
        Set(value As Date)
            _CurrentMonth = value
            SetCalendar(Year(value), Month(value))
        End Set
    End Property

    Private DateButtons As CheckBox()
    Private DayOfWeekButtons As Button()
    Private WeekButtons As Button()

    ''' <summary>
    ''' With an owner the form is placed centered over it; without one it is centered on the screen.
    ''' </summary>
    Public Sub New(ownerForm As Form)
        InitializeComponent()
        If ownerForm IsNot Nothing Then
            Me.Owner = ownerForm
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Owner.Location.X + (Owner.Width - Me.Width) \ 2, _
                                    Owner.Location.Y + (Owner.Height - Me.Height) \ 2)
        Else
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
        ' The grid controls are looked up by name in tblLayoutPanel (DateButton1 to 37,
        ' DayOfWeekButton1 to 7, WeekButton1 to 6); a missing name leaves Nothing in the array,
        ' and the AddHandler loops below would then fail.
        ReDim DateButtons(36)
        For i = 0 To 36
            DateButtons(i) = CType(tblLayoutPanel.Controls.Item("DateButton" & CStr(i + 1)), CheckBox)
        Next
        ReDim DayOfWeekButtons(6)
        For i = 0 To 6
            DayOfWeekButtons(i) = CType(tblLayoutPanel.Controls.Item("DayOfWeekButton" & CStr(i + 1)), Button)
        Next
        ReDim WeekButtons(5)
        For i = 0 To 5
            WeekButtons(i) = CType(tblLayoutPanel.Controls.Item("WeekButton" & CStr(i + 1)), Button)
        Next

        For i = 0 To DateButtons.Length - 1
            AddHandler DateButtons(i).Click, AddressOf DateButton_Click
            AddHandler DateButtons(i).CheckedChanged, AddressOf DateButton_CheckedChanged
        Next
        For i = 0 To DayOfWeekButtons.Length - 1
            AddHandler DayOfWeekButtons(i).Click, AddressOf DayOfWeekButton_Click
        Next
        For i = 0 To WeekButtons.Length - 1
            AddHandler WeekButtons(i).Click, AddressOf WeekButton_Click
        Next
    End Sub

    Private Sub frmCalender_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If SelectDate.Count > 0 Then
            Me.CalenderValue = SelectDate(0)
        Else
            Me.CalenderValue = Date.MinValue
        End If
    End Sub

    ''' <summary>
    ''' Left and Right page by one month, Down and Up by one year back or forward. Returning True
    ''' consumes the key so it does not move focus between grid buttons, while any other key keeps
    ''' its normal dialog handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        Dim months As Integer
        Select Case keyData
            Case Keys.Down
                months = -12
            Case Keys.Up
                months = 12
            Case Keys.Left
                months = -1
            Case Keys.Right
                months = 1
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
        ChangeMonth(months)
        Return True
    End Function

    Private Sub ChangeMonth(months As Integer)
        ' DateAdd carries across year boundaries, and going through the property setter redraws
        ' the grid.
        Me.CurrentMonth = DateAdd("m", months, Me.CurrentMonth)
    End Sub

    Private Sub frmCalender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In single-select mode the bulk buttons stay on screen but are flattened with white hover
        ' and press colors so they give no click feedback; their handlers also exit early, and
        ' Clear is hidden.
        If Me.MultiSelect = False Then
            For i = 0 To WeekButtons.Length - 1
                WeekButtons(i).FlatStyle = FlatStyle.Flat
                WeekButtons(i).FlatAppearance.BorderColor = Color.Black
                WeekButtons(i).FlatAppearance.MouseDownBackColor = Color.White
                WeekButtons(i).FlatAppearance.MouseOverBackColor = Color.White
            Next
            For i = 0 To DayOfWeekButtons.Length - 1
                DayOfWeekButtons(i).FlatStyle = FlatStyle.Flat
                DayOfWeekButtons(i).FlatAppearance.BorderColor = Color.Black
                DayOfWeekButtons(i).FlatAppearance.MouseDownBackColor = Color.White
                DayOfWeekButtons(i).FlatAppearance.MouseOverBackColor = Color.White
            Next
            Me.AllSelectButton.Text = ""
            Me.AllSelectButton.FlatStyle = FlatStyle.Flat
            Me.AllSelectButton.FlatAppearance.BorderColor = Color.Black
            Me.AllSelectButton.FlatAppearance.MouseDownBackColor = Color.White
            Me.AllSelectButton.FlatAppearance.MouseOverBackColor = Color.White
            Me.btnClear.Visible = False

        End If
        ' This first assignment draws the initial grid and relies on the arrays the constructor
        ' filled.
        CurrentMonth = Now
    End Sub

    ''' <summary>
    ''' Cell i sits in column i Mod 7 (Sunday first) and row i \ 7. Cells before the first day and
    ''' after the last are hidden but still get a number: for a 31-day month starting on Wednesday,
    ''' firstDayWeekDay is 3, cells 3 to 33 show 1 to 31, cell 0 shows "1" and cell 34 shows "1". If
    ''' the first day cannot be parsed it returns False and leaves the grid unchanged.
    ''' </summary>
    Private Function SetCalendar(year As Integer, month As Integer) As Boolean
        Dim format As String = "yyyyMMdd"
        Dim etcStyle As CultureInfo = CultureInfo.CurrentCulture
        Dim currentMonthFirstDay As Date
        ' The year is joined to a two-digit month and "01" and then parsed with the yyyyMMdd
        ' pattern.
        If Date.TryParseExact(year & month.ToString().PadLeft(2, "0"c) & "01", format, etcStyle, DateTimeStyles.None, currentMonthFirstDay) Then
            ' Weekday counts Sunday as 1, so subtracting 1 gives the number of leading empty
            ' cells, from 0 to 6.
            Dim firstDayWeekDay As Integer = Weekday(currentMonthFirstDay) - 1 '1:Sunday
            Dim dayCount As Integer = Date.DaysInMonth(year, month)

            For i As Integer = 0 To 36
                Dim dateNum As String
                DateButtons(i).ForeColor = Color.Black
                If firstDayWeekDay <= i Then
                    If i < dayCount + firstDayWeekDay Then
                        dateNum = CStr(i - firstDayWeekDay + 1)

                        Dim thisDate As Date
                        If Date.TryParseExact(year & month.ToString().PadLeft(2, "0"c) & dateNum.PadLeft(2, "0"c), format, etcStyle, DateTimeStyles.None, thisDate) Then
                            DateButtons(i).Tag = thisDate
                            ' Today's color takes precedence over the weekend colors.
                            If Date.Compare(thisDate, Now.Date) = 0 Then
                                DateButtons(i).ForeColor = Color.Lime
                            ElseIf thisDate.DayOfWeek = DayOfWeek.Sunday Then
                                DateButtons(i).ForeColor = Color.Red
                            ElseIf thisDate.DayOfWeek = DayOfWeek.Saturday Then
                                DateButtons(i).ForeColor = Color.Blue
                            Else
                                DateButtons(i).ForeColor = Color.Black
                            End If
                        End If
                        DayButtonEnabled(True, i)
                        ' Assigning Checked raises DateButton_CheckedChanged, which sets the
                        ' background color; a date already in SelectDate is not added a second
                        ' time.
                        DateButtons(i).Checked = SelectDate.Contains(Convert.ToDateTime(DateButtons(i).Tag))
                    Else
                        dateNum = CStr(i - firstDayWeekDay + 1 - dayCount)
                        DayButtonEnabled(False, i)
                    End If
                Else
                    dateNum = CStr(i + 1)
                    DayButtonEnabled(False, i)
                End If
                DateButtons(i).Text = dateNum
            Next

            ' Row six holds only cells 35 and 36, so its button is enabled and labelled only while
            ' cell 35 is shown, which needs firstDayWeekDay + dayCount above 35, as with a 31-day
            ' month starting on Friday: 5 + 31 = 36.
            WeekButtons(5).Enabled = DateButtons(35).Visible
            WeekButtons(5).Text = If(DateButtons(35).Visible, "6週", "")

            lblMonthView.Text = String.Format("{0}年{1}月", currentMonthFirstDay.Year, currentMonthFirstDay.Month)
            Return True
        End If
        Return False
    End Function

    Private Sub DayButtonEnabled(enabled As Boolean, buttonIndex As Integer)
        DateButtons(buttonIndex).Visible = enabled
        DateButtons(buttonIndex).Enabled = enabled
    End Sub

    ''' <summary>
    ''' Apart from btnClear, this is the only place SelectDate changes. Duplicates are guarded
    ''' against, and a cell with no Tag is never added.
    ''' </summary>
    Private Sub DateButton_CheckedChanged(sender As Object, e As EventArgs)
        Dim chkbox As CheckBox = CType(sender, CheckBox)
        If chkbox.Checked Then
            chkbox.BackColor = Color.PeachPuff
            If chkbox.Tag IsNot Nothing AndAlso Not SelectDate.Contains(Convert.ToDateTime(chkbox.Tag)) Then
                SelectDate.Add(Convert.ToDateTime(chkbox.Tag))
            End If
        Else
            chkbox.BackColor = Color.WhiteSmoke
            If SelectDate.Contains(Convert.ToDateTime(chkbox.Tag)) Then
                SelectDate.RemoveAt(SelectDate.IndexOf(Convert.ToDateTime(chkbox.Tag)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A CheckBox toggles Checked before raising Click, so by the time this closes the form,
    ''' CheckedChanged has already updated SelectDate.
    ''' </summary>
    Private Sub DateButton_Click(sender As Object, e As EventArgs)
        If MultiSelect = False Then
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Because the list is emptied first, the unchecking below finds nothing to remove and only
        ' resets colors; dates from months not on screen are dropped as well.
        SelectDate.Clear()
        For i = 0 To DateButtons.Length - 1
            DateButtons(i).Checked = False
        Next
    End Sub


    Private Sub PrevMonthButton_Click(sender As Object, e As EventArgs) Handles PrevMonthButton.Click
        ChangeMonth(-1)
    End Sub

    Private Sub NextMonthButton_Click(sender As Object, e As EventArgs) Handles NextMonthButton.Click
        ChangeMonth(1)
    End Sub

    Private Sub NextYearButton_Click(sender As Object, e As EventArgs) Handles NextYearButton.Click
        ChangeMonth(12)
    End Sub

    Private Sub PrevYearButton_Click(sender As Object, e As EventArgs) Handles PrevYearButton.Click
        ChangeMonth(-12)
    End Sub

    ''' <summary>
    ''' Checks every enabled cell, meaning each day of the shown month, and each check adds its date
    ''' through CheckedChanged.
    ''' </summary>
    Private Sub AllSelectButton_Click(sender As Object, e As EventArgs) Handles AllSelectButton.Click
        If MultiSelect = False Then
            Exit Sub
        End If
        For i = 0 To DateButtons.Length - 1
            If DateButtons(i).Enabled Then
                DateButtons(i).Checked = True
            End If
        Next
    End Sub

    Private Sub WeekButton_Click(sender As Object, e As EventArgs)
        If MultiSelect = False Then
            Exit Sub
        End If
        Dim btn As Button = CType(sender, Button)
        ' The button's Tag is read as a zero-based row; row 5 spans cells 35 to 41, and the length
        ' check skips 37 to 41.
        For i As Integer = CInt(btn.Tag) * 7 To CInt(btn.Tag) * 7 + 6
            If DateButtons.Length > i Then
                If DateButtons(i).Enabled Then
                    DateButtons(i).Checked = True
                End If
            End If
        Next
    End Sub

    Private Sub DayOfWeekButton_Click(sender As Object, e As EventArgs)
        If MultiSelect = False Then
            Exit Sub
        End If
        Dim btn As Button = CType(sender, Button)
        For i As Integer = 0 To 5
            ' The button's Tag is read as the column; for Tag 2 this gives cells 2, 9, 16, 23, 30
            ' and 37, and the length check skips 37.
            Dim btnidx As Integer = i * 7 + CInt(btn.Tag)
            If DateButtons.Length > btnidx Then
                If DateButtons(btnidx).Enabled Then
                    DateButtons(btnidx).Checked = True
                End If
            End If
        Next
    End Sub

End Class
