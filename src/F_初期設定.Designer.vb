<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_初期設定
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.社名 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.保存場所 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.背景色 = New System.Windows.Forms.Label()
        Me.btn_色選択 = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btn_書込み = New System.Windows.Forms.Button()
        Me.cmd_キャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "◆社名"
        '
        '社名
        '
        Me.社名.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.社名.Location = New System.Drawing.Point(126, 22)
        Me.社名.Name = "社名"
        Me.社名.Size = New System.Drawing.Size(427, 23)
        Me.社名.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "◆保存場所"
        '
        '保存場所
        '
        Me.保存場所.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.保存場所.Location = New System.Drawing.Point(126, 66)
        Me.保存場所.Name = "保存場所"
        Me.保存場所.Size = New System.Drawing.Size(427, 23)
        Me.保存場所.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "◆背景色"
        '
        '背景色
        '
        Me.背景色.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.背景色.Location = New System.Drawing.Point(126, 110)
        Me.背景色.Name = "背景色"
        Me.背景色.Size = New System.Drawing.Size(100, 23)
        Me.背景色.TabIndex = 13
        '
        'btn_色選択
        '
        Me.btn_色選択.Location = New System.Drawing.Point(240, 110)
        Me.btn_色選択.Name = "btn_色選択"
        Me.btn_色選択.Size = New System.Drawing.Size(75, 23)
        Me.btn_色選択.TabIndex = 2
        Me.btn_色選択.Text = "色選択.."
        Me.btn_色選択.UseVisualStyleBackColor = True
        '
        'btn_書込み
        '
        Me.btn_書込み.Location = New System.Drawing.Point(91, 166)
        Me.btn_書込み.Name = "btn_書込み"
        Me.btn_書込み.Size = New System.Drawing.Size(130, 36)
        Me.btn_書込み.TabIndex = 3
        Me.btn_書込み.Text = "書込み"
        Me.btn_書込み.UseVisualStyleBackColor = True
        '
        'cmd_キャンセル
        '
        Me.cmd_キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_キャンセル.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_キャンセル.Location = New System.Drawing.Point(369, 168)
        Me.cmd_キャンセル.Name = "cmd_キャンセル"
        Me.cmd_キャンセル.Size = New System.Drawing.Size(86, 34)
        Me.cmd_キャンセル.TabIndex = 4
        Me.cmd_キャンセル.Text = "キャンセル"
        Me.cmd_キャンセル.UseVisualStyleBackColor = True
        '
        'F_初期設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 230)
        Me.Controls.Add(Me.cmd_キャンセル)
        Me.Controls.Add(Me.btn_書込み)
        Me.Controls.Add(Me.btn_色選択)
        Me.Controls.Add(Me.背景色)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.保存場所)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.社名)
        Me.Controls.Add(Me.Label1)
        Me.Name = "F_初期設定"
        Me.Text = "初期設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 社名 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 保存場所 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 背景色 As Label
    Friend WithEvents btn_色選択 As Button
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents btn_書込み As Button
    Private WithEvents cmd_キャンセル As Button
End Class
