''' <summary>正解率画面（Form4）</summary>
Public Class ResultTests
    <Fact>
    Public Sub NoAnswers_ShowsOnlyBreakdownHeading()
        OpenThreeCsv()
        ' With no answers the screen holds only the breakdown heading.
        Forms.Form4.Show()
        Assert.Equal("～内訳～", Forms.Form4.RichTextBox1.Text.Trim())
        Assert.Equal(Forms.Form1.RichTextBox1.Font, Forms.Form4.RichTextBox1.Font)
    End Sub
End Class
