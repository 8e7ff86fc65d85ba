''' <summary>
''' Exercises Form3, the record editor opened by clicking the No cell of Form2's grid, for updating,
''' deleting, the required client with cancel, a failed connection and PDF display. OpenFromGrid
''' seeds two records, searches on Form2, registers the dialog handler and then clicks, so each
''' test's handler acts inside the open editor. Results are read back from eform_info_d, Ui.Messages
''' and Form2's grid, which must show the edit once the editor closes.
''' </summary>
Public Class Form3Tests
    ''' <summary>Searches on Form2, then opens Form3 from the No column of the first row as a user would.</summary>
    Private Shared Function OpenFromGrid(handler As Action(Of Form3)) As Form2
        Ui.AddRecord(1, "2026/01/10", "ＡＢＣ商事", "東京電力", 1000, "X-100")
        Ui.AddRecord(2, "2026/02/15", "ＸＹＺ工業", "", 5000, "Y-200")
        ' A record written by another system may have no note.
        Ui.Exec("UPDATE eform_info_d SET biko = NULL WHERE rno = 2")
        Dim f As New Form2()
        f.Show()
        Ui.Click(f, "cmd_抽出")
        ' The handler must be registered before the click below, because that click is what opens
        ' the editor.
        Ui.OnDialog(handler)
        Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
        ' Rows list newest first, so row 0 is rno 2.
        grid.CurrentCell = grid(0, 0)
        Ui.Raise(grid, "CellContentClick", New DataGridViewCellEventArgs(0, 0))
        Return f
    End Function

    <Fact>
    Public Sub UpdatingSavesTheRecordAsModifiedAndTheGridShowsIt()
        Ui.Run(Sub()
                   Dim loaded As String = Nothing
                   Dim f = OpenFromGrid(Sub(d)
                                            loaded = Ui.Find(Of TextBox)(d, "番号").Text & " " & Ui.Find(Of ComboBox)(d, "取引先名").Text & " " & Ui.Find(Of TextBox)(d, "金額").Text
                                            Ui.Find(Of ComboBox)(d, "取引先名").Text = "新ABC"
                                            ' Leave is raised by hand because no real focus change
                                            ' occurs. After Leave, the half-width 新ABC is saved as
                                            ' the full-width 新ＡＢＣ.
                                            Ui.Raise(Ui.Find(Of ComboBox)(d, "取引先名"), "Leave")
                                            Ui.Find(Of TextBox)(d, "金額").Text = "7700"
                                            Ui.Raise(Ui.Find(Of TextBox)(d, "金額"), "Leave")
                                            Ui.Find(Of DateTimePicker)(d, "dateTimePicker1").Value = #2026/06/30#
                                            Ui.Click(d, "cmd_更新")
                                        End Sub)
                   Assert.Equal("2 ＸＹＺ工業 5,000", loaded)
                   Assert.Equal({"更新しました。"}, Ui.Messages)
                   Dim row = Ui.Query("SELECT * FROM eform_info_d WHERE rno = 2").Rows(0)
                   ' Saving sets sysskbn to 修正 and leaves the slip number as it was. Form2's grid
                   ' then shows the new client and status without another search.
                   Assert.Equal({"新ＡＢＣ", "2026/06/30", "修正", "Y-200"}, {row("torinm"), row("ymd"), row("sysskbn"), row("sysdno")})
                   Assert.Equal(7700.0, CDbl(row("kin")))
                   Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
                   Assert.Equal("新ＡＢＣ", grid(2, 0).Value)
                   Assert.Equal("修正", grid(11, 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingMarksTheRecordAndTheSearchHidesIt()
        Ui.Run(Sub()
                   Dim f = OpenFromGrid(Sub(d) Ui.Click(d, "cmd_削除"))
                   Assert.Equal("削除を設定しました。", Ui.Messages.Last())
                   Assert.Equal("削除", Ui.Query("SELECT sysskbn FROM eform_info_d WHERE rno = 2").Rows(0)(0))
                   ' Deletion only marks the row 削除, and the refreshed grid then starts at rno 1.
                   Assert.Equal(1, CInt(Ui.Find(Of DataGridView)(f, "dataGridView1")(0, 0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheClientIsRequiredAndCancelChangesNothing()
        Ui.Run(Sub()
                   OpenFromGrid(Sub(d)
                                    Ui.Find(Of ComboBox)(d, "取引先名").Text = ""
                                    Ui.Click(d, "cmd_更新")
                                    ' A refused update must keep the editor open, and cancel then
                                    ' closes it with the row unchanged.
                                    Assert.True(d.Visible)
                                    Ui.Click(d, "cmd_キャンセル")
                                End Sub)
                   Assert.Equal({"取引先は省略できません。"}, Ui.Messages)
                   Assert.Equal({"ＸＹＺ工業", "新規"}, Ui.Query("SELECT torinm, sysskbn FROM eform_info_d WHERE rno = 2").Rows(0).ItemArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub WhenTheConnectionFailsTheEditScreenClosesAndTheSearchStays()
        Ui.Run(Sub()
                   Ui.AddRecord(1, "2026/01/10", "ＡＢＣ商事", "東京電力", 1000)
                   Dim f As New Form2()
                   f.Show()
                   Ui.Click(f, "cmd_抽出")
                   ' After the search the ini is rewritten to point at a database file that does
                   ' not exist. Opening the editor then fails with a single message while the grid
                   ' keeps its row.
                   Ui.WriteIni("", "C:\data\missing.accdb")
                   Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
                   grid.CurrentCell = grid(0, 0)
                   Ui.Raise(grid, "CellContentClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Single(Ui.Messages)
                   Assert.Equal(1, grid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowingThePdfLoadsTheStoredFile()
        Ui.Run(Sub()
                   Dim shown As String = Nothing
                   OpenFromGrid(Sub(d)
                                    Ui.Click(d, "btn_pdfdsp")
                                    shown = Ui.Find(Of AxAcroPDFLib.AxAcroPDF)(d, "AxAcroPDF1").Text
                                    d.Close()
                                End Sub)
                   ' The viewer receives the relative path save\2_doc2.pdf. The handler closes the
                   ' editor itself.
                   Assert.Equal("save\2_doc2.pdf", shown)
               End Sub)
    End Sub
End Class
