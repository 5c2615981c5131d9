Imports System.Globalization

''' <summary>模擬地震波作成データ(計算条件・既存波形・目標スペクトル・計算結果)</summary>
Partial Public Class ClsGeneWaveModel

    ''' <summary>Trifunac補正(基線補正)を行う</summary>
    Public Shared TrifunacFlag As Boolean

    ''' <summary>
    ''' ReadDataFile replaces both objects, so a reference kept to the old ones will not see newly
    ''' read data.
    ''' </summary>
    Public InputData As New ClsInputData
    Public SolveData As New ClsSolveData

    ''' <summary>データファイルのフルパス</summary>
    Public DataFilePath As String = ""

    ''' <summary>データファイルのフォルダ</summary>
    Public ReadOnly Property DataPathName() As String
        Get
            ' An empty path returns "" at once instead of asking Path for its folder.
            If DataFilePath = "" Then Return ""
            Return Path.GetDirectoryName(DataFilePath)
        End Get
    End Property

    ''' <summary>データファイルの名前</summary>
    Public ReadOnly Property DataFileName() As String
        Get
            Return Path.GetFileName(DataFilePath)
        End Get
    End Property

#Region "データクラス"
    ''' <summary>目標スペクトル 1点(周期 sec、擬似速度応答 cm/s)</summary>
    Public Class ClsTargetSpectrum
        Public CycleTime As Double
        Public SpectrumValue As Double
    End Class

    ''' <summary>収束判定条件(値と判定するか)</summary>
    Public Class ClsCondition
        ''' <summary>
        ''' ConditionValue is a lower bound for the Min conditions and an upper bound for the
        ''' others. With CheckFlag off, JudgeSpectrum ignores it.
        ''' </summary>
        Public ConditionValue As Double
        Public CheckFlag As Boolean

        Public Sub New(ByVal value As Double, ByVal flag As Boolean)
            ConditionValue = value
            CheckFlag = flag
        End Sub
    End Class

    ''' <summary>計算条件</summary>
    Public Class ClsInputData
        Public Title As String = "模擬地震波"
        Public TimeStep As Double = 0.01
        ''' <summary>
        ''' 4096 samples at 0.01 s give a 40.96 s wave; makeGeneWaveData pads this to a power of two
        ''' of at least twice the length.
        ''' </summary>
        Public DataNum As Long = 4096
        Public RandomInitialNumber As Long = 1
        Public JenningsM As Double = 7.0
        ''' <summary>0:乱数位相＋Jennings包絡、1:乱数位相＋一定継続時間、2:既存波の位相</summary>
        Public InitialMode As Integer = 0
        ''' <summary>InitialMode=1 の継続時間 0:60秒、1:120秒</summary>
        Public InitialLevel As Integer = 0

        ''' <summary>
        ''' The smallest computed/target ratio over the check periods must be at least 0.85.
        ''' </summary>
        Public MinSpectralRatio As New ClsCondition(0.85, True)
        ''' <summary>
        ''' The SI ratio must be at least 1.0. makeGeneWaveData also uses this value to raise the
        ''' whole spectrum by up to 1% per pass.
        ''' </summary>
        Public MinSIvalue As New ClsCondition(1.0, True)
        ''' <summary>
        ''' The standard deviation of the ratios divided by their mean must be at most 0.05.
        ''' </summary>
        Public MaxErrorStandardDeviation As New ClsCondition(0.05, True)
        ''' <summary>
        ''' |1 - mean ratio| must be at most 0.02.
        ''' </summary>
        Public MaxErrorMean As New ClsCondition(0.02, True)
        ''' <summary>
        ''' The largest |1 - ratio| must be at most 0.1; this check is off by default.
        ''' </summary>
        Public KokudoKotu As New ClsCondition(0.1, False)

        ''' <summary>
        ''' Check periods are spaced logarithmically from MinCycleTime to MaxCycleTime over
        ''' CyclePointNum points.
        ''' </summary>
        Public MinCycleTime As Double = 0.02
        Public MaxCycleTime As Double = 5.0
        Public CyclePointNum As Long = 100
        ''' <summary>
        ''' The maximum number of correction passes.
        ''' </summary>
        Public ConvergenceNumber As Long = 30
        ''' <summary>
        ''' Here this flag is only saved and read with the data file; RecalcGeneWaveResult reads the
        ''' Shared TrifunacFlag of the model instead.
        ''' </summary>
        Public TrifunacFlag As Boolean = True

        '既存波形ファイル
        Public WaveFileName As String = ""
        ''' <summary>0:テキスト、1:K-NET/KiK-net</summary>
        Public WaveType As Integer = 0
        ''' <summary>0:空白、1:カンマ、2:タブ、3:固定長</summary>
        Public DelimitType As Integer = 0
        ''' <summary>
        ''' For fixed-width text, each line holds OneLineDataNum fields of OneDataKetaNum characters
        ''' each.
        ''' </summary>
        Public OneLineDataNum As Integer = 8
        Public OneDataKetaNum As Integer = 10
        ''' <summary>
        ''' The number of leading lines skipped before the data.
        ''' </summary>
        Public WaveHederNum As Integer = 0
        ''' <summary>読み込む最大データ数(0:すべて)</summary>
        Public WaveMaxDataNum As Long = 0
        ''' <summary>
        ''' The sampling interval of the existing record, used to resample it to TimeStep.
        ''' </summary>
        Public WaveTimeStep As Double = 0.01
        ''' <summary>
        ''' "m/s2" values are multiplied by 100 and "mm/s2" values by 0.1 when read; any other text
        ''' is taken as gal.
        ''' </summary>
        Public WaveTani As String = "cm/s2"
        ''' <summary>
        ''' Raw lines of the wave file. They are stored in the data file so that WaveData can be
        ''' rebuilt from them.
        ''' </summary>
        Public WaveLine As New List(Of String)
        ''' <summary>既存波形(gal)</summary>
        Public WaveData As New List(Of Double)
        ''' <summary>
        ''' When True, ReadDataFile rebuilds WaveData from WaveLine.
        ''' </summary>
        Public WaveDataFlag As Boolean = False

        '目標スペクトル
        Public DampingRatio As Double = 0.05
        ''' <summary>
        ''' Must be in rising CycleTime with positive values for TargetSpectrum.
        ''' </summary>
        Public SpectrumData As New List(Of ClsTargetSpectrum)
    End Class

    ''' <summary>計算結果</summary>
    Public Class ClsSolveData
        Public AccData As New List(Of Double)
        Public VelData As New List(Of Double)
        Public DisData As New List(Of Double)
        ''' <summary>
        ''' Must be set before RecalcGeneWaveResult runs.
        ''' </summary>
        Public StepTime As Double
        Public Header1 As String = ""
        Public Header2 As String = ""

        '周期ごとの作成波と目標のスペクトル
        Public CycleTime As New List(Of Double)
        Public SpectrumValue As New List(Of Double)
        Public TargetValue As New List(Of Double)

        ''' <summary>
        ''' The number of correction passes made.
        ''' </summary>
        Public IterationCount As Integer
        Public MinSpectralRatio As Double
        Public ErrorStandardDeviation As Double
        Public ErrorMean As Double
        Public SIRatio As Double
        Public KokudoError As Double
        Public SIValue As Double
        Public TargetSIValue As Double
        Public MaxAcc As Double
        Public MaxVel As Double
        Public MaxDis As Double
    End Class
