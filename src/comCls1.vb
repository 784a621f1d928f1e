' Gathers shared helpers for a Windows Forms application: file-open dialogs, reading and writing
' INI settings through the Win32 profile API, VB-style string slicing, path and URL conversion,
' and highlighting text in a RichTextBox. DataGridView contents are saved to and loaded from XML
' through a DataTable, and grid rows can be counted with a DataTable filter expression. RTF text
' and RichTextBox contents are converted into each other by round-tripping through one shared
' temporary file beside the executable, which is deleted after each conversion. Three nested
' status-bar controls poll a 100 ms Windows Forms timer to show the current time or a stopwatch's
' elapsed time, and they rewrite their text only when it changes.
Imports System.Text
Imports System.IO
Imports System.Windows.Forms.Design

Public Class comCls1
    ''' <summary>
    ''' Per-instance path holder, separate from the shared paths below; nothing in this class reads
    ''' it.
    ''' </summary>
    Public pstrOpenFilePath As String = ""
    ''' <summary>
    ''' Shared paths are rooted at the application's base directory, so settings and the temporary
    ''' file live beside the executable rather than in the working directory.
    ''' </summary>
    Public Shared pstrIniFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "setting.ini"
    Public Shared pstrCurrentPath As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Single scratch file shared by ConvTextFrRtf and ConvRtfFrText; each of them deletes it in
    ''' its Finally block.
    ''' </summary>
    Public Shared pstrTmpFilePath As String = System.IO.Path.Combine(pstrCurrentPath, "tempData.dat")
    ''' <summary>
    ''' Starts in the Mondai mode, holding one of the two string constants in stcMode_Form1.
    ''' </summary>
    Public Shared pMode_Form1 As String = stcMode_Form1.Mondai

    ''' <summary>
    ''' The A-suffixed entry points are the ANSI versions, and the Declare statements marshal
    ''' strings as ANSI to match.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' VB Declare passes a ByVal String as a writable buffer, which lets GetIni receive the value
    ''' in its space-filled Temp string.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public ht As New Hashtable

    ''' <summary>
    ''' Uses two styles of insert: the indexer overwrites an existing key, but Hashtable.Add throws
    ''' ArgumentException if "china" is already present, so a second call on the same instance
    ''' raises an error at that line.
    ''' </summary>
    Public Sub firstLoad()
        ht("japan") = "日本"
        ht.Add("china", "中国")
    End Sub

    ''' <summary>
    ''' Column-name constants, stored as plain strings so they can be used both as grid column names
    ''' and inside DataTable filter expressions.
    ''' </summary>
    Structure stcForm1Grid
        Public Const DGV_QUE As String = "Que"
        Public Const DGV_ANS As String = "Ans"
        Public Const DGV_SEI As String = "Sei"
        Public Const DGV_RiT As String = "Ritu"
        Public Const DGV_BR1 As String = "BUN1"
        Public Const DGV_BR2 As String = "BUN2"
    End Structure

    ''' <summary>
    ''' Type keys that pFileOpen matches. Txt and Csv have no case of their own there and take the
    ''' Case Else filter.
    ''' </summary>
    Structure FileType_OpenNow
        Public Const Txt As String = "TXT"
        Public Const Csv As String = "CSV"
        Public Const Xml As String = "XML"
        Public Const Wav As String = "WAV"
    End Structure

    ''' <summary>
    ''' Zero-based column positions in a grid; positions 2 to 5 have no constant here.
    ''' </summary>
    Structure stcIndex_Form2Grid
        Public Const BunRui1 As Integer = 0
        Public Const BunRui2 As Integer = 1
        Public Const Mondai As Integer = 6
        Public Const Kaisetu As Integer = 7
        Public Const SeiSu As Integer = 8
        Public Const KaiSu As Integer = 9
        Public Const SRitu As Integer = 10
    End Structure
    Structure stcMode_Form1
        Public Const Mondai As String = "Mondai"
        Public Const Kaisetu As String = "Kaisetu"
    End Structure

    ''' <summary>
    ''' ファイル選択ダイアログで選択されたファイルのフルパスを戻します
    ''' </summary>
    ''' <param name="strComClsFileType">ファイルタイプステラクト名</param>
    ''' <returns>ファイルパスを戻します（'）</returns>
    Public Shared Function pFileOpen(ByVal strComClsFileType As String, _
                                     Optional ByVal strFilePath As String = "") As String    '0712
        Dim ofd As New OpenFileDialog

        ' Pre-fills only the file-name part of the given path. An empty path leaves the name box
        ' empty.
        ofd.FileName = System.IO.Path.GetFileName(strFilePath)
        Select Case strComClsFileType
            Case FileType_OpenNow.Xml
                ofd.Filter = "xmlファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"
                ofd.FilterIndex = 1
            Case FileType_OpenNow.Wav
                ofd.Filter = "xmlファイル(*.wav)|*.wav|すべてのファイル(*.*)|*.*"
                ofd.FilterIndex = 1
            Case Else
                ofd.Filter = "txt,csvファイル(*.txt;*.csv)|*.txt;*.csv|すべてのファイル(*.*)|*.*"
                ' FilterIndex is 1-based, so 2 selects the "all files" entry in this case, while
                ' the XML and WAV cases start on their own extension filter.
                ofd.FilterIndex = 2
        End Select

        ofd.Title = "開くファイルを選択してください"
        ofd.RestoreDirectory = True
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True

        ' Returns an empty string on cancel, so callers must treat "" as "nothing chosen".
        If ofd.ShowDialog() = DialogResult.OK Then
            Return ofd.FileName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' iniファイルから読む
    ''' </summary>
    ''' <param name="ApName">セクション名(例:「設定」)</param>
    ''' <param name="KeyName">項目名(例:「フォント」)</param>
    ''' <param name="Defaults">既定値</param>
    ''' <param name="Filename">iniファイル名(例:「settings.ini」)</param>
    ''' <returns>取得した設定値</returns>
    Public Shared Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        ' The API writes a null-terminated value into this 255-character buffer, so longer values
        ' are cut to fit.
        Dim Temp As String = Space(255)       '空白文字×255を取得
        GetPrivateProfileString(ApName, KeyName, Defaults, Temp, Len(Temp), Filename) '情報取得        
        ' InStr is 1-based. For a value "abc" the buffer starts "abc" followed by Chr(0), so InStr
        ' returns 4 and Left keeps 3 characters.
        Return Strings.Left(Temp, InStr(Temp, Chr(0)) - 1) '不要な文字を削除
    End Function
    ''' <summary>
    ''' iniファイルへ書き込む
    ''' </summary>
    ''' <param name="ApName">セクション名(例:「設定」)</param>
    ''' <param name="KeyName">項目名(例:「フォント」)</param>
    ''' <param name="Param">設定値(例:「MS UI Gothic」)</param>
    ''' <param name="Filename">iniファイル名(例:「settings.ini」)</param>
    Public Shared Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        ' The return value is ignored, so a failed write gives no sign to the caller.
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub


    ''' <summary>
    ''' Left関数の代替
    ''' </summary>
    Public Shared Function Left(ByVal stTarget As String, _
                                ByVal iLength As Integer) As String
        ' Clamps instead of throwing. Left("abc", 5) returns "abc", while Substring(0, 5) alone
        ' would throw.
        If iLength > stTarget.Length Then
            Return stTarget
        Else
            Return stTarget.Substring(0, iLength)
        End If
    End Function

    ''' <summary>
    ''' Mid関数の代替
    ''' </summary>
    Public Shared Function Mid(ByVal stTarget As String, _
                               ByVal iStart As Integer) As String
        ' iStart is 1-based like VB Mid. Mid("abc", 2) returns Substring(1), which is "bc", and a
        ' start past the end gives "".
        If iStart > stTarget.Length Then
            Return String.Empty
        Else
            Return stTarget.Substring(iStart - 1)
        End If
    End Function

    ''' <summary>
    ''' Mid関数の代替
    ''' </summary>
    Public Shared Function Mid(ByVal stTarget As String, _
                               ByVal iStart As Integer, _
                               ByVal iLength As Integer) As String

        If iStart > stTarget.Length Then
            Return String.Empty
        ElseIf iStart + iLength - 1 > stTarget.Length Then
            Return stTarget.Substring(iStart - 1)
        Else
            Return stTarget.Substring(iStart - 1, iLength)
        End If
    End Function

    ''' <summary>
    ''' Right関数の代替
    ''' </summary>
    Public Shared Function Right(ByVal stTarget As String, _
                                 ByVal iLength As Integer) As String
        If iLength > stTarget.Length Then
            Return stTarget
        Else
            ' Right("abcdef", 2) takes Substring(6 - 2) = "ef". An iLength longer than the string
            ' returns it whole.
            Return stTarget.Substring(stTarget.Length - iLength)
        End If
    End Function

    Public Shared Sub writeXml(ByVal dg As DataGridView, ByVal SaveFilePath As String)    'Form2 参照
        ' Every column is added without a type, so all cells are stored as strings under the
        ' grid's column names.
        Dim dt As New System.Data.DataTable
        For i As Integer = 0 To dg.Columns.Count - 1
            dt.Columns.Add(dg.Columns(i).Name)
        Next

        Dim s As String
        For y As Integer = 0 To dg.Rows.Count - 1
            '新規行（入力用の空行）は書かない
            If dg.Rows(y).IsNewRow Then Exit For
            dt.Rows.Add()
            For x As Integer = 0 To dg.Columns.Count - 1
                s = CStr(dg.Item(x, y).Value)


                dt.Rows(y)(x) = s
            Next
        Next
        ' DataTable.WriteXml needs a table name. WriteSchema embeds the column schema, which
        ' DataTable.ReadXml needs to rebuild the columns in ReadXml below.
        dt.TableName = "QA"
        dt.WriteXml(SaveFilePath, System.Data.XmlWriteMode.WriteSchema)
    End Sub


    Public Shared Function ReadXml(ByVal dg As DataGridView, ByVal SaveFilePath As String) As Integer    'Form2 参照
        Dim dt As New System.Data.DataTable
        dt.ReadXml(SaveFilePath)
        ' The grid is emptied first so the columns from the file replace the existing ones instead
        ' of being appended.
        dgvRemoveAll(dg)

        For x As Integer = 0 To dt.Columns.Count - 1
            ' Column names come from the XML, and header texts are 1-based positions ("1", "2",
            ' ...).
            dg.Columns.Add(dt.Columns(x).ColumnName, (x + 1).ToString)
        Next

        For y As Integer = 0 To dt.Rows.Count - 1
            dg.Rows.Add()
            For x As Integer = 0 To dt.Columns.Count - 1
                ' Every value is turned into text with ToString, so a cell's type in the file is
                ' not kept in the grid.
                dg.Rows(y).Cells(x).Value = dt.Rows(y).Item(x).ToString
            Next
        Next
        ' Returns the number of data rows read, which is 0 for a file with a schema but no rows.
        Return dt.Rows.Count

    End Function

    Public Shared Sub dgvRemoveAll(ByVal dg As DataGridView)
        With dg
            If .Rows.Count > 0 Then
                ' Walks i down from the last index to 1, and on each pass where row i is not the
                ' new-entry row it removes the first row.
                For i As Integer = .Rows.Count - 1 To 1 Step -1
                    If .Rows(i).IsNewRow = False Then
                        .Rows.RemoveAt(0)
                    End If
                Next
            End If
            ' Clearing the columns afterwards lets ReadXml rebuild the grid's layout from scratch.
            .Columns.Clear()
            dg.Refresh()

        End With
    End Sub

    Public Sub test(ByVal RichTextBox1 As RichTextBox)
        Dim openDlg As New OpenFileDialog()

        Dim rtbs As RichTextBoxStreamType

        openDlg.InitialDirectory = "0"
        openDlg.FileName = ""
        openDlg.AddExtension = True
        ' The order of these three filter entries must stay in step with the Select Case below.
        openDlg.Filter = "テキストファイル(*.txt)|*.txt|RTF(リッチテキストファイル)(*.rtf)|*.rtf|UNICODEテキストファイル(*.txt)|*.txt"

        If openDlg.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        ' FilterIndex is 1-based, so subtracting 1 maps the filter chosen in the dialog onto cases
        ' 0 to 2.
        Select Case (openDlg.FilterIndex - 1)
            Case 0
                rtbs = RichTextBoxStreamType.PlainText
            Case 1
                rtbs = RichTextBoxStreamType.RichText
            Case 2
                rtbs = RichTextBoxStreamType.UnicodePlainText
        End Select
        RichTextBox1.LoadFile(openDlg.FileName, rtbs)

    End Sub

    ''' <summary>
    ''' 指定文字列に色付け
    ''' </summary>
    ''' <param name="setColor">色名</param>
    ''' <param name="strTarget">対象文字</param>
    ''' <param name="objTextBox">対象テキストボックス</param>
    Public Sub setRichTextBoxColor(ByVal setColor As System.Drawing.Color, _
                                   ByVal strTarget As String, _
                                   ByRef objTextBox As RichTextBox)


        Dim lFind As Integer

        ' An empty target is skipped, leaving the box untouched.
        If strTarget = "" Then
        Else
            lFind = 0

            Dim intTotalOutput As Integer = 0

            'テキストボックスにある特定文字列をハイライト
            Do
                ' Find searches the box's text from position lFind and returns -1 when there are
                ' no more matches.
                lFind = objTextBox.Find(strTarget, lFind, RichTextBoxFinds.None)
                If lFind = -1 Then Exit Do '-1 = 特定文字列は見つからない
                objTextBox.Select(lFind, strTarget.Length)
                objTextBox.SelectionColor = setColor
                ' Moving on by one character instead of by the match length lets overlapping
                ' matches be found. In "aaa", "aa" matches at 0 and again at 1.
                lFind = lFind + 1 '後方へ移動
                intTotalOutput = intTotalOutput + 1
                '10文超えたらカットする
            Loop While intTotalOutput <= 10

            ' Moves the caret back to the start after the coloring selections.
            objTextBox.SelectionStart = 0
        End If

    End Sub

    ''' <summary>
    ''' 指定文字列に色付け(正規表現)
    ''' </summary>
    ''' <param name="setColor">色名</param>
    ''' <param name="strTarget">対象文字</param>
    ''' <param name="objTextBox">対象テキストボックス</param>
    Public Sub setRichTextBoxColorREG(ByVal setColor As System.Drawing.Color, _
                                   ByVal strTarget As String, _
                                   ByRef objTextBox As RichTextBox)


        Dim lFind As Integer

        If strTarget = "" Then
        Else
            lFind = 0

            Dim intTotalOutput As Integer = 0

            'テキストボックスにある特定文字列をハイライト
            Do
                ' Uses the same plain-text Find as setRichTextBoxColor, with no regular
                ' expression. Unlike that method, it leaves the last match selected.
                lFind = objTextBox.Find(strTarget, lFind, RichTextBoxFinds.None)
                If lFind = -1 Then Exit Do '-1 = 特定文字列は見つからない
                objTextBox.Select(lFind, strTarget.Length)
                objTextBox.SelectionColor = setColor
                lFind = lFind + 1 '後方へ移動
                intTotalOutput = intTotalOutput + 1
                '10文超えたらカットする
            Loop While intTotalOutput <= 10
        End If

    End Sub

    Public Function GetAbsolutePath(ByVal basePath As String, _
                                    ByVal relatePath As String) As String
        Dim localBase As String = basePath
        If basePath.Length > 0 Then
            ' Adds a trailing separator so Uri treats the base as a directory. With base "C:\a\b"
            ' and "c.txt" the result is "C:\a\b\c.txt"; without the separator it would be
            ' "C:\a\c.txt".
            If Not basePath.Substring(basePath.Length - 1, 1) = "\" AndAlso _
                Not basePath.Substring(basePath.Length - 1, 1) = "/" Then
                localBase &= "\"
            End If
        End If
        Dim baseUri As New Uri(localBase)
        Dim relUri As New Uri(baseUri, relatePath)
        ' LocalPath turns the combined file URI back into a Windows path with backslashes.
        Return relUri.LocalPath
    End Function


    Public Function getSoutaiPath(ByVal strCurrent As String, ByVal strAbsPath As String) As String
        ' No separator is added here, so if strCurrent does not end in one, its last segment is
        ' treated as a file name and the relative path is worked out from its parent folder.
        Dim dirBase As New Uri(strCurrent) 'ここをcurrentにしておく
        ' An absolute strAbsPath replaces the base entirely. A relative one is first resolved
        ' against dirBase.
        Dim uriSample As New Uri(dirBase, strAbsPath)

        Dim uriRelative As Uri = dirBase.MakeRelativeUri(uriSample)
        Console.WriteLine(uriRelative.ToString())

        ' MakeRelativeUri escapes characters and uses "/". For example, "b%20c/d.txt" becomes "b
        ' c\d.txt". A plus sign in a path is a plus sign, so it is kept from UrlDecode's space.
        Return UrlDecode(uriRelative.ToString().Replace("+", "%2B"), Encoding.UTF8).Replace("/"c, "\"c)
    End Function


    ''' <summary>
    ''' URLエンコード
    ''' スペースはプラス記号に置き換える
    ''' 英数字以外は16進表示にする
    ''' </summary>
    Public Function UrlEncode(ByVal s As String, ByVal enc As Encoding) As String
        Dim result As New StringBuilder()
        For Each b As Byte In enc.GetBytes(s)
            ' Encodes byte by byte. "a b/" becomes "a+b%2F", and each byte of a multi-byte
            ' character becomes its own %XX.
            If b = &H20 Then
                'Chr(32) 半角スペースの場合、プラス記号に変換
                result.Append("+")
            ElseIf (b >= &H30 And b <= &H39) OrElse (b >= &H41 And b <= &H5A) OrElse (b >= &H61 And b <= &H7A) Then
                '英数字の場合
                result.Append(ChrW(b))
            Else
                'その他の場合、先頭に%をつけて16進表示
                result.Append("%" & b.ToString("X2"))
            End If
        Next
        Return result.ToString()
    End Function
    ''' <summary>
    ''' URLデコード
    ''' プラス記号はスペースに戻す
    ''' %がつけられた16進数をバイト値に戻す
    ''' </summary>
    Public Function UrlDecode(ByVal s As String, ByVal enc As Encoding) As String
        ' Collects decoded bytes first and converts them with enc only at the end, so a run like
        ' "%E3%81%82" forms one character again.
        Dim result As Byte() = Nothing
        For i As Integer = 0 To s.Length - 1
            Dim b As Byte = 0
            Dim a = s(i)
            If result Is Nothing Then
                ' The array grows by one slot for each input character, ready for the byte that
                ' character adds.
                ReDim Preserve result(0)
            Else
                ReDim Preserve result(result.Length)
            End If
            If a = "%"c Then
                'Chr(37) &H25 パーセント記号
                Dim hex1 = s(i + 1)
                Dim hex2 = s(i + 2)
                ' The two characters after "%" are read as one hexadecimal byte, and i is then
                ' moved past them.
                b = CByte(Integer.Parse(hex1.ToString() & hex2.ToString(), System.Globalization.NumberStyles.HexNumber))
                result(result.Length - 1) = b
                i += 2
            ElseIf a = "+"c Then
                'Chr(32) &H20 半角スペース
                b = &H20
                result(result.Length - 1) = b
            Else
                'その他の文字（複数バイトの文字は全バイト）
                Dim bytChar As Byte() = enc.GetBytes(CStr(a))
                ' Grows the array by the character's byte count minus the slot already added. For
                ' a 2-byte character with the array at length n + 1, the upper bound becomes n + 1
                ' and the length n + 2, and the copy starts at index n.
                ReDim Preserve result(result.Length + bytChar.Length - 2)
                bytChar.CopyTo(result, result.Length - bytChar.Length)
            End If
        Next
        Return enc.GetString(result)
    End Function

    '表示文字列とRtfコード相互変換-------------------------------------------------

    ''' <summary>
    ''' richTextBoxコードをテキストに変換する　form3の
    ''' </summary>
    ''' <param name="RtfBox">RichTextBoxコントロールから</param>
    Public Shared Function ConvTextFrRtf(ByVal RtfBox As RichTextBox) As String
        Dim sr As System.IO.StreamReader = Nothing
        Dim ret As String = ""
        Try
            ' Saving as RichText writes the RTF markup, so the string returned is the raw RTF
            ' source rather than the visible text.
            RtfBox.SaveFile(pstrTmpFilePath, RichTextBoxStreamType.RichText)

            sr = New StreamReader(pstrTmpFilePath, System.Text.Encoding.GetEncoding("Shift_jis"))
            ret = sr.ReadToEnd()

        Catch ex As Exception
            ' On failure a message box is shown and "" is returned, or whatever was read before
            ' the error.
            MessageBox.Show(ex.Message)

        Finally
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
            ' The Finally block runs whether or not the conversion succeeded, so no temporary file
            ' is left behind.
            File.Delete(pstrTmpFilePath)
        End Try

        Return ret
    End Function
    ''' <summary>
    ''' テキストを一時保存→読込み→リッチテキストボックスにセット
    ''' </summary>
    ''' <param name="strRtfText">textから</param>
    ''' <param name="RtfBox">richtextboxへセット</param>
    Public Shared Sub ConvRtfFrText(ByVal strRtfText As String, _
                                    ByRef RtfBox As RichTextBox)   '備定21
        Dim sw As System.IO.StreamWriter = Nothing

        Try
            sw = New StreamWriter(pstrTmpFilePath, False, _
                                  System.Text.Encoding.GetEncoding("shift_jis"))
            ' Null or empty input clears the box without loading. The Finally block still runs
            ' after Exit Sub, so the file just created is deleted.
            If strRtfText Is Nothing OrElse strRtfText = "" Then
                sw.Close()
                sw.Dispose()
                RtfBox.Text = ""
                Exit Sub
            End If
            sw.Write(strRtfText)
            sw.Close()
            sw.Dispose()
            ' The writer is closed before LoadFile so the file is fully written. Text that is not
            ' valid RTF makes LoadFile throw, and the message box below reports it.
            RtfBox.LoadFile(pstrTmpFilePath, RichTextBoxStreamType.RichText)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            If sw IsNot Nothing Then
                sw.Close()
                sw.Dispose()
            End If
            File.Delete(pstrTmpFilePath)
        End Try
    End Sub

    Public Shared Function ConvTableFromDgv(ByVal dg As DataGridView) As DataTable    'Form2 参照
        Dim dt As New System.Data.DataTable
        For i As Integer = 0 To dg.Columns.Count - 1
            dt.Columns.Add(dg.Columns(i).Name)
        Next

        ' Unlike writeXml, this copies every grid row, including any new-entry row at the end.
        For jx As Integer = 0 To dg.Rows.Count - 1
            dt.Rows.Add()
            For ix As Integer = 0 To dg.Columns.Count - 1
                dt.Rows(jx)(ix) = dg.Rows(jx).Cells(ix).Value

            Next
        Next

        Return dt
    End Function

    ''' <summary>
    ''' strSQLmodoki is a DataTable.Select filter expression over the grid's column names. The count
    ''' is the number of rows matching it.
    ''' </summary>
    Public Shared Function getCntMondai(ByVal strSQLmodoki As String, ByVal dg As DataGridView) As Integer    'Form2 参照
        Dim dt As New DataTable
        Dim drr As DataRow()
        dt = ConvTableFromDgv(dg)

        ' A grid with no columns gives 0 without calling Select.
        If dt.Columns.Count = 0 Then Return 0

        drr = dt.Select(strSQLmodoki)
        Return drr.Count

    End Function

    ''' <summary>
    ''' Overload for callers that already hold a DataTable, skipping the grid conversion.
    ''' </summary>
    Public Shared Function getCntMondai(ByVal strSQLmodoki As String, ByVal dt As DataTable) As Integer
        'Form2 マージ
        Dim drr As DataRow()

        If dt.Columns.Count = 0 Then Return 0

        drr = dt.Select(strSQLmodoki)
        Return drr.Count

    End Function
    ''' <summary>
    ''' StatusBarPanel that shows the current time, read again every 100 ms.
    ''' </summary>
    Public Class DateTimePanel
        Inherits StatusBarPanel

        Private _timer As System.Windows.Forms.Timer
        Private _format As String

        ''' <summary>
        ''' もしくは、合致する日付書式を表す文字列を取得、あるいは設定します。
        ''' </summary>
        Public Property Format() As String
            Get
                Return Me._format
            End Get
            Set(ByVal Value As String)
                Me._format = Value
            End Set
        End Property

        ''' <summary>
        ''' <see cref="WindowsApplication1.comCls1.DateTimePanel"/> クラスの新しいインスタンスを作成します。
        ''' </summary>
        Public Sub New()
            Me.AutoSize = StatusBarPanelAutoSize.Contents
            ' "t" is the short-time pattern, so with the default format the text changes about
            ' once a minute even though the timer fires ten times a second.
            Me._format = "t"

            Me._timer = New System.Windows.Forms.Timer()
            Me._timer.Interval = 100
            AddHandler Me._timer.Tick, AddressOf Me._timer_Tick
            Me._timer.Enabled = True
        End Sub

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            Dim strText As String = DateTime.Now.ToString(Me._format)

            ' Skipping identical text avoids repainting the panel on every tick.
            If Me.Text = strText Then
                Return
            End If

            Me.Text = strText
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The timer is disposed only on explicit disposal, which stops further ticks from
            ' writing to a disposed panel.
            If disposing Then Me._timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Lets the item be picked in the StatusStrip designer; it is the ToolStrip counterpart of
    ''' DateTimePanel.
    ''' </summary>
    <ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.StatusStrip)> _
    Public Class ToolStripStatusDateTime
        Inherits ToolStripStatusLabel

        Private components As System.ComponentModel.IContainer = Nothing
        Private _timer As System.Windows.Forms.Timer
        Private _format As String

        ''' <summary>
        ''' もしくは、合致する日付書式を表す文字列を取得、あるいは設定します。
        ''' </summary>
        <System.Configuration.DefaultSettingValue("t")> _
        Public Property Format() As String
            Get
                Return Me._format
            End Get
            Set(ByVal Value As String)
                Me._format = Value
            End Set
        End Property

        ''' <summary>
        ''' 内部的に使われるテキストを取得、あるいは設定します。
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                ' Raises TextChanged after every assignment so the label updates, and passes
                ' Nothing as the event args.
                Me.OnTextChanged(Nothing)
            End Set
        End Property

        ''' <summary>
        ''' <see cref="WindowsApplication1.comCls1.ToolStripStatusDateTime"/> クラスの新しいインスタンスを作成します。
        ''' </summary>
        Public Sub New()
            Me.components = New System.ComponentModel.Container()

            ' This runs before _format is set, so the first text uses a null format, which is
            ' DateTime's general pattern. The short "t" form appears from the first tick, about
            ' 100 ms later.
            Me.Text = Me.GetFormattedDateTimeText()
            Me._format = "t"

            ' Creating the timer inside components means the components.Dispose call below also
            ' disposes it.
            Me._timer = New System.Windows.Forms.Timer(Me.components)
            Me._timer.Interval = 100
            AddHandler Me._timer.Tick, AddressOf Me._timer_Tick
            Me._timer.Enabled = True
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing And Not Me.components Is Nothing Then
                Me.components.Dispose()
            End If

            MyBase.Dispose(disposing)
        End Sub

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            Dim strText As String = Me.GetFormattedDateTimeText()

            If Me.Text = strText Then
                Return
            End If

            Me.Text = strText
        End Sub

        Private Function GetFormattedDateTimeText() As String
            Return DateTime.Now.ToString(Me._format)
        End Function
    End Class

    ''' <summary>
    ''' Status-strip label showing a caption followed by a Stopwatch's elapsed time. The Start,
    ''' Stop, Restart and Reset methods control the Stopwatch, while the timer only polls it.
    ''' </summary>
    <ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.StatusStrip)> _
    Public Class ToolStripStopWatch
        Inherits ToolStripStatusLabel

        Private components As System.ComponentModel.IContainer = Nothing
        Private _timer As System.Windows.Forms.Timer
        Private _objSw As New Stopwatch()
        Private _strSetumei As String


        '未配備項目　CAPTION
        <System.Configuration.DefaultSettingValue("")> _
        Public Property SetSetumei() As String
            Get
                Return Me._strSetumei
            End Get
            Set(ByVal Value As String)
                Me._strSetumei = Value
            End Set
        End Property

        Public Sub StartTime()
            Me._objSw.Start()
        End Sub
        Public Sub StopTime()
            Me._objSw.Stop()
        End Sub
        Public Sub Restart()
            ' Restart zeroes the elapsed time and starts counting again in one call, while Reset
            ' zeroes it and leaves the watch stopped.
            Me._objSw.Restart()
        End Sub

        Public Sub Reset()
            Me._objSw.Reset()
        End Sub

        Public Function IsRunning() As Boolean
            Return Me._objSw.IsRunning
        End Function


        ''' <summary>
        ''' 内部的に使われるテキストを取得、あるいは設定します。
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Me.OnTextChanged(Nothing)
            End Set
        End Property

        ''' <summary>
        ''' <see cref="WindowsApplication1.comCls1.ToolStripStopWatch"/> クラスの新しいインスタンスを作成します。
        ''' </summary>
        Public Sub New()
            Me.components = New System.ComponentModel.Container()

            ' The watch has not started yet, so the first text is the caption plus "00:00:00".
            Me.Text = Me.GetTimeText()

            Me._timer = New System.Windows.Forms.Timer(Me.components)
            Me._timer.Interval = 100
            AddHandler Me._timer.Tick, AddressOf Me._timer_Tick
            Me._timer.Enabled = True
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing And Not Me.components Is Nothing Then
                Me.components.Dispose()
            End If

            MyBase.Dispose(disposing)
        End Sub

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            Dim strText As String = Me.GetTimeText()

            If Me.Text = strText Then
                Return
            End If

            Me.Text = strText
        End Sub

        Public Function GetTimeText() As String
            ' Removes the fractional seconds. Elapsed "00:01:05.1234567" with caption "Time "
            ' becomes "Time 00:01:05", so the text changes about once a second.
            Dim rg As New System.Text.RegularExpressions.Regex("\.[0-9]+")
            Dim setumei As String = Me._strSetumei

            '任意でCAPTION追加
            Dim retText As String = setumei & rg.Replace(Me._objSw.Elapsed.ToString(), "")

            Return retText

        End Function

    End Class
End Class
