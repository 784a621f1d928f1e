' Holds a sixteen-column question grid and fills it from one of two sources, a CSV file or a text
' file cut up by two regular expressions taken from the ini settings, and exchanges rich text with
' Form1. csvFileModeExe reads the file with CsvToTable and copies four configured columns into
' grid columns 0 to 3 through TableToDgvWithNo. main instead splits the whole text into blocks
' with RegTarget and then splits each block again. Both clear the grid and rebuild its columns
' with setGridViewColumns before filling it, and both hand the chosen path back through their
' ByRef argument. The button handlers move text between Form1's rich text box and the Mondai and
' Kaisetu columns, finding the row from the number in column 0 of Form1's current row.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class Form2
    Public pMode As Integer = 1
    Public pStrFile As String
    ''' <summary>
    ''' Closing by the user only hides the form, so the grid and its data are kept for the next
    ''' Show; other close reasons go ahead.
    ''' </summary>
    Private Sub Form2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Adds sixteen columns headed 1 to 16 without removing existing ones, so callers clear the
    ''' grid with dgvRemoveAll first.
    ''' </summary>
    Public Sub setGridViewColumns()
        DataGridView1.Columns.Add("clmName1", "1")
        DataGridView1.Columns.Add("clmName2", "2")
        DataGridView1.Columns.Add("clmName3", "3")
        DataGridView1.Columns.Add("clmName4", "4")
        DataGridView1.Columns.Add("clmName5", "5")
        DataGridView1.Columns.Add("clmName6", "6")
        DataGridView1.Columns.Add("clmName7", "7")
        DataGridView1.Columns.Add("clmName8", "8")
        DataGridView1.Columns.Add("clmName9", "9")
        DataGridView1.Columns.Add("clmName10", "10")
        DataGridView1.Columns.Add("clmName11", "11")
        DataGridView1.Columns.Add("clmName12", "12")
        DataGridView1.Columns.Add("clmName13", "13")
        DataGridView1.Columns.Add("clmName14", "14")
        DataGridView1.Columns.Add("clmName15", "15")
        DataGridView1.Columns.Add("clmName16", "16")
    End Sub
    ''' <summary>
    ''' Returns True only after the file is read and the grid rebuilt; on a runtime error the
    ''' message is shown and False is returned with strOpenFilePath left unchanged.
    ''' </summary>
    Public Function csvFileModeExe(ByRef strOpenFilePath As String, Optional blnOpenFileDialog As Boolean = False) As Boolean
        On Error GoTo L0
        Dim dt As System.Data.DataTable
        Dim strFile As String = ""
        If blnOpenFileDialog Then
            strFile = comCls1.pFileOpen("CSV", strOpenFilePath)
        Else
            strFile = strOpenFilePath
        End If

        ' An empty path, such as from a cancelled dialog, stops here before the grid is touched.
        If strFile = "" Then Return False

        dt = CsvToTable(strFile)
        comCls1.dgvRemoveAll(DataGridView1)
        setGridViewColumns()

        Dim tmpArr() As String = New String() {"BunruiA", "BunruiB", "Mondai_", "Seikai_"}
        For intKomoku As Integer = 0 To tmpArr.Count - 1
            Dim intDt As Integer
            ' The ini value for each key names the CSV column, and the key's own position is the
            ' default, so with no setting BunruiA takes CSV column 0 and Seikai_ column 3. A
            ' non-numeric value skips that grid column, leaving it empty.
            If getNumFromIni("CSV", tmpArr(intKomoku), intKomoku, intDt) Then
                TableToDgvWithNo(dt, intDt, DataGridView1, intKomoku)
            End If
        Next

        strOpenFilePath = strFile
        Return True

