Imports System.Data.Odbc

''' <summary>
''' Edits the ef_cnt_tbl values every screen shows: company name, save folder and back colour,
''' the colour stored as blue*65536 + green*256 + red.
''' </summary>
Public Class F_初期設定
    '----------------------------------------------
    ' フォームロード
    '----------------------------------------------
    Private Sub F_初期設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every row of ef_cnt_tbl is read and each one overwrites the three controls, so the last
        ' row returned wins. With no rows the controls keep their designer values.
        Try
            Using cn As New OdbcConnection(start.con_str)
                cn.Open()
                ' bcolor holds an OLE colour, with red in the low byte and blue in the high byte:
                ' 255 loads as pure red and 16711680 as pure blue.
                Dim cmd As New OdbcCommand("SELECT syamei, save_fold, bcolor FROM ef_cnt_tbl", cn)
                Dim dr As OdbcDataReader = cmd.ExecuteReader()
                While dr.Read()
                    社名.Text = dr("syamei").ToString
                    保存場所.Text = dr("save_fold").ToString
                    背景色.BackColor = ColorTranslator.FromOle(dr("bcolor"))
                End While
                dr.Close()
                cmd.Dispose()
            End Using
        Catch ex As Exception
            ' Any failure, from the connection to a bcolor that cannot be converted, only shows a
            ' message. Controls already filled before the failure keep their values.
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    '----------------------------------------------
    ' 色選択ボタンが押された
    '----------------------------------------------
    Private Sub btn_色選択_Click(sender As Object, e As EventArgs) Handles btn_色選択.Click
        ' The dialog is seeded with the current colour, so it opens on what is shown.
        ColorDialog1.Color = 背景色.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            背景色.BackColor = ColorDialog1.Color
        End If
    End Sub

    '----------------------------------------------
    ' 書込みボタンが押された
    '----------------------------------------------
    Private Sub btn_書込み_Click(sender As Object, e As EventArgs) Handles btn_書込み.Click
        Dim c As Color = 背景色.BackColor
        Try
            Using cn As New OdbcConnection(start.con_str)
                cn.Open()
                ' There is no WHERE clause, so every row of ef_cnt_tbl gets the same values. ODBC
                ' binds ? placeholders by position, so the parameters must be added in SET order.
                Dim cmd As New OdbcCommand("UPDATE ef_cnt_tbl SET syamei = ?, save_fold = ?, bcolor = ?", cn)
                cmd.Parameters.AddWithValue("syamei", 社名.Text)
                cmd.Parameters.AddWithValue("save_fold", 保存場所.Text)
                ' A Byte times an Integer literal widens to Integer, so the result cannot
                ' overflow. R=10, G=20, B=30 gives 30*65536 + 20*256 + 10 = 1971210, the same
                ' packing FromOle reverses on load.
                cmd.Parameters.AddWithValue("bcolor", c.B * 65536 + c.G * 256 + c.R)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            ' On failure the form stays open with the edits, and the success message is skipped.
            Exit Sub
        End Try

        MsgBox("書き込みました。", MsgBoxStyle.Information)

        Me.Close()
    End Sub

    '----------------------------------------------
    ' キャンセルボタンが押された
    '----------------------------------------------
    Private Sub cmd_キャンセル_Click(sender As Object, e As EventArgs) Handles cmd_キャンセル.Click
        Me.Close()
    End Sub
End Class
