Imports System.IO

''' <summary>
''' Each test opens Form2 over eform_info_d rows added through Ui, then checks the grid's rno
''' column, messages, cell colours, calendar and exports.
''' </summary>
Public Class Form2Tests
    ''' <summary>
    ''' rno 3 is marked 削除. ＡＢＣ is the client of 1 and 3 but the payee of 2, 東京 is the payee of 1
    ''' and 4, and 100 is in the slip numbers of 1 and 4, so each search below has a row that must
    ''' stay out.
    ''' </summary>
    Private Shared Sub AddRecords()
        Ui.AddRecord(1, "2026/01/10", "ＡＢＣ商事", "東京電力", 1000, "X-100")
        Ui.AddRecord(2, "2026/02/15", "ＸＹＺ工業", "ＡＢＣ商事", 5000, "Y-200")
        Ui.AddRecord(3, "2026/03/20", "ＡＢＣ物産", "大阪ガス", 20000, "X-300", "削除")
        Ui.AddRecord(4, "2026/04/01", "北海道商店", "東京電力", 300, "Z-100")
    End Sub

    Private Shared Function OpenForm2() As Form2
        Dim f As New Form2()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Conditions come as control-name and text pairs. The clear first means each search starts
    ''' from the defaults, and the result is the grid's rno column in display order.
    ''' </summary>
    Private Shared Function Search(f As Form2, ParamArray conditions() As String) As Integer()
        Ui.Click(f, "cmd_条件クリア")
        ' Step 2 needs an even count of arguments.
        For i = 0 To conditions.Length - 1 Step 2
            Ui.Find(Of Control)(f, conditions(i)).Text = conditions(i + 1)
        Next
        Ui.Click(f, "cmd_抽出")
        Return Ui.Find(Of DataGridView)(f, "dataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ConditionsNarrowTheGrid()
        Ui.Run(Sub()
                   AddRecords()
                   Dim f = OpenForm2()
                   ' With no conditions every row but the 削除 one lists, newest rno first.
                   Assert.Equal({4, 2, 1}, Search(f))
                   ' rno 3 also falls within these dates but stays out because it is deleted.
                   Assert.Equal({2}, Search(f, "取引日from", "2026/02/01", "取引日to", "2026/03/31"))
                   ' Client matching is partial and looks only at the client: rno 2 has ＡＢＣ as its
                   ' payee and is not returned.
                   Assert.Equal({1}, Search(f, "取引先名", "ＡＢＣ"))
                   Assert.Equal({4, 1}, Search(f, "支払先名", "東京"))
                   ' Separators in the bounds are accepted. 1000 and 5000 sit on the bounds and
                   ' both list, so the range is inclusive, while 300 falls outside.
                   Assert.Equal({2, 1}, Search(f, "金額from", "1,000", "金額to", "5,000"))
                   ' The number is read as a number, so 4.0 finds rno 4 just as 4 does.
                   Assert.Equal({4}, Search(f, "電子帳票No", "4"))
                   Assert.Equal({4}, Search(f, "電子帳票No", "4.0"))
                   ' 100 matches inside X-100 and Z-100.
                   Assert.Equal({4, 1}, Search(f, "伝票No", "100"))
                   Assert.Empty(Search(f, "伝票No", "X-"))
                   Assert.Equal("取引先", Ui.Find(Of DataGridView)(f, "dataGridView1").Columns(2).HeaderText)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClientAndPayeeJoinWithAndOrWithOr()
        Ui.Run(Sub()
                   AddRecords()
                   Dim f = OpenForm2()
                   ' With AND, both conditions must hold on the same row. Once chk_or is ticked, 4
                   ' lists for its client and 2 for its payee. Because Search clears first, this
                   ' also shows that the clear leaves chk_or ticked.
                   Assert.Equal({1}, Search(f, "取引先名", "ＡＢＣ", "支払先名", "東京"))
                   Assert.Empty(Search(f, "取引先名", "北海道", "支払先名", "ＡＢＣ"))
                   Ui.Find(Of CheckBox)(f, "chk_or").Checked = True
                   Assert.Equal({4, 2}, Search(f, "取引先名", "北海道", "支払先名", "ＡＢＣ"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletedRowsShowOnlyWhenTickedAndInRed()
        Ui.Run(Sub()
                   AddRecords()
                   Dim f = OpenForm2()
                   Assert.Equal({1}, Search(f, "取引先名", "ＡＢＣ"))
                   ' Search is not used here because its clear would reset chk_削除表示, so the text
                   ' and the tick are set directly before extracting.
                   Ui.Find(Of ComboBox)(f, "取引先名").Text = "ＡＢＣ"
                   Ui.Find(Of CheckBox)(f, "chk_削除表示").Checked = True
                   Ui.Click(f, "cmd_抽出")
                   Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
                   Assert.Equal({3, 1}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)))

                   ' Column 11 holds the processing status. A fresh style per row keeps one row's
                   ' colour from carrying into the next, and row 0, the deleted rno 3, must come
                   ' out red.
                   Dim colours = {0, 1}.Select(Function(row)
                                                   Dim style As New DataGridViewCellStyle()
                                                   Ui.Raise(grid, "CellFormatting", New DataGridViewCellFormattingEventArgs(11, row, grid(11, row).Value, GetType(String), style))
                                                   Return style.ForeColor
                                               End Function)
                   Assert.Equal({Color.Red, Color.Black}, colours)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearingResetsTheConditions()
        Ui.Run(Sub()
                   Dim f = OpenForm2()
                   For Each box In {"取引日from", "取引日to", "取引先名", "支払先名", "システム名", "伝票No"}
                       Ui.Find(Of Control)(f, box).Text = "x"
                   Next
                   For Each box In {"金額from", "金額to", "電子帳票No"}
                       Ui.Find(Of Control)(f, box).Text = "9"
                   Next
                   Ui.Find(Of CheckBox)(f, "chk_削除表示").Checked = True
                   Ui.Click(f, "cmd_条件クリア")
                   ' After the clear the text conditions are empty, while the amount and number
                   ' boxes read 0 even though they held 9.
                   Assert.Equal({"", "", "", "", "", "", "0", "0", "0"},
                                {"取引日from", "取引日to", "取引先名", "支払先名", "システム名", "伝票No", "金額from", "金額to", "電子帳票No"}.Select(Function(b) Ui.Find(Of Control)(f, b).Text))
                   Assert.False(Ui.Find(Of CheckBox)(f, "chk_削除表示").Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCalendarFillsTheFromDateAndCancelLeavesIt()
        Ui.Run(Sub()
                   Dim f = OpenForm2()
                   Dim from = Ui.Find(Of TextBox)(f, "取引日from")
                   from.Text = "2026/05/06"
                   Dim shown As Date
                   Ui.OnDialog(Of F_カレンダー)(Sub(d)
                                               Dim calendar = Ui.Find(Of MonthCalendar)(d, "MonthCalendar1")
                                               shown = calendar.SelectionStart
                                               calendar.SetDate(#2026/07/08#)
                                               Ui.Click(d, "btn_選択")
                                           End Sub)
                   Ui.Click(f, "btn_cal1")
                   Assert.Equal(#2026/05/06#, shown)
                   ' The calendar opens on the from-date text and writes the choice back as
                   ' yyyy/MM/dd. Cancelling the second calendar leaves 取引日to empty.
                   Assert.Equal("2026/07/08", from.Text)

                   Ui.OnDialog(Of F_カレンダー)(Sub(d) Ui.Click(d, "cmd_キャンセル"))
                   Ui.Click(f, "btn_cal2")
                   Assert.Equal("", Ui.Find(Of TextBox)(f, "取引日to").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickingTheFileColumnShellExecutesTheStoredFile()
        Ui.Run(Sub()
                   ' A recording xdg-open, first on PATH, stands for the desktop's opener.
                   Ui.AddRecord(1, "2026/01/01", "取引先", "", 1)
                   Dim marker = Path.Combine(Ui.WorkDir, "opened")
                   Dim opener = Path.Combine(Ui.WorkDir, "xdg-open")
                   ' The script writes the resolved argument to a temporary file and then renames
                   ' it, so the polling below never reads a half-written marker.
                   File.WriteAllText(opener, "#!/bin/sh" & vbLf & "realpath ""$1"" > " & marker & ".tmp && mv " & marker & ".tmp " & marker & vbLf)
                   Diagnostics.Process.Start("chmod", "+x " & opener).WaitForExit()
                   Dim pathBefore = Environment.GetEnvironmentVariable("PATH")
                   ' WorkDir goes first so this script is found before any other xdg-open. PATH is
                   ' restored in the Finally even if the form throws.
                   Environment.SetEnvironmentVariable("PATH", Ui.WorkDir & ":" & pathBefore)
                   Try
                       Dim f = OpenForm2()
                       Search(f)
                       Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
                       grid.CurrentCell = grid(5, 0)
                       Ui.Raise(grid, "CellContentClick", New DataGridViewCellEventArgs(5, 0))
                       Dim waited = 0
                       ' The opener runs as a separate process, so the test polls every 100 ms for
                       ' up to 5 seconds.
                       While Not File.Exists(marker) AndAlso waited < 5000
                           Threading.Thread.Sleep(100)
                           waited += 100
                       End While
                   Finally
                       Environment.SetEnvironmentVariable("PATH", pathBefore)
                   End Try
                   Assert.Equal(Path.Combine(Ui.WorkDir, "save", "1_doc1.pdf"), File.ReadAllText(marker).TrimEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub ExcelExportWritesTheHeaderAndOneRowARecord()
        Ui.Run(Sub()
                   Ui.AddRecord(1, "2026/01/10", "ＡＢＣ商事", "東京電力", 1000, "X-100")
                   Ui.AddRecord(2, "2026/02/15", "ＸＹＺ工業", "", 5000, "Y-200")
                   ' Row 2 gets a brace-wrapped note and a NULL update date, to show that both
                   ' pass through as plain text and as an empty cell.
                   Ui.Exec("UPDATE eform_info_d SET biko = ?, upymd = NULL WHERE rno = 2", "{至急}")
                   Dim f = OpenForm2()
                   Search(f)
                   Dim output As New StringWriter()
                   Dim console = System.Console.Out
                   ' The workbook's used rows are printed to standard output when it is made
                   ' visible. Output is therefore captured here and restored in the Finally.
                   System.Console.SetOut(output)
                   Try
                       Ui.Click(f, "btn_excel")
                   Finally
                       System.Console.SetOut(console)
                   End Try
                   ' Lines are split on LF with the CR trimmed, then split on tabs. Three lines
                   ' mean a header plus one line per listed record, in grid order.
                   Dim lines = output.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.TrimEnd(ChrW(13)).Split(ChrW(9))).ToArray()
                   Assert.Equal(3, lines.Length)
                   Assert.Equal({"No", "取引日", "取引先", "支払先", "金額", "ファイル", "備考", "システム名", "伝No", "登録日", "登録端末", "処理区", "更新日", "更新端末"}, lines(0))
                   ' The amount exports unformatted as 5000, and the empty payee and NULL update
                   ' date export as empty columns.
                   Assert.Equal({"2", "2026/02/15", "ＸＹＺ工業", "", "5000", "2_doc2.pdf", "{至急}", "販売", "Y-200", "2026/02/15", "PC_VB", "新規", "", "PC_VB"}, lines(1))
                   Assert.Equal("1", lines(2)(0))
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub
End Class
