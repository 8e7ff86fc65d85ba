''' <summary>
''' Exercises the input rules of the register screen (Form1) and the search screen (Form2) by
''' setting control text and raising Leave and Enter through Ui.Raise, which calls each control's
''' protected On method as the framework would, then checks the common.Nz helper without any form.
''' </summary>
Public Class RulesTests
    <Fact>
    Public Sub AmountsAreGroupedOnLeaveAndNonNumbersBecomeZero()
        Ui.Run(Sub()
                   Dim f1 As New Form1()
                   f1.Show()
                   Dim f2 As New Form2()
                   f2.Show()
                   ' The single amount box on Form1 and the from/to pair on Form2 must all follow
                   ' the same rule, so one loop checks all three.
                   Dim boxes = {Ui.Find(Of TextBox)(f1, "金額"), Ui.Find(Of TextBox)(f2, "金額from"), Ui.Find(Of TextBox)(f2, "金額to")}
                   For Each box In boxes
                       box.Text = "1234567"
                       Ui.Raise(box, "Leave")
                       Assert.Equal("1,234,567", box.Text)
                       ' Entering the box strips the grouping again, so the user edits bare
                       ' digits.
                       Ui.Raise(box, "Enter")
                       Assert.Equal("1234567", box.Text)
                       box.Text = "abc"
                       ' Non-numeric text is not kept or rejected on Leave; it is replaced by "0".
                       Ui.Raise(box, "Leave")
                       Assert.Equal("0", box.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ClientAndPayeeAreWidenedToFullWidthOnLeave()
        Ui.Run(Sub()
                   Dim f1 As New Form1()
                   f1.Show()
                   Dim f2 As New Form2()
                   f2.Show()
                   For Each box In {Ui.Find(Of ComboBox)(f1, "取引先名"), Ui.Find(Of ComboBox)(f1, "支払先名"),
                                    Ui.Find(Of ComboBox)(f2, "取引先名"), Ui.Find(Of ComboBox)(f2, "支払先名")}
                       box.Text = "ABC 123"
                       Ui.Raise(box, "Leave")
                       ' Letters, digits and the space all turn full-width, the space becoming an
                       ' ideographic space.
                       Assert.Equal("ＡＢＣ　１２３", box.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub NzGivesTheFallbackForDBNullAndNothingAndTheValueOtherwise()
        Assert.Equal("", common.Nz(DBNull.Value))
        Assert.Equal("", common.Nz(Nothing))
        ' The results compare equal to strings, so Nz hands back text even when the value or
        ' fallback is a number.
        Assert.Equal("0", common.Nz(DBNull.Value, 0))
        Assert.Equal("12", common.Nz(12, 0))
    End Sub
End Class
