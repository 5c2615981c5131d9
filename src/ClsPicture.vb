Namespace ClassGraMod

    ''' <summary>PictureBox にワールド座標で線と文字を描く</summary>
    Public Class ClsPicture
        ''' <summary>
        ''' Calls go SetPicture, then Window, optionally LimitWindow, then SetPen, Line and Text,
        ''' and finally DisposePicture.
        ''' </summary>
        Private Box As PictureBox
        Private Bmp As Bitmap
        Private Gr As Graphics
        Private GraPen As Pen = Pens.Black
        Private Margin As Integer
        Private WX1, WX2, WY1, WY2 As Double

        ''' <summary>ピクチャーの大きさのビットマップに描き始める</summary>
        Public Sub SetPicture(ByVal pic As PictureBox, ByVal picMargin As Double)
            Box = pic
            ' Bitmap needs a positive size, so a zero-size box still gets a 1×1 bitmap.
            Bmp = New Bitmap(Math.Max(pic.Width, 1), Math.Max(pic.Height, 1))
            Gr = Graphics.FromImage(Bmp)
            Gr.Clear(Color.White)
            Margin = CInt(picMargin)
        End Sub

        ''' <summary>ワールド座標の範囲(y は上向き)</summary>
        Public Sub Window(ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double)
            WX1 = x1
            WX2 = x2
            WY1 = y1
            WY2 = y2
            ' A zero-width range is widened by 1, so PX and PY never divide by zero.
            If WX2 = WX1 Then WX2 = WX1 + 1
            If WY2 = WY1 Then WY2 = WY1 + 1
        End Sub

        Private Function PX(ByVal x As Double) As Single
            ' x = WX1 maps to Margin and x = WX2 to Width − 1 − Margin; with width 501 and margin
            ' 50, the middle of the range lands at pixel 250.
            Return CSng(Margin + (x - WX1) / (WX2 - WX1) * (Bmp.Width - 1 - 2 * Margin))
        End Function

        Private Function PY(ByVal y As Double) As Single
            ' y is flipped so that WY1 lies at the bottom.
            Return CSng(Bmp.Height - 1 - Margin - (y - WY1) / (WY2 - WY1) * (Bmp.Height - 1 - 2 * Margin))
        End Function

        ''' <summary>データ範囲の枠と0の線を描き、以後はその中だけに描く</summary>
        Public Sub LimitWindow(ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double)
            Dim rect As New RectangleF(PX(x1), PY(y2), PX(x2) - PX(x1), PY(y1) - PY(y2))
            Gr.DrawRectangle(Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height)
            If y1 <= 0 And 0 <= y2 Then Gr.DrawLine(Pens.Gray, PX(x1), PY(0), PX(x2), PY(0))
            ' The clip is one pixel larger than the frame so its right and bottom edges stay
            ' visible. Later Line and Text calls are clipped to it.
            Gr.SetClip(New RectangleF(rect.X, rect.Y, rect.Width + 1, rect.Height + 1))
        End Sub

        Public Sub SetPen(ByVal pen As Pen)
            GraPen = pen
        End Sub

        Public Sub Line(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            Gr.DrawLine(GraPen, PX(x1), PY(y1), PX(x2), PY(y2))
        End Sub

        ''' <summary>文字を描く(align 0:左 1:中央 2:右 揃え、(x, y) は文字の上端、angle は度)</summary>
        Public Sub Text(ByVal x As Double, ByVal y As Double, ByVal str As String, ByVal size As Single, ByVal align As Integer, ByVal angle As Single)
            Using fnt As New Font(SystemFonts.DefaultFont.FontFamily, size)
                ' align 1 shifts the text left by half its measured width, and align 2 by the full
                ' width.
                Dim w As Single = Gr.MeasureString(str, fnt).Width
                ' Saving and restoring the state keeps the translation and rotation from affecting
                ' later drawing.
                Dim state As Drawing2D.GraphicsState = Gr.Save()
                Gr.TranslateTransform(PX(x), PY(y))
                ' Negated because screen y points down, so a positive angle turns the text
                ' counterclockwise as seen.
                Gr.RotateTransform(-angle)
                Gr.DrawString(str, fnt, Brushes.Black, -w * align / 2, 0)
                Gr.Restore(state)
            End Using
        End Sub

        ''' <summary>描いたビットマップをピクチャーに入れる</summary>
        Public Sub DisposePicture()
            ' After this Gr is disposed, so further drawing needs a new SetPicture.
            Gr.Dispose()
            Box.Image = Bmp
        End Sub
    End Class

End Namespace
