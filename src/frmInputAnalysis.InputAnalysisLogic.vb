Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel

Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

#Region "フォームイベント処理"
    Partial Friend Class InputAnalysisLogic
#Region "ボタンイベント"
#Region "計算実行"
        ''' <summary>
        ''' Returns 0 when every check passes and -1 otherwise. The rules sit in one ElseIf chain,
        ''' so only the first failing rule is reported. On failure it shows the message, switches to
        ''' the tab that owns the field and moves focus there. Error code -1 marks a bad field
        ''' value, -3 a wave that has not been displayed yet, and -2 a spectrum too short for the
        ''' wave, which sends focus to the spreadsheet instead of a text box.
        ''' </summary>
        Friend Shared Function CheckInputData(frm As Object) As Integer
            Dim result As Integer
            Dim message As String = ""
            Dim tabNo As Integer
            ' Starts as a new TextBox with no parent, so it is never Nothing; in the -2 case no
            ' field box is assigned and this one is not used.
            Dim errTextBox As TextBox = New TextBox()
            Dim errCode As Integer = 0
            Dim maxCycleTime As Double
            result = 0
            maxCycleTime = 0.0#
            ' The CycleTime of the last spectrum row is taken as the longest target period; with
            ' an empty list it stays 0.
            If GeneWaveData.InputData.SpectrumData.Count > 0 Then
                maxCycleTime = GeneWaveData.InputData.SpectrumData(GeneWaveData.InputData.SpectrumData.Count - 1).CycleTime
            End If

            '値チェック
            If GeneWaveData.InputData.Title = "" Then
                message = "タイトルが入力されていません"
                tabNo = 4
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox1
                errCode = -1
            ElseIf GeneWaveData.InputData.TimeStep <= 0# Then
                message = "作成波形の時間ステップ(sec)が、 ≦０．０（秒）です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox2
                errCode = -1
            ElseIf GeneWaveData.InputData.DataNum <= 0 Then
                message = "作成波形のデータ数が、０以下です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox3
                errCode = -1
            ElseIf GeneWaveData.InputData.DataNum > 200000 Then
                message = "作成波形のデータ数が、最大200000点を超えています"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox3
                errCode = -1
            ElseIf GeneWaveData.InputData.MinCycleTime <= 0# Then
                message = "周期範囲　T1(sec)が、０以下です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox12
                errCode = -1
            ElseIf GeneWaveData.InputData.MaxCycleTime <= 0# Then
                message = "周期範囲　T2(sec)が、０以下です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox13
                errCode = -1
            ElseIf GeneWaveData.InputData.MaxCycleTime <= GeneWaveData.InputData.MinCycleTime Then
                message = "周期範囲が、T1(sec)≧T2(sec)になっています"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox12
                errCode = -1
            ElseIf GeneWaveData.InputData.CyclePointNum <= 0 Then
                message = "周期ポイント数が、０以下です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox14
                errCode = -1
            ElseIf GeneWaveData.InputData.ConvergenceNumber <= 0 Then
                message = "繰り返し回数が、０以下です"
                tabNo = 1
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox14
                errCode = -1
            ElseIf GeneWaveData.InputData.InitialMode = 2 And GeneWaveData.InputData.WaveLine.Count <= 2 Then
                message = "既存波形ファイルが指定されていません"
                tabNo = 2
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox19
                errCode = -1
            ElseIf GeneWaveData.InputData.DampingRatio <= 0# Or GeneWaveData.InputData.DampingRatio >= 1# Then
                message = "減衰定数が、０以下または１以上です"
                tabNo = 3
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox22
                errCode = -1
            ElseIf GeneWaveData.InputData.SpectrumData.Count <= 2 Then
                message = "目標スペクトルデータが入力されていません"
                tabNo = 3
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox22
                errCode = -1
            ElseIf GeneWaveData.InputData.InitialMode = 2 And GeneWaveData.InputData.WaveDataFlag = False Then
                message = "｢波形表示｣ボタンをクリックして、波形データを表示して確認してください"
                tabNo = 2
                errTextBox = DirectCast(frm, frmInputAnalysis).TextBox20
                errCode = -3
            ElseIf maxCycleTime < GeneWaveData.InputData.TimeStep * GeneWaveData.InputData.DataNum Then
                message = "目標スペクトルの最大周期は、作成する波形の継続時間よりも長くしてください"
                tabNo = 3
                errCode = -2
            End If
            If errCode <> 0 Then
                If errCode = -3 Then
                    MsgBox(message)
                ElseIf errCode = -2 Or errCode = -1 Then
                    MsgBox(message & "")
                End If
                Select Case tabNo
                    Case 1
                        DirectCast(frm, frmInputAnalysis).TabControl1.SelectTab("TabPage1")
                    Case 2
                        DirectCast(frm, frmInputAnalysis).TabControl1.SelectTab("TabPage2")
                    Case 3
                        DirectCast(frm, frmInputAnalysis).TabControl1.SelectTab("TabPage3")
                End Select

                ' Codes -1 and -3 focus the offending text box; code -2 puts the active cell at
                ' the spreadsheet's first cell and focuses the grid.
                Select Case errCode
                    Case -3, -1
                        errTextBox.Focus()
                    Case -2
                        DirectCast(frm, frmInputAnalysis).Fs1.ActiveSheet.SetActiveCell(0, 0)
                        DirectCast(frm, frmInputAnalysis).Fs1.Focus()
                End Select
                result = -1
            End If
            Return result
        End Function
#End Region

#Region "ファイル保存"
        ''' <summary>
        ''' Writes the visible tab's control values into the data before saving, so unsaved edits on
        ''' that tab are included. It then clears the change flag, so EndButtonClick will not prompt
        ''' again.
        ''' </summary>
        Friend Shared Sub SaveButtonClick(frm As Object, sender As Object, e As Object)
            DirectCast(frm, frmInputAnalysis).SaveActiveTabPage()
            SaveGeneWaveData(True)
            DirectCast(frm, frmInputAnalysis).DataChangeFlag = False
        End Sub
