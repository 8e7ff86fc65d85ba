' Edits the two connection settings kept in the ODBC section of eform.ini. On load, the conn and
' acfile keys fill the DSN名 and ファイル名 boxes. The file button picks an .accdb path for ファイル名. The
' write button checks that the file exists, saves both keys and closes the form, while Cancel
' closes without writing anything.
Imports System.Text

Public Class F_設定
    '----------------------------------------------
    ' ファイル選択ボタンが押された
    '----------------------------------------------
    Private Sub cmd_ファイル選択_Click(sender As Object, e As EventArgs) Handles cmd_ファイル選択.Click
        OpenFileDialog1.Filter = "Microsoft Access|*.accdb"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ファイル名.Text = OpenFileDialog1.FileName
        End If
    End Sub

    '----------------------------------------------
    ' フォームロード
    '----------------------------------------------
    Private Sub F_設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each buffer holds at most 300 characters, so a longer stored value comes back cut short.
        Dim buf As New StringBuilder(300)
        Dim buf2 As New StringBuilder(300)

        ' A missing key returns an empty string, so on first use both boxes start empty.
        GetPrivateProfileString("ODBC", "conn", "", buf, buf.Capacity, ".\eform.ini")
        DSN名.Text = buf.ToString

        GetPrivateProfileString("ODBC", "acfile", "", buf2, buf2.Capacity, ".\eform.ini")
        ファイル名.Text = buf2.ToString
    End Sub

    '----------------------------------------------
    ' 書込みボタンが押された
    '----------------------------------------------
    Private Sub btn_書込み_Click(sender As Object, e As EventArgs) Handles btn_書込み.Click
        Dim buf As New StringBuilder(300)

        'Accessファイルの存在チェック
        If ファイル名.Text <> "" Then
            ' Dir returns an empty string when no file matches, so a path that does not exist
            ' stops the save. An empty ファイル名 skips this check, and both keys are then written as
            ' the boxes stand.
            If Dir(ファイル名.Text) = "" Then
                MsgBox("Accessファイルが存在しません。確認してください。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        buf.Append(".\eform.ini")
        WritePrivateProfileString("ODBC", "conn", DSN名.Text, buf)
        WritePrivateProfileString("ODBC", "acfile", ファイル名.Text, buf)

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
