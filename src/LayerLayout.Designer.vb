<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayerLayout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayerLayout))
        Me.PictureBox_1M = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox_1L1R = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1U1D = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1M2S = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1M2SM = New System.Windows.Forms.PictureBox()
        Me.PictureBox_2x2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1L3R = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1M2SF = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox_1M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1L1R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1U1D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1M2S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1M2SM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_2x2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1L3R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_1M2SF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox_1M
        '
        Me.PictureBox_1M.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1M.Image = CType(resources.GetObject("PictureBox_1M.Image"), System.Drawing.Image)
        Me.PictureBox_1M.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1M.Name = "PictureBox_1M"
        Me.PictureBox_1M.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1M.TabIndex = 0
        Me.PictureBox_1M.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("宋体", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(851, 232)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 100)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(346, 567)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "取消"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("宋体", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.Location = New System.Drawing.Point(9, 232)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 100)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "<"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(475, 567)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 29)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "确定"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(404, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 28)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "一画面"
        '
        'PictureBox_1L1R
        '
        Me.PictureBox_1L1R.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox_1L1R.Image = CType(resources.GetObject("PictureBox_1L1R.Image"), System.Drawing.Image)
        Me.PictureBox_1L1R.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1L1R.Name = "PictureBox_1L1R"
        Me.PictureBox_1L1R.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1L1R.TabIndex = 6
        Me.PictureBox_1L1R.TabStop = False
        '
        'PictureBox_1U1D
        '
        Me.PictureBox_1U1D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1U1D.Image = CType(resources.GetObject("PictureBox_1U1D.Image"), System.Drawing.Image)
        Me.PictureBox_1U1D.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1U1D.Name = "PictureBox_1U1D"
        Me.PictureBox_1U1D.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1U1D.TabIndex = 7
        Me.PictureBox_1U1D.TabStop = False
        '
        'PictureBox_1M2S
        '
        Me.PictureBox_1M2S.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1M2S.Image = CType(resources.GetObject("PictureBox_1M2S.Image"), System.Drawing.Image)
        Me.PictureBox_1M2S.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1M2S.Name = "PictureBox_1M2S"
        Me.PictureBox_1M2S.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1M2S.TabIndex = 8
        Me.PictureBox_1M2S.TabStop = False
        '
        'PictureBox_1M2SM
        '
        Me.PictureBox_1M2SM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1M2SM.Image = CType(resources.GetObject("PictureBox_1M2SM.Image"), System.Drawing.Image)
        Me.PictureBox_1M2SM.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1M2SM.Name = "PictureBox_1M2SM"
        Me.PictureBox_1M2SM.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1M2SM.TabIndex = 9
        Me.PictureBox_1M2SM.TabStop = False
        '
        'PictureBox_2x2
        '
        Me.PictureBox_2x2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_2x2.Image = CType(resources.GetObject("PictureBox_2x2.Image"), System.Drawing.Image)
        Me.PictureBox_2x2.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_2x2.Name = "PictureBox_2x2"
        Me.PictureBox_2x2.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_2x2.TabIndex = 10
        Me.PictureBox_2x2.TabStop = False
        '
        'PictureBox_1L3R
        '
        Me.PictureBox_1L3R.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1L3R.Image = CType(resources.GetObject("PictureBox_1L3R.Image"), System.Drawing.Image)
        Me.PictureBox_1L3R.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1L3R.Name = "PictureBox_1L3R"
        Me.PictureBox_1L3R.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1L3R.TabIndex = 11
        Me.PictureBox_1L3R.TabStop = False
        '
        'PictureBox_1M2SF
        '
        Me.PictureBox_1M2SF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_1M2SF.Image = CType(resources.GetObject("PictureBox_1M2SF.Image"), System.Drawing.Image)
        Me.PictureBox_1M2SF.Location = New System.Drawing.Point(52, 63)
        Me.PictureBox_1M2SF.Name = "PictureBox_1M2SF"
        Me.PictureBox_1M2SF.Size = New System.Drawing.Size(800, 450)
        Me.PictureBox_1M2SF.TabIndex = 12
        Me.PictureBox_1M2SF.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(903, 614)
        Me.Panel1.TabIndex = 13
        '
        'LayerLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(903, 614)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox_1M)
        Me.Controls.Add(Me.PictureBox_1M2SF)
        Me.Controls.Add(Me.PictureBox_1L3R)
        Me.Controls.Add(Me.PictureBox_2x2)
        Me.Controls.Add(Me.PictureBox_1M2SM)
        Me.Controls.Add(Me.PictureBox_1M2S)
        Me.Controls.Add(Me.PictureBox_1U1D)
        Me.Controls.Add(Me.PictureBox_1L1R)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LayerLayout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LayerLayout"
        CType(Me.PictureBox_1M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1L1R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1U1D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1M2S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1M2SM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_2x2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1L3R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_1M2SF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_1M As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_1L1R As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_1U1D As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_1M2S As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_1M2SM As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_2x2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_1L3R As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_1M2SF As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