#End Region

#Region "終了"
        ''' <summary>
        ''' Commits the active tab first so its edits count toward DataChangeFlag. When nothing
        ''' changed, answer stays 0, matches no case, and the form simply closes.
        ''' </summary>
        Friend Shared Sub EndButtonClick(frm As Object, sender As Object, e As Object)
            Dim answer As Integer

            DirectCast(frm, frmInputAnalysis).SaveActiveTabPage()

            If DirectCast(frm, frmInputAnalysis).DataChangeFlag = True Then
                answer = MsgBox("データが変更されています" & vbCrLf &
                               "データを保存しますか？", vbYesNoCancel)
            End If

            Select Case answer
                Case MsgBoxResult.Yes
                    ' Runs Button2's click handler before the form closes below.
                    DirectCast(frm, frmInputAnalysis).Button2.PerformClick()
                Case MsgBoxResult.No
                    DirectCast(frm, frmInputAnalysis).DataChangeFlag = False
                Case MsgBoxResult.Cancel
                    ' Cancel leaves the form open.
                    Exit Sub
            End Select

            DirectCast(frm, frmInputAnalysis).Close()

        End Sub
#End Region

#End Region

#Region "Fsコンテキストメニューイベント"
        ''' <summary>
        ''' Rebinds Enter in the Fs1 grid. While the grid has focus, Enter and Shift+Enter move to
        ''' the next and previous cell. While an editor inside it has focus, Enter ends the edit and
        ''' Shift+Enter starts one. Ctrl+V is also bound to start editing.
        ''' </summary>
        Friend Shared Sub SetSpreadInputMap(frm As Object)

            Dim focusedMap As InputMap
            focusedMap = DirectCast(frm, frmInputAnalysis).Fs1.GetInputMap(InputMapMode.WhenFocused)

            focusedMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextCell)
            focusedMap.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousCell)

            Dim ancestorMap As InputMap
            ancestorMap = DirectCast(frm, frmInputAnalysis).Fs1.GetInputMap(InputMapMode.WhenAncestorOfFocused)

            ancestorMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.EndEdit)
            ancestorMap.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.StartEditKey)

            Dim pasteMap As InputMap
            ' Gets the same WhenFocused map used above, so Ctrl+V is added next to the Enter
            ' bindings.
            pasteMap = DirectCast(frm, frmInputAnalysis).Fs1.GetInputMap(InputMapMode.WhenFocused)
            pasteMap.Put(New Keystroke(Keys.V, Keys.Control), SpreadActions.StartEditKey)

        End Sub
#End Region

#Region "コピーイベント"
        ''' <summary>
        ''' Only copies, so the change flag is left alone, unlike paste, delete and insert below.
        ''' </summary>
        Friend Shared Sub CopyMenuClick(frm As Object, sender As Object, e As Object)
            DirectCast(frm, frmInputAnalysis).FsCopyCells(DirectCast(frm, frmInputAnalysis).Fs1)
        End Sub
