Option Explicit On

Option Strict On

Imports System.Math

Imports System.Runtime.InteropServices.Marshal


Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

#Region "方法"

    ''' <param name="CtrlColl">表單的控制項集合</param>
    Public Sub SetEvent(ByVal CtrlColl As System.Windows.Forms.Control.ControlCollection)
        'コンテナの中のコントロールにも設定する
        InputAnalysisLogic.SetControlEvents(Me, CtrlColl.Owner)
        For Each ctrl As System.Windows.Forms.Control In CtrlColl
            If ctrl.HasChildren Then SetEvent(ctrl.Controls)
        Next
    End Sub

    ''' <param name="sender">觸發事件的物件</param>
    ''' <param name="e">System.EventArgs 類別或其衍生類別的系統產生物件</param>
    Private Sub CtrlEnterEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        InputAnalysisLogic.CtrlEnterEvent(Me, sender, e)
    End Sub

    ''' <param name="sender">觸發事件的物件-所有物件</param>
    ''' <param name="e">System.EventArgs 類別或其衍生類別的系統產生物件</param>
    Private Sub CtrlTextChangedEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        InputAnalysisLogic.CtrlTextChangedEvent(Me, sender, e)
    End Sub

    ''' <summary>
    ''' Has no Handles clause; SetEvent attaches it with AddHandler.
    ''' </summary>
    Private Sub CtrlCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        InputAnalysisLogic.CtrlCheckedChanged(Me, sender, e)
    End Sub

#End Region

#Region "事件"

    ''' <summary>
    ''' Wired to the form's KeyDown by Handles (KeyPreview is on); Enter moves to the next control.
    ''' </summary>
    Private Sub FrmEnterNext_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        InputAnalysisLogic.FormKeyDown(Me, sender, e)
    End Sub

    ''' <summary>
    ''' Swallows the Enter character, so it does not beep; other characters reach the control.
    ''' </summary>
    Private Sub FrmEnterNext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        InputAnalysisLogic.FormKeyPress(Me, sender, e)
    End Sub

#End Region

End Class
