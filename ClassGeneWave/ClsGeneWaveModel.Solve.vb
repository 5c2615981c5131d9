Partial Public Class ClsGeneWaveModel

#Region "模擬地震波の作成"
    ''' <summary>目標スペクトルに適合する模擬地震波を作る(判定する条件をすべて満たせば True)</summary>
    Public Function makeGeneWaveData() As Boolean
        ' n is the wave length in samples; with the defaults, 4096 × 0.01 s gives a 40.96 s wave.
        Dim n As Integer = CInt(InputData.DataNum)
        Dim dt As Double = InputData.TimeStep
        Dim h As Double = InputData.DampingRatio
        '波形の後ろは0で埋め、FFTの周期の折り返しが波形に入らないようにする
        Dim nfft As Integer = 2
        ' nfft becomes the smallest power of two (at least 2) not below 2n, which FFT needs. For n
        ' = 4096 it doubles up to 8192; for n = 1 it stays 2.
        Do While nfft < 2 * n
            nfft *= 2
        Loop

        '判定する周期(対数で等間隔)
        Dim np As Integer = CInt(InputData.CyclePointNum)
        ' These arrays run in step over the np check periods. np must be at least 1, because
        ' Interpolate reads period(0).
        Dim period(np - 1) As Double
        Dim target(np - 1) As Double
        Dim spec(np - 1) As Double
        Dim ratio(np - 1) As Double
        For j As Integer = 0 To np - 1
            period(j) = InputData.MinCycleTime
            ' With the defaults 0.02 to 5.0 s and 100 points, j = 0 gives 0.02 and j = 99 gives
            ' 5.0, each step multiplying by 250^(1/99) ≈ 1.057. The np > 1 test keeps j/(np-1)
            ' from dividing by zero when only one period is asked for.
            If np > 1 Then period(j) = InputData.MinCycleTime * (InputData.MaxCycleTime / InputData.MinCycleTime) ^ (j / (np - 1))
            target(j) = TargetSpectrum(period(j))
        Next j

        'SI値の周期(0.1～2.5秒)
        Dim siPeriod(24) As Double
        Dim siTarget(24) As Double
        Dim siSpec(24) As Double
        For j As Integer = 0 To 24
            ' j = 0 gives 0.1 s and j = 24 gives 2.5 s: 25 points 0.1 s apart, which Integrate
            ' sums by trapezoids.
            siPeriod(j) = 0.1 * (j + 1)
            siTarget(j) = TargetSpectrum(siPeriod(j))
        Next j

        '初期波形の位相と振幅
        Dim env() As Double = MakeEnvelope(n, dt)
        Dim re(nfft - 1) As Double
        Dim im(nfft - 1) As Double
        If InputData.InitialMode = 2 Then
            '既存波形の位相
            For i As Integer = 0 To n - 1
                ' Linear resampling of the existing record to dt. With dt = 0.01 and WaveTimeStep
                ' = 0.02, i = 3 gives p = 1.5, the value midway between WaveData(1) and
                ' WaveData(2). Samples past the end of the record stay 0.
                Dim p As Double = i * dt / InputData.WaveTimeStep
                Dim k As Integer = CInt(Fix(p))
                If k + 1 < InputData.WaveData.Count Then
                    re(i) = InputData.WaveData(k) + (InputData.WaveData(k + 1) - InputData.WaveData(k)) * (p - k)
                End If
            Next i
            ' Only the phase of this spectrum survives the scaling below, so the record supplies
            ' the phase and the target supplies the amplitude.
            FFT(re, im, False)
        Else
            ' The seed fixes the phase sequence, so the same RandomInitialNumber gives the same
            ' wave. Each bin gets a unit-modulus coefficient with a uniform random phase.
            Dim rnd As New Random(CInt(InputData.RandomInitialNumber))
            ' Only bins 1 to nfft/2 are set. Bin 0 stays 0, so there is no mean term, and ToWave
            ' mirrors these bins into the negative frequencies.
            For k As Integer = 1 To nfft \ 2
                Dim ph As Double = 2 * PI * rnd.NextDouble()
                re(k) = Cos(ph)
                im(k) = Sin(ph)
            Next k
        End If
        ' Bin k stands for period nfft*dt/k, e.g. 81.92 s at k = 1 and 0.02 s at k = 4096 when
        ' nfft = 8192 and dt = 0.01. Dividing by amp keeps the phase and sets the modulus to
        ' target/dt; a zero bin keeps c = 0 and stays zero.
        For k As Integer = 1 To nfft \ 2
            Dim amp As Double = Sqrt(re(k) ^ 2 + im(k) ^ 2)
            Dim c As Double = 0
            If amp > 0 Then c = TargetSpectrum(nfft * dt / k) / dt / amp
            re(k) *= c
            im(k) *= c
        Next k
        Dim acc() As Double = ToWave(re, im, n, env)

        '応答スペクトルを計算し、振幅を 目標/計算 倍して繰り返す
        Dim iter As Integer = 0
        Dim ok As Boolean
        ' Each pass judges the current wave before correcting it, so on exit spec, ratio and the
        ' SolveData values all belong to the returned acc. At most ConvergenceNumber corrections
        ' are made.
        Do
            For j As Integer = 0 To np - 1
                spec(j) = ResponsePSv(acc, dt, period(j), h)
                ratio(j) = spec(j) / target(j)
            Next j
            For j As Integer = 0 To 24
                siSpec(j) = ResponsePSv(acc, dt, siPeriod(j), h)
            Next j
            ' JudgeSpectrum also stores SIRatio in SolveData, and the SI scaling below reads it,
            ' so judging must come before correcting.
            ok = JudgeSpectrum(ratio, Integrate(siPeriod, siSpec), Integrate(siPeriod, siTarget))
            If ok Or iter >= InputData.ConvergenceNumber Then Exit Do
            iter += 1

            ' re and im still hold the previous spectrum, and the padded tail must be zero before
            ' the current wave fills the first n slots.
            Array.Clear(re, 0, nfft)
            Array.Clear(im, 0, nfft)
            Array.Copy(acc, re, n)
            FFT(re, im, False)
            'SI値比が足りなければ全体を少し(1%まで)大きくする
            Dim siScale As Double = 1.0
            If InputData.MinSIvalue.CheckFlag And SolveData.SIRatio < InputData.MinSIvalue.ConditionValue Then
                ' Example: target 1.0 with SIRatio 0.98 gives 1.0204, which is capped to 1.01;
                ' SIRatio 0.995 gives 1.005.
                siScale = Min(InputData.MinSIvalue.ConditionValue / SolveData.SIRatio, 1.01)
            End If
            For k As Integer = 1 To nfft \ 2
                ' A bin whose period has ratio 1.25 is multiplied by 0.8, pulling the response
                ' toward the target. Bin periods outside the check range use the ratio at the
                ' nearest end.
                Dim c As Double = siScale / Interpolate(period, ratio, nfft * dt / k)
                re(k) *= c
                im(k) *= c
            Next k
            ' The envelope is multiplied in again, so samples where it is zero, such as those
            ' after td in the Jennings shape, stay zero.
            acc = ToWave(re, im, n, env)
        Loop

        With SolveData
            .AccData = New List(Of Double)(acc)
            .StepTime = dt
            .CycleTime = New List(Of Double)(period)
            .SpectrumValue = New List(Of Double)(spec)
            .TargetValue = New List(Of Double)(target)
            .IterationCount = iter
            .MaxAcc = MaxAbs(acc)
            .Header1 = InputData.Title
            ' With dt = 0.01 and n = 4096, this reads "DT=0.0100(sec)  N=4096  MAX=" followed by
            ' the peak with two decimals.
            .Header2 = "DT=" & Format(dt, "0.0000") & "(sec)  N=" & n & "  MAX=" & Format(.MaxAcc, "0.00") & "(gal)"
        End With
        ' RecalcGeneWaveResult integrates AccData using StepTime, so it must follow the
        ' assignments above.
        RecalcGeneWaveResult()
        ' False means the iteration limit was reached; SolveData still holds the last wave and its
        ' judged values.
        Return ok
    End Function

    ''' <summary>スペクトル比から判定値を SolveData に入れ、判定する条件をすべて満たすか返す</summary>
    Private Function JudgeSpectrum(ByVal ratio() As Double, ByVal si As Double, ByVal targetSI As Double) As Boolean
        Dim mean As Double = 0
        Dim sd As Double = 0
        Dim minR As Double = Double.MaxValue
        Dim maxErr As Double = 0
        ' Example: ratios 0.9, 1.1 and 1.0 give mean 1.0, minimum 0.9 and largest |1 - r| of 0.1.
        ' With no ratios, minR stays Double.MaxValue and mean stays 0.
        For Each r As Double In ratio
            mean += r / ratio.Length
            If r < minR Then minR = r
            If Abs(1 - r) > maxErr Then maxErr = Abs(1 - r)
        Next
        For Each r As Double In ratio
            ' Population variance, divided by N. For the example above it is 0.00667, so the
            ' stored deviation is 0.0816 / 1.0.
            sd += (r - mean) ^ 2 / ratio.Length
        Next

        With SolveData
            .MinSpectralRatio = minR
            .ErrorStandardDeviation = Sqrt(sd) / mean
            .ErrorMean = Abs(1 - mean)
            .SIValue = si
            .TargetSIValue = targetSI
            ' si and targetSI are trapezoid integrals over 0.1 to 2.5 s of the computed and target
            ' spectra.
            .SIRatio = si / targetSI
            .KokudoError = maxErr

            ' Only conditions with CheckFlag set can fail the judgement; with every flag off, the
            ' first wave is accepted.
            Dim ok As Boolean = True
            If InputData.MinSpectralRatio.CheckFlag And .MinSpectralRatio < InputData.MinSpectralRatio.ConditionValue Then ok = False
            If InputData.MaxErrorStandardDeviation.CheckFlag And .ErrorStandardDeviation > InputData.MaxErrorStandardDeviation.ConditionValue Then ok = False
            If InputData.MaxErrorMean.CheckFlag And .ErrorMean > InputData.MaxErrorMean.ConditionValue Then ok = False
            If InputData.MinSIvalue.CheckFlag And .SIRatio < InputData.MinSIvalue.ConditionValue Then ok = False
            If InputData.KokudoKotu.CheckFlag And .KokudoError > InputData.KokudoKotu.ConditionValue Then ok = False
            Return ok
        End With
    End Function

    ''' <summary>時刻歴の包絡(0:Jennings型、1:継続時間で決まる同じ形、2:なし)</summary>
    Private Function MakeEnvelope(ByVal n As Integer, ByVal dt As Double) As Double()
        Dim env(n - 1) As Double
        Dim m As Double = InputData.JenningsM
        ' For M = 7, td = 10^1.396 ≈ 24.9 s, and the (m - 7) terms vanish, giving tb ≈ 3.0 s and
        ' tc ≈ 12.4 s. A larger M lengthens td and puts tb and tc at smaller fractions of it.
        Dim td As Double = 10 ^ (0.31 * m - 0.774)
        Dim tb As Double = (0.12 - 0.04 * (m - 7)) * td
        Dim tc As Double = (0.5 - 0.04 * (m - 7)) * td
        ' Mode 1 stretches the same shape over the whole record: n = 4096 and dt = 0.01 give td =
        ' 40.96 s, tb ≈ 4.92 s and tc = 20.48 s.
        If InputData.InitialMode = 1 Then
            td = n * dt
            tb = 0.12 * td
            tc = 0.5 * td
        End If

        ' The shape rises as (t/tb)^2 from 0 to 1, stays at 1 up to tc, and decays exponentially
        ' to 0.1 at td. After td it is left at 0.
        For i As Integer = 0 To n - 1
            Dim t As Double = i * dt
            If InputData.InitialMode = 2 Then
                env(i) = 1
            ElseIf t < tb Then
                env(i) = (t / tb) ^ 2
            ElseIf t <= tc Then
                env(i) = 1
            ElseIf t <= td Then
                env(i) = Exp(Log(0.1) * (t - tc) / (td - tc))
            End If
        Next i
        Return env
    End Function

    ''' <summary>フーリエ係数から n 点の波形を作り包絡を掛ける</summary>
    Private Shared Function ToWave(ByVal re() As Double, ByVal im() As Double, ByVal n As Integer, ByVal env() As Double) As Double()
        Dim nfft As Integer = re.Length
        Dim wr(nfft - 1) As Double
        Dim wi(nfft - 1) As Double
        ' Setting bin nfft-k to the conjugate of bin k makes the inverse transform real, so only
        ' wr is used below.
        For k As Integer = 1 To nfft \ 2
            wr(k) = re(k)
            wi(k) = im(k)
            wr(nfft - k) = re(k)
            wi(nfft - k) = -im(k)
        Next k
        ' At k = nfft/2 both writes hit the same slot, and the second leaves -im there; zeroing it
        ' keeps the Nyquist bin real.
        wi(nfft \ 2) = 0
        FFT(wr, wi, True)

        Dim acc(n - 1) As Double
        For i As Integer = 0 To n - 1
            ' Only the first n samples are kept; the padded part of the inverse transform is
            ' dropped.
            acc(i) = wr(i) * env(i)
        Next i
        Return acc
    End Function

    ''' <summary>目標スペクトル(両対数で補間、範囲外は端の値)</summary>
    Private Function TargetSpectrum(ByVal t As Double) As Double
        ' SpectrumData must be non-empty, sorted by rising CycleTime, and hold positive values,
        ' because the logarithms below need them.
        With InputData.SpectrumData
            If t <= .Item(0).CycleTime Then Return .Item(0).SpectrumValue
            For j As Integer = 1 To .Count - 1
                If t <= .Item(j).CycleTime Then
                    Dim a As ClsTargetSpectrum = .Item(j - 1)
                    Dim b As ClsTargetSpectrum = .Item(j)
                    ' The value follows a power law between the two points: between (0.1 s, 10)
                    ' and (1.0 s, 100), t = 0.316 s gives about 31.6.
                    Return Exp(Log(a.SpectrumValue) + Log(b.SpectrumValue / a.SpectrumValue) * Log(t / a.CycleTime) / Log(b.CycleTime / a.CycleTime))
                End If
            Next j
            Return .Item(.Count - 1).SpectrumValue
        End With
    End Function

    ''' <summary>周期の対数で線形補間(範囲外は端の値)</summary>
    Private Shared Function Interpolate(ByVal period() As Double, ByVal value() As Double, ByVal t As Double) As Double
        ' Linear in the value but logarithmic in the period, which must rise: for periods 1 and 2
        ' with values 1.0 and 1.2, t = 1.414 gives 1.1.
        If t <= period(0) Then Return value(0)
        For j As Integer = 1 To period.Length - 1
            If t <= period(j) Then
                Return value(j - 1) + (value(j) - value(j - 1)) * Log(t / period(j - 1)) / Log(period(j) / period(j - 1))
            End If
        Next j
        Return value(period.Length - 1)
    End Function

    ''' <summary>台形積分</summary>
    Private Shared Function Integrate(ByVal x() As Double, ByVal y() As Double) As Double
        Dim s As Double = 0
        For j As Integer = 1 To x.Length - 1
            ' With the 25 SI periods and a flat spectrum of 100, the sum is 100 × 2.4 = 240.
            s += (y(j - 1) + y(j)) * (x(j) - x(j - 1)) / 2
        Next j
        Return s
    End Function

    ''' <summary>1質点系の擬似速度応答 ω・max|x|(加速度を区分線形とした厳密解、短周期は時間刻みを分割)</summary>
    Private Shared Function ResponsePSv(ByVal acc() As Double, ByVal dt As Double, ByVal t As Double, ByVal h As Double) As Double
        ' The m sub-steps keep each step d no longer than t/20: dt = 0.01 and t = 0.02 give m = 10
        ' and d = 0.001, while t = 5 gives m = 1.
        Dim m As Integer = CInt(Ceiling(20 * dt / t))
        Dim d As Double = dt / m
        Dim w As Double = 2 * PI / t
        ' q is real only for h below 1, the under-damped case these formulas assume.
        Dim q As Double = Sqrt(1 - h * h)
        Dim wd As Double = w * q
        Dim e As Double = Exp(-h * w * d)
        Dim s As Double = Sin(wd * d)
        Dim c As Double = Cos(wd * d)
        Dim p1 As Double = (2 * h * h - 1) / (w * w * d)
        Dim p2 As Double = 2 * h / (w * w * w * d)

        ' a11..a22 carry displacement and velocity across one sub-step. b11..b22 add the effect of
        ' the acceleration at the start and end of the sub-step, taken as linear in between.
        Dim a11 As Double = e * (h / q * s + c)
        Dim a12 As Double = e * s / wd
        Dim a21 As Double = -w / q * e * s
        Dim a22 As Double = e * (c - h / q * s)
        Dim b11 As Double = e * ((p1 + h / w) * s / wd + (p2 + 1 / (w * w)) * c) - p2
        Dim b12 As Double = -e * (p1 * s / wd + p2 * c) - 1 / (w * w) + p2
        Dim b21 As Double = e * ((p1 + h / w) * (c - h / q * s) - (p2 + 1 / (w * w)) * (wd * s + h * w * c)) + 1 / (w * w * d)
        Dim b22 As Double = -e * (p1 * (c - h / q * s) - p2 * (wd * s + h * w * c)) - 1 / (w * w * d)

        ' The oscillator starts at rest; with fewer than two samples no step is taken and the
        ' result is 0.
        Dim x As Double = 0
        Dim v As Double = 0
        Dim xmax As Double = 0
        For i As Integer = 0 To acc.Length - 2
            ' da is the acceleration change per sub-step, so the sub-steps of interval i follow
            ' the straight line from acc(i) to acc(i+1).
            Dim da As Double = (acc(i + 1) - acc(i)) / m
            For k As Integer = 0 To m - 1
                Dim g0 As Double = acc(i) + da * k
                ' x1 holds the new displacement because the velocity update still needs the old x.
                Dim x1 As Double = a11 * x + a12 * v + b11 * g0 + b12 * (g0 + da)
                v = a21 * x + a22 * v + b21 * g0 + b22 * (g0 + da)
                x = x1
                If Abs(x) > xmax Then xmax = Abs(x)
            Next k
        Next i
        Return w * xmax
    End Function

    ''' <summary>高速フーリエ変換(要素数は2のべき乗、逆変換は 1/N 倍)</summary>
    Private Shared Sub FFT(ByVal re() As Double, ByVal im() As Double, ByVal inverse As Boolean)
        Dim n As Integer = re.Length
        Dim j As Integer = 0
        ' Bit-reversal reordering: for n = 8, index 1 (001) swaps with 4 (100) and 3 (011) with 6
        ' (110). The i < j test swaps each pair once.
        For i As Integer = 1 To n - 1
            Dim bit As Integer = n >> 1
            Do While (j And bit) <> 0
                j = j Xor bit
                bit >>= 1
            Loop
            j = j Xor bit
            If i < j Then
                Dim t As Double = re(i) : re(i) = re(j) : re(j) = t
                t = im(i) : im(i) = im(j) : im(j) = t
            End If
        Next i

        ' Butterfly passes run for block lengths 2, 4, ..., n; the forward transform uses the
        ' negative angle.
        Dim len As Integer = 2
        Do While len <= n
            Dim ang As Double = 2 * PI / len
            If Not inverse Then ang = -ang
            Dim wr As Double = Cos(ang)
            Dim wi As Double = Sin(ang)
            For i As Integer = 0 To n - 1 Step len
                Dim cr As Double = 1
                Dim ci As Double = 0
                For k As Integer = 0 To len \ 2 - 1
                    Dim a As Integer = i + k
                    Dim b As Integer = a + len \ 2
                    Dim vr As Double = re(b) * cr - im(b) * ci
                    Dim vi As Double = re(b) * ci + im(b) * cr
                    re(b) = re(a) - vr
                    im(b) = im(a) - vi
                    re(a) += vr
                    im(a) += vi
                    ' The twiddle factor advances by multiplying with (wr, wi) instead of calling
                    ' Cos and Sin for each k.
                    Dim t As Double = cr * wr - ci * wi
                    ci = cr * wi + ci * wr
                    cr = t
                Next k
            Next i
            len <<= 1
        Loop

        ' Dividing by n on the inverse makes a forward-then-inverse transform return the input.
        If inverse Then
            For i As Integer = 0 To n - 1
                re(i) /= n
                im(i) /= n
            Next i
        End If
    End Sub
#End Region

End Class