#End Region

#Region "貼り付けイベント"
        Friend Shared Sub PasteMenuClick(frm As Object, sender As Object, e As Object)
            DirectCast(frm, frmInputAnalysis).FsPastCells(DirectCast(frm, frmInputAnalysis).Fs1)
            DirectCast(frm, frmInputAnalysis).DataChangeFlag = True
        End Sub
#End Region

#Region "行削除イベント"
        Friend Shared Sub DeleteRowMenuClick(frm As Object, sender As Object, e As Object)
            DirectCast(frm, frmInputAnalysis).FsDeleteLines(DirectCast(frm, frmInputAnalysis).Fs1)
            DirectCast(frm, frmInputAnalysis).DataChangeFlag = True
        End Sub
#End Region

#Region "行挿入イベント"
        Friend Shared Sub InsertRowMenuClick(frm As Object, sender As Object, e As Object)
            DirectCast(frm, frmInputAnalysis).FsInsertLines(DirectCast(frm, frmInputAnalysis).Fs1)
            DirectCast(frm, frmInputAnalysis).DataChangeFlag = True
        End Sub
#End Region

#Region "タブイベント"
        ''' <summary>
        ''' Chooses, by the caption of the sending tab, which Set routine writes that tab's controls
        ''' back into the shared data.
        ''' </summary>
        Friend Shared Sub TabPageSaveEvent(frm As Object, sender As Object, e As Object)
            Dim TabText As String = sender.Text
            Select Case TabText
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetKeisanJyoken()
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetWaveData()
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetTargetSpectrum()
            End Select
        End Sub

        ''' <summary>
        ''' Same dispatch as TabPageSaveEvent, but for the currently selected tab. Save and exit
        ''' call it before reading the data.
        ''' </summary>
        Friend Shared Sub SaveActiveTabPage(frm As Object)
            Dim TabText As String = DirectCast(frm, frmInputAnalysis).TabControl1.SelectedTab.Text
            Select Case TabText
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetKeisanJyoken()
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetWaveData()
                Case ""
                    DirectCast(frm, frmInputAnalysis).SetTargetSpectrum()
            End Select
        End Sub

        ''' <summary>
        ''' Dispatches by the newly selected tab's caption to a Disp routine that refills that tab's
        ''' controls from the shared data.
        ''' </summary>
        Friend Shared Sub TabSelectedIndexChanged(frm As Object, sender As Object, e As Object)
            Dim TabText As String = sender.selectedtab.text
            Select Case TabText
                Case ""
                    DirectCast(frm, frmInputAnalysis).DispKeisanJyoken()
                Case ""
                    DirectCast(frm, frmInputAnalysis).DispWaveData()
                Case ""
                    DirectCast(frm, frmInputAnalysis).DispTargetSpectrum(True)
                Case ""
                    DirectCast(frm, frmInputAnalysis).DispSolveData()
            End Select
        End Sub

        ''' <summary>
        ''' Runs before a tab switch and can cancel it. Page index 1 opens only when RadioButton3 is
        ''' checked. Page index 3 needs a title that is not blank after Trim. Exit Sub keeps it to
        ''' one message per attempt.
        ''' </summary>
        Friend Shared Sub TabSelecting(frm As Object, sender As Object, e As Object)
            If Not DirectCast(frm, frmInputAnalysis).RadioButton3.Checked And DirectCast(e, TabControlCancelEventArgs).TabPageIndex = 1 Then
                MsgBox("既存波形を選択している場合のみ、波形入力可能です")
                DirectCast(e, TabControlCancelEventArgs).Cancel = True
                Exit Sub
            End If
            If Trim(DirectCast(frm, frmInputAnalysis).TextBox1.Text) = "" And DirectCast(e, TabControlCancelEventArgs).TabPageIndex = 3 Then
                MsgBox("タイトルを入力してください")
                DirectCast(e, TabControlCancelEventArgs).Cancel = True
            End If
        End Sub
#End Region

#Region "コントロールイベント"
        ''' <summary>
        ''' Wires handlers only on the direct children of parent; controls inside nested containers
        ''' get handlers only if this is called for each container. The handlers are the form's own
        ''' methods.
        ''' </summary>
        Friend Shared Sub SetControlEvents(frm As Object, parent As Object)
            For Each ctrl As Control In DirectCast(parent, Control).Controls
                If TypeOf ctrl Is TextBox Then
                    Dim txt As TextBox = DirectCast(ctrl, TextBox)
                    AddHandler txt.Enter, AddressOf DirectCast(frm, frmInputAnalysis).CtrlEnterEvent
                    AddHandler txt.TextChanged, AddressOf DirectCast(frm, frmInputAnalysis).CtrlTextChangedEvent
                ElseIf TypeOf ctrl Is RadioButton Then
                    AddHandler DirectCast(ctrl, RadioButton).CheckedChanged, AddressOf DirectCast(frm, frmInputAnalysis).CtrlCheckedChanged
                ElseIf TypeOf ctrl Is CheckBox Then
                    AddHandler DirectCast(ctrl, CheckBox).CheckedChanged, AddressOf DirectCast(frm, frmInputAnalysis).CtrlCheckedChanged
                End If
            Next
        End Sub

        Friend Shared Sub CtrlEnterEvent(frm As Object, sender As Object, e As Object)
            If TypeOf sender Is TextBox Then
                DirectCast(sender, TextBox).SelectAll()
            End If
        End Sub

        ''' <summary>
        ''' frmLoadingFlag suppresses the flag while the form fills its controls, so loading data
        ''' does not count as a user change.
        ''' </summary>
        Friend Shared Sub CtrlTextChangedEvent(frm As Object, sender As Object, e As Object)
            If Not DirectCast(frm, frmInputAnalysis).frmLoadingFlag AndAlso TypeOf sender Is TextBox Then
                DirectCast(frm, frmInputAnalysis).DataChangeFlag = True
            End If
        End Sub

        Friend Shared Sub CtrlCheckedChanged(frm As Object, sender As Object, e As Object)
            If Not DirectCast(frm, frmInputAnalysis).frmLoadingFlag AndAlso (TypeOf sender Is RadioButton OrElse TypeOf sender Is CheckBox) Then
                DirectCast(frm, frmInputAnalysis).DataChangeFlag = True
            End If
        End Sub

        ''' <summary>
        ''' Enter without Ctrl moves focus forward through tab stops, including nested controls and
        ''' wrapping at the end; Shift+Enter moves backward.
        ''' </summary>
        Friend Shared Sub FormKeyDown(frm As Object, sender As Object, e As Object)
            If DirectCast(e, KeyEventArgs).KeyCode = Keys.Enter AndAlso Not DirectCast(e, KeyEventArgs).Control Then
                DirectCast(frm, frmInputAnalysis).SelectNextControl(DirectCast(frm, frmInputAnalysis).ActiveControl, Not DirectCast(e, KeyEventArgs).Shift, True, True, True)
            End If
        End Sub

        ''' <summary>
        ''' Marks the carriage return as handled, so the Enter that moved focus is not also
        ''' delivered to the control as a typed character.
        ''' </summary>
        Friend Shared Sub FormKeyPress(frm As Object, sender As Object, e As Object)
            If DirectCast(e, KeyPressEventArgs).KeyChar = ControlChars.Cr Then
                DirectCast(e, KeyPressEventArgs).Handled = True
            End If
        End Sub
