''' <summary>フォームの試験: UI スレッド(STA)で動かし、MsgBox は試験自身が閉じる</summary>
Public Class FormTests

    Private Shared UiControl As Control

    ''' <summary>フォームを作る STA スレッドで body を動かす</summary>
    Friend Shared Sub RunUi(ByVal body As Action)
        If UiControl Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim th As New Threading.Thread(Sub()
                                               UiControl = New Control
                                               UiControl.CreateControl()
                                               ready.Set()
                                               Application.Run()
                                           End Sub)
            th.SetApartmentState(Threading.ApartmentState.STA)
            th.IsBackground = True
            th.Start()
            ready.WaitOne()
        End If
        UiControl.Invoke(body)
    End Sub

    ''' <summary>次に出るメッセージボックスを answer で閉じ、その文を返すための記録</summary>
    Friend Shared Function AnswerMessages(ByVal answer As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If frm.GetType().Name.Contains("MessageBox") Then
                                           texts.Add(String.Join(" ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           frm.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return texts
    End Function

    <Fact>
    Public Sub MenuOpensAnalysisFormOnModel()
        RunUi(Sub()
                  Dim menu As New frmGeneWaveMenu
                  menu.Show()
                  menu.NewGeneWaveData(Path.Combine(Path.GetTempPath(), "FormTests.GEN"))
                  Assert.True(FrmAnalysisFlag)

                  Dim fm As frmInputAnalysis = Application.OpenForms.OfType(Of frmInputAnalysis)().Single()
                  Assert.Equal(GeneWaveData.InputData.Title, fm.TextBox1.Text)
                  Assert.Equal("4096", fm.TextBox3.Text)
                  Assert.False(fm.DataChangeFlag)

                  '開いている間は二つ目を開かない
                  menu.NewGeneWaveData(Path.Combine(Path.GetTempPath(), "FormTests2.GEN"))
                  Assert.Single(Application.OpenForms.OfType(Of frmInputAnalysis)())

                  fm.Close()
                  Assert.False(FrmAnalysisFlag)
                  menu.Close()
              End Sub)
    End Sub

End Class
