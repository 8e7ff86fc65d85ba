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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.label1 = New System.Windows.Forms.Label()
        Me.cmd_問合せ = New System.Windows.Forms.Button()
        Me.cmd_終了 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.label7 = New System.Windows.Forms.Label()
        Me.cmd_ファイル選択 = New System.Windows.Forms.Button()
        Me.ファイル名 = New System.Windows.Forms.TextBox()
        Me.dateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.label3 = New System.Windows.Forms.Label()
        Me.biko = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.支払先名 = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.取引先名 = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.cmd_キャンセル = New System.Windows.Forms.Button()
        Me.cmd_登録 = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.保存場所 = New System.Windows.Forms.TextBox()
        Me.btn_日付参照 = New System.Windows.Forms.Button()
        Me.金額 = New System.Windows.Forms.TextBox()
        Me.Btn_参照 = New System.Windows.Forms.Button()
        Me.Ref_no = New System.Windows.Forms.TextBox()
        Me.AxAcroPDF1 = New AxAcroPDFLib.AxAcroPDF()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.システム名 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.伝票No = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.hash値 = New System.Windows.Forms.TextBox()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.label1.Location = New System.Drawing.Point(351, 9)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(152, 34)
        Me.label1.TabIndex = 10
        Me.label1.Text = " 電子帳票登録 "
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_問合せ
        '
        Me.cmd_問合せ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmd_問合せ.Location = New System.Drawing.Point(751, 12)
        Me.cmd_問合せ.Name = "cmd_問合せ"
        Me.cmd_問合せ.Size = New System.Drawing.Size(90, 31)
        Me.cmd_問合せ.TabIndex = 31
        Me.cmd_問合せ.TabStop = False
        Me.cmd_問合せ.Text = "問合せ"
        Me.cmd_問合せ.UseVisualStyleBackColor = True
        Me.cmd_問合せ.Visible = False
        '
        'cmd_終了
        '
        Me.cmd_終了.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_終了.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_終了.Location = New System.Drawing.Point(887, 12)
        Me.cmd_終了.Name = "cmd_終了"
        Me.cmd_終了.Size = New System.Drawing.Size(86, 34)
        Me.cmd_終了.TabIndex = 99
        Me.cmd_終了.TabStop = False
        Me.cmd_終了.Text = "閉じる"
        Me.cmd_終了.UseVisualStyleBackColor = True
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(148, 41)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(88, 12)
        Me.label7.TabIndex = 35
        Me.label7.Text = "↓ここにドロップ↓"
        '
        'cmd_ファイル選択
        '
        Me.cmd_ファイル選択.Location = New System.Drawing.Point(14, 54)
        Me.cmd_ファイル選択.Name = "cmd_ファイル選択"
        Me.cmd_ファイル選択.Size = New System.Drawing.Size(75, 23)
        Me.cmd_ファイル選択.TabIndex = 10
        Me.cmd_ファイル選択.Text = "ファイル選択.."
        Me.cmd_ファイル選択.UseVisualStyleBackColor = True
        '
        'ファイル名
        '
        Me.ファイル名.AllowDrop = True
        Me.ファイル名.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ファイル名.Location = New System.Drawing.Point(102, 56)
        Me.ファイル名.Name = "ファイル名"
        Me.ファイル名.ReadOnly = True
        Me.ファイル名.Size = New System.Drawing.Size(452, 20)
        Me.ファイル名.TabIndex = 33
        Me.ファイル名.TabStop = False
        '
        'dateTimePicker1
        '
        Me.dateTimePicker1.Location = New System.Drawing.Point(671, 70)
        Me.dateTimePicker1.Name = "dateTimePicker1"
        Me.dateTimePicker1.Size = New System.Drawing.Size(132, 19)
        Me.dateTimePicker1.TabIndex = 30
        '
        'label3
        '
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label3.Location = New System.Drawing.Point(599, 70)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(64, 18)
        Me.label3.TabIndex = 36
        Me.label3.Text = "取引日"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'biko
        '
        Me.biko.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.biko.Location = New System.Drawing.Point(671, 255)
        Me.biko.Multiline = True
        Me.biko.Name = "biko"
        Me.biko.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.biko.Size = New System.Drawing.Size(283, 92)
        Me.biko.TabIndex = 70
        '
        'label8
        '
        Me.label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label8.Location = New System.Drawing.Point(599, 256)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(64, 18)
        Me.label8.TabIndex = 44
        Me.label8.Text = "備考"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label6
        '
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label6.Location = New System.Drawing.Point(599, 216)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(64, 18)
        Me.label6.TabIndex = 42
        Me.label6.Text = "金額"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '支払先名
        '
        Me.支払先名.FormattingEnabled = True
        Me.支払先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.支払先名.Location = New System.Drawing.Point(671, 172)
        Me.支払先名.Name = "支払先名"
        Me.支払先名.Size = New System.Drawing.Size(275, 20)
        Me.支払先名.TabIndex = 50
        '
        'label5
        '
        Me.label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label5.Location = New System.Drawing.Point(599, 172)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(64, 18)
        Me.label5.TabIndex = 40
        Me.label5.Text = "支払先"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '取引先名
        '
        Me.取引先名.FormattingEnabled = True
        Me.取引先名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.取引先名.Location = New System.Drawing.Point(671, 126)
        Me.取引先名.Name = "取引先名"
        Me.取引先名.Size = New System.Drawing.Size(275, 20)
        Me.取引先名.TabIndex = 40
        '
        'label4
        '
        Me.label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label4.Location = New System.Drawing.Point(599, 126)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(64, 18)
        Me.label4.TabIndex = 38
        Me.label4.Text = "取引先"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_キャンセル
        '
        Me.cmd_キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_キャンセル.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_キャンセル.Location = New System.Drawing.Point(788, 571)
        Me.cmd_キャンセル.Name = "cmd_キャンセル"
        Me.cmd_キャンセル.Size = New System.Drawing.Size(86, 34)
        Me.cmd_キャンセル.TabIndex = 102
        Me.cmd_キャンセル.Text = "キャンセル"
        Me.cmd_キャンセル.UseVisualStyleBackColor = True
        '
        'cmd_登録
        '
        Me.cmd_登録.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_登録.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_登録.Location = New System.Drawing.Point(609, 571)
        Me.cmd_登録.Name = "cmd_登録"
        Me.cmd_登録.Size = New System.Drawing.Size(86, 34)
        Me.cmd_登録.TabIndex = 100
        Me.cmd_登録.Text = "登録"
        Me.cmd_登録.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(16, 626)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(53, 12)
        Me.label2.TabIndex = 50
        Me.label2.Text = "保存場所"
        '
        '保存場所
        '
        Me.保存場所.Location = New System.Drawing.Point(79, 623)
        Me.保存場所.Name = "保存場所"
        Me.保存場所.ReadOnly = True
        Me.保存場所.Size = New System.Drawing.Size(256, 19)
        Me.保存場所.TabIndex = 49
        Me.保存場所.TabStop = False
        '
        'btn_日付参照
        '
        Me.btn_日付参照.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_日付参照.Location = New System.Drawing.Point(809, 70)
        Me.btn_日付参照.Name = "btn_日付参照"
        Me.btn_日付参照.Size = New System.Drawing.Size(53, 18)
        Me.btn_日付参照.TabIndex = 51
        Me.btn_日付参照.TabStop = False
        Me.btn_日付参照.Text = "参照.."
        Me.btn_日付参照.UseVisualStyleBackColor = True
        '
        '金額
        '
        Me.金額.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.金額.Location = New System.Drawing.Point(672, 216)
        Me.金額.Name = "金額"
        Me.金額.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.金額.Size = New System.Drawing.Size(100, 19)
        Me.金額.TabIndex = 60
        '
        'Btn_参照
        '
        Me.Btn_参照.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_参照.Location = New System.Drawing.Point(518, 23)
        Me.Btn_参照.Name = "Btn_参照"
        Me.Btn_参照.Size = New System.Drawing.Size(85, 23)
        Me.Btn_参照.TabIndex = 100
        Me.Btn_参照.TabStop = False
        Me.Btn_参照.Text = "入力済参照.."
        Me.Btn_参照.UseVisualStyleBackColor = True
        '
        'Ref_no
        '
        Me.Ref_no.Location = New System.Drawing.Point(605, 25)
        Me.Ref_no.Name = "Ref_no"
        Me.Ref_no.ReadOnly = True
        Me.Ref_no.Size = New System.Drawing.Size(43, 19)
        Me.Ref_no.TabIndex = 101
        Me.Ref_no.TabStop = False
        '
        'AxAcroPDF1
        '
        Me.AxAcroPDF1.Enabled = True
        Me.AxAcroPDF1.Location = New System.Drawing.Point(18, 96)
        Me.AxAcroPDF1.Name = "AxAcroPDF1"
        Me.AxAcroPDF1.OcxState = CType(resources.GetObject("AxAcroPDF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAcroPDF1.Size = New System.Drawing.Size(485, 515)
        Me.AxAcroPDF1.TabIndex = 102
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(353, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 34)
        Me.Label9.TabIndex = 103
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(599, 378)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 18)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "他システムより登録(メモ)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'システム名
        '
        Me.システム名.FormattingEnabled = True
        Me.システム名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.システム名.Location = New System.Drawing.Point(719, 403)
        Me.システム名.Name = "システム名"
        Me.システム名.Size = New System.Drawing.Size(111, 20)
        Me.システム名.TabIndex = 80
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(633, 403)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "システム名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '伝票No
        '
        Me.伝票No.Location = New System.Drawing.Point(719, 429)
        Me.伝票No.Name = "伝票No"
        Me.伝票No.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.伝票No.Size = New System.Drawing.Size(73, 19)
        Me.伝票No.TabIndex = 82
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(633, 428)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "伝票No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(32, 651)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 11)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "hash値:"
        '
        'hash値
        '
        Me.hash値.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.hash値.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hash値.Location = New System.Drawing.Point(79, 651)
        Me.hash値.Name = "hash値"
        Me.hash値.ReadOnly = True
        Me.hash値.Size = New System.Drawing.Size(413, 11)
        Me.hash値.TabIndex = 110
        Me.hash値.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 674)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.hash値)
        Me.Controls.Add(Me.伝票No)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.システム名)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AxAcroPDF1)
        Me.Controls.Add(Me.Ref_no)
        Me.Controls.Add(Me.Btn_参照)
        Me.Controls.Add(Me.金額)
        Me.Controls.Add(Me.btn_日付参照)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.保存場所)
        Me.Controls.Add(Me.cmd_キャンセル)
        Me.Controls.Add(Me.cmd_登録)
        Me.Controls.Add(Me.biko)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.支払先名)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.取引先名)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.dateTimePicker1)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.cmd_ファイル選択)
        Me.Controls.Add(Me.ファイル名)
        Me.Controls.Add(Me.cmd_終了)
        Me.Controls.Add(Me.cmd_問合せ)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.Label9)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents label1 As Label
    Private WithEvents cmd_問合せ As Button
    Private WithEvents cmd_終了 As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Private WithEvents label7 As Label
    Private WithEvents cmd_ファイル選択 As Button
    Private WithEvents ファイル名 As TextBox
    Private WithEvents dateTimePicker1 As DateTimePicker
    Private WithEvents label3 As Label
    Private WithEvents biko As TextBox
    Private WithEvents label8 As Label
    Private WithEvents label6 As Label
    Private WithEvents 支払先名 As ComboBox
    Private WithEvents label5 As Label
    Private WithEvents 取引先名 As ComboBox
    Private WithEvents label4 As Label
    Private WithEvents cmd_キャンセル As Button
    Private WithEvents cmd_登録 As Button
    Private WithEvents label2 As Label
    Private WithEvents 保存場所 As TextBox
    Friend WithEvents btn_日付参照 As Button
    Friend WithEvents 金額 As TextBox
    Friend WithEvents Btn_参照 As Button
    Friend WithEvents Ref_no As TextBox
    Friend WithEvents AxAcroPDF1 As AxAcroPDFLib.AxAcroPDF
    Private WithEvents Label9 As Label
    Private WithEvents Label10 As Label
    Private WithEvents システム名 As ComboBox
    Private WithEvents Label11 As Label
    Friend WithEvents 伝票No As TextBox
    Private WithEvents Label12 As Label
    Private WithEvents Label13 As Label
    Private WithEvents hash値 As TextBox
End Class