#End Region

#Region "FormFunctionModule"
#Region "SpreadSheetに貼付処理"
        ''' <summary>
        ''' Splits text one token at a time with GetOneText, starting at SRow, SCol. A tab moves one
        ''' column right; CRLF moves to the next row and back to SCol. A token with no delimiter
        ''' after it is written and ends the paste. Cells outside the sheet are skipped while
        ''' parsing goes on. Example: "1", tab, "2", CRLF, "3" at (0,0) fills (0,0)=1, (0,1)=2 and
        ''' (1,0)=3.
        ''' </summary>
        Friend Shared Sub PastTextToSpreadSheet(frm As Object, ByVal SP As Object, ByVal SRow As Integer, SCol As Integer, ByVal ClipBoardText As String)
            Dim MaxRow As Integer = DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
            Dim MaxCol As Integer = DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.ColumnCount
            Dim FldDeli As String = ""
            Dim RecStr As String = ""

            Dim ClipBoardTextWork As String = ClipBoardText

            Dim mRow As Integer = SRow
            Dim mCol As Integer = SCol

            Do
                ' A trailing CRLF leaves the work text empty, which ends the loop here.
                If ClipBoardTextWork = "" Then
                    Exit Do
                End If

                RecStr = DirectCast(frm, frmInputAnalysis).GetOneText(ClipBoardTextWork, FldDeli)
                If mRow < MaxRow And mCol < MaxCol Then DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(mRow, mCol).Text = RecStr

                If FldDeli = vbTab Then
                    mCol = mCol + 1
                ElseIf FldDeli = vbCrLf Then
                    mCol = SCol
                    mRow = mRow + 1
                Else
                    Exit Sub
                End If
            Loop
        End Sub
#End Region

#Region "SpreadSheetのクリップボードより１レコード取得処理"
        ''' <summary>
        ''' Cuts the first token and its delimiter off ClipboardText, which is passed ByRef, and
        ''' reports the delimiter through FldDeliValue. InStr positions are 1-based, so Left(p-1) is
        ''' the token. The tab and CR never start at the same position, so one branch always
        ''' applies. When neither is found the text is returned whole and left unchanged, so callers
        ''' must stop on an empty FldDeliValue.
        ''' </summary>
        Friend Shared Function GetOneText(frm As Object, ByRef ClipboardText As String, ByRef FldDeliValue As String) As String
            Dim FldDeli As String = vbTab
            Dim RecDeli As String = vbCrLf
            Dim OneText As String = ""

            Dim PFldDeli As Integer = InStr(ClipboardText, FldDeli)
            Dim PRecDeli As Integer = InStr(ClipboardText, RecDeli)

            If PFldDeli = 0 And PRecDeli = 0 Then
                FldDeliValue = ""
                OneText = ClipboardText
            ElseIf PFldDeli > 0 And PRecDeli = 0 Then
                FldDeliValue = FldDeli
                OneText = Strings.Left(ClipboardText, PFldDeli - 1)
                ClipboardText = Strings.Right(ClipboardText, Len(ClipboardText) - PFldDeli)
            ElseIf PFldDeli = 0 And PRecDeli > 0 Then
                FldDeliValue = RecDeli
                OneText = Strings.Left(ClipboardText, PRecDeli - 1)
                ' CRLF is two characters, so one extra is dropped. For "2", CRLF, "3", PRecDeli is
                ' 2 and 4-2-1 keeps one character, "3".
                ClipboardText = Strings.Right(ClipboardText, Len(ClipboardText) - PRecDeli - 1)

            ElseIf PFldDeli < PRecDeli Then
                FldDeliValue = FldDeli
                OneText = Strings.Left(ClipboardText, PFldDeli - 1)
                ClipboardText = Strings.Right(ClipboardText, Len(ClipboardText) - PFldDeli)
            ElseIf PFldDeli > PRecDeli Then
                FldDeliValue = RecDeli
                OneText = Strings.Left(ClipboardText, PRecDeli - 1)
                ClipboardText = Strings.Right(ClipboardText, Len(ClipboardText) - PRecDeli - 1)
            End If

            Return OneText

        End Function
