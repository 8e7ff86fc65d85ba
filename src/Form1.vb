' Registers PDF documents in an ODBC database and copies each file into a storage folder. On load
' it reads the connection string from eform.ini, building an Access connection from the acfile
' path when no conn value is given. It then reads ef_cnt_tbl for the window title, the save folder
' and the background color, fills the three lookup combo boxes and clears the inputs. Registering
' takes the next row number from max(rno), inserts the row inside a transaction, copies the file
' under a name prefixed with that number, and commits only after the copy. Every database call
' uses con_str, so Form1_Load must finish first.
Imports System.Data.Odbc
Imports System.Text
Public Class Form1
    ''' <summary>
    ''' Connection string shared by every query in this form. It stays empty until Form1_Load fills
    ''' it from the ini file.
    ''' </summary>
    Public con_str As String = ""
    ''' <summary>
    ''' Path of the Access database file from the ini file. It is used only when conn is blank.
    ''' </summary>
    Public acfile As String = ""
    ''' <summary>
    ''' Puts the chosen PDF path in ファイル名, shows it in the viewer and fills hash値 from the same
    ''' path.
    ''' </summary>
    Private Sub cmd_ファイル選択_Click(sender As Object, e As EventArgs) Handles cmd_ファイル選択.Click
        OpenFileDialog1.Filter = "PDF|*.pdf"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ファイル名.Text = OpenFileDialog1.FileName()
            AxAcroPDF1.LoadFile(ファイル名.Text)
            hash値.Text = GetFHashValue(ファイル名.Text)
        End If
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 全てのコントロールのキープレビューを可能に設定

        Dim sql As String
        ' KeyPreview lets Form1_KeyDown and Form1_KeyPress see Enter before the focused control
        ' does.
        Me.KeyPreview = True
        '
        '   ini file read
        '
        Try
            Dim sb = New StringBuilder(300)
            ' A missing key leaves an empty string in the buffer, so the Access fallback below
            ' applies when conn is missing or blank.
            GetPrivateProfileString("ODBC", "conn", "", sb, sb.Capacity, ".\eform.ini")
            If sb.ToString <> "" Then
                con_str = sb.ToString
            End If
            sb = New StringBuilder(300)
            GetPrivateProfileString("ODBC", "acfile", "", sb, sb.Capacity, ".\eform.ini")
            If sb.ToString <> "" Then
                acfile = sb.ToString
            End If
            ' A non-blank conn value always wins, and acfile is ignored then.
            If con_str = "" And acfile <> "" Then
                con_str = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};DBQ=" + acfile + "; Uid=; Pwd =;"
            End If

        Catch ex As Exception
            ' If the ini read fails, Exit Sub below keeps the database steps from running with an
            ' unset connection string.
            MessageBox.Show(Err.Description)
            Me.Close()
            Exit Sub
        End Try
        '
        ' color ini
        '
        Try
            Using Cn = New OdbcConnection(con_str)
                Cn.Open() 'open database

                sql = "SELECT * FROM ef_cnt_tbl"
                Dim Cmd As New OdbcCommand(sql, Cn)
                Dim Dr As OdbcDataReader = Cmd.ExecuteReader()
                Dim bcolor As Object
                Dim r As Object
                Dim g As Object
                Dim b As Object
                ' Each row overwrites the title, the save folder and the color, so the last row
                ' read decides them. With no rows, the designer values stay.
                While Dr.Read()
                    Me.Text = "電子帳票登録 - " & Dr("syamei").ToString()
                    保存場所.Text = Dr("save_fold")
                    bcolor = Dr("bcolor") ' colorの取得
                    ' bcolor holds red in the low byte. Example: 33023 gives red 255, green 128,
                    ' blue 0. Values above 16777215 make FromArgb throw.
                    b = Math.Truncate(bcolor / 65536)
                    g = Math.Truncate((bcolor - 65536 * b) / 256)
                    r = bcolor - 65536 * b - 256 * g
                    Me.BackColor = System.Drawing.Color.FromArgb(r, g, b)
                End While
                Dr.Close()
                Cmd.Dispose()
            End Using
        Catch ex As Exception
            ' A failure here, such as a bad connection string or a missing table, closes the form
            ' before the combo boxes are filled.
            MessageBox.Show(Err.Description)
            Me.Close()
            Exit Sub
        End Try
        ' These run only when both steps above succeeded.
        comb_ini()
        value_ini()
    End Sub
    Private Sub cmd_終了_Click(sender As Object, e As EventArgs) Handles cmd_終了.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the three combo boxes with distinct names from eform_info_d, skipping rows whose
    ''' sysskbn is 削除. It is called at load and after each registration, so a newly registered name
    ''' appears in the list.
    ''' </summary>
    Public Sub comb_ini()
        Dim sql As String
        Dim dt As DataTable
        Dim Cn = New OdbcConnection(con_str)
        Try
            Cn.Open() 'open database

            ' GROUP BY returns one row per distinct name. Blank names are excluded for torinm and
            ' sihanm but not for sysnm.
            sql = "SELECT torinm FROM eform_info_d WHERE torinm <>'' "
            sql &= " AND sysskbn <> '削除' "
            sql &= " GROUP BY torinm ORDER BY torinm"
            sql &= ";"
            dt = New DataTable
            Dim da As New OdbcDataAdapter(sql, Cn)

            da.Fill(dt)

            取引先名.DataSource = dt
            da.Dispose()
            取引先名.ValueMember = "torinm"
            取引先名.Text = ""

            ''----------------------------------------------------------

            sql = "SELECT sihanm FROM eform_info_d WHERE sihanm <>'' "
            sql &= " AND sysskbn <> '削除' "
            sql &= " GROUP BY sihanm ORDER BY sihanm"
            sql &= ";"
            dt = New DataTable
            Dim da1 As New OdbcDataAdapter(sql, Cn)

            da1.Fill(dt)

            支払先名.DataSource = dt
            da1.Dispose()
            支払先名.ValueMember = "sihanm"
            支払先名.Text = ""

            ''----------------------------------------------------------
            sql = "SELECT sysnm FROM eform_info_d WHERE  "
            sql &= " sysskbn <> '削除' "
            sql &= " GROUP BY sysnm ORDER BY sysnm"
            sql &= ";"
            dt = New DataTable
            Dim da2 As New OdbcDataAdapter(sql, Cn)

            da2.Fill(dt)

            システム名.DataSource = dt
            da2.Dispose()
            システム名.ValueMember = "sysnm"
            システム名.Text = ""

            ''----------------------------------------------------------
            Cn.Close()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            ' Combo boxes filled before the error keep their data. Later ones keep their old
            ' lists.
            Cn.Close()
        End Try
    End Sub
    Private Sub ファイル名_DragDrop(sender As Object, e As DragEventArgs) Handles ファイル名.DragDrop
        'ファイルがドラッグ＆ドロップされたとき、TextBox1のTextプロパティに
        'ドロップされたファイル名を設定する
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first dropped file is used. Any others are ignored.
            Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
            ファイル名.Text = files(0)
            AxAcroPDF1.LoadFile(ファイル名.Text)
            hash値.Text = GetFHashValue(ファイル名.Text)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any drag. The DragDrop handler is what checks that the data is a file list.
    ''' </summary>
    Private Sub ファイル名_DragEnter(sender As Object, e As DragEventArgs) Handles ファイル名.DragEnter
        'ドラッグされているデータがファイルの時は、ドロップ可にする
        e.Effect = DragDropEffects.All
    End Sub
    ''' <summary>
    ''' Clears every entry field. 金額 is reset to 0 so that CDbl in registration and in 金額_Enter has
    ''' a number to convert.
    ''' </summary>
    Private Sub value_ini()
        Try
            AxAcroPDF1.LoadFile("dummy_dummy_.pdf")
            ファイル名.Text = ""
            取引先名.Text = ""
            支払先名.Text = ""
            金額.Text = 0
            ' biko and Ref_no are cleared here as well, so Cancel also forgets a looked-up
            ' reference number.
            biko.Text = ""
            Ref_no.Text = ""
            システム名.Text = ""
            伝票No.Text = ""
            hash値.Text = ""

        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub cmd_キャンセル_Click(sender As Object, e As EventArgs) Handles cmd_キャンセル.Click
        value_ini()
    End Sub

    ''' <summary>
    ''' Validates, inserts one eform_info_d row marked 新規 and copies the PDF into the save folder.
    ''' On success it refreshes the combo boxes and clears the form.
    ''' </summary>
    Private Sub cmd_登録_Click(sender As Object, e As EventArgs) Handles cmd_登録.Click
        Dim rno As Long = 0
        Dim sql As String

        Dim mac As String
        Dim upterm As String

        取引先名.Text = Nz(取引先名.Text, "")
        ' Only the business partner and the file are required. The other text fields are
        ' normalized and may be blank.
        If 取引先名.Text = "" Then
            MsgBox("取引先は省略できません。", vbExclamation)
            Exit Sub
        End If
        If ファイル名.Text = "" Then
            MsgBox("ファイルは省略できません。", vbExclamation)
            Exit Sub
        End If
        支払先名.Text = Nz(支払先名.Text, "")
        biko.Text = Nz(biko.Text, "")
        システム名.Text = Nz(システム名.Text, "")
        伝票No.Text = Nz(伝票No.Text, "")
        Using Cn = New OdbcConnection(con_str)
            Cn.Open() 'open database
            '
            ' 行番号取得
            '
            Try
                ' The next row number is max + 1. For example, if max_rno is 41, the new row gets
                ' 42 and a file invoice.pdf is stored as 42_invoice.pdf. This read happens before
                ' the transaction begins.
                sql = "select max(rno) as max_rno from eform_info_d;"


                Dim Cmd As New OdbcCommand(sql, Cn)
                Dim Dr As OdbcDataReader = Cmd.ExecuteReader()
                While Dr.Read()
                    rno = Nz(Dr("max_rno"), 0) + 1
                End While
                Dr.Close()
                Cmd.Dispose()
            Catch ex As Exception
                MessageBox.Show(Err.Description)
                Exit Sub
            End Try

            Dim transaction As OdbcTransaction
            transaction = Cn.BeginTransaction() ' トランザクションの開始


            Try
                Dim fname_tmp As String

                sql = "INSERT INTO eform_info_d ("
                sql &= "rno,ymd,torinm,sihanm,kin,fnm,sysnm,sysdno,sysskbn,biko,entymd,entterm,upymd,upterm "
                sql &= ") "
                sql &= " VALUES("
                ' rno and the amount are placed directly in the SQL text. The other values go
                ' through the ? placeholders.
                sql &= rno & ", ?"
                sql &= ",?,? "
                ' CDbl accepts the "#,##0" text left by 金額_Leave, such as 1,234. A non-numeric
                ' value throws and ends in the rollback branch.
                sql &= "," & CDbl(金額.Text) & ",?"
                sql &= ",?,?"
                sql &= ", '新規',?"
                mac = Environment.MachineName
                ' One timestamp and machine name fill both the entry columns and the update
                ' columns of a new row.
                upterm = Format(Now, "yyyy/MM/dd HH:mm:ss")
                sql &= ", '" & upterm & "', '" & mac & "_VB', '" & upterm & "', '" & mac & "_VB'"
                sql &= ")"
                Dim Cmd As New OdbcCommand(sql, Cn)
                ' ODBC parameters are positional, so these AddWithValue calls must stay in the
                ' same order as the ? marks: ymd, torinm, sihanm, fnm, sysnm, sysdno, biko. The @
                ' names are not matched.
                Cmd.Parameters.AddWithValue("@ymd", dateTimePicker1.Value.ToString("yyyy/MM/dd"))
                Cmd.Parameters.AddWithValue("@torinm", 取引先名.Text)
                Cmd.Parameters.AddWithValue("@sihanm", 支払先名.Text)
                Cmd.Parameters.AddWithValue("@fnm", rno & "_" & System.IO.Path.GetFileName(ファイル名.Text))
                Cmd.Parameters.AddWithValue("@sysnm", システム名.Text)
                Cmd.Parameters.AddWithValue("@sysdno", 伝票No.Text)
                Cmd.Parameters.AddWithValue("@biko", biko.Text)

                Cmd.Transaction = transaction

                Cmd.ExecuteNonQuery()

                ' This name must match the fnm value in @fnm, because the lookup rebuilds the path
                ' from 保存場所 and fnm.
                fname_tmp = 保存場所.Text & "\" & rno & "_" & System.IO.Path.GetFileName(ファイル名.Text)
                'ファイルコピー
                System.IO.File.Copy(ファイル名.Text, fname_tmp)

                ' Commit comes after File.Copy. If the copy throws, for example because the target
                ' file already exists, the rollback removes the inserted row.
                transaction.Commit() ' コミット

                Cmd.Dispose()
                Cn.Close()
            Catch ex As Exception
                MessageBox.Show(Err.Description)
                ' Undoes the insert, shows the abort message and leaves the inputs as they were so
                ' the user can retry.
                transaction.Rollback()
                MessageBox.Show("登録を中止しました。")
                Exit Sub
            End Try
        End Using
        '
        '   再表示
        '
        MsgBox("登録しました。", MsgBoxStyle.Information)
        ' After a successful registration, focus returns to the date, and comb_ini and value_ini
        ' reload the lists and clear the fields.
        dateTimePicker1.Select()
        dateTimePicker1.Focus()
        comb_ini()
        value_ini()

    End Sub

    Private Sub cmd_問合せ_Click(sender As Object, e As EventArgs) Handles cmd_問合せ.Click
        Dim form = New Form2
        form.Show()
    End Sub
    Private Sub btn_日付参照_Click(sender As Object, e As EventArgs) Handles btn_日付参照.Click
        Dim 別画面 As Form = New F_カレンダー

        ' cal.p_ymd carries the date into the calendar dialog. Only on OK is it read back into the
        ' picker.
        cal.p_ymd = dateTimePicker1.Value      ' 表示する年月日をグローバル変数に渡す。
        別画面.StartPosition = FormStartPosition.CenterParent
        If DialogResult.OK = 別画面.ShowDialog(Me) Then
            Dim result As Date = cal.p_ymd                           ' グローバル変数から戻された値を取得する
            dateTimePicker1.Value = result
        End If
        別画面.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus forward and Shift+Enter moves it back. forward is True when Shift is not
    ''' held.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Only Shift pressed alone reverses direction. Ctrl+Shift+Enter still moves forward,
        ' because Modifiers must equal Shift exactly.
        Dim forward As Boolean
        ' Enterキーの時。
        If e.KeyCode = Keys.Enter Then

            ' Shiftキーが押されていたかどうか。
            forward = e.Modifiers <> Keys.Shift

            ' フォーカスを移動する。
            SelectNextControl(Me.ActiveControl, forward, True, True, True)
        End If
    End Sub
    ' KeyDownは連続すると単発時【Enter,Enter】、連続時【Enter,Enter,Enter】みたいになる。
    ' 見ての通り連続時はキーアップする前のキーダウン時にイベントを連発してるのが確認できる。
    ' PreviewKeyDownは連続時に【Enter,Enter,Enter,Exit】となっているので連続時はキーアップ検知に引っ掛かっているのが判る。
    ' KeyPressは連続すると単発時【Enter】、連続時【Enter,Enter】みたいになる。

    ' 特定のキー入力を無効にする。
    Private Sub Form1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' Enterキーの時。
        If e.KeyChar = ChrW(Keys.Return) Then

            ' Enterキーを無効にする。
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' CDbl removes the thousands separators for editing, so "1,234" becomes "1234".
    ''' </summary>
    Private Sub 金額_Enter(sender As Object, e As EventArgs) Handles 金額.Enter
        金額.Text = CDbl(金額.Text)
    End Sub

    Private Sub 金額_Leave(sender As Object, e As EventArgs) Handles 金額.Leave
        ' Text that is not numeric becomes 0, and the value is then formatted with rounding. For
        ' example, 1234.6 shows as "1,235".
        If Not IsNumeric(金額.Text) Then
            金額.Text = 0
        End If
        金額.Text = Format(CDbl(金額.Text), "#,##0")
    End Sub

    ''' <summary>
    ''' p_no is reset to 0 before the dialog opens. After OK it holds the row number chosen there,
    ''' which is then loaded into the form.
    ''' </summary>
    Private Sub Btn_参照_Click(sender As Object, e As EventArgs) Handles Btn_参照.Click
        Dim 別画面 As Form = New F_参照
        Dim sql As String

        p_no = 0
        Ref_no.Text = ""
        別画面.StartPosition = FormStartPosition.CenterParent
        If DialogResult.OK = 別画面.ShowDialog(Me) Then
            Ref_no.Text = p_no.ToString
            Try
                Dim fname As String
                Using Cn = New OdbcConnection(con_str)
                    ' Convert.ToInt64 means only a number reaches the SQL text.
                    sql = "SELECT * FROM eform_info_d WHERE rno=" & Convert.ToInt64(Ref_no.Text)
                    Cn.Open() 'open database

                    Dim Cmd As New OdbcCommand(sql, Cn)
                    Dim Dr As OdbcDataReader = Cmd.ExecuteReader()
                    ' rno selects at most one row here. If nothing matches, the fields keep their
                    ' previous values.
                    While Dr.Read()
                        取引先名.Text = Nz(Dr("torinm"))
                        支払先名.Text = Nz(Dr("sihanm"))
                        金額.Text = CDbl(Nz(Dr("kin"), 0)).ToString("#,##0")
                        biko.Text = Nz(Dr("biko"))
                        ファイル名.Text = Nz(Dr("fnm"))
                        ' DateTime.Parse reads ymd, which registration stores as yyyy/MM/dd text.
                        dateTimePicker1.Value = DateTime.Parse(Dr("ymd"))
                        システム名.Text = Nz(Dr("sysnm"))
                        伝票No.Text = Nz(Dr("sysdno"))
                    End While
                    Dr.Close()
                    Cmd.Dispose()
                    Cn.Close()
                    ' The stored fnm already includes the rno prefix, so joining it with the save
                    ' folder gives the copied file's path.
                    fname = 保存場所.Text & "\" & ファイル名.Text
                    AxAcroPDF1.LoadFile(fname)
                    hash値.Text = GetFHashValue(fname)
                    ' ファイル名 is then cleared, so registering again requires choosing a file. The
                    ' check in cmd_登録_Click rejects a blank name.
                    dateTimePicker1.Select()
                    dateTimePicker1.Focus()
                    ファイル名.Text = ""
                End Using

            Catch ex As Exception
                MessageBox.Show(Err.Description)
                別画面.Dispose()
                Exit Sub
            End Try
        End If
        別画面.Dispose()

    End Sub

    Private Sub 取引先名_Leave(sender As Object, e As EventArgs) Handles 取引先名.Leave

        ' Converts half-width characters to full-width on leave. A name typed either way is then
        ' stored and grouped as one value in comb_ini.
        Dim 文字列 As String = Nz(取引先名.Text, "")
        ' 半角 -> 全角に変換
        文字列 = StrConv(文字列, VbStrConv.Wide)

        取引先名.Text = 文字列

    End Sub
    ''' <summary>
    ''' Applies the same full-width conversion to the payee name.
    ''' </summary>
    Private Sub 支払先名_Leave(sender As Object, e As EventArgs) Handles 支払先名.Leave

        Dim 文字列 As String = Nz(支払先名.Text, "")
        ' 半角 -> 全角に変換
        文字列 = StrConv(文字列, VbStrConv.Wide)

        支払先名.Text = 文字列

    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        p_form1_flg = False
    End Sub

End Class
