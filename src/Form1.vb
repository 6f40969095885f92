' Reads Wii MotionPlus gyro values on each timer tick, turns them into rates and sums them over
' elapsed time into angles, shows them on the form, and can log them to a CSV file. A calibration
' button averages resting samples into the per-axis zero offsets, and those offsets are subtracted
' on every tick. The accumulated sums drive the angle labels, a needle shape and the log rows. The
' connect button must run before the tick reads useful state.
Imports WiimoteLib

Public Class Form1
    Private wm As New Wiimote()
    Private wx_zero As Integer
    Private wy_zero As Integer
    Private wz_zero As Integer
    Private wx_now As Single
    Private wy_now As Single
    Private wz_now As Single
    Private wx_sum As Single
    Private wy_sum As Single
    Private wz_sum As Single
    Private wx As Long
    Private wy As Long
    Private wz As Long
    ''' <summary>
    ''' Opened in append mode when the form is built, so each recording session adds rows to the
    ''' same data.csv; it is closed only when the form closes.
    ''' </summary>
    Private sw As New System.IO.StreamWriter("data.csv", True, System.Text.Encoding.GetEncoding("shift_jis"))
    Private save As Boolean
    Private starttime As Long
    Private passedtime As Long
    Private Timercount1 As Long
    Private Timercount2 As Long
    Private Timercount3 As Long

    Declare Function timeGetTime Lib "winmm" () As UInteger

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        wm.Connect()
        wm.SetReportType(InputReport.IRExtensionAccel, True)
        wm.SetLEDs(False, True, True, False)
        ConnectButton.BackColor = Color.Pink
        ' These defaults serve as zero offsets until calib_Click replaces them with measured
        ' averages.
        wx_zero = 7885
        wy_zero = 7885
        wz_zero = 7885
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ws As WiimoteState

        ' passedtime is the milliseconds between this tick and the previous one; the first tick
        ' measures from Form1_Load or from the end of calibration.
        Timercount2 = Timercount1
        Timercount1 = timeGetTime
        ws = wm.WiimoteState
        passedtime = Timercount1 - Timercount2

        BattBar.Value = ws.Battery
        batt_Val.Text = ws.Battery
        Yaw_ck.Checked = wm.WiimoteState.MotionPlusState.YawFast
        Pitch_ck.Checked = wm.WiimoteState.MotionPlusState.PitchFast
        Roll_ck.Checked = wm.WiimoteState.MotionPlusState.RollFast
        StateLbl.Text = wm.WiimoteState.ExtensionType.ToString


        ' CInt(True) is -1 in VB, so the factor is (440+1560)/440 ≈ 4.55 when the fast flag is set
        ' and 1 otherwise; e.g. raw 8085 with zero 7885 gives 200/19.9 ≈ 10.05, or ≈ 45.7 in fast
        ' mode.
        wx_now = ((ws.MotionPlusState.RawValues.X - wx_zero) / 19.9 * (440 - (1560 * CInt(wm.WiimoteState.MotionPlusState.YawFast)))) / 440
        wy_now = ((ws.MotionPlusState.RawValues.Y - wy_zero) / 19 * (440 - (1560 * CInt(wm.WiimoteState.MotionPlusState.PitchFast)))) / 440
        wz_now = ((ws.MotionPlusState.RawValues.Z - wz_zero) / 16.6 * (440 - (1560 * CInt(wm.WiimoteState.MotionPlusState.RollFast)))) / 440


        ' Only rates above the slider threshold are summed, scaled by elapsed seconds; e.g. 10 for
        ' 20 ms adds 0.2.
        If Math.Abs(wx_now) > Sensitivitiy.Value Then wx_sum = wx_sum + (wx_now * (passedtime / 1000))
        If Math.Abs(wy_now) > Sensitivitiy.Value Then wy_sum = wy_sum + (wy_now * (passedtime / 1000))
        If Math.Abs(wz_now) > Sensitivitiy.Value Then wz_sum = wz_sum + (wz_now * (passedtime / 1000))

        If Henkan_ck.Checked = True Then
            motionxval.Text = ws.MotionPlusState.RawValues.X
            motionyval.Text = ws.MotionPlusState.RawValues.Y
            motionzval.Text = ws.MotionPlusState.RawValues.Z
        Else
            motionxval.Text = Int(wx_now)
            motionyval.Text = Int(wy_now)
            motionzval.Text = Int(wz_now)
        End If

        x_deg.Text = Int(wx_sum)
        y_deg.Text = Int(wy_sum)
        z_deg.Text = Int(wz_sum)

        ' Puts the needle end on a radius-90 circle around (82,122), turned by -wx_sum degrees; at
        ' 0 it sits at (82,32).
        WiimoteShape.X1 = 82 + (90 * Math.Sin(-wx_sum * Math.PI / 180))
        WiimoteShape.Y1 = 122 - (90 * Math.Cos(-wx_sum * Math.PI / 180))

        If save = True Then
            Timercount3 = (Timercount1 - starttime)
            ' The first column is the milliseconds since recording started.
            sw.WriteLine(Timercount3 & "," & wx_zero & "," & ws.MotionPlusState.RawValues.X & "," & wx_now & "," & wx_sum)
        End If

    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        sw.Close()
        wm.SetLEDs(False, False, False, False)
        wm.Disconnect()
    End Sub
    Private Sub IniMotionPlus_Click(sender As Object, e As System.EventArgs) Handles IniMotionPlus.Click
        wm.InitializeMotionPlus()
    End Sub
    Private Sub Henkan_ck_CheckedChanged(sender As Object, e As System.EventArgs) Handles Henkan_ck.CheckedChanged

    End Sub
    ''' <summary>
    ''' Takes 50 samples 150 ms apart on the form's thread, so ticks wait until the loop returns.
    ''' </summary>
    Private Sub calib_Click(sender As Object, e As System.EventArgs) Handles calib.Click
        Dim ws As WiimoteState
        Dim i As Integer

        wx = 0
        wy = 0
        wz = 0
        For i = 0 To 49
            ws = wm.WiimoteState
            wx = wx + ws.MotionPlusState.RawValues.X
            wy = wy + ws.MotionPlusState.RawValues.Y
            wz = wz + ws.MotionPlusState.RawValues.Z

            System.Threading.Thread.Sleep(150)
        Next i

        wx_zero = wx / 50
        wy_zero = wy / 50
        wz_zero = wz / 50
        wx_sum = 0
        wy_sum = 0
        wz_sum = 0
        ' Restarting the tick clock keeps the calibration pause out of the next passedtime.
        Timercount1 = timeGetTime

    End Sub

    Private Sub Sum_reset_Click(sender As Object, e As EventArgs) Handles Sum_reset.Click
        wx_sum = 0
        wy_sum = 0
        wz_sum = 0
    End Sub

    Private Sub Save_button_Click(sender As Object, e As EventArgs) Handles Save_button.Click
        If save = False Then
            Save_button.Text = "記録中"
            Save_button.BackColor = Color.Pink
            save = True
            starttime = timeGetTime
            ' A header row is written on each start, since the file is opened for appending.
            sw.WriteLine("timer,wx_zero,wx_raw,wx_now,wx_sum")
        Else
            Save_button.Text = "記録"
            Save_button.BackColor = Color.Silver
            save = False
        End If

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timercount1 = timeGetTime
    End Sub

    Private Sub Sensitivitiy_Scroll(sender As Object, e As ScrollEventArgs) Handles Sensitivitiy.Scroll
        Sensitivity_lbl.Text = Sensitivitiy.Value
    End Sub


End Class
