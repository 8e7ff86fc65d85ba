<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.label1 = New System.Windows.Forms.Label()
        Me.syamei = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.保存場所 = New System.Windows.Forms.TextBox()
        Me.取引先名 = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.chk_or = New System.Windows.Forms.CheckBox()
        Me.支払先名 = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.取引日from = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.取引日to = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.cmd_条件クリア = New System.Windows.Forms.Button()
        Me.cmd_抽出 = New System.Windows.Forms.Button()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.参照No = New System.Windows.Forms.TextBox()
        Me.btn_cal1 = New System.Windows.Forms.Button()
        Me.btn_cal2 = New System.Windows.Forms.Button()
        Me.cmd_閉じる = New System.Windows.Forms.Button()
        Me.金額from = New System.Windows.Forms.TextBox()
        Me.金額to = New System.Windows.Forms.TextBox()
        Me.btn_excel = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.伝票No = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.電子帳票No = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.システム名 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chk_削除表示 = New System.Windows.Forms.CheckBox()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Blue
        Me.label1.Location = New System.Drawing.Point(497, 2)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(168, 23)
        Me.label1.TabIndex = 13
        Me.label1.Text = " 電子帳票問合せ "
        '
        'syamei
        '
        Me.syamei.Location = New System.Drawing.Point(12, 2)
        Me.syamei.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.syamei.Name = "syamei"
        Me.syamei.ReadOnly = True
        Me.syamei.Size = New System.Drawing.Size(298, 19)
        Me.syamei.TabIndex = 12
        Me.syamei.TabStop = False
        Me.syamei.Visible = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(883, 5)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(53, 12)
        Me.label2.TabIndex = 40
        Me.label2.Text = "保存場所"
        '
        '保存場所
        '
        Me.保存場所.Location = New System.Drawing.Point(944, 2)
        Me.保存場所.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.保存場所.Name = "保存場所"
        Me.保存場所.ReadOnly = True
        Me.保存場所.Size = New System.Drawing.Size(298, 19)
        Me.保存場所.TabIndex = 39
        Me.保存場所.TabStop = False
        '
        '取引先名
        '
        Me.取引先名.FormattingEnabled = True
        Me.取引先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.取引先名.Location = New System.Drawing.Point(68, 41)
        Me.取引先名.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.取引先名.Name = "取引先名"
        Me.取引先名.Size = New System.Drawing.Size(271, 20)
        Me.取引先名.TabIndex = 10
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label4.Location = New System.Drawing.Point(10, 43)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(48, 15)
        Me.label4.TabIndex = 41
        Me.label4.Text = "取引先"
        '
        'chk_or
        '
        Me.chk_or.AutoSize = True
        Me.chk_or.Location = New System.Drawing.Point(363, 43)
        Me.chk_or.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chk_or.Name = "chk_or"
        Me.chk_or.Size = New System.Drawing.Size(34, 16)
        Me.chk_or.TabIndex = 44
        Me.chk_or.TabStop = False
        Me.chk_or.Text = "or"
        Me.chk_or.UseVisualStyleBackColor = True
        '
        '支払先名
        '
        Me.支払先名.FormattingEnabled = True
        Me.支払先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.支払先名.Location = New System.Drawing.Point(459, 41)
        Me.支払先名.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.支払先名.Name = "支払先名"
        Me.支払先名.Size = New System.Drawing.Size(203, 20)
        Me.支払先名.TabIndex = 20
        '
        'label5
        '
        Me.label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label5.Location = New System.Drawing.Point(404, 45)
        Me.label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(48, 15)
        Me.label5.TabIndex = 45
        Me.label5.Text = "支払先"
        '
        '取引日from
        '
        Me.取引日from.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.取引日from.Location = New System.Drawing.Point(66, 70)
        Me.取引日from.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.取引日from.Name = "取引日from"
        Me.取引日from.Size = New System.Drawing.Size(105, 19)
        Me.取引日from.TabIndex = 30
        '
        'label3
        '
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label3.Location = New System.Drawing.Point(10, 73)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(48, 15)
        Me.label3.TabIndex = 47
        Me.label3.Text = "取引日"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(204, 74)
        Me.label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(17, 12)
        Me.label7.TabIndex = 52
        Me.label7.Text = "～"
        '
        '取引日to
        '
        Me.取引日to.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.取引日to.Location = New System.Drawing.Point(232, 70)
        Me.取引日to.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.取引日to.Name = "取引日to"
        Me.取引日to.Size = New System.Drawing.Size(105, 19)
        Me.取引日to.TabIndex = 32
        '
        'label6
        '
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label6.Location = New System.Drawing.Point(404, 76)
        Me.label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(48, 15)
        Me.label6.TabIndex = 53
        Me.label6.Text = "金額"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(539, 76)
        Me.label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(17, 12)
        Me.label8.TabIndex = 56
        Me.label8.Text = "～"
        '
        'cmd_条件クリア
        '
        Me.cmd_条件クリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_条件クリア.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_条件クリア.Location = New System.Drawing.Point(696, 7)
        Me.cmd_条件クリア.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmd_条件クリア.Name = "cmd_条件クリア"
        Me.cmd_条件クリア.Size = New System.Drawing.Size(89, 25)
        Me.cmd_条件クリア.TabIndex = 58
        Me.cmd_条件クリア.TabStop = False
        Me.cmd_条件クリア.Text = "条件クリア"
        Me.cmd_条件クリア.UseVisualStyleBackColor = True
        '
        'cmd_抽出
        '
        Me.cmd_抽出.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_抽出.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmd_抽出.Location = New System.Drawing.Point(1119, 59)
        Me.cmd_抽出.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmd_抽出.Name = "cmd_抽出"
        Me.cmd_抽出.Size = New System.Drawing.Size(88, 40)
        Me.cmd_抽出.TabIndex = 90
        Me.cmd_抽出.Text = "抽出"
        Me.cmd_抽出.UseVisualStyleBackColor = True
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Location = New System.Drawing.Point(12, 107)
        Me.dataGridView1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.ReadOnly = True
        Me.dataGridView1.RowTemplate.Height = 21
        Me.dataGridView1.Size = New System.Drawing.Size(1341, 545)
        Me.dataGridView1.TabIndex = 59
        Me.dataGridView1.TabStop = False
        '
        '参照No
        '
        Me.参照No.Location = New System.Drawing.Point(1119, 24)
        Me.参照No.Name = "参照No"
        Me.参照No.Size = New System.Drawing.Size(59, 19)
        Me.参照No.TabIndex = 60
        Me.参照No.TabStop = False
        Me.参照No.Visible = False
        '
        'btn_cal1
        '
        Me.btn_cal1.Location = New System.Drawing.Point(170, 70)
        Me.btn_cal1.Name = "btn_cal1"
        Me.btn_cal1.Size = New System.Drawing.Size(20, 21)
        Me.btn_cal1.TabIndex = 61
        Me.btn_cal1.TabStop = False
        Me.btn_cal1.Text = "📅"
        Me.btn_cal1.UseVisualStyleBackColor = True
        '
        'btn_cal2
        '
        Me.btn_cal2.Location = New System.Drawing.Point(336, 70)
        Me.btn_cal2.Name = "btn_cal2"
        Me.btn_cal2.Size = New System.Drawing.Size(20, 21)
        Me.btn_cal2.TabIndex = 62
        Me.btn_cal2.TabStop = False
        Me.btn_cal2.Text = "📅"
        Me.btn_cal2.UseVisualStyleBackColor = True
        '
        'cmd_閉じる
        '
        Me.cmd_閉じる.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_閉じる.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_閉じる.Location = New System.Drawing.Point(1267, 17)
        Me.cmd_閉じる.Name = "cmd_閉じる"
        Me.cmd_閉じる.Size = New System.Drawing.Size(86, 34)
        Me.cmd_閉じる.TabIndex = 63
        Me.cmd_閉じる.TabStop = False
        Me.cmd_閉じる.Text = "閉じる"
        Me.cmd_閉じる.UseVisualStyleBackColor = True
        '
        '金額from
        '
        Me.金額from.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.金額from.Location = New System.Drawing.Point(459, 73)
        Me.金額from.Name = "金額from"
        Me.金額from.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.金額from.Size = New System.Drawing.Size(68, 19)
        Me.金額from.TabIndex = 40
        '
        '金額to
        '
        Me.金額to.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.金額to.Location = New System.Drawing.Point(563, 73)
        Me.金額to.Name = "金額to"
        Me.金額to.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.金額to.Size = New System.Drawing.Size(68, 19)
        Me.金額to.TabIndex = 42
        '
        'btn_excel
        '
        Me.btn_excel.Location = New System.Drawing.Point(1278, 78)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(75, 23)
        Me.btn_excel.TabIndex = 100
        Me.btn_excel.Text = "Excel"
        Me.btn_excel.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(499, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 23)
        Me.Label9.TabIndex = 104
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '伝票No
        '
        Me.伝票No.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.伝票No.Location = New System.Drawing.Point(944, 73)
        Me.伝票No.Name = "伝票No"
        Me.伝票No.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.伝票No.Size = New System.Drawing.Size(68, 19)
        Me.伝票No.TabIndex = 52
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(875, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 18)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "伝票No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '電子帳票No
        '
        Me.電子帳票No.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.電子帳票No.Location = New System.Drawing.Point(782, 72)
        Me.電子帳票No.Name = "電子帳票No"
        Me.電子帳票No.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.電子帳票No.Size = New System.Drawing.Size(68, 19)
        Me.電子帳票No.TabIndex = 50
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(696, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 18)
        Me.Label10.TabIndex = 112
        Me.Label10.Text = "電子帳票No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'システム名
        '
        Me.システム名.FormattingEnabled = True
        Me.システム名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.システム名.Location = New System.Drawing.Point(781, 45)
        Me.システム名.Name = "システム名"
        Me.システム名.Size = New System.Drawing.Size(111, 20)
        Me.システム名.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(696, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 18)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "システム名"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_削除表示
        '
        Me.chk_削除表示.AutoSize = True
        Me.chk_削除表示.Location = New System.Drawing.Point(944, 47)
        Me.chk_削除表示.Name = "chk_削除表示"
        Me.chk_削除表示.Size = New System.Drawing.Size(128, 16)
        Me.chk_削除表示.TabIndex = 114
        Me.chk_削除表示.Text = "削除データを表示する"
        Me.chk_削除表示.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 684)
        Me.Controls.Add(Me.chk_削除表示)
        Me.Controls.Add(Me.伝票No)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.電子帳票No)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.システム名)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btn_excel)
        Me.Controls.Add(Me.金額to)
        Me.Controls.Add(Me.金額from)
        Me.Controls.Add(Me.cmd_閉じる)
        Me.Controls.Add(Me.btn_cal2)
        Me.Controls.Add(Me.btn_cal1)
        Me.Controls.Add(Me.参照No)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.cmd_条件クリア)
        Me.Controls.Add(Me.cmd_抽出)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.取引日to)
        Me.Controls.Add(Me.取引日from)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.支払先名)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.chk_or)
        Me.Controls.Add(Me.取引先名)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.保存場所)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.syamei)
        Me.Controls.Add(Me.Label9)
        Me.Name = "Form2"
        Me.Text = "Form2"
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents syamei As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents 保存場所 As System.Windows.Forms.TextBox
    Private WithEvents 取引先名 As System.Windows.Forms.ComboBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents chk_or As System.Windows.Forms.CheckBox
    Private WithEvents 支払先名 As System.Windows.Forms.ComboBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents 取引日from As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents 取引日to As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents cmd_条件クリア As System.Windows.Forms.Button
    Private WithEvents cmd_抽出 As System.Windows.Forms.Button
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents 参照No As System.Windows.Forms.TextBox
    Friend WithEvents btn_cal1 As System.Windows.Forms.Button
    Friend WithEvents btn_cal2 As System.Windows.Forms.Button
    Private WithEvents cmd_閉じる As System.Windows.Forms.Button
    Friend WithEvents 金額from As System.Windows.Forms.TextBox
    Friend WithEvents 金額to As System.Windows.Forms.TextBox
    Friend WithEvents btn_excel As System.Windows.Forms.Button
    Private WithEvents Label9 As Label
    Friend WithEvents 伝票No As TextBox
    Private WithEvents Label11 As Label
    Friend WithEvents 電子帳票No As TextBox
    Private WithEvents Label10 As Label
    Private WithEvents システム名 As ComboBox
    Private WithEvents Label12 As Label
    Friend WithEvents chk_削除表示 As CheckBox
End Class
