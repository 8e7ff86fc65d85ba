''' <summary>
''' Checks that the menu takes its title suffix and background colour from ef_cnt_tbl: 8421631,
''' which is &amp;H8080FF, must come out as RGB 255, 128, 128, with no message box.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MenuShowsCompanyNameAndColourFromTheDatabase()
        Ui.Run(Sub()
                   Ui.Exec("UPDATE ef_cnt_tbl SET syamei = ?, bcolor = ?", "テスト商事", 8421631)
                   Dim menu = eformVB_CL.My.MyProject.Forms.start
                   menu.Show()
                   Assert.Equal("電子帳票管理 - テスト商事", menu.Text)
                   Assert.Equal(Color.FromArgb(255, 128, 128).ToArgb(), menu.BackColor.ToArgb())
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub
End Class
