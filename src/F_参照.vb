Imports System.Data.Odbc
''' <summary>
''' Lists the registered records for Form1's 入力済参照. Choosing one puts its rno into p_no and
''' closes with DialogResult OK.
''' </summary>
Public Class F_参照
    '----------------------------------------------
    ' フォームロード
    '----------------------------------------------
    Private Sub F_参照_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Try
            ' The connection string comes from the owner cast to Form1, so this form must be shown
            ' with a Form1 owner. With no owner the member access throws and the Catch shows the
            ' message. Fill opens and closes the connection itself.
            Using cn As New OdbcConnection(CType(Me.Owner, Form1).con_str)
                ' A NULL sysskbn compares as unknown, so such rows drop out along with the 削除
                ' ones. The newest rno lists first.
                Dim sql As String = "SELECT rno,ymd,torinm,sihanm,kin,fnm FROM eform_info_d WHERE sysskbn <> ? ORDER BY rno DESC"
                Dim da As New OdbcDataAdapter(sql, cn)
                da.SelectCommand.Parameters.AddWithValue("sysskbn", "削除")
                da.Fill(dt)
                da.Dispose()
            End Using

            dataGridView1.DataSource = dt
            ' Column indexes follow the SELECT order. The #,0 format shows 2500 as 2,500.
            dataGridView1.Columns(0).HeaderText = "No"
            dataGridView1.Columns(1).HeaderText = "取引日"
            dataGridView1.Columns(2).HeaderText = "取引先"
            dataGridView1.Columns(3).HeaderText = "支払先"
            dataGridView1.Columns(4).HeaderText = "金額"
            dataGridView1.Columns(4).DefaultCellStyle.Format = "#,0"
            dataGridView1.Columns(5).HeaderText = "ファイル"
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    '----------------------------------------------
    ' 選択ボタンが押された、または行がダブルクリックされた
    '----------------------------------------------
    Private Sub btn_選択_Click(sender As Object, e As EventArgs) Handles btn_選択.Click, dataGridView1.CellDoubleClick
        ' An empty grid has no current row, so the click does nothing and the dialog stays open.
        If dataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        p_no = CInt(dataGridView1.CurrentRow.Cells(0).Value)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    '----------------------------------------------
    ' キャンセルボタンが押された
    '----------------------------------------------
    Private Sub cmd_キャンセル_Click(sender As Object, e As EventArgs) Handles cmd_キャンセル.Click
        ' Cancel leaves p_no as it was.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
