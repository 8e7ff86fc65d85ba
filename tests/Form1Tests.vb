Imports System.IO

''' <summary>
''' Each test runs its steps inside Ui.Run and reads the results back from eform_info_d, the save
''' folder under Ui.WorkDir and Ui.Messages.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The content is a PDF header plus the name, so each file differs and a copy can be matched by
    ''' content.
    ''' </summary>
    Private Shared Function NewFile(name As String) As String
        Dim file = Path.Combine(Ui.WorkDir, name)
        IO.File.WriteAllText(file, "%PDF-1.4 " & name)
        Return file
    End Function

    ''' <summary>
    ''' Returns lowercase hex with the dashes removed, 40 characters, the form the hash値 box is
    ''' compared against.
    ''' </summary>
    Private Shared Function Sha1(file As String) As String
        Using algorithm = Security.Cryptography.SHA1.Create()
            Return BitConverter.ToString(algorithm.ComputeHash(IO.File.ReadAllBytes(file))).Replace("-", "").ToLower()
        End Using
    End Function

    <Fact>
    Public Sub RegisteringInsertsTheNextRnoAndCopiesTheFile()
        Ui.Run(Sub()
                   ' An existing rno 7 means the new record is expected to get 8, and 8 also
                   ' prefixes the saved file name.
                   Ui.AddRecord(7, "2026/01/10", "既存", "", 1)
                   Dim f As New Form1()
                   f.Show()
                   Dim file = NewFile("請求書.pdf")
                   Ui.Find(Of TextBox)(f, "ファイル名").Text = file
                   Ui.Find(Of DateTimePicker)(f, "dateTimePicker1").Value = #2026/12/01#
                   Ui.Find(Of ComboBox)(f, "取引先名").Text = "ＡＢＣ商店"
                   Ui.Find(Of ComboBox)(f, "支払先名").Text = "支払先"
                   ' The amount is entered with a thousands separator, yet the row is expected to
                   ' hold 12345.
                   Ui.Find(Of TextBox)(f, "金額").Text = "12,345"
                   Ui.Find(Of TextBox)(f, "biko").Text = "メモ"
                   Ui.Find(Of ComboBox)(f, "システム名").Text = "販売"
                   Ui.Find(Of TextBox)(f, "伝票No").Text = "A-1"
                   Ui.Click(f, "cmd_登録")

                   ' Exactly one message is expected, so registering shows nothing but the success
                   ' notice.
                   Assert.Equal({"登録しました。"}, Ui.Messages)
                   Dim row = Ui.Query("SELECT * FROM eform_info_d WHERE rno = 8").Rows.Cast(Of DataRow).Single()
                   Assert.Equal({"2026/12/01", "ＡＢＣ商店", "支払先", "8_請求書.pdf", "販売", "A-1", "新規", "メモ"},
                                {row("ymd"), row("torinm"), row("sihanm"), row("fnm"), row("sysnm"), row("sysdno"), row("sysskbn"), row("biko")})
                   Assert.Equal(12345.0, CDbl(row("kin")))
                   ' The copy lands in the save folder as rno_name with unchanged content, and the
                   ' file box is cleared afterwards.
                   Assert.Equal(IO.File.ReadAllText(file), IO.File.ReadAllText(Path.Combine(Ui.WorkDir, "save", "8_請求書.pdf")))
                   Assert.Equal("", Ui.Find(Of TextBox)(f, "ファイル名").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyClientOrFileIsRefusedAndNothingIsInserted()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   Ui.Find(Of TextBox)(f, "ファイル名").Text = NewFile("a.pdf")
                   ' The first click has the client empty and the file set; the second has the
                   ' client set and the file empty. Each shows its own message and neither inserts
                   ' a row.
                   Ui.Click(f, "cmd_登録")
                   Ui.Find(Of ComboBox)(f, "取引先名").Text = "取引先"
                   Ui.Find(Of TextBox)(f, "ファイル名").Text = ""
                   Ui.Click(f, "cmd_登録")
                   Assert.Equal({"取引先は省略できません。", "ファイルは省略できません。"}, Ui.Messages)
                   Assert.Equal(0, Ui.Query("SELECT * FROM eform_info_d").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AFailedCopyRollsTheInsertBack()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   Ui.Find(Of ComboBox)(f, "取引先名").Text = "取引先"
                   ' No file exists at this path, so the copy fails. A row count of zero shows the
                   ' insert was undone, and Last skips any message shown before it.
                   Ui.Find(Of TextBox)(f, "ファイル名").Text = Path.Combine(Ui.WorkDir, "missing.pdf")
                   Ui.Click(f, "cmd_登録")
                   Assert.Equal("登録を中止しました。", Ui.Messages.Last())
                   Assert.Equal(0, Ui.Query("SELECT * FROM eform_info_d").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingARegisteredRecordFillsTheForm()
        Ui.Run(Sub()
                   Ui.AddRecord(1, "2026/02/03", "古い取引先", "", 100)
                   Ui.AddRecord(2, "2026/02/04", "取引先２", "支払先２", 2500)
                   ' Record 3 is marked 削除 and must not be listed. Record 2 gets a NULL biko to
                   ' show that loading it raises no message.
                   Ui.AddRecord(3, "2026/02/05", "削除済", "", 1, sysskbn:="削除")
                   Ui.Exec("UPDATE eform_info_d SET biko = NULL WHERE rno = 2")
                   Dim listed As New List(Of Object)
                   Ui.OnDialog(Of F_参照)(Sub(d)
                                            Dim grid = Ui.Find(Of DataGridView)(d, "dataGridView1")
                                            listed.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                                            ' The grid indexer takes column then row, so this
                                            ' selects rno 2, the first row listed.
                                            grid.CurrentCell = grid(0, 0)
                                            Ui.Click(d, "btn_選択")
                                        End Sub)
                   Dim f As New Form1()
                   f.Show()
                   Ui.Click(f, "Btn_参照")

                   Assert.Equal({2, 1}, listed.Select(Function(v) CInt(v)))
                   Assert.Equal("2", Ui.Find(Of TextBox)(f, "Ref_no").Text)
                   Assert.Equal("取引先２", Ui.Find(Of ComboBox)(f, "取引先名").Text)
                   ' The amount comes back with separators, and the hash is that of the stored
                   ' copy in the save folder.
                   Assert.Equal("2,500", Ui.Find(Of TextBox)(f, "金額").Text)
                   Assert.Equal(#2026/02/04#, Ui.Find(Of DateTimePicker)(f, "dateTimePicker1").Value.Date)
                   Assert.Equal(Sha1(Path.Combine(Ui.WorkDir, "save", "2_doc2.pdf")), Ui.Find(Of TextBox)(f, "hash値").Text)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub CancellingThePickerLeavesTheFormEmpty()
        Ui.Run(Sub()
                   Ui.AddRecord(1, "2026/02/03", "取引先", "", 100)
                   ' Cancelling the picker must leave the form's fields untouched.
                   Ui.OnDialog(Of F_参照)(Sub(d) Ui.Click(d, "cmd_キャンセル"))
                   Dim f As New Form1()
                   f.Show()
                   Ui.Click(f, "Btn_参照")
                   Assert.Equal("", Ui.Find(Of TextBox)(f, "Ref_no").Text)
                   Assert.Equal("", Ui.Find(Of ComboBox)(f, "取引先名").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADroppedFileIsShownWithItsHash()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   Dim file = NewFile("drop.pdf")
                   Dim data As New DataObject(DataFormats.FileDrop, {file})
                   ' The drop carries a one-item FileDrop array. The viewer's LoadFile sets its
                   ' Text to the path, which is how the test sees what was loaded.
                   Ui.Raise(Ui.Find(Of TextBox)(f, "ファイル名"), "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
                   Assert.Equal(file, Ui.Find(Of TextBox)(f, "ファイル名").Text)
                   Assert.Equal(file, Ui.Find(Of AxAcroPDFLib.AxAcroPDF)(f, "AxAcroPDF1").Text)
                   Assert.Equal(Sha1(file), Ui.Find(Of TextBox)(f, "hash値").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCalendarOpensOnThePickersDateAndHandsTheChoiceBack()
        Ui.Run(Sub()
                   Dim shown As Date
                   Ui.OnDialog(Of F_カレンダー)(Sub(d)
                                               Dim calendar = Ui.Find(Of MonthCalendar)(d, "MonthCalendar1")
                                               shown = calendar.SelectionStart
                                               calendar.SetDate(#2026/03/04#)
                                               Ui.Click(d, "btn_選択")
                                           End Sub)
                   Dim f As New Form1()
                   f.Show()
                   Dim picker = Ui.Find(Of DateTimePicker)(f, "dateTimePicker1")
                   picker.Value = #2025/11/20#
                   Ui.Click(f, "btn_日付参照")
                   ' The calendar must open on the picker's date and write the choice back. Only
                   ' the Date part is compared.
                   Assert.Equal(#2025/11/20#, shown)
                   Assert.Equal(#2026/03/04#, picker.Value.Date)
               End Sub)
    End Sub
End Class
