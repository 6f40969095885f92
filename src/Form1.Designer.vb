<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BattBar = New System.Windows.Forms.ProgressBar()
        Me.batt_Val = New System.Windows.Forms.Label()
        Me.motionxval = New System.Windows.Forms.Label()
        Me.StateLbl = New System.Windows.Forms.Label()
        Me.IniMotionPlus = New System.Windows.Forms.Button()
        Me.motionyval = New System.Windows.Forms.Label()
        Me.motionzval = New System.Windows.Forms.Label()
        Me.Yaw_ck = New System.Windows.Forms.CheckBox()
        Me.Pitch_ck = New System.Windows.Forms.CheckBox()
        Me.Roll_ck = New System.Windows.Forms.CheckBox()
        Me.X_lbl = New System.Windows.Forms.Label()
        Me.Y_lbl = New System.Windows.Forms.Label()
        Me.Z_lbl = New System.Windows.Forms.Label()
        Me.MotionData = New System.Windows.Forms.GroupBox()
        Me.z_u = New System.Windows.Forms.Label()
        Me.y_u = New System.Windows.Forms.Label()
        Me.x_u = New System.Windows.Forms.Label()
        Me.Henkan_ck = New System.Windows.Forms.CheckBox()
        Me.calib = New System.Windows.Forms.Button()
        Me.wm_deg = New System.Windows.Forms.GroupBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.WiimoteShape = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Integ = New System.Windows.Forms.GroupBox()
        Me.Sum_reset = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.z_deg = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.x_deg = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.y_deg = New System.Windows.Forms.Label()
        Me.Save_button = New System.Windows.Forms.Button()
        Me.Sensitivitiy = New System.Windows.Forms.HScrollBar()
        Me.Sensitivity_lbl = New System.Windows.Forms.Label()
        Me.Batt_Label = New System.Windows.Forms.Label()
        Me.Sensitivity = New System.Windows.Forms.Label()
        Me.MotionData.SuspendLayout()
        Me.wm_deg.SuspendLayout()
        Me.Integ.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(200, 321)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(87, 38)
        Me.ConnectButton.TabIndex = 0
        Me.ConnectButton.Text = "接続"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'BattBar
        '
        Me.BattBar.Location = New System.Drawing.Point(157, 13)
        Me.BattBar.Name = "BattBar"
        Me.BattBar.Size = New System.Drawing.Size(87, 17)
        Me.BattBar.TabIndex = 1
        '
        'batt_Val
        '
        Me.batt_Val.BackColor = System.Drawing.Color.White
        Me.batt_Val.Location = New System.Drawing.Point(250, 13)
        Me.batt_Val.Name = "batt_Val"
        Me.batt_Val.Size = New System.Drawing.Size(37, 17)
        Me.batt_Val.TabIndex = 2
        Me.batt_Val.Text = "0"
        Me.batt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'motionxval
        '
        Me.motionxval.BackColor = System.Drawing.Color.White
        Me.motionxval.Location = New System.Drawing.Point(32, 22)
        Me.motionxval.Name = "motionxval"
        Me.motionxval.Size = New System.Drawing.Size(40, 19)
        Me.motionxval.TabIndex = 3
        Me.motionxval.Text = "0"
        Me.motionxval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StateLbl
        '
        Me.StateLbl.BackColor = System.Drawing.Color.White
        Me.StateLbl.Location = New System.Drawing.Point(11, 33)
        Me.StateLbl.Name = "StateLbl"
        Me.StateLbl.Size = New System.Drawing.Size(87, 16)
        Me.StateLbl.TabIndex = 6
        Me.StateLbl.Text = "State"
        Me.StateLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IniMotionPlus
        '
        Me.IniMotionPlus.Location = New System.Drawing.Point(11, 11)
        Me.IniMotionPlus.Name = "IniMotionPlus"
        Me.IniMotionPlus.Size = New System.Drawing.Size(87, 19)
        Me.IniMotionPlus.TabIndex = 7
        Me.IniMotionPlus.Text = "Motion+"
        Me.IniMotionPlus.UseVisualStyleBackColor = True
        '
        'motionyval
        '
        Me.motionyval.BackColor = System.Drawing.Color.White
        Me.motionyval.Location = New System.Drawing.Point(32, 46)
        Me.motionyval.Name = "motionyval"
        Me.motionyval.Size = New System.Drawing.Size(40, 19)
        Me.motionyval.TabIndex = 8
        Me.motionyval.Text = "0"
        Me.motionyval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'motionzval
        '
        Me.motionzval.BackColor = System.Drawing.Color.White
        Me.motionzval.Location = New System.Drawing.Point(32, 71)
        Me.motionzval.Name = "motionzval"
        Me.motionzval.Size = New System.Drawing.Size(40, 19)
        Me.motionzval.TabIndex = 9
        Me.motionzval.Text = "0"
        Me.motionzval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Yaw_ck
        '
        Me.Yaw_ck.AutoSize = True
        Me.Yaw_ck.Location = New System.Drawing.Point(122, 26)
        Me.Yaw_ck.Name = "Yaw_ck"
        Me.Yaw_ck.Size = New System.Drawing.Size(45, 16)
        Me.Yaw_ck.TabIndex = 10
        Me.Yaw_ck.Text = "Yaw"
        Me.Yaw_ck.UseVisualStyleBackColor = True
        '
        'Pitch_ck
        '
        Me.Pitch_ck.AutoSize = True
        Me.Pitch_ck.Location = New System.Drawing.Point(122, 49)
        Me.Pitch_ck.Name = "Pitch_ck"
        Me.Pitch_ck.Size = New System.Drawing.Size(50, 16)
        Me.Pitch_ck.TabIndex = 11
        Me.Pitch_ck.Text = "Pitch"
        Me.Pitch_ck.UseVisualStyleBackColor = True
        '
        'Roll_ck
        '
        Me.Roll_ck.AutoSize = True
        Me.Roll_ck.Location = New System.Drawing.Point(122, 73)
        Me.Roll_ck.Name = "Roll_ck"
        Me.Roll_ck.Size = New System.Drawing.Size(44, 16)
        Me.Roll_ck.TabIndex = 12
        Me.Roll_ck.Text = "Roll"
        Me.Roll_ck.UseVisualStyleBackColor = True
        '
        'X_lbl
        '
        Me.X_lbl.AutoSize = True
        Me.X_lbl.Location = New System.Drawing.Point(14, 27)
        Me.X_lbl.Name = "X_lbl"
        Me.X_lbl.Size = New System.Drawing.Size(12, 12)
        Me.X_lbl.TabIndex = 13
        Me.X_lbl.Text = "X"
        '
        'Y_lbl
        '
        Me.Y_lbl.AutoSize = True
        Me.Y_lbl.Location = New System.Drawing.Point(14, 50)
        Me.Y_lbl.Name = "Y_lbl"
        Me.Y_lbl.Size = New System.Drawing.Size(12, 12)
        Me.Y_lbl.TabIndex = 14
        Me.Y_lbl.Text = "Y"
        '
        'Z_lbl
        '
        Me.Z_lbl.AutoSize = True
        Me.Z_lbl.Location = New System.Drawing.Point(14, 74)
        Me.Z_lbl.Name = "Z_lbl"
        Me.Z_lbl.Size = New System.Drawing.Size(12, 12)
        Me.Z_lbl.TabIndex = 15
        Me.Z_lbl.Text = "Z"
        '
        'MotionData
        '
        Me.MotionData.Controls.Add(Me.z_u)
        Me.MotionData.Controls.Add(Me.y_u)
        Me.MotionData.Controls.Add(Me.Z_lbl)
        Me.MotionData.Controls.Add(Me.x_u)
        Me.MotionData.Controls.Add(Me.Y_lbl)
        Me.MotionData.Controls.Add(Me.Henkan_ck)
        Me.MotionData.Controls.Add(Me.X_lbl)
        Me.MotionData.Controls.Add(Me.Roll_ck)
        Me.MotionData.Controls.Add(Me.Pitch_ck)
        Me.MotionData.Controls.Add(Me.Yaw_ck)
        Me.MotionData.Controls.Add(Me.motionzval)
        Me.MotionData.Controls.Add(Me.motionyval)
        Me.MotionData.Controls.Add(Me.motionxval)
        Me.MotionData.Location = New System.Drawing.Point(12, 68)
        Me.MotionData.Name = "MotionData"
        Me.MotionData.Size = New System.Drawing.Size(185, 126)
        Me.MotionData.TabIndex = 16
        Me.MotionData.TabStop = False
        Me.MotionData.Text = "モーションプラスのデータ"
        '
        'z_u
        '
        Me.z_u.AutoSize = True
        Me.z_u.Location = New System.Drawing.Point(78, 74)
        Me.z_u.Name = "z_u"
        Me.z_u.Size = New System.Drawing.Size(35, 12)
        Me.z_u.TabIndex = 21
        Me.z_u.Text = "deg/s"
        '
        'y_u
        '
        Me.y_u.AutoSize = True
        Me.y_u.Location = New System.Drawing.Point(78, 50)
        Me.y_u.Name = "y_u"
        Me.y_u.Size = New System.Drawing.Size(35, 12)
        Me.y_u.TabIndex = 20
        Me.y_u.Text = "deg/s"
        '
        'x_u
        '
        Me.x_u.AutoSize = True
        Me.x_u.Location = New System.Drawing.Point(78, 27)
        Me.x_u.Name = "x_u"
        Me.x_u.Size = New System.Drawing.Size(35, 12)
        Me.x_u.TabIndex = 19
        Me.x_u.Text = "deg/s"
        '
        'Henkan_ck
        '
        Me.Henkan_ck.AutoSize = True
        Me.Henkan_ck.Location = New System.Drawing.Point(84, 97)
        Me.Henkan_ck.Name = "Henkan_ck"
        Me.Henkan_ck.Size = New System.Drawing.Size(88, 16)
        Me.Henkan_ck.TabIndex = 17
        Me.Henkan_ck.Text = "生データ表示"
        Me.Henkan_ck.UseVisualStyleBackColor = True
        '
        'calib
        '
        Me.calib.Location = New System.Drawing.Point(202, 208)
        Me.calib.Name = "calib"
        Me.calib.Size = New System.Drawing.Size(85, 28)
        Me.calib.TabIndex = 18
        Me.calib.Text = "校正"
        Me.calib.UseVisualStyleBackColor = True
        '
        'wm_deg
        '
        Me.wm_deg.BackColor = System.Drawing.Color.White
        Me.wm_deg.Controls.Add(Me.ShapeContainer1)
        Me.wm_deg.Location = New System.Drawing.Point(12, 202)
        Me.wm_deg.Name = "wm_deg"
        Me.wm_deg.Size = New System.Drawing.Size(182, 160)
        Me.wm_deg.TabIndex = 19
        Me.wm_deg.TabStop = False
        Me.wm_deg.Text = "wiiリモコンの角度"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 15)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.WiimoteShape})
        Me.ShapeContainer1.Size = New System.Drawing.Size(176, 142)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'WiimoteShape
        '
        Me.WiimoteShape.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.WiimoteShape.BorderWidth = 20
        Me.WiimoteShape.Name = "WiimoteShape"
        Me.WiimoteShape.X1 = 82
        Me.WiimoteShape.X2 = 82
        Me.WiimoteShape.Y1 = 32
        Me.WiimoteShape.Y2 = 122
        '
        'Integ
        '
        Me.Integ.Controls.Add(Me.Sum_reset)
        Me.Integ.Controls.Add(Me.Label1)
        Me.Integ.Controls.Add(Me.z_deg)
        Me.Integ.Controls.Add(Me.Label2)
        Me.Integ.Controls.Add(Me.x_deg)
        Me.Integ.Controls.Add(Me.Label3)
        Me.Integ.Controls.Add(Me.y_deg)
        Me.Integ.Location = New System.Drawing.Point(202, 68)
        Me.Integ.Name = "Integ"
        Me.Integ.Size = New System.Drawing.Size(85, 126)
        Me.Integ.TabIndex = 20
        Me.Integ.TabStop = False
        Me.Integ.Text = "積分値"
        '
        'Sum_reset
        '
        Me.Sum_reset.Location = New System.Drawing.Point(10, 93)
        Me.Sum_reset.Name = "Sum_reset"
        Me.Sum_reset.Size = New System.Drawing.Size(70, 23)
        Me.Sum_reset.TabIndex = 28
        Me.Sum_reset.Text = "リセット"
        Me.Sum_reset.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 12)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Z"
        '
        'z_deg
        '
        Me.z_deg.BackColor = System.Drawing.Color.White
        Me.z_deg.Location = New System.Drawing.Point(21, 70)
        Me.z_deg.Name = "z_deg"
        Me.z_deg.Size = New System.Drawing.Size(40, 19)
        Me.z_deg.TabIndex = 24
        Me.z_deg.Text = "0"
        Me.z_deg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Y"
        '
        'x_deg
        '
        Me.x_deg.BackColor = System.Drawing.Color.White
        Me.x_deg.Location = New System.Drawing.Point(21, 21)
        Me.x_deg.Name = "x_deg"
        Me.x_deg.Size = New System.Drawing.Size(40, 19)
        Me.x_deg.TabIndex = 22
        Me.x_deg.Text = "0"
        Me.x_deg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "X"
        '
        'y_deg
        '
        Me.y_deg.BackColor = System.Drawing.Color.White
        Me.y_deg.Location = New System.Drawing.Point(21, 45)
        Me.y_deg.Name = "y_deg"
        Me.y_deg.Size = New System.Drawing.Size(40, 19)
        Me.y_deg.TabIndex = 23
        Me.y_deg.Text = "0"
        Me.y_deg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Save_button
        '
        Me.Save_button.Location = New System.Drawing.Point(200, 242)
        Me.Save_button.Name = "Save_button"
        Me.Save_button.Size = New System.Drawing.Size(87, 30)
        Me.Save_button.TabIndex = 21
        Me.Save_button.Text = "記録"
        Me.Save_button.UseVisualStyleBackColor = True
        '
        'Sensitivitiy
        '
        Me.Sensitivitiy.Location = New System.Drawing.Point(157, 33)
        Me.Sensitivitiy.Name = "Sensitivitiy"
        Me.Sensitivitiy.Size = New System.Drawing.Size(87, 16)
        Me.Sensitivitiy.TabIndex = 22
        Me.Sensitivitiy.Value = 25
        '
        'Sensitivity_lbl
        '
        Me.Sensitivity_lbl.BackColor = System.Drawing.Color.White
        Me.Sensitivity_lbl.Location = New System.Drawing.Point(250, 32)
        Me.Sensitivity_lbl.Name = "Sensitivity_lbl"
        Me.Sensitivity_lbl.Size = New System.Drawing.Size(37, 17)
        Me.Sensitivity_lbl.TabIndex = 23
        Me.Sensitivity_lbl.Text = "25"
        Me.Sensitivity_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Batt_Label
        '
        Me.Batt_Label.AutoSize = True
        Me.Batt_Label.Location = New System.Drawing.Point(124, 15)
        Me.Batt_Label.Name = "Batt_Label"
        Me.Batt_Label.Size = New System.Drawing.Size(27, 12)
        Me.Batt_Label.TabIndex = 26
        Me.Batt_Label.Text = "Batt"
        Me.Batt_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sensitivity
        '
        Me.Sensitivity.AutoSize = True
        Me.Sensitivity.Location = New System.Drawing.Point(124, 37)
        Me.Sensitivity.Name = "Sensitivity"
        Me.Sensitivity.Size = New System.Drawing.Size(29, 12)
        Me.Sensitivity.TabIndex = 27
        Me.Sensitivity.Text = "感度"
        Me.Sensitivity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(299, 374)
        Me.Controls.Add(Me.Sensitivity)
        Me.Controls.Add(Me.Batt_Label)
        Me.Controls.Add(Me.Sensitivity_lbl)
        Me.Controls.Add(Me.Sensitivitiy)
        Me.Controls.Add(Me.Save_button)
        Me.Controls.Add(Me.Integ)
        Me.Controls.Add(Me.wm_deg)
        Me.Controls.Add(Me.calib)
        Me.Controls.Add(Me.MotionData)
        Me.Controls.Add(Me.IniMotionPlus)
        Me.Controls.Add(Me.StateLbl)
        Me.Controls.Add(Me.batt_Val)
        Me.Controls.Add(Me.BattBar)
        Me.Controls.Add(Me.ConnectButton)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "Form1"
        Me.Text = "Wiimotion_test"
        Me.MotionData.ResumeLayout(False)
        Me.MotionData.PerformLayout()
        Me.wm_deg.ResumeLayout(False)
        Me.Integ.ResumeLayout(False)
        Me.Integ.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BattBar As System.Windows.Forms.ProgressBar
    Friend WithEvents batt_Val As System.Windows.Forms.Label
    Friend WithEvents motionxval As System.Windows.Forms.Label
    Friend WithEvents StateLbl As System.Windows.Forms.Label
    Friend WithEvents IniMotionPlus As System.Windows.Forms.Button
    Friend WithEvents motionyval As System.Windows.Forms.Label
    Friend WithEvents motionzval As System.Windows.Forms.Label
    Friend WithEvents Yaw_ck As System.Windows.Forms.CheckBox
    Friend WithEvents Pitch_ck As System.Windows.Forms.CheckBox
    Friend WithEvents Roll_ck As System.Windows.Forms.CheckBox
    Friend WithEvents X_lbl As System.Windows.Forms.Label
    Friend WithEvents Y_lbl As System.Windows.Forms.Label
    Friend WithEvents Z_lbl As System.Windows.Forms.Label
    Friend WithEvents MotionData As System.Windows.Forms.GroupBox
    Friend WithEvents Henkan_ck As System.Windows.Forms.CheckBox
    Friend WithEvents calib As System.Windows.Forms.Button
    Friend WithEvents z_u As System.Windows.Forms.Label
    Friend WithEvents y_u As System.Windows.Forms.Label
    Friend WithEvents x_u As System.Windows.Forms.Label
    Friend WithEvents wm_deg As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents WiimoteShape As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Integ As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents z_deg As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents x_deg As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents y_deg As System.Windows.Forms.Label
    Friend WithEvents Sum_reset As System.Windows.Forms.Button
    Friend WithEvents Save_button As System.Windows.Forms.Button
    Friend WithEvents Sensitivitiy As System.Windows.Forms.HScrollBar
    Friend WithEvents Sensitivity_lbl As System.Windows.Forms.Label
    Friend WithEvents Batt_Label As System.Windows.Forms.Label
    Friend WithEvents Sensitivity As System.Windows.Forms.Label

End Class
