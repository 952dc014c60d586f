Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    '-------------------------------------------------------------------
    '--- Form Constants Constants                                   ----
    '-------------------------------------------------------------------
    Const mintSTOPPED As Integer = 37
    Const mintRUNNING As Integer = 38
    Const boolALARM_ON As Boolean = True
    Const boolALARM_OFF As Boolean = False
    Const string_MAIN_FORM_TEXT As String = " Count Down Timer"


    '-------------------------------------------------------------------
    '--- Form Local Variables                                       ----
    '-------------------------------------------------------------------
    Dim mintTimerMode As Integer = mintSTOPPED
    Dim mintTimeRemaining As Integer = 0
    Dim blnAlarm As Boolean = False
    Dim blnAlarmSoundIsOn As Boolean = True
    Dim mdecHours As Decimal = 0
    Dim mdecMinutes As Decimal = 0
    Dim mdecSeconds As Decimal = 0



#Region " Form Buttons "

    Private Sub btnAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlarm.Click

        'Toggle BtnAlarm.Text from "Stop &Alarm" to "Test &Alarm" according to the status of blnAlarm
        'Stop timer tmrAlarm if the Test &Alarm is showing
        'Start timer tmrAlarm if the Stop &Alarm is showing
        'Toggle blnAlarm from true to false according to the status of blnAlarm

        If blnAlarm Then
            '--- If Alarm is On then we want to stop it and make the button read Test Alarm

            '--- Stop the Audible Alarm Timer -------------------------------------------------
            tmrAlarm.Stop()
            '--- Specify the test of the Alarm Btn --------------------------------------------
            btnAlarm.Text = "Test &Alarm"
            '--- Set the Alarm to Off ---------------------------------------------------------
            '--- Test Alarm is a Toggle - Click to turn on, Click to turn off -----------------
            blnAlarm = False
        Else
            '--- If Alarm is Off then we want to turn it On and 
            '--- make the button read Stop Alarm 

            '--- Specify the test of the Alarm Btn --------------------------------------------
            btnAlarm.Text = "Stop &Alarm"
            '--- Set the Alarm to On ----------------------------------------------------------
            '--- Test Alarm is a Toggle - Click to turn on, Click to turn off -----------------
            blnAlarm = True
            '--- Start the Audible Alarm Timer -------------------------------------------------
            tmrAlarm.Start()
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        TmrCountDownTimer.Stop()
        tmrAlarm.Stop()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Toggles between starting and stopping. Enter also reaches this because btnTimer is the
    ''' form's AcceptButton, and the menu items call it directly.
    ''' </summary>
    Private Sub btnTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimer.Click

        If mintTimerMode = mintSTOPPED Then
            '--- Toggle Btn Text from Start &Timer to Stop &Timer --------------------------------------------
            btnTimer.Text = "Stop &Timer"

            '--- Toggle Timer Mode from Stopped to Running ---------------------------------------------------
            mintTimerMode = mintRUNNING


            '--- Initialize Timer Variables ------------------------------------------------------------------
            Try
                ' Decimal.Parse throws on an empty or non-numeric box, so each blank or invalid
                ' field counts as zero. Negative and fractional values parse and are kept.
                mdecHours = Decimal.Parse(txtHours.Text)
            Catch
                mdecHours = 0
            End Try

            Try
                mdecMinutes = Decimal.Parse(txtMinutes.Text)
            Catch
                mdecMinutes = 0
            End Try

            Try
                mdecSeconds = Decimal.Parse(txtSeconds.Text)
            Catch
                mdecSeconds = 0
            End Try

            '--- Initialize TimeRemaining Timer variables 
            mintTimeRemaining = 0


            '--- Multiply the hours by 3600 to convert from hours to seconds -------------------------------------
            mintTimeRemaining = mintTimeRemaining + Convert.ToInt32(System.Decimal.Multiply(mdecHours, 3600))

            '--- Multiply the minutes by 60 to convert from minutes to seconds -----------------------------------
            mintTimeRemaining = mintTimeRemaining + Convert.ToInt32(System.Decimal.Multiply(mdecMinutes, 60))

            '--- Add the seconds ---------------------------------------------------------------------------------
            mintTimeRemaining = mintTimeRemaining + Convert.ToInt32(mdecSeconds)

            ' Each field is rounded to whole seconds on its own, and a tie goes to the even
            ' number: 1.5 minutes gives 90, and 0.5 seconds gives 0. A total beyond Int32 range
            ' throws an OverflowException before this point, outside any Try. The start value
            ' shows at once rather than a second later.
            CalculateTimeRemaining(sender, e, mintTimeRemaining)

            '--- Stop the audible alarm ----------------------------------------------------------------------------
            tmrAlarm.Stop()


            '--- Start the Countdown Timer TmrCountDownTimer -------------------------------------------------------
            TmrCountDownTimer.Start()

        ElseIf mintTimerMode = mintRUNNING Then

            '--- Stop the audible alarm ----------------------------------------------------------------------------
            tmrAlarm.Stop()

            '--- Stop the Countdown Timer TmrCountDownTimer --------------------------------------------------------
            TmrCountDownTimer.Stop()
            mintTimerMode = mintSTOPPED

            '--- Update the Timer and Test Alarm Btn Text ----------------------------------------------------------
            btnTimer.Text = "Start &Timer"
            ' The text and the flag are reset together, so the next btnAlarm click starts a test
            ' rather than stopping one.
            btnAlarm.Text = "Test &Alarm"
            blnAlarm = False

        End If

    End Sub