#End Region

#Region "既存波形の読込"
    ''' <summary>WaveLine が K-NET/KiK-net の ASCII 形式か</summary>
    Public Function CheckKNETandKiKnet() As Boolean
        With InputData
            If .WaveLine.Count <= 17 Then Return False
            Return .WaveLine(0).StartsWith("Origin Time") And FindKnetHeader("Sampling Freq(Hz)") <> "" _
                And FindKnetHeader("Scale Factor") <> "" And .WaveLine(16).StartsWith("Memo")
        End With
    End Function

    ''' <summary>K-NET/KiK-net のヘッダー17行から項目の値を取り出す</summary>
    Private Function FindKnetHeader(ByVal name As String) As String
        For i As Integer = 0 To 16
            ' The name must start the line, and the rest of the line after it is trimmed, so
            ' "Scale Factor   a/b" gives "a/b".
            If InputData.WaveLine(i).StartsWith(name) Then Return Trim(Mid(InputData.WaveLine(i), Len(name) + 1))
        Next i
        Return ""
    End Function

    ''' <summary>K-NET/KiK-net の記録から波形(gal、平均0)を作る</summary>
    Public Sub makeWaveDataFromKnet()
        With InputData
            ' "100Hz" becomes "100", and Val gives 100.
            Dim freq As Double = Val(Replace(FindKnetHeader("Sampling Freq(Hz)"), "Hz", ""))
            Dim scale() As String = FindKnetHeader("Scale Factor").Split("/"c)
            ' The header value must contain "/". Val reads each side up to its first non-numeric
            ' character, so "2000(gal)/1000000" gives 2000 / 1000000 = 0.002 per count.
            Dim factor As Double = Val(scale(0)) / Val(scale(1))

            .WaveType = 1
            ' These settings record the fixed layout, so a saved file describes how WaveData was
            ' read.
            .WaveHederNum = 17
            .OneLineDataNum = 8
            .DelimitType = 0
            .WaveTani = "cm/s2"
            ' 100 Hz gives 0.01 s.
            .WaveTimeStep = 1.0 / freq

            .WaveData.Clear()
            ' Every space-separated value after the 17 header lines is read, however many are on a
            ' line.
            For i As Integer = 17 To .WaveLine.Count - 1
                For Each s As String In .WaveLine(i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    .WaveData.Add(Val(s) * factor)
                Next
            Next i

            '平均値を除く
            If .WaveData.Count > 0 Then
                Dim mean As Double = 0
                For Each v As Double In .WaveData
                    mean += v
                Next
                mean /= .WaveData.Count
                For i As Integer = 0 To .WaveData.Count - 1
                    .WaveData(i) -= mean
                Next i
            End If
        End With
    End Sub

    ''' <summary>テキストの波形ファイルを書式の設定どおりに読む(gal)</summary>
    Public Sub makeWaveDataFromFree()
        With InputData
            Dim factor As Double = 1.0
            If .WaveTani = "m/s2" Then factor = 100.0
            If .WaveTani = "mm/s2" Then factor = 0.1

            .WaveData.Clear()
            ' Reading starts after WaveHederNum header lines; 0 reads from the first line.
            For i As Integer = .WaveHederNum To .WaveLine.Count - 1
                Dim line As String = .WaveLine(i)
                Dim items() As String
                Select Case .DelimitType
                    Case 1
                        items = line.Split(","c)
                    Case 2
                        items = line.Split(ControlChars.Tab)
                    Case 3
                        ReDim items(.OneLineDataNum - 1)
                        For k As Integer = 0 To .OneLineDataNum - 1
                            ' With width 10, field k = 2 is characters 21 to 30. Mid gives "" past
                            ' the end of a short line, and the blank test below skips it.
                            items(k) = Mid(line, k * .OneDataKetaNum + 1, .OneDataKetaNum)
                        Next k
                    Case Else
                        ' Repeated spaces give empty items, which the blank test below skips.
                        items = line.Split(" "c)
                End Select

                For Each s As String In items
                    If Trim(s) <> "" Then
                        ' Stops once WaveMaxDataNum values have been read; 0 means no limit.
                        If .WaveMaxDataNum > 0 And .WaveData.Count >= .WaveMaxDataNum Then Exit Sub
                        ' Values use a period as the decimal point whatever the locale. Text that
                        ' is not a number throws, leaving WaveData with the values read so far.
                        .WaveData.Add(Double.Parse(Trim(s), CultureInfo.InvariantCulture) * factor)
                    End If
                Next
            Next i
        End With
    End Sub
