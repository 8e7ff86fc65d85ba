Imports System.IO

Public Class SettingsTests
    ''' <summary>
    ''' Reads the settings file that Ui.Run writes into the fresh working directory, so each test
    ''' sees only its own writes.
    ''' </summary>
    Private Shared Function Ini() As String
        Return File.ReadAllText(Path.Combine(Ui.WorkDir, "eform.ini"))
    End Function

    <Fact>
    Public Sub WritingTheConnectionSavesBothKeysAndTheMenuReadsThemBack()
        Ui.Run(Sub()
                   ' Appending an extra ConnSettings clause makes the saved value differ from the
                   ' starting one, so the read-back below proves it came from the file.
                   Dim conn = Ui.ConnectionString & ";ConnSettings=SET application_name='eform'"
                   ' The handler is registered before the click because the settings dialog is
                   ' modal; Click does not return until the handler has written and the dialog has
                   ' closed.
                   Ui.OnDialog(Of F_設定)(Sub(f)
                                            ' The dialog opens showing the connection already held
                                            ' in eform.ini.
                                            Assert.Equal(Ui.ConnectionString, Ui.Find(Of TextBox)(f, "DSN名").Text)
                                            Ui.Find(Of TextBox)(f, "DSN名").Text = conn
                                            Ui.Click(f, "btn_書込み")
                                        End Sub)
                   ' Uses the project's default start instance, the one that later tests replace
                   ' by closing it.
                   Dim menu = eformVB_CL.My.MyProject.Forms.start
                   menu.Show()
                   Ui.Click(menu, "btn_設定")
                   Assert.Equal({"書き込みました。"}, Ui.Messages)
                   ' The whole file is compared, so key order, line endings and an empty acfile
                   ' key are all fixed by this test.
                   Assert.Equal("[ODBC]" & vbLf & "conn=" & conn & vbLf & "acfile=" & vbLf, Ini())

                   ' A separately constructed menu reads the connection back from the file rather
                   ' than from the first menu.
                   Dim again As New start()
                   again.Show()
                   Assert.Equal(conn, again.con_str)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingAccessFileIsRefusedAndNothingIsWritten()
        Ui.Run(Sub()
                   Dim before = Ini()
                   Ui.OnDialog(Of F_設定)(Sub(f)
                                            Ui.Find(Of TextBox)(f, "DSN名").Text = "DSN=other"
                                            Ui.Find(Of TextBox)(f, "ファイル名").Text = Path.Combine(Ui.WorkDir, "missing.accdb")
                                            Ui.Click(f, "btn_書込み")
                                            ' A missing Access file leaves the dialog open; the
                                            ' handler must close it or ShowDialog never returns
                                            ' and Run times out.
                                            Assert.True(f.Visible)
                                            f.Close()
                                        End Sub)
                   Dim dialog As New F_設定()
                   dialog.ShowDialog()
                   Assert.Equal({"Accessファイルが存在しません。確認してください。"}, Ui.Messages)
                   ' Comparing with the snapshot proves a refused write leaves the file byte for
                   ' byte unchanged.
                   Assert.Equal(before, Ini())
               End Sub)
    End Sub

    <Fact>
    Public Sub WithNoConnectionTheMenuAsksForOneAndOpensTheSettings()
        Ui.Run(Sub()
                   ' Both keys are blanked, so the menu starts with no connection of either kind.
                   Ui.WriteIni("", "")
                   Dim opened = False
                   Ui.OnDialog(Of F_設定)(Sub(f)
                                            opened = True
                                            f.Close()
                                        End Sub)
                   Dim menu As New start()
                   menu.Show()
                   Assert.Equal({"接続を設定してください。"}, Ui.Messages)
                   Assert.True(opened)
                   ' With no connection the title carries no company name.
                   Assert.Equal("電子帳票管理", menu.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnAccessFileAloneBuildsTheAccessConnectionOnEveryScreen()
        Ui.Run(Sub()
                   ' The file has only an acfile key, so every screen must fall back to building
                   ' an Access connection.
                   File.WriteAllText(Path.Combine(Ui.WorkDir, "eform.ini"), "[ODBC]" & vbLf & "acfile=C:\data\eform.accdb" & vbLf)
                   ' The expected string is exact, spaces included, since all four screens must
                   ' produce the same text.
                   Dim access = "Driver={Microsoft Access Driver (*.mdb, *.accdb)};DBQ=C:\data\eform.accdb; Uid=; Pwd =;"
                   Dim menu As New start()
                   menu.Show()
                   Dim register As New Form1()
                   register.Show()
                   Dim search As New Form2()
                   search.Show()
                   ' Without a record number the edit screen closes once its connection fails.
                   Dim edit As New Form3()
                   edit.ShowDialog()
                   Assert.Equal({access, access, access, access}, {menu.con_str, register.con_str, search.con_str, edit.con_str})
               End Sub)
    End Sub

    <Fact>
    Public Sub InitialSettingsShowTheRowAndAWriteReachesANewMenu()
        Ui.Run(Sub()
                   ' The dialog is filled from the row that schema.sql puts in ef_cnt_tbl.
                   Ui.OnDialog(Of F_初期設定)(Sub(f)
                                              Assert.Equal("サンプル商事", Ui.Find(Of TextBox)(f, "社名").Text)
                                              Assert.Equal("save", Ui.Find(Of TextBox)(f, "保存場所").Text)
                                              Assert.Equal(Color.FromArgb(241, 239, 230).ToArgb(), Ui.Find(Of Label)(f, "背景色").BackColor.ToArgb())
                                              Ui.Find(Of TextBox)(f, "社名").Text = "新社名"
                                              Ui.Find(Of Label)(f, "背景色").BackColor = Color.FromArgb(10, 20, 30)
                                              Ui.Click(f, "btn_書込み")
                                          End Sub)
                   Dim menu = eformVB_CL.My.MyProject.Forms.start
                   menu.Show()
                   Ui.Click(menu, "Button4")
                   Assert.Equal({"書き込みました。"}, Ui.Messages)
                   ' Closing the default instance makes the next access to the project's start
                   ' form create a new menu, which reads the saved values afresh.
                   menu.Close()

                   Dim restarted = eformVB_CL.My.MyProject.Forms.start
                   Assert.NotSame(menu, restarted)
                   restarted.Show()
                   Assert.Equal("電子帳票管理 - 新社名", restarted.Text)
                   Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), restarted.BackColor.ToArgb())
               End Sub)
    End Sub
End Class
