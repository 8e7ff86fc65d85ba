' Main menu form that reads the ODBC settings from eform.ini and turns them into a connection
' string. It then reads ef_cnt_tbl to set the window title and background colour. An explicit conn
' value wins, and otherwise a non-empty acfile becomes an Access driver connection string. With
' neither set, the settings dialog opens and loading stops. The buttons open Form1 and Form2 once
' each, open the two settings dialogs, or close the form.
Imports System.Text
Public Class start
    Public con_str As String = ""
    Public acfile As String = ""

    '----------------------------------------------
    ' フォームロード 
    '----------------------------------------------
    Private Sub start_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Dim buf_con As New StringBuilder(300)
            GetPrivateProfileString("ODBC", "conn", "", buf_con, buf_con.Capacity, ".\eform.ini")
            If buf_con.ToString <> "" Then con_str = buf_con.ToString

            Dim buf_acfile As New StringBuilder(300)
            GetPrivateProfileString("ODBC", "acfile", "", buf_acfile, buf_acfile.Capacity, ".\eform.ini")
            If buf_acfile.ToString <> "" Then acfile = buf_acfile.ToString

            If con_str = "" And acfile <> "" Then
                con_str = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};DBQ=" & acfile & "; Uid=; Pwd =;"
            End If

        Catch ex As Exception
            MessageBox.Show(Err.Description)
            MsgBox("接続設定を確認してください。", MsgBoxStyle.Exclamation)
        End Try


        ' In VB, a String compared to Nothing is also equal when it is empty, so this catches the
        ' initial empty value. The form is not reloaded after the dialog, so new settings apply
        ' only on the next load.
        If con_str = Nothing Then
            MsgBox("接続を設定してください。", MsgBoxStyle.Exclamation)

            Dim f As New F_設定()
            f.ShowDialog()
            Return
        End If


        '共通表示部設定
        Try
            Using autoCon As New System.Data.Odbc.OdbcConnection(con_str)
                autoCon.Open()

                'フォームタイトルを設定
                Dim com_sql As String = "SELECT * FROM ef_cnt_tbl"
                Dim cmd As New System.Data.Odbc.OdbcCommand(com_sql, autoCon)
                Dim dr As System.Data.Odbc.OdbcDataReader = cmd.ExecuteReader()
                While dr.Read()

                    Me.Text = "電子帳票管理" & " - " & dr("syamei").ToString

                    '背景色を設定
                    Dim bcolor = dr("bcolor")
                    ' bcolor packs blue*65536 + green*256 + red. For example, 65280 gives bc_B 0,
                    ' bc_G 255 and bc_R 0, which is pure green. Every row overwrites the title and
                    ' colour, so the last row read wins.
                    Dim bc_B = Math.Truncate(bcolor / 65536)
                    Dim bc_G = Math.Truncate((bcolor - (65536 * bc_B)) / 256)
                    Dim bc_R = bcolor - (65536 * bc_B) - (256 * bc_G)
                    Me.BackColor = Color.FromArgb(bc_R, bc_G, bc_B)
                End While

                dr.Close()
                cmd.Dispose()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            MsgBox("接続設定を確認してください。", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Once the flag is True, further clicks open nothing until it is reset to False.
        If p_form1_flg = False Then
            Dim f As New Form1()
            f.Show()
            p_form1_flg = True
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If p_form2_flg = False Then
            Dim f As New Form2()
            f.Show()
            p_form2_flg = True
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub btn_設定_Click(sender As Object, e As EventArgs) Handles btn_設定.Click
        Dim f As New F_設定()
        f.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim f As New F_初期設定()
        f.ShowDialog()
    End Sub
End Class
