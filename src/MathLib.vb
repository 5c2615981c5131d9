''' <summary>数値と文字の変換、データセルの色</summary>
Public Module MathLib

    ''' <summary>テキストボックスに出す値(単精度の桁)</summary>
    Public Function ChgSng(ByVal value As Double) As String
        ' CSng rounds to single precision first, so 1/3 shows as 0.3333333 instead of the full
        ' double digits.
        Return CStr(CSng(value))
    End Function

    ''' <summary>セルに出す値</summary>
    Public Function ChgStr(ByVal value As Double) As String
        ' Keeps full double precision, unlike ChgSng.
        Return CStr(value)
    End Function

    ''' <summary>文字を数値に("" や数値でない文字は 0)</summary>
    Public Function ChgDb(ByVal text As String) As Double
        ' IsNumeric and CDbl follow the current culture, and a typed 0 and unreadable text both
        ' give 0.
        If IsNumeric(text) Then Return CDbl(text)
        Return 0
    End Function

    Public Function FFormat(ByVal value As Double, ByVal style As String) As String
        Return Format(value, style)
    End Function

    ''' <summary>データセルの背景色</summary>
    Public Function SetDColor() As Color
        Return Color.White
    End Function

    ''' <summary>データセルの文字色</summary>
    Public Function SetFColor() As Color
        Return Color.Black
    End Function

End Module
