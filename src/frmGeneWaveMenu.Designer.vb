<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneWaveMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(30, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(220, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "新規作成..."
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(30, 75)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(220, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "開く..."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(30, 125)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(220, 40)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "終了"
        '
        'frmGeneWaveMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(280, 190)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmGeneWaveMenu"
        Me.Location = New System.Drawing.Point(0, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "模擬地震波の作成"
        Me.ResumeLayout(False)
    End Sub

    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
End Class
