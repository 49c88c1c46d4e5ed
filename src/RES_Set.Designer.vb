<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RES_Set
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RES_Set))
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.第一步 = New System.Windows.Forms.Label()
        Me.设置输出分辨率 = New System.Windows.Forms.Label()
        Me.下一步 = New System.Windows.Forms.Button()
        Me.取消 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"1024x768@60HZ ", "1536x1536@60HZ", "1600x1200@60HZ ", "1920x1080@60HZ", "1920x1280@60HZ", "2048x1152@60HZ", "2304x1152@60HZ", "2560x960@60HZ", "3840x640@60HZ", "自定义分辨率"})
        Me.ComboBox3.Location = New System.Drawing.Point(70, 85)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(135, 20)
        Me.ComboBox3.TabIndex = 32
        '
        '第一步
        '
        Me.第一步.AutoSize = True
        Me.第一步.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.第一步.ForeColor = System.Drawing.Color.White
        Me.第一步.Location = New System.Drawing.Point(26, 24)
        Me.第一步.Name = "第一步"
        Me.第一步.Size = New System.Drawing.Size(76, 16)
        Me.第一步.TabIndex = 33
        Me.第一步.Text = "第一步："
        '
        '设置输出分辨率
        '
        Me.设置输出分辨率.AutoSize = True
        Me.设置输出分辨率.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.设置输出分辨率.ForeColor = System.Drawing.Color.White
        Me.设置输出分辨率.Location = New System.Drawing.Point(76, 57)
        Me.设置输出分辨率.Name = "设置输出分辨率"
        Me.设置输出分辨率.Size = New System.Drawing.Size(105, 14)
        Me.设置输出分辨率.TabIndex = 34
        Me.设置输出分辨率.Text = "设置输出分辨率"
        '
        '下一步
        '
        Me.下一步.Location = New System.Drawing.Point(99, 147)
        Me.下一步.Name = "下一步"
        Me.下一步.Size = New System.Drawing.Size(80, 23)
        Me.下一步.TabIndex = 35
        Me.下一步.Text = "下一步(N) >"
        Me.下一步.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.下一步.UseVisualStyleBackColor = True
        '
        '取消
        '
        Me.取消.Location = New System.Drawing.Point(185, 147)
        Me.取消.Name = "取消"
        Me.取消.Size = New System.Drawing.Size(80, 23)
        Me.取消.TabIndex = 36
        Me.取消.Text = "取消"
        Me.取消.UseVisualStyleBackColor = True
        '
        'RES_Set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(271, 181)
        Me.Controls.Add(Me.取消)
        Me.Controls.Add(Me.下一步)
        Me.Controls.Add(Me.设置输出分辨率)
        Me.Controls.Add(Me.第一步)
        Me.Controls.Add(Me.ComboBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RES_Set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "分辨率"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents 第一步 As System.Windows.Forms.Label
    Friend WithEvents 设置输出分辨率 As System.Windows.Forms.Label
    Friend WithEvents 下一步 As System.Windows.Forms.Button
    Friend WithEvents 取消 As System.Windows.Forms.Button
End Class