L0:
        If Err.Number <> 0 Then MessageBox.Show(Err.Description) : Err.Clear()
        Return False
    End Function
    ''' <summary>
    ''' Returns False and leaves intRet untouched when the ini text is not an integer, so callers
    ''' preset intRet to the value they want in that case.
    ''' </summary>
    Private Function getNumFromIni(strSection As String, strKey As String, intDef As Integer, ByRef intRet As Integer) As Boolean
        Dim sGetNum As String = comCls1.GetIni(strSection, strKey, intDef, comCls1.pstrIniFilePath)
        Dim tmpNum As Integer
        If Not Integer.TryParse(sGetNum, tmpNum) Then
            Return False
        Else
            intRet = tmpNum
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each line is split on every comma, with no quote handling. The column count is fixed by the
    ''' first line: later fields past it are dropped and shorter lines leave the remaining cells
    ''' empty.
    ''' </summary>
    Public Sub ReadCsvToDgv(ByVal objDataGridViews As DataGridView, ByVal fp As String)
        Dim objStreamReader As New StreamReader(fp, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        Dim buffer As String
        Dim intRows As Integer
        Dim strOneLine() As String
        With objDataGridViews
            .Rows.Clear()
            intRows = 0
            buffer = ""
            Do
                buffer = objStreamReader.ReadLine()
                If Not buffer Is Nothing Then
                    strOneLine = buffer.Split(New Char() {","c})
                    ' Columns are added only while no row exists yet, that is, for the first line
                    ' read.
                    If .Rows.Count = 0 Then
                        For intCnt As Integer = 0 To strOneLine.GetLength(0) - 1
                            .Columns.Add("", "")
                        Next
                    End If
                    .Rows.Add() 'index labels' bounds [0 , -1] -> itemが作られてあとから格納できる
                    For intCnt As Integer = 0 To strOneLine.GetLength(0) - 1
                        If intCnt < .Columns.Count Then
                            .Rows(intRows).Cells(intCnt).Value = strOneLine(intCnt)
                        End If
                    Next
                    intRows = intRows + 1
                End If
            Loop While Not (buffer Is Nothing)
        End With
        objStreamReader.Close()
    End Sub
    ''' <summary>
    ''' Same parsing as ReadCsvToDgv, but into a new DataTable. For example, a first line a,b,c
    ''' gives three columns, and a later line d,e,f,g stores only d, e and f.
    ''' </summary>
    Public Function CsvToTable(ByVal fp As String) As DataTable
        Dim dt As New DataTable
        Dim objStreamReader As New StreamReader(fp, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        Dim buffer As String
        Dim intRows As Integer
        Dim strOneLine() As String
        With dt
            .Rows.Clear()
            intRows = 0
            buffer = ""
            Do
                buffer = objStreamReader.ReadLine()
                If Not buffer Is Nothing Then
                    strOneLine = buffer.Split(New Char() {","c})
                    If .Rows.Count = 0 Then
                        For intCnt As Integer = 0 To strOneLine.GetLength(0) - 1
                            .Columns.Add(intCnt)
                        Next
                    End If
                    .Rows.Add() 'index labels' bounds [0 , -1] -> itemが作られてあとから格納できる
                    For intCnt As Integer = 0 To strOneLine.GetLength(0) - 1
                        If intCnt < .Columns.Count Then .Rows(intRows)(intCnt) = strOneLine(intCnt)
                    Next
                    intRows = intRows + 1
                End If
            Loop While Not (buffer Is Nothing)
        End With
        objStreamReader.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Adds grid rows until there are at least as many as table rows, then copies column intDtNo of
    ''' each table row into column intDgvNo of the same grid row. Calling it for several columns in
    ''' turn therefore lines them up row by row. An out-of-range column number raises an error that
    ''' is reported as a settings problem, and False is returned.
    ''' </summary>
    Public Function TableToDgvWithNo(dt As DataTable, intDtNo As Integer, dgv As DataGridView, intDgvNo As Integer) As Boolean
        On Error GoTo L0
        While dt.Rows.Count > dgv.Rows.Count
            dgv.Rows.Add()
        End While
        For i As Integer = 0 To dt.Rows.Count - 1
            dgv.Rows(i).Cells(intDgvNo).Value = dt.Rows(i)(intDtNo)
        Next
        Return True
L0:
        If Err.Number <> 0 Then MessageBox.Show("エラー：ﾌｧｲﾙの設定異常。確認してください。" & ControlChars.NewLine & Err.Description) : Err.Clear()
    End Function
    ''' <summary>
    ''' Overwrites fp in Shift-JIS with one comma-joined line per grid row, each ended by CRLF.
    ''' Empty cells become empty fields, and values are written as they are, without quoting.
    ''' </summary>
    Public Sub SaveCsv(ByVal objDataGridViews As DataGridView, ByVal fp As String)
        Dim objStreamWriter As New StreamWriter(fp, False, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        With objDataGridViews
            For intRows As Integer = 0 To .Rows.Count - 1
                For intCols As Integer = 0 To .Columns.Count - 1
                    Dim tmp As String = ""
                    If Not .Rows(intRows).Cells(intCols).Value Is Nothing Then tmp = .Rows(intRows).Cells(intCols).Value.ToString()
                    If intCols < .Columns.Count - 1 Then tmp = tmp & ","
                    objStreamWriter.Write(tmp)
                Next
                objStreamWriter.Write(ControlChars.CrLf)
            Next
        End With
        objStreamWriter.Close()
    End Sub

    ''' <summary>
    ''' メイン処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function main(ByRef strOpenFilePath As String, Optional blnOpenFileDialog As Boolean = False) As Boolean
        ' Reads the whole file and cuts it into blocks with the TXT_TargetSep1 pattern, giving one
        ' grid row per block with group 1 in column 0. Each block is then matched against
        ' TXT_TargetSep2, and the group numbers set under Hd1, Que, Ans and Sei choose which
        ' groups fill columns 0 to 3. False comes back when no file is chosen, when the first
        ' pattern finds nothing, or after a reported error.
        On Error GoTo L0
        Dim strTarget As String

        Dim strOpenFile As String = ""
        If blnOpenFileDialog Then
            strOpenFile = comCls1.pFileOpen("CSV", strOpenFilePath)
        Else
            strOpenFile = strOpenFilePath
        End If

        If strOpenFile = "" Then Return False

        ' The chosen path is handed back before reading, so the caller gets it even if the read
        ' then fails.
        strOpenFilePath = strOpenFile

        'ファイル読み込み
        Dim Reader As New StreamReader(strOpenFilePath, System.Text.Encoding.GetEncoding("Shift_Jis"))  'せっかく注意しても読み込むときにこれが抜けているとエラー
        strTarget = Reader.ReadToEnd()
        Reader.Close()

        'DataGridViewクリア
        DataGridView1.Rows.Clear()
        comCls1.dgvRemoveAll(DataGridView1)
        setGridViewColumns()

        Dim strRegPtnMondai As String = comCls1.GetIni("TXT", "TXT_TargetSep1", "", comCls1.pstrIniFilePath)
        Dim strRegPtnMondaiHd2 As String = comCls1.GetIni("TXT", "TXT_TargetSep2", "", comCls1.pstrIniFilePath)
        Dim intcntMondai = -1
        Dim intcntKaito = -1
        Dim intcntSeikai = -1
        ' Each index starts at -1, so a missing or non-numeric setting keeps it at -1 and its
        ' column is left alone below.
        Dim intKomokuNum1 = -1
        getNumFromIni("TXT", "TXT_TargetSep2_Hd1", -1, intKomokuNum1)
        getNumFromIni("TXT", "TXT_TargetSep2_Que", -1, intcntMondai)
        getNumFromIni("TXT", "TXT_TargetSep2_Ans", -1, intcntKaito)
        getNumFromIni("TXT", "TXT_TargetSep2_Sei", -1, intcntSeikai)

        Dim tmpDt As DataTable = RegTarget(strTarget, strRegPtnMondai)
        If tmpDt Is Nothing OrElse tmpDt.Rows.Count = 0 Then Return False
        For Row = 0 To tmpDt.Rows.Count - 1
            DataGridView1.Rows.Add()
            DataGridView1.Rows(Row).Cells(0).Value = tmpDt.Rows(Row)(1)
        Next
        tmpDt.Clear()
        For RowInRowWithHead = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(RowInRowWithHead).Cells(0).Value Is Nothing Then Continue For
            ' Only the first match of the second pattern inside each block is used; a block that
            ' does not match keeps its whole text in column 0.
            tmpDt = RegTarget(DataGridView1.Rows(RowInRowWithHead).Cells(0).Value, strRegPtnMondaiHd2)
            If tmpDt Is Nothing OrElse tmpDt.Rows.Count = 0 Then Continue For
            ' Column 0 is blanked first, so with no Hd1 setting it ends up empty rather than
            ' holding the block. Each group number must be below the match's group count,
            ' otherwise the error path reports it and main returns False.
            DataGridView1.Rows(RowInRowWithHead).Cells(0).Value = ""
            If intKomokuNum1 <> -1 Then DataGridView1.Rows(RowInRowWithHead).Cells(0).Value = tmpDt.Rows(0)(intKomokuNum1)
            If intcntMondai <> -1 Then DataGridView1.Rows(RowInRowWithHead).Cells(1).Value = tmpDt.Rows(0)(intcntMondai)
            If intcntKaito <> -1 Then DataGridView1.Rows(RowInRowWithHead).Cells(2).Value = tmpDt.Rows(0)(intcntKaito)
            If intcntSeikai <> -1 Then DataGridView1.Rows(RowInRowWithHead).Cells(3).Value = tmpDt.Rows(0)(intcntSeikai)
        Next

        Return True

L0:
        If Err.Number <> 0 Then MessageBox.Show(Err.Description) : Err.Clear()
    End Function

    ''' <summary>
    ''' Builds a table with one row per match whose group 1 is not empty, with cell 0 holding the
    ''' whole match and cell k holding group k. Columns are added as the groups require, and a
    ''' pattern with no capturing group yields no rows. For example, ^Q(\d+):(.*)$ on the line
    ''' Q1:abc gives one row Q1:abc, 1, abc. An invalid pattern is reported and Nothing is returned.
    ''' </summary>
    Public Shared Function RegTarget(strTarget As String, strRegTarget As String, Optional RegOption As RegexOptions = Nothing) As DataTable
        On Error GoTo L0
        ' RegexOptions.None equals Nothing, so passing None explicitly still gets IgnoreCase with
        ' Multiline, under which ^ and $ match at each line.
        If RegOption = Nothing Then
            RegOption = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        End If
        Dim r As New Regex(strRegTarget, RegOption)
        Dim m As Match = r.Match(strTarget)
        Dim ResultTable As New DataTable
        Dim Row As Integer = 0
        ResultTable.Columns.Add()
        While (m.Success)
            ' Skipped matches do not advance Row, so the filled rows stay contiguous.
            If m.Groups(1).Value = "" Then m = m.NextMatch() : Continue While
            ResultTable.Rows.Add()
            For cnt2 As Integer = 0 To m.Groups.Count - 1
                If Not cnt2 < ResultTable.Columns.Count Then ResultTable.Columns.Add()
                ResultTable.Rows(Row)(cnt2) = m.Groups(cnt2).Value
            Next
            Row += 1
            m = m.NextMatch()
        End While

        Return ResultTable
L0:
        If Err.Number <> 0 Then MessageBox.Show(Err.Description) : Err.Clear()
    End Function
    Public Sub Button1_Click(sender As Object, e As EventArgs, Optional intQueNo As Integer = -1) Handles Button1.Click
        ' With no current cell in Form1's grid there is no question to store into.
        If Form1.DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim strRtf As String
        ' comCls1.ConvTextFrRtf turns the box's content into the string that is stored in the grid
        ' cell.
        strRtf = comCls1.ConvTextFrRtf(Form1.RichTextBox1)

        Dim row As Integer = Form1.DataGridView1.CurrentCell.RowIndex
        ' Column 0 of Form1's current row holds a 1-based number, so 1 becomes grid row 0. An
        ' intQueNo other than -1 is already 0-based and wins.
        Dim intIndex As Integer = Form1.DataGridView1.Rows(row).Cells(0).Value - 1
        If intQueNo <> -1 Then intIndex = intQueNo
        DataGridView1.Rows(intIndex).Cells(comCls1.stcIndex_Form2Grid.Mondai).Value = strRtf
    End Sub
    Public Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        GridToRtfBox(comCls1.stcIndex_Form2Grid.Mondai)
    End Sub
    ''' <summary>
    ''' Same as Button1_Click but stores into the Kaisetu column; intQueNo, when not -1, is the
    ''' 0-based target row.
    ''' </summary>
    Public Sub Button3_Click(sender As Object, e As EventArgs, Optional intQueNo As Integer = -1) Handles Button3.Click
        If Form1.DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim strRtf As String
        strRtf = comCls1.ConvTextFrRtf(Form1.RichTextBox1)
        Dim row As Integer = Form1.DataGridView1.CurrentCell.RowIndex
        Dim intIndex As Integer = Form1.DataGridView1.Rows(row).Cells(0).Value - 1
        If intQueNo <> -1 Then intIndex = intQueNo
        DataGridView1.Rows(intIndex).Cells(comCls1.stcIndex_Form2Grid.Kaisetu).Value = strRtf

    End Sub
    Public Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        GridToRtfBox(comCls1.stcIndex_Form2Grid.Kaisetu)
    End Sub
    ''' <summary>
    ''' Shows, in Form1's rich text box, the indexOutTarget column of the Form2 row numbered by
    ''' Form1's current row; for example, the number 3 in column 0 reads Form2 row 2. An empty Form2
    ''' grid clears the box, and an empty Form1 grid falls back to row 0.
    ''' </summary>
    Public Sub GridToRtfBox(indexOutTarget As Integer)
        Dim row As Integer
        Dim indexOfTarget As Integer
        Dim strTargetOut As String = ""
        If DataGridView1.Rows.Count = 0 Then Form1.RichTextBox1.Text = "" : Exit Sub
        If Form1.DataGridView1.Rows.Count = 0 Then indexOfTarget = 0 : GoTo L0

        row = Form1.DataGridView1.CurrentCell.RowIndex
        indexOfTarget = Form1.DataGridView1.Rows(row).Cells(0).Value - 1
L0:
        strTargetOut = DataGridView1.Rows(indexOfTarget).Cells(indexOutTarget).Value
        ' In Visual Basic a Nothing value also compares equal to the empty string, so an unset
        ' cell leaves the box showing its previous content.
        If strTargetOut = "" Then Exit Sub
        comCls1.ConvRtfFrText(strTargetOut, Form1.RichTextBox1)
    End Sub
End Class
