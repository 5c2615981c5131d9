Imports System.IO
Imports ClassGeneWave

''' <summary>模擬地震波作成の共通データと共通処理</summary>
Public Module GeneWaveCom

    ''' <summary>作業中のデータ</summary>
    Public GeneWaveData As New ClsGeneWaveModel

    'フォームの表示位置
    Public FormPosX As Integer
    Public FormPosY As Integer

    ''' <summary>解析フォームを表示中</summary>
    Public FrmAnalysisFlag As Boolean

    ''' <summary>国土交通省の適合仕様の判定を使う(設定する所はない)</summary>
    Public Option_国土交通省の適合仕様 As Boolean = False

    'スプレッドの見出しの色
    Public HeaderBackColor As Color = SystemColors.Control
    Public HeaderForeColor As Color = SystemColors.ControlText

    'グラフの線の色
    Public SetXColor1 As Color = Color.Black
    Public SetXColor2 As Color = Color.Green
    Public SetXColor3 As Color = Color.Brown

    ''' <summary>クリップボードの表(行は CRLF、列はタブ区切り)</summary>
    Public ClipBoardText As New ClsClipBoardText

    ''' <summary>
    ''' Rows holds one string array per line, and a row may have fewer than ColCount cells.
    ''' </summary>
    Public Class ClsClipBoardText
        Public RowCount As Integer
        Public ColCount As Integer
        Private Rows As New List(Of String())

        Public Sub SetText(ByVal text As String)
            Rows.Clear()
            ColCount = 0
            ' Example: a, tab, b, CRLF, c, CRLF splits into three lines, the last empty and
            ' removed below, giving RowCount 2 and ColCount 2. Empty text gives one row with one
            ' empty cell.
            For Each line As String In Split(text, vbCrLf)
                Rows.Add(Split(line, vbTab))
                If Rows(Rows.Count - 1).Length > ColCount Then ColCount = Rows(Rows.Count - 1).Length
            Next
            '末尾の改行の後は行にしない
            If Rows.Count > 0 AndAlso text.EndsWith(vbCrLf) Then Rows.RemoveAt(Rows.Count - 1)
            RowCount = Rows.Count
        End Sub

        Public Function Str(ByVal row As Integer, ByVal col As Integer) As String
            ' row must be below RowCount; cells past the end of a short row read as "".
            If col < Rows(row).Length Then Return Rows(row)(col)
            Return ""
        End Function
    End Class

    ''' <summary>波形ファイルを開くダイアログの既定フォルダ</summary>
    Public ReadOnly Property TableFolderWave() As String
        Get
            ' The "Wave" folder under the application folder; it is not created here.
            Return Path.Combine(CStr(Common.GetMe.GetAppDirectory()), "Wave")
        End Get
    End Property

    Public Function getFormPointX(ByVal form As Form) As Integer
        Return form.Left
    End Function

    Public Function getFormPointY(ByVal form As Form) As Integer
        Return form.Top
    End Function

    ''' <summary>パスのフォルダ(空のパスは例外)</summary>
    Public Function Av2GeneWaveDataFilePath(ByVal filePath As String) As String
        If filePath = "" Then Throw New ArgumentException("ファイル名がありません")
        Return Path.GetDirectoryName(filePath)
    End Function

    ''' <summary>現在の Err の内容を時刻と共にログファイルに追記する</summary>
    Public Sub OutputLogWrite()
        Try
            ' Err holds the last error raised in the running code, and a Catch block such as the
            ' one in SaveGeneWaveData sets it.
            Dim dirPath As String = CStr(Common.GetMe.GetAppDirectory())
            ' CreateDirectory does nothing if the folder already exists.
            Directory.CreateDirectory(dirPath)
            ' Each call appends one line: the time, the error number and the description.
            File.AppendAllText(Path.Combine(dirPath, "ErrorLog.txt"),
                               Av2Str(Format(Now, "yyyy/MM/dd HH:mm:ss"), " ", CStr(Err.Number), " ", Err.Description, vbCrLf))
        Catch ex As Exception
            'ログが書けなくても処理は続ける
        End Try
    End Sub

    ''' <summary>
    ''' Av2Str and Av2 both just join their arguments in order.
    ''' </summary>
    Public Function Av2Str(ByVal ParamArray texts() As String) As String
        Return String.Concat(texts)
    End Function

    Public Function Av2(ByVal ParamArray texts() As String) As String
        Return String.Concat(texts)
    End Function

    Public Function StrRight(ByVal text As String, ByVal length As Integer) As String
        ' Strings.Right returns the whole text when length exceeds it.
        Return Strings.Right(text, length)
    End Function

    ''' <summary>カンマ区切りの行を配列に入れる</summary>
    Public Sub CutCSVline(ByVal line As String, ByVal data() As String)
        ' Only as many values as fit in both arrays are copied. Extra items are dropped, and
        ' unfilled slots keep what they held.
        Dim items() As String = line.Split(","c)
        For i As Integer = 0 To Math.Min(items.Length, data.Length) - 1
            data(i) = items(i)
        Next i
    End Sub

    ''' <summary>列幅の文字列から幅を得る</summary>
    Public Function GetSizeOfWidth(ByVal text As String) As Integer
        ' Val reads the leading number, so "120" gives 120 and text without a leading number gives
        ' 0.
        Return CInt(Val(text))
    End Function

    Public Sub SetVariableFarpointWidth(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal width As Integer)
        spread.Width = width
    End Sub

    ''' <summary>データファイルに保存する(ShowMessage:結果を表示する)</summary>
    Public Sub SaveGeneWaveData(ByVal ShowMessage As Boolean)
        ' Errors are shown and logged but not rethrown, so callers do not learn that saving
        ' failed.
        Try
            GeneWaveData.SaveDataFile()
            If ShowMessage Then MsgBox(Av2Str("ファイル名=", GeneWaveData.DataFilePath, vbCrLf & "保存しました"))
        Catch ex As Exception
            MsgBox(Av2("データファイル保存中にエラーが発生しました", vbCrLf & "ERROR! ->", ex.Message))
            Call OutputLogWrite()
        End Try
    End Sub

    ''' <summary>クリップボードのテキストを ClipBoardText に入れる</summary>
    Public Sub ClipBoardGetText()
        ' With no text on the clipboard, GetText returns "", which SetText turns into one empty
        ' row.
        ClipBoardText.SetText(Clipboard.GetText())
    End Sub

End Module
