''' <summary>閉じるボタンだけのダイアログ(Common.ShowSCNPErrorDialog)</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class ShowURL
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(95, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "閉じる"
        '
        'ShowURL
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(290, 70)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowURL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ShowURL"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' DialogResult OK and AcceptButton let Enter or a click close it.
    ''' </summary>
    Public WithEvents Button1 As System.Windows.Forms.Button
End Class
