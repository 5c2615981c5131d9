<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests for ClsGeneWaveModel: reading K-NET and free-format records, fitting generated waves to a
''' target spectrum, keeping the timing of an existing wave's phase, baseline correction, and saving
''' and reloading the data file.
''' </summary>
Public Class ModelTests

    ''' <summary>目標スペクトル(周期 0.02～80 秒)を入れたモデル</summary>
    Friend Shared Function NewTargetModel() As ClsGeneWaveModel
        Dim m As New ClsGeneWaveModel
        ' The five periods and values cover 0.02 to 80 s; from 0.16 to 0.64 s the value grows
        ' fourfold as the period does, and from 0.64 to 10 s it stays flat.
        Dim t() As Double = {0.02, 0.16, 0.64, 10, 80}
        Dim v() As Double = {1.2096, 20.3718, 81.4873, 81.4873, 10}
        For i As Integer = 0 To t.Length - 1
            Dim sp As New ClsGeneWaveModel.ClsTargetSpectrum
            sp.CycleTime = t(i)
            sp.SpectrumValue = v(i)
            m.InputData.SpectrumData.Add(sp)
        Next
        Return m
    End Function

    ''' <summary>試験側で別に解く擬似速度応答(平均加速度法、1ステップを50分割)</summary>
    Private Shared Function NewmarkPSv(ByVal acc As List(Of Double), ByVal dt As Double, ByVal t As Double, ByVal h As Double) As Double
        ' w is the natural circular frequency; for example t = 1 s gives w ≈ 6.283.
        Dim w As Double = 2 * Math.PI / t
        ' Each record step is split into 50 sub-steps, and the ground acceleration is interpolated
        ' linearly inside each one.
        Dim d As Double = dt / 50
        Dim x, v, a, xmax As Double
        For i As Integer = 0 To acc.Count - 2
            For s As Integer = 1 To 50
                Dim g As Double = acc(i) + (acc(i + 1) - acc(i)) * s / 50
                ' This is the average acceleration Newmark step, starting from rest. It solves the
                ' new relative displacement with the effective stiffness w² + 4hw/d + 4/d², then
                ' updates velocity and acceleration from it.
                Dim x1 As Double = (-g + (4 / (d * d) + 4 * h * w / d) * x + (4 / d + 2 * h * w) * v + a) / (w * w + 4 * h * w / d + 4 / (d * d))
                Dim v1 As Double = 2 / d * (x1 - x) - v
                a = 4 / (d * d) * (x1 - x) - 4 / d * v - a
                x = x1
                v = v1
                xmax = Math.Max(xmax, Math.Abs(x))
            Next s
        Next i
        ' Pseudo velocity is w times the peak absolute relative displacement, so xmax = 1 with w =
        ' 6.283 returns 6.283.
        Return w * xmax
    End Function

    ''' <summary>K-NET ASCII 形式の見出し 17 行(200Hz)</summary>
    Friend Shared Function KnetHeader() As String()
        ' The "Sampling Freq(Hz) 200Hz" line gives the expected 0.005 s step, and the scale factor
        ' string gives the f used below.
        Return {"Origin Time       2024/01/01 16:10:00", "Lat.              37.5", "Long.             137.2",
            "Depth. (km)       16", "Mag.              7.6", "Station Code      ABC001", "Station Lat.      37.4",
            "Station Long.     137.3", "Station Height(m) 10", "Record Time       2024/01/01 16:10:10",
            "Sampling Freq(Hz) 200Hz", "Duration Time(s)  0.045", "Dir.              N-S",
            "Scale Factor      3920(gal)/6182761", "Max. Acc. (gal)   0.254", "Last Correction   2024/01/01 16:10:10", "Memo."}
    End Function

    <Fact>
    Public Sub KnetRecordIsBuiltInGalWithMeanRemoved()
        Dim m As New ClsGeneWaveModel
        m.InputData.WaveLine.AddRange(KnetHeader())
        ' Nine counts over two lines have a mean of 500, and that mean is subtracted before
        ' scaling.
        m.InputData.WaveLine.Add("   100   200   300   400   500   600   700   800")
        m.InputData.WaveLine.Add("   900")
        Assert.True(m.CheckKNETandKiKnet())

        m.makeWaveDataFromKnet()
        Dim f As Double = 3920 / 6182761
        With m.InputData
            Assert.Equal(9, .WaveData.Count)
            Assert.Equal(0.005, .WaveTimeStep, 12)
            Assert.Equal(1, .WaveType)
            ' The first sample becomes (100 − 500) × f = −400f.
            Assert.Equal((100 - 500) * f, .WaveData(0), 12)
            Assert.Equal((900 - 500) * f, .WaveData(8), 12)
        End With

        '見出しが違えば一般のテキスト
        m.InputData.WaveLine(0) = "Station Code      ABC001"
        ' With a different first header line, the record is no longer treated as K-NET.
        Assert.False(m.CheckKNETandKiKnet())
    End Sub

    ''' <summary>
    ''' Delimit 0 to 2 are space, comma and tab. Delimit 3 cuts fixed five-character fields ("
    ''' 1.5", "-2.00", "  3.0"). The unit factor converts to cm/s², and maxNum 0 means no limit.
    ''' </summary>
    <Theory>
    <InlineData(0, "1.5  -2.0 3", "cm/s2", 0, 1.0)>
    <InlineData(1, "1.5,-2.0,3", "m/s2", 0, 100.0)>
    <InlineData(2, "1.5" & vbTab & "-2.0" & vbTab & "3", "mm/s2", 5, 0.1)>
    <InlineData(3, "  1.5-2.00  3.0", "cm/s2", 0, 1.0)>
    Public Sub TextWaveFollowsFormatSettings(ByVal delimit As Integer, ByVal line As String, ByVal unit As String, ByVal maxNum As Integer, ByVal factor As Double)
        Dim m As New ClsGeneWaveModel
        With m.InputData
            .WaveLine.AddRange({"TITLE  no 1", line, line})
            ' One header line skips the TITLE line, so both data lines give six values.
            .WaveHederNum = 1
            .DelimitType = delimit
            .OneLineDataNum = 3
            .OneDataKetaNum = 5
            .WaveTani = unit
            .WaveMaxDataNum = maxNum
            m.makeWaveDataFromFree()

            Dim expected As New List(Of Double)
            For Each v As Double In {1.5, -2.0, 3.0, 1.5, -2.0, 3.0}
                expected.Add(v * factor)
            Next
            ' With maxNum 5, one trailing value is removed from the six, leaving five.
            If maxNum > 0 Then expected.RemoveRange(maxNum, expected.Count - maxNum)
            Assert.Equal(expected.Count, .WaveData.Count)
            For i As Integer = 0 To expected.Count - 1
                Assert.Equal(expected(i), .WaveData(i), 12)
            Next i
        End With
    End Sub

    <Fact>
    Public Sub GenerationFitsTargetAndFollowsSeed()
        Dim m As ClsGeneWaveModel = NewTargetModel()
        Assert.True(m.makeGeneWaveData())

        With m.SolveData
            Assert.Equal(4096, .AccData.Count)
            Dim ratios As New List(Of Double)
            For j As Integer = 0 To .CycleTime.Count - 1
                ratios.Add(.SpectrumValue(j) / .TargetValue(j))
            Next j
            ' Every period must reach at least 85% of the target, and the mean ratio must be
            ' within 2% of one.
            Assert.True(ratios.Min() >= 0.85)
            Assert.True(Math.Abs(1 - ratios.Average()) <= 0.02)
            Assert.True(.SIRatio >= 1.0)
            '目標は両対数で補間: 0.16～0.64 秒は速度が周期に比例
            Assert.Equal(0.02, .CycleTime(0), 12)
            Assert.Equal(1.2096, .TargetValue(0), 9)
            ' Index 40 is checked on the next line to fall on the 0.16–0.64 s segment, where
            ' log-log interpolation has slope one.
            Dim j40 As Integer = 40
            Assert.InRange(.CycleTime(j40), 0.16, 0.64)
            Assert.Equal(20.3718 * .CycleTime(j40) / 0.16, .TargetValue(j40), 4)
            '応答は試験側で別に解いた値と合う
            Assert.Equal(NewmarkPSv(.AccData, 0.01, .CycleTime(j40), 0.05), .SpectrumValue(j40), 1)
            'M7 の Jennings 包絡は 24.9 秒で 0
            Assert.Equal(0.0, .AccData(2600))
            Assert.NotEqual(0.0, .AccData(2000))
        End With

        Dim again As ClsGeneWaveModel = NewTargetModel()
        again.makeGeneWaveData()
        ' The default seed must reproduce the same record exactly, while seed 2 must produce a
        ' different one.
        Assert.Equal(m.SolveData.AccData, again.SolveData.AccData)

        Dim other As ClsGeneWaveModel = NewTargetModel()
        other.InputData.RandomInitialNumber = 2
        other.makeGeneWaveData()
        Assert.NotEqual(m.SolveData.AccData, other.SolveData.AccData)
    End Sub

    <Fact>
    Public Sub ExistingWavePhaseKeepsItsTiming()
        '10～20 秒だけに揺れがある既存波形
        Dim m As ClsGeneWaveModel = NewTargetModel()
        ' The fixed seed keeps the noise repeatable; at a 0.01 s step, samples 1000–1999 cover
        ' 10–20 s.
        Dim rnd As New Random(5)
        For i As Integer = 0 To 4095
            m.InputData.WaveData.Add(If(i >= 1000 And i < 2000, rnd.NextDouble() - 0.5, 0.0))
        Next i
        m.InputData.WaveTimeStep = 0.01
        m.InputData.InitialMode = 2
        m.InputData.ConvergenceNumber = 10
        m.makeGeneWaveData()

        Dim inside, total As Double
        For i As Integer = 0 To 4095
            total += m.SolveData.AccData(i) ^ 2
            If i >= 1000 And i < 2000 Then inside += m.SolveData.AccData(i) ^ 2
        Next i
        ' At least 80% of the squared acceleration of the result must stay inside the original
        ' 10–20 s window.
        Assert.True(inside / total > 0.8, "energy inside the window: " & inside / total)
    End Sub

    <Fact>
    Public Sub TrifunacFlagRemovesBaselineDrift()
        Dim m As New ClsGeneWaveModel
        m.SolveData.StepTime = 0.01
        For i As Integer = 0 To 1000
            ' Acceleration is 10 + 100 sin(2πt) over 1001 samples up to t = 10 s, so the constant
            ' 10 gives drift.
            m.SolveData.AccData.Add(10 + 100 * Math.Sin(2 * Math.PI * i * 0.01))
        Next i

        ' TrifunacFlag is Shared, so it carries over between tests; the assembly attribute runs
        ' tests without parallelization.
        ClsGeneWaveModel.TrifunacFlag = False
        m.RecalcGeneWaveResult()
        ' Integrating without correction gives v(10) = 10·10 + (100/2π)(1 − cos 20π) = 100.
        Assert.Equal(100.0, m.SolveData.VelData(1000), 1)
        ' Displacement is 5t² + (100/2π)·t at t = 10, which gives 500 + 1000/2π ≈ 659.
        Assert.Equal(500 + 1000 / (2 * Math.PI), m.SolveData.DisData(1000), 0)

        ClsGeneWaveModel.TrifunacFlag = True
        m.RecalcGeneWaveResult()
        ' With the drift removed, only the sine's velocity amplitude of 100/2π ≈ 15.9 remains.
        Assert.Equal(100 / (2 * Math.PI), m.SolveData.MaxVel, 1)
        Assert.True(m.SolveData.MaxDis < 5)
    End Sub

    <Fact>
    Public Sub DataFileIsSavedAndLoadedBack()
        Dim m As ClsGeneWaveModel = NewTargetModel()
        With m.InputData
            ' The title with "=" and Japanese text must come back unchanged.
            .Title = "試験=1"
            .TimeStep = 0.02
            .InitialMode = 2
            .MinSIvalue.CheckFlag = False
            .WaveLine.AddRange({"head", "1.0 2.0", "3.0"})
            .WaveHederNum = 1
            .WaveDataFlag = True
        End With
        m.DataFilePath = Path.Combine(Path.GetTempPath(), "ModelTests.GEN")
        m.SaveDataFile()

        Dim r As New ClsGeneWaveModel
        r.ReadDataFile(m.DataFilePath)
        With r.InputData
            Assert.Equal("試験=1", .Title)
            Assert.Equal(0.02, .TimeStep)
            Assert.Equal(2, .InitialMode)
            Assert.False(.MinSIvalue.CheckFlag)
            ' This value is never set here, so the 0.85 read back comes from the model's own value
            ' passing through save and load.
            Assert.Equal(0.85, .MinSpectralRatio.ConditionValue)
            Assert.Equal(5, .SpectrumData.Count)
            Assert.Equal(81.4873, .SpectrumData(3).SpectrumValue)
            Assert.Equal(m.InputData.WaveLine, .WaveLine)
            ' With WaveDataFlag set, the reloaded WaveData is {1, 2, 3}, taken from the wave lines
            ' after the one header line.
            Assert.Equal({1.0, 2.0, 3.0}, .WaveData)
        End With
        ' DataFileName is the file-name part of the path that was read.
        Assert.Equal("ModelTests.GEN", r.DataFileName)
        File.Delete(m.DataFilePath)
    End Sub

End Class
