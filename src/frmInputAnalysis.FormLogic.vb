Imports ClassGeneWave.ClsGeneWaveModel
Imports IxsaLia.GeneWaveCom

Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class FormLogic
        ''' <summary>
        ''' form is typed Object, so every member access here is late-bound and resolved at run time
        ''' on the frmInputAnalysis instance passed in; a misspelt control name fails only when its
        ''' line runs.
        ''' </summary>
        Friend Shared Sub FormLoad(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            ' The form is placed at the menu position saved by ShowAnalysisForm.
            form.Icon = My.Resources.Gene_Wave_32
            form.Left = FormPosX
            form.Top = FormPosY
            ' While this flag is True, SetKeisanJyoken and SetWaveData return at once, so change
            ' handlers fired while the controls are filled below cannot write partly filled values
            ' back into GeneWaveData.
            form.frmLoadingFlag = True

            form.GroupBox2.Enabled = False
            form.GroupBox3.Enabled = False
            ' GroupBox2 was just disabled, so this hides GroupBox3; DispKeisanJyoken later enables
            ' one box by mode but never changes Visible.
            form.GroupBox3.Visible = form.GroupBox2.Enabled

            'コンボボックスの設定
            form.ComboBox1.Items.Clear()
            ' The item order matches the indices DispWaveData selects, with m/s2 at 0, and
            ' SetWaveData stores the selected item's text back.
            form.ComboBox1.Items.Add("m/s2")
            form.ComboBox1.Items.Add("cm/s2")
            form.ComboBox1.Items.Add("mm/s2")

            ' Conditions are shown before the wave data, and both calls copy GeneWaveData into
            ' controls, with the write-backs noted in DispKeisanJyoken.
            form.DispKeisanJyoken()
            form.DispWaveData()

            '基盤地震動のスペクトルを表示
            form.DispTargetSpectrum(True)

            form.TextBox25.ReadOnly = True
            form.TextBox26.ReadOnly = True
            form.TextBox27.ReadOnly = True
            form.TextBox28.ReadOnly = True
            form.TextBox29.ReadOnly = True
            form.TextBox30.ReadOnly = True
            form.TextBox31.ReadOnly = True
            form.TextBox32.ReadOnly = True
            form.TextBox33.ReadOnly = True
            form.TextBox34.ReadOnly = True
            form.TextBox35.ReadOnly = True
            form.TextBox36.ReadOnly = True
            form.TextBox37.ReadOnly = True
            form.TextBox38.ReadOnly = True

            ' All fifteen entries are created before any is filled, and the table below lists
            ' (CycleTime, SpectrumValue) pairs in ascending period order, from 0.02 to 80.
            form.KokuSpectorum(0) = New ClsTargetSpectrum
            form.KokuSpectorum(1) = New ClsTargetSpectrum
            form.KokuSpectorum(2) = New ClsTargetSpectrum
            form.KokuSpectorum(3) = New ClsTargetSpectrum
            form.KokuSpectorum(4) = New ClsTargetSpectrum
            form.KokuSpectorum(5) = New ClsTargetSpectrum
            form.KokuSpectorum(6) = New ClsTargetSpectrum
            form.KokuSpectorum(7) = New ClsTargetSpectrum
            form.KokuSpectorum(8) = New ClsTargetSpectrum
            form.KokuSpectorum(9) = New ClsTargetSpectrum
            form.KokuSpectorum(10) = New ClsTargetSpectrum
            form.KokuSpectorum(11) = New ClsTargetSpectrum
            form.KokuSpectorum(12) = New ClsTargetSpectrum
            form.KokuSpectorum(13) = New ClsTargetSpectrum
            form.KokuSpectorum(14) = New ClsTargetSpectrum

            form.KokuSpectorum(0).CycleTime = 0.02
            form.KokuSpectorum(0).SpectrumValue = 1.2096
            form.KokuSpectorum(1).CycleTime = 0.026
            form.KokuSpectorum(1).SpectrumValue = 1.6469
            form.KokuSpectorum(2).CycleTime = 0.03
            form.KokuSpectorum(2).SpectrumValue = 1.9576
            form.KokuSpectorum(3).CycleTime = 0.036
            form.KokuSpectorum(3).SpectrumValue = 2.4523
            form.KokuSpectorum(4).CycleTime = 0.042
            form.KokuSpectorum(4).SpectrumValue = 2.9813
            form.KokuSpectorum(5).CycleTime = 0.05
            form.KokuSpectorum(5).SpectrumValue = 3.7401
            form.KokuSpectorum(6).CycleTime = 0.06
            form.KokuSpectorum(6).SpectrumValue = 4.7746
            form.KokuSpectorum(7).CycleTime = 0.072
            form.KokuSpectorum(7).SpectrumValue = 6.1421
            form.KokuSpectorum(8).CycleTime = 0.086
            form.KokuSpectorum(8).SpectrumValue = 7.9113
            form.KokuSpectorum(9).CycleTime = 0.1
            form.KokuSpectorum(9).SpectrumValue = 9.8676
            form.KokuSpectorum(10).CycleTime = 0.13
            form.KokuSpectorum(10).SpectrumValue = 14.69
            form.KokuSpectorum(11).CycleTime = 0.16
            form.KokuSpectorum(11).SpectrumValue = 20.3718
            form.KokuSpectorum(12).CycleTime = 0.64
            form.KokuSpectorum(12).SpectrumValue = 81.4873
            form.KokuSpectorum(13).CycleTime = 10
            form.KokuSpectorum(13).SpectrumValue = 81.4873
            form.KokuSpectorum(14).CycleTime = 80
            form.KokuSpectorum(14).SpectrumValue = 10


            'Trifanac処理は行う事とする
            form.CheckBox13.Enabled = True
            ' This unqualified TrifunacFlag is set True on every load; it is separate from
            ' GeneWaveData.InputData.TrifunacFlag, which CheckBox8 shows and SetKeisanJyoken
            ' stores.
            TrifunacFlag = True


            'Tab表示
            form.TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

            'イベントの設定
            form.SetEvent(form.Controls)

            'データの変更はないものとする
            form.Enabled = True
            form.Size = New System.Drawing.Size(1280, 720)
            ' The flag is cleared only after the controls are filled and events are hooked, and
            ' DataChangeFlag is reset so the load itself does not count as a change.
            form.frmLoadingFlag = False
            form.DataChangeFlag = False

        End Sub

        ''' <summary>
        ''' Clearing FrmAnalysisFlag re-enables the menu's New and Open buttons, which ignore clicks
        ''' while it is True.
        ''' </summary>
        Friend Shared Sub FormClosed(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            'フォームの状態を未実行にしておく
            FrmAnalysisFlag = False
        End Sub

        ''' <summary>
        ''' Copies InputData into the condition controls; its only writes back to the model are
        ''' KokudoKotu.CheckFlag when the option is off and DataNum in mode 1.
        ''' </summary>
        Friend Shared Sub DispKeisanJyoken(ByVal form As Object)
            form.TextBox1.Text = GeneWaveData.InputData.Title

            form.TextBox2.Text = GeneWaveData.InputData.TimeStep
            form.TextBox3.Text = GeneWaveData.InputData.DataNum

            ' The duration is derived, e.g. 0.01 s × 6000 = 60 s, so the box is disabled, and the
            ' TextBox2 and TextBox3 change handlers keep it current.
            form.TextBox4.Text = GeneWaveData.InputData.TimeStep * GeneWaveData.InputData.DataNum
            form.TextBox4.Enabled = False

            ' The seed is shown in two boxes, and CopyTextBox5ToTextBox8 and
            ' CopyTextBox8ToTextBox5 keep them equal when either is edited.
            form.TextBox5.Text = GeneWaveData.InputData.RandomInitialNumber
            form.TextBox8.Text = GeneWaveData.InputData.RandomInitialNumber
            form.TextBox6.Text = GeneWaveData.InputData.JenningsM

            ' InitialMode 0 enables GroupBox2, 1 enables GroupBox3, and 2 enables neither but
            ' enables Label60; any other value leaves the controls as they were.
            Select Case GeneWaveData.InputData.InitialMode
                Case 0
                    form.RadioButton1.Checked = True
                    form.RadioButton2.Checked = False
                    form.RadioButton3.Checked = False

                    form.GroupBox2.Enabled = True
                    form.GroupBox3.Enabled = False


                    form.Label60.Enabled = False

                Case 1
                    form.RadioButton1.Checked = False
                    form.RadioButton2.Checked = True
                    form.RadioButton3.Checked = False

                    form.GroupBox2.Enabled = False
                    form.GroupBox3.Enabled = True


                    form.Label60.Enabled = False

                Case 2
                    form.RadioButton1.Checked = False
                    form.RadioButton2.Checked = False
                    form.RadioButton3.Checked = True

                    form.GroupBox2.Enabled = False
                    form.GroupBox3.Enabled = False
                    form.Label60.Enabled = True
            End Select

            'Group box内の切り替え
            Select Case GeneWaveData.InputData.InitialLevel
                ' InitialLevel 0 or 1 checks CheckBox1 or CheckBox2, which act as an exclusive
                ' pair, and CheckBoxLevel_CheckedChanged keeps them that way after load.
                Case 0
                    form.CheckBox1.Checked = True
                    form.CheckBox2.Checked = False
                Case 1
                    form.CheckBox1.Checked = False
                    form.CheckBox2.Checked = True
            End Select

            form.TextBox7.Text = GeneWaveData.InputData.MinSpectralRatio.ConditionValue
            ' Each condition pairs a value with a CheckFlag, and its text box is enabled only
            ' while the check box is checked; CheckBoxCondition_CheckedChanged keeps this true
            ' after load.
            form.CheckBox3.Checked = GeneWaveData.InputData.MinSpectralRatio.CheckFlag

            '最小スペクトル比
            form.TextBox7.Enabled = form.CheckBox3.Checked

            'ＳＩ値に対する制限
            form.TextBox10.Text = GeneWaveData.InputData.MinSIvalue.ConditionValue
            form.CheckBox5.Checked = GeneWaveData.InputData.MinSIvalue.CheckFlag

            form.TextBox10.Enabled = form.CheckBox5.Checked

            form.TextBox9.Text = GeneWaveData.InputData.MaxErrorStandardDeviation.ConditionValue
            form.CheckBox4.Checked = GeneWaveData.InputData.MaxErrorStandardDeviation.CheckFlag

            form.TextBox9.Enabled = form.CheckBox4.Checked

            form.TextBox11.Text = GeneWaveData.InputData.MaxErrorMean.ConditionValue
            form.CheckBox6.Checked = GeneWaveData.InputData.MaxErrorMean.CheckFlag


            form.TextBox11.Enabled = form.CheckBox6.Checked

            form.TextBox12.Text = GeneWaveData.InputData.MinCycleTime
            form.TextBox13.Text = GeneWaveData.InputData.MaxCycleTime
            form.TextBox14.Text = GeneWaveData.InputData.CyclePointNum
            form.TextBox15.Text = GeneWaveData.InputData.ConvergenceNumber

            ' With the option off, the controls are disabled and the model's CheckFlag is forced
            ' to False, so the box is unchecked below and SetKeisanJyoken later stores False.
            If Option_国土交通省の適合仕様 Then
                form.CheckBox7.Enabled = True
                form.TextBox16.Enabled = True
                form.Label20.Enabled = True
                form.Label21.Enabled = True
                form.CheckBox7.Checked = GeneWaveData.InputData.KokudoKotu.CheckFlag
            Else
                form.CheckBox7.Enabled = False
                form.TextBox16.Enabled = False
                form.Label20.Enabled = False
                form.Label21.Enabled = False
                GeneWaveData.InputData.KokudoKotu.CheckFlag = False
            End If

            '国土交通省仕様による誤差値
            form.TextBox16.Text = GeneWaveData.InputData.KokudoKotu.ConditionValue

            ' This is applied after both branches, so the check box matches the model and
            ' TextBox16 is enabled only when it is checked.
            form.CheckBox7.Checked = GeneWaveData.InputData.KokudoKotu.CheckFlag
            form.TextBox16.Enabled = form.CheckBox7.Checked

            'Trifunac補正
            If GeneWaveData.InputData.TrifunacFlag = True Then
                form.CheckBox8.Checked = True
            Else
                form.CheckBox8.Checked = False
            End If

            ' In mode 1, DataNum is derived from a fixed length of 60 s at level 0 or 120 s at
            ' level 1; for example, dt = 0.01 gives 6000 or 12000, and CLng rounds to the nearest
            ' whole number.
            If GeneWaveData.InputData.InitialMode = 1 Then
                Dim mdt As Double = GeneWaveData.InputData.TimeStep
                Dim miDataNum As Long
                ' If dt is 0 or less, or neither level is checked, miDataNum keeps its default 0
                ' and DataNum becomes 0.
                If form.CheckBox1.Checked And mdt > 0 Then
                    miDataNum = CLng(60.0R / mdt)
                ElseIf form.CheckBox2.Checked And mdt > 0 Then
                    miDataNum = CLng(120 / mdt)
                End If

                GeneWaveData.InputData.DataNum = miDataNum
                form.TextBox3.Text = GeneWaveData.InputData.DataNum
                ' The derived count is locked so it cannot be typed over, and other modes unlock
                ' it.
                form.TextBox3.Enabled = False
            Else
                form.TextBox3.Enabled = True
            End If
        End Sub
        ''' <summary>
        ''' Copies the condition controls back into InputData, the reverse of DispKeisanJyoken, and
        ''' does nothing while frmLoadingFlag is set.
        ''' </summary>
        Friend Shared Sub SetKeisanJyoken(ByVal form As Object)
            If Not form.frmLoadingFlag Then
                ' ChgDb turns blank or non-numeric text into 0, and CLng then rounds, so "6000.6"
                ' gives 6001.
                GeneWaveData.InputData.TimeStep = ChgDb(form.TextBox2.Text)
                GeneWaveData.InputData.DataNum = CLng(ChgDb(form.TextBox3.Text))
                ' Unlike the ChgDb fields, CLng on the raw text of TextBox5, TextBox14 and
                ' TextBox15 throws InvalidCastException for empty or non-numeric text.
                GeneWaveData.InputData.RandomInitialNumber = CLng(form.TextBox5.Text)
                GeneWaveData.InputData.JenningsM = form.TextBox6.Text
                ' If no button is checked, InitialMode keeps its previous value, and the same
                ' holds for InitialLevel below.
                If form.RadioButton1.Checked Then
                    GeneWaveData.InputData.InitialMode = 0
                End If
                If form.RadioButton2.Checked Then
                    GeneWaveData.InputData.InitialMode = 1
                End If
                If form.RadioButton3.Checked Then
                    GeneWaveData.InputData.InitialMode = 2
                End If

                'Group box内の切り替え
                If form.CheckBox1.Checked Then
                    GeneWaveData.InputData.InitialLevel = 0
                End If
                If form.CheckBox2.Checked Then
                    GeneWaveData.InputData.InitialLevel = 1
                End If

                ' Each condition value and its CheckFlag are stored even when the check box is
                ' off, so the value survives until the box is checked again.
                GeneWaveData.InputData.MinSpectralRatio.ConditionValue = form.TextBox7.Text
                GeneWaveData.InputData.MinSpectralRatio.CheckFlag = form.CheckBox3.Checked
                GeneWaveData.InputData.MinSIvalue.ConditionValue = form.TextBox10.Text
                GeneWaveData.InputData.MinSIvalue.CheckFlag = form.CheckBox5.Checked
                GeneWaveData.InputData.MaxErrorStandardDeviation.ConditionValue = form.TextBox9.Text
                GeneWaveData.InputData.MaxErrorStandardDeviation.CheckFlag = form.CheckBox4.Checked
                GeneWaveData.InputData.MaxErrorMean.ConditionValue = form.TextBox11.Text
                GeneWaveData.InputData.MaxErrorMean.CheckFlag = form.CheckBox6.Checked
                GeneWaveData.InputData.MinCycleTime = form.TextBox12.Text
                GeneWaveData.InputData.MaxCycleTime = form.TextBox13.Text
                GeneWaveData.InputData.CyclePointNum = CLng(form.TextBox14.Text)
                GeneWaveData.InputData.ConvergenceNumber = CLng(form.TextBox15.Text)

                GeneWaveData.InputData.KokudoKotu.ConditionValue = form.TextBox16.Text
                GeneWaveData.InputData.KokudoKotu.CheckFlag = form.CheckBox7.Checked

                ' CheckBox8 sets the model's flag, not the unqualified TrifunacFlag set in
                ' FormLoad.
                GeneWaveData.InputData.TrifunacFlag = form.CheckBox8.Checked
                ' This is the same derivation as in DispKeisanJyoken, so in mode 1 any change to
                ' the time step or level overrides a typed DataNum.
                If GeneWaveData.InputData.InitialMode = 1 Then
                    Dim mdt As Double = GeneWaveData.InputData.TimeStep
                    Dim miDataNum As Long
                    If form.CheckBox1.Checked And mdt > 0 Then
                        miDataNum = CLng(60.0R / mdt)
                    ElseIf form.CheckBox2.Checked And mdt > 0 Then
                        miDataNum = CLng(120 / mdt)
                    End If
                    GeneWaveData.InputData.DataNum = miDataNum
                    form.TextBox3.Text = GeneWaveData.InputData.DataNum
                    form.TextBox3.Enabled = False
                Else
                    form.TextBox3.Enabled = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' Switching radio buttons raises this handler more than once, and DispKeisanJyoken sets
        ''' the buttons again; the three guards return when the checked button already equals
        ''' InitialMode, so only a real mode change goes on.
        ''' </summary>
        Friend Shared Sub RadioButtonMode_CheckedChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            'ランダム加速度の生成方法の選択
            If form.RadioButton1.Checked And GeneWaveData.InputData.InitialMode = 0 Then
                Exit Sub
            End If
            If form.RadioButton2.Checked And GeneWaveData.InputData.InitialMode = 1 Then
                Exit Sub
            End If
            If form.RadioButton3.Checked And GeneWaveData.InputData.InitialMode = 2 Then
                Exit Sub
            End If

            ' The other entries are stored first, so DispKeisanJyoken below does not overwrite
            ' unsaved edits with old model values.
            form.SetKeisanJyoken()

            ' The mode is set again here because SetKeisanJyoken skips everything while
            ' frmLoadingFlag is True.
            If form.RadioButton1.Checked Then
                GeneWaveData.InputData.InitialMode = 0
            End If
            If form.RadioButton2.Checked Then
                GeneWaveData.InputData.InitialMode = 1
            End If
            If form.RadioButton3.Checked Then
                GeneWaveData.InputData.InitialMode = 2
            End If

            ' Redisplays the conditions so the group boxes, Label60 and the DataNum lock follow
            ' the new mode.
            form.DispKeisanJyoken()
        End Sub
        Friend Shared Sub CopyTextBox5ToTextBox8(ByVal form As Object, ByVal sender As Object, ByVal e As Object)

            ' Mirrors the seed into TextBox8 so both seed boxes show the same text.
            form.TextBox8.Text = form.TextBox5.Text

        End Sub
        Friend Shared Sub CopyTextBox8ToTextBox5(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            ' Mirrors CopyTextBox5ToTextBox8 in the other direction.
            form.TextBox5.Text = form.TextBox8.Text

        End Sub
        Friend Shared Sub CheckBoxLevel_CheckedChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            ' Setting Checked below raises this handler again, and CheckChanging makes those
            ' nested calls return at once.
            If form.CheckChanging Then
                Exit Sub
            Else
                form.CheckChanging = True
            End If
            ' The late-bound sender.name reads the Name property because late binding ignores
            ' case.
            Dim pName As Object = sender.name
            'Group box内の切り替え
            If pName = "CheckBox1" Then
                ' The clicked box is left checked and the other unchecked, so clicking the checked
                ' box cannot clear both; for example, clicking CheckBox1 while it is checked sets
                ' it back to checked.
                form.CheckBox1.Checked = True
                form.CheckBox2.Checked = False

            ElseIf pName = "CheckBox2" Then
                form.CheckBox2.Checked = True
                form.CheckBox1.Checked = False
            End If

            ' Stores the level and, in mode 1, recomputes DataNum from it.
            form.SetKeisanJyoken()

            ' The guard is reset last so the next user click is handled.
            form.CheckChanging = False

        End Sub
        Friend Shared Sub CheckBoxCondition_CheckedChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            ' Only toggles Enabled on the matching text box; the CheckFlag reaches the model when
            ' SetKeisanJyoken runs.
            Dim pName As Object = sender.name

            If pName = "CheckBox3" Then
                form.TextBox7.Enabled = form.CheckBox3.Checked
            ElseIf pName = "CheckBox4" Then
                form.TextBox9.Enabled = form.CheckBox4.Checked
            ElseIf pName = "CheckBox5" Then
                form.TextBox10.Enabled = form.CheckBox5.Checked
            ElseIf pName = "CheckBox6" Then
                form.TextBox11.Enabled = form.CheckBox6.Checked
            ElseIf pName = "CheckBox7" Then
                form.TextBox16.Enabled = form.CheckBox7.Checked
            End If
        End Sub
        ''' <summary>
        ''' Writes the title straight into the model with no frmLoadingFlag check; during load, the
        ''' text being set equals the model's title.
        ''' </summary>
        Friend Shared Sub TextBox1_TextChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            '解析履歴のタイトル
            GeneWaveData.InputData.Title = form.TextBox1.Text
        End Sub
        Friend Shared Sub TextBox2_TextChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            ' Uses ChgDb so partial or blank entries give 0 instead of failing; for example, 0.005
            ' and 4000 give 20.
            form.TextBox4.Text = ChgDb(form.TextBox2.Text) * ChgDb(form.TextBox3.Text)
        End Sub
        Friend Shared Sub TextBox3_TextChanged(ByVal form As Object, ByVal sender As Object, ByVal e As Object)
            form.TextBox4.Text = ChgDb(form.TextBox2.Text) * ChgDb(form.TextBox3.Text)
        End Sub
        ''' <summary>
        ''' Copies the wave-input settings from InputData into the controls and draws the wave when
        ''' data is loaded.
        ''' </summary>
        Friend Shared Sub DispWaveData(ByVal form As Object)
            form.TextBox1.Text = GeneWaveData.InputData.Title

            form.Label25.Text = GeneWaveData.InputData.WaveFileName

            ' WaveType 0 enables GroupBox9 and GroupBox14 and 1 disables them; other values leave
            ' them as they are.
            Select Case GeneWaveData.InputData.WaveType
                Case 0
                    form.RadioButton4.Checked = True
                    form.RadioButton5.Checked = False
                    form.GroupBox9.Enabled = True
                    form.GroupBox14.Enabled = True
                Case 1
                    form.RadioButton4.Checked = False
                    form.RadioButton5.Checked = True
                    form.GroupBox9.Enabled = False
                    form.GroupBox14.Enabled = False

            End Select

            ' DelimitType 0 to 3 checks one of CheckBox9 to CheckBox12, and the others are not
            ' unchecked here.
            Select Case GeneWaveData.InputData.DelimitType
                Case 0
                    form.CheckBox9.Checked = True
                Case 1
                    form.CheckBox10.Checked = True
                Case 2
                    form.CheckBox11.Checked = True
                Case 3
                    form.CheckBox12.Checked = True
            End Select

            form.TextBox18.Text = GeneWaveData.InputData.OneLineDataNum
            form.TextBox23.Text = GeneWaveData.InputData.OneDataKetaNum
            form.TextBox19.Text = GeneWaveData.InputData.WaveHederNum

            form.TextBox20.Text = GeneWaveData.InputData.WaveMaxDataNum

            form.TextBox21.Text = GeneWaveData.InputData.WaveTimeStep

            ' m/s2 selects index 0, and text matching no Case leaves the selection unchanged.
            Select Case GeneWaveData.InputData.WaveTani
                Case "m/s2"
                    form.ComboBox1.SelectedIndex = 0
                Case ""
                    form.ComboBox1.SelectedIndex = 1
                Case ""
                    form.ComboBox1.SelectedIndex = 2
                Case Else

            End Select

            'テキストデータ表示
            form.DispWaveTextData()

            ' Button7 is enabled only when a wave file name is set.
            If GeneWaveData.InputData.WaveFileName = "" Then
                form.Button7.Enabled = False
            Else
                form.Button7.Enabled = True
            End If

            'データがあればグラフ表示
            If GeneWaveData.InputData.WaveDataFlag Then
                ' The graph is drawn only when WaveDataFlag says wave data is loaded.
                form.DrawWaveFunction()
            End If

        End Sub
        ''' <summary>
        ''' Copies the wave-input controls back into InputData and is skipped while frmLoadingFlag
        ''' is set.
        ''' </summary>
        Friend Shared Sub SetWaveData(ByVal form As Object)
            If Not form.frmLoadingFlag Then
                GeneWaveData.InputData.WaveFileName = form.Label25.Text

                If form.RadioButton4.Checked Then
                    GeneWaveData.InputData.WaveType = 0
                End If
                If form.RadioButton5.Checked Then
                    GeneWaveData.InputData.WaveType = 1
                End If

                ' Later checks overwrite earlier ones, so when several boxes are checked the
                ' highest-numbered one wins, e.g. CheckBox9 and CheckBox11 give 2; with none
                ' checked, the old value is kept.
                If form.CheckBox9.Checked Then
                    GeneWaveData.InputData.DelimitType = 0
                End If
                If form.CheckBox10.Checked Then
                    GeneWaveData.InputData.DelimitType = 1
                End If
                If form.CheckBox11.Checked Then
                    GeneWaveData.InputData.DelimitType = 2
                End If
                If form.CheckBox12.Checked Then
                    GeneWaveData.InputData.DelimitType = 3
                End If

                ' ChgDb makes blanks 0, and CInt rounds half to even, so "2.5" gives 2.
                GeneWaveData.InputData.OneLineDataNum = CInt(ChgDb(form.TextBox18.Text))
                GeneWaveData.InputData.OneDataKetaNum = CInt(ChgDb(form.TextBox23.Text))
                GeneWaveData.InputData.WaveHederNum = CInt(ChgDb(form.TextBox19.Text))
                GeneWaveData.InputData.WaveMaxDataNum = CLng(ChgDb(form.TextBox20.Text))
                GeneWaveData.InputData.WaveTimeStep = ChgDb(form.TextBox21.Text)
                ' SelectedItem is the item text, or Nothing when no item is selected.
                GeneWaveData.InputData.WaveTani = form.ComboBox1.SelectedItem
            End If
        End Sub

    End Class

End Class