#End Region

#Region "速度・変位"
    ''' <summary>加速度から速度・変位を台形積分で求める(TrifunacFlag で基線補正)</summary>
    Public Sub RecalcGeneWaveResult()
        With SolveData
            ' With no samples the arrays are empty and the maxima come out as 0.
            Dim n As Integer = .AccData.Count
            Dim dt As Double = .StepTime
            Dim acc(n - 1) As Double
            Dim vel(n - 1) As Double
            Dim dis(n - 1) As Double
            ' Baseline correction works on a copy, so AccData itself is not changed.
            .AccData.CopyTo(acc)

            '加速度の平均を除く
            If TrifunacFlag And n > 0 Then
                Dim mean As Double = 0
                For i As Integer = 0 To n - 1
                    mean += acc(i)
                Next i
                mean /= n
                For i As Integer = 0 To n - 1
                    acc(i) -= mean
                Next i
            End If

            ' Trapezoid integration from vel(0) = 0: each step adds the mean of two accelerations
            ' times dt.
            For i As Integer = 1 To n - 1
                vel(i) = vel(i - 1) + (acc(i - 1) + acc(i)) * dt / 2
            Next i

            '速度の最小二乗直線を除く
            If TrifunacFlag And n > 1 Then
                ' st, sv, stt and stv are the sums for a least-squares line through (i·dt,
                ' vel(i)). The n > 1 test keeps the denominator n·stt − st² from being zero.
                Dim st, sv, stt, stv As Double
                For i As Integer = 0 To n - 1
                    st += i * dt
                    sv += vel(i)
                    stt += (i * dt) ^ 2
                    stv += i * dt * vel(i)
                Next i
                ' b is the slope and a the intercept of that line.
                Dim b As Double = (n * stv - st * sv) / (n * stt - st * st)
                Dim a As Double = (sv - b * st) / n
                For i As Integer = 0 To n - 1
                    vel(i) -= a + b * i * dt
                Next i
            End If

            ' Displacement is integrated the same way from dis(0) = 0, using the corrected
            ' velocity.
            For i As Integer = 1 To n - 1
                dis(i) = dis(i - 1) + (vel(i - 1) + vel(i)) * dt / 2
            Next i

            .VelData = New List(Of Double)(vel)
            .DisData = New List(Of Double)(dis)
            .MaxVel = MaxAbs(vel)
            .MaxDis = MaxAbs(dis)
        End With
    End Sub

    Private Shared Function MaxAbs(ByVal data() As Double) As Double
        Dim m As Double = 0
        For Each v As Double In data
            If Abs(v) > m Then m = Abs(v)
        Next
        Return m
    End Function
#End Region

#Region "データファイル"
    ''' <summary>計算条件を DataFilePath に書く(1行に 名前=値)</summary>
    Public Sub SaveDataFile()
        ' Each setting is one "name=value" line. Spectrum and WaveLine repeat once per item in
        ' list order, so ReadDataFile rebuilds the lists in the same order.
        Dim lines As New List(Of String)
        With InputData
            lines.Add("Title=" & .Title)
            ' Num writes a round-trip invariant form, so Dbl reads back the same Double.
            lines.Add("TimeStep=" & Num(.TimeStep))
            lines.Add("DataNum=" & .DataNum)
            lines.Add("RandomInitialNumber=" & .RandomInitialNumber)
            lines.Add("JenningsM=" & Num(.JenningsM))
            lines.Add("InitialMode=" & .InitialMode)
            lines.Add("InitialLevel=" & .InitialLevel)
            ' Conditions are written as "value,flag", with the flag as True or False.
            lines.Add("MinSpectralRatio=" & Num(.MinSpectralRatio.ConditionValue) & "," & .MinSpectralRatio.CheckFlag)
            lines.Add("MinSIvalue=" & Num(.MinSIvalue.ConditionValue) & "," & .MinSIvalue.CheckFlag)
            lines.Add("MaxErrorStandardDeviation=" & Num(.MaxErrorStandardDeviation.ConditionValue) & "," & .MaxErrorStandardDeviation.CheckFlag)
            lines.Add("MaxErrorMean=" & Num(.MaxErrorMean.ConditionValue) & "," & .MaxErrorMean.CheckFlag)
            lines.Add("KokudoKotu=" & Num(.KokudoKotu.ConditionValue) & "," & .KokudoKotu.CheckFlag)
            lines.Add("MinCycleTime=" & Num(.MinCycleTime))
            lines.Add("MaxCycleTime=" & Num(.MaxCycleTime))
            lines.Add("CyclePointNum=" & .CyclePointNum)
            lines.Add("ConvergenceNumber=" & .ConvergenceNumber)
            lines.Add("TrifunacFlag=" & .TrifunacFlag)
            lines.Add("WaveFileName=" & .WaveFileName)
            lines.Add("WaveType=" & .WaveType)
            lines.Add("DelimitType=" & .DelimitType)
            lines.Add("OneLineDataNum=" & .OneLineDataNum)
            lines.Add("OneDataKetaNum=" & .OneDataKetaNum)
            lines.Add("WaveHederNum=" & .WaveHederNum)
            lines.Add("WaveMaxDataNum=" & .WaveMaxDataNum)
            lines.Add("WaveTimeStep=" & Num(.WaveTimeStep))
            lines.Add("WaveTani=" & .WaveTani)
            lines.Add("WaveDataFlag=" & .WaveDataFlag)
            lines.Add("DampingRatio=" & Num(.DampingRatio))
            For Each sp As ClsTargetSpectrum In .SpectrumData
                lines.Add("Spectrum=" & Num(sp.CycleTime) & "," & Num(sp.SpectrumValue))
            Next
            For Each s As String In .WaveLine
                lines.Add("WaveLine=" & s)
            Next
        End With
        ' WriteAllLines replaces any existing file.
        File.WriteAllLines(DataFilePath, lines)
    End Sub

    ''' <summary>SaveDataFile で書いたファイルを読む</summary>
    Public Sub ReadDataFile(ByVal filePath As String)
        ' Both data objects are reset first, so names missing from the file keep their defaults
        ' and earlier results are dropped.
        DataFilePath = filePath
        InputData = New ClsInputData
        SolveData = New ClsSolveData
        With InputData
            For Each line As String In File.ReadAllLines(filePath)
                ' Only the first "=" splits the name from the value, so values such as WaveLine
                ' text may themselves contain "=" or commas.
                Dim p As Integer = InStr(line, "=")
                If p = 0 Then Continue For
                Dim v As String = Mid(line, p + 1)
                Dim c() As String = v.Split(","c)
                ' Unknown names are ignored.
                Select Case Left(line, p - 1)
                    Case "Title" : .Title = v
                    Case "TimeStep" : .TimeStep = Dbl(v)
                    Case "DataNum" : .DataNum = CLng(v)
                    Case "RandomInitialNumber" : .RandomInitialNumber = CLng(v)
                    Case "JenningsM" : .JenningsM = Dbl(v)
                    Case "InitialMode" : .InitialMode = CInt(v)
                    Case "InitialLevel" : .InitialLevel = CInt(v)
                    Case "MinSpectralRatio" : .MinSpectralRatio = New ClsCondition(Dbl(c(0)), CBool(c(1)))
                    Case "MinSIvalue" : .MinSIvalue = New ClsCondition(Dbl(c(0)), CBool(c(1)))
                    Case "MaxErrorStandardDeviation" : .MaxErrorStandardDeviation = New ClsCondition(Dbl(c(0)), CBool(c(1)))
                    Case "MaxErrorMean" : .MaxErrorMean = New ClsCondition(Dbl(c(0)), CBool(c(1)))
                    Case "KokudoKotu" : .KokudoKotu = New ClsCondition(Dbl(c(0)), CBool(c(1)))
                    Case "MinCycleTime" : .MinCycleTime = Dbl(v)
                    Case "MaxCycleTime" : .MaxCycleTime = Dbl(v)
                    Case "CyclePointNum" : .CyclePointNum = CLng(v)
                    Case "ConvergenceNumber" : .ConvergenceNumber = CLng(v)
                    Case "TrifunacFlag" : .TrifunacFlag = CBool(v)
                    Case "WaveFileName" : .WaveFileName = v
                    Case "WaveType" : .WaveType = CInt(v)
                    Case "DelimitType" : .DelimitType = CInt(v)
                    Case "OneLineDataNum" : .OneLineDataNum = CInt(v)
                    Case "OneDataKetaNum" : .OneDataKetaNum = CInt(v)
                    Case "WaveHederNum" : .WaveHederNum = CInt(v)
                    Case "WaveMaxDataNum" : .WaveMaxDataNum = CLng(v)
                    Case "WaveTimeStep" : .WaveTimeStep = Dbl(v)
                    Case "WaveTani" : .WaveTani = v
                    Case "WaveDataFlag" : .WaveDataFlag = CBool(v)
                    Case "DampingRatio" : .DampingRatio = Dbl(v)
                    Case "Spectrum"
                        Dim sp As New ClsTargetSpectrum
                        sp.CycleTime = Dbl(c(0))
                        sp.SpectrumValue = Dbl(c(1))
                        .SpectrumData.Add(sp)
                    Case "WaveLine" : .WaveLine.Add(v)
                End Select
            Next

            '既存波形を作り直す
            If .WaveDataFlag Then
                ' WaveData is not saved, so it is rebuilt from WaveLine. K-NET headers are
                ' detected again; otherwise the saved text-format settings are used.
                If CheckKNETandKiKnet() Then makeWaveDataFromKnet() Else makeWaveDataFromFree()
            End If
        End With
    End Sub

    Private Shared Function Num(ByVal value As Double) As String
        Return value.ToString("R", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Dbl(ByVal text As String) As Double
        Return Double.Parse(text, CultureInfo.InvariantCulture)
    End Function
#End Region

End Class
