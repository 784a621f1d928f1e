Imports System.IO

''' <summary>問題ファイルを開く・保存する（CSV、定型文、XML）</summary>
Public Class FileTests
    <Fact>
    Public Sub OpenCsv_ListsBankInForm1AndShowsQuestion1()
        ' Row 1 of the list must show No "2", the question, a blank mark, "-" as answer, both
        ' categories and an empty rate.
        OpenThreeCsv()
        With Forms.Form1.DataGridView1
            Assert.Equal(3, .Rows.Count)
            Assert.Equal({"2", "フランスの首都は？", "", "-", "地理", "世界", ""}, Cells(Forms.Form1.DataGridView1)(1))
        End With
        Assert.Equal("東京", Forms.Form2.DataGridView1.Rows(0).Cells(3).Value)
        Assert.Equal("日本の首都は？", Forms.Form1.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub OpenCsv_ColumnsFollowCsvSection()
        ' 番号の入れ替え、未設定（既定は項目の並び順）、数字でない値（その列は埋めない）
        UseIni("[CSV]", "BunruiA=x", "Mondai_=3", "Seikai_=2")
        ' The values are 0-based field positions: Mondai_=3 puts "d" in the question column and
        ' Seikai_=2 puts "c" in the answer column, BunruiB keeps default position 1 ("b"), and the
        ' non-numeric BunruiA leaves column 0 null.
        Dim strCsv As String = WriteSJis("q.csv", "a,b,c,d")
        Assert.True(Forms.Form2.csvFileModeExe(strCsv))
        Dim objRow As DataGridViewRow = Forms.Form2.DataGridView1.Rows(0)
        Assert.Null(objRow.Cells(0).Value)
        Assert.Equal({"b", "d", "c"}, {objRow.Cells(1).Value, objRow.Cells(2).Value, objRow.Cells(3).Value})
    End Sub

    <Fact>
    Public Sub OpenTxt_SplitsReadmeFormatWithShippedSetting()
        UseShippedIni()
        ' The shipped settings take categories from ■ lines and question and answer from the 問題：
        ' and 正解： lines.
        Dim strTxt As String = WriteSJis("q.txt",
            "■地理,日本", "問題：日本の首都は？", "正解：東京",
            "■地理,世界", "問題：フランスの首都は？", "正解：パリ",
            "■算数,計算", "問題：1+1は？", "正解：2")
        Assert.True(Forms.Form2.main(strTxt))
        Forms.Form1.setForm1Grid()
        Assert.Equal(3, Forms.Form1.DataGridView1.Rows.Count)
        Assert.Equal({"地理", "世界", "フランスの首都は？", "パリ"}, Cells(Forms.Form2.DataGridView1)(1).Take(4).ToArray())
        Assert.Equal("日本の首都は？", Forms.Form1.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub OpenTxt_GroupNumbersPickColumnsAndNoBlockFails()
        ' 1 回目で問題単位に切り、2 回目の最初の一致のグループ番号で列を埋める。Hd1 なしは列 0 が空
        UseIni("[TXT]", "TXT_TargetSep1=^Q(\d+)", "TXT_TargetSep2=(\d)",
               "TXT_TargetSep2_Que=0", "TXT_TargetSep2_Ans=1", "TXT_TargetSep2_Sei=1")
        ' The first pattern cuts blocks "12" and "34"; in "34" the first (\d) match is "3", and
        ' group 0 and group 1 are both "3".
        Dim strTxt As String = WriteSJis("q.txt", "Q12", "Q34")
        Assert.True(Forms.Form2.main(strTxt))
        Assert.Equal({"", "3", "3", "3"}, Cells(Forms.Form2.DataGridView1)(1).Take(4).ToArray())

        UseIni("[TXT]", "TXT_TargetSep1=^Z(.+)$", "TXT_TargetSep2=(.)")
        ' A split pattern that matches no line gives no blocks, so main reports False.
        Assert.False(Forms.Form2.main(strTxt))

        ' メニューの「定型文を開く」で問題のないファイルを開くと、メイン一覧も空になり、解答ボタンは何もしない
        OpenThreeCsv("[TXT]", "TXT_TargetSep1=^Z(.+)$", "TXT_TargetSep2=(.)")
        ChooseFileInNextDialog(strTxt)
        Forms.Form1.定型文を開くToolStripMenuItem.PerformClick()
        Assert.Equal(0, Forms.Form1.DataGridView1.Rows.Count)
        Forms.Form1.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub Xml_RoundTripKeepsRichTextAndCounts()
        OpenThreeCsv()
        ' Stores rich text as question 1 and sets column 9 to "2" so both must survive the XML
        ' round trip.
        Forms.Form1.RichTextBox1.Text = "stored question"
        Forms.Form2.Button1_Click(Nothing, Nothing)
        Forms.Form2.DataGridView1.Rows(0).Cells(9).Value = "2"
        Dim strBefore As String()() = Cells(Forms.Form2.DataGridView1)
        Dim strXml As String = Path.Combine(NewDir(), "q.xml")
        WindowsApplication1.comCls1.writeXml(Forms.Form2.DataGridView1, strXml)

        UseIni()
        ' ReadXml returns the number of rows read.
        Assert.Equal(3, WindowsApplication1.comCls1.ReadXml(Forms.Form2.DataGridView1, strXml))
        Assert.Equal(strBefore, Cells(Forms.Form2.DataGridView1))
        Forms.Form1.setForm1Grid()
        Assert.Equal("stored question", Forms.Form1.RichTextBox1.Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub SaveCsv_ReopensToSameRows()
        OpenThreeCsv()
        Dim strBefore As String()() = Cells(Forms.Form2.DataGridView1)
        Dim strCsv As String = Path.Combine(NewDir(), "save.csv")
        Forms.Form2.SaveCsv(Forms.Form2.DataGridView1, strCsv)
        Forms.Form2.DataGridView1.Rows.Clear()
        Assert.True(Forms.Form2.csvFileModeExe(strCsv))
        Assert.Equal(strBefore, Cells(Forms.Form2.DataGridView1))
    End Sub

    <Fact>
    Public Sub SoutaiPath_KeepsJapaneseNamesAndPlusSigns()
        Dim strDir As String = NewDir() & Path.DirectorySeparatorChar
        Dim strFile As String = Path.Combine(strDir, "日本", "a+b.txt")
        ' The relative path keeps the Japanese folder name and '+' as they are, with a backslash
        ' separator.
        Assert.Equal("日本\a+b.txt", New WindowsApplication1.comCls1().getSoutaiPath(strDir, strFile))
    End Sub
End Class
