Imports ClassGeneWave.ClsGeneWaveModel

Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

#Region "フォームの状態"
    ''' <summary>フォームの読込中</summary>
    Public frmLoadingFlag As Boolean
    ''' <summary>データが変更された</summary>
    Public DataChangeFlag As Boolean
    ''' <summary>CheckBox1・2 の切り替え中</summary>
    Public CheckChanging As Boolean
    ''' <summary>国土交通省の基盤スペクトル</summary>
    Public KokuSpectorum(14) As ClsTargetSpectrum
    ''' <summary>目標スペクトルの行数</summary>
    Public ReadOnly MaxRowCount As Integer = 100
    ''' <summary>CheckBox9～12 の切り替え中</summary>
    Private DelimitChanging As Boolean
#End Region

#Region "イベントの接続"
    ''' <summary>
    ''' FormLogic.FormLoad runs before the TextBox2 and TextBox3 handlers are attached, so any text
    ''' it puts into those boxes raises no handler. The two boxes have no Handles clause, so these
    ''' AddHandler lines are their only wiring; removing them silences both boxes.
    ''' </summary>
    Private Sub frmInputAnalysis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FormLogic.FormLoad(Me, sender, e)
        'TextBox2・3 の継続時間の計算は、両方に値が入ってから
        AddHandler TextBox2.TextChanged, AddressOf TextBox2_TextChanged
        AddHandler TextBox3.TextChanged, AddressOf TextBox3_TextChanged
    End Sub

    Private Sub frmInputAnalysis_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        FormLogic.FormClosed(Me, sender, e)
    End Sub

    ''' <summary>
    ''' The three radio buttons share one handler. Switching from one to another raises
    ''' CheckedChanged twice: once for the button being cleared and once for the one being set. The
    ''' logic receives sender to tell them apart.
    ''' </summary>
    Private Sub RadioButtonMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        FormLogic.RadioButtonMode_CheckedChanged(Me, sender, e)
    End Sub

    ''' <summary>
    ''' TextBox5 and TextBox8 each pass their change to FormLogic. FormLogic receives the whole
    ''' form, so it can reach the other box.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        FormLogic.CopyTextBox5ToTextBox8(Me, sender, e)
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.TextChanged
        FormLogic.CopyTextBox8ToTextBox5(Me, sender, e)
    End Sub

    ''' <summary>
    ''' CheckBox1 and CheckBox2 share one handler. The form-level CheckChanging flag is declared for
    ''' the time while these two boxes are being switched.
    ''' </summary>
    Private Sub CheckBoxLevel_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged
        FormLogic.CheckBoxLevel_CheckedChanged(Me, sender, e)
    End Sub

    Private Sub CheckBoxCondition_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged
        FormLogic.CheckBoxCondition_CheckedChanged(Me, sender, e)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        FormLogic.TextBox1_TextChanged(Me, sender, e)
    End Sub

    ''' <summary>
    ''' There is no Handles clause here. Load attaches this handler with AddHandler.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        FormLogic.TextBox2_TextChanged(Me, sender, e)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        FormLogic.TextBox3_TextChanged(Me, sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        InputAnalysisLogic.SaveButtonClick(Me, sender, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        InputAnalysisLogic.EndButtonClick(Me, sender, e)
    End Sub

    ''' <summary>
    ''' Selecting hands over a TabControlCancelEventArgs, so the logic can refuse the tab switch by
    ''' setting e.Cancel before the page changes.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        InputAnalysisLogic.TabSelecting(Me, sender, e)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        InputAnalysisLogic.TabSelectedIndexChanged(Me, sender, e)
    End Sub

    ''' <summary>
    ''' The Leave events of all four pages go to one save routine. It runs as the page being left
    ''' loses focus.
    ''' </summary>
    Private Sub TabPage_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage1.Leave, TabPage2.Leave, TabPage3.Leave, TabPage4.Leave
        InputAnalysisLogic.TabPageSaveEvent(Me, sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        InputAnalysisLogic.CopyMenuClick(Me, sender, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        InputAnalysisLogic.PasteMenuClick(Me, sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        InputAnalysisLogic.DeleteRowMenuClick(Me, sender, e)
    End Sub

    ''' <summary>
    ''' The menu's insert-row item goes to InputAnalysisLogic.InsertRowMenuClick. FsInsertLines,
    ''' further down, goes to PastLines.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        InputAnalysisLogic.InsertRowMenuClick(Me, sender, e)
    End Sub

    ''' <summary>タブの見出しを描く(FormLoad で OwnerDrawFixed にしている)</summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles TabControl1.DrawItem
        ' The selected tab is filled with the window colour and every other tab with the control
        ' colour, so the active page stands out.
        Dim back As Brush = SystemBrushes.Control
        If e.Index = Me.TabControl1.SelectedIndex Then back = SystemBrushes.Window
        e.Graphics.FillRectangle(back, e.Bounds)
        ' The StringFormat is created and disposed on each paint. The system and standard brushes
        ' are shared objects and are not disposed here.
        Using sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            e.Graphics.DrawString(Me.TabControl1.TabPages(e.Index).Text, Me.TabControl1.Font, Brushes.Black, e.Bounds, sf)
        End Using
    End Sub
#End Region

#Region "FormLogic・InputAnalysisLogic の呼び出し"
    Public Sub DispKeisanJyoken()
        FormLogic.DispKeisanJyoken(Me)
    End Sub

    Public Sub SetKeisanJyoken()
        FormLogic.SetKeisanJyoken(Me)
    End Sub

    Public Sub DispWaveData()
        FormLogic.DispWaveData(Me)
    End Sub

    Public Sub SetWaveData()
        FormLogic.SetWaveData(Me)
    End Sub

    Public Sub SaveActiveTabPage()
        InputAnalysisLogic.SaveActiveTabPage(Me)
    End Sub

    ''' <summary>
    ''' The public name differs from the routine it calls, SetSpreadInputMap. Search by the logic
    ''' name when tracing.
    ''' </summary>
    Public Sub SetInputMap_Fs1()
        InputAnalysisLogic.SetSpreadInputMap(Me)
    End Sub

    Public Sub FsCopyCells(ByVal FarSp As Object)
        InputAnalysisLogic.CopyCells(Me, FarSp)
    End Sub

    Public Sub FsPastCells(ByVal FarSp As Object)
        ' Paste goes to PastCellsKitei, not to a routine named after FsPastCells.
        InputAnalysisLogic.PastCellsKitei(Me, FarSp)
    End Sub

    Public Sub FsDeleteLines(ByVal FarSp As Object)
        InputAnalysisLogic.DeleteLines(Me, FarSp)
    End Sub

    Public Sub FsInsertLines(ByVal FarSp As Object)
        InputAnalysisLogic.PastLines(Me, FarSp)
    End Sub

    ''' <summary>
    ''' Both parameters are ByRef and are passed straight through, so any change the logic makes to
    ''' ClipboardText or FldDeliValue reaches the caller.
    ''' </summary>
    Public Function GetOneText(ByRef ClipboardText As String, ByRef FldDeliValue As String) As String
        Return InputAnalysisLogic.GetOneText(Me, ClipboardText, FldDeliValue)
    End Function

    Public Sub PastTextToSpreadSheet(ByVal SP As Object, ByVal SRow As Integer, ByVal SCol As Integer)
        InputAnalysisLogic.PastTextToSpreadSheet(Me, SP, SRow, SCol)
    End Sub
#End Region

#Region "計算実行"
    ''' <summary>
    ''' The order matters. Tab inputs and the target spectrum are copied into GeneWaveData before
    ''' CheckInputData validates them. Any nonzero result stops here, before the long calculation
    ''' under the wait cursor. Selecting TabPage4 raises TabControl1.Selecting, so the switch passes
    ''' through TabSelecting just like a click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        'タブの入力を取り込む
        Me.SetKeisanJyoken()
        Me.SetTargetSpectrum()
        If InputAnalysisLogic.CheckInputData(Me) <> 0 Then Exit Sub

        ' TrifunacFlag is taken from the input before the calculation. DispSolveData later shows
        ' it in CheckBox13.
        TrifunacFlag = GeneWaveData.InputData.TrifunacFlag
        Me.Cursor = Cursors.WaitCursor
        GeneWaveData.makeGeneWaveData()
        Me.Cursor = Cursors.Default

        Me.TabControl1.SelectTab("TabPage4")
        Me.DispSolveData()
    End Sub

    ''' <summary>計算結果タブの表示</summary>
    Public Sub DispSolveData()
        ' Ratios and error measures are shown to three decimals, and peak values and SI values to
        ' two.
        Dim sol As ClsSolveData = GeneWaveData.SolveData
        Me.TextBox25.Text = Format(sol.MinSpectralRatio, "0.000")
        Me.TextBox26.Text = Format(sol.ErrorStandardDeviation, "0.000")
        Me.TextBox27.Text = Format(sol.ErrorMean, "0.000")
        Me.TextBox28.Text = Format(sol.SIRatio, "0.000")
        Me.TextBox29.Text = Format(sol.KokudoError, "0.000")
        Me.TextBox30.Text = CStr(sol.IterationCount)
        Me.TextBox31.Text = Format(sol.MaxAcc, "0.00")
        Me.TextBox32.Text = Format(sol.MaxVel, "0.00")
        Me.TextBox33.Text = Format(sol.MaxDis, "0.00")
        Me.TextBox34.Text = Format(sol.SIValue, "0.00")
        Me.TextBox35.Text = Format(sol.TargetSIValue, "0.00")
        Me.TextBox36.Text = CStr(sol.StepTime)
        Me.TextBox37.Text = CStr(sol.AccData.Count)
        ' Duration is StepTime times the sample count, not count minus one. For example, 0.01 s
        ' and 4000 samples give 40.00.
        Me.TextBox38.Text = Format(sol.StepTime * sol.AccData.Count, "0.00")

        '判定する条件の OK/NG
        With GeneWaveData.InputData
            ' Minimum conditions pass with >= and maximum conditions with <=, so equality counts
            ' as OK. For example, an SI ratio of 0.98 against a ConditionValue of 0.98 shows OK. A
            ' row whose CheckFlag is off is left blank.
            DispJudge(Me.Label61, .MinSpectralRatio.CheckFlag, sol.MinSpectralRatio >= .MinSpectralRatio.ConditionValue)
            DispJudge(Me.Label62, .MaxErrorStandardDeviation.CheckFlag, sol.ErrorStandardDeviation <= .MaxErrorStandardDeviation.ConditionValue)
            DispJudge(Me.Label63, .MaxErrorMean.CheckFlag, sol.ErrorMean <= .MaxErrorMean.ConditionValue)
            DispJudge(Me.Label64, .MinSIvalue.CheckFlag, sol.SIRatio >= .MinSIvalue.ConditionValue)
            DispJudge(Me.Label65, .KokudoKotu.CheckFlag, sol.KokudoError <= .KokudoKotu.ConditionValue)
        End With

        Me.CheckBox13.Checked = TrifunacFlag
        Call DrawAccFunction()
        Call DrawVelFunction()
        Call DrawDisFunction()
        ' Mode 1 draws the target and the generated spectrum together. Mode 2 draws their ratio
        ' instead.
        Call DrawSolveSpectrumFunction(1)
    End Sub

    ''' <summary>
    ''' When the check is off, only the text is cleared. The colour from the last judgement stays,
    ''' but nothing is visible.
    ''' </summary>
    Private Sub DispJudge(ByVal lbl As Label, ByVal check As Boolean, ByVal ok As Boolean)
        If Not check Then
            lbl.Text = ""
        ElseIf ok Then
            lbl.Text = "OK"
            lbl.ForeColor = Color.Black
        Else
            lbl.Text = "NG"
            lbl.ForeColor = Color.Red
        End If
    End Sub
#End Region

#Region "既存波形"
    ''' <summary>波形ファイルのテキストを表示する</summary>
    Public Sub DispWaveTextData()
        ' Each WaveLine entry becomes one line in the multiline TextBox17.
        Me.TextBox17.Text = String.Join(vbCrLf, GeneWaveData.InputData.WaveLine)
    End Sub

    ''' <summary>先頭の数値でない行をヘッダーとして、ヘッダー行数・データ数・時間間隔を設定する</summary>
    Public Sub setWaveFileInfoFromHeader()
        ' Lines are header until the first line that splits on space, comma or tab into at least
        ' one token, all of which are numeric. Blank lines have no tokens, so they count as
        ' header.
        Dim HeadNum As Integer = 0
        Dim DataNum As Long = 0
        Dim Items() As String
        With GeneWaveData.InputData
            Do While HeadNum < .WaveLine.Count
                Items = .WaveLine(HeadNum).Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If Items.Length > 0 AndAlso Array.TrueForAll(Items, AddressOf IsNumeric) Then Exit Do
                '時間間隔は DT= などの後の数値
                Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(.WaveLine(HeadNum), "(DT|Δt|TIME ?STEP)[^0-9.]*([0-9.]+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' The first run of digits and dots after DT, Δt or TIME STEP is taken, ignoring
                ' case. For example, "DT= 0.01 sec" gives 0.01. A later matching header line
                ' overwrites an earlier one. With no match, TextBox21 keeps its text.
                If m.Success Then Me.TextBox21.Text = m.Groups(2).Value
                HeadNum += 1
            Loop
            ' DataNum counts values, not lines. For example, three data lines of 8 values give 24.
            ' If every line is header, HeadNum equals the line count and DataNum stays 0.
            For i As Integer = HeadNum To .WaveLine.Count - 1
                DataNum += .WaveLine(i).Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries).Length
            Next i
        End With
        Me.TextBox19.Text = CStr(HeadNum)
        Me.TextBox20.Text = CStr(DataNum)
    End Sub

    ''' <summary>既存波形のグラフ</summary>
    Public Sub DrawWaveFunction()
        Dim i As Integer
        ' The Y range starts at 0 on both sides, so the zero line is always inside the plot even
        ' for all-positive data.
        Dim GraMaxX As Double = 0
        Dim GraMaxY As Double = 0
        Dim GraMinY As Double = 0
        Dim drgr As New ClassGraMod.ClsPicture

        drgr.SetPicture(Me.PictureBox1, 0.0)
        With GeneWaveData.InputData
            ' X ends at the time of the last sample. For example, a step of 0.01 with 4001 samples
            ' gives 40.0.
            GraMaxX = .WaveTimeStep * (.WaveData.Count - 1)
            For i = 0 To .WaveData.Count - 1
                If .WaveData(i) < GraMinY Then GraMinY = .WaveData(i)
                If .WaveData(i) > GraMaxY Then GraMaxY = .WaveData(i)
            Next i

            ' The window adds a 5% margin on every side. LimitWindow is then set to the bare data
            ' range.
            drgr.Window(-GraMaxX * 0.05, GraMaxX * 1.05, GraMinY - (GraMaxY - GraMinY) * 0.05, GraMaxY + (GraMaxY - GraMinY) * 0.05)
            drgr.LimitWindow(0, GraMaxX, GraMinY, GraMaxY)
            drgr.SetPen(New System.Drawing.Pen(SetXColor1, 1))
            ' Segments join consecutive samples, so the loop stops one short of the last index.
            For i = 0 To .WaveData.Count - 2
                drgr.Line(.WaveTimeStep * i, .WaveData(i), .WaveTimeStep * (i + 1), .WaveData(i + 1))
            Next i
            ' The label shows the larger magnitude of the extremes. For example, max 250 and min
            ' −310 give 310.00(gal).
            drgr.Text(GraMaxX, GraMaxY, GeneWaveCom.Av2Str("Acc.Max=", MathLib.FFormat(Math.Max(GraMaxY, -GraMinY), "##0.00(gal)")), 10, 2, 0)
        End With
        drgr.DisposePicture()
    End Sub
#End Region

#Region "スペクトルのグラフ"
    ''' <summary>目標スペクトル(両対数)</summary>
    Public Sub DrawSpectrumFunction()
        Dim cX As New List(Of Double)
        Dim cY As New List(Of Double)
        ' Points are taken in SpectrumData order. DrawLogGraph joins them in that order, so the
        ' list should run by period.
        For Each sp As ClsTargetSpectrum In GeneWaveData.InputData.SpectrumData
            cX.Add(sp.CycleTime)
            cY.Add(sp.SpectrumValue)
        Next
        DrawLogGraph(Me.PictureBox2, cX, {cY}, {New Pen(SetXColor1, 2)}, True, "目標スペクトル pSv(cm/s)")
    End Sub

    ''' <summary>作成波のスペクトル(1:作成波と目標、2:スペクトル比)</summary>
    Public Sub DrawSolveSpectrumFunction(ByVal mode As Integer)
        With GeneWaveData.SolveData
            If mode = 1 Then
                DrawLogGraph(Me.PictureBox3, .CycleTime, {.TargetValue, .SpectrumValue}, {New Pen(SetXColor1, 1), New Pen(Color.Red, 1)}, True, "pSv(cm/s) 黒:目標 赤:作成波")
            Else
                Dim ratio As New List(Of Double)
                For j As Integer = 0 To .CycleTime.Count - 1
                    ' The ratio is generated over target at each period; for example, 95/100 gives
                    ' 0.95. It is drawn on a linear axis with a reference line at 1.0.
                    ratio.Add(.SpectrumValue(j) / .TargetValue(j))
                Next j
                DrawLogGraph(Me.PictureBox3, .CycleTime, {ratio}, {New Pen(Color.Red, 1)}, False, "スペクトル比(作成波/目標)")
            End If
        End With
    End Sub

    ''' <summary>周期を対数軸にしたグラフ(logY:縦軸も対数)</summary>
    Private Sub DrawLogGraph(ByVal pic As PictureBox, ByVal cX As List(Of Double), ByVal cY() As List(Of Double), ByVal pens() As Pen, ByVal logY As Boolean, ByVal title As String)
        ' The defaults (10^-2 to 10^2 across, 10^0 to 10^3 up) apply only when cX is empty. All X
        ' values, and with logY all Y values, must be positive for Log10 to give finite positions.
        Dim drgr As New ClassGraMod.ClsPicture
        Dim XMin As Double = -2
        Dim XMax As Double = 2
        Dim YMin As Double = 0
        Dim YMax As Double = 3
        Dim i, j As Integer

        '軸の範囲(対数はデケード単位)
        If cX.Count > 0 Then
            ' Axes snap to whole decades and span at least one. For example, periods 0.02 to 5
            ' have logs −1.70 and 0.70, giving XMin −2 and XMax 1.
            XMin = Math.Floor(Math.Log10(cX.Min()))
            XMax = Math.Max(Math.Ceiling(Math.Log10(cX.Max())), XMin + 1)
            If logY Then
                YMin = Math.Floor(Math.Log10(cY.Min(Function(c) c.Min())))
                YMax = Math.Max(Math.Ceiling(Math.Log10(cY.Max(Function(c) c.Max()))), YMin + 1)
            Else
                ' For a linear Y axis, the top is 10% above the largest value but never below 1.5.
                ' A peak of 1.2 gives 1.5, and a peak of 2.0 gives 2.2.
                YMax = Math.Max(1.5, cY.Max(Function(c) c.Max()) * 1.1)
            End If
        End If

        drgr.SetPicture(pic, 30.0)
        drgr.Window(XMin, XMax, YMin, YMax)
        For i = CInt(XMin) To CInt(XMax)
            ' Labels are powers of ten, so i = −2 prints 0.01.
            drgr.Text(i, YMin, CStr(10 ^ i), 8, 1, 0)
        Next i
        If logY Then
            '下端の目盛は横軸の数値と重なるので書かない
            For i = CInt(YMin) + 1 To CInt(YMax)
                drgr.Text(XMin, i, CStr(10 ^ i), 8, 2, 0)
            Next i
        Else
            drgr.Text(XMin, 1, "1.0", 8, 2, 0)
        End If
        drgr.LimitWindow(XMin, XMax, YMin, YMax)

        '目盛線
        drgr.SetPen(New Pen(Color.LightGray, 1))
        For i = CInt(XMin) To CInt(XMax)
            drgr.Line(i, YMin, i, YMax)
        Next i
        If logY Then
            For i = CInt(YMin) To CInt(YMax)
                drgr.Line(XMin, i, XMax, i)
            Next i
        Else
            drgr.Line(XMin, 1, XMax, 1)
        End If

        ' pens must hold at least as many entries as cY. Every series is indexed by cX's count, so
        ' each must be at least as long as cX.
        For j = 0 To cY.Length - 1
            drgr.SetPen(pens(j))
            For i = 0 To cX.Count - 2
                drgr.Line(Math.Log10(cX(i)), GraphY(cY(j)(i), logY), Math.Log10(cX(i + 1)), GraphY(cY(j)(i + 1), logY))
            Next i
        Next j
        ' The title is anchored at the top-right corner of the window.
        drgr.Text(XMax, YMax, title, 9, 2, 0)
        drgr.DisposePicture()
    End Sub

    ''' <summary>
    ''' GraphY puts a value into axis units. With logY, 100 becomes 2; otherwise the value is used
    ''' as is.
    ''' </summary>
    Private Function GraphY(ByVal value As Double, ByVal logY As Boolean) As Double
        If logY Then Return Math.Log10(value)
        Return value
    End Function
#End Region

End Class