#End Region

#Region "SpreadSheetに貼付処理"
        ''' <summary>
        ''' Copies the grid held in ClipBoardText (RowCount, ColCount, Str) into the sheet from
        ''' SRow, SCol. Rows and columns beyond the sheet are cut off. The sheet's OperationMode is
        ''' switched to Normal for the writes and restored at the end.
        ''' </summary>
        Friend Shared Sub PastTextToSpreadSheet(frm As Object, ByVal SP As Object, ByVal SRow As Integer, SCol As Integer)
            Dim ColLoop As Integer
            Dim RowLoop As Integer
            Dim PastRow As Integer
            Dim PastCol As Integer

            Dim MaxRow As Integer = DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
            Dim MaxCol As Integer = DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.ColumnCount

            Dim mOperationMode As FarPoint.Win.Spread.OperationMode
            mOperationMode = DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.OperationMode

            DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.OperationMode = OperationMode.Normal

            PastRow = SRow
            For RowLoop = 0 To ClipBoardText.RowCount - 1
                If PastRow > MaxRow - 1 Then
                    Exit For
                End If

                PastCol = SCol
                For ColLoop = 0 To ClipBoardText.ColCount - 1
                    If PastCol > MaxCol - 1 Then
                        Exit For
                    End If

                    DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(PastRow, PastCol).Text = ClipBoardText.Str(RowLoop, ColLoop)
                    PastCol = PastCol + 1
                Next ColLoop
                PastRow = PastRow + 1
            Next RowLoop

            DirectCast(SP, FarPoint.Win.Spread.FpSpread).ActiveSheet.OperationMode = mOperationMode
        End Sub
#End Region

#Region "行貼付処理"
        ''' <summary>
        ''' Inserts blank rows at the selection without changing the sheet's row count. It finds how
        ''' many empty rows sit at the bottom and refuses when the selection needs more. It then
        ''' adds the rows, copies the bottom row's cell type and colours onto them, and removes the
        ''' same number from the end. Example: 100 rows with data through row 39 leaves 60 free.
        ''' Selecting rows 5..7 inserts 3 there; the count becomes 103, and rows 100..102 are
        ''' removed.
        ''' </summary>
        Friend Shared Sub PastLines(frm As Object, ByVal FarSp As Object)
            Dim SRow As Integer
            Dim ERow As Integer
            Dim PastRow As Integer
            Dim SCol As Integer
            Dim ECol As Integer
            Dim RowLoop As Integer
            Dim RowCount As Integer
            Dim PastRowCount As Integer
            Dim DtRow As Integer
            Dim AddRowCount As Integer

            With DirectCast(FarSp, FarPoint.Win.Spread.FpSpread)
                SRow = .ActiveSheet.ActiveRowIndex
                ERow = .ActiveSheet.Models.Selection.AnchorRow
                SCol = .ActiveSheet.Models.Selection.AnchorColumn

                PastRow = .ActiveSheet.Models.Selection.LeadRow
                ECol = .ActiveSheet.Models.Selection.LeadColumn

                RowCount = .ActiveSheet.RowCount
                ' Holds the column count despite its name; both cell loops below use it for
                ' columns.
                PastRowCount = .ActiveSheet.ColumnCount
                DtRow = 0
                ' Scans upward; DtRow becomes one past the lowest row holding any text. A fully
                ' empty sheet leaves it 0, so every row counts as free.
                For RowLoop = RowCount - 1 To 0 Step -1
                    For i As Integer = 0 To PastRowCount - 1
                        If .ActiveSheet.Cells(RowLoop, i).Text <> "" Then
                            DtRow = RowLoop + 1
                            Exit For
                        End If
                    Next i
                    If DtRow > 0 Then Exit For
                Next RowLoop
                AddRowCount = RowCount - DtRow

                ' Lead minus anchor plus one is the number of selected rows. A selection dragged
                ' upward gives 0 or less, and the else branch inserts a single row at the active
                ' row.
                Dim ReqSelection As Integer = PastRow - ERow + 1
                If ReqSelection > AddRowCount Then
                    MsgBox("すでに入力済みデータがあるため挿入できませんでした")
                    Exit Sub
                End If

                If ReqSelection > 0 Then
                    .ActiveSheet.AddRows(ERow, ReqSelection)
                Else
                    ERow = SRow
                    ReqSelection = 1
                    .ActiveSheet.AddRows(ERow, ReqSelection)
                End If
                '最終行の状態を追加した行にコピーする
                AddRowCount = .ActiveSheet.RowCount
                ' Positive only if AddRows actually grew the sheet; the formatting and trimming
                ' apply only then.
                Dim AddRowCount2 As Integer = AddRowCount - RowCount
                If AddRowCount2 > 0 Then
                    For RowLoop = ERow To ERow + ReqSelection - 1
                        For i As Integer = 0 To PastRowCount - 1
                            .ActiveSheet.Cells(RowLoop, i).CellType = .ActiveSheet.Cells(AddRowCount - 1, i).CellType
                            .ActiveSheet.Cells(RowLoop, i).BackColor = .ActiveSheet.Cells(AddRowCount - 1, i).BackColor
                            .ActiveSheet.Cells(RowLoop, i).ForeColor = .ActiveSheet.Cells(AddRowCount - 1, i).ForeColor
                        Next i
                    Next RowLoop

                    ' Drops the rows now at the end, equal in number to those inserted, restoring
                    ' the original RowCount.
                    .ActiveSheet.Rows.Remove(AddRowCount - AddRowCount2, AddRowCount2)
                End If
            End With

        End Sub
#End Region

#Region "行削除処理"
        ''' <summary>
        ''' Deletes the selected rows but keeps the row count constant. It appends the same number
        ''' of rows at the bottom, styled like the old last row, then removes the selection.
        ''' </summary>
        Friend Shared Sub DeleteLines(frm As Object, ByVal FarSp As Object)
            Dim SRow As Integer
            Dim ERow As Integer
            Dim SCol As Integer
            Dim ECol As Integer
            Dim DeleteRowCount As Integer
            Dim RowLoop As Integer
            Dim RowCount As Integer
            Dim ColCount As Integer

            With DirectCast(FarSp, FarPoint.Win.Spread.FpSpread)
                SRow = .ActiveSheet.ActiveRowIndex
                ERow = .ActiveSheet.Models.Selection.AnchorRow
                SCol = .ActiveSheet.Models.Selection.AnchorColumn
                DeleteRowCount = .ActiveSheet.Models.Selection.LeadRow
                ECol = .ActiveSheet.Models.Selection.LeadColumn
                RowCount = .ActiveSheet.RowCount
                ColCount = .ActiveSheet.ColumnCount

                Dim ReqSelection As Integer = DeleteRowCount - ERow + 1
                If ReqSelection > 0 Then
                    ' Selects whole rows across all columns before the prompt, so the user sees
                    ' exactly what will be removed.
                    .ActiveSheet.AddSelection(ERow, 0, ReqSelection, ColCount)
                Else
                    ERow = SRow
                    ReqSelection = 1
                    .ActiveSheet.AddSelection(ERow, 0, ReqSelection, ColCount)
                End If
                Dim CheckValue As Microsoft.VisualBasic.MsgBoxResult
                CheckValue = MsgBox("選択範囲を削除してよいですか？", MsgBoxStyle.OkCancel)
                ' Any answer other than Cancel deletes; the OkCancel box gives only OK or Cancel.
                If Not CheckValue = MsgBoxResult.Cancel Then
                    ' New rows go at the old end, copying cell type and colours from old row
                    ' RowCount-1, before RemoveRows shifts the rows up.
                    .ActiveSheet.AddRows(RowCount, ReqSelection)
                    For RowLoop = RowCount To RowCount + ReqSelection - 1
                        For i As Integer = 0 To ColCount - 1
                            .ActiveSheet.Cells(RowLoop, i).CellType = .ActiveSheet.Cells(RowCount - 1, i).CellType
                            .ActiveSheet.Cells(RowLoop, i).BackColor = .ActiveSheet.Cells(RowCount - 1, i).BackColor
                            .ActiveSheet.Cells(RowLoop, i).ForeColor = .ActiveSheet.Cells(RowCount - 1, i).ForeColor
                        Next i
                    Next RowLoop
                    .ActiveSheet.RemoveRows(ERow, ReqSelection)
                End If
            End With

        End Sub
#End Region

#Region "選択行コピー処理"
        ''' <summary>
        ''' Empties the clipboard, then selects and copies whole rows from the anchor row through
        ''' the lead row, across every column.
        ''' </summary>
        Friend Shared Sub CopyLines(frm As Object, ByVal FarSp As Object)
            Dim ERow As Integer
            Dim ECol As Integer
            Dim InsertRowCount As Integer
            Dim ColCount As Integer
            ERow = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.AnchorRow
            ECol = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.AnchorColumn
            Dim DeleteRowCount As Integer = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.LeadRow
            Dim DeleteColCount As Integer = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.LeadColumn
            InsertRowCount = DeleteRowCount - ERow + 1
            ColCount = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ColumnCount
            Clipboard.SetDataObject(New System.Windows.Forms.DataObject)   '空にする
            Clipboard.Clear()
            Threading.Thread.Sleep(100)  '0.1秒待機
            DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.AddSelection(ERow, 0, InsertRowCount, ColCount)
            DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ClipboardCopy(CType(5, FarPoint.Win.Spread.ClipboardCopyOptions))

        End Sub
#End Region

#Region "規定行貼付処理"
        ''' <summary>
        ''' Loads the clipboard into ClipBoardText before the four-argument PastTextToSpreadSheet
        ''' reads it. The column is forced to 0, so whole rows copied by CopyLines land aligned at
        ''' the row's first column.
        ''' </summary>
        Friend Shared Sub PastLinesKitei(frm As Object, ByVal FarSp As Object)
            Dim SRow As Integer
            Dim SCol As Integer
            SRow = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ActiveRowIndex
            SCol = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ActiveColumnIndex
            Call ClipBoardGetText()  'クリップボードをClipBoardTextに格納する
            SCol = 0 '0列目に貼り付ける
            DirectCast(frm, frmInputAnalysis).PastTextToSpreadSheet(DirectCast(FarSp, FarPoint.Win.Spread.FpSpread), SRow, SCol)
        End Sub
