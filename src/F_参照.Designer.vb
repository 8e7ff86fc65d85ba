<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_参照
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
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btn_選択 = New System.Windows.Forms.Button()
        Me.cmd_キャンセル = New System.Windows.Forms.Button()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.dataGridView1.MultiSelect = False
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.ReadOnly = True
        Me.dataGridView1.RowTemplate.Height = 21
        Me.dataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView1.Size = New System.Drawing.Size(760, 400)
        Me.dataGridView1.TabIndex = 0
        '
        'btn_選択
        '
        Me.btn_選択.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_選択.Location = New System.Drawing.Point(12, 424)
        Me.btn_選択.Name = "btn_選択"
        Me.btn_選択.Size = New System.Drawing.Size(86, 34)
        Me.btn_選択.TabIndex = 1
        Me.btn_選択.Text = "選択"
        Me.btn_選択.UseVisualStyleBackColor = True
        '
        'cmd_キャンセル
        '
        Me.cmd_キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_キャンセル.ForeColor = System.Drawing.Color.Maroon
        Me.cmd_キャンセル.Location = New System.Drawing.Point(686, 424)
        Me.cmd_キャンセル.Name = "cmd_キャンセル"
        Me.cmd_キャンセル.Size = New System.Drawing.Size(86, 34)
        Me.cmd_キャンセル.TabIndex = 2
        Me.cmd_キャンセル.Text = "キャンセル"
        Me.cmd_キャンセル.UseVisualStyleBackColor = True
        '
        'F_参照
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 470)
        Me.Controls.Add(Me.cmd_キャンセル)
        Me.Controls.Add(Me.btn_選択)
        Me.Controls.Add(Me.dataGridView1)
        Me.Name = "F_参照"
        Me.Text = "入力済参照"
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dataGridView1 As DataGridView
    Friend WithEvents btn_選択 As Button
    Friend WithEvents cmd_キャンセル As Button
End Class
