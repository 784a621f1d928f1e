Imports System.IO
Imports System.Text

' フォームの既定インスタンスと setting.ini を共有するため、テストは一つずつ実行する
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通処理：一時フォルダの setting.ini と問題ファイル、フォームの既定インスタンス
''' </summary>
Friend Module TestHelper
    ''' <summary>
    ''' WriteSJis writes every question file with this encoding, so the test data is Shift_JIS bytes
    ''' rather than File.WriteAllText's default UTF-8.
    ''' </summary>
    Friend ReadOnly SJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    ''' <summary>プログラムが使うフォームの既定インスタンス（Form2～Form4 が呼ぶもの）</summary>
    Friend ReadOnly Property Forms As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>一時フォルダを作る</summary>
    Friend Function NewDir() As String
        ' The GUID in "N" format is 32 hex digits with no hyphens, so each call gets its own
        ' folder and tests never share files.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "wa1test_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    ''' <summary>
    ''' フォームを作り直し、指定行の setting.ini を一時フォルダに書いてプログラムに読ませる
    ''' </summary>
    Friend Function UseIni(ParamArray strLines() As String) As String
        ' Setting a My.Forms default instance to Nothing disposes it, and the next access creates
        ' a new form, so no form state carries over from an earlier test.
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form4 = Nothing
        ' The mode is held on comCls1, outside the forms, so disposing the forms does not reset
        ' it; it is set back to Mondai here.
        WindowsApplication1.comCls1.pMode_Form1 = WindowsApplication1.comCls1.stcMode_Form1.Mondai
        Dim strIni As String = Path.Combine(NewDir(), "setting.ini")
        File.WriteAllLines(strIni, strLines)
        ' The path is set only after the file is fully written, so any read through
        ' pstrIniFilePath sees the whole test setting.
        WindowsApplication1.comCls1.pstrIniFilePath = strIni
        Return strIni
    End Function

    ''' <summary>プログラムに付く setting.ini の写しを使う</summary>
    Friend Function UseShippedIni() As String
        ' The setting.ini in the test output folder is copied line by line into a new temp file,
        ' so a test can change its copy without touching the shipped file.
        Return UseIni(File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "setting.ini")))
    End Function

    ''' <summary>Shift_JIS の問題ファイルを書く</summary>
    Friend Function WriteSJis(strName As String, ParamArray strLines() As String) As String
        Dim strFile As String = Path.Combine(NewDir(), strName)
        ' Lines are joined with CRLF and end with one, e.g. {"a","b"} becomes "a" CRLF "b" CRLF.
        File.WriteAllText(strFile, String.Join(vbCrLf, strLines) & vbCrLf, SJis)
        Return strFile
    End Function

    ''' <summary>
    ''' Form1 を表示し、CSV を [CSV] 0～3 と追加の設定で開いて一覧を作る（メニューの「CSVを開く」と同じ流れ）
    ''' </summary>
    Friend Function OpenCsv(strRows() As String, ParamArray strIniLines() As String) As String
        ' The [CSV] keys map columns 0 to 3; extra lines go after them, so a caller can add keys
        ' to [CSV] or start new sections.
        Dim strIni As String = UseIni({"[CSV]", "BunruiA=0", "BunruiB=1", "Mondai_=2", "Seikai_=3"}.Concat(strIniLines).ToArray())
        Dim strCsv As String = WriteSJis("q.csv", strRows)
        ' Form1 is shown, then Form2 loads the CSV, then the grid is built; the assertion fails
        ' the test if csvFileModeExe returns False.
        Forms.Form1.Show()
        Assert.True(Forms.Form2.csvFileModeExe(strCsv))
        Forms.Form1.setForm1Grid()
        Return strIni
    End Function

    ''' <summary>3 問の CSV を開く</summary>
    Friend Function OpenThreeCsv(ParamArray strIniLines() As String) As String
        ' With the mapping in OpenCsv, the first row gives BunruiA 地理, BunruiB 日本, question
        ' 日本の首都は？ and answer 東京.
        Return OpenCsv({"地理,日本,日本の首都は？,東京", "地理,世界,フランスの首都は？,パリ", "算数,計算,1+1は？,2"}, strIniLines)
    End Function

    ''' <summary>別のプロセスやスレッドが書くファイルを待って読む</summary>
    Friend Function WaitForFile(strFile As String) As Byte()
        ' Polls up to 50 times, 100 ms apart (about 5 seconds), until the file exists and is not
        ' empty.
        For intTry As Integer = 1 To 50
            If File.Exists(strFile) AndAlso New FileInfo(strFile).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' A non-zero length does not mean the writer has finished, so this waits another 300 ms
        ' before reading.
        Threading.Thread.Sleep(300)
        Return File.ReadAllBytes(strFile)
    End Function

    ''' <summary>
    ''' 次に開くファイルダイアログで、利用者と同じく種類（strType を含むもの。省略時は既定のまま）を選び、
    ''' ファイル名を入れて開く
    ''' </summary>
    Friend Sub ChooseFileInNextDialog(strFile As String, Optional strType As String = Nothing)
        ' A WinForms timer ticks on the UI thread while the modal dialog's message loop runs, so
        ' this must be called before the code that opens the dialog.
        Dim objTimer As New Timer With {.Interval = 300}
        AddHandler objTimer.Tick, Sub()
                                      ' The last open modal form is taken as the dialog; until one
                                      ' appears, the tick returns and the timer keeps polling.
                                      Dim objDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                      If objDialog Is Nothing Then Exit Sub
                                      objTimer.Stop()
                                      Dim objCombos As ComboBox() = AllControls(objDialog).OfType(Of ComboBox)().ToArray()
                                      If strType IsNot Nothing Then
                                          Dim objTypes As ComboBox = objCombos.First(Function(c) c.Items.Cast(Of Object).Any(Function(o) o.ToString().Contains(strType)))
                                          ' The index is the number of items before the first
                                          ' match, e.g. items {"CSV", "Text (*.txt)"} with strType
                                          ' "txt" give 1.
                                          objTypes.SelectedIndex = objTypes.Items.Cast(Of Object).TakeWhile(Function(o) Not o.ToString().Contains(strType)).Count()
                                      End If
                                      ' The file name goes into the first ComboBox with DropDown
                                      ' style, which tells it apart from the type list chosen
                                      ' above.
                                      objCombos.First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFile
                                      objDialog.AcceptButton.PerformClick()
                                  End Sub
        objTimer.Start()
    End Sub

    ''' <summary>
    ''' The walk is depth-first: each child is yielded before its own descendants.
    ''' </summary>
    Private Iterator Function AllControls(objParent As Control) As IEnumerable(Of Control)
        For Each objChild As Control In objParent.Controls
            Yield objChild
            For Each objGrandChild As Control In AllControls(objChild)
                Yield objGrandChild
            Next
        Next
    End Function

    ''' <summary>グリッドの全セルを文字列で取り出す</summary>
    Friend Function Cells(dgv As DataGridView) As String()()
        ' Convert.ToString turns Nothing into an empty string, and any new-row placeholder in Rows
        ' is included as well.
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)).ToArray()).ToArray()
    End Function
End Module
