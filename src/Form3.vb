' Edits one row of eform_info_d, identified by the number taken from the owning Form2. Load reads
' the ODBC settings from eform.ini, then reads ef_cnt_tbl for the title, save folder and
' background colour. It then fills the three combo lists and finally loads the row's fields into
' the controls. The update button writes the edited fields back and marks the row 修正. The delete
' button only sets sysskbn to 削除, and the PDF button shows the row's file from the save folder.
Imports System.Data.Odbc
Public Class Form3
    ''' <summary>
    ''' Every query in the form connects with this string, so it must be set before any database
    ''' step in Load runs.
    ''' </summary>
    Public con_str As String = ""
    Public acfile As String = ""

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'KeyPreviewプロパティをTrueにする
        Me.KeyPreview = True


        'iniファイル取得
        Try

            Dim io_file As String
            Dim param As System.Text.StringBuilder

            ' The relative path is resolved against the current working directory, not necessarily
            ' the executable's folder.
            io_file = ".\eform.ini"
            param = New System.Text.StringBuilder(300)
            ' An empty default leaves con_str as "" when the conn key is absent.
            common.GetPrivateProfileString("ODBC", "conn", "", param, param.Capacity, io_file)
            If param.ToString() <> "" Then
                con_str = param.ToString()
            End If

            param = New System.Text.StringBuilder(300)
            common.GetPrivateProfileString("ODBC", "acfile", "", param, param.Capacity, io_file)
            If param.ToString() <> "" Then
                acfile = param.ToString()
            End If


            ' The conn key takes priority, and acfile is used only when conn is empty. For
            ' example, conn empty and acfile x.accdb give "Driver={Microsoft Access Driver (*.mdb,
            ' *.accdb)};DBQ=x.accdb; Uid=; Pwd =;".
            If con_str = "" And acfile <> "" Then
                con_str = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};" & _
                "DBQ=" & acfile & "; Uid=; Pwd =;"
            End If

        Catch ex As System.Exception
            ' エラーが発生した時の処理
            MessageBox.Show(Err.Description)
            ' Exit Sub after Close stops the rest of Load from running against a form that is
            ' closing.
            Me.Close()
            Exit Sub
        End Try


        Try
            Using cn As OdbcConnection = New OdbcConnection(con_str)
                Dim dbSelect As String


                'システム名表題
                dbSelect = "SELECT * FROM ef_cnt_tbl"
                cn.Open()
                Dim aCmd As New OdbcCommand(dbSelect, cn)
                Dim aReader As OdbcDataReader = aCmd.ExecuteReader()

                ' If ef_cnt_tbl has several rows, the last row read decides the title, folder and
                ' colour.
                Do While aReader.Read
                    Me.Text = "電子帳票更新 - " + aReader("syamei")
                    保存場所.Text = aReader("save_fold")
                    '背景色
                    Dim lngColr As Object
                    Dim lngBlue As Object
                    Dim lngGreen As Object
                    Dim lngRed As Object

                    lngColr = aReader("bcolor")
                    ' bcolor is packed as blue*65536 + green*256 + red. For 16744448 this gives
                    ' blue 255, then 32768 remains, so green is 128 and red is 0.
                    lngBlue = Math.Truncate(lngColr / 65536)
                    lngGreen = Math.Truncate((lngColr - (65536 * lngBlue)) / 256)
                    lngRed = lngColr - (65536 * lngBlue) - (256 * lngGreen)
                    Me.BackColor = Color.FromArgb(lngRed, lngGreen, lngBlue)

                Loop
                ' The reader is closed before the owner lookup, and the Using block disposes the
                ' connection.
                aReader.Close()
                aCmd.Dispose()

                '番号参照
                Dim srno As String
                ' The owner must be a Form2. Otherwise the cast fails and the catch below closes
                ' the form without reading a record.
                srno = CType(Me.Owner, Form2).参照No.Text
                番号.Text = srno

            End Using
        Catch ex As System.Exception
            ' エラーが発生した時の処理
            MessageBox.Show(Err.Description)
            Me.Close()
            Exit Sub
        End Try

        ' This must run before the record is loaded, because comb_ini rebinds the three combos and
        ' clears their Text, which would blank the loaded values.
        comb_ini()

        Dim dbSelect2 As String

        'フォームデータの書き込み
        dbSelect2 = "SELECT * FROM eform_info_d WHERE rno=" & Convert.ToInt64(番号.Text)
        Dim cn2 As OdbcConnection = New OdbcConnection(con_str)
        cn2.Open()
        Dim aCmd2 As New OdbcCommand(dbSelect2, cn2)
        Dim aReader2 As OdbcDataReader = aCmd2.ExecuteReader()
        ' If no row matches rno, the controls keep the empty state left by comb_ini.
        Do While aReader2.Read
            '取引先
            取引先名.Text = common.Nz(aReader2("torinm"))
            '支払先
            支払先名.Text = common.Nz(aReader2("sihanm"))
            '金額
            金額.Text = CDbl(common.Nz(aReader2("kin"), 0)).ToString("#,##0")
            '備考
            biko.Text = common.Nz(aReader2("biko"))
            'ファイル名
            ファイル名.Text = common.Nz(aReader2("fnm"))
            '取引日
            dateTimePicker1.Value = DateTime.Parse(aReader2("ymd"))
            'システム名
            システム名.Text = common.Nz(aReader2("sysnm"))
            '伝票No.
            伝票No.Text = common.Nz(aReader2("sysdno"))
            ' 削除 marks a row that has been logically deleted, and lbl_del makes that visible.
            If common.Nz(aReader2("sysskbn")) = "削除" Then
                lbl_del.Visible = True
            Else
                lbl_del.Visible = False
            End If
        Loop
        aReader2.Close()
        aCmd2.Dispose()
        cn2.Close()

        'PDF表示処理
        Dim fileName2 As String

        fileName2 = 保存場所.Text & "\" & ファイル名.Text

        'カーソルを最初の項目に
        dateTimePicker1.Select()
        dateTimePicker1.Focus()


    End Sub

    ''' <summary>
    ''' Fills the three combo boxes from one connection. GROUP BY gives each value once and ORDER BY
    ''' sorts them. Clearing Text after binding leaves no entry preselected.
    ''' </summary>
    Sub comb_ini()
        Dim dbSelect As String
        'コンボボックスデータ参照
        Dim cn4 As OdbcConnection = New OdbcConnection(con_str)
        cn4.Open()
        dbSelect = "SELECT torinm FROM eform_info_d WHERE torinm <>''" +
                   " GROUP BY torinm ORDER BY torinm"
        Dim ds4 As New DataTable
        Dim da4 As New OdbcDataAdapter(dbSelect, cn4)
        da4.Fill(ds4)
        Me.取引先名.DataSource = ds4
        da4.Dispose()
        Me.取引先名.ValueMember = "torinm"
        Me.取引先名.Text = ""

        dbSelect = "SELECT sihanm FROM eform_info_d WHERE sihanm <>''" +
                   " GROUP BY sihanm ORDER BY sihanm"
        Dim ds5 As New DataTable
        Dim da5 As New OdbcDataAdapter(dbSelect, cn4)
        da5.Fill(ds5)
        Me.支払先名.DataSource = ds5
        da5.Dispose()
        支払先名.ValueMember = "sihanm"
        Me.支払先名.Text = ""

        'システム名
        dbSelect = "SELECT sysnm FROM eform_info_d WHERE  "
        dbSelect = dbSelect & " sysskbn <> '削除' "
        dbSelect = dbSelect & " GROUP BY sysnm ORDER BY sysnm"
        dbSelect = dbSelect & ";"
        Dim ds6 As New DataTable
        Dim da6 As New OdbcDataAdapter(dbSelect, cn4)
        da6.Fill(ds6)
        Me.システム名.DataSource = ds6
        da6.Dispose()
        システム名.ValueMember = "sysnm"
        Me.システム名.Text = ""

        cn4.Close()



    End Sub


    Private Sub cmd_キャンセル_Click(sender As Object, e As EventArgs) Handles cmd_キャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmd_更新_Click(sender As Object, e As EventArgs) Handles cmd_更新.Click

        取引先名.Text = common.Nz(取引先名.Text, "")
        支払先名.Text = common.Nz(支払先名.Text, "")
        biko.Text = common.Nz(biko.Text, "")
        'システム名
        システム名.Text = common.Nz(システム名.Text, "")
        'システム伝票No.
        伝票No.Text = common.Nz(伝票No.Text, "")
        ' Only 取引先名 is required; every other field may be left empty.
        If 取引先名.Text = "" Then
            MsgBox("取引先は省略できません。", vbExclamation)
            Exit Sub
        End If
        Try
            Using con As OdbcConnection = New OdbcConnection(con_str)
                Dim dbSelect As String
                Dim sday As DateTime
                Dim stime, sterm As String

                con.Open()
                '更新　構文実行
                dbSelect = "UPDATE eform_info_d SET ymd=? "
                dbSelect = dbSelect & ",torinm=?,sihanm=? "
                ' kin is placed into the SQL as a number from CDbl, which accepts the
                ' comma-formatted display, so "1,234" becomes 1234.
                dbSelect = dbSelect & ",kin=" & CDbl(金額.Text) & ",biko=? "
                ' Every update sets sysskbn to 修正, so saving a row marked 削除 replaces that mark.
                dbSelect = dbSelect & ",sysskbn='修正' "
                sday = Now()
                stime = sday.ToString()
                sterm = System.Environment.MachineName     '使用中のPC名称
                ' upymd is the local time in the current culture's format, and upterm is the
                ' machine name with "_VB" appended.
                dbSelect = dbSelect & ",upymd='" & stime & "',upterm='" & sterm & "_VB' "
                dbSelect = dbSelect & ",sysnm=?,sysdno=? "
                dbSelect = dbSelect & " WHERE rno=" & Convert.ToInt64(番号.Text)

                Dim command As OdbcCommand
                command = New OdbcCommand(dbSelect, con)
                ' ODBC binds ? placeholders by position, not by name, so these must be added in
                ' the order ymd, torinm, sihanm, biko, sysnm, sysdno.
                command.Parameters.AddWithValue("ymd", dateTimePicker1.Value.ToString("yyyy/MM/dd"))
                command.Parameters.AddWithValue("torinm", 取引先名.Text)
                command.Parameters.AddWithValue("sihanm", 支払先名.Text)
                command.Parameters.AddWithValue("biko", biko.Text)
                command.Parameters.AddWithValue("sysnm", システム名.Text)
                command.Parameters.AddWithValue("sysdno", 伝票No.Text)
                command.ExecuteNonQuery()
                command.Dispose()

                con.Close()

                MsgBox("更新しました。", vbInformation)
                ' OK tells the caller that the row changed; a failure leaves the form open so the
                ' user can retry.
                Me.DialogResult = DialogResult.OK
                Me.Close()

            End Using
        Catch ex As System.Exception
            ' エラーが発生した時の処理
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    Private Sub btn_日付参照_Click(sender As Object, e As EventArgs) Handles btn_日付参照.Click

        Dim frm_c As Form
        frm_c = New F_カレンダー()

        ' cal.p_ymd is seeded with the current date before the dialog opens and is read back only
        ' when the dialog returns OK.
        cal.p_ymd = dateTimePicker1.Value
        'Formのスタート位置を親フォームの中央に
        frm_c.StartPosition = FormStartPosition.CenterParent

        If frm_c.ShowDialog(Me) = DialogResult.OK Then
            '正常選択時
            dateTimePicker1.Value = cal.p_ymd

        End If
        frm_c.Dispose()

    End Sub

    Private Sub Form3_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'Enterキーのとき
        If e.KeyCode = Keys.Enter Then
            '次のコントロールにフォーカスを移す
            Dim forward As Boolean =
            (e.Modifiers <> Keys.Shift)
            ' KeyPreview, set in Load, lets the form see Enter first. Shift+Enter moves backwards,
            ' and the arguments limit the move to tab stops, include nested controls and wrap
            ' around.
            Me.SelectNextControl(Me.ActiveControl,
                forward, True, True, True)

        End If

    End Sub

    ''' <summary>
    ''' Marking the Enter character handled stops it from reaching the focused control, since
    ''' KeyDown already moved the focus.
    ''' </summary>
    Private Sub Form3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        'Enterキーのとき
        If e.KeyChar = ChrW(Keys.Return) Then
            '次のコントロールにフォーカスを移す
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Removes the display formatting while editing, so "1,234" is shown as 1234.
    ''' </summary>
    Private Sub 金額_Enter(sender As Object, e As EventArgs) Handles 金額.Enter
        金額.Text = CDbl(金額.Text)
    End Sub
    Private Sub 金額_Leave(sender As Object, e As EventArgs) Handles 金額.Leave
        ' Text that is not numeric is reset to 0 before formatting, so the field always leaves as
        ' a formatted number.
        If IsNumeric(金額.Text) = False Then
            金額.Text = CStr(0)
        End If
        金額.Text = Format(CDbl(金額.Text), "#,##0")

    End Sub

    Private Sub 取引先名_Leave(sender As Object, e As EventArgs) Handles 取引先名.Leave
        Dim myStr As String
        myStr = common.Nz(取引先名.Text, "")
        ' Converts narrow characters to full-width, for example "ABC" to "ＡＢＣ", so names are
        ' stored in one form.
        myStr = StrConv(myStr, VbStrConv.Wide, 0)
        取引先名.Text = myStr

    End Sub

    Private Sub 支払先名_Leave(sender As Object, e As EventArgs) Handles 支払先名.Leave
        Dim myStr As String
        myStr = common.Nz(支払先名.Text, "")
        myStr = StrConv(myStr, VbStrConv.Wide, 0)
        支払先名.Text = myStr

    End Sub

    Private Sub cmd_削除_Click(sender As Object, e As EventArgs) Handles cmd_削除.Click
        Dim rt As MsgBoxResult
        rt = MsgBox("削除設定をしてよろしいですか？（物理的な削除はしません。非表示になるだけです。）", vbYesNo + vbCritical + vbQuestion)
        ' With Yes/No buttons, any answer other than No means Yes.
        If rt <> vbNo Then
            Try
                Using con As OdbcConnection = New OdbcConnection(con_str)
                    Dim dbSelect As String
                    Dim sday As DateTime
                    Dim stime, sterm As String

                    con.Open()
                    '更新　構文実行
                    dbSelect = "UPDATE eform_info_d SET "
                    dbSelect = dbSelect & " sysskbn='削除' "
                    sday = Now()
                    stime = sday.ToString()
                    sterm = System.Environment.MachineName     '使用中のPC名称
                    ' The same audit columns as the update are written, but no other field changes
                    ' and the row stays in the table.
                    dbSelect = dbSelect & ",upymd='" & stime & "',upterm='" & sterm & "_VB' "
                    dbSelect = dbSelect & " WHERE rno=" & Convert.ToInt64(番号.Text)

                    Dim command As OdbcCommand
                    command = New OdbcCommand(dbSelect, con)
                    command.ExecuteNonQuery()
                    command.Dispose()

                    con.Close()

                    MsgBox("削除を設定しました。", vbInformation)
                    Me.DialogResult = DialogResult.OK
                    Me.Close()

                End Using
            Catch ex As System.Exception
                ' エラーが発生した時の処理
                MessageBox.Show(Err.Description)
            End Try

        End If


    End Sub

    Private Sub btn_pdfdsp_Click(sender As Object, e As EventArgs) Handles btn_pdfdsp.Click
        'PDF表示処理
        Dim fileName2 As String

        ' The folder comes from ef_cnt_tbl and the file name from the loaded row, so both must be
        ' loaded before this button can work.
        fileName2 = 保存場所.Text & "\" & ファイル名.Text

        AxAcroPDF1.LoadFile(fileName2)

    End Sub
End Class
