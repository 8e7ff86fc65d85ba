<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.番号 = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.AxAcroPDF1 = New AxAcroPDFLib.AxAcroPDF()
        Me.cmd_キャンセル = New System.Windows.Forms.Button()
        Me.cmd_更新 = New System.Windows.Forms.Button()
        Me.biko = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.支払先名 = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.取引先名 = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.保存場所 = New System.Windows.Forms.TextBox()
        Me.ファイル名 = New System.Windows.Forms.TextBox()
        Me.btn_日付参照 = New System.Windows.Forms.Button()
        Me.金額 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.伝票No = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.システム名 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmd_削除 = New System.Windows.Forms.Button()
        Me.lbl_del = New System.Windows.Forms.Label()
        Me.btn_pdfdsp = New System.Windows.Forms.Button()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '番号
        '
        Me.番号.Location = New System.Drawing.Point(646, 22)
        Me.番号.Name = "番号"
        Me.番号.ReadOnly = True
        Me.番号.Size = New System.Drawing.Size(59, 19)
        Me.番号.TabIndex = 44
        Me.番号.TabStop = False
        Me.番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label2
        '
        Me.label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label2.Location = New System.Drawing.Point(608, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(32, 18)
        Me.label2.TabIndex = 43
        Me.label2.Text = "No"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AxAcroPDF1
        '
        Me.AxAcroPDF1.Enabled = True
        Me.AxAcroPDF1.Location = New System.Drawing.Point(22, 89)
        Me.AxAcroPDF1.Name = "AxAcroPDF1"
        Me.AxAcroPDF1.OcxState = CType(resources.GetObject("AxAcroPDF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAcroPDF1.Size = New System.Drawing.Size(468, 524)
        Me.AxAcroPDF1.TabIndex = 63
        Me.AxAcroPDF1.TabStop = False
        '
        'cmd_キャンセル
        '
        Me.cmd_キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_キャンセル.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_キャンセル.Location = New System.Drawing.Point(888, 29)
        Me.cmd_キャンセル.Name = "cmd_キャンセル"
        Me.cmd_キャンセル.Size = New System.Drawing.Size(86, 34)
        Me.cmd_キャンセル.TabIndex = 92
        Me.cmd_キャンセル.Text = "閉じる"
        Me.cmd_キャンセル.UseVisualStyleBackColor = True
        '
        'cmd_更新
        '
        Me.cmd_更新.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_更新.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_更新.Location = New System.Drawing.Point(888, 579)
        Me.cmd_更新.Name = "cmd_更新"
        Me.cmd_更新.Size = New System.Drawing.Size(86, 34)
        Me.cmd_更新.TabIndex = 90
        Me.cmd_更新.Text = "更新"
        Me.cmd_更新.UseVisualStyleBackColor = True
        '
        'biko
        '
        Me.biko.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.biko.Location = New System.Drawing.Point(680, 277)
        Me.biko.Multiline = True
        Me.biko.Name = "biko"
        Me.biko.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.biko.Size = New System.Drawing.Size(283, 92)
        Me.biko.TabIndex = 50
        '
        'label8
        '
        Me.label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label8.Location = New System.Drawing.Point(608, 278)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(64, 18)
        Me.label8.TabIndex = 59
        Me.label8.Text = "備考"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label6
        '
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label6.Location = New System.Drawing.Point(608, 238)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(64, 18)
        Me.label6.TabIndex = 57
        Me.label6.Text = "金額"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '支払先名
        '
        Me.支払先名.FormattingEnabled = True
        Me.支払先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.支払先名.Location = New System.Drawing.Point(680, 194)
        Me.支払先名.Name = "支払先名"
        Me.支払先名.Size = New System.Drawing.Size(275, 20)
        Me.支払先名.TabIndex = 30
        '
        'label5
        '
        Me.label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label5.Location = New System.Drawing.Point(608, 194)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(64, 18)
        Me.label5.TabIndex = 55
        Me.label5.Text = "支払先"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '取引先名
        '
        Me.取引先名.FormattingEnabled = True
        Me.取引先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.取引先名.Location = New System.Drawing.Point(680, 148)
        Me.取引先名.Name = "取引先名"
        Me.取引先名.Size = New System.Drawing.Size(275, 20)
        Me.取引先名.TabIndex = 20
        '
        'label4
        '
        Me.label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label4.Location = New System.Drawing.Point(608, 148)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(64, 18)
        Me.label4.TabIndex = 53
        Me.label4.Text = "取引先"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dateTimePicker1
        '
        Me.dateTimePicker1.Location = New System.Drawing.Point(680, 92)
        Me.dateTimePicker1.Name = "dateTimePicker1"
        Me.dateTimePicker1.Size = New System.Drawing.Size(132, 19)
        Me.dateTimePicker1.TabIndex = 10
        '
        'label3
        '
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label3.Location = New System.Drawing.Point(608, 92)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(64, 18)
        Me.label3.TabIndex = 51
        Me.label3.Text = "取引日"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label1
        '
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(360, 9)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(152, 31)
        Me.label1.TabIndex = 49
        Me.label1.Text = " 電子帳票更新"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(20, 67)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(51, 12)
        Me.label9.TabIndex = 67
        Me.label9.Text = "ファイル名"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(20, 47)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(53, 12)
        Me.label7.TabIndex = 66
        Me.label7.Text = "保存場所"
        '
        '保存場所
        '
        Me.保存場所.Location = New System.Drawing.Point(94, 44)
        Me.保存場所.Name = "保存場所"
        Me.保存場所.ReadOnly = True
        Me.保存場所.Size = New System.Drawing.Size(256, 19)
        Me.保存場所.TabIndex = 65
        Me.保存場所.TabStop = False
        '
        'ファイル名
        '
        Me.ファイル名.AllowDrop = True
        Me.ファイル名.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ファイル名.Location = New System.Drawing.Point(94, 63)
        Me.ファイル名.Name = "ファイル名"
        Me.ファイル名.ReadOnly = True
        Me.ファイル名.Size = New System.Drawing.Size(376, 20)
        Me.ファイル名.TabIndex = 64
        Me.ファイル名.TabStop = False
        '
        'btn_日付参照
        '
        Me.btn_日付参照.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_日付参照.Location = New System.Drawing.Point(818, 94)
        Me.btn_日付参照.Name = "btn_日付参照"
        Me.btn_日付参照.Size = New System.Drawing.Size(53, 18)
        Me.btn_日付参照.TabIndex = 68
        Me.btn_日付参照.TabStop = False
        Me.btn_日付参照.Text = "参照.."
        Me.btn_日付参照.UseVisualStyleBackColor = True
        '
        '金額
        '
        Me.金額.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.金額.Location = New System.Drawing.Point(680, 237)
        Me.金額.Name = "金額"
        Me.金額.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.金額.Size = New System.Drawing.Size(100, 19)
        Me.金額.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(361, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 33)
        Me.Label10.TabIndex = 69
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '伝票No
        '
        Me.伝票No.Location = New System.Drawing.Point(728, 451)
        Me.伝票No.Name = "伝票No"
        Me.伝票No.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.伝票No.Size = New System.Drawing.Size(73, 19)
        Me.伝票No.TabIndex = 62
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(642, 450)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 18)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "伝票No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'システム名
        '
        Me.システム名.FormattingEnabled = True
        Me.システム名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.システム名.Location = New System.Drawing.Point(728, 425)
        Me.システム名.Name = "システム名"
        Me.システム名.Size = New System.Drawing.Size(111, 20)
        Me.システム名.TabIndex = 60
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(642, 425)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "システム名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(608, 400)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(184, 18)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "他システムより登録(メモ)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_削除
        '
        Me.cmd_削除.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_削除.ForeColor = System.Drawing.Color.Crimson
        Me.cmd_削除.Location = New System.Drawing.Point(553, 588)
        Me.cmd_削除.Name = "cmd_削除"
        Me.cmd_削除.Size = New System.Drawing.Size(57, 25)
        Me.cmd_削除.TabIndex = 115
        Me.cmd_削除.Text = "削除"
        Me.cmd_削除.UseVisualStyleBackColor = True
        '
        'lbl_del
        '
        Me.lbl_del.AutoSize = True
        Me.lbl_del.ForeColor = System.Drawing.Color.Red
        Me.lbl_del.Location = New System.Drawing.Point(726, 25)
        Me.lbl_del.Name = "lbl_del"
        Me.lbl_del.Size = New System.Drawing.Size(77, 12)
        Me.lbl_del.TabIndex = 116
        Me.lbl_del.Text = "削除データです"
        '
        'btn_pdfdsp
        '
        Me.btn_pdfdsp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_pdfdsp.ForeColor = System.Drawing.Color.IndianRed
        Me.btn_pdfdsp.Location = New System.Drawing.Point(477, 60)
        Me.btn_pdfdsp.Name = "btn_pdfdsp"
        Me.btn_pdfdsp.Size = New System.Drawing.Size(85, 23)
        Me.btn_pdfdsp.TabIndex = 117
        Me.btn_pdfdsp.Text = "PDF再表示"
        Me.btn_pdfdsp.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 652)
        Me.Controls.Add(Me.btn_pdfdsp)
        Me.Controls.Add(Me.lbl_del)
        Me.Controls.Add(Me.cmd_削除)
        Me.Controls.Add(Me.伝票No)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.システム名)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.金額)
        Me.Controls.Add(Me.btn_日付参照)
        Me.Controls.Add(Me.label9)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.保存場所)
        Me.Controls.Add(Me.ファイル名)
        Me.Controls.Add(Me.AxAcroPDF1)
        Me.Controls.Add(Me.cmd_キャンセル)
        Me.Controls.Add(Me.cmd_更新)
        Me.Controls.Add(Me.biko)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.支払先名)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.取引先名)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.dateTimePicker1)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.番号)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.Label10)
        Me.Name = "Form3"
        Me.Text = "Form3"
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents 番号 As TextBox
    Private WithEvents label2 As Label
    Friend WithEvents AxAcroPDF1 As AxAcroPDFLib.AxAcroPDF
    Private WithEvents cmd_キャンセル As Button
    Private WithEvents cmd_更新 As Button
    Private WithEvents biko As TextBox
    Private WithEvents label8 As Label
    Private WithEvents label6 As Label
    Private WithEvents 支払先名 As ComboBox
    Private WithEvents label5 As Label
    Private WithEvents 取引先名 As ComboBox
    Private WithEvents label4 As Label
    Private WithEvents dateTimePicker1 As DateTimePicker
    Private WithEvents label3 As Label
    Private WithEvents label1 As Label
    Private WithEvents label9 As Label
    Private WithEvents label7 As Label
    Private WithEvents 保存場所 As TextBox
    Private WithEvents ファイル名 As TextBox
    Friend WithEvents btn_日付参照 As Button
    Friend WithEvents 金額 As TextBox
    Private WithEvents Label10 As Label
    Friend WithEvents 伝票No As TextBox
    Private WithEvents Label12 As Label
    Private WithEvents システム名 As ComboBox
    Private WithEvents Label11 As Label
    Private WithEvents Label13 As Label
    Private WithEvents cmd_削除 As Button
    Friend WithEvents lbl_del As Label
    Friend WithEvents btn_pdfdsp As Button
End Class
