Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test shows a real frmMain, clicks its own controls and pumps the message loop until the
''' timers have ticked. All tests stand in one class, so xunit runs them one at a time.
''' </summary>
Public Class frmMainTests

    ''' <summary>Pumps the message loop until the condition holds, for ten seconds at the most.</summary>
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        ' The deadline is fixed once, so time spent inside condition() and DoEvents counts against
        ' the ten seconds.
        Dim limit As DateTime = DateTime.Now.AddSeconds(10)
        ' The condition is tested before the first pump, so a condition that already holds returns
        ' at once without dispatching any messages.
        Do Until condition() OrElse DateTime.Now > limit
            ' Windows Forms timers tick through this thread's message queue, so their Tick
            ' handlers run only while DoEvents dispatches messages here.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' The condition is checked once more, so a change made in the last pump still counts even
        ' if the deadline passed.
        Return condition()
    End Function

    Private Shared Function ShowForm() As frmMain
        Dim f As New frmMain()
        f.Show()
        ' One pump lets the messages queued by Show be handled before the test starts clicking.
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub StartOpensTheWindowWithItsMenusFieldsAndButtons()
        Using f As frmMain = ShowForm()
            Assert.Equal(" Count Down Timer", f.Text)
            Assert.Equal(16, f.Icon.Width)
            ' MenuItems is a non-generic collection, so Cast is needed before Select; Assert.Equal
            ' compares the captions in menu order.
            Assert.Equal({"&File", "&Timer", "&Alarm", "&Help"}, f.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
            Assert.Equal(9, f.ContextMenu.MenuItems.Count)
            For Each c As Control In New Control() {f.txtHours, f.txtMinutes, f.txtSeconds, f.btnAlarm, f.btnTimer, f.btnExit}
                Assert.True(c.Visible)
            Next
            Assert.Equal({"Test &Alarm", "Start &Timer", "E&xit"}, {f.btnAlarm.Text, f.btnTimer.Text, f.btnExit.Text})
        End Using
    End Sub

    <Fact>
    Public Sub CountDownTakesOneOffEachSecondAndRaisesTheAlarmAtZero()
        Using f As frmMain = ShowForm()
            Dim shown As New List(Of String)
            ' The handler records every value the label takes, in order, so the test can check
            ' each step of the countdown rather than only the last one.
            AddHandler f.lblTimeRemaining.TextChanged, Sub() shown.Add(f.lblTimeRemaining.Text)
            f.txtSeconds.Text = "2"
            f.btnTimer.PerformClick()
            Assert.Equal("Stop &Timer", f.btnTimer.Text)
            Assert.True(WaitFor(Function() f.lblTimeRemaining.Text = "DONE!"))
            ' Starting from 2 seconds, the start value shows at once, then each tick takes one off
            ' down to 0, and the following step shows DONE!.
            Assert.Equal({"2", "1", "0", "DONE!"}, shown)
            Assert.Equal("Start &Timer", f.btnTimer.Text)
            Assert.Equal("Stop &Alarm", f.btnAlarm.Text)
            Assert.True(f.tmrAlarm.Enabled)
            Assert.False(f.TmrCountDownTimer.Enabled)
            ' The form's CancelButton stops the running alarm, and its AcceptButton then starts a
            ' new countdown from the seconds field, which still holds 2.
            f.CancelButton.PerformClick()
            Assert.False(f.tmrAlarm.Enabled)
            f.AcceptButton.PerformClick()
            Assert.True(f.TmrCountDownTimer.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The button, Enter (the form's AcceptButton) and both menu items each start the countdown,
    ''' which shows the start value at once; an empty or non-numeric field counts as zero.
    ''' </summary>
    <Fact>
    Public Sub EachStartShowsTheStartValueAtOnceInItsForm()
        Using f As frmMain = ShowForm()
            ' The triggers are held as Object, so PerformClick binds late and works on both the
            ' Button and the MenuItems.
            Dim starts As Object() = {f.btnTimer, f.AcceptButton, f.mnuTimerStartStopTimer, f.contextmnuStartStopTimer}
            Dim fields As String()() = {New String() {"1", "2", "5"}, New String() {"", "2", "5"}, New String() {"abc", "", "5"}, New String() {"", "", ""}}
            ' Worked cases: 1, 2, 5 gives "1:02:05"; an empty hours field drops the hours and
            ' gives "2 : 05"; "abc" and "" both count as zero, leaving "5"; three empty fields
            ' give "0".
            Dim expected As String() = {"1:02:05", "2 : 05", "5", "0"}
            For i As Integer = 0 To starts.Length - 1
                f.txtHours.Text = fields(i)(0)
                f.txtMinutes.Text = fields(i)(1)
                f.txtSeconds.Text = fields(i)(2)
                starts(i).PerformClick()
                Assert.Equal(expected(i), f.lblTimeRemaining.Text)
                Assert.True(f.TmrCountDownTimer.Enabled)
                ' Stopping the countdown after each case means the next trigger always starts a
                ' stopped timer.
                f.btnTimer.PerformClick()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' While a countdown and a test alarm run, each start trigger stops both and resets the
    ''' buttons, so that the next alarm click starts a new test.
    ''' </summary>
    <Fact>
    Public Sub EachStopTriggerStopsARunningCountdownAndResetsTheButtons()
        Using f As frmMain = ShowForm()
            ' The brackets are needed because Stop is a Visual Basic keyword.
            For Each [stop] As Object In New Object() {f.btnTimer, f.AcceptButton, f.mnuTimerStartStopTimer, f.contextmnuStartStopTimer}
                ' Five minutes is long enough that the countdown cannot reach zero during the
                ' test.
                f.txtMinutes.Text = "5"
                f.btnTimer.PerformClick()
                f.btnAlarm.PerformClick()
                [stop].PerformClick()
                Assert.False(f.TmrCountDownTimer.Enabled)
                Assert.False(f.tmrAlarm.Enabled)
                Assert.Equal("Start &Timer", f.btnTimer.Text)
                Assert.Equal("Test &Alarm", f.btnAlarm.Text)
                ' A second click stops the new test alarm, so the next trigger begins with both
                ' timers stopped.
                f.btnAlarm.PerformClick()
                Assert.True(f.tmrAlarm.Enabled)
                f.btnAlarm.PerformClick()
            Next
        End Using
    End Sub

    ''' <summary>The button, Esc (the form's CancelButton) and both menu items toggle the alarm.</summary>
    <Fact>
    Public Sub EachAlarmTriggerStartsAndStopsTheAlarm()
        Using f As frmMain = ShowForm()
            For Each toggle As Object In New Object() {f.btnAlarm, f.CancelButton, f.mnuAlarmStopTestAlarm, f.contextmnuAlarmStopTestAlarm}
                ' Clearing the label means WaitFor sees DONE! written by this iteration's alarm,
                ' not the one before.
                f.lblTimeRemaining.Text = ""
                toggle.PerformClick()
                Assert.Equal("Stop &Alarm", f.btnAlarm.Text)
                Assert.True(WaitFor(Function() f.lblTimeRemaining.Text = "DONE!"))
                Assert.True(f.tmrAlarm.Enabled)
                toggle.PerformClick()
                Assert.Equal("Test &Alarm", f.btnAlarm.Text)
                Assert.False(f.tmrAlarm.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AlarmSoundOnAndOffKeepBothMenusCheckedAlikeAndSilenceTheAlarm()
        Using f As frmMain = ShowForm()
            Dim items As MenuItem() = {f.mnuAlarmAlarmSoundOff, f.contextmnuAlarmAlarmSoundOn, f.contextmnuAlarmAlarmSoundOff, f.mnuAlarmAlarmSoundOn}
            ' soundOn(i) is the expected state after clicking items(i). For example, i = 1 clicks
            ' the context menu's On item, so both On items are checked and both Off items are
            ' cleared.
            Dim soundOn As Boolean() = {False, True, False, True}
            For i As Integer = 0 To items.Length - 1
                items(i).PerformClick()
                Assert.Equal({soundOn(i), Not soundOn(i), soundOn(i), Not soundOn(i)},
                             {f.mnuAlarmAlarmSoundOn.Checked, f.mnuAlarmAlarmSoundOff.Checked, f.contextmnuAlarmAlarmSoundOn.Checked, f.contextmnuAlarmAlarmSoundOff.Checked})
            Next

            ' With sound off, the alarm timer is expected to stop by itself once DONE! shows,
            ' while the button still reads "Stop &Alarm".
            f.mnuAlarmAlarmSoundOff.PerformClick()
            f.btnAlarm.PerformClick()
            Assert.True(WaitFor(Function() f.lblTimeRemaining.Text = "DONE!" AndAlso Not f.tmrAlarm.Enabled))
            Assert.Equal("Stop &Alarm", f.btnAlarm.Text)
        End Using
    End Sub

    ''' <summary>The button and both menu items close the window with the alarm stopped, which ends the program's message loop.</summary>
    <Fact>
    Public Sub EachExitClosesTheWindowAndEndsTheProgram()
        ' Each exit trigger gets its own form and its own Application.Run, because exiting ends
        ' that message loop.
        For i As Integer = 0 To 2
            Dim f As New frmMain()
            Dim exitItem As Object = New Object() {f.btnExit, f.mnuFileExit, f.contextmnuFileExit}(i)
            Dim closed As Boolean = False
            ' The flag starts True, so the assertion fails if FormClosing never runs.
            Dim alarmAtClose As Boolean = True
            AddHandler f.FormClosing, Sub() alarmAtClose = f.tmrAlarm.Enabled
            Dim exitNow As New Timer With {.Interval = 50}
            AddHandler exitNow.Tick, Sub()
                                         ' The timer is stopped first, so the exit trigger is
                                         ' clicked only once.
                                         exitNow.Stop()
                                         exitItem.PerformClick()
                                         closed = f.IsDisposed
                                         ' If the trigger did not dispose the form, closing it
                                         ' here still ends Application.Run, so the test cannot
                                         ' hang.
                                         If Not closed Then f.Close()
                                     End Sub
            exitNow.Start()
            Application.Run(f)
            Assert.True(closed)
            Assert.False(alarmAtClose)
        Next
    End Sub

    <Fact>
    Public Sub HelpAboutOpensABoxThatNamesTheProgram()
        Using f As frmMain = ShowForm()
            Dim captions As New List(Of String)
            Dim closeBox As New Timer With {.Interval = 100}
            AddHandler closeBox.Tick, Sub()
                                          ' ToList copies the open forms first, because closing a
                                          ' box changes Application.OpenForms while it is being
                                          ' looped over.
                                          For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f).ToList()
                                              captions.Add(box.Text)
                                              box.Close()
                                          Next
                                      End Sub
            closeBox.Start()
            f.HelpAbout.PerformClick()
            ' The timer is stopped once PerformClick returns, so only boxes opened by the About
            ' item are recorded.
            closeBox.Stop()
            Assert.Equal({" Count Down Timer"}, captions)
        End Using
    End Sub

End Class
