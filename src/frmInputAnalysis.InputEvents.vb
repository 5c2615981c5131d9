' Handles the form's input events: loading a waveform file, building the wave, editing the target
' spectrum grid, drawing the solved acceleration, velocity and displacement, printing, and saving
' the result. A loaded file is split into lines in GeneWaveData.InputData.WaveLine. It is then
' built at once if CheckKNETandKiKnet accepts it; otherwise the text-format settings are shown and
' Button8 builds the wave later. The spectrum grid Sheet1 and InputData.SpectrumData are kept in
' step in both directions: DispTargetSpectrum fills the grid from the model, and SetTargetSpectrum
' re-reads it on every grid change. The three drawing routines and the save routine all read
' GeneWaveData.SolveData, sampling each series at StepTime intervals. DataChangeFlag,
' DelimitChanging, TrifunacFlag and frmLoadingFlag are form-wide state that these handlers set or
' check.
Imports System.IO
Imports ClassGeneWave.ClsGeneWaveModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form


#Region "負荷入力値設定イベント処理"

    '********************************************************************************
    '   負荷入力値設定イベント処理
    '
    '   Button7_Click
    '   Button8_Click
    '   CheckBoxDelimit_CheckedChanged
    '   Label25_TextChanged
    '   Button11_Click
    '   Sheet1_Change
    '   TrifunacCheckBox_CheckChanged
    '   RandDamping_Click
    '   UniformDuration_Click
    '   DataPrint_Click
    '   SolveDataSave_Click
    '
    '********************************************************************************

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, Button7.Click
        Dim tmppath As String
        Dim dataPathMem As String
        Dim dataFileNameMem As String
        Dim StrWaveLine As String()
        Dim FileWaveLine As String
        Dim WaveLineCount, WaveLineNo As Long

        Dim WaveOpenDialog As New OpenFileDialog

        ' SetWaveData runs here, before the dialog opens, and again in the general-data branch
        ' after the file's header has been applied to the form.
        SetWaveData()

        ' Label25 holds the path of the last loaded file and is used as the dialog's file name;
        ' the directory derived from it is the starting folder. If deriving it throws, for example
        ' on an unusable path, TableFolderWave is used instead and the error is logged.
        dataPathMem = Me.Label25.Text
        Try
            dataFileNameMem = Av2GeneWaveDataFilePath(dataPathMem)
        Catch ex As Exception
            dataFileNameMem = TableFolderWave
            Call OutputLogWrite()
        End Try

        With WaveOpenDialog
            .FileName = dataPathMem
            .InitialDirectory = dataFileNameMem

            .Filter = "波形ファイル(*.acc)|*.acc|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .Title = "開くファイルを選択してください"
            .RestoreDirectory = True
            .CheckFileExists = True             '存在しないファイルの名前が指定されたとき警告メッセージを表示
            .CheckPathExists = True             '存在しないパスが指定されたとき警告メッセージを表示する
        End With

        ' On Cancel nothing is read and the model is untouched, but DataChangeFlag is still set at
        ' the end of the handler.
        If WaveOpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmppath = WaveOpenDialog.FileName
            Try
                Dim sr As New IO.StreamReader(tmppath)
                FileWaveLine = sr.ReadToEnd()   '最後まで読み込む
                sr.Close()

                ' CRLF is first collapsed to LF so that the split below yields one entry per line
                ' instead of an extra empty entry between CR and LF. Example: "a\r\nb\r\n" becomes
                ' "a\nb\n" and splits into {"a","b",""}. A lone CR also ends a line.
                FileWaveLine = Replace(FileWaveLine, vbCrLf, vbLf)
                StrWaveLine = FileWaveLine.Split(New Char() {ControlChars.Cr, ControlChars.Lf})

                With GeneWaveData.InputData
                    .WaveLine.Clear()

                    ' The line list is replaced wholesale. WaveLineCount is the last index here,
                    ' not the count.
                    WaveLineCount = StrWaveLine.Count - 1
                    For WaveLineNo = 0 To WaveLineCount
                        .WaveLine.Add(StrWaveLine(WaveLineNo))
                    Next

                    '最終行に空白があれば削除する
                    Do
                        ' Blank trailing lines are removed one at a time from the end until a
                        ' non-blank line is found, which drops the empty entry left by the final
                        ' newline. A file of only blank lines empties the list, and the next index
                        ' of -1 throws into the Catch below, which shows the message and logs.
                        WaveLineCount = .WaveLine.Count
                        If Trim(.WaveLine(WaveLineCount - 1)) = "" Then .WaveLine.RemoveAt(WaveLineCount - 1) Else Exit Do
                    Loop
                End With

                'Mod 2023/04/27 V2.4.0.1 挙動改善
                If GeneWaveData.CheckKNETandKiKnet() Then
                    'KNET,KiKNETデータ
                    Me.RadioButton4.Checked = False
                    ' K-NET/KiK-net data: the wave is built straight from the loaded lines and
                    ' flagged ready, and both format radio buttons are hidden so the detected
                    ' format cannot be switched.
                    Me.RadioButton5.Checked = True

                    Me.RadioButton4.Visible = False
                    Me.RadioButton5.Visible = False

                    GeneWaveData.makeWaveDataFromKnet()
                    GeneWaveData.InputData.WaveDataFlag = True
                    Call Me.DispWaveData()
                Else
                    '一般データ
                    Me.RadioButton4.Checked = True     'テキスト入力

                    Me.RadioButton5.Checked = False    'KNET,KiKNETデータ

                    ' General text data: the format group boxes are enabled and the previous wave
                    ' picture is cleared. WaveDataFlag stays False until Button8 builds the wave
                    ' from these settings.
                    Me.RadioButton4.Visible = False
                    Me.RadioButton5.Visible = False

                    Me.GroupBox9.Enabled = True
                    Me.GroupBox14.Enabled = True

                    Me.PictureBox1.Image = Nothing

                    ' Order matters: the text-format screen is set up first, the header can then
                    ' overwrite its fields, and only after that are the values stored with
                    ' SetWaveData.
                    Call Me.DispWaveTextData()                      '波形データ設定画面の設定
                    Call Me.setWaveFileInfoFromHeader()             'ヘッダーから情報を設定(mod 2015/01/30)
                    Call Me.SetWaveData()                       'テキストボックス
                    GeneWaveData.InputData.WaveDataFlag = False

                End If
                ' The file name is stored only after a successful load. Setting Label25 raises
                ' Label25_TextChanged, which enables Button7.
                GeneWaveData.InputData.WaveFileName = tmppath   'ファイル名
                Me.Label25.Text = tmppath                       'ファイル名
            Catch ex As Exception
                MsgBox("読み込み中にエラーが発生しました" & vbCrLf & ex.Message)
                Call OutputLogWrite()
            End Try
        End If
        ' Set on every exit path, including Cancel and a failed read.
        Me.DataChangeFlag = True
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' CheckBox12 is the fixed-width format: only then are values per line (TextBox18) and
        ' digits per value (TextBox23) required to be positive. Focus is moved to the first
        ' failing box and nothing is built.
        If Me.CheckBox12.Checked Then                               '区切り
            If ChgDb(Me.TextBox18.Text) <= 0 Then
                MsgBox("１行のデータ数は、１以上です" & vbCrLf &
                       "データ形式を確認してください")
                Me.TextBox18.Focus()
                Exit Sub
            End If
            If ChgDb(Me.TextBox23.Text) <= 0 Then
                MsgBox("１データの桁数は、１以上です" & vbCrLf &
                       "データ形式を確認してください")
                Me.TextBox23.Focus()
                Exit Sub
            End If
        End If
        ' The time step is checked for every format; a zero or negative step stops the build.
        If ChgDb(Me.TextBox21.Text) <= 0 Then                       '時間間隔
            MsgBox("時間間隔が、0.00(Sec)です" & vbCrLf &
                   "波形データの時間間隔を確認してください")
            Me.TextBox21.Focus()
            Exit Sub
        End If

        ' Sequence: validation, SetWaveData, build by the detected format, flag the wave as ready,
        ' redraw. DataChangeFlag is set only when validation passed.
        Me.SetWaveData()

        If GeneWaveData.CheckKNETandKiKnet Then
            Call GeneWaveData.makeWaveDataFromKnet()
        Else
            Call GeneWaveData.makeWaveDataFromFree()
        End If

        GeneWaveData.InputData.WaveDataFlag = True
        Call Me.DispWaveData()
        Me.DataChangeFlag = True
    End Sub

    ''' <summary>
    ''' The four boxes select the data delimiter format (only CheckBox12 is named in the code's own
    ''' comment).
    ''' </summary>
    Public Sub CheckBoxDelimit_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged, CheckBox12.CheckedChanged
        ' Setting Checked below raises this handler again for the other boxes; DelimitChanging
        ' blocks that re-entry so the four boxes act as one exclusive group.
        If Not DelimitChanging Then
            DelimitChanging = True

            ' The box that raised the event is forced back to Checked, even when the user just
            ' unchecked it, so exactly one of the four stays checked. sender.name is a late-bound
            ' call.
            Select Case sender.name
                Case "CheckBox9"
                    Me.CheckBox9.Checked = True
                    Me.CheckBox10.Checked = False
                    Me.CheckBox11.Checked = False
                    Me.CheckBox12.Checked = False
                Case "CheckBox10"
                    Me.CheckBox10.Checked = True
                    Me.CheckBox9.Checked = False
                    Me.CheckBox11.Checked = False
                    Me.CheckBox12.Checked = False
                Case "CheckBox11"
                    Me.CheckBox11.Checked = True
                    Me.CheckBox9.Checked = False
                    Me.CheckBox10.Checked = False
                    Me.CheckBox12.Checked = False
                Case "CheckBox12"
                    Me.CheckBox12.Checked = True
                    Me.CheckBox9.Checked = False
                    Me.CheckBox10.Checked = False
                    Me.CheckBox11.Checked = False
            End Select

            ' Only CheckBox12 shows the values-per-line and digit-count fields. These are the same
            ' fields Button8 validates when CheckBox12 is checked.
            Select Case sender.name
                Case "CheckBox9", "CheckBox10", "CheckBox11"
                    Me.Label27.Visible = False
                    Me.Label59.Visible = False
                    Me.TextBox18.Visible = False
                    Me.TextBox23.Visible = False
                Case "CheckBox12"
                    Me.Label27.Visible = True
                    Me.Label59.Visible = True
                    Me.TextBox18.Visible = True
                    Me.TextBox23.Visible = True
            End Select
            ' The guard is cleared only after all the Checked changes above have finished raising
            ' their events.
            DelimitChanging = False
        End If
    End Sub

    Private Sub Label25_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label25.TextChanged
        ' Button7 is enabled once a file path is shown. Clearing the label does not disable it
        ' again.
        If Me.Label25.Text <> "" Then
            Me.Button7.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the model into the form: title, damping ratio, duration and the spectrum rows, then
    ''' redraws the spectrum. The duration is TimeStep × DataNum; for example, 0.01 s × 4096 gives
    ''' 40.96 s.
    ''' </summary>
    Public Sub DispTargetSpectrum(ByVal newTargetFile As Boolean)
        '目標スペクトルの存在する行数を取得
        Dim i As Integer

        Me.TextBox1.Text = GeneWaveData.InputData.Title
        Me.TextBox22.Text = MathLib.ChgSng(GeneWaveData.InputData.DampingRatio)
        Me.TextBox24.Text = MathLib.ChgSng(GeneWaveData.InputData.TimeStep * GeneWaveData.InputData.DataNum)

        Call Me.SetInputMap_Fs1()

        ' With newTargetFile True the grid is reset and re-laid out before filling. With False the
        ' rows are overwritten in place, and grid rows beyond SpectrumData.Count keep their old
        ' text.
        If newTargetFile Then Call Me.InitDispTargetSpectrum()

        For i = 0 To GeneWaveData.InputData.SpectrumData.Count - 1
            Me.Sheet1.Cells(i, 0).Text = MathLib.ChgStr(GeneWaveData.InputData.SpectrumData(i).CycleTime)
            Me.Sheet1.Cells(i, 1).Text = MathLib.ChgStr(GeneWaveData.InputData.SpectrumData(i).SpectrumValue)
        Next i
        Call Me.DrawSpectrumFunction()
    End Sub

    ''' <summary>
    ''' Rebuilds InputData.SpectrumData and the damping ratio from the grid. It does nothing while
    ''' frmLoadingFlag is set, so a half-built grid during form load cannot overwrite the model.
    ''' </summary>
    Public Sub SetTargetSpectrum()
        Dim CntA As Integer
        If Me.frmLoadingFlag Then
            '読み込み中
        Else
            GeneWaveData.InputData.DampingRatio = MathLib.ChgDb(Me.TextBox22.Text)

            ' The list is cleared and refilled, so the model always mirrors the grid's leading
            ' valid rows.
            GeneWaveData.InputData.SpectrumData.Clear()

            For CntA = 0 To Me.MaxRowCount - 1
                Dim cls As New ClsTargetSpectrum

                cls.CycleTime = MathLib.ChgDb(Me.Sheet1.Cells(CntA, 0).Text)
                cls.SpectrumValue = MathLib.ChgDb(Me.Sheet1.Cells(CntA, 1).Text)

                ' Reading stops at the first row whose period or value is not positive, so rows
                ' after a gap are dropped. For example, with rows 0–2 valid and row 3 holding
                ' period 0, only three entries are kept even if row 4 is filled.
                If cls.CycleTime <= 0 Or cls.SpectrumValue <= 0 Then
                    Exit For
                End If
                GeneWaveData.InputData.SpectrumData.Add(cls)
            Next CntA
        End If
    End Sub

    ''' <summary>
    ''' Lays out the two-column spectrum grid: two header rows, MaxRowCount data rows, column
    ''' widths, the control width and the edit behaviour. Sheet1.Reset clears any previous cell
    ''' text.
    ''' </summary>
    Private Sub InitDispTargetSpectrum()
        ' Entry 0 is the width source for the two columns; entries 1 and 2 are the two header
        ' rows, split by CutCSVline into DispData.
        Dim DispTitle() As String = {"80,90", "周　期,スペクトル値", "(sec) ,(cm/s)      "}
        Dim DispData(20) As String
        Dim ColCount As Integer = 2

        Dim DataTotalWidth As Integer

        'スペクトラムFPの初期化
        Me.Sheet1.Reset()
        '
        Me.Sheet1.ColumnHeaderRowCount = 2
        Me.Sheet1.ColumnCount = ColCount
        Me.Sheet1.RowCount = Me.MaxRowCount

        '変数を定義
        Dim FpFont As Font
        Dim FpFontH1 As Font
        Dim FpFontH2 As Font

        'スペクトラムFPのフォント作成
        FpFont = Me.Fs1.Font
        FpFontH1 = New Font(FpFont.FontFamily, 10, FpFont.Style)
        FpFontH2 = New Font(FpFont.FontFamily, 8, FpFont.Style)
        '見出しの設定
        Dim ColNo As Integer
        Dim RowNo As Integer
        ' Title rows 1 and 2 map to header rows 0 and 1, and columns 1..ColCount map to header
        ' columns 0..ColCount-1.
        For RowNo = 1 To 2
            '見出しの分割
            CutCSVline(DispTitle(RowNo), DispData)
            '見出しの設定
            For ColNo = 1 To ColCount
                Me.Sheet1.ColumnHeader.Cells(RowNo - 1, ColNo - 1).BackColor = HeaderBackColor
                Me.Sheet1.ColumnHeader.Cells(RowNo - 1, ColNo - 1).ForeColor = HeaderForeColor
                Me.Sheet1.ColumnHeader.Cells(RowNo - 1, ColNo - 1).Text = DispData(ColNo - 1)
                If RowNo = 4 Then
                    Me.Sheet1.ColumnHeader.Cells(RowNo - 1, ColNo - 1).Font = FpFontH2
                End If
            Next ColNo
        Next RowNo

        '行幅計算用
        DataTotalWidth = 0

        'デフォルトの値(行列数)を設定
        CutCSVline(DispTitle(0), DispData)
        Me.Sheet1.ColumnHeader.Columns(0 - 1).Width = 20

        ' The control width starts at 60 and adds each column's measured width. Each column itself
        ' is one unit wider than its measure. The total is capped so the grid plus twice
        ' RowHeaderColumnSpan fits inside TabPage3.
        DataTotalWidth = 60

        For ColNo = 0 To ColCount - 1
            Me.Sheet1.Columns(ColNo).Width = GetSizeOfWidth(DispData(ColNo)) + 1
            DataTotalWidth = DataTotalWidth + GetSizeOfWidth(DispData(ColNo))
        Next ColNo

        '行の高さ調整
        Me.Sheet1.Rows.Default.Height = 20

        'スペクトラムFPの幅を計算
        If (DataTotalWidth + Me.Fs1.RowHeaderColumnSpan * 2) > Me.TabPage3.Width Then
            '表示幅が越えた場合
            DataTotalWidth = Me.TabPage3.Width - Me.Fs1.RowHeaderColumnSpan * 2
        End If

        'スペクトラムFPの幅と高さを設定
        Call SetVariableFarpointWidth(Me.Fs1, DataTotalWidth)

        'エディットモードの設定
        Me.Fs1.EditModePermanent = False             '編集モード固定機能
        ' Typing into a cell enters edit mode and replaces its content. Edit mode is not kept on
        ' permanently.
        Me.Fs1.EditModeReplace = True                  'キー入力で編集モードへ

        Me.Sheet1.OperationMode = OperationMode.Normal

        '
        Me.Sheet1.Columns.Default.Resizable = False       '列リサイズ
        Me.Sheet1.Rows.Default.Resizable = False         '行リサイズ

        Me.Sheet1.Protect = False 'すべてのセルの保護

        Dim CellPath As New TextCellType()
        CellPath.ReadOnly = True
        Dim CellData As New NumberCellType()
        CellData.DecimalPlaces = 3      '小数点以下
        Dim CellData2 As New NumberCellType()
        CellData2.DecimalPlaces = 4      '小数点以下

        Dim CellFunc As New NumberCellType()
        CellFunc.DecimalPlaces = 3      '小数点以下
        Dim CellFunc2 As New NumberCellType()
        CellFunc2.DecimalPlaces = 4      '小数点以下

        CellFunc.ReadOnly = True                         '読み込みのみ
        CellFunc2.ReadOnly = True
        '
        Dim RowCount As Long = Me.MaxRowCount
        ' Every data row gets the shared data colours, right alignment and focus, so both columns
        ' stay editable.
        For RowNo = 0 To RowCount - 1
            Me.Sheet1.Cells(RowNo, 0).BackColor = MathLib.SetDColor()
            Me.Sheet1.Cells(RowNo, 0).ForeColor = MathLib.SetFColor()
            Me.Sheet1.Cells(RowNo, 0).HorizontalAlignment = CellHorizontalAlignment.Right
            Me.Sheet1.Cells(RowNo, 0).CanFocus = True
            Me.Sheet1.Cells(RowNo, 1).BackColor = MathLib.SetDColor()
            Me.Sheet1.Cells(RowNo, 1).ForeColor = MathLib.SetFColor()
            Me.Sheet1.Cells(RowNo, 1).HorizontalAlignment = CellHorizontalAlignment.Right
            Me.Sheet1.Cells(RowNo, 1).CanFocus = True
        Next RowNo
    End Sub

    ''' <summary>
    ''' Re-runs Button8 with all its validation. DataChangeFlag is set here even when that
    ''' validation stops the build.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Button8.PerformClick()
        Me.DataChangeFlag = True
    End Sub


    ''' <summary>
    ''' Every grid edit re-reads the whole grid into the model and redraws the spectrum, so the
    ''' graph never lags the cells.
    ''' </summary>
    Private Sub Sheet1_Change(ByVal sender As Object, ByVal e As SheetViewEventArgs) Handles Fs1.Change
        Call SetTargetSpectrum()
        Call DrawSpectrumFunction()
    End Sub

    ''' <summary>
    ''' Plots SolveData.AccData against time in PictureBox4 and labels the absolute peak.
    ''' DrawVelFunction and DrawDisFunction repeat the same steps for the other two series.
    ''' </summary>
    Private Sub DrawAccFunction()
        'Graph描画
        Dim i As Integer = 0
        Dim Buf As String
        Dim GraWNXS As Double = 0       'グラフウィンドウY軸最小値
        Dim GraWNYS As Double = 0       'グラフウィンドウY軸最大値
        Dim GraWXXS As Double = 0       'グラフウィンドウX軸最小値
        Dim GraWXYS As Double = 0       'グラフウィンドウX軸最大値
        Dim Gbr_X As Double = 0         '　Line End X
        Dim Gbr_Y As Double = 0         '　Line End Y
        Dim GraMaxX As Double = 0       '　Max X
        Dim GraMaxY As Double = 0       '　Max Y
        Dim GraMinX As Double = 0       '　Min X
        Dim GraMinY As Double = 0       '　Min Y

        Dim GraPgr_X As Double = 0           '　Graph Position X
        Dim GraPgr_Y As Double = 0           '　Graph Position Y

        Dim GraWLine As Integer = 0

        Dim NKPixel As Integer

        Dim NKPixelY As Integer

        Dim GMaxData As Double

        '表示クラス
        Dim drgr As New ClassGraMod.ClsPicture

        '描画ピクチャーの設定と描画
        drgr.SetPicture(Me.PictureBox4, 0.0)

        With GeneWaveData.SolveData
            GraWLine = .AccData.Count

            ' The arrays are declared with upper bound GraWLine, so they hold one spare slot that
            ' is never filled or drawn.
            Dim cX(GraWLine) As Double
            Dim cY(GraWLine) As Double

            For i = 0 To GraWLine - 1
                cX(i) = .StepTime * i                        '時刻
                cY(i) = .AccData(i)                            '加速度
            Next i

            'グラフ軸設定
            '   座標データ　最大値、最小値
            GraMinX = 0.0
            ' The X minimum is fixed at 0, and the Y minimum and maximum both start at 0, so the
            ' plotted range always includes time zero and the zero line even if all samples are of
            ' one sign.
            GraMaxX = 0.0
            For i = 0 To GraWLine - 1    'X軸
                If cX(i) > GraMaxX Then GraMaxX = cX(i)
            Next i

            GraMinY = 0
            GraMaxY = 0
            For i = 0 To GraWLine - 1    'Y軸
                If cY(i) < GraMinY Then GraMinY = cY(i)
                If cY(i) > GraMaxY Then GraMaxY = cY(i)
            Next i

            ' The margin is 5% of the range truncated to a whole number. For example, time 0–40.95
            ' s gives 40, a margin of 2.0 and a window of -2.0 to 42.95. A range under 1 truncates
            ' to 0, leaving no margin on that axis.
            NKPixel = CInt(Fix((GraMaxX - GraMinX)))
            NKPixelY = CInt(Fix((GraMaxY - GraMinY)))

            GraWXXS = GraMinX - (NKPixel * 0.05)
            GraWXYS = GraMaxX + (NKPixel * 0.05)
            GraWNXS = GraMinY - (NKPixelY * 0.05)
            GraWNYS = GraMaxY + (NKPixelY * 0.05)

            'ウィンドウ軸設定
            drgr.Window(GraWXXS, GraWXYS, GraWNXS, GraWNYS)

            'グラフ軸設定
            drgr.LimitWindow(GraMinX, GraMaxX, GraMinY, GraMaxY)

            'ペンの設定
            drgr.SetPen(New System.Drawing.Pen(SetXColor1, 1))      'ﾌﾞﾗｯｸ

            ' Each segment joins sample i to i+1, so fewer than two samples draw nothing.
            For i = 0 To GraWLine - 2
                GraPgr_X = cX(i)
                GraPgr_Y = cY(i)
                Gbr_X = cX(i + 1)
                Gbr_Y = cY(i + 1)
                drgr.Line(GraPgr_X, GraPgr_Y, Gbr_X, Gbr_Y)
            Next i

            '最大値の表示をピクチャーに貼り付け
            GMaxData = GraMaxY
            ' The label shows the larger magnitude of the maximum and the minimum. For example,
            ' max 120 and min -150 give 150.00(gal).
            If GraMinY * (-1) > GMaxData Then GMaxData = GraMinY * (-1)

            Buf = GeneWaveCom.Av2Str("Acc.Max=", MathLib.FFormat(GMaxData, "##0.00(gal)"))
            GraPgr_X = GraMaxX
            GraPgr_Y = GraMaxY
            ' The peak label is anchored at the top-right data corner (GraMaxX, GraMaxY), not at
            ' the sample where the peak occurs.
            drgr.Text(GraPgr_X, GraPgr_Y, Buf, 10, 2, 0) 'マニュアル座標出力
        End With

        ' The drawing object is released after every draw, so each call starts a fresh picture.
        drgr.DisposePicture()
    End Sub

    ''' <summary>
    ''' Same steps as DrawAccFunction, using VelData, PictureBox5, SetXColor2 and a cm/s label.
    ''' </summary>
    Private Sub DrawVelFunction()

        'Graph描画
        Dim i As Integer = 0
        Dim Buf As String
        Dim GraWNXS As Double = 0       'グラフウィンドウY軸最小値
        Dim GraWNYS As Double = 0       'グラフウィンドウY軸最大値
        Dim GraWXXS As Double = 0       'グラフウィンドウX軸最小値
        Dim GraWXYS As Double = 0       'グラフウィンドウX軸最大値
        Dim Gbr_X As Double = 0         '　Line End X
        Dim Gbr_Y As Double = 0         '　Line End Y
        Dim GraMaxX As Double = 0       '　Max X
        Dim GraMaxY As Double = 0       '　Max Y
        Dim GraMinX As Double = 0       '　Min X
        Dim GraMinY As Double = 0       '　Min Y

        Dim GraPgr_X As Double = 0           '　Graph Position X
        Dim GraPgr_Y As Double = 0           '　Graph Position Y

        Dim GraWLine As Integer = 0

        Dim NKPixel As Integer

        Dim NKPixelY As Integer

        Dim GMaxData As Double

        '表示クラス
        Dim drgr As New ClassGraMod.ClsPicture

        '描画ピクチャーの設定と描画
        drgr.SetPicture(Me.PictureBox5, 0.0)

        With GeneWaveData.SolveData
            GraWLine = .VelData.Count
            Dim cX(GraWLine) As Double
            Dim cY(GraWLine) As Double

            For i = 0 To GraWLine - 1
                cX(i) = .StepTime * i                        '時刻
                cY(i) = .VelData(i)                            '速度
            Next i

            'グラフ軸設定
            '   座標データ　最大値、最小値
            GraMinX = 0.0
            GraMaxX = 0.0
            For i = 0 To GraWLine - 1    'X軸
                If cX(i) > GraMaxX Then GraMaxX = cX(i)
            Next i

            GraMinY = 0.0
            GraMaxY = 0.0
            For i = 0 To GraWLine - 1    'Y軸
                If cY(i) < GraMinY Then GraMinY = cY(i)
                If cY(i) > GraMaxY Then GraMaxY = cY(i)
            Next i

            ' Small velocity ranges (under 1 cm/s) truncate to a zero margin here.
            NKPixel = CInt(Fix((GraMaxX - GraMinX)))
            NKPixelY = CInt(Fix((GraMaxY - GraMinY)))

            GraWXXS = GraMinX - (NKPixel * 0.05)
            GraWXYS = GraMaxX + (NKPixel * 0.05)
            GraWNXS = GraMinY - (NKPixelY * 0.05)
            GraWNYS = GraMaxY + (NKPixelY * 0.05)

            'ウィンドウ軸設定
            drgr.Window(GraWXXS, GraWXYS, GraWNXS, GraWNYS)

            'グラフ軸設定
            drgr.LimitWindow(GraMinX, GraMaxX, GraMinY, GraMaxY)

            'ペンの設定
            drgr.SetPen(New System.Drawing.Pen(SetXColor2, 1))      'ｸﾞﾘｰﾝ

            For i = 0 To GraWLine - 2
                GraPgr_X = cX(i)
                GraPgr_Y = cY(i)
                Gbr_X = cX(i + 1)
                Gbr_Y = cY(i + 1)

                '線末座標を入力
                drgr.Line(GraPgr_X, GraPgr_Y, Gbr_X, Gbr_Y)
            Next i

            GMaxData = GraMaxY
            If GraMinY * (-1) > GMaxData Then GMaxData = GraMinY * (-1)

            Buf = GeneWaveCom.Av2Str("Vel.Max=", MathLib.FFormat(GMaxData, "##0.00(cm/s)"))

            GraPgr_X = GraMaxX
            GraPgr_Y = GraMaxY

            drgr.Text(GraPgr_X, GraPgr_Y, Buf, 10, 2, 0)
        End With

        drgr.DisposePicture()
    End Sub

    ''' <summary>
    ''' Same steps as DrawAccFunction, using DisData, PictureBox6, SetXColor3 and a cm label.
    ''' </summary>
    Private Sub DrawDisFunction()
        'Graph描画
        Dim i As Integer = 0
        Dim Buf As String
        Dim GraWNXS As Double = 0       'グラフウィンドウY軸最小値
        Dim GraWNYS As Double = 0       'グラフウィンドウY軸最大値
        Dim GraWXXS As Double = 0       'グラフウィンドウX軸最小値
        Dim GraWXYS As Double = 0       'グラフウィンドウX軸最大値
        Dim Gbr_X As Double = 0         '　Line End X
        Dim Gbr_Y As Double = 0         '　Line End Y
        Dim GraMaxX As Double = 0       '　Max X
        Dim GraMaxY As Double = 0       '　Max Y
        Dim GraMinX As Double = 0       '　Min X
        Dim GraMinY As Double = 0       '　Min Y

        Dim GraPgr_X As Double = 0           '　Graph Position X
        Dim GraPgr_Y As Double = 0           '　Graph Position Y

        Dim GraWLine As Integer = 0

        Dim nKPixel As Integer

        Dim nKPixelY As Integer

        Dim GMaxData As Double

        '表示クラス
        Dim drgr As New ClassGraMod.ClsPicture

        '描画ピクチャーの設定と描画
        drgr.SetPicture(Me.PictureBox6, 0.0)

        With GeneWaveData.SolveData
            GraWLine = .DisData.Count
            Dim cX(GraWLine) As Double
            Dim cY(GraWLine) As Double

            For i = 0 To GraWLine - 1
                cX(i) = .StepTime * i                        '時刻
                cY(i) = .DisData(i)                            '変位
            Next i

            'グラフ軸設定
            '   座標データ　最大値、最小値
            GraMinX = 0.0
            GraMaxX = 0.0
            For i = 0 To GraWLine - 1    'X軸
                If cX(i) > GraMaxX Then GraMaxX = cX(i)
            Next i

            GraMinY = 0.0
            GraMaxY = 0.0
            For i = 0 To GraWLine - 1    'Y軸
                If cY(i) < GraMinY Then GraMinY = cY(i)
                If cY(i) > GraMaxY Then GraMaxY = cY(i)
            Next i

            ' Displacements are often small; a range below 1 cm gives no margin around the curve.
            nKPixel = CInt(Fix((GraMaxX - GraMinX)))
            nKPixelY = CInt(Fix((GraMaxY - GraMinY)))

            GraWXXS = GraMinX - (nKPixel * 0.05)
            GraWXYS = GraMaxX + (nKPixel * 0.05)
            GraWNXS = GraMinY - (nKPixelY * 0.05)
            GraWNYS = GraMaxY + (nKPixelY * 0.05)

            'ウィンドウ軸設定
            drgr.Window(GraWXXS, GraWXYS, GraWNXS, GraWNYS)

            'グラフ軸設定
            drgr.LimitWindow(GraMinX, GraMaxX, GraMinY, GraMaxY)

            'ペンの設定
            drgr.SetPen(New System.Drawing.Pen(SetXColor3, 1))      'ﾌﾞﾗｳﾝ

            For i = 0 To GraWLine - 2
                GraPgr_X = cX(i)
                GraPgr_Y = cY(i)
                Gbr_X = cX(i + 1)
                Gbr_Y = cY(i + 1)
                drgr.Line(GraPgr_X, GraPgr_Y, Gbr_X, Gbr_Y)
            Next i

            '最大値の表示をピクチャーに貼り付け
            GMaxData = GraMaxY
            ' Peak magnitude, for example max 3.2 cm and min -4.1 cm give 4.10(cm).
            If GraMinY * (-1) > GMaxData Then
                GMaxData = GraMinY * (-1)
            End If
            Buf = GeneWaveCom.Av2Str("Dis.Max=", MathLib.FFormat(GMaxData, "##0.00(cm)"))
            GraPgr_X = GraMaxX
            GraPgr_Y = GraMaxY
            drgr.Text(GraPgr_X, GraPgr_Y, Buf, 10, 2, 0)
        End With
        drgr.DisposePicture()
    End Sub

    Private Sub TrifunacCheckBox_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        ' The flag is stored before the recalculation runs. Only the velocity and displacement
        ' graphs are redrawn afterwards; the acceleration graph is left as drawn.
        TrifunacFlag = CheckBox13.Checked
        Call GeneWaveData.RecalcGeneWaveResult()
        Call DrawVelFunction()
        Call DrawDisFunction()
    End Sub

    Private Sub RandDamping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandDamping.Click
        ' Mode 1 of DrawSolveSpectrumFunction; UniformDuration below uses mode 2.
        DrawSolveSpectrumFunction(1)
    End Sub

    Private Sub UniformDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UniformDuration.Click
        DrawSolveSpectrumFunction(2)
    End Sub

    Private Sub DataPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataPrint.Click
        ' The shared position is set 120 px right and below this form before the print form is
        ' created. That form has a manual start position and is shown modally, so this handler
        ' waits until it closes.
        FormPosX = getFormPointX(Me) + 120      'add 2014/11/14
        FormPosY = getFormPointY(Me) + 120

        Dim fm As New frmGeneWavePrint

        fm.StartPosition = FormStartPosition.Manual
        fm.FormBorderStyle = FormBorderStyle.FixedSingle

        fm.ShowDialog(Me)
    End Sub

    Private Sub SolveDataSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolveDataSave.Click
        Dim i As Long
        Dim j As Long
        '   ファイルパス・名・拡張子分割用
        Dim DataPathMem As String = GeneWaveData.DataFilePath
        Dim DataFileNameMem As String = GeneWaveData.DataPathName
        Dim InputFileName As String = GeneWaveData.DataFileName

        Dim sfd As New SaveFileDialog

        '   拡張子の除去
        Dim index As Integer
        ' If the name contains ".GEN", everything from ".GEN" onward is replaced. For example,
        ' "site.GEN" becomes "site(模擬地震波).Acc". InStr here is case-sensitive under the default
        ' compare mode, so ".gen" is left as is.
        If InStr(DataPathMem, ".GEN") > 0 Then
            index = InStr(DataPathMem, ".GEN")
            DataPathMem = Av2Str(Mid(DataPathMem, 1, index - 1), "(模擬地震波).Acc")
        End If

        With sfd
            .FileName = DataPathMem
            .InitialDirectory = DataFileNameMem

            .Filter = "模擬地震波ファイル(*.Acc)|*.Acc|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .Title = "保存先のファイルを選択してください"
            .RestoreDirectory = True  ' ユーザが前回 {現在のディレクトリ} を変更したとき、ダイアログを閉じる前に元のディレクトリに復元する
            .OverwritePrompt = True   ' 既に存在するファイル名を指定したとき警告する
            .CheckPathExists = True

        End With

        Dim lineVal As String

        If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim tmppath As String = sfd.FileName

            '   既存除去
            Try
                ' The existing file is deleted because the writer below opens in append mode.
                ' Without this step, saving over a file would add to its old content. If deletion
                ' fails, the save is abandoned.
                If File.Exists(tmppath) Then Kill(tmppath)
            Catch ex As Exception
                MsgBox(Av2("模擬地震波ファイルを削除出来ませんでした", vbCrLf & "ERROR! ->", ex.Message))
                Call OutputLogWrite()
                Exit Sub
            End Try

            Try
                ' Output is Shift_JIS text: the two header lines, then the acceleration values
                ' eight per line.
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

                Dim Writer As New StreamWriter(tmppath, True, enc)

                'ヘッダー書込み
                Writer.WriteLine(GeneWaveData.SolveData.Header1)
                Writer.WriteLine(GeneWaveData.SolveData.Header2)

                ' i steps through the start of each eight-value line; the Exit For ends the loop
                ' once i passes the last index. For example, 20 values give lines at i = 0, 8 and
                ' 16.
                For i = 0 To GeneWaveData.SolveData.AccData.Count + 10 Step 8
                    If i > GeneWaveData.SolveData.AccData.Count - 1 Then Exit For
                    lineVal = ""

                    For j = 0 To 7
                        Dim WJ As Long = i + j

                        ' A short last line is padded with 10-space fields to a full 80
                        ' characters. With 20 values, the third line holds 4 values and 4 blank
                        ' fields.
                        If WJ <= GeneWaveData.SolveData.AccData.Count - 1 Then
                            lineVal = Av2Str(lineVal, Me.FormatF102(GeneWaveData.SolveData.AccData(WJ)))
                        Else
                            lineVal = Av2Str(lineVal, "          ")
                        End If
                    Next
                    Writer.WriteLine(lineVal)
                Next i
                ' The confirmation is shown only after the writer closes successfully. On any
                ' write error the message names the exception and the result is logged.
                Writer.Close()
                MsgBox(Av2Str("ファイル名=", tmppath, vbCrLf & "保存しました"))
            Catch ex As Exception
                MsgBox(Av2("模擬地震波ファイル保存中にエラーが発生しました", vbCrLf & "ERROR! ->", ex.Message))
                Call OutputLogWrite()
                Exit Sub
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fixed-width field of 10 characters, right-aligned, two decimals. For example, 123.456
    ''' becomes "    123.46". Text longer than 10 characters loses its leftmost characters, so
    ''' -1234567.89 becomes "1234567.89".
    ''' </summary>
    Private Function FormatF102(ByVal value As Double) As String
        Return StrRight("          " & Format(value, "#0.00"), 10)
    End Function

#End Region


End Class