#End Region

#Region " Form Methods "

    Private Sub CalculateTimeRemaining(ByVal Sender As Object, ByVal e As System.EventArgs, ByVal intTotalSecondsRemaining As Integer)

        '--- Ouput: Show Hours, Minutes, Seconds if the time 
        '--- remaining greater than or 1 hr
        '--- Show Minute and Seconds if the time remaning is less
        '--- than one hr and greater than or equal to one minute
        '--- Show Seconds less than 1 minute
        '--- Test the amount of time remaining
        '--- Seconds     Time
        '---  3600        1 hour
        '---    60        1 minute

        Dim intHoursRemaining As Integer = 0
        Dim intMinutesRemaining As Integer = 0
        Dim intSecondsRemaining As Integer = 0
        Dim intTimeRemaining As Integer = 0
        Dim strTimeToDisplay As String = ""

        intTimeRemaining = 0
        intTimeRemaining = intTotalSecondsRemaining
        ' For example, 3725 seconds gives 1 hour, 2 minutes and 5 seconds, shown as "1:02:05".
        ' Hours are not capped at 24, so 90000 shows "25:00:00".
        intHoursRemaining = intTimeRemaining \ 3600
        '--- Perform the modulo operation to see how many seconds are remaining
        intTimeRemaining = intTimeRemaining Mod 3600
        intMinutesRemaining = intTimeRemaining \ 60
        '--- Perform the modulo operation to see how many seconds are remaining
        intSecondsRemaining = intTimeRemaining Mod 60

        '--- Initialize each member of the string to be displayed
        strTimeToDisplay = ""

        '--- if intHoursRemaining is > 0, append HH:MM:SS to strTimeToDisplay
        If intHoursRemaining > 0 Then
            strTimeToDisplay = strTimeToDisplay + intHoursRemaining.ToString
            strTimeToDisplay = strTimeToDisplay + ":"
            strTimeToDisplay = strTimeToDisplay + intMinutesRemaining.ToString("D2")
            strTimeToDisplay = strTimeToDisplay + ":"
            strTimeToDisplay = strTimeToDisplay + intSecondsRemaining.ToString("D2")


        ElseIf intMinutesRemaining > 0 Then

            ' Under an hour the colon has spaces around it, so 125 shows "2 : 05". Under a minute
            ' only the seconds show, unpadded, so 5 shows "5".
            strTimeToDisplay = strTimeToDisplay + intMinutesRemaining.ToString
            strTimeToDisplay = strTimeToDisplay + " : "
            strTimeToDisplay = strTimeToDisplay + intSecondsRemaining.ToString("D2")

        Else

            strTimeToDisplay = strTimeToDisplay + intSecondsRemaining.ToString

        End If

        lblTimeRemaining.Text = strTimeToDisplay

    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Context menu entries forward to the matching main menu handlers, so each action has one code
    ''' path.
    ''' </summary>
    Private Sub contextmnuAlarmAlarmSoundOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuAlarmAlarmSoundOff.Click
        Call mnuAlarmAlarmSoundOff_Click(sender, e)
    End Sub

    Private Sub contextmnuAlarmAlarmSoundOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuAlarmAlarmSoundOn.Click
        Call mnuAlarmAlarmSoundOn_Click(sender, e)
    End Sub

    Private Sub contextmnuAlarmStopTestAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuAlarmStopTestAlarm.Click
        Call mnuAlarmStopTestAlarm_Click(sender, e)
    End Sub

    Private Sub contextmnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuFileExit.Click
        Call mnuFileExit_Click(sender, e)
    End Sub

    Private Sub contextmnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuHelpAbout.Click
        Call HelpAbout_Click(sender, e)
    End Sub

    Private Sub contextmnuStartStopTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contextmnuStartStopTimer.Click
        Call mnuTimerStartStopTimer_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Both the main and the context menu items are set here, so the two menus always agree with
    ''' blnAlarmSoundIsOn. An alarm that is already running stops on its next tick.
    ''' </summary>
    Private Sub mnuAlarmAlarmSoundOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlarmAlarmSoundOff.Click
        '--- Turn the Alarm Sound Off
        blnAlarmSoundIsOn = False
        mnuAlarmAlarmSoundOn.Checked = False
        mnuAlarmAlarmSoundOff.Checked = True
        contextmnuAlarmAlarmSoundOn.Checked = False
        contextmnuAlarmAlarmSoundOff.Checked = True
    End Sub

    Private Sub mnuAlarmAlarmSoundOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlarmAlarmSoundOn.Click
        '--- Turn the Alarm Sound On
        blnAlarmSoundIsOn = True
        mnuAlarmAlarmSoundOn.Checked = True
        mnuAlarmAlarmSoundOff.Checked = False
        contextmnuAlarmAlarmSoundOn.Checked = True
        contextmnuAlarmAlarmSoundOff.Checked = False
    End Sub

    Private Sub mnuAlarmStopTestAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlarmStopTestAlarm.Click
        '--- Start or Stop the alarm
        Call btnAlarm_Click(sender, e)
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        '--- Exit the Application
        Call btnExit_Click(sender, e)
    End Sub

    Private Sub HelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpAbout.Click
        '--- Show the About box, named with the form's title
        System.Windows.Forms.MessageBox.Show("About" & string_MAIN_FORM_TEXT, string_MAIN_FORM_TEXT)
    End Sub

    Private Sub mnuTimerStartStopTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTimerStartStopTimer.Click
        '--- Start or Stop the Timer
        Call btnTimer_Click(sender, e)
    End Sub

    Private Sub tmrAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAlarm.Tick

        ' This runs on every 150 ms tick, so it replaces the countdown digits while the alarm
        ' runs.
        lblTimeRemaining.Text = "DONE!"

        ' With the sound off, the first tick still shows DONE! and then stops this timer. The
        ' alarm goes silent, but blnAlarm and the button text do not change.
        If blnAlarmSoundIsOn Then
            Beep()
        Else
            tmrAlarm.Stop()
        End If

    End Sub

    ''' <summary>
    ''' The value is shown before it is decremented. With 3 entered, the display reads 3 on start,
    ''' then 3, 2, 1 and 0 on the first four ticks, and the alarm starts on that fourth tick.
    ''' </summary>
    Private Sub TmrCountDownTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrCountDownTimer.Tick

        CalculateTimeRemaining(sender, e, mintTimeRemaining)

        ' The test uses <= so that a zero or negative total, from empty or negative entries, still
        ' ends the countdown on the first tick.
        If mintTimeRemaining <= 0 Then

            tmrAlarm.Start()

            TmrCountDownTimer.Stop()
            ' Marking the alarm as on makes the next btnAlarm click stop the beeping instead of
            ' starting a test. Esc does the same, since btnAlarm is the CancelButton. Setting the
            ' mode to STOPPED lets Enter start a new countdown.
            blnAlarm = True
            mintTimerMode = mintSTOPPED
            btnTimer.Text = "Start &Timer"
            btnAlarm.Text = "Stop &Alarm"

        Else

            '-------------------------------------------------
            mintTimeRemaining = mintTimeRemaining - 1
            '-------------------------------------------------
            btnTimer.Text = "Stop &Timer"

            ' A test alarm can be toggled during a countdown, so the button text is set again from
            ' blnAlarm on every tick.
            If blnAlarm Then
                btnAlarm.Text = "Stop &Alarm"
            Else
                btnAlarm.Text = "Test &Alarm"
            End If

        End If

    End Sub

#End Region


End Class
