<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRESET
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRESET))
        Me.预设 = New System.Windows.Forms.GroupBox()
        Me.改变信号源 = New System.Windows.Forms.CheckBox()
        Me.预设提示 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.擦除 = New System.Windows.Forms.Button()
        Me.保存 = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.调取 = New System.Windows.Forms.Button()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.预设.SuspendLayout()
        Me.SuspendLayout()
        '
        '预设
        '
        Me.预设.Controls.Add(Me.改变信号源)
        Me.预设.Controls.Add(Me.预设提示)
        Me.预设.Controls.Add(Me.RadioButton3)
        Me.预设.Controls.Add(Me.擦除)
        Me.预设.Controls.Add(Me.保存)
        Me.预设.Controls.Add(Me.RadioButton1)
        Me.预设.Controls.Add(Me.调取)
        Me.预设.Controls.Add(Me.RadioButton2)
        Me.预设.Controls.Add(Me.RadioButton10)
        Me.预设.Controls.Add(Me.RadioButton9)
        Me.预设.Controls.Add(Me.RadioButton4)
        Me.预设.Controls.Add(Me.RadioButton8)
        Me.预设.Controls.Add(Me.RadioButton5)
        Me.预设.Controls.Add(Me.RadioButton6)
        Me.预设.Controls.Add(Me.RadioButton7)
        Me.预设.Location = New System.Drawing.Point(12, 3)
        Me.预设.Name = "预设"
        Me.预设.Size = New System.Drawing.Size(361, 229)
        Me.预设.TabIndex = 58
        Me.预设.TabStop = False
        Me.预设.Text = "图层预设"
        '
        '改变信号源
        '
        Me.改变信号源.AutoSize = True
        Me.改变信号源.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.改变信号源.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.改变信号源.Location = New System.Drawing.Point(232, 78)
        Me.改变信号源.Name = "改变信号源"
        Me.改变信号源.Size = New System.Drawing.Size(98, 24)
        Me.改变信号源.TabIndex = 60
        Me.改变信号源.Text = "切换信号源"
        Me.改变信号源.UseVisualStyleBackColor = True
        '
        '预设提示
        '
        Me.预设提示.AutoSize = True
        Me.预设提示.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.预设提示.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.预设提示.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.预设提示.Location = New System.Drawing.Point(37, 79)
        Me.预设提示.Name = "预设提示"
        Me.预设提示.Size = New System.Drawing.Size(113, 17)
        Me.预设提示.TabIndex = 59
        Me.预设提示.Text = "* 绿色表示已有预设"
        '
        'RadioButton3
        '
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton3.Location = New System.Drawing.Point(161, 116)
        Me.RadioButton3.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton3.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "3"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        '擦除
        '
        Me.擦除.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.擦除.Location = New System.Drawing.Point(240, 32)
        Me.擦除.Name = "擦除"
        Me.擦除.Size = New System.Drawing.Size(54, 31)
        Me.擦除.TabIndex = 58
        Me.擦除.Text = "擦除"
        Me.擦除.UseVisualStyleBackColor = True
        '
        '保存
        '
        Me.保存.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.保存.Location = New System.Drawing.Point(154, 32)
        Me.保存.Name = "保存"
        Me.保存.Size = New System.Drawing.Size(54, 31)
        Me.保存.TabIndex = 58
        Me.保存.Text = "保存"
        Me.保存.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton1.Location = New System.Drawing.Point(21, 116)
        Me.RadioButton1.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton1.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton1.TabIndex = 39
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "1"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        '调取
        '
        Me.调取.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.调取.Location = New System.Drawing.Point(68, 33)
        Me.调取.Name = "调取"
        Me.调取.Size = New System.Drawing.Size(54, 31)
        Me.调取.TabIndex = 58
        Me.调取.Text = "调取"
        Me.调取.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton2.Location = New System.Drawing.Point(91, 116)
        Me.RadioButton2.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton2.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton2.TabIndex = 39
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "2"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton10.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton10.Location = New System.Drawing.Point(301, 171)
        Me.RadioButton10.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton10.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton10.TabIndex = 39
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "10"
        Me.RadioButton10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton9.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton9.Location = New System.Drawing.Point(231, 171)
        Me.RadioButton9.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton9.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton9.TabIndex = 39
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "9"
        Me.RadioButton9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton4.Location = New System.Drawing.Point(231, 116)
        Me.RadioButton4.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton4.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton4.TabIndex = 39
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "4"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton8.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton8.Location = New System.Drawing.Point(161, 171)
        Me.RadioButton8.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton8.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton8.TabIndex = 39
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "8"
        Me.RadioButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton5.Location = New System.Drawing.Point(301, 116)
        Me.RadioButton5.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton5.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton5.TabIndex = 39
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "5"
        Me.RadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton6.Location = New System.Drawing.Point(21, 171)
        Me.RadioButton6.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton6.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton6.TabIndex = 39
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "6"
        Me.RadioButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!)
        Me.RadioButton7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RadioButton7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton7.Location = New System.Drawing.Point(91, 171)
        Me.RadioButton7.MaximumSize = New System.Drawing.Size(80, 80)
        Me.RadioButton7.MinimumSize = New System.Drawing.Size(40, 40)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(40, 40)
        Me.RadioButton7.TabIndex = 39
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "7"
        Me.RadioButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'PRESET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(385, 245)
        Me.Controls.Add(Me.预设)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PRESET"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "预设"
        Me.预设.ResumeLayout(False)
        Me.预设.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents 预设 As System.Windows.Forms.GroupBox
    Friend WithEvents 改变信号源 As System.Windows.Forms.CheckBox
    Friend WithEvents 预设提示 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents 擦除 As System.Windows.Forms.Button
    Friend WithEvents 保存 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents 调取 As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
End Class
