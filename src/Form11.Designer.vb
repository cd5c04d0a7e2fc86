<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form11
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
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.FolderDialog11 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button01 = New System.Windows.Forms.Button()
        Me.Button02 = New System.Windows.Forms.Button()
        Me.Label14c = New System.Windows.Forms.Label()
        Me.Label15c = New System.Windows.Forms.Label()
        Me.Label16c = New System.Windows.Forms.Label()
        Me.Label13c = New System.Windows.Forms.Label()
        Me.Label22c = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label17c = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"--"})
        Me.ComboBox11.Location = New System.Drawing.Point(112, 8)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(120, 20)
        Me.ComboBox11.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 8)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label11.Size = New System.Drawing.Size(66, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "・取得範囲："
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.DropDownWidth = 288
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"--"})
        Me.ComboBox12.Location = New System.Drawing.Point(112, 40)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(288, 20)
        Me.ComboBox12.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 40)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label12.Size = New System.Drawing.Size(85, 20)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "・指定ウィンドウ："
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"--"})
        Me.ComboBox13.Location = New System.Drawing.Point(112, 72)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox13.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 72)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label13.Size = New System.Drawing.Size(42, 20)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "・回数："
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"--"})
        Me.ComboBox14.Location = New System.Drawing.Point(112, 104)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox14.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 104)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label14.Size = New System.Drawing.Size(62, 20)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "・間隔[秒]："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 136)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label15.Size = New System.Drawing.Size(88, 20)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "・取得後の操作："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 168)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "・術(方式)："
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"--"})
        Me.ComboBox15.Location = New System.Drawing.Point(112, 136)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox15.TabIndex = 23
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.DropDownWidth = 48
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"--"})
        Me.ComboBox16.Location = New System.Drawing.Point(112, 168)
        Me.ComboBox16.MaxDropDownItems = 16
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox16.TabIndex = 24
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.DropDownWidth = 48
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Items.AddRange(New Object() {"--"})
        Me.ComboBox21.Location = New System.Drawing.Point(112, 244)
        Me.ComboBox21.MaxDropDownItems = 16
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox21.TabIndex = 31
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 244)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label21.Size = New System.Drawing.Size(90, 20)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "・保存画像形式："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 340)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label24.Size = New System.Drawing.Size(54, 20)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "・保存先："
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button12.Location = New System.Drawing.Point(408, 40)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(48, 20)
        Me.Button12.TabIndex = 13
        Me.Button12.Text = "更新"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button24.Location = New System.Drawing.Point(408, 340)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(48, 20)
        Me.Button24.TabIndex = 34
        Me.Button24.Text = "選択"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(112, 340)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(288, 19)
        Me.TextBox24.TabIndex = 33
        '
        'Button01
        '
        Me.Button01.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button01.Location = New System.Drawing.Point(320, 392)
        Me.Button01.Name = "Button01"
        Me.Button01.Size = New System.Drawing.Size(64, 20)
        Me.Button01.TabIndex = 51
        Me.Button01.Text = "確定"
        Me.Button01.UseVisualStyleBackColor = True
        '
        'Button02
        '
        Me.Button02.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button02.Location = New System.Drawing.Point(392, 392)
        Me.Button02.Name = "Button02"
        Me.Button02.Size = New System.Drawing.Size(64, 20)
        Me.Button02.TabIndex = 52
        Me.Button02.Text = "キャンセル"
        Me.Button02.UseVisualStyleBackColor = True
        '
        'Label14c
        '
        Me.Label14c.AutoSize = True
        Me.Label14c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14c.Location = New System.Drawing.Point(184, 104)
        Me.Label14c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label14c.Name = "Label14c"
        Me.Label14c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label14c.Size = New System.Drawing.Size(152, 20)
        Me.Label14c.TabIndex = 50
        Me.Label14c.Text = "…キャプチャのインターバル時間"
        '
        'Label15c
        '
        Me.Label15c.AutoSize = True
        Me.Label15c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15c.Location = New System.Drawing.Point(184, 136)
        Me.Label15c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label15c.Name = "Label15c"
        Me.Label15c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label15c.Size = New System.Drawing.Size(194, 20)
        Me.Label15c.TabIndex = 51
        Me.Label15c.Text = "…キャプチャ取得後に自動押下するキー"
        '
        'Label16c
        '
        Me.Label16c.AutoSize = True
        Me.Label16c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16c.Location = New System.Drawing.Point(200, 168)
        Me.Label16c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label16c.Name = "Label16c"
        Me.Label16c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label16c.Size = New System.Drawing.Size(173, 20)
        Me.Label16c.TabIndex = 52
        Me.Label16c.Text = "…通常以外の方式は慎重に利用!!"
        '
        'Label13c
        '
        Me.Label13c.AutoSize = True
        Me.Label13c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13c.Location = New System.Drawing.Point(184, 72)
        Me.Label13c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label13c.Name = "Label13c"
        Me.Label13c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label13c.Size = New System.Drawing.Size(247, 20)
        Me.Label13c.TabIndex = 53
        Me.Label13c.Text = "…キャプチャの取得回数   ★方式によって制限有り"
        '
        'Label22c
        '
        Me.Label22c.AutoSize = True
        Me.Label22c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22c.Location = New System.Drawing.Point(112, 362)
        Me.Label22c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label22c.Name = "Label22c"
        Me.Label22c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label22c.Size = New System.Drawing.Size(192, 20)
        Me.Label22c.TabIndex = 54
        Me.Label22c.Text = "…この配下に \screen を作成して保存"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 200)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label17.Size = New System.Drawing.Size(66, 20)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "・表示状態："
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.DropDownWidth = 48
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"--"})
        Me.ComboBox17.Location = New System.Drawing.Point(112, 200)
        Me.ComboBox17.MaxDropDownItems = 16
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox17.TabIndex = 25
        '
        'Label17c
        '
        Me.Label17c.AutoSize = True
        Me.Label17c.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17c.Location = New System.Drawing.Point(280, 200)
        Me.Label17c.Margin = New System.Windows.Forms.Padding(2)
        Me.Label17c.Name = "Label17c"
        Me.Label17c.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label17c.Size = New System.Drawing.Size(117, 20)
        Me.Label17c.TabIndex = 57
        Me.Label17c.Text = "…本ツールの表示状態"
        '
        'ComboBox22
        '
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.DropDownWidth = 48
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Items.AddRange(New Object() {"--"})
        Me.ComboBox22.Location = New System.Drawing.Point(112, 276)
        Me.ComboBox22.MaxDropDownItems = 16
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox22.TabIndex = 32
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 276)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label22.Size = New System.Drawing.Size(88, 20)
        Me.Label22.TabIndex = 59
        Me.Label22.Text = "・保存ファイル名："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 308)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(1, 4, 0, 4)
        Me.Label23.Size = New System.Drawing.Size(78, 20)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "・保存縮小率："
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.DropDownWidth = 48
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Items.AddRange(New Object() {"--"})
        Me.ComboBox23.Location = New System.Drawing.Point(112, 308)
        Me.ComboBox23.MaxDropDownItems = 16
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(64, 20)
        Me.ComboBox23.TabIndex = 61
        '
        'Form11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 433)
        Me.Controls.Add(Me.ComboBox23)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ComboBox22)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17c)
        Me.Controls.Add(Me.ComboBox17)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label22c)
        Me.Controls.Add(Me.Label13c)
        Me.Controls.Add(Me.Label16c)
        Me.Controls.Add(Me.Label15c)
        Me.Controls.Add(Me.Label14c)
        Me.Controls.Add(Me.Button02)
        Me.Controls.Add(Me.Button01)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ComboBox21)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ComboBox16)
        Me.Controls.Add(Me.ComboBox15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ComboBox14)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.Label11)
        Me.Name = "Form11"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents FolderDialog11 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button01 As System.Windows.Forms.Button
    Friend WithEvents Button02 As System.Windows.Forms.Button
    Friend WithEvents Label14c As System.Windows.Forms.Label
    Friend WithEvents Label15c As System.Windows.Forms.Label
    Friend WithEvents Label16c As System.Windows.Forms.Label
    Friend WithEvents Label13c As System.Windows.Forms.Label
    Friend WithEvents Label22c As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17c As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
End Class
