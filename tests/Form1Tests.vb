' Drives a real Form1 as the program shows it: its buttons pressed, its timer ticking, and the
' stand-in remote fed through wiimote.txt (battery,rawX,rawY,rawZ,yawFast,pitchFast,rollFast).
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Wiitest20.Tests-" & Guid.NewGuid().ToString("N"))
    Private Const Header As String = "timer,wx_zero,wx_raw,wx_now,wx_sum"

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The working directory is moved out of the folder before the folder is deleted, because a
        ' folder that is still the current directory cannot be deleted on Windows.
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(dir, True)
    End Sub

    Private Shared Sub Feed(ByVal line As String)
        IO.File.WriteAllText("wiimote.txt", line)
    End Sub

    Private Shared Function Open(ByVal line As String, Optional ByVal connect As Boolean = True) As Form1
        Feed(line)
        Dim f As New Form1()
        f.Show()
        If connect Then
            f.ConnectButton.PerformClick()
            f.IniMotionPlus.PerformClick()
        End If
        Ticks(f, 1)
        Return f
    End Function

    ' Runs the message loop until the form's timer has ticked n times; returns how often it ticked.
    Private Shared Function Ticks(ByVal f As Form1, ByVal n As Integer) As Integer
        Dim count As Integer
        ' The returned count can be above n, because one DoEvents may run several ticks; the
        ' record tests rely on the real count to know how many rows were written.
        Dim counter As EventHandler = Sub(s, e) count += 1
        ' The ten-second limit keeps a stopped timer from hanging the test; the assertion below
        ' then fails it instead.
        Dim limit As Date = Date.Now.AddSeconds(10)
        AddHandler f.Timer1.Tick, counter
        Do While count < n AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        RemoveHandler f.Timer1.Tick, counter
        Assert.True(count >= n, "the timer did not tick")
        Return count
    End Function

    Private Shared Function Rates(ByVal f As Form1) As String()
        Return {f.motionxval.Text, f.motionyval.Text, f.motionzval.Text}
    End Function

    Private Shared Function Angles(ByVal f As Form1) As String()
        Return {f.x_deg.Text, f.y_deg.Text, f.z_deg.Text}
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithNoRemote()
        Dim f = Open("80,8085,8085,8085,1,1,1", connect:=False)
        Try
            Assert.True(f.Visible)
            Assert.Equal("Wiimotion_test", f.Text)
            Assert.Equal("None", f.StateLbl.Text)
            Assert.Equal("0", f.batt_Val.Text)
            Assert.Equal({"0", "0", "0"}, Rates(f))
            Assert.Equal({"0", "0", "0"}, Angles(f))
            Assert.False(f.Yaw_ck.Checked)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectTurnsPinkAndSetsTheZeroPoints()
        ' Every raw value equals the zero point 7885, so every rate is zero.
        Dim f = Open("80,7885,7885,7885,0,0,0")
        Try
            Assert.Equal(Color.Pink, f.ConnectButton.BackColor)
            Assert.Equal({"0", "0", "0"}, Rates(f))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MotionPlusShowsItsState()
        Dim f = Open("80,7885,7885,7885,0,0,0", connect:=False)
        Try
            f.ConnectButton.PerformClick()
            Ticks(f, 1)
            Assert.Equal("None", f.StateLbl.Text)
            f.IniMotionPlus.PerformClick()
            Ticks(f, 1)
            Assert.Equal("MotionPlus", f.StateLbl.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RatesFollowTheRemoteAndEachAxisItsOwnFastFlag()
        ' Against the zero 7885 the raw offsets are X 200, Y 95 and Z -300. The labels show the
        ' rate rounded down, so 45.7 reads 45 and -82.2 reads -83.
        Dim f = Open("55,8085,7980,7585,1,0,1")
        Try
            ' X 200 / 19.9 * 2000 / 440 = 45.7, Y 95 / 19 = 5, Z -300 / 16.6 * 2000 / 440 = -82.2
            Assert.Equal({"45", "5", "-83"}, Rates(f))
            ' Yaw's flag switches the X scale, pitch's the Y scale and roll's the Z scale, each
            ' shown in its own check box.
            Assert.Equal({True, False, True}, {f.Yaw_ck.Checked, f.Pitch_ck.Checked, f.Roll_ck.Checked})
            Assert.Equal("55", f.batt_Val.Text)
            Assert.Equal(55, f.BattBar.Value)
            Feed("60,8085,7980,7585,0,1,0")
            Ticks(f, 1)
            ' X 10.05, Y 5 * 2000 / 440 = 22.7, Z -18.07
            Assert.Equal({"10", "22", "-19"}, Rates(f))
            ' With this box checked, the rate labels show the raw readings unconverted.
            f.Henkan_ck.Checked = True
            Ticks(f, 1)
            Assert.Equal({"8085", "7980", "7585"}, Rates(f))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RatesAboveTheSensitivityIntegrateAndTurnTheBar()
        ' X 905 / 19.9 = 45.5 and Z -600 / 16.6 = -36.1 deg/s are above the sensitivity 25,
        ' Y 475 / 19 = 25 deg/s is at it and adds nothing.
        Dim f = Open("80,8790,8360,7285,0,0,0")
        Try
            ' The reset clears what Open's tick added, so the angle counts only from the
            ' stopwatch's start.
            f.Sum_reset.PerformClick()
            Dim clock = Stopwatch.StartNew()
            Ticks(f, 20)
            Dim seconds = clock.Elapsed.TotalSeconds
            Dim x = CInt(f.x_deg.Text)
            ' The angle should be about rate times elapsed time; the 20% band allows for ticks
            ' that come late.
            Assert.InRange(x / (45.48 * seconds), 0.8, 1.2)
            ' Y's rate of exactly 25 adds nothing, so only rates strictly above the sensitivity
            ' are integrated.
            Assert.Equal("0", f.y_deg.Text)
            Assert.InRange(CInt(f.z_deg.Text) / (-36.14 * seconds), 0.8, 1.2)
            ' The bar, 90 long from its fixed end (82,122), leans left by the X angle.
            Dim s = f.WiimoteShape
            ' This is the angle of the line from the fixed end (82,122) to the free end (X1,Y1),
            ' measured from the vertical, and it is positive when the free end is left of x=82.
            Dim lean = Math.Atan2(82 - s.X1, 122 - s.Y1) * 180 / Math.PI
            Assert.InRange(lean, x - 1, x + 2)
            ' Only X1 and Y1 move; X2 and Y2 stay at the fixed end.
            Assert.Equal({82, 122}, {s.X2, s.Y2})
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ScrollingTheSensitivityRaisesTheThreshold()
        ' X 600 / 19.9 = 30.2 deg/s: above the sensitivity 25, below 35.
        Dim f = Open("80,8485,7885,7885,0,0,0")
        Try
            Ticks(f, 5)
            Assert.NotEqual("0", f.x_deg.Text)
            ' A click on the track right of the thumb scrolls by LargeChange (10).
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, f.Sensitivitiy.Width - 20, f.Sensitivitiy.Height \ 2, 0)
            ' These handlers are protected, so they are called by reflection. Invoking Control's
            ' method on the scroll bar still runs the scroll bar's own override, just as a real
            ' click would.
            For Each name In {"OnMouseDown", "OnMouseUp"}
                GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Sensitivitiy, {click})
            Next
            ' 25 plus one LargeChange of 10 gives 35.
            Assert.Equal(35, f.Sensitivitiy.Value)
            Assert.Equal("35", f.Sensitivity_lbl.Text)
            f.Sum_reset.PerformClick()
            Ticks(f, 5)
            ' After the reset, X's 30.2 deg/s is now below 35, so nothing builds up.
            Assert.Equal("0", f.x_deg.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CalibrationAveragesFiftyReadingsAndClearsTheAngles()
        ' Y 2000 / 19 = 105 deg/s builds up an angle before calibration.
        Dim f = Open("80,8085,9885,7885,0,0,0")
        Try
            Ticks(f, 3)
            Assert.NotEqual("0", f.y_deg.Text)
            ' Halfway through the 50 readings, 150 ms apart, the remote's X moves from 8085 to 10085.
            Dim move As New Threading.Thread(
                Sub()
                    Threading.Thread.Sleep(3700)
                    IO.File.WriteAllText("wiimote.tmp", "80,10085,9885,7885,0,0,0")
                    ' The new line is written to a temporary file and then swapped in, so the form
                    ' never reads a half-written wiimote.txt.
                    IO.File.Replace("wiimote.tmp", "wiimote.txt", Nothing)
                End Sub)
            move.Start()
            ' The click returns only when calibration ends, so the move lands inside it.
            f.calib.PerformClick()
            move.Join()
            Ticks(f, 1)
            ' A zero between the two readings gives X between 40 / 19.9 and 1960 / 19.9 deg/s.
            Assert.InRange(CInt(f.motionxval.Text), 2, 98)
            ' Y and Z did not change during calibration, so their zeros equal their readings.
            Assert.Equal({"0", "0"}, {f.motionyval.Text, f.motionzval.Text})
            Assert.Equal("0", f.y_deg.Text)
            ' X integrates over one tick, not over the 7.5 s that calibration took.
            Assert.InRange(CInt(f.x_deg.Text), 0, 20)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResetClearsTheAnglesAndStandsTheBarUp()
        Dim f = Open("80,8790,8790,8790,0,0,0")
        Try
            ' 905 above zero on every axis builds up angles over these five ticks.
            Ticks(f, 5)
            Feed("80,7885,7885,7885,0,0,0")
            Ticks(f, 1)
            ' With the rates back at zero, the angle is held rather than cleared.
            Assert.NotEqual("0", f.x_deg.Text)
            f.Sum_reset.PerformClick()
            Ticks(f, 1)
            Assert.Equal({"0", "0", "0"}, Angles(f))
            ' Standing upright, the free end is 90 above the fixed end (82,122).
            Assert.Equal({82, 32}, {f.WiimoteShape.X1, f.WiimoteShape.Y1})
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RecordWritesAHeaderEachTimeAndALineATick()
        Dim f = Open("80,8085,7885,7885,0,0,0")
        Dim first, second As Integer
        Try
            f.Save_button.PerformClick()
            Assert.Equal("記録中", f.Save_button.Text)
            Assert.Equal(Color.Pink, f.Save_button.BackColor)
            ' The actual tick count is kept because each tick while recording writes one row.
            first = Ticks(f, 3)
            f.Save_button.PerformClick()
            Assert.Equal("記録", f.Save_button.Text)
            Assert.Equal(Color.Silver, f.Save_button.BackColor)
            ' These ten ticks happen while recording is off and must add no rows.
            Ticks(f, 10)
            ' Starting again appends a second header to the same file rather than overwriting it.
            f.Save_button.PerformClick()
            second = Ticks(f, 1)
            ' Recording is stopped before the form closes, so every row is written before the file
            ' is read.
            f.Save_button.PerformClick()
        Finally
            f.Close()
        End Try
        Dim lines = IO.File.ReadAllLines("data.csv", Text.Encoding.GetEncoding("shift_jis"))
        ' The file holds two headers plus one row per recorded tick.
        Assert.Equal(2 + first + second, lines.Length)
        Assert.Equal({Header, Header}, {lines(0), lines(1 + first)})
        ' Each recording's timer counts from its own start.
        For Each i In {1, 2 + first}
            Dim row = lines(i).Split(","c)
            ' The timer column is in milliseconds from that recording's start, so the first row of
            ' each recording is small.
            Assert.InRange(CLng(row(0)), 0, 300)
            ' wx_zero is 7885 and wx_raw is 8085. wx_sum stays 0 because 10.05 deg/s is below the
            ' sensitivity 25.
            Assert.Equal({"7885", "8085", "0"}, {row(1), row(2), row(4)})
            ' wx_now is written unrounded, about 200 / 19.9 = 10.05.
            Assert.InRange(CSng(row(3)), 10.0, 10.1)
        Next
    End Sub

    <Fact>
    Public Sub ClosingFlushesTheRecordAndTurnsTheRemoteOff()
        Dim f = Open("80,8085,7885,7885,0,0,0")
        f.Save_button.PerformClick()
        Dim count = Ticks(f, 2)
        Dim said As New IO.StringWriter()
        Dim out = Console.Out
        Console.SetOut(said)
        Try
            f.Close()
        Finally
            Console.SetOut(out)
        End Try
        ' All four LEDs are switched off when the form closes.
        Assert.Contains("LEDs 0000", said.ToString())
        Assert.Contains("disconnected", said.ToString())
        Dim lines = IO.File.ReadAllLines("data.csv", Text.Encoding.GetEncoding("shift_jis"))
        ' Closing while recording still writes every recorded tick after the single header.
        Assert.Equal(1 + count, lines.Length)
        Assert.Equal(Header, lines(0))
    End Sub
End Class