#End Region

#Region "セルコピー処理"
        ''' <summary>
        ''' Like CopyLines, but copies only the rectangle from the anchor cell to the lead cell
        ''' instead of whole rows.
        ''' </summary>
        Friend Shared Sub CopyCells(frm As Object, ByVal FarSp As Object)
            Dim ERow As Integer
            Dim ECol As Integer
            Dim InsertRowCount As Integer
            Dim InsertColCount As Integer
            ERow = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.AnchorRow
            ECol = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.AnchorColumn
            Dim DeleteRowCount As Integer = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.LeadRow
            Dim DeleteColCount As Integer = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.Models.Selection.LeadColumn
            InsertRowCount = DeleteRowCount - ERow + 1
            InsertColCount = DeleteColCount - ECol + 1
            Clipboard.SetDataObject(New System.Windows.Forms.DataObject)   '空にする
            Clipboard.Clear()
            Threading.Thread.Sleep(100)  '0.1秒待機
            DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.AddSelection(ERow, ECol, InsertRowCount, InsertColCount)
            DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ClipboardCopy(CType(5, FarPoint.Win.Spread.ClipboardCopyOptions))
        End Sub
#End Region

#Region "規定セル貼付処理"
        ''' <summary>
        ''' Same flow as PastLinesKitei, but pastes at the active cell, keeping its column.
        ''' </summary>
        Friend Shared Sub PastCellsKitei(frm As Object, ByVal FarSp As Object)

            Dim SRow As Integer
            Dim SCol As Integer
            SRow = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ActiveRowIndex
            SCol = DirectCast(FarSp, FarPoint.Win.Spread.FpSpread).ActiveSheet.ActiveColumnIndex
            Call ClipBoardGetText()  'クリップボードをClipBoardTextに格納する
            DirectCast(frm, frmInputAnalysis).PastTextToSpreadSheet(DirectCast(FarSp, FarPoint.Win.Spread.FpSpread), SRow, SCol)
        End Sub
#End Region

#End Region

    End Class
#End Region

End Class
