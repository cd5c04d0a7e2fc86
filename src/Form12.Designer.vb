<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Button01 = New System.Windows.Forms.Button
        Me.TabControl10 = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label14a = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13a = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox12b = New System.Windows.Forms.TextBox
        Me.TextBox12a = New System.Windows.Forms.TextBox
        Me.TextBox11b = New System.Windows.Forms.TextBox
        Me.TextBox11a = New System.Windows.Forms.TextBox
        Me.Label12b = New System.Windows.Forms.Label
        Me.Label12a = New System.Windows.Forms.Label
        Me.Label11b = New System.Windows.Forms.Label
        Me.Labe11a = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button01
        '
        Me.Button01.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button01.Location = New System.Drawing.Point(320, 226)
        Me.Button01.Name = "Button01"
        Me.Button01.Size = New System.Drawing.Size(64, 20)
        Me.Button01.TabIndex = 51
        Me.Button01.Text = "閉じる"
        Me.Button01.UseVisualStyleBackColor = True
        '
        'TabControl10
        '
        Me.TabControl10.Controls.Add(Me.TabPage11)
        Me.TabControl10.Controls.Add(Me.TabPage12)
        Me.TabControl10.Location = New System.Drawing.Point(8, 4)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(376, 214)
        Me.TabControl10.TabIndex = 1
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Button11)
        Me.TabPage11.Controls.Add(Me.Label14a)
        Me.TabPage11.Controls.Add(Me.Label14)
        Me.TabPage11.Controls.Add(Me.Label13a)
        Me.TabPage11.Controls.Add(Me.Label13)
        Me.TabPage11.Controls.Add(Me.Label1)
        Me.TabPage11.Controls.Add(Me.TextBox12b)
        Me.TabPage11.Controls.Add(Me.TextBox12a)
        Me.TabPage11.Controls.Add(Me.TextBox11b)
        Me.TabPage11.Controls.Add(Me.TextBox11a)
        Me.TabPage11.Controls.Add(Me.Label12b)
        Me.TabPage11.Controls.Add(Me.Label12a)
        Me.TabPage11.Controls.Add(Me.Label11b)
        Me.TabPage11.Controls.Add(Me.Labe11a)
        Me.TabPage11.Controls.Add(Me.Label12)
        Me.TabPage11.Controls.Add(Me.Label11)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(368, 188)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "指定ウィンドウ情報"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(280, 118)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(64, 20)
        Me.Button11.TabIndex = 21
        Me.Button11.Text = "強制変更"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label14a
        '
        Me.Label14a.AutoSize = True
        Me.Label14a.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14a.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14a.Location = New System.Drawing.Point(104, 36)
        Me.Label14a.Margin = New System.Windows.Forms.Padding(2)
        Me.Label14a.MaximumSize = New System.Drawing.Size(80, 16)
        Me.Label14a.MinimumSize = New System.Drawing.Size(80, 16)
        Me.Label14a.Name = "Label14a"
        Me.Label14a.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Label14a.Size = New System.Drawing.Size(80, 16)
        Me.Label14a.TabIndex = 82
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 40)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label14.Size = New System.Drawing.Size(36, 20)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "・状態"
        '
        'Label13a
        '
        Me.Label13a.AutoSize = True
        Me.Label13a.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label13a.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13a.Location = New System.Drawing.Point(104, 14)
        Me.Label13a.Margin = New System.Windows.Forms.Padding(2)
        Me.Label13a.MaximumSize = New System.Drawing.Size(240, 16)
        Me.Label13a.MinimumSize = New System.Drawing.Size(240, 16)
        Me.Label13a.Name = "Label13a"
        Me.Label13a.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Label13a.Size = New System.Drawing.Size(240, 16)
        Me.Label13a.TabIndex = 80
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 14)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label13.Size = New System.Drawing.Size(59, 20)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "・タイトル他"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(96, 118)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "サイズと位置を強制的に変更する …"
        '
        'TextBox12b
        '
        Me.TextBox12b.Location = New System.Drawing.Point(192, 92)
        Me.TextBox12b.Name = "TextBox12b"
        Me.TextBox12b.Size = New System.Drawing.Size(32, 19)
        Me.TextBox12b.TabIndex = 14
        '
        'TextBox12a
        '
        Me.TextBox12a.Location = New System.Drawing.Point(128, 92)
        Me.TextBox12a.Name = "TextBox12a"
        Me.TextBox12a.Size = New System.Drawing.Size(32, 19)
        Me.TextBox12a.TabIndex = 13
        '
        'TextBox11b
        '
        Me.TextBox11b.Location = New System.Drawing.Point(192, 66)
        Me.TextBox11b.Name = "TextBox11b"
        Me.TextBox11b.Size = New System.Drawing.Size(32, 19)
        Me.TextBox11b.TabIndex = 12
        '
        'TextBox11a
        '
        Me.TextBox11a.Location = New System.Drawing.Point(128, 66)
        Me.TextBox11a.Name = "TextBox11a"
        Me.TextBox11a.Size = New System.Drawing.Size(32, 19)
        Me.TextBox11a.TabIndex = 11
        '
        'Label12b
        '
        Me.Label12b.AutoSize = True
        Me.Label12b.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12b.Location = New System.Drawing.Point(168, 92)
        Me.Label12b.Margin = New System.Windows.Forms.Padding(2)
        Me.Label12b.Name = "Label12b"
        Me.Label12b.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label12b.Size = New System.Drawing.Size(24, 20)
        Me.Label12b.TabIndex = 72
        Me.Label12b.Text = "上："
        '
        'Label12a
        '
        Me.Label12a.AutoSize = True
        Me.Label12a.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12a.Location = New System.Drawing.Point(104, 92)
        Me.Label12a.Margin = New System.Windows.Forms.Padding(2)
        Me.Label12a.Name = "Label12a"
        Me.Label12a.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label12a.Size = New System.Drawing.Size(24, 20)
        Me.Label12a.TabIndex = 71
        Me.Label12a.Text = "左："
        '
        'Label11b
        '
        Me.Label11b.AutoSize = True
        Me.Label11b.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11b.Location = New System.Drawing.Point(168, 66)
        Me.Label11b.Margin = New System.Windows.Forms.Padding(2)
        Me.Label11b.Name = "Label11b"
        Me.Label11b.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label11b.Size = New System.Drawing.Size(24, 20)
        Me.Label11b.TabIndex = 70
        Me.Label11b.Text = "高："
        '
        'Labe11a
        '
        Me.Labe11a.AutoSize = True
        Me.Labe11a.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Labe11a.Location = New System.Drawing.Point(104, 66)
        Me.Labe11a.Margin = New System.Windows.Forms.Padding(2)
        Me.Labe11a.Name = "Labe11a"
        Me.Labe11a.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Labe11a.Size = New System.Drawing.Size(24, 20)
        Me.Labe11a.TabIndex = 69
        Me.Labe11a.Text = "幅："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 92)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "・位置 [px]"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 66)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label11.Size = New System.Drawing.Size(65, 20)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "・サイズ [px]"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label7)
        Me.TabPage12.Controls.Add(Me.Label6)
        Me.TabPage12.Controls.Add(Me.Label5)
        Me.TabPage12.Controls.Add(Me.Label4)
        Me.TabPage12.Controls.Add(Me.Label2)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(368, 188)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "ソフト情報"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(88, 40)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "サンプル作者"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(88, 40)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label6.Size = New System.Drawing.Size(1, 20)
        Me.Label6.TabIndex = 73
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 14)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label5.Size = New System.Drawing.Size(34, 20)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "v1.3.0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 40)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label4.Size = New System.Drawing.Size(54, 20)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "・作成者："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "・バージョン："
        '
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 253)
        Me.Controls.Add(Me.TabControl10)
        Me.Controls.Add(Me.Button01)
        Me.Name = "Form12"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "指定ウィンドウ確認"
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button01 As System.Windows.Forms.Button
    Friend WithEvents TabControl10 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Label14a As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13a As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox12b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12a As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11a As System.Windows.Forms.TextBox
    Friend WithEvents Label12b As System.Windows.Forms.Label
    Friend WithEvents Label12a As System.Windows.Forms.Label
    Friend WithEvents Label11b As System.Windows.Forms.Label
    Friend WithEvents Labe11a As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
