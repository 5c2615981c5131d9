Option Explicit On

Option Strict On

Imports System.Math

Imports System.Runtime.InteropServices.Marshal


Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

#Region "方法"

    ''' <param name="CtrlColl">表單的控制項集合</param>
    Private Sub SetEvent(ByVal CtrlColl As System.Windows.Forms.Control.ControlCollection)

    End Sub

    ''' <param name="sender">觸發事件的物件</param>
    ''' <param name="e">System.EventArgs 類別或其衍生類別的系統產生物件</param>
    Private Sub CtrlEnterEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <param name="sender">觸發事件的物件-所有物件</param>
    ''' <param name="e">System.EventArgs 類別或其衍生類別的系統產生物件</param>
    Private Sub CtrlTextChangedEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler.
    ''' </summary>
    Private Sub CtrlCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region "事件"

    ''' <summary>
    ''' Wired to the form's KeyDown by Handles; the body is empty, so e.Handled stays False and
    ''' every key goes on to normal processing.
    ''' </summary>
    Private Sub FrmEnterNext_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' Leaves e.Handled False, so typed characters reach the control unchanged.
    ''' </summary>
    Private Sub FrmEnterNext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

#End Region

End Class
