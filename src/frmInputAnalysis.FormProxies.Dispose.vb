' Static helpers that cast plain Object arguments to key-press event data or to the form, then
' read or set key data or run disposal. DisposeForm frees the components container only when
' disposing is true, then continues into the form's DisposeBase.
Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class FormProxies
        Friend Shared Function GetKeyChar(ByVal e As Object) As Char
            ' The cast throws InvalidCastException when e is not a KeyPressEventArgs.
            Return CType(e, System.Windows.Forms.KeyPressEventArgs).KeyChar
        End Function
        Friend Shared Sub SetHandled(ByVal e As Object, ByVal handled As Boolean)
            ' Setting Handled to True tells the control not to process the key further.
            CType(e, System.Windows.Forms.KeyPressEventArgs).Handled = handled
        End Sub
        Friend Shared Sub DisposeForm(ByVal form As Object, ByVal disposing As Boolean)
            ' The Finally block runs the DisposeBase call even if releasing components throws.
            Try
                If disposing Then
                    ' A form with no components goes straight to base disposal.
                    If Not CType(form, frmInputAnalysis).components Is Nothing Then
                        DisposeContainer(CType(form, frmInputAnalysis).components)
                    End If
                End If
            Finally
                DisposeBase(form, disposing)
            End Try
        End Sub
        Friend Shared Sub DisposeContainer(ByVal container As Object)
            CType(container, System.ComponentModel.IContainer).Dispose()
        End Sub
        ''' <summary>
        ''' Reaches the base Form.Dispose(disposing) through the form's DisposeBase.
        ''' </summary>
        Friend Shared Sub DisposeBase(ByVal form As Object, ByVal disposing As Boolean)
            CType(form, frmInputAnalysis).DisposeBase(disposing)
        End Sub
    End Class
End Class
