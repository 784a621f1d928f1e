''' <summary>オプション画面（Form3）：setting.ini の読み書き、保存とキャンセル</summary>
Public Class OptionTests
    <Fact>
    Public Sub Save_WritesIniAndAppliesToForm1AfterRestart()
        Dim strIni As String = UseIni()
        Forms.Form1.Show()
        ' Opened from the menu, the options screen shows the current caption "1".
        Forms.Form1.オプションToolStripMenuItem.PerformClick()
        Assert.Equal("1", Forms.Form3.TextBox1.Text)
        Forms.Form3.TextBox1.Text = "ア"
        Forms.Form3.TextBox6.Text = "^■(.+)"
        ' Saving hides the options screen and applies the caption to Form1 at once.
        Forms.Form3.Button1.PerformClick()
        Assert.False(Forms.Form3.Visible)
        Assert.Equal("ア", Forms.Form1.Button1.Text)
        ' メイン画面は操作できるまま：表示 → 一覧 が開く
        Forms.Form1.一覧ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Form2.Visible)
        ' TextBox6 is saved as TXT_TargetSep1 in the TXT section.
        Assert.Equal("^■(.+)", WindowsApplication1.comCls1.GetIni("TXT", "TXT_TargetSep1", "", strIni))

        ' 再起動：新しい Form1 も保存した値を読む
        Forms.Form1 = Nothing
        ' A new Form1 instance reads the saved caption at load.
        Forms.Form1.Show()
        Assert.Equal("ア", Forms.Form1.Button1.Text)
    End Sub

    <Fact>
    Public Sub Cancel_DropsEditsAndRereadsIni()
        ' The bare "Button2Text" line has no "=", and the later Button2Text=イ is what must be
        ' read.
        Dim strIni As String = UseIni("[Default]", "Button2Text", "Button2Text=イ")
        Forms.Form3.Show()
        Forms.Form3.TextBox2.Text = "edited"
        Forms.Form3.CheckBox1.Checked = True
        ' Cancel drops edits by rereading the file and writes nothing; the auto flag stays unset.
        Forms.Form3.Button2.PerformClick()
        Assert.Equal("イ", Forms.Form3.TextBox2.Text)
        Assert.False(Forms.Form3.CheckBox1.Checked)
        Assert.Equal("", WindowsApplication1.comCls1.GetIni("Default", "Gaibu_AutoFlag", "", strIni))
    End Sub

    <Fact>
    Public Sub Save_EncodesBothCategoryBoxesAsBunruiCheck()
        Dim strIni As String = UseIni()
        ' CheckBox2 and CheckBox3 encode as (off,off) 0, (on,off) 1, (on,on) 2, (off,on) 3.
        For Each objCase In {({False, False, "0"}), ({True, False, "1"}), ({True, True, "2"}), ({False, True, "3"})}
            Forms.Form3.Show()
            Forms.Form3.CheckBox2.Checked = objCase(0)
            Forms.Form3.CheckBox3.Checked = objCase(1)
            Forms.Form3.Button1.PerformClick()
            Assert.Equal(objCase(2), WindowsApplication1.comCls1.GetIni("Default", "BunruiCheck", "", strIni))
            ' 読み戻しても同じチェック状態になる
            Forms.Form3.Show()
            Forms.Form3.Button2.PerformClick()
            Assert.Equal({objCase(0), objCase(1)}, {Forms.Form3.CheckBox2.Checked, Forms.Form3.CheckBox3.Checked})
        Next
    End Sub
End Class
