<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TalkTaskParameterDialog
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
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ComboBoxType = New System.Windows.Forms.ComboBox
        Me.TrackBarVolume = New System.Windows.Forms.TrackBar
        Me.TrackBarSpeed = New System.Windows.Forms.TrackBar
        Me.TrackBarTone = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextName = New System.Windows.Forms.TextBox
        Me.TextId = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckDefaultTone = New System.Windows.Forms.CheckBox
        Me.CheckDefaultSpeed = New System.Windows.Forms.CheckBox
        Me.CheckDefaultVolume = New System.Windows.Forms.CheckBox
        Me.CheckDefaultType = New System.Windows.Forms.CheckBox
        Me.LabelToneValue = New System.Windows.Forms.Label
        Me.LabelSpeedValue = New System.Windows.Forms.Label
        Me.LabelVolumeValue = New System.Windows.Forms.Label
        Me.ButtonBouyomiTest = New System.Windows.Forms.Button
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(292, 246)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 0
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(211, 246)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.Location = New System.Drawing.Point(41, 18)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(131, 20)
        Me.ComboBoxType.TabIndex = 2
        '
        'TrackBarVolume
        '
        Me.TrackBarVolume.AutoSize = False
        Me.TrackBarVolume.Location = New System.Drawing.Point(41, 44)
        Me.TrackBarVolume.Maximum = 100
        Me.TrackBarVolume.Name = "TrackBarVolume"
        Me.TrackBarVolume.Size = New System.Drawing.Size(96, 20)
        Me.TrackBarVolume.TabIndex = 3
        Me.TrackBarVolume.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBarVolume.Value = 100
        '
        'TrackBarSpeed
        '
        Me.TrackBarSpeed.AutoSize = False
        Me.TrackBarSpeed.Location = New System.Drawing.Point(41, 70)
        Me.TrackBarSpeed.Maximum = 200
        Me.TrackBarSpeed.Minimum = 50
        Me.TrackBarSpeed.Name = "TrackBarSpeed"
        Me.TrackBarSpeed.Size = New System.Drawing.Size(96, 20)
        Me.TrackBarSpeed.TabIndex = 3
        Me.TrackBarSpeed.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBarSpeed.Value = 100
        '
        'TrackBarTone
        '
        Me.TrackBarTone.AutoSize = False
        Me.TrackBarTone.Location = New System.Drawing.Point(41, 96)
        Me.TrackBarTone.Maximum = 200
        Me.TrackBarTone.Minimum = 50
        Me.TrackBarTone.Name = "TrackBarTone"
        Me.TrackBarTone.Size = New System.Drawing.Size(96, 20)
        Me.TrackBarTone.TabIndex = 3
        Me.TrackBarTone.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBarTone.Value = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "音量"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "速度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "音程"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "声質"
        '
        'TextName
        '
        Me.TextName.Location = New System.Drawing.Point(42, 20)
        Me.TextName.Name = "TextName"
        Me.TextName.Size = New System.Drawing.Size(130, 19)
        Me.TextName.TabIndex = 5
        '
        'TextId
        '
        Me.TextId.Location = New System.Drawing.Point(205, 20)
        Me.TextId.Name = "TextId"
        Me.TextId.Size = New System.Drawing.Size(130, 19)
        Me.TextId.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "名前"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(183, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextId)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 58)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "キャラクターの設定"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonBouyomiTest)
        Me.GroupBox2.Controls.Add(Me.CheckDefaultTone)
        Me.GroupBox2.Controls.Add(Me.CheckDefaultSpeed)
        Me.GroupBox2.Controls.Add(Me.CheckDefaultVolume)
        Me.GroupBox2.Controls.Add(Me.CheckDefaultType)
        Me.GroupBox2.Controls.Add(Me.ComboBoxType)
        Me.GroupBox2.Controls.Add(Me.TrackBarVolume)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TrackBarSpeed)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TrackBarTone)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.LabelToneValue)
        Me.GroupBox2.Controls.Add(Me.LabelSpeedValue)
        Me.GroupBox2.Controls.Add(Me.LabelVolumeValue)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 158)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "棒読みちゃんの設定"
        '
        'CheckDefaultTone
        '
        Me.CheckDefaultTone.AutoSize = True
        Me.CheckDefaultTone.Location = New System.Drawing.Point(185, 99)
        Me.CheckDefaultTone.Name = "CheckDefaultTone"
        Me.CheckDefaultTone.Size = New System.Drawing.Size(153, 16)
        Me.CheckDefaultTone.TabIndex = 5
        Me.CheckDefaultTone.Text = "棒読みちゃんの設定を使用"
        Me.CheckDefaultTone.UseVisualStyleBackColor = True
        '
        'CheckDefaultSpeed
        '
        Me.CheckDefaultSpeed.AutoSize = True
        Me.CheckDefaultSpeed.Location = New System.Drawing.Point(185, 73)
        Me.CheckDefaultSpeed.Name = "CheckDefaultSpeed"
        Me.CheckDefaultSpeed.Size = New System.Drawing.Size(153, 16)
        Me.CheckDefaultSpeed.TabIndex = 5
        Me.CheckDefaultSpeed.Text = "棒読みちゃんの設定を使用"
        Me.CheckDefaultSpeed.UseVisualStyleBackColor = True
        '
        'CheckDefaultVolume
        '
        Me.CheckDefaultVolume.AutoSize = True
        Me.CheckDefaultVolume.Location = New System.Drawing.Point(185, 47)
        Me.CheckDefaultVolume.Name = "CheckDefaultVolume"
        Me.CheckDefaultVolume.Size = New System.Drawing.Size(153, 16)
        Me.CheckDefaultVolume.TabIndex = 5
        Me.CheckDefaultVolume.Text = "棒読みちゃんの設定を使用"
        Me.CheckDefaultVolume.UseVisualStyleBackColor = True
        '
        'CheckDefaultType
        '
        Me.CheckDefaultType.AutoSize = True
        Me.CheckDefaultType.Location = New System.Drawing.Point(185, 20)
        Me.CheckDefaultType.Name = "CheckDefaultType"
        Me.CheckDefaultType.Size = New System.Drawing.Size(153, 16)
        Me.CheckDefaultType.TabIndex = 5
        Me.CheckDefaultType.Text = "棒読みちゃんの設定を使用"
        Me.CheckDefaultType.UseVisualStyleBackColor = True
        '
        'LabelToneValue
        '
        Me.LabelToneValue.AutoSize = True
        Me.LabelToneValue.Location = New System.Drawing.Point(143, 100)
        Me.LabelToneValue.Name = "LabelToneValue"
        Me.LabelToneValue.Size = New System.Drawing.Size(23, 12)
        Me.LabelToneValue.TabIndex = 4
        Me.LabelToneValue.Text = "100"
        '
        'LabelSpeedValue
        '
        Me.LabelSpeedValue.AutoSize = True
        Me.LabelSpeedValue.Location = New System.Drawing.Point(143, 74)
        Me.LabelSpeedValue.Name = "LabelSpeedValue"
        Me.LabelSpeedValue.Size = New System.Drawing.Size(23, 12)
        Me.LabelSpeedValue.TabIndex = 4
        Me.LabelSpeedValue.Text = "100"
        '
        'LabelVolumeValue
        '
        Me.LabelVolumeValue.AutoSize = True
        Me.LabelVolumeValue.Location = New System.Drawing.Point(143, 48)
        Me.LabelVolumeValue.Name = "LabelVolumeValue"
        Me.LabelVolumeValue.Size = New System.Drawing.Size(23, 12)
        Me.LabelVolumeValue.TabIndex = 4
        Me.LabelVolumeValue.Text = "100"
        '
        'ButtonBouyomiTest
        '
        Me.ButtonBouyomiTest.Location = New System.Drawing.Point(263, 129)
        Me.ButtonBouyomiTest.Name = "ButtonBouyomiTest"
        Me.ButtonBouyomiTest.Size = New System.Drawing.Size(75, 23)
        Me.ButtonBouyomiTest.TabIndex = 6
        Me.ButtonBouyomiTest.Text = "テスト"
        Me.ButtonBouyomiTest.UseVisualStyleBackColor = True
        '
        'TalkTaskParameterDialog
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(379, 281)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TalkTaskParameterDialog"
        Me.ShowInTaskbar = False
        Me.Text = "声色の設定"
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents TrackBarVolume As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarSpeed As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarTone As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextName As System.Windows.Forms.TextBox
    Friend WithEvents TextId As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckDefaultTone As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDefaultSpeed As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDefaultVolume As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDefaultType As System.Windows.Forms.CheckBox
    Friend WithEvents LabelToneValue As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedValue As System.Windows.Forms.Label
    Friend WithEvents LabelVolumeValue As System.Windows.Forms.Label
    Friend WithEvents ButtonBouyomiTest As System.Windows.Forms.Button
End Class
