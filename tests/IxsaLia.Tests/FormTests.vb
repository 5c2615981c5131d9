Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>フォームの試験: UI スレッド(STA)で動かし、ダイアログは試験自身が閉じる</summary>
Public Class FormTests

    ''' <summary>
    ''' Hidden control created on the UI thread. Every test body reaches that thread through
    ''' BeginInvoke on it. It is Nothing until the first RunUi call and is reused by every later
    ''' call.
    ''' </summary>
    Private Shared UiControl As Control

    ''' <summary>フォームを作る STA スレッドで body を動かす(止まったら 2 分で失敗)</summary>
    Friend Shared Sub RunUi(ByVal body As Action)
        ' Only the first call starts the thread. The thread creates the control, signals ready,
        ' then runs the message loop that the control's BeginInvoke posts into.
        If UiControl Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim th As New Threading.Thread(Sub()
                                               UiControl = New Control
                                               UiControl.CreateControl()
                                               ready.Set()
                                               Application.Run()
                                           End Sub)
            th.SetApartmentState(Threading.ApartmentState.STA)
            ' Background, so the endless message loop does not keep the test process alive.
            th.IsBackground = True
            th.Start()
            ' Waits until the control exists on the new thread before any work is posted to it.
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        ' The body runs on the UI thread, and this thread only waits for it.
        Dim result As IAsyncResult = UiControl.BeginInvoke(New Action(Sub()
                                                                          Try
                                                                              body()
                                                                          Catch ex As Exception
                                                                              err = ex
                                                                          Finally
                                                                              ' Every form the body left open is disposed and
                                                                              ' FrmAnalysisFlag is cleared, even when the body
                                                                              ' failed, so the next test starts with no forms and
                                                                              ' the flag off. The list is copied first because
                                                                              ' disposing removes forms from OpenForms.
                                                                              For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                                                  frm.Dispose()
                                                                              Next
                                                                              FrmAnalysisFlag = False
                                                                          End Try
                                                                      End Sub))
        ' 120000 ms is the two-minute limit, so a dialog that nobody answers fails the test
        ' instead of blocking it.
        If Not result.AsyncWaitHandle.WaitOne(120000) Then Throw New TimeoutException("UI test did not finish")
        ' The UI-thread exception is wrapped with its full text so the original stack trace shows
        ' in the test failure.
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>出てくるダイアログに答える: メッセージは Answer、ファイルは FilePath、その他のフォームは OtherForm</summary>
    Friend Class DialogAnswerer
        Implements IDisposable

        ''' <summary>
        ''' Result given to each message box; a test may change it between steps, as the delete and
        ''' end-button tests do.
        ''' </summary>
        Public Answer As DialogResult = DialogResult.OK
        ''' <summary>
        ''' Path typed into the next file dialog and then cleared; while it is Nothing, file dialogs
        ''' are cancelled.
        ''' </summary>
        Public FilePath As String
        ''' <summary>
        ''' Handler for the next other modal form; it is used once and then cleared.
        ''' </summary>
        Public OtherForm As Action(Of Form)
        ''' <summary>
        ''' Number of message boxes answered so far; tests compare it with how many messages a step
        ''' should show.
        ''' </summary>
        Public Messages As Integer
        Public Errors As New List(Of Exception)
        ''' <summary>
        ''' Forms already answered, so a dialog that is still closing on a later tick is not
        ''' answered twice.
        ''' </summary>
        Private Answered As New HashSet(Of Form)
        ''' <summary>
        ''' A Windows Forms timer created inside a RunUi body, so Tick runs on the UI thread and
        ''' keeps firing inside the modal loop of a dialog that the code under test opened.
        ''' </summary>
        Private WithEvents Tick As New Timer With {.Interval = 100}

        Public Sub New()
            ' Answering starts at once, so the Using block must open before the action that shows
            ' a dialog.
            Tick.Start()
        End Sub

        Private Sub Tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            ' The list is copied because answering closes forms and changes OpenForms during the
            ' loop.
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                Try
                    If Answered.Contains(frm) Then Continue For
                    ' Matched by type name: any form whose name contains MessageBox counts as a
                    ' message and gets Answer, which closes the modal form.
                    If frm.GetType().Name.Contains("MessageBox") Then
                        Answered.Add(frm)
                        Messages += 1
                        frm.DialogResult = Answer
                    ElseIf frm.GetType().FullName.Contains("CommonDialog") Then
                        Answered.Add(frm)
                        If FilePath Is Nothing Then
                            frm.DialogResult = DialogResult.Cancel
                        Else
                            ' The first combo box with DropDown style anywhere in the dialog
                            ' receives the path, and the dialog's accept button confirms it.
                            AllControls(frm).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FilePath
                            FilePath = Nothing
                            CType(frm.AcceptButton, Button).PerformClick()
                        End If
                    ElseIf OtherForm IsNot Nothing AndAlso frm.Modal Then
                        ' Only modal forms get here, so the analysis form opened with Show is left
                        ' alone. The handler is cleared before the call because it may run a
                        ' nested message loop, where later ticks would otherwise hand it the same
                        ' form again.
                        Dim act As Action(Of Form) = OtherForm
                        OtherForm = Nothing
                        act(frm)
                    End If
                Catch ex As Exception
                    ' A failing answer is recorded and the form closed, so the test does not hang
                    ' and can check Errors.
                    Errors.Add(ex)
                    frm.Close()
                End Try
            Next
        End Sub

        Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
            ' Flattens the control tree depth first, each control before its children, so combo
            ' boxes nested in panels are found too.
            Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops answering when the Using block ends, so a later dialog is not closed by an old
            ' answerer.
            Tick.Stop()
            Tick.Dispose()
        End Sub
    End Class

    ''' <summary>メニューと同じく GeneWaveData に model を入れて解析フォームを開く</summary>
    Private Shared Function OpenForm(ByVal model As ClsGeneWaveModel) As frmInputAnalysis
        ' The globals are set before the form is built, so the form finds the model when it loads;
        ' FrmAnalysisFlag marks the form as open.
        GeneWaveData = model
        FrmAnalysisFlag = True
        Dim fm As New frmInputAnalysis
        ' Show, not ShowDialog, so the test keeps control and drives the form directly.
        fm.Show()
        Return fm
    End Function

    ''' <summary>目標スペクトルを入れたモデルで計算を実行したフォーム</summary>
    Private Shared Function RunGeneration() As frmInputAnalysis
        Dim fm As frmInputAnalysis = OpenForm(ModelTests.NewTargetModel())
        ' Landing on TabPage4 shows that the input was accepted, since refused input switches to
        ' the tab of the faulty field instead.
        fm.Button1.PerformClick()
        Assert.Same(fm.TabPage4, fm.TabControl1.SelectedTab)
        Return fm
    End Function

    Private Shared Function TempFile(ByVal name As String) As String
        Dim p As String = Path.Combine(Path.GetTempPath(), "IxsaLiaTests", name)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        ' Any file left from an earlier run is removed so each test starts without it; the
        ' missing-file open relies on this.
        If File.Exists(p) Then File.Delete(p)
        Return p
    End Function

    Private Shared Function Ink(ByVal img As Image) As Integer
        Dim bmp As New Bitmap(img)
        Dim n As Integer = 0
        ' Samples every third pixel in both directions: a 300 × 300 image gives 100 × 100 = 10000
        ' samples.
        For x As Integer = 0 To bmp.Width - 1 Step 3
            For y As Integer = 0 To bmp.Height - 1 Step 3
                ' A sample counts only when it is not fully transparent and darker than half
                ' brightness, so white or transparent areas add nothing.
                If bmp.GetPixel(x, y).A > 0 AndAlso bmp.GetPixel(x, y).GetBrightness() < 0.5 Then n += 1
            Next y
        Next x
        Return n
    End Function

    Private Shared Function SameImage(ByVal a As Image, ByVal b As Image) As Boolean
        Dim x As New Bitmap(a)
        Dim y As New Bitmap(b)
        ' Pixels are compared over a's size, so both images are expected to be the same size; the
        ' first differing pixel returns False.
        For i As Integer = 0 To x.Width - 1
            For j As Integer = 0 To x.Height - 1
                If x.GetPixel(i, j) <> y.GetPixel(i, j) Then Return False
            Next j
        Next i
        Return True
    End Function

    <Fact>
    Public Sub MenuOpensAnalysisFormOnModel()
        RunUi(Sub()
                  Dim menu As New frmGeneWaveMenu
                  menu.Show()
                  ' A new data file opens one analysis form that shows the model's title and is
                  ' not yet marked as changed.
                  menu.NewGeneWaveData(TempFile("Menu.GEN"))
                  Assert.True(FrmAnalysisFlag)

                  Dim fm As frmInputAnalysis = Application.OpenForms.OfType(Of frmInputAnalysis)().Single()
                  Assert.Equal(GeneWaveData.InputData.Title, fm.TextBox1.Text)
                  Assert.False(fm.DataChangeFlag)

                  '開いている間は二つ目を開かない
                  menu.NewGeneWaveData(TempFile("Menu2.GEN"))
                  Assert.Single(Application.OpenForms.OfType(Of frmInputAnalysis)())

                  fm.Close()
                  ' Closing the form clears FrmAnalysisFlag, so the menu may open the form again.
                  Assert.False(FrmAnalysisFlag)
              End Sub)
    End Sub

    <Fact>
    Public Sub FormShowsModelInBoxesAndSheet()
        RunUi(Sub()
                  ' The model's input is changed before the form opens, so the form must show
                  ' these values on load.
                  Dim model As ClsGeneWaveModel = ModelTests.NewTargetModel()
                  With model.InputData
                      .TimeStep = 0.02
                      .DataNum = 2000
                      .MinSpectralRatio.CheckFlag = False
                      .DelimitType = 1
                      .WaveTimeStep = 0.005
                  End With
                  Dim fm As frmInputAnalysis = OpenForm(model)

                  Assert.Equal("0.02", fm.TextBox2.Text)
                  Assert.Equal("2000", fm.TextBox3.Text)
                  ' TextBox4 is derived: 0.02 × 2000 = 40.
                  Assert.Equal("40", fm.TextBox4.Text)
                  Assert.True(fm.RadioButton1.Checked)
                  ' CheckFlag False leaves CheckBox3 unchecked and its TextBox7 disabled.
                  Assert.False(fm.CheckBox3.Checked)
                  Assert.False(fm.TextBox7.Enabled)
                  ' DelimitType 1 shows as CheckBox10 checked and CheckBox9 unchecked.
                  Assert.True(fm.CheckBox10.Checked)
                  Assert.False(fm.CheckBox9.Checked)
                  Assert.Equal("0.005", fm.TextBox21.Text)
                  ' The sheet comes from the model's spectrum of five rows, so row 5 is empty.
                  Assert.Equal("0.16", fm.Sheet1.Cells(1, 0).Text)
                  Assert.Equal("81.4873", fm.Sheet1.Cells(3, 1).Text)
                  Assert.Equal("", fm.Sheet1.Cells(5, 0).Text)
                  Assert.NotNull(fm.PictureBox2.Image)
              End Sub)
    End Sub

    <Fact>
    Public Sub ConditionsTabControlsFollowEachOther()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = OpenForm(New ClsGeneWaveModel)
                  '継続時間 = 時間刻み × データ数
                  fm.TextBox2.Text = "0.02"
                  ' A new model's count follows from the result: 81.92 / 0.02 = 4096 points; an
                  ' empty time step gives 0.
                  Assert.Equal("81.92", fm.TextBox4.Text)
                  fm.TextBox2.Text = ""
                  Assert.Equal("0", fm.TextBox4.Text)
                  ' The step is set to 0.01 for the checks that follow.
                  fm.TextBox2.Text = "0.01"

                  '乱数の初期値は二つの欄で同じ
                  fm.TextBox5.Text = "7"
                  ' Editing either seed box copies the value to the other, in both directions.
                  Assert.Equal("7", fm.TextBox8.Text)
                  fm.TextBox8.Text = "9"
                  Assert.Equal("9", fm.TextBox5.Text)

                  '作り方の選択
                  fm.RadioButton2.Checked = True
                  ' RadioButton2 stores InitialMode 1, fixes TextBox3 at 6000 and locks it.
                  Assert.Equal(1, GeneWaveData.InputData.InitialMode)
                  Assert.False(fm.GroupBox2.Enabled)
                  Assert.True(fm.GroupBox3.Enabled)
                  Assert.Equal("6000", fm.TextBox3.Text)
                  Assert.False(fm.TextBox3.Enabled)
                  fm.CheckBox2.Checked = True
                  ' CheckBox1 and CheckBox2 exclude each other; CheckBox2 raises the fixed count
                  ' from 6000 to 12000 in both the model and the box.
                  Assert.False(fm.CheckBox1.Checked)
                  Assert.Equal(12000, GeneWaveData.InputData.DataNum)
                  Assert.Equal("12000", fm.TextBox3.Text)
                  fm.RadioButton3.Checked = True
                  ' RadioButton3 enables Label60, disables GroupBox3 and unlocks the data count
                  ' again.
                  Assert.True(fm.Label60.Enabled)
                  Assert.False(fm.GroupBox3.Enabled)
                  Assert.True(fm.TextBox3.Enabled)

                  '判定条件のチェックで欄が使える
                  For Each pair As Tuple(Of CheckBox, TextBox) In {Tuple.Create(fm.CheckBox3, fm.TextBox7), Tuple.Create(fm.CheckBox4, fm.TextBox9), Tuple.Create(fm.CheckBox5, fm.TextBox10), Tuple.Create(fm.CheckBox6, fm.TextBox11)}
                      ' Each check box enables its own text box, so both states are tried for
                      ' every pair.
                      pair.Item1.Checked = False
                      Assert.False(pair.Item2.Enabled)
                      pair.Item1.Checked = True
                      Assert.True(pair.Item2.Enabled)
                  Next

                  '国土交通省の判定は切替を入れたときだけ使える
                  Assert.False(fm.CheckBox7.Enabled)
                  ' The option is a shared switch. DispKeisanJyoken must run again for the form to
                  ' see it, and the Finally clears it so later tests find it off.
                  Option_国土交通省の適合仕様 = True
                  Try
                      fm.DispKeisanJyoken()
                      Assert.True(fm.CheckBox7.Enabled)
                      fm.CheckBox7.Checked = True
                      Assert.True(fm.TextBox16.Enabled)
                  Finally
                      Option_国土交通省の適合仕様 = False
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub WaveFileOfEachKindIsRead()
        ' The wave files are written on the test thread before the UI body runs; the K-NET record
        ' has one data line of eight values.
        Dim knet As String = TempFile("record.NS")
        Dim lines As New List(Of String)(ModelTests.KnetHeader())
        lines.Add("   100   200   300   400   500   600   700   800")
        File.WriteAllLines(knet, lines)
        Dim text As String = TempFile("wave.acc")
        File.WriteAllLines(text, {"sample wave", "DT=0.02  N=4", "1.0 2.0", "3.0 4.0"})

        RunUi(Sub()
                  Dim model As New ClsGeneWaveModel
                  ' TabPage2 is refused in the other modes (see
                  ' TabSelectingGuardsWaveAndResultTabs), so the model is put in InitialMode 2
                  ' before the form opens.
                  model.InputData.InitialMode = 2
                  Dim fm As frmInputAnalysis = OpenForm(model)
                  fm.TabControl1.SelectTab("TabPage2")
                  Using answer As New DialogAnswerer
                      'K-NET はすぐ波形を作って描く
                      answer.FilePath = knet
                      ' Button6 shows the file dialog, the answerer types knet into it, and the
                      ' eight numbers become WaveData at once.
                      fm.Button6.PerformClick()
                      Assert.True(fm.RadioButton5.Checked)
                      Assert.True(GeneWaveData.InputData.WaveDataFlag)
                      Assert.Equal(8, GeneWaveData.InputData.WaveData.Count)
                      Assert.Equal(knet, fm.Label25.Text)
                      Assert.True(fm.Button7.Enabled)
                      Assert.NotNull(fm.PictureBox1.Image)

                      'テキストは内容とヘッダーの情報を表示する
                      answer.FilePath = text
                      ' Button7 loads the text file. This kind only fills the preview and format
                      ' boxes, clears WaveDataFlag and removes the drawn wave until the wave is
                      ' built.
                      fm.Button7.PerformClick()
                      Assert.False(GeneWaveData.InputData.WaveDataFlag)
                      Assert.Contains("DT=0.02", fm.TextBox17.Text)
                      ' 2, 4 and 0.02 match the file: two lines before the numbers, plus its N=4
                      ' and DT=0.02 header values.
                      Assert.Equal("2", fm.TextBox19.Text)
                      Assert.Equal("4", fm.TextBox20.Text)
                      Assert.Equal("0.02", fm.TextBox21.Text)
                      Assert.True(fm.GroupBox9.Enabled)
                      Assert.Null(fm.PictureBox1.Image)
                      ' Neither load raises a message box.
                      Assert.Equal(0, answer.Messages)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub WaveButtonChecksFormatAndBuildsWave()
        RunUi(Sub()
                  Dim model As New ClsGeneWaveModel
                  model.InputData.InitialMode = 2
                  ' Three raw lines: a header, then values split over two lines, five numbers in
                  ' all.
                  model.InputData.WaveLine.AddRange({"head", "1.0,2.0,3.0", "4.0,5.0"})
                  Dim fm As frmInputAnalysis = OpenForm(model)
                  fm.TabControl1.SelectTab("TabPage2")

                  '区切りは一つだけ、固定長だけが桁の欄を出す
                  fm.CheckBox12.Checked = True
                  Assert.False(fm.CheckBox9.Checked)
                  Assert.True(fm.TextBox18.Visible)
                  Assert.True(fm.TextBox23.Visible)
                  fm.CheckBox10.Checked = True
                  Assert.False(fm.CheckBox12.Checked)
                  Assert.False(fm.TextBox18.Visible)

                  Using answer As New DialogAnswerer
                      ' TextBox19 = 1 skips the head line. A time step of 0 and then an empty one
                      ' each give one message and build nothing.
                      fm.TextBox19.Text = "1"
                      fm.TextBox21.Text = "0"
                      fm.Button8.PerformClick()
                      Assert.Equal(1, answer.Messages)
                      fm.TextBox21.Text = ""
                      fm.Button8.PerformClick()
                      Assert.Equal(2, answer.Messages)
                      Assert.False(GeneWaveData.InputData.WaveDataFlag)

                      fm.TextBox21.Text = "0.01"
                      ' With a valid step, Button11 builds the wave without a message: the values
                      ' 1.0 to 5.0 in order, with step 0.01.
                      fm.Button11.PerformClick()
                      Assert.Equal(2, answer.Messages)
                  End Using
                  Assert.True(GeneWaveData.InputData.WaveDataFlag)
                  Assert.Equal({1.0, 2.0, 3.0, 4.0, 5.0}, GeneWaveData.InputData.WaveData)
                  Assert.Equal(0.01, GeneWaveData.InputData.WaveTimeStep)
                  Assert.NotNull(fm.PictureBox1.Image)
              End Sub)
    End Sub

    <Fact>
    Public Sub SheetEditUpdatesTargetSpectrum()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = OpenForm(ModelTests.NewTargetModel())
                  fm.TabControl1.SelectTab("TabPage3")
                  Dim before As Image = fm.PictureBox2.Image
                  ' The grid is the DataGridView inside the spread control, so editing through it
                  ' takes the same path as a user's edit.
                  Dim grid As DataGridView = fm.Fs1.Controls.OfType(Of DataGridView)().Single()

                  '利用者が 3 行目を空にすると、その前までが目標スペクトル
                  grid.CurrentCell = grid(0, 2)
                  grid.BeginEdit(True)
                  grid.EditingControl.Text = ""
                  grid.EndEdit()
                  ' An empty cycle time ends the spectrum at that row, leaving two points, and the
                  ' graph is redrawn as a new image.
                  Assert.Equal(2, GeneWaveData.InputData.SpectrumData.Count)
                  Assert.NotSame(before, fm.PictureBox2.Image)

                  grid.CurrentCell = grid(0, 2)
                  grid.BeginEdit(True)
                  grid.EditingControl.Text = "0.5"
                  grid.EndEdit()
                  ' Filling the row again restores all five points, with 0.5 as the third cycle
                  ' time.
                  Assert.Equal(5, GeneWaveData.InputData.SpectrumData.Count)
                  Assert.Equal(0.5, GeneWaveData.InputData.SpectrumData(2).CycleTime)
              End Sub)
    End Sub

    <Fact>
    Public Sub SheetContextMenuCopiesPastesDeletesAndInserts()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = OpenForm(ModelTests.NewTargetModel())
                  fm.TabControl1.SelectTab("TabPage3")
                  Dim sheet As FarPoint.Win.Spread.SheetView = fm.Sheet1

                  'コピーして 8 行目に貼り付け
                  sheet.SetActiveCell(0, 0)
                  sheet.AddSelection(0, 0, 2, 2)
                  fm.ToolStripMenuItem1.PerformClick()
                  ' The copy puts a tab between cells and CRLF after each row, the last row
                  ' included.
                  Assert.Equal("0.02" & vbTab & "1.2096" & vbCrLf & "0.16" & vbTab & "20.3718" & vbCrLf, Clipboard.GetText())
                  sheet.SetActiveCell(7, 0)
                  ' Paste starts at the active cell, row 7, so the second copied row lands in row
                  ' 8.
                  fm.ToolStripMenuItem2.PerformClick()
                  Assert.Equal("0.16", sheet.Cells(8, 0).Text)
                  Assert.Equal("20.3718", sheet.Cells(8, 1).Text)
                  ' A paste marks the data as changed.
                  Assert.True(fm.DataChangeFlag)

                  Using answer As New DialogAnswerer
                      '行削除は確認で取り消せる
                      answer.Answer = DialogResult.Cancel
                      sheet.SetActiveCell(1, 0)
                      ' Delete asks first: Cancel keeps row 1, and OK removes it so the next row
                      ' (0.64) moves up. Each attempt shows one message.
                      fm.ToolStripMenuItem3.PerformClick()
                      Assert.Equal("0.16", sheet.Cells(1, 0).Text)
                      answer.Answer = DialogResult.OK
                      fm.ToolStripMenuItem3.PerformClick()
                      Assert.Equal("0.64", sheet.Cells(1, 0).Text)
                      Assert.Equal(2, answer.Messages)
                  End Using
                  ' After the removal the sheet still has MaxRowCount rows, so its size stays
                  ' fixed.
                  Assert.Equal(fm.MaxRowCount, sheet.RowCount)

                  '行挿入は空の行を入れ、後ろを下げる
                  sheet.SetActiveCell(1, 0)
                  fm.ToolStripMenuItem4.PerformClick()
                  Assert.Equal("", sheet.Cells(1, 0).Text)
                  Assert.Equal("0.64", sheet.Cells(2, 0).Text)
                  ' The insert keeps the size as well, while everything from row 1 moves down one.
                  Assert.Equal(fm.MaxRowCount, sheet.RowCount)
              End Sub)
    End Sub

    <Fact>
    Public Sub RunButtonRefusesBadInputOnItsTab()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = OpenForm(ModelTests.NewTargetModel())
                  Using answer As New DialogAnswerer
                      '時間刻み 0 は計算条件タブ
                      fm.TabControl1.SelectTab("TabPage3")
                      fm.TextBox2.Text = "0"
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage1, fm.TabControl1.SelectedTab)
                      '継続時間一定で空の時間刻みも同じ
                      fm.RadioButton2.Checked = True
                      fm.TextBox2.Text = ""
                      fm.Button1.PerformClick()
                      ' With RadioButton2 the empty step is refused as well, giving the second
                      ' message.
                      Assert.Equal(2, answer.Messages)
                      fm.RadioButton1.Checked = True
                      fm.TextBox2.Text = "0.01"
                      ' Step and count are restored: 0.01 × 4096 gives the duration of 40.96 used
                      ' by the spectrum check below.
                      fm.TextBox3.Text = "4096"

                      '減衰定数 1 は目標スペクトルタブ
                      fm.TextBox22.Text = "1"
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage3, fm.TabControl1.SelectedTab)
                      fm.TextBox22.Text = "0.05"

                      '目標の最大周期が継続時間より短いと、表の先頭へ
                      fm.TabControl1.SelectTab("TabPage1")
                      ' Clearing row 4's period of 80 leaves a largest target period below the
                      ' 40.96 duration. The refusal also moves the sheet's active cell to row 0.
                      fm.Sheet1.Cells(4, 0).Text = ""
                      fm.Sheet1.SetActiveCell(3, 1)
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage3, fm.TabControl1.SelectedTab)
                      Assert.Equal(0, fm.Sheet1.ActiveRowIndex)
                      fm.Sheet1.Cells(4, 0).Text = "80"

                      '既存波の位相で波形がなければ既存波形タブ
                      fm.TabControl1.SelectTab("TabPage1")
                      fm.RadioButton3.Checked = True
                      ' Existing-wave mode without a built wave is refused on the wave tab, and
                      ' adding raw lines to WaveLine alone does not change that.
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage2, fm.TabControl1.SelectedTab)
                      GeneWaveData.InputData.WaveLine.AddRange({"1", "2", "3"})
                      fm.TabControl1.SelectTab("TabPage1")
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage2, fm.TabControl1.SelectedTab)
                      fm.TabControl1.SelectTab("TabPage1")
                      fm.RadioButton1.Checked = True

                      'タイトルがなければタブは変えない
                      fm.TextBox1.Text = ""
                      ' An empty title is refused but leaves the tab as it is; the seven refusals
                      ' give seven messages.
                      fm.Button1.PerformClick()
                      Assert.Same(fm.TabPage1, fm.TabControl1.SelectedTab)
                      Assert.Equal(7, answer.Messages)
                  End Using
                  ' None of the refused runs produced acceleration data.
                  Assert.Equal(0, GeneWaveData.SolveData.AccData.Count)
              End Sub)
    End Sub

    <Fact>
    Public Sub RunButtonGeneratesAndShowsResults()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = RunGeneration()
                  With GeneWaveData.SolveData
                      ' 4096 samples at step 0.01 give the 40.96 shown in TextBox38.
                      Assert.Equal(4096, .AccData.Count)
                      ' The result boxes use the formats 0.000 and 0.00.
                      Assert.Equal(Format(.MinSpectralRatio, "0.000"), fm.TextBox25.Text)
                      Assert.Equal(Format(.MaxAcc, "0.00"), fm.TextBox31.Text)
                      Assert.Equal("4096", fm.TextBox37.Text)
                      Assert.Equal("40.96", fm.TextBox38.Text)
                  End With
                  Assert.Equal("OK", fm.Label61.Text)
                  Assert.Equal("OK", fm.Label64.Text)
                  Assert.Equal("", fm.Label65.Text)
                  Assert.NotNull(fm.PictureBox4.Image)
                  Assert.NotNull(fm.PictureBox3.Image)

                  '満たせない条件は NG
                  fm.TabControl1.SelectTab("TabPage1")
                  ' TextBox15 = 1 and TextBox7 = 0.99 set a condition the generated wave does not
                  ' meet, so Label61 turns NG in red.
                  fm.TextBox15.Text = "1"
                  fm.TextBox7.Text = "0.99"
                  fm.Button1.PerformClick()
                  Assert.Equal("NG", fm.Label61.Text)
                  Assert.Equal(Color.Red, fm.Label61.ForeColor)
              End Sub)
    End Sub

    <Fact>
    Public Sub TrifunacCheckBoxRecalculatesVelocityAndDisplacement()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = RunGeneration()
                  Assert.True(fm.CheckBox13.Checked)
                  ' Copies of the series, so the later comparisons are against the values from
                  ' before the change.
                  Dim vel As New List(Of Double)(GeneWaveData.SolveData.VelData)
                  Dim acc As New List(Of Double)(GeneWaveData.SolveData.AccData)
                  Dim pic As Image = fm.PictureBox5.Image

                  ' Unchecking turns the shared TrifunacFlag off and recomputes velocity from the
                  ' unchanged acceleration, redrawing PictureBox5.
                  fm.CheckBox13.Checked = False
                  Assert.False(ClsGeneWaveModel.TrifunacFlag)
                  Assert.NotEqual(vel, GeneWaveData.SolveData.VelData)
                  Assert.Equal(acc, GeneWaveData.SolveData.AccData)
                  Assert.NotSame(pic, fm.PictureBox5.Image)

                  ' Checking the box again reproduces the first velocity exactly.
                  fm.CheckBox13.Checked = True
                  Assert.Equal(vel, GeneWaveData.SolveData.VelData)
              End Sub)
    End Sub

    <Fact>
    Public Sub SpectrumViewButtonsDrawDifferentGraphs()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = RunGeneration()
                  ' UniformDuration and RandDamping draw different graphs into PictureBox3, and
                  ' pressing UniformDuration again gives a pixel-identical image.
                  fm.UniformDuration.PerformClick()
                  Dim ratio As Image = fm.PictureBox3.Image
                  fm.RandDamping.PerformClick()
                  Dim spectra As Image = fm.PictureBox3.Image
                  Assert.False(SameImage(ratio, spectra))
                  fm.UniformDuration.PerformClick()
                  Assert.True(SameImage(ratio, fm.PictureBox3.Image))
              End Sub)
    End Sub

    <Fact>
    Public Sub SimulatedWaveIsSavedAsAcc()
        ' TempFile deletes any earlier copy, so the read below sees only this run's output.
        Dim acc As String = TempFile("wave(模擬地震波).Acc")
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = RunGeneration()
                  Using answer As New DialogAnswerer
                      answer.FilePath = acc
                      ' SolveDataSave shows the save dialog, which is answered with acc, and then
                      ' one message.
                      fm.SolveDataSave.PerformClick()
                      Assert.Equal(1, answer.Messages)
                  End Using
              End Sub)

        ' Read after RunUi returns, so the answerer and the forms are gone, while GeneWaveData is
        ' still set because RunUi resets only forms and FrmAnalysisFlag. The file is read as
        ' Shift_JIS.
        Dim lines() As String = File.ReadAllLines(acc, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(GeneWaveData.SolveData.Header1, lines(0))
        Assert.Equal(GeneWaveData.SolveData.Header2, lines(1))
        ' Two header lines, then eight values per line: 2 + 4096 \ 8 = 514 lines.
        Assert.Equal(2 + 4096 \ 8, lines.Length)
        For i As Integer = 2 To lines.Length - 1
            Assert.Equal(80, lines(i).Length)
            For j As Integer = 0 To 7
                ' Each value takes 10 characters, right-aligned with two decimals, so a line is 8
                ' × 10 = 80 characters.
                Dim field As String = lines(i).Substring(j * 10, 10)
                Assert.Matches("^ *-?\d+\.\d\d$", field)
                ' Line i holds samples (i − 2) × 8 to (i − 2) × 8 + 7, and each is compared with
                ' the acceleration rounded to two places.
                Assert.Equal(Math.Round(GeneWaveData.SolveData.AccData((i - 2) * 8 + j), 2), CDbl(field), 6)
            Next j
        Next i
    End Sub

    <Fact>
    Public Sub PrintFormDrawsResultsPageAndPrints()
        ' The print is expected as a new file in the PDF folder under the user's documents, and
        ' the file count before the run is the baseline.
        Dim pdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        Dim pdfBefore As Integer = If(Directory.Exists(pdfDir), Directory.GetFiles(pdfDir).Length, 0)
        ' Set inside the UI body and checked after RunUi returns.
        Dim blank, page As Integer
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = RunGeneration()
                  Using answer As New DialogAnswerer
                      answer.OtherForm = Sub(frm)
                                             Dim pf As frmGeneWavePrint = DirectCast(frm, frmGeneWavePrint)
                                             ' PreviewPrintController renders the page to an image
                                             ' instead of sending it to a printer, so the page can
                                             ' be measured.
                                             Dim preview As New PreviewPrintController
                                             pf.PrintDocument1.PrintController = preview
                                             pf.PrintDocument1.Print()
                                             Dim img As Image = preview.GetPreviewPageInfo().Single().Image
                                             page = Ink(img)
                                             ' A new bitmap of the same size gives the ink
                                             ' baseline, and the page must exceed it by more than
                                             ' 100 samples.
                                             blank = Ink(New Bitmap(img.Width, img.Height))
                                             ' Button1 then prints for real, which is what the
                                             ' folder check below waits for.
                                             pf.Button1.PerformClick()
                                             pf.Close()
                                         End Sub
                      fm.DataPrint.PerformClick()
                      Assert.Empty(answer.Errors)
                      Assert.Equal(0, answer.Messages)
                  End Using
              End Sub)
        Assert.True(page > blank + 100, "ink on the page: " & page)

        '印刷は PDF のプリンターの出力先に届く
        For i As Integer = 1 To 60
            If Directory.Exists(pdfDir) AndAlso Directory.GetFiles(pdfDir).Length > pdfBefore Then Exit For
            Threading.Thread.Sleep(500)
        Next i
        Assert.True(Directory.GetFiles(pdfDir).Length > pdfBefore)
    End Sub

    <Fact>
    Public Sub SaveWritesDataFileAndOpenReadsItBack()
        Dim gen As String = TempFile("saved.GEN")
        RunUi(Sub()
                  Dim model As ClsGeneWaveModel = ModelTests.NewTargetModel()
                  ' The path is set on the model, so Button2 writes to gen, which the menu reopens
                  ' below.
                  model.DataFilePath = gen
                  Dim fm As frmInputAnalysis = OpenForm(model)
                  fm.TextBox1.Text = "保存の試験"
                  fm.RadioButton2.Checked = True
                  Using answer As New DialogAnswerer
                      fm.Button2.PerformClick()
                      ' Saving shows one message and clears DataChangeFlag.
                      Assert.Equal(1, answer.Messages)
                  End Using
                  Assert.False(fm.DataChangeFlag)
                  fm.Close()

                  Dim menu As New frmGeneWaveMenu
                  menu.Show()
                  ' Reopening through the menu gives a new form with the saved title, the
                  ' RadioButton2 mode with its 6000 count, and row 4's 80.
                  menu.OpenGeneWaveData(gen)
                  Dim again As frmInputAnalysis = Application.OpenForms.OfType(Of frmInputAnalysis)().Single()
                  Assert.NotSame(fm, again)
                  Assert.Equal("保存の試験", again.TextBox1.Text)
                  Assert.True(again.RadioButton2.Checked)
                  Assert.Equal("6000", again.TextBox3.Text)
                  Assert.Equal("80", again.Sheet1.Cells(4, 0).Text)

                  '読めないファイルはメッセージだけで開かない
                  again.Close()
                  Using answer As New DialogAnswerer
                      ' TempFile deleted missing.GEN, so the open fails with one message and no
                      ' form.
                      menu.OpenGeneWaveData(TempFile("missing.GEN"))
                      Assert.Equal(1, answer.Messages)
                  End Using
                  Assert.Empty(Application.OpenForms.OfType(Of frmInputAnalysis)())
              End Sub)
    End Sub

    <Fact>
    Public Sub EndButtonAsksOnlyWhenDataChanged()
        Dim gen As String = TempFile("end.GEN")
        RunUi(Sub()
                  Dim model As New ClsGeneWaveModel
                  model.DataFilePath = gen
                  Dim fm As frmInputAnalysis = OpenForm(model)
                  Using answer As New DialogAnswerer
                      '変更なしはそのまま閉じる
                      fm.Button3.PerformClick()
                      Assert.True(fm.IsDisposed)
                      Assert.Equal(0, answer.Messages)

                      '変更ありは確認し、取消なら閉じない
                      fm = OpenForm(model)
                      fm.TextBox1.Text = "changed"
                      answer.Answer = DialogResult.Cancel
                      ' With changes, Cancel on the question keeps the form open.
                      fm.Button3.PerformClick()
                      Assert.False(fm.IsDisposed)
                      Assert.Equal(1, answer.Messages)

                      'はいなら保存して閉じる
                      answer.Answer = DialogResult.Yes
                      ' Yes saves and closes the form. This step shows two messages, taking the
                      ' count from 1 to 3.
                      fm.Button3.PerformClick()
                      Assert.True(fm.IsDisposed)
                      Assert.Equal(3, answer.Messages)
                  End Using
              End Sub)
        ' The saved file holds a Title=changed line, read after the form is gone.
        Assert.Contains("Title=changed", File.ReadAllLines(gen))
    End Sub

    <Fact>
    Public Sub TabSelectingGuardsWaveAndResultTabs()
        RunUi(Sub()
                  Dim fm As frmInputAnalysis = OpenForm(New ClsGeneWaveModel)
                  Using answer As New DialogAnswerer
                      ' Tab index 1 is refused outside RadioButton3's mode, and the selection
                      ' snaps back to 0 with a message.
                      fm.TabControl1.SelectedIndex = 1
                      Assert.Equal(0, fm.TabControl1.SelectedIndex)
                      fm.RadioButton3.Checked = True
                      fm.TabControl1.SelectedIndex = 1
                      Assert.Equal(1, fm.TabControl1.SelectedIndex)

                      ' A blank title keeps tab 3 from opening, so the selection stays on 1 and
                      ' the second message is shown.
                      fm.TextBox1.Text = " "
                      fm.TabControl1.SelectedIndex = 3
                      Assert.Equal(1, fm.TabControl1.SelectedIndex)
                      Assert.Equal(2, answer.Messages)
                  End Using
              End Sub)
    End Sub

End Class
