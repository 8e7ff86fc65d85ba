' Shows a search form over the eform_info_d records, read through ODBC, with results in a grid. On
' load it takes the connection string (or an Access file path) from eform.ini, then applies the
' title, save folder and background colour from ef_cnt_tbl. It then fills the three name combo
' boxes and resets the filters. The extract button builds a SELECT from the filter controls and
' stores the result in dt_rec, which the grid shows and the Excel export reads back together with
' the grid's header texts. Clicking column 5 opens the listed file under the save folder. Clicking
' column 0 shows Form3 and extracts again when it returns OK.
Imports System.Data.Odbc
Imports System.Text

Public Class Form2
    ''' <summary>
    ''' ODBC connection string used by every query on this form; it comes from the ini key conn or
    ''' is built from acfile in Form2_Load.
    ''' </summary>
    Public con_str As String = ""
    ''' <summary>
    ''' Access database path from the ini; it is used only when the conn key gives no connection
    ''' string.
    ''' </summary>
    Public acfile As String = ""
    Friend Const g_cnsExcelApplication As String = "Excel.Application"

    ''' <summary>
    ''' Result of the latest extraction; each run of cmd_抽出 replaces it, and btn_excel_Click exports
    ''' it column by column.
    ''' </summary>
    Public dt_rec As DataTable

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Steps run in order: settings, control table, combo boxes, initial values; a failure in
    ''' either Try closes the form and exits, so the later queries never run.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form sees key events before the focused control, which is what lets Form2_KeyDown
        ' and Form2_KeyPress turn Enter into focus movement.
        Me.KeyPreview = True

        Dim sqlStr As String


        Try

            Dim vSb As New StringBuilder(300)
            ' Reads key conn in section [ODBC] of eform.ini in the current directory; the default
            ' "" leaves con_str as it was, and values are cut to the 300-character buffer.
            Call GetPrivateProfileString("ODBC", "conn", "", vSb, vSb.Capacity, ".\eform.ini")
            If vSb.ToString <> "" Then
                con_str = vSb.ToString
            End If

            Dim vSb2 As New StringBuilder(300)
            Call GetPrivateProfileString("ODBC", "acfile", "", vSb2, vSb2.Capacity, ".\eform.ini")
            If vSb2.ToString <> "" Then
                acfile = vSb2.ToString
            End If

            ' An Access connection string is built only when conn was missing and acfile was
            ' given; an explicit conn always wins.
            If con_str = "" And acfile <> "" Then
                con_str = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};" + _
                    "DBQ=" + acfile + "; Uid=; Pwd =;"
            End If

        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Me.Close()
            Exit Sub
        End Try

        Try
            ' Using closes the connection even when a query throws.
            Using cn_y As OdbcConnection = New OdbcConnection(con_str)
                cn_y.Open()


                sqlStr = "SELECT * FROM ef_cnt_tbl"
                Dim m_odbcCommand As OdbcCommand = New OdbcCommand(sqlStr, cn_y)

                ''  ■データリーダクラスを設定
                Dim odr As OdbcDataReader = m_odbcCommand.ExecuteReader()
                ' Each row of ef_cnt_tbl is applied in turn, so with several rows the last one
                ' decides the title, save folder and colour.
                While odr.Read()

                    Me.Text = "電子帳票問合せ - " + odr("syamei")

                    保存場所.Text = odr("save_fold")

                    ''  ■背景色を設定
                    Dim bcolor As Object = odr("bcolor")
                    ' bcolor packs a colour as red + 256*green + 65536*blue; for 197121 this gives
                    ' b = 3, g = (197121 - 196608) / 256 = 2, r = 513 - 512 = 1.
                    Dim b As Object = Math.Truncate(bcolor / 65536)
                    Dim g As Object = Math.Truncate((bcolor - (65536 * b)) / 256)
                    Dim r As Object = (bcolor - (65536 * b)) - (256 * g)
                    Me.BackColor = Color.FromArgb(r, g, b)

                End While
                odr.Close()
                m_odbcCommand.Dispose()
            End Using

        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Me.Close()
            Exit Sub
        End Try

        ''  ■コンボボックス設定
        Call comb_ini()

        ''  ■初期値設定
        Call value_ini()

    End Sub
    ''' <summary>
    ''' Fills the three combo boxes with the distinct names in eform_info_d, each bound to its own
    ''' DataTable, and blanks the Text so no entry starts selected.
    ''' </summary>
    Sub comb_ini()

        Dim sqlStr As String

        Dim dt As System.Data.DataTable
        Dim dt2 As System.Data.DataTable

        Try
            Using cn_y As OdbcConnection = New OdbcConnection(con_str)
                cn_y.Open()

                ''  ■
                sqlStr = "SELECT torinm FROM eform_info_d WHERE torinm <>'' GROUP BY torinm ORDER BY torinm"
                dt = New System.Data.DataTable
                Dim da As OdbcDataAdapter = New OdbcDataAdapter(sqlStr, cn_y)
                da.Fill(dt)
                取引先名.DataSource = dt
                da.Dispose()
                取引先名.ValueMember = "torinm"
                取引先名.Text = ""


                ''  ■
                sqlStr = "SELECT sihanm FROM eform_info_d WHERE sihanm <>'' GROUP BY sihanm ORDER BY sihanm"
                dt2 = New System.Data.DataTable
                Dim da2 As OdbcDataAdapter = New OdbcDataAdapter(sqlStr, cn_y)
                da2.Fill(dt2)
                支払先名.DataSource = dt2
                da2.Dispose()
                支払先名.ValueMember = "sihanm"
                支払先名.Text = ""

                ''  ■
                sqlStr = "SELECT sysnm FROM eform_info_d WHERE  "
                ' System names are taken only from records not marked 削除, so a name found only on
                ' deleted records is not offered.
                sqlStr += " sysskbn <> '削除' "
                sqlStr += " GROUP BY sysnm ORDER BY sysnm"
                sqlStr += ";"
                ' A fresh table keeps 支払先名 bound to its own data even though the dt2 variable is
                ' reused.
                dt2 = New System.Data.DataTable
                Dim da3 As OdbcDataAdapter = New OdbcDataAdapter(sqlStr, cn_y)
                da3.Fill(dt2)
                システム名.DataSource = dt2
                da3.Dispose()
                システム名.ValueMember = "sysnm"
                システム名.Text = ""

                cn_y.Close()
            End Using


        Catch ex As Exception
            ' Any query failure shows the message and closes the form.
            MessageBox.Show(Err.Description)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Resets every filter; the amount and record-number boxes get 0, which cmd_抽出 treats as no
    ''' filter.
    ''' </summary>
    Private Sub value_ini()
        取引日from.Text = ""
        取引日to.Text = ""
        取引先名.Text = ""
        支払先名.Text = ""
        金額from.Text = 0
        金額to.Text = 0
        システム名.Text = ""
        伝票No.Text = ""
        電子帳票No.Text = 0
        chk_削除表示.Checked = False

    End Sub

    Private Sub cmd_条件クリア_Click(sender As Object, e As EventArgs) Handles cmd_条件クリア.Click
        Call value_ini()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a name such as O'Neil, written O''Neil, stays inside the quoted SQL
    ''' literal.
    ''' </summary>
    Private Function EscSql(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Builds the WHERE clause from the filter controls, binds the result to the grid and sets up
    ''' each column by position.
    ''' </summary>
    Private Sub cmd_抽出_Click(sender As Object, e As EventArgs) Handles cmd_抽出.Click
        Dim sqlStr As String

        ' A non-numeric record number becomes 0, so the CLng calls below get a number and the
        ' filter is skipped.
        If IsNumeric(電子帳票No.Text) = False Then
            電子帳票No.Text = 0
        End If

        sqlStr = "SELECT rno,ymd,torinm,sihanm,kin,fnm,biko,sysnm,sysdno,entymd,entterm,sysskbn,upymd,upterm "
        ' The always-true rno > 0 lets every later condition start with AND.
        sqlStr += "FROM eform_info_d WHERE rno > 0 "
        ' In OR mode the pair is added even when both boxes are empty; an empty box gives LIKE
        ' '%%', which matches any non-null name.
        If chk_or.Checked = True Then
            sqlStr += "AND (torinm Like '%" + EscSql(取引先名.Text) + "%' OR sihanm Like '%" + EscSql(支払先名.Text) + "%') "
        Else
            If 取引先名.Text <> "" Then
                sqlStr += "AND (torinm Like '%" + EscSql(取引先名.Text) + "%') "
            End If
            If 支払先名.Text <> "" Then
                sqlStr += "AND (sihanm Like '%" + EscSql(支払先名.Text) + "%') "
            End If
        End If

        ' Dates are compared as text against ymd; the calendar buttons write them as yyyy/MM/dd.
        If 取引日from.Text <> "" Then
            sqlStr += "AND (ymd >='" + EscSql(取引日from.Text) + "') "
        End If
        If 取引日to.Text <> "" Then
            sqlStr += "AND (ymd <='" + EscSql(取引日to.Text) + "') "
        End If

        ' The boxes hold grouped text such as "12,500"; CDbl reads it back as 12500, giving AND
        ' (kin >=12500).
        If 金額from.Text <> 0 Then
            sqlStr += "AND (kin >=" + CStr(CDbl(金額from.Text)) + ") "
        End If
        If 金額to.Text <> 0 Then
            sqlStr += "AND (kin <=" + CStr(CDbl(金額to.Text)) + ") "
        End If
        If システム名.Text <> "" Then
            sqlStr += "AND (sysnm Like '%" + EscSql(システム名.Text) + "%') "
        End If
        ' The record number is matched exactly, not by pattern.
        If CLng(電子帳票No.Text) <> 0 Then
            sqlStr += "AND (rno = " + CStr(CLng(電子帳票No.Text)) + ") "
        End If
        If 伝票No.Text <> "" Then
            ' Only a leading % is used, so "123" matches a slip number ending in it, such as
            ' "A0123", but not "1234".
            sqlStr += "AND (sysdno Like '%" + EscSql(伝票No.Text) + "') "
        End If
        ' Records marked 削除 are hidden unless the 削除表示 box is ticked.
        If chk_削除表示.Checked = False Then
            sqlStr = sqlStr + "AND (sysskbn <> '削除') "
        End If
        sqlStr += "Order By rno Desc"

        ' A new table each run keeps earlier results from being merged into this one.
        dt_rec = New DataTable

        Try
            Using cn As New OdbcConnection(con_str)
                cn.Open()
                '' Connectionオブジェクトの作成
                ''  SQL 設定
                Dim da As New System.Data.Odbc.OdbcDataAdapter(sqlStr, cn)
                da.Fill(dt_rec)
                ' Column setup below goes by position in the SELECT list; reordering that list
                ' also moves what CellContentClick opens for columns 0 and 5.
                dataGridView1.DataSource = dt_rec
                dataGridView1.Columns(0).HeaderText = "No"
                dataGridView1.Columns(0).Width = 50
                dataGridView1.Columns(0).ReadOnly = True

                dataGridView1.Columns(1).HeaderText = "取引日"
                dataGridView1.Columns(1).Width = 80

                dataGridView1.Columns(2).HeaderText = "取引先"
                dataGridView1.Columns(2).Width = 200

                dataGridView1.Columns(3).HeaderText = "支払先"
                dataGridView1.Columns(3).Width = 80

                dataGridView1.Columns(4).HeaderText = "金額"
                dataGridView1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' "#,0" groups thousands, so 1234567 shows as 1,234,567.
                dataGridView1.Columns(4).DefaultCellStyle.Format = "#,0"
                dataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dataGridView1.Columns(4).Width = 80

                dataGridView1.Columns(5).HeaderText = "ファイル"
                dataGridView1.Columns(5).Width = 200
                dataGridView1.Columns(5).ReadOnly = True

                dataGridView1.Columns(6).HeaderText = "備考"
                dataGridView1.Columns(6).Width = 200
                dataGridView1.Columns(6).ReadOnly = False
                dataGridView1.Columns(7).HeaderText = "システム名"
                dataGridView1.Columns(7).Width = 80
                dataGridView1.Columns(7).ReadOnly = False

                dataGridView1.Columns(8).HeaderText = "伝No"
                dataGridView1.Columns(8).Width = 50
                dataGridView1.Columns(8).ReadOnly = False

                dataGridView1.Columns(9).HeaderText = "登録日"
                dataGridView1.Columns(9).ReadOnly = True

                dataGridView1.Columns(10).HeaderText = "登録端末"
                dataGridView1.Columns(10).ReadOnly = True

                dataGridView1.Columns(11).HeaderText = "処理区"
                dataGridView1.Columns(11).Width = 70
                dataGridView1.Columns(11).ReadOnly = True

                dataGridView1.Columns(12).HeaderText = "更新日"
                dataGridView1.Columns(12).ReadOnly = True

                dataGridView1.Columns(13).HeaderText = "更新端末"
                dataGridView1.Columns(13).ReadOnly = True

                dataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(238, 236, 225)

                da.Dispose()
                cn.Close()
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Column 5 opens the stored file; column 0 opens the record in Form3.
    ''' </summary>
    Private Sub dataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataGridView1.CellContentClick
        Dim col As Integer
        Dim row As Integer
        col = e.ColumnIndex
        row = e.RowIndex
        Dim fname As String

        If col = 5 Then
            fname = dataGridView1.CurrentRow.Cells(5).Value

            Dim ps As New Process
            ' The file name is joined to the save folder, e.g. D:\ef and a.pdf give D:\ef\a.pdf;
            ' on Unix the backslashes then become slashes.
            fname = 保存場所.Text + "\" + fname
            ' The file is opened with whatever program the shell associates with it. On Unix,
            ' Mono's shell execute never reaches the desktop's opener, so xdg-open is named.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ps.StartInfo.FileName = "xdg-open"
                ps.StartInfo.Arguments = """" + fname.Replace("\", "/") + """"
            Else
                ps.StartInfo.FileName = fname
            End If
            ps.Start()
        End If

        Dim k As Long

        If col = 0 Then
            ' The clicked record number is placed in 参照No before Form3 is shown.
            k = CLng(dataGridView1.CurrentRow.Cells(0).Value)
            参照No.Text = CStr(k)

            Dim fm_sub As New Form3
            fm_sub.ShowDialog(Me)
            If fm_sub.DialogResult = DialogResult.OK Then

                ' After OK the list is extracted again and the same row index is reselected; if
                ' the list shrank, e.g. row index 9 with only 5 rows left, the last row (index 4)
                ' is chosen.
                cmd_抽出.PerformClick()

                If dataGridView1.Rows.Count <> 0 Then
                    If row + 1 <= dataGridView1.Rows.Count Then
                        dataGridView1.CurrentCell = dataGridView1(0, row)
                    Else
                        dataGridView1.CurrentCell = dataGridView1(0, dataGridView1.Rows.Count - 1)

                    End If
                End If
            End If
            fm_sub.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The date is passed to F_カレンダー through cal.p_ymd and read back from it on OK; with an empty
    ''' box, cal.p_ymd keeps its earlier value.
    ''' </summary>
    Private Sub btn_cal1_Click(sender As Object, e As EventArgs) Handles btn_cal1.Click
        Dim fm_sub As Form = New F_カレンダー

        If 取引日from.Text <> "" Then
            cal.p_ymd = DateTime.Parse(取引日from.Text)
        End If

        fm_sub.StartPosition = FormStartPosition.CenterParent
        If DialogResult.OK = fm_sub.ShowDialog(Me) Then
            取引日from.Text = cal.p_ymd.ToString("yyyy/MM/dd")
        End If

        fm_sub.Dispose()

    End Sub

    ''' <summary>
    ''' Same exchange through cal.p_ymd as btn_cal1_Click, for the end date.
    ''' </summary>
    Private Sub btn_cal2_Click(sender As Object, e As EventArgs) Handles btn_cal2.Click
        Dim fm_sub As Form = New F_カレンダー

        If 取引日to.Text <> "" Then
            cal.p_ymd = DateTime.Parse(取引日to.Text)
        End If

        fm_sub.StartPosition = FormStartPosition.CenterParent
        If DialogResult.OK = fm_sub.ShowDialog(Me) Then
            取引日to.Text = cal.p_ymd.ToString("yyyy/MM/dd")
        End If

        fm_sub.Dispose()

    End Sub

    Private Sub cmd_閉じる_Click(sender As Object, e As EventArgs) Handles cmd_閉じる.Click
        Me.Close()
    End Sub

    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            '（Enter＝Tabの動き）Shiftが押されていれば前のコントロール
            Dim forwardFlg As Boolean = Not (e.Modifiers = Keys.Shift)
            ' The arguments are: forward unless Shift is held, tab stops only, nested controls
            ' included, and wrap around past the last control.
            Me.SelectNextControl(Me.ActiveControl, forwardFlg, True, True, True)
        End If


    End Sub

    Private Sub Form2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' Marks the Enter character handled, so the focused control does not also act on it
            ' after KeyDown has moved focus.
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Removes the grouping for editing, so "12,500" becomes "12500".
    ''' </summary>
    Private Sub 金額from_Enter(sender As Object, e As EventArgs) Handles 金額from.Enter
        金額from.Text = CDbl(金額from.Text)

    End Sub

    Private Sub 金額from_Leave(sender As Object, e As EventArgs) Handles 金額from.Leave
        ' Non-numeric text becomes 0 before formatting, so the CDbl in cmd_抽出 always gets a
        ' number; 1234567 is shown as "1,234,567".
        If IsNumeric(金額from.Text) = False Then
            金額from.Text = 0
        End If
        金額from.Text = Format(CDbl(金額from.Text), "#,##0")

    End Sub

    ''' <summary>
    ''' Same editing form as 金額from_Enter, for the upper amount.
    ''' </summary>
    Private Sub 金額to_Enter(sender As Object, e As EventArgs) Handles 金額to.Enter
        金額to.Text = CDbl(金額to.Text)

    End Sub

    Private Sub 金額to_Leave(sender As Object, e As EventArgs) Handles 金額to.Leave
        ' Same rule as 金額from_Leave, for the upper amount.
        If IsNumeric(金額to.Text) = False Then
            金額to.Text = 0
        End If
        金額to.Text = Format(CDbl(金額to.Text), "#,##0")

    End Sub

    ''  ■Excel出力処理
    Private Sub btn_excel_Click(sender As Object, e As EventArgs) Handles btn_excel.Click
        Dim objExcelApp As Object = Nothing
        Dim objExcelBooks As Object = Nothing
        Dim objExcelBook As Object = Nothing   ' 作成に使用するブック
        Dim objExcelSheets As Object = Nothing
        Dim objExcelCells As Object = Nothing  ' 範囲
        Dim objCellsFrom As Object = Nothing   ' 入力範囲
        Dim objCellsTo As Object = Nothing
        Dim objCellsRange As Object = Nothing
        Dim datacolumn As DataColumn



        ' If Excel cannot be created, a message is shown and the export stops before anything is
        ' touched.
        If FP_GetExcelInstance(objExcelApp, "電子帳票 Excel出力") = False Then
            Exit Sub
        End If

        Try
            objExcelBooks = objExcelApp.Workbooks
            objExcelBook = objExcelBooks.Add
            objExcelSheets = objExcelBook.Worksheets(1)
            objExcelCells = objExcelSheets.Cells

            ' Bounds are inclusive, so the array is one row and one column larger than needed; the
            ' target range is Rows.Count rows by one column, so Excel takes only the top-left part
            ' that fits.
            Dim vntData(dt_rec.Rows.Count, 1) As Object
            Dim curRowIdx As Integer = 1
            Dim colcnt As Integer = 1
            Dim mx_colcnt As Integer
            mx_colcnt = dt_rec.Columns.Count
            For colcnt = 1 To mx_colcnt
                curRowIdx = 1

                datacolumn = dt_rec.Columns(colcnt - 1)

                ' Row 1 gets the grid's header text, so the grid columns must line up with
                ' dt_rec's columns.
                objExcelCells(curRowIdx, colcnt).value = dataGridView1.Columns(colcnt - 1).HeaderText
                curRowIdx += 1
                For i = 0 To dt_rec.Rows.Count - 1
                    ' Every value is written as its string form; DBNull formats as an empty
                    ' string.
                    vntData(i, 0) = String.Format("{0}", dt_rec.Rows(i).Item(colcnt - 1))
                Next

                objCellsFrom = objExcelCells(curRowIdx, colcnt)
                objCellsTo = objExcelCells(curRowIdx + dt_rec.Rows.Count - 1, colcnt)
                objCellsRange = objExcelSheets.Range(objCellsFrom, objCellsTo)

                ' Date columns get a yyyy/mm/dd format and string columns the text format "@", so
                ' values like "007" keep their leading zeros; other types keep the default format.
                Select Case Type.GetTypeCode(datacolumn.DataType)
                    Case TypeCode.DateTime
                        objCellsRange.NumberFormatLocal = "yyyy/mm/dd"
                    Case TypeCode.String
                        objCellsRange.NumberFormatLocal = "@"
                End Select
                objCellsRange.value = vntData
            Next colcnt
            ' AutoFit runs once, after every column is filled.
            objExcelCells.EntireColumn.AutoFit()

            ''罫線設定
            objCellsRange = objExcelSheets.UsedRange

            '│罫線
            objCellsRange.Borders.LineStyle = 1

            objCellsRange = objExcelSheets.Range("1" + ":" + "1")

            ''  ■Excelを表示
            objExcelApp.Visible = True

        Catch
            ''  ■Excelオブジェクト生成エラー等が発生
            MessageBox.Show(Err.Description)

        Finally
            ' Every COM reference this method held is released on both success and failure, the
            ' application last.
            GP_ReleaseComObject(objCellsFrom)
            GP_ReleaseComObject(objCellsTo)
            GP_ReleaseComObject(objCellsRange)
            GP_ReleaseComObject(objExcelCells)
            GP_ReleaseComObject(objExcelSheets)
            GP_ReleaseComObject(objExcelBook)
            GP_ReleaseComObject(objExcelBooks)
            GP_ReleaseComObject(objExcelApp)
        End Try


    End Sub


    ''' <summary>
    ''' Returns the new Excel instance through the ByRef argument and makes it visible at once.
    ''' </summary>
    Private Function FP_GetExcelInstance(ByRef objExcelApp As Object, _
                                ByVal strTitle As String) As Boolean
        Try
            objExcelApp = CreateObject(g_cnsExcelApplication)
        Catch
            MessageBox.Show("Excelがインストールされていません。", strTitle)
            FP_GetExcelInstance = False
            Exit Function
        End Try
        objExcelApp.Visible = True
        FP_GetExcelInstance = True

    End Function

    ''
    ''  ■COMオブジェクト参照解放
    ''
    ''  <機能>
    ''  ・COMオブジェクトの参照カウント値をデクリメントする
    ''
    ''  <パラメータ>
    ''  ・objCOM：デクリメントするCOMオブジェクト
    ''
    Private Sub GP_ReleaseComObject(ByRef objCOM As Object)
        ' Nothing is skipped, non-COM values are left alone, and FinalReleaseComObject drops the
        ' wrapper's count to zero rather than by one.
        Try
            If objCOM Is Nothing Then
                Exit Try
            End If
            If System.Runtime.InteropServices.Marshal.IsComObject(objCOM) Then
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(objCOM)
            End If
        Finally
            ' The caller's variable is always cleared through ByRef, so a released wrapper cannot
            ' be used again.
            objCOM = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Converts the text to full-width characters, so half-width input such as "ABC" becomes "ＡＢＣ"
    ''' before it reaches the LIKE filter.
    ''' </summary>
    Private Sub 取引先名_Leave(sender As Object, e As EventArgs) Handles 取引先名.Leave
        Dim sOrig As String

        sOrig = Nz(取引先名.Text, "")
        sOrig = StrConv(sOrig, VbStrConv.Wide)
        取引先名.Text = sOrig
    End Sub
    ''' <summary>
    ''' Same full-width conversion as 取引先名_Leave, for the payee name.
    ''' </summary>
    Private Sub 支払先名_Leave(sender As Object, e As EventArgs) Handles 支払先名.Leave
        Dim sOrig As String

        sOrig = Nz(支払先名.Text, "")
        sOrig = StrConv(sOrig, VbStrConv.Wide)
        支払先名.Text = sOrig
    End Sub

    Private Sub dataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView1.CellFormatting
        If (dataGridView1.Columns(e.ColumnIndex).Name = "sysskbn") Then
            Dim ans As String = e.Value
            If ans = "削除" Then
                e.CellStyle.ForeColor = Color.Red
            Else
                e.CellStyle.ForeColor = Color.Black
            End If
        End If
    End Sub
    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' Runs on every kind of close, including the Me.Close calls after load errors.
        p_form2_flg = False

    End Sub
End Class
