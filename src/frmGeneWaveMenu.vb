Imports ClassGeneWave

''' <summary>開始メニュー(新規作成・開く・終了)</summary>
Public Class frmGeneWaveMenu

    Private Sub frmGeneWaveMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Gene_Wave_32
    End Sub

    '新規作成
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' FrmAnalysisFlag is set in ShowAnalysisForm and cleared by FormLogic.FormClosed, so New
        ' and Open do nothing while an analysis form is open.
        If FrmAnalysisFlag Then Exit Sub
        Dim sfd As New SaveFileDialog
        With sfd
            .Filter = "データファイル(*.GEN)|*.GEN|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .Title = "作成するデータファイルを指定してください"
            .OverwritePrompt = True
        End With
        If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' No file is written here; the chosen path is only stored in a fresh model.
            NewGeneWaveData(sfd.FileName)
        End If
    End Sub

    '開く
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If FrmAnalysisFlag Then Exit Sub
        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = "データファイル(*.GEN)|*.GEN|すべてのファイル(*.*)|*.*"
            .FilterIndex = 1
            .Title = "開くファイルを選択してください"
            .CheckFileExists = True
        End With
        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            OpenGeneWaveData(ofd.FileName)
        End If
    End Sub

    '終了
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>新しいデータで解析フォームを開く</summary>
    Public Sub NewGeneWaveData(ByVal filePath As String)
        GeneWaveData = New ClsGeneWaveModel
        GeneWaveData.DataFilePath = filePath
        ShowAnalysisForm()
    End Sub

    ''' <summary>データファイルを読んで解析フォームを開く</summary>
    Public Sub OpenGeneWaveData(ByVal filePath As String)
        Try
            ' The file is read into a local model that is assigned only after success, so a read
            ' that throws leaves the previous GeneWaveData in place and opens no form.
            Dim data As New ClsGeneWaveModel
            data.ReadDataFile(filePath)
            GeneWaveData = data
        Catch ex As Exception
            MsgBox(Av2("データファイルの読み込み中にエラーが発生しました", vbCrLf & "ERROR! ->", ex.Message))
            Call OutputLogWrite()
            Exit Sub
        End Try
        ShowAnalysisForm()
    End Sub

    Private Sub ShowAnalysisForm()
        ' The guard is repeated because NewGeneWaveData and OpenGeneWaveData are Public.
        If FrmAnalysisFlag Then Exit Sub
        ' The shared FormPosX and FormPosY let the analysis and print forms place themselves at
        ' the menu's position in their Load handlers.
        FormPosX = getFormPointX(Me)
        FormPosY = getFormPointY(Me)
        FrmAnalysisFlag = True
        Dim fm As New frmInputAnalysis
        ' Show is modeless, so the menu stays open, and the flag set above keeps its buttons from
        ' replacing GeneWaveData in the meantime.
        fm.Show()
    End Sub

End Class
