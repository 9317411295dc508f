<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeywordDialog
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TextSound = New System.Windows.Forms.TextBox
        Me.ButtonPlaySound = New System.Windows.Forms.Button
        Me.ButtonSelectSound = New System.Windows.Forms.Button
        Me.CheckUseSound = New System.Windows.Forms.CheckBox
        Me.CheckIgnoreKanaType = New System.Windows.Forms.CheckBox
        Me.CheckIgnoreWidth = New System.Windows.Forms.CheckBox
        Me.CheckIgnoreCase = New System.Windows.Forms.CheckBox
        Me.CheckBackColor = New System.Windows.Forms.CheckBox
        Me.CheckForeColor = New System.Windows.Forms.CheckBox
        Me.LabelColorBoxBack = New System.Windows.Forms.Label
        Me.LabelColorBoxFore = New System.Windows.Forms.Label
        Me.CheckUseColor = New System.Windows.Forms.CheckBox
        Me.TextNotKeys = New System.Windows.Forms.TextBox
        Me.TextAndKeys = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextKeys = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.TextSound)
        Me.GroupBox12.Controls.Add(Me.ButtonPlaySound)
        Me.GroupBox12.Controls.Add(Me.ButtonSelectSound)
        Me.GroupBox12.Controls.Add(Me.CheckUseSound)
        Me.GroupBox12.Controls.Add(Me.CheckIgnoreKanaType)
        Me.GroupBox12.Controls.Add(Me.CheckIgnoreWidth)
        Me.GroupBox12.Controls.Add(Me.CheckIgnoreCase)
        Me.GroupBox12.Controls.Add(Me.CheckBackColor)
        Me.GroupBox12.Controls.Add(Me.CheckForeColor)
        Me.GroupBox12.Controls.Add(Me.LabelColorBoxBack)
        Me.GroupBox12.Controls.Add(Me.LabelColorBoxFore)
        Me.GroupBox12.Controls.Add(Me.CheckUseColor)
        Me.GroupBox12.Controls.Add(Me.TextNotKeys)
        Me.GroupBox12.Controls.Add(Me.TextAndKeys)
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Controls.Add(Me.Label19)
        Me.GroupBox12.Controls.Add(Me.TextKeys)
        Me.GroupBox12.Controls.Add(Me.Label18)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(244, 332)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "キーワード設定"
        '
        'TextSound
        '
        Me.TextSound.Location = New System.Drawing.Point(24, 238)
        Me.TextSound.Name = "TextSound"
        Me.TextSound.ReadOnly = True
        Me.TextSound.Size = New System.Drawing.Size(149, 19)
        Me.TextSound.TabIndex = 18
        '
        'ButtonPlaySound
        '
        Me.ButtonPlaySound.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonPlaySound.Location = New System.Drawing.Point(179, 238)
        Me.ButtonPlaySound.Name = "ButtonPlaySound"
        Me.ButtonPlaySound.Size = New System.Drawing.Size(17, 20)
        Me.ButtonPlaySound.TabIndex = 17
        Me.ButtonPlaySound.Text = "♪"
        Me.ButtonPlaySound.UseVisualStyleBackColor = True
        '
        'ButtonSelectSound
        '
        Me.ButtonSelectSound.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonSelectSound.Location = New System.Drawing.Point(197, 238)
        Me.ButtonSelectSound.Name = "ButtonSelectSound"
        Me.ButtonSelectSound.Size = New System.Drawing.Size(41, 20)
        Me.ButtonSelectSound.TabIndex = 16
        Me.ButtonSelectSound.Text = "参照"
        Me.ButtonSelectSound.UseVisualStyleBackColor = True
        '
        'CheckUseSound
        '
        Me.CheckUseSound.AutoSize = True
        Me.CheckUseSound.Location = New System.Drawing.Point(8, 216)
        Me.CheckUseSound.Name = "CheckUseSound"
        Me.CheckUseSound.Size = New System.Drawing.Size(194, 16)
        Me.CheckUseSound.TabIndex = 10
        Me.CheckUseSound.Text = "キーワード固有の着信音を使用する"
        Me.CheckUseSound.UseVisualStyleBackColor = True
        '
        'CheckIgnoreKanaType
        '
        Me.CheckIgnoreKanaType.AutoSize = True
        Me.CheckIgnoreKanaType.Location = New System.Drawing.Point(8, 285)
        Me.CheckIgnoreKanaType.Name = "CheckIgnoreKanaType"
        Me.CheckIgnoreKanaType.Size = New System.Drawing.Size(160, 16)
        Me.CheckIgnoreKanaType.TabIndex = 9
        Me.CheckIgnoreKanaType.Text = "ひらがなカタカナを区別しない"
        Me.CheckIgnoreKanaType.UseVisualStyleBackColor = True
        '
        'CheckIgnoreWidth
        '
        Me.CheckIgnoreWidth.AutoSize = True
        Me.CheckIgnoreWidth.Location = New System.Drawing.Point(8, 307)
        Me.CheckIgnoreWidth.Name = "CheckIgnoreWidth"
        Me.CheckIgnoreWidth.Size = New System.Drawing.Size(134, 16)
        Me.CheckIgnoreWidth.TabIndex = 9
        Me.CheckIgnoreWidth.Text = "全角半角を区別しない"
        Me.CheckIgnoreWidth.UseVisualStyleBackColor = True
        '
        'CheckIgnoreCase
        '
        Me.CheckIgnoreCase.AutoSize = True
        Me.CheckIgnoreCase.Location = New System.Drawing.Point(8, 263)
        Me.CheckIgnoreCase.Name = "CheckIgnoreCase"
        Me.CheckIgnoreCase.Size = New System.Drawing.Size(158, 16)
        Me.CheckIgnoreCase.TabIndex = 9
        Me.CheckIgnoreCase.Text = "大文字小文字を区別しない"
        Me.CheckIgnoreCase.UseVisualStyleBackColor = True
        '
        'CheckBackColor
        '
        Me.CheckBackColor.AutoSize = True
        Me.CheckBackColor.Checked = True
        Me.CheckBackColor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBackColor.Location = New System.Drawing.Point(24, 194)
        Me.CheckBackColor.Name = "CheckBackColor"
        Me.CheckBackColor.Size = New System.Drawing.Size(60, 16)
        Me.CheckBackColor.TabIndex = 8
        Me.CheckBackColor.Text = "背景色"
        Me.CheckBackColor.UseVisualStyleBackColor = True
        '
        'CheckForeColor
        '
        Me.CheckForeColor.AutoSize = True
        Me.CheckForeColor.Checked = True
        Me.CheckForeColor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckForeColor.Location = New System.Drawing.Point(24, 172)
        Me.CheckForeColor.Name = "CheckForeColor"
        Me.CheckForeColor.Size = New System.Drawing.Size(60, 16)
        Me.CheckForeColor.TabIndex = 8
        Me.CheckForeColor.Text = "文字色"
        Me.CheckForeColor.UseVisualStyleBackColor = True
        '
        'LabelColorBoxBack
        '
        Me.LabelColorBoxBack.BackColor = System.Drawing.Color.LightGreen
        Me.LabelColorBoxBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxBack.Location = New System.Drawing.Point(90, 192)
        Me.LabelColorBoxBack.Name = "LabelColorBoxBack"
        Me.LabelColorBoxBack.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxBack.TabIndex = 7
        '
        'LabelColorBoxFore
        '
        Me.LabelColorBoxFore.BackColor = System.Drawing.Color.Black
        Me.LabelColorBoxFore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxFore.Location = New System.Drawing.Point(90, 169)
        Me.LabelColorBoxFore.Name = "LabelColorBoxFore"
        Me.LabelColorBoxFore.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxFore.TabIndex = 7
        '
        'CheckUseColor
        '
        Me.CheckUseColor.AutoSize = True
        Me.CheckUseColor.Location = New System.Drawing.Point(8, 150)
        Me.CheckUseColor.Name = "CheckUseColor"
        Me.CheckUseColor.Size = New System.Drawing.Size(170, 16)
        Me.CheckUseColor.TabIndex = 6
        Me.CheckUseColor.Text = "キーワード固有の色を使用する"
        Me.CheckUseColor.UseVisualStyleBackColor = True
        '
        'TextNotKeys
        '
        Me.TextNotKeys.Location = New System.Drawing.Point(8, 114)
        Me.TextNotKeys.Name = "TextNotKeys"
        Me.TextNotKeys.Size = New System.Drawing.Size(226, 19)
        Me.TextNotKeys.TabIndex = 5
        '
        'TextAndKeys
        '
        Me.TextAndKeys.Location = New System.Drawing.Point(8, 77)
        Me.TextAndKeys.Name = "TextAndKeys"
        Me.TextAndKeys.Size = New System.Drawing.Size(226, 19)
        Me.TextAndKeys.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 99)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 12)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "NGワード"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 12)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "必須ワード"
        '
        'TextKeys
        '
        Me.TextKeys.Location = New System.Drawing.Point(8, 36)
        Me.TextKeys.Name = "TextKeys"
        Me.TextKeys.Size = New System.Drawing.Size(226, 19)
        Me.TextKeys.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "通常ワード"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(181, 350)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(100, 350)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 4
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'KeywordDialog
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(268, 385)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.GroupBox12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "KeywordDialog"
        Me.ShowInTaskbar = False
        Me.Text = "キーワードの設定"
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextNotKeys As System.Windows.Forms.TextBox
    Friend WithEvents TextAndKeys As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextKeys As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents CheckUseColor As System.Windows.Forms.CheckBox
    Friend WithEvents LabelColorBoxBack As System.Windows.Forms.Label
    Friend WithEvents LabelColorBoxFore As System.Windows.Forms.Label
    Friend WithEvents CheckBackColor As System.Windows.Forms.CheckBox
    Friend WithEvents CheckForeColor As System.Windows.Forms.CheckBox
    Friend WithEvents CheckIgnoreKanaType As System.Windows.Forms.CheckBox
    Friend WithEvents CheckIgnoreWidth As System.Windows.Forms.CheckBox
    Friend WithEvents CheckIgnoreCase As System.Windows.Forms.CheckBox
    Friend WithEvents CheckUseSound As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSelectSound As System.Windows.Forms.Button
    Friend WithEvents ButtonPlaySound As System.Windows.Forms.Button
    Friend WithEvents TextSound As System.Windows.Forms.TextBox
End Class
