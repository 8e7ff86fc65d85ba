<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_設定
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
        Me.DSN名 = New System.Windows.Forms.TextBox()
        Me.cmd_ファイル選択 = New System.Windows.Forms.Button()
        Me.ファイル名 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cmd_キャンセル = New System.Windows.Forms.Button()
        Me.btn_書込み = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'DSN名
        '
        Me.DSN名.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DSN名.Location = New System.Drawing.Point(126, 84)
        Me.DSN名.Name = "DSN名"
        Me.DSN名.Size = New System.Drawing.Size(427, 23)
        Me.DSN名.TabIndex = 0
        '
        'cmd_ファイル選択
        '
        Me.cmd_ファイル選択.Location = New System.Drawing.Point(24, 40)
        Me.cmd_ファイル選択.Name = "cmd_ファイル選択"
        Me.cmd_ファイル選択.Size = New System.Drawing.Size(75, 23)
        Me.cmd_ファイル選択.TabIndex = 44
        Me.cmd_ファイル選択.Text = "ファイル選択.."
        Me.cmd_ファイル選択.UseVisualStyleBackColor = True
        '
        'ファイル名
        '
        Me.ファイル名.AllowDrop = True
        Me.ファイル名.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ファイル名.Location = New System.Drawing.Point(112, 42)
        Me.ファイル名.Name = "ファイル名"
        Me.ファイル名.Size = New System.Drawing.Size(441, 20)
        Me.ファイル名.TabIndex = 45
        Me.ファイル名.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 12)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "◆Accessファイルを直接指定"
        '
        'cmd_キャンセル
        '
        Me.cmd_キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_キャンセル.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_キャンセル.Location = New System.Drawing.Point(369, 238)
        Me.cmd_キャンセル.Name = "cmd_キャンセル"
        Me.cmd_キャンセル.Size = New System.Drawing.Size(86, 34)
        Me.cmd_キャンセル.TabIndex = 83
        Me.cmd_キャンセル.Text = "キャンセル"
        Me.cmd_キャンセル.UseVisualStyleBackColor = True
        '
        'btn_書込み
        '
        Me.btn_書込み.Location = New System.Drawing.Point(91, 236)
        Me.btn_書込み.Name = "btn_書込み"
        Me.btn_書込み.Size = New System.Drawing.Size(130, 36)
        Me.btn_書込み.TabIndex = 84
        Me.btn_書込み.Text = "書込み"
        Me.btn_書込み.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox1.Location = New System.Drawing.Point(28, 110)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(525, 69)
        Me.RichTextBox1.TabIndex = 85
        Me.RichTextBox1.Text = "例1:DSN=データソース名" & vbLf & "例2:DSN=データソース名;DATABASE=データベース名;UID=" &
    "ユーザ;PWD=パスワード;" & vbLf & "例3(DSN指定なし):PROVIDER=MSDASQL;DRIVER={SQL Server};SERVER=" &
    "サーバー名;DATABASE=データベース名;UID=ユーザ;PWD=パスワード;"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 12)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "◆ODBC接続文字"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 12)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "※両方入力されている場合、ODBC接続設定を優先します"
        '
        'F_設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 300)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.btn_書込み)
        Me.Controls.Add(Me.cmd_キャンセル)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_ファイル選択)
        Me.Controls.Add(Me.ファイル名)
        Me.Controls.Add(Me.DSN名)
        Me.Name = "F_設定"
        Me.Text = "接続設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DSN名 As TextBox
    Private WithEvents cmd_ファイル選択 As Button
    Private WithEvents ファイル名 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Private WithEvents cmd_キャンセル As Button
    Friend WithEvents btn_書込み As Button
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
