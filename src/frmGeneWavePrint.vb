Imports System.Drawing.Printing
Imports ClassGeneWave.ClsGeneWaveModel

''' <summary>計算結果の印刷(プレビューと印刷)</summary>
Public Class frmGeneWavePrint

    Private Sub frmGeneWavePrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Gene_Wave_32
        Me.Left = FormPosX
        Me.Top = FormPosY
        Try
            ' Assigning the document makes the preview raise PrintDocument1.PrintPage, so the
            ' preview and Button1's print both draw through DrawPage.
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        Catch ex As Exception
            MsgBox(Av2("印刷プレビュー中にエラーが発生しました", vbCrLf & "ERROR! ->", ex.Message))
            Call OutputLogWrite()
        End Try
    End Sub

    '印刷
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            'プレビューが付けた PrintController を通常の印刷に戻す
            Me.PrintDocument1.PrintController = New StandardPrintController
            ' PrintPage sets HasMorePages to False, so this prints one page.
            Me.PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(Av2("印刷中にエラーが発生しました", vbCrLf & "ERROR! ->", ex.Message))
            Call OutputLogWrite()
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '頁は 200dpi のビットマップに描いて貼る(文字と線の位置をプレビューと印刷で揃える)
        Using bmp As New Bitmap(e.MarginBounds.Width * 2, e.MarginBounds.Height * 2)
            ' Setting the resolution makes the point-sized fonts in DrawPage render at their
            ' physical size on this bitmap.
            bmp.SetResolution(200, 200)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                DrawPage(g, New RectangleF(0, 0, bmp.Width, bmp.Height))
            End Using
            ' DrawImage scales the bitmap down into the margin rectangle in page units.
            e.Graphics.DrawImage(bmp, e.MarginBounds)
        End Using
        e.HasMorePages = False
    End Sub

    ''' <summary>計算結果の頁(表題、数値、時刻歴、スペクトル)</summary>
    Private Sub DrawPage(ByVal g As Graphics, ByVal area As RectangleF)
        ' DrawPage reads the shared GeneWaveData, so SolveData and its lists must be set before
        ' the preview or print runs.
        Dim sol As ClsSolveData = GeneWaveData.SolveData
        Dim y As Single = area.Top

        Using titleFont As New Font(SystemFonts.DefaultFont.FontFamily, 14, FontStyle.Bold), fnt As New Font(SystemFonts.DefaultFont.FontFamily, 8)
            ' Rows are spaced at 1.2 body-font heights, and the title takes 1.5 of its own
            ' heights.
            Dim lineH As Single = fnt.GetHeight(g) * 1.2F
            g.DrawString(GeneWaveData.InputData.Title, titleFont, Brushes.Black, area.Left, y)
            y += titleFont.GetHeight(g) * 1.5F

            '計算結果の数値(2列)
            Dim items() As String = {"最小スペクトル比", Format(sol.MinSpectralRatio, "0.000"),
                                     "スペクトル比の変動係数", Format(sol.ErrorStandardDeviation, "0.000"),
                                     "スペクトル比の平均の誤差", Format(sol.ErrorMean, "0.000"),
                                     "SI値比", Format(sol.SIRatio, "0.000"),
                                     "国土交通省仕様の誤差", Format(sol.KokudoError, "0.000"),
                                     "繰り返し回数", CStr(sol.IterationCount),
                                     "最大加速度(gal)", Format(sol.MaxAcc, "0.00"),
                                     "最大速度(cm/s)", Format(sol.MaxVel, "0.00"),
                                     "最大変位(cm)", Format(sol.MaxDis, "0.00"),
                                     "SI値 作成波(cm)", Format(sol.SIValue, "0.00"),
                                     "SI値 目標(cm)", Format(sol.TargetSIValue, "0.00"),
                                     "時間刻み(sec)", CStr(sol.StepTime),
                                     "データ数", CStr(sol.AccData.Count),
                                     "継続時間(sec)", Format(sol.StepTime * sol.AccData.Count, "0.00")}
            ' items holds 14 label/value pairs, and pair i goes to column i Mod 2 and row i \ 2;
            ' for example, 繰り返し回数 (i = 5) lands in the right column of row 2, and each value sits
            ' 30% of the width to the right of its label.
            For i As Integer = 0 To items.Length \ 2 - 1
                Dim x As Single = area.Left + (i Mod 2) * area.Width / 2
                Dim yy As Single = y + (i \ 2) * lineH
                g.DrawString(items(2 * i), fnt, Brushes.Black, x, yy)
                g.DrawString(items(2 * i + 1), fnt, Brushes.Black, x + area.Width * 0.3F, yy)
            Next i
            y += 8 * lineH

            '時刻歴
            Dim h As Single = (area.Bottom - y) / 5
            DrawHistory(g, New RectangleF(area.Left, y, area.Width, h * 0.92F), sol.AccData, sol.StepTime, SetXColor1, "Acc.Max=" & Format(sol.MaxAcc, "0.00") & "(gal)", fnt)
            y += h
            DrawHistory(g, New RectangleF(area.Left, y, area.Width, h * 0.92F), sol.VelData, sol.StepTime, SetXColor2, "Vel.Max=" & Format(sol.MaxVel, "0.00") & "(cm/s)", fnt)
            y += h
            DrawHistory(g, New RectangleF(area.Left, y, area.Width, h * 0.92F), sol.DisData, sol.StepTime, SetXColor3, "Dis.Max=" & Format(sol.MaxDis, "0.00") & "(cm)", fnt)
            y += h

            'スペクトルの比較(両対数)
            DrawSpectrum(g, New RectangleF(area.Left, y, area.Width, area.Bottom - y), sol, fnt)
        End Using
    End Sub

    ''' <summary>時刻歴を枠の中に描く(縦軸は最大値の絶対値で合わせる)</summary>
    Private Sub DrawHistory(ByVal g As Graphics, ByVal rect As RectangleF, ByVal data As List(Of Double), ByVal dt As Double, ByVal color As Color, ByVal label As String, ByVal fnt As Font)
        g.DrawRectangle(Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height)
        g.DrawLine(Pens.Gray, rect.Left, rect.Top + rect.Height / 2, rect.Right, rect.Top + rect.Height / 2)
        ' At least two points are needed because the x spacing divides by Count - 1 and DrawLines
        ' needs two points; this check also keeps Max off an empty list.
        If data.Count > 1 Then
            ' Scaling by the largest absolute value puts that peak on the frame edge and zero on
            ' the centre line.
            Dim maxAbs As Double = data.Max(Function(v) Math.Abs(v))
            ' All-zero data would divide by zero, so with 1 the curve lies flat on the centre
            ' line.
            If maxAbs = 0 Then maxAbs = 1
            Dim pts(data.Count - 1) As PointF
            For i As Integer = 0 To data.Count - 1
                ' With 1001 points, i = 500 falls at mid-width, and a value of -maxAbs is drawn on
                ' the bottom edge.
                pts(i) = New PointF(CSng(rect.Left + rect.Width * i / (data.Count - 1)), CSng(rect.Top + rect.Height / 2 - data(i) / maxAbs * rect.Height / 2))
            Next i
            Using pen As New Pen(color, 2)
                g.DrawLines(pen, pts)
            End Using
        End If
        g.DrawString(label, fnt, Brushes.Black, rect.Right - g.MeasureString(label, fnt).Width, rect.Top + 2)
    End Sub

    ''' <summary>作成波と目標の擬似速度応答スペクトル(両対数)</summary>
    Private Sub DrawSpectrum(ByVal g As Graphics, ByVal rect As RectangleF, ByVal sol As ClsSolveData, ByVal fnt As Font)
        g.DrawRectangle(Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height)
        g.DrawString("pSv(cm/s) 黒:目標 赤:作成波", fnt, Brushes.Black, rect.Left + 2, rect.Top + 2)
        ' Fewer than two periods draws only the frame and legend.
        If sol.CycleTime.Count < 2 Then Exit Sub

        ' The axes snap to whole decades: periods 0.02 to 5 give log10 values of -1.70 and 0.70,
        ' so xMin = -2 and xMax = 1.
        Dim xMin As Double = Math.Floor(Math.Log10(sol.CycleTime.Min()))
        Dim xMax As Double = Math.Ceiling(Math.Log10(sol.CycleTime.Max()))
        Dim yMin As Double = Math.Floor(Math.Log10(Math.Min(sol.TargetValue.Min(), sol.SpectrumValue.Min())))
        Dim yMax As Double = Math.Ceiling(Math.Log10(Math.Max(sol.TargetValue.Max(), sol.SpectrumValue.Max())))
        ' When all values fall on one power of ten, e.g. all 10, floor equals ceiling, so the
        ' range is widened by a decade to avoid dividing by zero.
        If xMax = xMin Then xMax += 1
        If yMax = yMin Then yMax += 1

        ' Each series is paired with CycleTime by index, so neither list may be longer than
        ' CycleTime.
        For Each values As List(Of Double) In {sol.TargetValue, sol.SpectrumValue}
            Dim pts(values.Count - 1) As PointF
            For i As Integer = 0 To values.Count - 1
                pts(i) = New PointF(CSng(rect.Left + rect.Width * (Math.Log10(sol.CycleTime(i)) - xMin) / (xMax - xMin)),
                                    CSng(rect.Bottom - rect.Height * (Math.Log10(values(i)) - yMin) / (yMax - yMin)))
            Next i
            ' The identity check picks the colour, black for the target and red for the generated
            ' wave, as in the legend.
            g.DrawLines(If(values Is sol.TargetValue, Pens.Black, Pens.Red), pts)
        Next
    End Sub

End Class
