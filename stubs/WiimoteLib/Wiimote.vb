' Stand-in for the WiimoteLib library and a Wii Remote with Motion Plus, with only the
' members Form1 calls. The remote's readings come from the file wiimote.txt in the working
' directory, one line: battery,rawX,rawY,rawZ,yawFast,pitchFast,rollFast (e.g.
' 80,8085,7885,7885,0,0,0); it is read again on each read of WiimoteState. What the remote
' is told is written to standard output.

Public Enum InputReport
    IRExtensionAccel
End Enum

Public Enum ExtensionType
    None
    MotionPlus
End Enum

Public Structure Point3
    Public X As Integer
    Public Y As Integer
    Public Z As Integer
End Structure

Public Structure MotionPlusState
    Public RawValues As Point3
    Public YawFast As Boolean
    Public PitchFast As Boolean
    Public RollFast As Boolean
End Structure

Public Class WiimoteState
    Public Battery As Single
    Public ExtensionType As ExtensionType
    Public MotionPlusState As MotionPlusState
End Class

Public Class Wiimote
    Private Const StateFile As String = "wiimote.txt"
    Private connected As Boolean
    Private motionPlus As Boolean

    Public Sub Connect()
        If Not System.IO.File.Exists(StateFile) Then
            Throw New System.IO.IOException("No Wii Remote found (" & StateFile & " does not exist).")
        End If
        connected = True
    End Sub

    Public Sub Disconnect()
        connected = False
        motionPlus = False
        Console.WriteLine("Wiimote: disconnected")
    End Sub

    Public Sub SetReportType(ByVal type As InputReport, ByVal continuous As Boolean)
        Console.WriteLine("Wiimote: report type " & type.ToString() & ", continuous " & continuous.ToString())
    End Sub

    Public Sub SetLEDs(ByVal led1 As Boolean, ByVal led2 As Boolean, ByVal led3 As Boolean, ByVal led4 As Boolean)
        Console.WriteLine("Wiimote: LEDs " & -CInt(led1) & -CInt(led2) & -CInt(led3) & -CInt(led4))
    End Sub

    Public Sub InitializeMotionPlus()
        motionPlus = True
        Console.WriteLine("Wiimote: Motion Plus initialized")
    End Sub

    Public ReadOnly Property WiimoteState As WiimoteState
        Get
            Dim ws As New WiimoteState()
            If Not connected Then Return ws
            Dim v() As String = System.IO.File.ReadAllText(StateFile).Split(","c)
            ws.Battery = Single.Parse(v(0), Globalization.CultureInfo.InvariantCulture)
            If motionPlus Then
                ws.ExtensionType = ExtensionType.MotionPlus
                ws.MotionPlusState.RawValues.X = Integer.Parse(v(1))
                ws.MotionPlusState.RawValues.Y = Integer.Parse(v(2))
                ws.MotionPlusState.RawValues.Z = Integer.Parse(v(3))
                ws.MotionPlusState.YawFast = v(4).Trim() = "1"
                ws.MotionPlusState.PitchFast = v(5).Trim() = "1"
                ws.MotionPlusState.RollFast = v(6).Trim() = "1"
            End If
            Return ws
        End Get
    End Property
End Class
