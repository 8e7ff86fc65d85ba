''' <summary>
''' Date picker for Form1, Form2 and Form3: it opens on cal.p_ymd and hands the chosen date back
''' there with DialogResult OK.
''' </summary>
Public Class F_カレンダー
    '----------------------------------------------
    ' フォームロード
    '----------------------------------------------
    Private Sub F_カレンダー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' cal.p_ymd holds no date until a caller has passed one.
        If cal.p_ymd = Nothing Then
            MonthCalendar1.SetDate(Today)
        Else
            MonthCalendar1.SetDate(cal.p_ymd)
        End If
    End Sub

    '----------------------------------------------
    ' 選択ボタンが押された
    '----------------------------------------------
    Private Sub btn_選択_Click(sender As Object, e As EventArgs) Handles btn_選択.Click
        cal.p_ymd = MonthCalendar1.SelectionStart
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    '----------------------------------------------
    ' キャンセルボタンが押された
    '----------------------------------------------
    Private Sub cmd_キャンセル_Click(sender As Object, e As EventArgs) Handles cmd_キャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
